' Wraps an eaAssetTypeDataGrid in a user control that can be shown as a smart part and described
' to the shell through ISmartPartInfo's Title and Description. Most grid settings (paging, fill
' method, fill filter values) are not stored here but forwarded to the inner grid through the
' DataGrid property. When its load handler runs outside the designer, the control fills the grid
' only if FillAtStartup is True. Callers can also fill later through Fill.
Imports Deklarit
Imports Deklarit.Controls
Imports DeKlarit.Resources

Namespace SmartParts
Public Partial Class eaAssetTypeUserDataGrid
    Implements Microsoft.Practices.CompositeUI.SmartParts.ISmartPartInfo

#Region "Instance Fields and Constructor"


    ''' <summary>
    ''' Starts as True to match the DefaultValue(True) on FillAtStartup, so the designer writes the
    ''' setting out only when it is changed.
    ''' </summary>
    Private m_FillAtStartup As Boolean = True
    Private m_Description As String = "Work with eaAssetType"
    Private m_Title As String = "Work with eaAssetType"


    Public Sub New()
        MyBase.New()

        'This call is required by the Windows.Forms Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call.

    End Sub

#End Region

#Region " UserControls "

    ''' <summary>
    ''' Every forwarding property below reads the grid through this property, so assigning a
    ''' different grid redirects all of them. Browsable(False) keeps it out of the Properties
    ''' window.
    ''' </summary>
    <System.ComponentModel.Browsable(False)> _
    Public Overridable Property DataGrid() As Controls.eaAssetTypeDataGrid
        Get
            Return userControlDataGrideaAssetType
        End Get
        Set(ByVal Value As Controls.eaAssetTypeDataGrid)
            userControlDataGrideaAssetType = Value
        End Set
    End Property

    <System.ComponentModel.Description("True= Fill at Startup. False= Not Fill"), _
    System.ComponentModel.Category("Deklarit Work With "), _
    System.ComponentModel.DefaultValue(True)> _
    Public Overridable Property FillAtStartup() As Boolean
        Get
            Return m_FillAtStartup
        End Get
        Set(ByVal Value As Boolean)
            m_FillAtStartup = Value
        End Set
    End Property

    ''' <summary>
    ''' Holds no state of its own. It returns the inner grid's view, which CurrentDataRow indexes
    ''' into.
    ''' </summary>
    <System.ComponentModel.Browsable(False), _
    System.ComponentModel.Category("Deklarit Work With ")> _
    Public Overridable ReadOnly Property DataView() As System.Data.DataView
        Get
            Return Datagrid.DataView
        End Get
    End Property

    <System.ComponentModel.Category("Deklarit Work With "), _
    System.ComponentModel.DefaultValue(True)> _
    Public Overridable Property FillByPage() As Boolean
        Get
            Return Datagrid.FillByPage
        End Get
        Set(ByVal Value As Boolean)
            Datagrid.FillByPage = Value
        End Set
    End Property

    ''' <summary>
    ''' The DefaultValue of 60 is only a hint to the designer. The real page size is kept by the
    ''' inner grid.
    ''' </summary>
    <System.ComponentModel.Category("Deklarit Work With "), System.ComponentModel.DefaultValue(60)> _
    Public Overridable Property PageSize() As Integer
        Get
            Return Datagrid.PageSize
        End Get
        Set(ByVal Value As Integer)
            Datagrid.PageSize = Value
        End Set
    End Property

    ''' <summary>
    ''' The type converter makes the designer offer a list of fill method names. The chosen string
    ''' is stored in the inner grid.
    ''' </summary>
    <System.ComponentModel.Category("Deklarit Work With "), _
    System.ComponentModel.TypeConverter(GetType(Deklarit.Controls.DeklaritDataGrid.FillMethodsConverter)), _
    System.ComponentModel.DefaultValue("Fill")> _
    Public Overridable Property FillMethod() As String
        Get
            Return Datagrid.FillMethod
        End Get
        Set(ByVal Value As String)
            Datagrid.FillMethod = Value
        End Set
    End Property

    ''' <summary>
    ''' Both filter values are stored only in the inner grid. Nothing in this control reads them.
    ''' </summary>
    <System.ComponentModel.Category("Deklarit Work With ")> _
    Public Overridable Property FillByCompanyIDCompanyID() As Long
        Get
            Return Datagrid.FillByCompanyIDCompanyID
        End Get
        Set(ByVal Value As Long)
            Datagrid.FillByCompanyIDCompanyID = Value
        End Set
    End Property

    <System.ComponentModel.Category("Deklarit Work With ")> _
    Public Overridable Property FillByAssetCategoryIDAssetCategoryID() As Long
        Get
            Return Datagrid.FillByAssetCategoryIDAssetCategoryID
        End Get
        Set(ByVal Value As Long)
            Datagrid.FillByAssetCategoryIDAssetCategoryID = Value
        End Set
    End Property

#End Region

    ''' <summary>
    ''' The DesignMode check stops a data fill while the control is open in the designer. At run
    ''' time it fills only when FillAtStartup is True.
    ''' </summary>
    Private Sub eaAssetTypeUserDataGrid_Load(ByVal sender As Object, ByVal e As System.EventArgs)

        If Not Me.DesignMode Then
            If FillAtStartup Then Datagrid.Fill()
        End If

    End Sub

    ''' <summary>
    ''' Fills the grid on demand, for example after startup filling was turned off with
    ''' FillAtStartup set to False.
    ''' </summary>
    Public Overloads Sub Fill()
        Datagrid.Fill()
    End Sub

    Private Sub eaAssetTypeUserDataGrid_InitializeRow(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeRowEventArgs)


    End Sub

#Region "Grid Properties"


    ''' <summary>
    ''' A CurrentRowIndex of -1 means no current row, so the property returns Nothing. Otherwise the
    ''' index is used as a position in DataView; for example, index 2 returns DataView(2).Row.
    ''' </summary>
    Private ReadOnly Property CurrentDataRow() As DataRow
        Get
            If Datagrid.CurrentRowIndex = -1 Then
                Return Nothing
            Else
                Return DataView(Datagrid.CurrentRowIndex).Row
            End If
        End Get
    End Property

#End Region


    ''' <summary>
    ''' Starts as "Work with eaAssetType", the value held in m_Description.
    ''' </summary>
    Public Property [Description]() As String Implements Microsoft.Practices.CompositeUI.SmartParts.ISmartPartInfo.Description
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
