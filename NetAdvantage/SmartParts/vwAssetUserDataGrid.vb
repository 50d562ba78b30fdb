' A smart-part user control that wraps an asset data grid control and hands most of its properties
' (paging, data view, provider parameters) straight through to that grid. It keeps its own
' startup-fill flag and the title and description reported to the CompositeUI host. The load
' handler calls SetComboBoxColumnProperties with True outside design mode and fills the grid only
' if FillAtStartup is set. The public Fill calls the same routine with False before filling.
' CreateValueList builds or reuses a named grid value list from a data view, and CurrentDataRow
' maps the grid's current row index onto DataView.
Option Explicit On

Imports System.Resources
Imports System.ComponentModel
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win
Imports System.Windows.Forms

Namespace SmartParts
Partial Public Class vwAssetUserDataGrid
#Region "DataControler"
    Implements Microsoft.Practices.CompositeUI.SmartParts.ISmartPartInfo

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
    End Sub

    ''' <summary>
    ''' Every forwarding property below reads through this one, so setting it to Nothing makes them
    ''' throw a NullReferenceException.
    ''' </summary>
    <Browsable(False)> _
    Public Overridable Property DataGrid() As NetAdvantage.Controls.vwAssetDataGrid
        Get
            Return Me.userControlDataGridvwAsset
        End Get
        Set(ByVal Value As NetAdvantage.Controls.vwAssetDataGrid)
            Me.userControlDataGridvwAsset = Value
        End Set
    End Property

    <System.ComponentModel.Description("True= Fill at Startup. False= Not Fill"), _
    Category("Deklarit Work With "), _
    DefaultValue(True)> _
    Public Overridable Property FillAtStartup() As Boolean
        Get
            Return Me.m_FillAtStartup
        End Get
        Set(ByVal Value As Boolean)
            Me.m_FillAtStartup = Value
        End Set
    End Property
    ''' <summary>
    ''' Starts as True to match the DefaultValue attribute on the property, so the designer leaves
    ''' an unchanged value out of generated code.
    ''' </summary>
    Private m_FillAtStartup As Boolean = True

    <Browsable(False), Category("Deklarit Work With ")> _
    Public Overridable ReadOnly Property DataView() As System.Data.DataView
        Get
            Return Me.DataGrid.DataView
        End Get
    End Property

    ''' <summary>
    ''' There is no local backing field; the value lives on the inner grid, so replacing DataGrid
    ''' changes what this returns.
    ''' </summary>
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

    <Category("DeKlarit Data Provider Parameters")> _
    Public Overridable Property ParameterstrAssetNo() As String
        Get
            Return Me.DataGrid.ParameterstrAssetNo
        End Get
        Set(ByVal Value As String)
            Me.DataGrid.ParameterstrAssetNo = value
        End Set
    End Property

    <Category("DeKlarit Data Provider Parameters")> _
    Public Overridable Property ParameterboolIsDisposed() As Boolean
        Get
            Return Me.DataGrid.ParameterboolIsDisposed
        End Get
        Set(ByVal Value As Boolean)
            Me.DataGrid.ParameterboolIsDisposed = value
        End Set
    End Property

    ''' <summary>
    ''' Skipped in the designer so the design surface never fills the grid. True is passed for
    ''' setColumnsWidth, and the grid fills only when FillAtStartup is set.
    ''' </summary>
    Private Sub vwAssetUserDataGrid_Load(ByVal sender As System.Object, ByVal e As System.EventArgs)
		If Not Me.DesignMode Then
            Me.SetComboBoxColumnProperties(True)
            If Me.FillAtStartup Then Me.DataGrid.Fill()
        End If
    End Sub
    ''' <summary>
    ''' Unlike the load path, False is passed, so column widths are not set on a manual refill.
    ''' </summary>
    Public Sub Fill()
        Me.SetComboBoxColumnProperties(False)
        Me.DataGrid.Fill()
    End Sub
    Private Sub SetComboBoxColumnProperties(ByVal setColumnsWidth As Boolean)
    End Sub

    ''' <summary>
    ''' An existing list whose item count equals the view's row count is kept as is. valueList then
    ''' stays Nothing, so no items are added twice. A count mismatch removes and re-adds the list.
    ''' For example, 5 items against 7 rows gives a fresh list of 7.
    ''' </summary>
    Private Shared Sub CreateValueList(ByVal dataGrid1 As Infragistics.Win.UltraWinGrid.UltraGrid, ByVal valueListName As String, ByVal dataList As System.Data.DataView, ByVal Id As String, ByVal Name As String)
        Dim valueList As ValueList = Nothing

        'If exists but the count of items are different
        If ((dataGrid1.DisplayLayout.ValueLists.Exists(valueListName) AndAlso (dataGrid1.DisplayLayout.ValueLists(valueListName).ValueListItems.Count = dataList.Count))) Then

        ElseIf (dataGrid1.DisplayLayout.ValueLists.Exists(valueListName)) Then
            dataGrid1.DisplayLayout.ValueLists.Remove(valueListName)
            valueList = dataGrid1.DisplayLayout.ValueLists.Add(valueListName)
        End If
        ' After the ElseIf re-adds the list, Exists is True, so this branch runs only when no list
        ' of that name existed.
        If (dataGrid1.DisplayLayout.ValueLists.Exists(valueListName) = False) Then

            valueList = dataGrid1.DisplayLayout.ValueLists.Add(valueListName)
        End If
        If Not (valueList Is Nothing) Then
            Dim dataRowView As DataRowView
            Dim row As DataRow
            Dim vlItem As ValueListItem
            For Each dataRowView In dataList
                row = dataRowView.Row
                vlItem = New ValueListItem
                ' The Id column supplies the stored value and the Name column supplies the text
                ' shown, converted with ToString.
                vlItem.DataValue = row(Id)
                vlItem.DisplayText = row(Name).ToString
                valueList.ValueListItems.Add(vlItem)
            Next
            ' Tag keeps the source view so the list can be traced back to its data.
            valueList.Tag = dataList
        End If
    End Sub

    Private Sub vwAssetUserDataGrid_InitializeRow(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeRowEventArgs)

    End Sub


    Private ReadOnly Property CurrentDataRow() As System.Data.DataRow
        Get
            ' An index of -1 means the grid has no current row; otherwise the index is used as a
            ' position in DataView.
            If (Me.DataGrid.CurrentRowIndex = -1) Then
                Return Nothing
            Else
                Return Me.DataView(Me.DataGrid.CurrentRowIndex).Row
            End If
        End Get
    End Property

#End Region
    Public Property Description() As String Implements Microsoft.Practices.CompositeUI.SmartParts.ISmartPartInfo.Description
        Get
            Return m_Description
        End Get
        Set(ByVal Value As String)
            m_Description = Value
        End Set
    End Property
    ''' <summary>
    ''' Default text reported to the host until a caller sets Description.
    ''' </summary>
    Dim m_Description As String = "Work with vwAsset"
    Public Property Title() As String Implements Microsoft.Practices.CompositeUI.SmartParts.ISmartPartInfo.Title
        Get
            Return m_Title
        End Get
        Set(ByVal Value As String)
            m_Title = Value
        End Set
    End Property

    ''' <summary>
    ''' Default title reported to the host until a caller sets Title.
    ''' </summary>
    Dim m_Title As String = "Work with vwAsset"
End Class
End Namespace
