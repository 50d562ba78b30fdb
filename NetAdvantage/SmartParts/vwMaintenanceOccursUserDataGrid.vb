' Wraps a vwMaintenanceOccursDataGrid in a user control that a CompositeUI workspace can host,
' giving it a title and description through ISmartPartInfo. Most properties pass straight through
' to the inner grid, so page size, fill-by-page mode and the description parameter are held by the
' grid, not here. The load handler fills the grid once, unless the control is in design mode or
' FillAtStartup was set to False first. Fill can be called later to reload the grid.
Imports DeKlarit.Resources


Imports DeKlaritLibrary.PresentationLayer
Imports DeKlarit.Win.Helper
Imports NetAdvantage.Controls

Imports Infragistics.Win.UltraWinGrid

Imports Microsoft.Practices.CompositeUI.SmartParts

Namespace SmartParts

    Public Class vwMaintenanceOccursUserDataGrid
        Implements ISmartPartInfo

#Region " Windows Form Designer generated code "

        Public Sub New()
            MyBase.New()

            'This call is required by the Windows Form Designer.
            InitializeComponent()

            'Add any initialization after the InitializeComponent() call

        End Sub

#End Region


#Region "Properties"

        ''' <summary>
        ''' Replacing the grid redirects DataView, FillByPage, PageSize, ParameterstrDescription,
        ''' Fill and CurrentDataRow to the new instance, since each of them reads Me.DataGrid.
        ''' </summary>
        <System.ComponentModel.Browsable(False)> _
        Public Overridable Property DataGrid() As NetAdvantage.Controls.vwMaintenanceOccursDataGrid
            Get
                Return userControlDataGridvwMaintenanceOccurs
            End Get
            Set(ByVal Value As NetAdvantage.Controls.vwMaintenanceOccursDataGrid)
                userControlDataGridvwMaintenanceOccurs = Value
            End Set
        End Property

        ''' <summary>
        ''' Only the load handler reads this flag, so changing it after the load has no effect.
        ''' </summary>
        Private m_FillAtStartup As Boolean = True
        <System.ComponentModel.DefaultValue(True)> _
        <System.ComponentModel.Category("Deklarit Work With ")> _
        <System.ComponentModel.Description("True= Fill at Startup. False= Not Fill")> _
        Public Overridable Property FillAtStartup() As Boolean
            Get
                Return m_FillAtStartup
            End Get
            Set(ByVal Value As Boolean)
                m_FillAtStartup = Value
            End Set
        End Property

        <System.ComponentModel.Browsable(False)> _
        <System.ComponentModel.Category("Deklarit Work With ")> _
        Public Overridable ReadOnly Property DataView() As System.Data.DataView
            Get
                Return Me.DataGrid.DataView
            End Get
        End Property

        <System.ComponentModel.Category("Deklarit Work With ")> _
        <System.ComponentModel.DefaultValue(True)> _
        Public Overridable Property FillByPage() As Boolean
            Get
                Return Me.DataGrid.FillByPage
            End Get
            Set(ByVal Value As Boolean)
                Me.DataGrid.FillByPage = Value
            End Set
        End Property

        ''' <summary>
        ''' DefaultValue only tells the designer which value to leave out of generated code; the
        ''' starting page size itself comes from the inner grid.
        ''' </summary>
        <System.ComponentModel.Category("Deklarit Work With ")> _
        <System.ComponentModel.DefaultValue(60)> _
        Public Overridable Property PageSize() As Integer
            Get
                Return Me.DataGrid.PageSize
            End Get
            Set(ByVal Value As Integer)
                Me.DataGrid.PageSize = Value
            End Set
        End Property

        <System.ComponentModel.Category("DeKlarit Data Provider Parameters")> _
        Public Overridable Property ParameterstrDescription() As String
            Get
                Return Me.DataGrid.ParameterstrDescription
            End Get
            Set(ByVal Value As String)
                Me.DataGrid.ParameterstrDescription = Value
            End Set
        End Property


#End Region


        Private Sub vwMaintenanceOccursUserDataGrid_Load(ByVal sender As System.Object, ByVal e As System.EventArgs)
            'Put user code to initialize the page here
            If Not Me.DesignMode Then
                If FillAtStartup Then
                    Me.DataGrid.Fill()
                End If
            End If

        End Sub

        Public Sub Fill()
            Me.DataGrid.Fill()
        End Sub


        Private Sub vwMaintenanceOccursUserDataGrid_InitializeRow(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeRowEventArgs)

        End Sub

        Private ReadOnly Property CurrentDataRow() As DataRow
            Get
                ' An index of -1 means the grid has no current row, so Nothing is returned instead
                ' of indexing the view with -1.
                If (Me.DataGrid.CurrentRowIndex = -1) Then Return Nothing

                ' The grid's row index is used as a position in the view, so with CurrentRowIndex
                ' 3 the result is DataView(3).Row, the underlying DataRow after the view's sort
                ' and filter.
                Return Me.DataView(Me.DataGrid.CurrentRowIndex).Row
            End Get
        End Property

        ''' <summary>
        ''' Both this text and the title default to the same string until a host sets them.
        ''' </summary>
        Private m_Description As String = "Work with vwMaintenanceOccurs"
        Public Property Description() As String Implements Microsoft.Practices.CompositeUI.SmartParts.ISmartPartInfo.Description
            Get
                Return m_Description
            End Get
            Set(ByVal Value As String)
                m_Description = Value
            End Set
        End Property

        Private m_Title As String = "Work with vwMaintenanceOccurs"
        Public Property Title() As String Implements Microsoft.Practices.CompositeUI.SmartParts.ISmartPartInfo.Title
            Get
                Return m_Title
            End Get
            Set(ByVal Value As String)
                m_Title = Value
            End Set
        End Property
    End Class
End Namespace
