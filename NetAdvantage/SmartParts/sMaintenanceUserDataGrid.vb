' A user control that wraps an sMaintenanceDataGrid and exposes its paging, data-provider
' parameter and view settings as designer properties, passing each get and set straight to the
' inner grid. In its Load handler, outside design mode, it fills the grid once if FillAtStartup is
' true. Callers can reload later through Fill. It also supplies a title and description through
' ISmartPartInfo so a CompositeUI workspace can label the part.
Imports NetAdvantage.Controls
Imports DeKlarit.Resources

Namespace SmartParts
Partial Public Class sMaintenanceUserDataGrid
    Implements Microsoft.Practices.CompositeUI.SmartParts.ISmartPartInfo

    ''' <summary>
    ''' Defaults to True, so a newly placed control loads its data by itself. Only the Load handler
    ''' reads it, so changing it after load does nothing until Fill is called.
    ''' </summary>
    Private m_FillAtStartup As Boolean = True

    Public Sub New()
        InitializeComponent()
    End Sub

#Region "sMaintenanceUserDataGrid Options"

    <System.ComponentModel.Browsable(False)> _
    Public Overridable Property DataGrid() As sMaintenanceDataGrid
        Get
            Return userControlDataGridsMaintenance
        End Get
        Set(ByVal Value As sMaintenanceDataGrid)
            ' Replacing the grid redirects every forwarding property below, because each one reads
            ' DataGrid on every call rather than caching values.
            userControlDataGridsMaintenance = Value
        End Set
    End Property

    <System.ComponentModel.DefaultValue(True), _
    System.ComponentModel.Description("True= Fill at Startup. False= Not Fill"), _
    System.ComponentModel.Category("Deklarit Work With ")> _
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
            ' Not cached: this returns whatever view the current inner grid holds, and
            ' CurrentDataRow indexes into it.
            Return DataGrid.DataView
        End Get
    End Property

    <System.ComponentModel.DefaultValue(True), _
    System.ComponentModel.Category("Deklarit Work With ")> _
    Public Overridable Property FillByPage() As Boolean
        Get
            Return DataGrid.FillByPage
        End Get
        Set(ByVal Value As Boolean)
            DataGrid.FillByPage = Value
        End Set
    End Property

    <System.ComponentModel.DefaultValue(60), _
    System.ComponentModel.Category("Deklarit Work With ")> _
    Public Overridable Property PageSize() As Integer
        Get
            Return DataGrid.PageSize
        End Get
        Set(ByVal Value As Integer)
            DataGrid.PageSize = Value
        End Set
    End Property
#End Region

#Region "DeKlarit Data Provider Parameters"

    <System.ComponentModel.Category("DeKlarit Data Provider Parameters")> _
    Public Overridable Property ParameterintOccursID() As Integer
        Get
            Return DataGrid.ParameterintOccursID
        End Get
        Set(ByVal Value As Integer)
            DataGrid.ParameterintOccursID = Value
        End Set
    End Property
#End Region

#Region "Load"

    Private Sub sMaintenanceUserDataGrid_Load(ByVal sender As Object, ByVal e As System.EventArgs)
        ' The DesignMode check stops the designer from running a data fill when the control is
        ' drawn on a form.
        If Not Me.DesignMode Then
            If FillAtStartup Then
                DataGrid.Fill()
            End If
        End If
    End Sub

    Public Sub Fill()
        DataGrid.Fill()
    End Sub

    Private Sub sMaintenanceUserDataGrid_InitializeRow(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeRowEventArgs)

    End Sub

#End Region

#Region "Current DataRow"

    Private ReadOnly Property CurrentDataRow() As DataRow
        Get
            ' A CurrentRowIndex of -1 means no row is selected, so this returns Nothing instead of
            ' indexing the view with -1.
            If DataGrid.CurrentRowIndex = -1 Then
                Return Nothing
            Else
                ' The index is a position in the DataView, so it follows the view's sort and
                ' filter. For example, index 2 yields the third row in view order, which need not
                ' be the table's third row.
                Return Me.DataView(Me.DataGrid.CurrentRowIndex).Row
            End If
        End Get
    End Property

#End Region

#Region "ISmartPartInfo Implementation"

    Private m_Description As String = "Work with sMaintenance"
    Private m_Title As String = "Work with sMaintenance"

    ''' <summary>
    ''' Shadows hides any inherited Description and Title, so the interface reads these fields. They
    ''' keep the "Work with sMaintenance" defaults until set.
    ''' </summary>
    Shadows Property Description() As String Implements Microsoft.Practices.CompositeUI.SmartParts.ISmartPartInfo.Description
        Get
            Return m_Description
        End Get
        Set(ByVal Value As String)
            m_Description = Value
        End Set
    End Property

    Shadows Property Title() As String Implements Microsoft.Practices.CompositeUI.SmartParts.ISmartPartInfo.Title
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
