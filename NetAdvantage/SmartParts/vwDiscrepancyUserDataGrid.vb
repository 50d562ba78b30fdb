' Wraps a vwDiscrepancy data grid control as a Smart Part, with a title and description supplied
' through ISmartPartInfo. Paging settings, the data view and three data provider parameters are
' passed straight through to the inner grid and are not stored here. When the Load handler runs
' outside the designer, the grid fills if FillAtStartup is True; otherwise the caller invokes
' Fill. DataGrid must be set before any forwarding property is used.
Imports Microsoft.Practices.CompositeUI.SmartParts
Namespace SmartParts
Partial Public Class vwDiscrepancyUserDataGrid
    Implements ISmartPartInfo

    ''' <summary>
    ''' Starts True to match the DefaultValue attribute on FillAtStartup, so the designer writes
    ''' this value into code only when it is set to False.
    ''' </summary>
    Private m_FillAtStartup As Boolean = True
    Private m_Description As String = "Work with vwDiscrepancy"
    Private m_Title As String = "Work with vwDiscrepancy"

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' Hidden from the property grid. Assigning a new grid sends every later forwarding property
    ''' and Fill call to that instance.
    ''' </summary>
    <System.ComponentModel.Browsable(False)> _
    Public Overridable Property DataGrid() As Controls.vwDiscrepancyDataGrid
        Get
            Return userControlDataGridvwDiscrepancy
        End Get
        Set(ByVal Value As Controls.vwDiscrepancyDataGrid)
            userControlDataGridvwDiscrepancy = Value
        End Set
    End Property

    <System.ComponentModel.Category("Deklarit Work With "), System.ComponentModel.DefaultValue(True), System.ComponentModel.Description("True= Fill at Startup. False= Not Fill")> _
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
            ' The row lookup in CurrentDataRow uses this view from the inner grid, so it depends
            ' on the grid's data and not on state held here.
            Return DataGrid.DataView
        End Get
    End Property

    <System.ComponentModel.Category("Deklarit Work With "), System.ComponentModel.DefaultValue(True)> _
    Public Overridable Property FillByPage() As Boolean
        Get
            Return DataGrid.FillByPage
        End Get
        Set(ByVal Value As Boolean)
            DataGrid.FillByPage = Value
        End Set
    End Property

    ''' <summary>
    ''' The attribute only tells the designer which value counts as the default; the working default
    ''' lives in the inner grid.
    ''' </summary>
    <System.ComponentModel.Category("Deklarit Work With "), System.ComponentModel.DefaultValue(60)> _
    Public Overridable Property PageSize() As Integer
        Get
            Return DataGrid.PageSize
        End Get
        Set(ByVal Value As Integer)
            DataGrid.PageSize = Value
        End Set
    End Property

    <System.ComponentModel.Category("DeKlarit Data Provider Parameters")> _
    Public Overridable Property ParameterintLocationID() As Integer
        Get
            Return DataGrid.ParameterintLocationID
        End Get
        Set(ByVal Value As Integer)
            DataGrid.ParameterintLocationID = Value
        End Set
    End Property
    <System.ComponentModel.Category("DeKlarit Data Provider Parameters")> _
    Public Overridable Property ParameterstrDiscrepancyAssetNo() As String
        Get
            Return DataGrid.ParameterstrDiscrepancyAssetNo
        End Get
        Set(ByVal Value As String)
            DataGrid.ParameterstrDiscrepancyAssetNo = Value
        End Set
    End Property
    <System.ComponentModel.Category("DeKlarit Data Provider Parameters")> _
    Public Overridable Property ParameterstrStatusDescription() As String
        Get
            Return DataGrid.ParameterstrStatusDescription
        End Get
        Set(ByVal Value As String)
            DataGrid.ParameterstrStatusDescription = Value
        End Set
    End Property


    Private Sub vwDiscrepancyUserDataGrid_Load(ByVal sender As System.Object, ByVal e As System.EventArgs)

        ' Skipping the fill in design mode keeps the form designer from loading data when it shows
        ' the control.
        If Me.DesignMode = False Then
            If Me.FillAtStartup = True Then
                DataGrid.Fill()
            End If
        End If

    End Sub

    ''' <summary>
    ''' Gives callers a way to load the grid when FillAtStartup is False, or to fill again after
    ''' changing parameters.
    ''' </summary>
    Public Sub Fill()
        DataGrid.Fill()

    End Sub


    Private Sub vwDiscrepancyUserDataGrid_InitializeRow(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeRowEventArgs)
    End Sub

    Private ReadOnly Property CurrentDataRow() As System.Data.DataRow
        Get
            ' An index of -1 means there is no current row, so the property returns Nothing
            ' instead of indexing the view with -1.
            If Me.DataGrid.CurrentRowIndex = -1 Then Return Nothing
            ' The index counts positions in the view, which follow its sort and filter. For
            ' example, index 3 returns the fourth row as the view shows it, not the fourth row of
            ' the table.
            Return Me.DataView(Me.DataGrid.CurrentRowIndex).Row
        End Get
    End Property


#Region " Properties implementing ISmartPartInfo "

    ''' <summary>
    ''' The host reads Title and Description through ISmartPartInfo. Both start as "Work with
    ''' vwDiscrepancy".
    ''' </summary>
    Public Property Description() As String Implements ISmartPartInfo.Description
        Get
            Return m_Description
        End Get
        Set(ByVal Value As String)
            m_Description = Value
        End Set
    End Property

    Public Property Title() As String Implements ISmartPartInfo.Title
        Get
            Return m_Title
        End Get
        Set(ByVal Value As String)
            m_Title = Value
        End Set
    End Property

#End Region


End Class
End Namespace
