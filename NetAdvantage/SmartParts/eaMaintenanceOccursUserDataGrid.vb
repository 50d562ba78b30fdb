' Hosts a data grid for eaMaintenanceOccurs records as a composite UI smart part, and supplies its
' title and description through ISmartPartInfo. The paging and fill settings are not stored here.
' They are passed through to the inner grid, so reading or writing them works on the grid's own
' state. The grid is filled either by the load handler, which checks FillAtStartup, or on demand
' through Fill.
Namespace SmartParts
Public Class eaMaintenanceOccursUserDataGrid
    Implements Microsoft.Practices.CompositeUI.SmartParts.ISmartPartInfo

    ''' <summary>
    ''' Starts as True, which matches the DefaultValue attribute on FillAtStartup, so the designer
    ''' treats True as the unchanged value.
    ''' </summary>
    Private m_FillAtStartup As Boolean = True

    Private m_Description As String = "Work with eaMaintenanceOccurs"
    Private m_Title As String = "Work with eaMaintenanceOccurs"


    Public Sub New()
        MyBase.New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Hidden from the property browser. Replacing the grid through the setter changes the target
    ''' of every pass-through property below.
    ''' </summary>
    <System.ComponentModel.Browsable(False)> _
    Public Overridable Property DataGrid() As NetAdvantage.Controls.eaMaintenanceOccursDataGrid
        Get
            Return Me.userControlDataGrideaMaintenanceOccurs
        End Get
        Set(ByVal Value As NetAdvantage.Controls.eaMaintenanceOccursDataGrid)
            userControlDataGrideaMaintenanceOccurs = Value
        End Set
    End Property

    <System.ComponentModel.Category("Deklarit Work With "), _
    System.ComponentModel.DefaultValue(True), _
    System.ComponentModel.Description("True= Fill at Startup. False= Not Fill")> _
    Public Overridable Property FillAtStartup() As Boolean
        Get
            Return Me.m_FillAtStartup
        End Get
        Set(ByVal Value As Boolean)
            Me.m_FillAtStartup = Value
        End Set
    End Property

    ''' <summary>
    ''' Returns the grid's own view, so CurrentDataRow reads the grid's row indexes against this
    ''' same view.
    ''' </summary>
    <System.ComponentModel.Category("Deklarit Work With "), _
    System.ComponentModel.Browsable(False)> _
    Public Overridable ReadOnly Property DataView() As System.Data.DataView
        Get
            Return Me.DataGrid.DataView
        End Get
    End Property

    <System.ComponentModel.Category("Deklarit Work With "), _
    System.ComponentModel.DefaultValue(True)> _
     Public Overridable Property FillByPage() As Boolean
        Get
            Return Me.DataGrid.FillByPage
        End Get
        Set(ByVal Value As Boolean)
            Me.DataGrid.FillByPage = Value
        End Set
    End Property

    ''' <summary>
    ''' The attribute's 60 only tells the property browser which value counts as unchanged. It does
    ''' not set the grid's page size.
    ''' </summary>
    <System.ComponentModel.Category("Deklarit Work With "), _
   System.ComponentModel.DefaultValue(60)> _
  Public Overridable Property PageSize() As Integer
        Get
            Return Me.DataGrid.PageSize
        End Get
        Set(ByVal Value As Integer)
            Me.DataGrid.PageSize = Value
        End Set
    End Property

    ''' <summary>
    ''' The converter supplies the choices shown in the property browser. The chosen string goes to
    ''' the grid without any check here.
    ''' </summary>
    <System.ComponentModel.TypeConverter(GetType(Deklarit.Controls.DeklaritDataGrid.FillMethodsConverter)), _
           System.ComponentModel.DefaultValue("Fill"), _
    System.ComponentModel.Category("Deklarit Work With ")> _
     Public Overridable Property FillMethod() As String
        Get
            Return Me.DataGrid.FillMethod
        End Get
        Set(ByVal Value As String)
            Me.DataGrid.FillMethod = Value
        End Set
    End Property

    ''' <summary>
    ''' Skips filling in design mode so the designer surface does not load data. At run time it
    ''' fills only when FillAtStartup is True.
    ''' </summary>
    Private Sub eaMaintenanceOccursUserDataGrid_Load(ByVal sender As Object, ByVal e As System.EventArgs)
        If Not Me.DesignMode Then
            If Me.FillAtStartup Then
                Me.DataGrid.Fill()
            End If
        End If
    End Sub

    Public Sub Fill()
        Me.DataGrid.Fill()
    End Sub

    Private Sub eaMaintenanceOccursUserDataGrid_InitializeRow(ByVal sender As System.Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeRowEventArgs)
    End Sub

    ''' <summary>
    ''' A CurrentRowIndex of -1 means no current row and gives Nothing. Otherwise the index is
    ''' looked up in DataView. For example, index 2 returns the DataRow behind the view's third row,
    ''' which may not be the table's third row when the view is sorted or filtered.
    ''' </summary>
    Private ReadOnly Property CurrentDataRow() As System.Data.DataRow
        Get
            If Me.DataGrid.CurrentRowIndex = -1 Then
                Return Nothing
            Else
                Return Me.DataView(Me.DataGrid.CurrentRowIndex).Row
            End If
        End Get
    End Property

#Region " ISmartPartInfo Members "
    ''' <summary>
    ''' The two fields set at the top of the class give the starting text for Description and Title.
    ''' </summary>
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
