' Shows asset category rows in a read-only, filterable grid, either for browsing or for picking
' one row. Callers set WorkWithMode and FillByRow through IFilteredView before the control loads.
' On load, LoadDefault copies any supplied filter values into hidden editors, and if any were
' applied, FillData loads the grid. FillData then hands the resulting DataSet to the controller's
' work item. Local command handlers (Refresh, FillAll, ExportExcel, Print, Select) do their main
' work only while that work item is active, and in select mode the chosen row is exposed through
' SelectedRow.
Imports System.Runtime.CompilerServices
Imports ZenlaRix
Imports ZenlaRix.eaMain
Imports NetAdvantage.Controllers
Imports NetAdvantage.WorkItems
Imports Deklarit.Practices.CompositeUI
Imports Deklarit.Practices.CompositeUI.Commands
Imports Deklarit.Practices.CompositeUI.Utility
Imports Deklarit.Practices.CompositeUI.NetAdvantage.Win
Imports Microsoft.Practices.CompositeUI.Commands
Imports Microsoft.Practices.CompositeUI.SmartParts
Imports Microsoft.Practices.CompositeUI.Services
Imports Microsoft.Practices.CompositeUI.Utility
Imports Microsoft.Practices.ObjectBuilder
Imports Infragistics.Win.UltraWinGrid.ExcelExport
Imports Deklarit.Win
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinEditors
Imports Infragistics.Win.Misc
Imports System.Windows.Forms
Imports Deklarit.Practices.CompositeUI.NetAdvantage.Services
Imports ZenlaRix.Resources
Imports Microsoft.Practices.CompositeUI.WinForms


Namespace SmartParts

<System.Diagnostics.CodeAnalysis.SuppressMessage("Microsoft.Design", "CA1014")> <SmartPart()> Partial Public Class vwAssetCategoryUserControl
    Implements Microsoft.Practices.CompositeUI.SmartParts.ISmartPartInfoProvider, Deklarit.Practices.CompositeUI.IFilteredView

#Region " Constructors "

    ''' <summary>
    ''' Builds the smart part info from resource strings and registers it so GetSmartPartInfo can
    ''' answer. Localize runs after InitializeComponent so its texts replace the designer's label
    ''' captions.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        InitializeComponent()
        ' Holds only the initial title and description; SetSmartPartInfoInformation replaces both
        ' once WorkWithMode or FillByRow is set.
        smartPartInfo1 = New Microsoft.Practices.CompositeUI.SmartParts.SmartPartInfo(Deklarit.Resources.Resources.Providerfor + " " + StringResources.vwAssetCategoryDescription, Deklarit.Resources.Resources.WorkWithTitle + " " + StringResources.vwAssetCategoryDescription)

        infoProvider = New SmartPartInfoProvider
        infoProvider.Items.Add(smartPartInfo1)
        AddHandler userControlDataGridvwAssetCategory.DataGrid.AfterRowActivate, AddressOf DataGrid_AfterRowActivate

        Localize()
    End Sub
#End Region
#Region " LocalHandlers "

    Private Sub Localize()
        Me.label1strAssetCategoryDescription.Text = StringResources.vwAssetCategorystrAssetCategoryDescriptionParameter
        Me.label1boolIsActive.Text = StringResources.vwAssetCategoryboolIsActiveParameter
    End Sub
#End Region

#Region " Variables "
    Private smartPartInfo1 As Microsoft.Practices.CompositeUI.SmartParts.SmartPartInfo
    ''' <summary>
    ''' Read at load time to choose the double-click behaviour and the title prefix, so it must be
    ''' set before the control loads.
    ''' </summary>
    Private m_WorkWithMode As WorkWithMode
    ''' <summary>
    ''' Stays Nothing until SelectHandler stores the current row.
    ''' </summary>
    Private m_RowSelected As System.Data.DataRow
    Private m_FillByMethod As String = ""
    Private m_FillByRow As DataRow
    Private infoProvider As Microsoft.Practices.CompositeUI.SmartParts.SmartPartInfoProvider
    Private m_Controller As eaAssetCategoryController
    ''' <summary>
    ''' Becomes True in LoadDefault when at least one value from m_FillByRow was applied; it gates
    ''' the automatic fill on load.
    ''' </summary>
    Private parameterSeted As Boolean

#End Region

#Region " Interfaces "
    ''' <summary>
    ''' The provider holds only smartPartInfo1, so that is the info returned.
    ''' </summary>
    Public Function GetSmartPartInfo(ByVal smartPartInfoType As System.Type) As ISmartPartInfo Implements Microsoft.Practices.CompositeUI.SmartParts.ISmartPartInfoProvider.GetSmartPartInfo
        Return infoProvider.GetSmartPartInfo(smartPartInfoType)
    End Function

