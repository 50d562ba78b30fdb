' A user control that wraps one typed data grid and passes its fill settings (fill method, paging,
' page size and the ReasonID filter value) through to that grid as designer properties. It also
' keeps a title and description for the composite UI shell. When loaded outside design mode it
' fills the grid if FillAtStartup is true, and callers can refill later through Fill. Most
' properties read through the DataGrid property, so that property must return a grid before they
' are used.
Namespace SmartParts
Partial Public Class eaMobileDisposeUserDataGrid
    Implements Microsoft.Practices.CompositeUI.SmartParts.ISmartPartInfo

    Private m_FillAtStartup As Boolean = True
    Private m_Description As String = "Work with eaMobileDispose"
    Private m_Title As String = "Work with eaMobileDispose"


#Region " Constructors "

    Public Sub New()
        MyBase.New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub

#End Region
    ''' <summary>
    ''' The setter only reassigns the wrapped grid field. Every pass-through property below then
    ''' acts on the new grid, because none of them keeps its own copy of the value.
    ''' </summary>
    <System.ComponentModel.Browsable(False)> _
    Public Overridable Property DataGrid() As NetAdvantage.Controls.eaMobileDisposeDataGrid
        Get
            Return Me.userControlDataGrideaMobileDispose
        End Get
        Set(ByVal Value As NetAdvantage.Controls.eaMobileDisposeDataGrid)
            Me.userControlDataGrideaMobileDispose = Value
        End Set
    End Property
    ''' <summary>
    ''' This is the only setting kept locally, and only the load handler reads it. Its DefaultValue
    ''' of True matches the field initializer, so the designer serializes it only when it is
    ''' switched off.
    ''' </summary>
    <System.ComponentModel.Category("Deklarit Work With "), _
    System.ComponentModel.DefaultValue(True), _
    System.ComponentModel.Description("True= Fill at Startup. False= Not Fill")> _
    Public Overridable Property FillAtStartup() As Boolean
        Get
            Return m_FillAtStartup
        End Get
        Set(ByVal Value As Boolean)
            m_FillAtStartup = Value
        End Set
    End Property
    ''' <summary>
    ''' The view comes straight from the grid, and CurrentDataRow indexes into it.
    ''' </summary>
    <System.ComponentModel.Browsable(False), _
    System.ComponentModel.Category("Deklarit Work With ")> _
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
    <System.ComponentModel.Category("Deklarit Work With "), _
    System.ComponentModel.TypeConverter(GetType(Deklarit.Controls.DeklaritDataGrid.FillMethodsConverter)), _
    System.ComponentModel.DefaultValue("Fill")> _
    Public Overridable Property FillMethod() As String
        Get
            Return Me.DataGrid.FillMethod
        End Get
        Set(ByVal Value As String)
            Me.DataGrid.FillMethod = Value
        End Set
    End Property
    ''' <summary>
    ''' This is the filter value the grid uses when FillMethod is "FillByReasonID". The work-with
    ''' smart part sets both before it calls Fill.
    ''' </summary>
    <System.ComponentModel.Category("Deklarit Work With ")> _
    Public Overridable Property FillByReasonIDReasonID() As Long
        Get
            Return Me.DataGrid.FillByReasonIDReasonID
        End Get
        Set(ByVal Value As Long)
            Me.DataGrid.FillByReasonIDReasonID = Value
        End Set
    End Property
    Private Sub eaMobileDisposeUserDataGrid_Load(ByVal sender As Object, ByVal e As System.EventArgs)
        ' The DesignMode check stops a data fill from running inside the forms designer.
        If Not Me.DesignMode Then
            If Me.FillAtStartup Then
                Me.DataGrid.Fill()
            End If
        End If
    End Sub

    Public Sub Fill()
        Me.DataGrid.Fill()
    End Sub

    Private Sub eaMobileDisposeUserDataGrid_InitializeRow(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeRowEventArgs)

    End Sub

    ''' <summary>
    ''' A current row index of -1 means no row is current, so the property returns Nothing. Any
    ''' other index is used as a position in the DataView, which relies on grid order matching view
    ''' order. For example, index 2 returns DataView.Item(2).Row, the underlying DataRow.
    ''' </summary>
    Private ReadOnly Property CurrentDataRow() As System.Data.DataRow
        Get
            If Me.DataGrid.CurrentRowIndex = -1 Then
                Return Nothing
            Else
                Return Me.DataView.Item(Me.DataGrid.CurrentRowIndex).Row
            End If
        End Get
    End Property

    ''' <summary>
    ''' Description and Title are plain stored strings that start as "Work with eaMobileDispose".
    ''' Nothing here recomputes them.
    ''' </summary>
    Public Property Description() As String Implements Microsoft.Practices.CompositeUI.SmartParts.ISmartPartInfo.Description
        Get
            Return m_Description
        End Get
        Set(ByVal Value As String)
            m_Description = Value
        End Set
    End Property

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
