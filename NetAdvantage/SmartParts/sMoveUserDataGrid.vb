' A user control that wraps an sMoveDataGrid and shows its paging settings, data view and query
' parameters as designer properties, each passing straight through to the inner grid. The only
' state held here is the startup-fill flag and the smart-part title and description strings. On
' load, outside design mode, the grid fills once if the flag is set, and Fill lets callers refill
' later. Parameter properties should therefore be set before either fill runs. CurrentDataRow maps
' the grid's current index back to a row of the data view.
Imports System.ComponentModel
Imports System.Data
Imports System.Data.SqlClient
Imports Microsoft.VisualBasic
Imports Infragistics.Win.UltraWinGrid
Imports DeKlarit.Win.Helper
Imports DeKlarit
Imports DeKlarit.Practices
Imports NetAdvantage.Controls
Imports Microsoft.Practices.CompositeUI.SmartParts
Imports DeKlarit.Resources

Namespace SmartParts
Partial Public Class sMoveUserDataGrid
    Implements ISmartPartInfo

    ' Creates a new empty instance.
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Every pass-through property below reads this field, so assigning a different grid redirects
    ''' them all, and a Nothing value makes each of them throw on access. Browsable(False) keeps it
    ''' out of the property window.
    ''' </summary>
    <Browsable(False)> _
    Public Overridable Property DataGrid() As sMoveDataGrid
        Get
            Return userControlDataGridsMove
        End Get
        Set(ByVal Value As sMoveDataGrid)
            userControlDataGridsMove = Value
        End Set
    End Property

    ''' <summary>
    ''' The True initializer matches the DefaultValue attribute, so the designer writes this
    ''' property to code only when it has been changed.
    ''' </summary>
    Private m_FillAtStartup As Boolean = True
    <Category("Deklarit Work With "), _
    DefaultValue(True), _
    Description("True= Fill at Startup. False= Not Fill")> Public Overridable Property FillAtStartup() As Boolean
        Get
            Return m_FillAtStartup
        End Get
        Set(ByVal Value As Boolean)
            m_FillAtStartup = Value
        End Set
    End Property

    ''' <summary>
    ''' The view is fetched from the inner grid on each read and is never cached here, so it always
    ''' reflects the grid's current data.
    ''' </summary>
    <Browsable(False), Category("Deklarit Work With ")> Public Overridable ReadOnly Property DataView() As System.Data.DataView
        Get
            Return Me.DataGrid.DataView
        End Get
    End Property

    <Category("Deklarit Work With "), DefaultValue(True)> Public Overridable Property FillByPage() As Boolean
        Get
            Return Me.DataGrid.FillByPage
        End Get
        Set(ByVal Value As Boolean)
            Me.DataGrid.FillByPage = Value
        End Set
    End Property

    ''' <summary>
    ''' DefaultValue(60) only controls designer serialization and reset. The starting value itself
    ''' comes from the inner grid.
    ''' </summary>
    <Category("Deklarit Work With "), DefaultValue(60)> Public Overridable Property PageSize() As Integer
        Get
            Return Me.DataGrid.PageSize
        End Get
        Set(ByVal Value As Integer)
            Me.DataGrid.PageSize = Value
        End Set
    End Property


#Region "DataGridProvider Parameters"
    ''' <summary>
    ''' These values are stored only on the inner grid. This wrapper never calls Fill when one
    ''' changes, so a later Fill is needed before they affect the rows shown.
    ''' </summary>
    <Category("DeKlarit Data Provider Parameters")> Public Overridable Property ParameterstrLocationName() As String
        Get
            Return Me.DataGrid.ParameterstrLocationName
        End Get
        Set(ByVal Value As String)
            Me.DataGrid.ParameterstrLocationName = Value
        End Set
    End Property

    <Category("DeKlarit Data Provider Parameters")> Public Overridable Property ParameterstrSiteName() As String
        Get
            Return Me.DataGrid.ParameterstrSiteName
        End Get
        Set(ByVal Value As String)
            Me.DataGrid.ParameterstrSiteName = Value
        End Set
    End Property

    <Category("DeKlarit Data Provider Parameters")> Public Overridable Property ParameterstrSerialNo() As String
        Get
            Return Me.DataGrid.ParameterstrSerialNo
        End Get
        Set(ByVal Value As String)
            Me.DataGrid.ParameterstrSerialNo = Value
        End Set
    End Property

    <Category("DeKlarit Data Provider Parameters")> Public Overridable Property ParameterstrDepartmentName() As String
        Get
            Return Me.DataGrid.ParameterstrDepartmentName
        End Get
        Set(ByVal Value As String)
            Me.DataGrid.ParameterstrDepartmentName = Value
        End Set
    End Property

    <Category("DeKlarit Data Provider Parameters")> Public Overridable Property ParameterstrCategoryDescription() As String
        Get
            Return Me.DataGrid.ParameterstrCategoryDescription
        End Get
        Set(ByVal Value As String)
            Me.DataGrid.ParameterstrCategoryDescription = Value
        End Set
    End Property

    <Category("DeKlarit Data Provider Parameters")> Public Overridable Property ParameterstrAssetNo() As String
        Get
            Return Me.DataGrid.ParameterstrAssetNo
        End Get
        Set(ByVal Value As String)
            Me.DataGrid.ParameterstrAssetNo = Value
        End Set
    End Property

    <Category("DeKlarit Data Provider Parameters")> Public Overridable Property ParameterstrAssetTypeDescription() As String
        Get
            Return Me.DataGrid.ParameterstrAssetTypeDescription
        End Get
        Set(ByVal Value As String)
            Me.DataGrid.ParameterstrAssetTypeDescription = Value
        End Set
    End Property

#End Region

    ''' <summary>
    ''' Both conditions must hold: the DesignMode check stops the designer surface from querying
    ''' data, and FillAtStartup lets a host postpone loading until its parameters are set.
    ''' </summary>
    Private Sub sMoveUserDataGrid_Load(ByVal sender As Object, ByVal e As System.EventArgs)
        If Not Me.DesignMode Then
            If FillAtStartup Then
                Me.DataGrid.Fill()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Refills on demand, ignoring both FillAtStartup and DesignMode.
    ''' </summary>
    Public Sub Fill()
        Me.DataGrid.Fill()
    End Sub

    Private Sub sMoveUserDataGrid_InitializeRow(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeRowEventArgs)

    End Sub


    ''' <summary>
    ''' An index of -1 means no row is current and yields Nothing. Otherwise the index is applied to
    ''' the DataView, so it follows the view's sort and filter order. For example, index 2 returns
    ''' the third visible row, whose DataRow may sit at another position in the underlying table.
    ''' </summary>
    Private ReadOnly Property CurrentDataRow() As System.Data.DataRow
        Get
            If Me.DataGrid.CurrentRowIndex = -1 Then
                Return Nothing
            Else
                Return DataView.Item(Me.DataGrid.CurrentRowIndex).Row
            End If
        End Get
    End Property

#Region "ISmartPartInfo Implementation"


    ''' <summary>
    ''' The title and description both start with the same text. They are exposed through
    ''' ISmartPartInfo so a hosting workspace can label this part.
    ''' </summary>
    Private m_Description As String = "Work with sMove"
    Public Property Description() As String Implements ISmartPartInfo.Description
        Get
            Return m_Description
        End Get
        Set(ByVal Value As String)
            m_Description = Value
        End Set
    End Property

    Private m_Title As String = "Work with sMove"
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
