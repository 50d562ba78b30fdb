' Wraps a vwCommsAssetTypeDataGrid in a user control that also acts as its own smart-part info.
' DataView, FillByPage and PageSize store nothing themselves and read or write the inner grid
' through DataGrid, so replacing DataGrid changes what all of them return. FillAtStartup decides
' whether loading outside the designer fills the grid.
Namespace SmartParts

Partial Public Class vwCommsAssetTypeUserDataGrid
    Inherits System.Windows.Forms.UserControl
    Implements Microsoft.Practices.CompositeUI.SmartParts.ISmartPartInfo

#Region "Constructor"

    ' Constructor

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub
#End Region

#Region "Properties"

    ''' <summary>
    ''' Browsable(False) hides this property in the designer's property grid; setting it replaces
    ''' the field that the pass-through properties read.
    ''' </summary>
    <System.ComponentModel.Browsable(False)> _
    Public Overridable Property DataGrid() As NetAdvantage.Controls.vwCommsAssetTypeDataGrid
        Get
            Return userControlDataGridvwCommsAssetType

        End Get
        Set(ByVal Value As NetAdvantage.Controls.vwCommsAssetTypeDataGrid)

            userControlDataGridvwCommsAssetType = Value

        End Set
    End Property

    Private m_FillAtStartup As Boolean = True

    ''' <summary>
    ''' Default True matches the field's initial value, so the designer writes this property only
    ''' when it is set to False.
    ''' </summary>
    <System.ComponentModel.DefaultValue(True), System.ComponentModel.Description("True= Fill at Startup. False= Not Fill"), System.ComponentModel.Category("Deklarit Work With ")> _
    Public Overridable Property FillAtStartup() As Boolean
        Get
            Return m_FillAtStartup
        End Get
        Set(ByVal Value As Boolean)
            m_FillAtStartup = Value
        End Set
    End Property

    <System.ComponentModel.Browsable(False), System.ComponentModel.Category("Deklarit Work With ")> _
    Public Overridable ReadOnly Property DataView() As System.Data.DataView
        Get
            Return Me.DataGrid.DataView
        End Get
    End Property

    ''' <summary>
    ''' The value lives in the inner grid, so DefaultValue only tells the designer when not to
    ''' serialize the property.
    ''' </summary>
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
    ''' The attribute's 60 affects only designer serialization; the actual initial value is whatever
    ''' the inner grid holds.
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


#End Region

    Private Sub vwCommsAssetTypeUserDataGrid_Load(ByVal sender As Object, ByVal e As System.EventArgs)
        ' The DesignMode check keeps the designer from loading data. With FillAtStartup False,
        ' callers must call Fill themselves.
        If Me.DesignMode = False Then
            If Me.FillAtStartup Then
                Me.DataGrid.Fill()
            End If
        End If
    End Sub

    Public Sub Fill()
        Me.DataGrid.Fill()
    End Sub

    Private Sub vwCommsAssetTypeUserDataGrid_InitializeRow(ByVal sender As System.Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeRowEventArgs)
    End Sub

    Private ReadOnly Property CurrentDataRow() As DataRow
        Get
            ' CurrentRowIndex of -1 means no current row; any other value indexes the DataView in
            ' its current order.
            If Me.DataGrid.CurrentRowIndex = -1 Then
                Return Nothing
            End If
            Return Me.DataView.Item(Me.DataGrid.CurrentRowIndex).Row
        End Get
    End Property

#Region "ISmartPartInfo Members"

    ''' <summary>
    ''' Defaults returned until a caller sets Title or Description through the ISmartPartInfo
    ''' members below.
    ''' </summary>
    Private m_Description As String = "Work with vwCommsAssetType"
    Private m_Title As String = "Work with vwCommsAssetType"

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

#End Region


End Class

End Namespace
