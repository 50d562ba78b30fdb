' A user control that hosts an sAssetTypeStringReturn data grid and exposes its paging, page size,
' data view and asset type parameter as its own properties, all forwarded to the inner grid. The
' load handler fills the grid only outside design mode and only when FillAtStartup is true. Title
' and Description give the composite UI shell the text to show for this smart part.
Namespace SmartParts
Public Class sAssetTypeStringReturnUserDataGrid
    Implements Microsoft.Practices.CompositeUI.SmartParts.ISmartPartInfo

    Public Sub New()
        MyBase.New()

        'Este m├®todo ├® necesario para Windows Form Designer.
        'No lo modifique con el editor de c├│digo.
        InitializeComponent()

        'Agregue cualquier inicializaci├│n despu├®s de la llamada a InitializeComponent()

    End Sub

    ''' <summary>
    ''' Every forwarding property below reads this inner grid, so replacing it redirects them all to
    ''' the new grid.
    ''' </summary>
    <System.ComponentModel.Browsable(False)> _
    Public Overridable Property DataGrid() As NetAdvantage.Controls.sAssetTypeStringReturnDataGrid
        Get
            Return Me.userControlDataGridsAssetTypeStringReturn
        End Get
        Set(ByVal Value As NetAdvantage.Controls.sAssetTypeStringReturnDataGrid)

            Me.userControlDataGridsAssetTypeStringReturn = Value

        End Set
    End Property

    ''' <summary>
    ''' Starts as True to match the DefaultValue attribute, so the designer writes it out only when
    ''' it is changed.
    ''' </summary>
    Private m_FillAtStartup As Boolean = True
    <System.ComponentModel.DefaultValue(True), System.ComponentModel.Description("True= Fill at Startup. False= Not Fill"), _
    System.ComponentModel.Category("Deklarit Work With ")> _
    Public Overridable Property FillAtStartup() As Boolean
        Get
            Return Me.m_FillAtStartup
        End Get
        Set(ByVal Value As Boolean)
            m_FillAtStartup = Value
        End Set
    End Property

    ''' <summary>
    ''' Not cached here; each read goes to the inner grid's current view.
    ''' </summary>
    <System.ComponentModel.Category("Deklarit Work With "), System.ComponentModel.Browsable(False)> _
    Public Overridable ReadOnly Property DataView() As System.Data.DataView
        Get
            Return Me.DataGrid.DataView
        End Get

    End Property

    <System.ComponentModel.DefaultValue(True), System.ComponentModel.Category("Deklarit Work With ")> _
    Public Overridable Property FillByPage() As Boolean
        Get
            Return Me.DataGrid.FillByPage
        End Get
        Set(ByVal Value As Boolean)
            Me.DataGrid.FillByPage = Value
        End Set
    End Property

    ''' <summary>
    ''' The DefaultValue of 60 only guides designer serialization and reset; the actual value is
    ''' held by the inner grid.
    ''' </summary>
    <System.ComponentModel.DefaultValue(60), System.ComponentModel.Category("Deklarit Work With ")> _
    Public Overridable Property PageSize() As Integer
        Get
            Return Me.DataGrid.PageSize
        End Get
        Set(ByVal Value As Integer)
            Me.DataGrid.PageSize = Value
        End Set
    End Property

    <System.ComponentModel.Category("DeKlarit Data Provider Parameters")> _
    Public Overridable Property ParameterintAssetTypeID() As Integer
        Get
            Return Me.Datagrid.ParameterintAssetTypeID
        End Get
        Set(ByVal Value As Integer)

            Me.Datagrid.ParameterintAssetTypeID = Value

        End Set
    End Property

    Private Sub sAssetTypeStringReturnUserDataGrid_Load(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Skipping the fill in design mode keeps the designer from running a data query.
        If Not Me.DesignMode Then
            If Me.FillAtStartup Then
                Me.DataGrid.Fill()
            End If
        End If

    End Sub

    ''' <summary>
    ''' Reloads on demand whatever FillAtStartup says, for example after ParameterintAssetTypeID
    ''' changes.
    ''' </summary>
    Public Sub Fill()

        Me.DataGrid.Fill()


    End Sub

    Private Sub sAssetTypeStringReturnUserDataGrid_InitializeRow(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeRowEventArgs)

    End Sub
    ''' <summary>
    ''' A current row index of -1 means no row is selected and yields Nothing; otherwise the index
    ''' is used as a position in the DataView, so index 2 gives the third row in the view's sorted
    ''' and filtered order.
    ''' </summary>
    Private ReadOnly Property CurrentDataRow() As DataRow
        Get
            If Me.DataGrid.CurrentRowIndex = -1 Then
                Return Nothing
            Else
                Return Me.DataView(Me.DataGrid.CurrentRowIndex).Row
            End If

        End Get

    End Property

    ''' <summary>
    ''' Default text the shell shows until a caller sets its own.
    ''' </summary>
    Private m_Description As String = "Work with sAssetTypeStringReturn"
    Public Property Description() As String Implements Microsoft.Practices.CompositeUI.SmartParts.ISmartPartInfo.Description
        Get
            Return m_Description
        End Get
        Set(ByVal Value As String)
            m_Description = Value
        End Set
    End Property

    Private m_Title As String = "Work with sAssetTypeStringReturn"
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
