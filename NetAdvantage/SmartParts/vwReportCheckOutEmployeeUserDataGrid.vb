' Wraps a vwReportCheckOutEmployeeDataGrid in a user control that a CompositeUI workspace can host
' as a smart part, with its title and description supplied through ISmartPartInfo. The paging
' settings and the data view are passed straight to the inner grid, so this wrapper keeps no copy
' of them. When loaded outside the designer, it runs column setup and fills the grid if
' FillAtStartup is set. The public Fill method fills again on request without touching column
' widths. A shared helper builds Infragistics value lists from a DataView, mapping stored ids to
' display text.
Imports DeKlarit.Win.Helper
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinEditors
Imports Infragistics.Win.Misc
Imports Infragistics.Win.UltraWinGrid

Imports Microsoft.Practices.CompositeUI.WinForms
Imports Microsoft.Practices.CompositeUI.Services
Imports Microsoft.Practices.CompositeUI.SmartParts

Imports System.ComponentModel

Imports NetAdvantage.Controls

Namespace SmartParts
Partial Public Class vwReportCheckOutEmployeeUserDataGrid
    Inherits System.Windows.Forms.UserControl
    Implements ISmartPartInfo


#Region " Fields "
    ''' <summary>
    ''' Read only by the load handler, so changing it after load has no effect until the next load.
    ''' </summary>
    Private m_FillAtStartup As Boolean = True
    Private m_Description As String = "Work with vwReportCheckOutEmployee"
    Private m_Title As String = "Work with vwReportCheckOutEmployee"
#End Region

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

#Region " Properties "

    <Browsable(False)> _
    Public Overridable Property DataGrid() As vwReportCheckOutEmployeeDataGrid
        Get
            ' The getter hands back the designer-created grid, and the setter replaces it, so
            ' every property below follows whichever grid was assigned last.
            Return userControlDataGridvwReportCheckOutEmployee
        End Get
        Set(ByVal Value As vwReportCheckOutEmployeeDataGrid)
            userControlDataGridvwReportCheckOutEmployee = Value
        End Set
    End Property

    <DefaultValue(True)> _
    <Category("Deklarit Work With ")> _
    <Description("True= Fill at Startup. False= Not Fill")> _
    Public Overridable Property FillAtStartup() As Boolean
        Get
            Return m_FillAtStartup
        End Get
        Set(ByVal Value As Boolean)
            m_FillAtStartup = Value
        End Set
    End Property

    <Browsable(False)> _
    <Category("Deklarit Work With ")> _
    Public Overridable ReadOnly Property DataView() As System.Data.DataView
        Get
            ' This is the same view that CurrentDataRow indexes by the grid's current row
            ' position.
            Return DataGrid.DataView
        End Get
    End Property

    <Category("Deklarit Work With ")> _
    <DefaultValue(True)> _
    Public Overridable Property FillByPage() As Boolean
        Get
            Return DataGrid.FillByPage
        End Get
        Set(ByVal Value As Boolean)
            DataGrid.FillByPage = Value
        End Set
    End Property

    <Category("Deklarit Work With ")> _
    <DefaultValue(60)> _
    Public Overridable Property PageSize() As Integer
        Get
            Return DataGrid.PageSize
        End Get
        Set(ByVal Value As Integer)
            DataGrid.PageSize = Value
        End Set
    End Property

#End Region

#Region " DataGrid "

    Private Sub vwReportCheckOutEmployeeUserDataGrid_Load(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Design mode is skipped so that the designer does not run column setup or query data.
        If Not Me.DesignMode Then
            SetComboBoxColumnProperties(True)
            If FillAtStartup Then
                DataGrid.Fill()
            End If
        End If
    End Sub

    Public Sub Fill()
        ' False is passed so that a refill keeps the column widths the user may have changed since
        ' load.
        SetComboBoxColumnProperties(False)
        DataGrid.Fill()
    End Sub

    Private Sub SetComboBoxColumnProperties(ByVal setColumnsWidth As Boolean)
    End Sub


    Private Shared Sub CreateValueList(ByVal dataGrid1 As UltraGrid, ByVal valueListName As String, ByVal dataList As System.Data.DataView, ByVal Id As String, ByVal Name As String)
        Dim vl As ValueList = Nothing

        ' A list that already exists is rebuilt only when its item count differs from the view.
        ' For example, a 3-item list with a 5-row view is replaced by 5 items. A list whose count
        ' already matches is left as it is, even if the rows differ.
        If (dataGrid1.DisplayLayout.ValueLists.Exists(valueListName) AndAlso dataGrid1.DisplayLayout.ValueLists(valueListName).ValueListItems.Count <> dataList.Count) Then
            dataGrid1.DisplayLayout.ValueLists.Remove(valueListName)
            vl = dataGrid1.DisplayLayout.ValueLists.Add(valueListName)
        End If
        ' This check is true only when the list did not exist before, because the first branch has
        ' already re-added any list it removed; this prevents a second Add.
        If Not dataGrid1.DisplayLayout.ValueLists.Exists(valueListName) Then
            vl = dataGrid1.DisplayLayout.ValueLists.Add(valueListName)
        End If

        ' vl is still Nothing only when an existing list already had a matching count, so no items
        ' are appended in that case.
        If Not vl Is Nothing Then
            For Each row As DataRowView In dataList
                Dim dataRow As DataRow = row.Row
                Dim valueListItem As ValueListItem = New ValueListItem

                valueListItem.DataValue = dataRow(Id)
                valueListItem.DisplayText = dataRow(Name).ToString()

                vl.ValueListItems.Add(valueListItem)

            Next
            ' The source view is kept on the list so that later code can reach the rows it was
            ' built from.
            vl.Tag = dataList
        End If

    End Sub

    Private Sub vwReportCheckOutEmployeeUserDataGrid_InitializeRow(ByVal sender As System.Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeRowEventArgs)

    End Sub

    Private ReadOnly Property CurrentDataRow() As DataRow
        Get
            ' An index of -1 means the grid has no current row, so callers must handle Nothing.
            If DataGrid.CurrentRowIndex = -1 Then
                Return Nothing
            Else
                ' The grid's row index is used directly as a position in DataView, which relies on
                ' the grid and the view sharing the same order.
                Return DataView(DataGrid.CurrentRowIndex).Row
            End If
        End Get
    End Property

#End Region

#Region " ISmartPartInfo Members "

    Public Property Description() As String Implements ISmartPartInfo.Description
        Get
            Return m_Description
        End Get
        Set(ByVal Value As String)
            m_Description = Value
        End Set
    End Property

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
