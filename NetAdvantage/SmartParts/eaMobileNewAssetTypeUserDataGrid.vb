' Wraps an eaMobileNewAssetTypeDataGrid in a composite UI smart part, supplying the title and
' description required by ISmartPartInfo and re-exposing the grid's fill and paging settings.
' Apart from the title, description and startup flag, these properties hold no state of their own:
' each reads or writes the grid returned by DataGrid. Fill, DataView and CurrentDataRow all go
' through that same grid instance.
Namespace SmartParts
Partial Public Class eaMobileNewAssetTypeUserDataGrid
    Implements Microsoft.Practices.CompositeUI.SmartParts.ISmartPartInfo

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    ''' <summary>
    ''' Fills the grid only at run time and only when FillAtStartup is True. The designer check
    ''' keeps the form designer from trying to load data.
    ''' </summary>
    Private Sub eaMobileNewAssetTypeUserDataGrid_Load(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If Not Me.DesignMode Then
            If Me.FillAtStartup Then
                Me.DataGrid.Fill()
            End If
        End If
    End Sub

#Region " Properties "
    ''' <summary>
    ''' FillAtStartup starts True to match its DefaultValue(True) attribute, so the designer writes
    ''' the value only when it is changed to False.
    ''' </summary>
    Private m_FillAtStartup As Boolean = True
    Private m_Description As String = "Work with eaMobileNewAssetType"
    Private m_Title As String = "Work with eaMobileNewAssetType"
#End Region

#Region " Interface Implementation "

    Public Sub Fill()
        Me.DataGrid.Fill()
    End Sub

    Private Sub eaMobileNewAssetTypeUserDataGrid_InitializeRow(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeRowEventArgs)
    End Sub

    ''' <summary>
    ''' A CurrentRowIndex of -1 means the grid has no current row, so Nothing is returned. Otherwise
    ''' the grid's index is used as a position into DataView, for example index 3 returns the
    ''' DataRow behind the fourth view item.
    ''' </summary>
    Private ReadOnly Property CurrentDataRow() As DataRow
        Get
            If Me.DataGrid.CurrentRowIndex = -1 Then
                Return Nothing
            Else
                Return Me.DataView.Item(Me.DataGrid.CurrentRowIndex).Row
            End If
        End Get
    End Property

    ''' <summary>
    ''' The getter returns through the implicit function-name variable. Like Title, it just stores
    ''' whatever string it is given.
    ''' </summary>
    Property Description() As String Implements Microsoft.Practices.CompositeUI.SmartParts.ISmartPartInfo.Description
        Get
            Description = m_Description

        End Get
        Set(ByVal Value As String)
            m_Description = Value
        End Set
    End Property

    Property Title() As String Implements Microsoft.Practices.CompositeUI.SmartParts.ISmartPartInfo.Title
        Get
            Title = m_Title
        End Get
        Set(ByVal Value As String)
            m_Title = Value
        End Set
    End Property

#End Region

#Region " Properties "
    ''' <summary>
    ''' Hidden from the Properties window. Assigning a new grid changes the target of Fill,
    ''' DataView, CurrentDataRow and every forwarding property below.
    ''' </summary>
    <System.ComponentModel.Browsable(False)> _
    Public Overridable Property [DataGrid]() As NetAdvantage.Controls.eaMobileNewAssetTypeDataGrid
        Get
            Return userControlDataGrideaMobileNewAssetType
        End Get
        Set(ByVal Value As NetAdvantage.Controls.eaMobileNewAssetTypeDataGrid)
            userControlDataGrideaMobileNewAssetType = Value
        End Set
    End Property

    <System.ComponentModel.Category("Deklarit Work With ")> _
    <System.ComponentModel.DefaultValue(True)> _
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

    ''' <summary>
    ''' Values are kept by the grid, not by this control, so the DefaultValue attributes here only
    ''' control what the designer serializes.
    ''' </summary>
    <System.ComponentModel.DefaultValueAttribute(True)> _
    <System.ComponentModel.Category("Deklarit Work With ")> _
    Public Overridable Property FillByPage() As Boolean
        Get
            Return Me.DataGrid.FillByPage
        End Get
        Set(ByVal Value As Boolean)
            Me.DataGrid.FillByPage = Value
        End Set
    End Property

    <System.ComponentModel.DefaultValueAttribute(60)> _
    <System.ComponentModel.Category("Deklarit Work With ")> _
    Public Overridable Property PageSize() As Integer
        Get
            Return Me.DataGrid.PageSize
        End Get
        Set(ByVal Value As Integer)
            Me.DataGrid.PageSize = Value
        End Set
    End Property

    ''' <summary>
    ''' The type converter supplies the choices the designer offers for this string.
    ''' </summary>
    <System.ComponentModel.DefaultValueAttribute("Fill")> _
    <System.ComponentModel.Category("Deklarit Work With ")> _
    <System.ComponentModel.TypeConverterAttribute(GetType(Deklarit.Controls.DeklaritDataGrid.FillMethodsConverter))> _
    Public Overridable Property FillMethod() As String
        Get
            Return Me.DataGrid.FillMethod
        End Get
        Set(ByVal Value As String)
            Me.DataGrid.FillMethod = Value
        End Set
    End Property

    ''' <summary>
    ''' Passes the Int64 straight through to the grid's property of the same name.
    ''' </summary>
    <System.ComponentModel.Category("Deklarit Work With ")> _
    Public Overridable Property FillByAssetCategoryIDAssetCategoryID() As Int64
        Get
            Return Me.DataGrid.FillByAssetCategoryIDAssetCategoryID
        End Get
        Set(ByVal Value As Int64)
            Me.DataGrid.FillByAssetCategoryIDAssetCategoryID = Value
        End Set
    End Property

#End Region

End Class
End Namespace
