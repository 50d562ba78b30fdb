' A user control that wraps an asset type data grid and presents it as a Composite UI smart part
' with its own title and description. Nearly all of its properties forward straight to the inner
' grid, so paging, page size and the two data provider parameters are stored on the grid rather
' than here. When the load handler runs outside design mode, the grid fills once if FillAtStartup
' is still true. Callers can refill later through Fill, and CurrentDataRow maps the grid's current
' position onto a row of its DataView.
Imports System.ComponentModel

Namespace SmartParts
Partial Public Class vwAssetTypeUserDataGrid
   Implements Microsoft.Practices.CompositeUI.SmartParts.ISmartPartInfo

    ''' <summary>
    ''' Read only by the load handler, so it must be set before loading to matter; changing it
    ''' afterwards does not refill the grid.
    ''' </summary>
    Private m_FillAtStartup As Boolean = True

    ''' <summary>
    ''' Default text handed out through ISmartPartInfo until a caller assigns new values.
    ''' </summary>
    Private m_Description As String = "Work with vwAssetType"
    Private m_Title As String = "Work with vwAssetType"

#Region " Constructors "

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        Me.InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub 'New

#End Region ' constructors

#Region " Properties "

    'WARNING!!! MODIFYING THE NAME YOU MAY CAUSE DESIGNER PROBLEMS
    <Browsable(False)> _
    Public Overridable Property DataGrid() As NetAdvantage.Controls.vwAssetTypeDataGrid
        Get
            ' Every forwarding property below reads the grid through this getter, so assigning a
            ' different grid redirects all of them, DataView included.
            Return userControlDataGridvwAssetType
        End Get
        Set(ByVal Value As NetAdvantage.Controls.vwAssetTypeDataGrid)
            userControlDataGridvwAssetType = Value
        End Set
    End Property

    ''' <summary>
    ''' DefaultValue(True) matches the field initializer, so the designer only serializes this
    ''' property when it is set to False.
    ''' </summary>
    <DefaultValue(True), Category("Deklarit Work With "), Description("True= Fill at Startup. False= Not Fill")> _
    Public Overridable Property FillAtStartup() As Boolean
        Get
            Return Me.m_FillAtStartup
        End Get
        Set(ByVal Value As Boolean)
            Me.m_FillAtStartup = Value
        End Set
    End Property

    <Browsable(False), Category("Deklarit Work With ")> _
    Public Overridable ReadOnly Property DataView() As System.Data.DataView
        Get
            Return Me.DataGrid.DataView
        End Get
    End Property

    ' Property Fillbypage
    <DefaultValue(True), Category("Deklarit Work With ")> _
    Public Overridable Property FillByPage() As Boolean
        Get
            Return Me.DataGrid.FillByPage
        End Get
        Set(ByVal Value As Boolean)
            Me.DataGrid.FillByPage = value
        End Set
    End Property

    ' Property PageSize
    <Category("Deklarit Work With "), DefaultValue(60)> _
    Public Overridable Property PageSize() As Integer
        Get
            Return Me.DataGrid.PageSize
        End Get
        Set(ByVal Value As Integer)
            Me.DataGrid.PageSize = value
        End Set
    End Property


    <Category("DeKlarit Data Provider Parameters")> _
    Public Overridable Property ParameterstrAssetTypeName() As String
        Get
            Return Me.DataGrid.ParameterstrAssetTypeName
        End Get
        Set(ByVal Value As String)
            Me.DataGrid.ParameterstrAssetTypeName = value
        End Set
    End Property

    <Category("DeKlarit Data Provider Parameters")> _
   Public Overridable Property ParameterstrAssetTypeDescription() As String
        Get
            Return Me.DataGrid.ParameterstrAssetTypeDescription
        End Get
        Set(ByVal Value As String)
            Me.DataGrid.ParameterstrAssetTypeDescription = value
        End Set
    End Property

#End Region 'Properties

    ' Event Load
    Private Sub vwAssetTypeUserDataGrid_Load(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Skipping the fill in design mode keeps the designer from running a data query while the
        ' form is edited.
        If Not Me.DesignMode Then
            If Me.FillAtStartup Then
                Me.DataGrid.Fill()
            End If
        End If
    End Sub 'vwAssetTypeUserDataGrid_Load

    ' Method Fill Data
    Public Sub Fill()
        Me.DataGrid.Fill()
    End Sub 'Fill

    Private Sub vwAssetTypeUserDataGrid_InitializeRow(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeRowEventArgs)

    End Sub
    Private ReadOnly Property CurrentDataRow() As System.Data.DataRow

        Get
            ' A current index of -1 means no row is current, so callers receive Nothing and must
            ' check for it.
            If Me.DataGrid.CurrentRowIndex = -1 Then
                Return Nothing
            Else
                ' The index is applied to the DataView, not to its table, so it follows the view's
                ' order; index 2 returns the third row as the view currently presents it.
                Return Me.DataView(Me.DataGrid.CurrentRowIndex).Row
            End If

        End Get

    End Property


#Region " Implement Interface Microsoft.Practices.CompositeUI.SmartParts.ISmartPartInfo "

#Region " Properties "
    'Implement ISmartPartInfo Description Property
    Property Description() As String Implements Microsoft.Practices.CompositeUI.SmartParts.ISmartPartInfo.Description
        Get
            ' Composite UI reads Title and Description to label the workspace that shows this
            ' part.
            Return m_Description
        End Get
        Set(ByVal Value As String)
            m_Description = Value
        End Set
    End Property

    'Implement ISmartPartInfo Title Property
    Property Title() As String Implements Microsoft.Practices.CompositeUI.SmartParts.ISmartPartInfo.Title
        Get
            Return m_Title
        End Get
        Set(ByVal Value As String)
            m_Title = Value
        End Set
    End Property
#End Region 'Properties

#End Region 'Implement Microsoft.Practices.CompositeUI.SmartParts.ISmartPartInfo Interface

End Class
End Namespace
