' User control that wraps an sNonEmployeeDataGrid and hands its data settings (paging, page size,
' company id) straight through to that grid, keeping only its own startup flag, title and
' description. The Load handler fills the grid unless the control is in design mode or
' FillAtStartup is false; otherwise callers use Fill. Title and Description are what the
' CompositeUI host reads through ISmartPartInfo.
Imports System.Data.SqlClient
Imports NetAdvantage.Controls

Namespace SmartParts

    Partial Public Class sNonEmployeeUserDataGrid
        Implements Microsoft.Practices.CompositeUI.SmartParts.ISmartPartInfo

        Public Sub New()
            MyBase.New()
            InitializeComponent()
        End Sub

        ''' <summary>
        ''' Read by the Load handler; when false, the grid stays empty until Fill is called.
        ''' </summary>
        Private m_FillAtStartup As Boolean = True
        Private m_Description As String = "Work with sNonEmployee"
        Private m_Title As String = "Work with sNonEmployee"

#Region "Property "

        ''' <summary>
        ''' Every grid-facing property below goes through this one, so assigning a different grid
        ''' here redirects all of them.
        ''' </summary>
        <System.ComponentModel.Browsable(False)> _
        Public Overridable Property DataGrid() As sNonEmployeeDataGrid
            Get
                Return UserControlDataGridsNonEmployee
            End Get
            Set(ByVal Value As sNonEmployeeDataGrid)
                userControlDataGridsNonEmployee = Value
            End Set
        End Property


        <System.ComponentModel.DefaultValue(True), System.ComponentModel.Category("Deklarit Work With "), System.ComponentModel.Description("True= Fill at Startup. False= Not Fill")> _
        Public Overridable Property FillAtStartup() As Boolean
            Get
                Return m_FillAtStartup
            End Get
            Set(ByVal Value As Boolean)
                m_FillAtStartup = Value
            End Set
        End Property

        <System.ComponentModel.Category("Deklarit Work With "), System.ComponentModel.Browsable(False)> _
        Public Overridable ReadOnly Property DataView() As System.Data.DataView
            Get
                ' Read from the grid on each call rather than cached, so it always matches the
                ' grid's current view.
                Return DataGrid.DataView
            End Get
        End Property
        <System.ComponentModel.Category("Deklarit Work With "), System.ComponentModel.DefaultValue(True)> _
        Public Overridable Property FillByPage() As Boolean
            Get
                Return DataGrid.FillByPage
            End Get
            Set(ByVal Value As Boolean)
                ' Held only by the grid; this control keeps no copy.
                DataGrid.FillByPage = Value
            End Set
        End Property

        <System.ComponentModel.Category("Deklarit Work With "), System.ComponentModel.DefaultValue(60)> _
        Public Overridable Property PageSize() As Integer
            Get
                Return DataGrid.PageSize
            End Get
            Set(ByVal Value As Integer)
                ' The DefaultValue of 60 is designer metadata only; the real value is whatever the
                ' grid holds.
                DataGrid.PageSize = Value
            End Set
        End Property


#End Region

#Region " Data Provider Parameters Properties"
        <System.ComponentModel.Category("DeKlarit Data Provider Parameters")> _
        Public Overridable Property ParameterintCompanyId() As Integer
            Get
                Return DataGrid.ParameterintCompanyId
            End Get
            Set(ByVal Value As Integer)
                ' Stored on the grid, not here.
                DataGrid.ParameterintCompanyId = Value
            End Set
        End Property
#End Region

        Private Sub sNonEmployeeUserDataGrid_Load(ByVal sender As Object, ByVal e As System.EventArgs)
            ' Skipping the fill in design mode keeps the designer from loading data while the
            ' control sits on a design surface.
            If Not Me.DesignMode Then
                If FillAtStartup Then
                    DataGrid.Fill()
                End If
            End If
        End Sub

        ''' <summary>
        ''' Entry point for hosts that turn off FillAtStartup and fill later.
        ''' </summary>
        Public Sub Fill()
            DataGrid.Fill()
        End Sub

        Private Sub sNonEmployeeUserDataGrid_InitializeRow(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeRowEventArgs)

        End Sub


        Private ReadOnly Property CurrentDataRow() As DataRow

            Get
                ' A current index of -1 means no row is selected, so Nothing is returned instead
                ' of indexing the view with -1.
                If DataGrid.CurrentRowIndex = -1 Then Return Nothing

                ' The index is resolved through the DataView, so it follows the view's order;
                ' index 2 gives the third row as shown, then its underlying DataRow.
                Return (CType(DataView(DataGrid.CurrentRowIndex), DataRowView)).Row
            End Get
        End Property


#Region " ISmartPartInfo Members"

        Public Property Description() As String Implements Microsoft.Practices.CompositeUI.SmartParts.ISmartPartInfo.Description
            Get
                Return Me.m_Description

            End Get
            Set(ByVal Value As String)
                Me.m_Description = Value

            End Set
        End Property

        Public Property Title() As String Implements Microsoft.Practices.CompositeUI.SmartParts.ISmartPartInfo.Title
            Get
                Return Me.m_Title

            End Get
            Set(ByVal Value As String)
                Me.m_Title = Value

            End Set
        End Property
#End Region

    End Class
End Namespace
