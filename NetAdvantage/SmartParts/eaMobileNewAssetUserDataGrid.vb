' A user control that wraps an eaMobileNewAsset grid, shows its fill and paging settings as
' designer properties, and gives a title and description for a CompositeUI smart part. Most
' properties pass straight through to the inner grid returned by DataGrid, so that grid must exist
' before they are used. When it runs, the load handler fills the grid once if FillAtStartup is
' True, and Fill refills it on demand.
Imports NetAdvantage.Controls
Imports eaBusinessFramework
Imports System.Data
Imports System.Data.SqlTypes
Imports DeKlarit.Controls.DeklaritDataGrid
Imports Microsoft.Practices.CompositeUI.SmartParts
Imports System.ComponentModel

Namespace SmartParts
Partial Public Class eaMobileNewAssetUserDataGrid
    Inherits System.Windows.Forms.UserControl

    Implements ISmartPartInfo

    ''' <summary>
    ''' Starts as True, matching the DefaultValue(True) given to FillAtStartup.
    ''' </summary>
    Private m_FillAtStartup As Boolean = True
    Private m_Description As String = "Work with eaMobileNewAsset"
    Private m_Title As String = "Work with eaMobileNewAsset"


    Public Sub New()
        MyBase.New()

        InitializeComponent()

    End Sub


    ''' <summary>
    ''' Browsable(False) keeps the inner grid out of the property window. The pass-through
    ''' properties below all go through this getter.
    ''' </summary>
    <System.ComponentModel.Browsable(False)> _
    Public Overridable Property DataGrid() As eaMobileNewAssetDataGrid
        Get
            Return Me.userControlDataGrideaMobileNewAsset
        End Get
        Set(ByVal Value As eaMobileNewAssetDataGrid)
            Me.userControlDataGrideaMobileNewAsset = Value
        End Set
    End Property

    <Category("Deklarit Work With "), DefaultValue(True), _
          Description("True= Fill at Startup. False= Not Fill")>
    Public Overridable Property FillAtStartup() As Boolean
        Get
            Return Me.m_FillAtStartup
        End Get
        Set(ByVal Value As Boolean)
            Me.m_FillAtStartup = Value
        End Set
    End Property
    <Category("Deklarit Work With "), Browsable(False)> _
    Public Overridable ReadOnly Property DataView() As DataView
        Get
            ' This reads through DataGrid, so it fails if the inner grid has been set to Nothing.
            Return Me.DataGrid.DataView
        End Get
    End Property
    <Category("Deklarit Work With "), DefaultValue(True)> _
    Public Overridable Property FillByPage() As Boolean
        Get
            Return Me.DataGrid.FillByPage
        End Get
        Set(ByVal Value As Boolean)
            Me.DataGrid.FillByPage = Value
        End Set
    End Property
    <Category("Deklarit Work With "), DefaultValue(60)> _
    Public Overridable Property PageSize() As Integer
        Get
            Return Me.DataGrid.PageSize
        End Get
        Set(ByVal Value As Integer)
            Me.DataGrid.PageSize = Value
        End Set
    End Property
    <Category("Deklarit Work With "), _
        DefaultValue("Fill"), _
        TypeConverter(GetType(FillMethodsConverter))> _
    Public Overridable Property FillMethod() As String
        Get
            Return DataGrid.FillMethod
        End Get
        Set(ByVal Value As String)
            DataGrid.FillMethod = Value
        End Set
    End Property


    Private Sub eaMobileNewAssetUserDataGrid_Load(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Skipping the fill in design mode stops the designer from loading data while the control
        ' is being edited.
        If Not DesignMode Then
            If FillAtStartup Then
                DataGrid.Fill()
            End If
        End If
    End Sub
    Public Sub Fill()
        DataGrid.Fill()
    End Sub

    Private Sub eaMobileNewAssetUserDataGrid_InitializeRow(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeRowEventArgs)

    End Sub

    ''' <summary>
    ''' Turns the grid's current row index into a DataRow of the view. For example, index 3 gives
    ''' DataView.Item(3).Row, the fourth row in the view's sorted and filtered order.
    ''' </summary>
    Private ReadOnly Property CurrentDataRow() As DataRow
        Get
            ' An index of -1 means there is no current row, so callers get Nothing and must check
            ' for it.
            If DataGrid.CurrentRowIndex = -1 Then
                Return Nothing
            Else
                Return DataView.Item(DataGrid.CurrentRowIndex).Row
            End If
        End Get
    End Property
    Property [Description]() As String Implements ISmartPartInfo.Description
        Get
            Return Me.m_Description
        End Get
        Set(ByVal Value As String)
            Me.m_Description = Value
        End Set
    End Property
    Property Title() As String Implements ISmartPartInfo.Title
        Get
            Return Me.m_Title
        End Get
        Set(ByVal Value As String)
            Me.m_Title = Value
        End Set
    End Property

End Class
End Namespace