#End Region

#Region " Properties "


    ''' <summary>
    ''' With CreateNew, the object builder creates and injects a new controller while building the
    ''' control. Every command handler and AddSelectedRowProviderService dereference
    ''' Controller.WorkItem, so they depend on this injection.
    ''' </summary>
    <CreateNew()> Public Property Controller() As eaAssetCategoryController
        Get
            Return m_Controller
        End Get
        Set(ByVal Value As eaAssetCategoryController)
            m_Controller = Value
        End Set
    End Property
#End Region

#Region " Methods "

    ''' <summary>
    ''' OnBuiltUp runs after injection, so Controller is available here. It registers a service
    ''' wrapping the grid, letting other parts of the work item read the selected rows through
    ''' ISelectedRowsProviderService.
    ''' </summary>
    <Deklarit.Practices.CompositeUI.BuilderStrategies.OnBuiltUp()> Public Sub AddSelectedRowProviderService()

        Dim selectedrowsproviderservice As Deklarit.Practices.CompositeUI.NetAdvantage.Services.UltraGridSelectedRowsProviderService(Of vwAssetCategoryDataSet) = New Deklarit.Practices.CompositeUI.NetAdvantage.Services.UltraGridSelectedRowsProviderService(Of vwAssetCategoryDataSet)(CType(userControlDataGridvwAssetCategory.DataGrid, Infragistics.Win.UltraWinGrid.UltraGrid))

        Controller.WorkItem.Services.Add(GetType(Deklarit.Practices.CompositeUI.Services.ISelectedRowsProviderService), selectedrowsproviderservice)

    End Sub

    ''' <summary>
    ''' Setting the mode also refreshes the title, so the title follows whichever mode was set last.
    ''' </summary>
    Public WriteOnly Property WorkWithMode() As WorkWithMode Implements Deklarit.Practices.CompositeUI.IFilteredView.WorkWithMode
        Set(ByVal Value As WorkWithMode)
            m_WorkWithMode = Value
            SetSmartPartInfoInformation()
        End Set
    End Property

    Public WriteOnly Property FillMethod() As String Implements Deklarit.Practices.CompositeUI.IFilteredView.FillMethod
        Set(ByVal Value As String)
            m_FillByMethod = Value
        End Set
    End Property

    ''' <summary>
    ''' LoadDefault reads this row only once, at load, so it must be assigned before the control is
    ''' shown.
    ''' </summary>
    Public WriteOnly Property FillByRow() As DataRow Implements Deklarit.Practices.CompositeUI.IFilteredView.FillByRow
        Set(ByVal Value As DataRow)
            m_FillByRow = Value
            SetSmartPartInfoInformation()
        End Set
    End Property

    Public ReadOnly Property SelectedRow() As DataRow Implements Deklarit.Practices.CompositeUI.IFilteredView.SelectedRow
        Get
            Return m_RowSelected
        End Get
    End Property

    ''' <summary>
    ''' In SelectMode the title becomes the Select resource text followed by " eaAssetCategory ";
    ''' otherwise the Workwith text is used. Description mirrors the title, so it also serves as the
    ''' caption of ShowMessage boxes.
    ''' </summary>
    Private Sub SetSmartPartInfoInformation()
        If m_WorkWithMode = Deklarit.Practices.CompositeUI.WorkWithMode.SelectMode Then
            smartPartInfo1.Title = String.Format("{0} eaAssetCategory ", Deklarit.Resources.Resources.Select)
        Else
            smartPartInfo1.Title = String.Format("{0} eaAssetCategory ", Deklarit.Resources.Resources.Workwith)
        End If
        smartPartInfo1.Description = smartPartInfo1.Title
    End Sub


    ''' <summary>
    ''' The double-click handler is chosen once, here. Select mode wires DoubleClick to
    ''' Select_Click; other modes wire DoubleClickRow. Later mode changes do not rewire it.
    ''' </summary>
    Private Sub vwAssetCategoryUserControl_Load(ByVal sender As Object, ByVal e As System.EventArgs)
        If m_WorkWithMode = Deklarit.Practices.CompositeUI.WorkWithMode.SelectMode Then
            AddHandler userControlDataGridvwAssetCategory.DataGrid.DoubleClick, AddressOf Select_Click
        Else
            AddHandler userControlDataGridvwAssetCategory.DataGrid.DoubleClickRow, AddressOf DataGrid_DoubleClickRow
        End If

        ' The grid is made read-only (no delete, update or add), with row filtering, group-by and
        ' single-column sorting.
        userControlDataGridvwAssetCategory.DataGrid.DisplayLayout.Override.AllowDelete = DefaultableBoolean.False
        userControlDataGridvwAssetCategory.DataGrid.DisplayLayout.Override.AllowUpdate = DefaultableBoolean.False
        userControlDataGridvwAssetCategory.DataGrid.DisplayLayout.Override.AllowAddNew = AllowAddNew.No
        userControlDataGridvwAssetCategory.DataGrid.DisplayLayout.Override.AllowRowFiltering = DefaultableBoolean.True
        userControlDataGridvwAssetCategory.DataGrid.DisplayLayout.ViewStyleBand = ViewStyleBand.OutlookGroupBy
        userControlDataGridvwAssetCategory.DataGrid.DisplayLayout.Override.HeaderClickAction = HeaderClickAction.SortSingle
        LoadDefault()

        ' Without supplied filter values the grid stays empty until Refresh or FillAll fills it.
        If parameterSeted Then
            ' The automatic fill loads by page; FillAll switches this off for one fill.
            userControlDataGridvwAssetCategory.DataGrid.FillByPage = True
            FillData()
        End If
    End Sub

    ''' <summary>
    ''' For each column present and non-null in m_FillByRow, this sets the matching editor, hides it
    ''' and its label so the fixed filter cannot be changed, and appends ",value " to strInfoMsg.
    ''' Example: description "Tools" and boolIsActive True give ",Tools ,True ", and Substring(1)
    ''' yields "Tools ,True ". Substring(1) is only reached when parameterSeted is True, so
    ''' strInfoMsg is never empty there.
    ''' </summary>
    Private Sub LoadDefault()
        textstrAssetCategoryDescription.Text = ""

        If Not m_FillByRow Is Nothing Then
            Dim strInfoMsg As String = ""
            If m_FillByRow.Table.Columns.Contains("strAssetCategoryDescription") AndAlso m_FillByRow("strAssetCategoryDescription") IsNot System.DBNull.Value Then

                FormHelperClass.SetValue(textstrAssetCategoryDescription, m_FillByRow("strAssetCategoryDescription").ToString, m_FillByRow.Table.Columns("strAssetCategoryDescription").DataType)
                parameterSeted = True
                textstrAssetCategoryDescription.Visible = False
                label1strAssetCategoryDescription.Visible = False
                strInfoMsg = strInfoMsg & "," & m_FillByRow("strAssetCategoryDescription").ToString & " "
            End If
            If m_FillByRow.Table.Columns.Contains("boolIsActive") AndAlso m_FillByRow("boolIsActive") IsNot System.DBNull.Value Then

                FormHelperClass.SetValue(checkboolIsActive, m_FillByRow("boolIsActive").ToString, m_FillByRow.Table.Columns("boolIsActive").DataType)
                parameterSeted = True
                checkboolIsActive.Visible = False
                label1boolIsActive.Visible = False
                strInfoMsg = strInfoMsg & "," & m_FillByRow("boolIsActive").ToString & " "
            End If

            If parameterSeted Then
                If m_WorkWithMode = Deklarit.Practices.CompositeUI.WorkWithMode.SelectMode Then
                    Me.Text = Deklarit.Resources.Resources.Select + "vwAssetCategory " + Deklarit.Resources.Resources.For + " " + strInfoMsg.Substring(1)
                Else
                    Text = Deklarit.Resources.Resources.Workwith + "vwAssetCategory " + Deklarit.Resources.Resources.For + " " + strInfoMsg.Substring(1)
                End If
            End If
        End If
    End Sub

    Private Sub Select_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        SelectHandler(sender, e)
    End Sub

    ''' <summary>
    ''' The current editor values become the grid's query parameters before Fill, so hidden editors
    ''' set by LoadDefault still filter the query. The work item is cast to the type matching the
    ''' mode; a mismatched work item raises an InvalidCastException that is not caught here. Only a
    ''' Deklarit.Exception is shown to the user.
    ''' </summary>
    <System.Diagnostics.CodeAnalysis.SuppressMessage("Microsoft.Design", "CA1057")> Public Overridable Sub FillData()
        Try
            userControlDataGridvwAssetCategory.ParameterstrAssetCategoryDescription = textstrAssetCategoryDescription.Text

            userControlDataGridvwAssetCategory.ParameterboolIsActive = checkboolIsActive.Checked
            userControlDataGridvwAssetCategory.Fill()
            If m_WorkWithMode = Deklarit.Practices.CompositeUI.WorkWithMode.SelectMode Then
                CType(Controller.WorkItem, NetAdvantage.WorkItems.eaAssetCategorySelectionListWorkItem).DataSet = userControlDataGridvwAssetCategory.DataView.Table.DataSet
            Else
                CType(Controller.WorkItem, NetAdvantage.WorkItems.vwAssetCategoryWorkWithWorkItem).DataSet = userControlDataGridvwAssetCategory.DataView.Table.DataSet
            End If
        Catch ex As Deklarit.Exception
            ShowMessage(ex.Message)
        End Try

    End Sub

    Private Sub ShowMessage(ByVal msg As String)
        MessageBox.Show(msg, smartPartInfo1.Description, MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    ''' <summary>
    ''' Selecting all text on entry means typing replaces the value. The sender must be an
    ''' UltraNumericEditor or the cast throws.
    ''' </summary>
    Private Sub numericEditor_Enter(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim numEditor As Infragistics.Win.UltraWinEditors.UltraNumericEditor = CType(sender, Infragistics.Win.UltraWinEditors.UltraNumericEditor)
        numEditor.SelectAll()
    End Sub

    ''' <summary>
    ''' Builds a detached row (NewRow does not add it to the table) holding the current editor
    ''' values under the parameter schema.
    ''' </summary>
    Private Function GetParameterRow() As System.Data.DataRow
        Dim drCriteria As System.Data.DataRow
        Dim dt As System.Data.DataTable = GetParameterDataTable()
        drCriteria = dt.NewRow
        drCriteria("strAssetCategoryDescription") = textstrAssetCategoryDescription.Text
        drCriteria("boolIsActive") = checkboolIsActive.Checked
        Return drCriteria
    End Function

    ''' <summary>
    ''' Its column names are the ones LoadDefault looks for, so a row created from this table can be
    ''' passed as FillByRow. Because it is Shared, callers can build such a row without an instance.
    ''' </summary>
    <System.Diagnostics.CodeAnalysis.SuppressMessage("Microsoft.Performance", "CA1811")> Public Shared Function GetParameterDataTable() As System.Data.DataTable
        Dim parameterTable As DataTable = New DataTable("Parameters")
        Dim pkColumn As DataColumn
        pkColumn = New DataColumn("strAssetCategoryDescription", GetType(String))
        parameterTable.Columns.Add(pkColumn)
        pkColumn = New DataColumn("boolIsActive", GetType(Boolean))
        parameterTable.Columns.Add(pkColumn)
        Return parameterTable
    End Function

    Private Sub DataGrid_DoubleClickRow(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.DoubleClickRowEventArgs)
    End Sub

    Private Sub DefaultAction()

    End Sub

    ''' <summary>
    ''' Activates the first row only when the grid has at least one row.
    ''' </summary>
    Private Sub DataGrid_SetFocus()
        If userControlDataGridvwAssetCategory.DataGrid.Rows.Count > 0 AndAlso userControlDataGridvwAssetCategory.DataGrid.Rows(0) IsNot Nothing Then
            userControlDataGridvwAssetCategory.DataGrid.Rows(0).Activate()
        End If
    End Sub

    ''' <summary>
    ''' Its signature fits a ComponentEventArgs event. Unlike RefreshHandler, it refills without
    ''' checking the work item status.
    ''' </summary>
    Public Sub RefreshGrid(ByVal sender As Object, ByVal args As Deklarit.Practices.CompositeUI.ComponentEventArgs)
        FillData()

    End Sub

    ''' <summary>
    ''' Saves FillByPage and turns it off so a single fill loads every row. The Finally block
    ''' restores the saved value even if FillData throws.
    ''' </summary>
    <Deklarit.Practices.CompositeUI.LocalCommandHandler("FillAll")> Public Sub FillAll(ByVal sender As Object, ByVal e As EventArgs)
        If Controller.WorkItem.Status = Microsoft.Practices.CompositeUI.WorkItemStatus.Active Then
            Dim bFillByPage As Boolean = userControlDataGridvwAssetCategory.DataGrid.FillByPage
            userControlDataGridvwAssetCategory.DataGrid.FillByPage = False
            Try
                FillData()
            Finally
                userControlDataGridvwAssetCategory.DataGrid.FillByPage = bFillByPage
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Commands arriving while the work item is not active are ignored.
    ''' </summary>
    <Deklarit.Practices.CompositeUI.LocalCommandHandler("Refresh")> Public Sub RefreshHandler(ByVal sender As Object, ByVal e As EventArgs)
        If Controller.WorkItem.Status = Microsoft.Practices.CompositeUI.WorkItemStatus.Active Then
            FillData()
        End If
    End Sub

    ''' <summary>
    ''' Exports the grid as currently displayed to the chosen .xls path and then opens that file
    ''' with its associated application. Cancelling the dialog exports nothing.
    ''' </summary>
    <Deklarit.Practices.CompositeUI.LocalCommandHandler("ExportExcel")> Public Sub ExportExcelHandler(ByVal sender As Object, ByVal e As EventArgs)
        If Controller.WorkItem.Status = Microsoft.Practices.CompositeUI.WorkItemStatus.Active Then
            Using saveDialog As New SaveFileDialog
            saveDialog.DefaultExt = "xls"
            saveDialog.Filter = "Excel file (*.xls)|*.xls"
            If saveDialog.ShowDialog() = DialogResult.OK Then
                Using excExporter As New Infragistics.Win.UltraWinGrid.ExcelExport.UltraGridExcelExporter()
                excExporter.Export(CType(userControlDataGridvwAssetCategory.DataGrid, Infragistics.Win.UltraWinGrid.UltraGrid), saveDialog.FileName)
                End Using
                Process.Start(saveDialog.FileName)
            End If
            End Using
        End If
    End Sub
    ''' <summary>
    ''' Wires the preview dialog to the grid print document the first time Print is invoked. That
    ''' setup happens regardless of status, but the preview is shown only while the work item is
    ''' active.
    ''' </summary>
    <Deklarit.Practices.CompositeUI.LocalCommandHandler("Print")> Public Sub PrintHandler(ByVal sender As Object, ByVal e As EventArgs)
        If IsNothing(ultraPrintPreviewDialog1.Document) Then
            ultraPrintPreviewDialog1.Document = ultraGridPrintDocument1
            ultraPrintPreviewDialog1.Name = "ultraPrintPreviewDialog1"
            ultraPrintPreviewDialog1.Document.DocumentName = ""
            ultraPrintPreviewDialog1.Text = ""
        End If

        If Controller.WorkItem.Status = Microsoft.Practices.CompositeUI.WorkItemStatus.Active Then
            ultraPrintPreviewDialog1.ShowDialog(Me)
        End If

    End Sub

    ''' <summary>
    ''' Requires an active work item and a current row. Setting DialogResult on the parent form
    ''' closes it when it was shown modally, so callers can then read SelectedRow.
    ''' </summary>
    <Deklarit.Practices.CompositeUI.LocalCommandHandler("Select")> Public Sub SelectHandler(ByVal sender As Object, ByVal e As EventArgs)
        If InValidState() Then
            ' Callers read it through SelectedRow.
            m_RowSelected = CurrentDataRow
            Me.ParentForm.DialogResult = DialogResult.OK
        End If
    End Sub

    Private Sub DataGrid_AfterRowActivate(ByVal sender As Object, ByVal e As System.EventArgs)
        If Not CurrentDataRow Is Nothing Then
        End If
    End Sub

    ''' <summary>
    ''' Returns True when a row can be selected: the work item is active and the grid has a current
    ''' row.
    ''' </summary>
    Private Function InValidState() As Boolean
        Return Controller.WorkItem.Status = Microsoft.Practices.CompositeUI.WorkItemStatus.Active AndAlso CurrentDataRow IsNot Nothing
    End Function

    ''' <summary>
    ''' CurrentRowIndex -1 means no current row. Otherwise the index is applied to the DataView, so
    ''' it must follow the DataView's order; for example, index 2 returns DataView.Item(2).Row.
    ''' </summary>
    Private ReadOnly Property CurrentDataRow() As System.Data.DataRow
        Get
            If userControlDataGridvwAssetCategory.DataGrid.CurrentRowIndex = -1 Then Return Nothing

            Return userControlDataGridvwAssetCategory.DataView.Item(userControlDataGridvwAssetCategory.DataGrid.CurrentRowIndex).Row
        End Get
    End Property
#End Region


End Class

End Namespace
