' Shows transaction types in a read-only grid, filtered by a single type-description parameter,
' and works either as a browsing view or as a picker in selection mode. The host sets
' WorkWithMode, FillMethod and FillByRow through the filtered-view interface. Mode and fill row
' both rewrite the smart part title, and on load a fill row with a description presets the hidden
' filter and starts a paged fill. FillData pushes the filter text into the grid user control,
' fills it and hands the resulting DataSet to the controller's work item, whose concrete type
' depends on the mode. The refresh, fill-all, export, print and select commands act only while
' that work item is active, and Select stores the current row and sets the parent form's
' DialogResult to OK.
Imports System.Resources
Imports Infragistics.Win.UltraWinGrid
Imports System.Windows.Forms
Imports Microsoft.Practices.CompositeUI.Utility
Imports Microsoft.Practices.CompositeUI
Imports Microsoft.Practices.CompositeUI.SmartParts
Imports Microsoft.Practices.ObjectBuilder
Imports Deklarit.Practices.CompositeUI
Imports Deklarit.Practices.CompositeUI.BuilderStrategies
Imports Deklarit.Practices.CompositeUI.Services
Imports Infragistics.Win

Namespace SmartParts
''' <summary>
''' The attribute lets the composite UI framework host this control as a smart part, and
''' IFilteredView lets a caller set mode and filter before it is shown.
''' </summary>
<SmartPartAttribute()> _
Public Class vwTransactionTypesUserControl
    Inherits System.Windows.Forms.UserControl
    Implements ISmartPartInfoProvider, IFilteredView

    ''' <summary>
    ''' Compared against Select when building the title, when choosing the double-click behaviour on
    ''' load and when deciding which work item receives the filled DataSet.
    ''' </summary>
    Private m_WorkWithMode As WorkWithMode
    ''' <summary>
    ''' Stays Nothing until SelectHandler finds a valid current row, and is read back through
    ''' SelectedRow.
    ''' </summary>
    Private m_RowSelected As DataRow
    Private m_FillByMethod As String = ""
    ''' <summary>
    ''' Optional caller row whose strTypeDescription value, if the column exists and is not null,
    ''' becomes a fixed filter.
    ''' </summary>
    Private m_FillByRow As DataRow
    ''' <summary>
    ''' Wraps smartPartInfo1 so GetSmartPartInfo can answer requests by info type.
    ''' </summary>
    Private infoProvider As SmartPartInfoProvider

#Region "Contruction & SmartPart Information"

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Initial title and description are built from resource strings and are replaced by
        ' SetSmartPartInfoInformation as soon as the mode or fill row is assigned.
        smartPartInfo1 = New SmartPartInfo(Deklarit.Resources.Resources.Providerfor & " " & StringResources.vwTransactionTypesDescription, Deklarit.Resources.Resources.WorkWithTitle & " " & StringResources.vwTransactionTypesDescription)
        infoProvider = New SmartPartInfoProvider
        infoProvider.Items.Add(smartPartInfo1)
        ' Subscribed after InitializeComponent, because the grid user control exists only once the
        ' designer code has run.
        AddHandler userControlDataGridvwTransactionTypes.DataGrid.AfterRowActivate, AddressOf DataGrid_AfterRowActivate

        ' Replaces the filter label text with the localized parameter caption.
        Localize()
    End Sub

    Private Sub Localize()

        Me.label1strTypeDescription.Text = StringResources.vwTransactionTypesstrTypeDescriptionParameter

    End Sub

    ''' <summary>
    ''' Delegates to the provider that holds smartPartInfo1, so a request for its info type gets the
    ''' title and description set in this class.
    ''' </summary>
    Public Function GetSmartPartInfo(ByVal smartPartInfoType As System.Type) As ISmartPartInfo Implements ISmartPartInfoProvider.GetSmartPartInfo
        Return infoProvider.GetSmartPartInfo(smartPartInfoType)
    End Function

    ''' <summary>
    ''' The CreateNew attribute has the builder inject a fresh controller, and every command handler
    ''' reads its WorkItem status.
    ''' </summary>
    <CreateNew()> Public Property Controller() As Controllers.eaTransactionTypesController
        Get
            Return m_Controller
        End Get
        Set(ByVal Value As Controllers.eaTransactionTypesController)
            m_Controller = Value
        End Set
    End Property

    ''' <summary>
    ''' Runs after build-up, so Controller is already injected; it registers a provider of the
    ''' grid's selected rows in the controller's work item under ISelectedRowsProviderService.
    ''' </summary>
    <OnBuiltUp()> Public Sub AddSelectedRowProviderService()
        Dim rowselectedprovider As Deklarit.Practices.CompositeUI.NetAdvantage.Services.UltraGridSelectedRowsProviderService(Of ZenlaRix.vwTransactionTypesDataSet) = New Deklarit.Practices.CompositeUI.NetAdvantage.Services.UltraGridSelectedRowsProviderService(Of ZenlaRix.vwTransactionTypesDataSet)(Me.userControlDataGridvwTransactionTypes.DataGrid)
        Me.Controller.WorkItem.Services.Add(GetType(ISelectedRowsProviderService), rowselectedprovider)
    End Sub

#End Region

    ''' <summary>
    ''' Must be set before the control loads, since the Load handler picks the double-click wiring
    ''' from it; the title is refreshed right away.
    ''' </summary>
    Public WriteOnly Property WorkWithMode() As WorkWithMode Implements IFilteredView.WorkWithMode
        Set(ByVal Value As WorkWithMode)
            m_WorkWithMode = Value
            SetSmartPartInfoInformation()
        End Set
    End Property

    Public WriteOnly Property FillMethod() As String Implements IFilteredView.FillMethod
        Set(ByVal Value As String)
            m_FillByMethod = Value
        End Set
    End Property

    ''' <summary>
    ''' LoadDefault reads this row on load; assigning it also refreshes the title.
    ''' </summary>
    Public WriteOnly Property FillByRow() As DataRow Implements IFilteredView.FillByRow
        Set(ByVal Value As DataRow)
            m_FillByRow = Value
            SetSmartPartInfoInformation()
        End Set
    End Property

    Public ReadOnly Property SelectedRow() As DataRow Implements IFilteredView.SelectedRow
        Get
            Return m_RowSelected
        End Get
    End Property

    ''' <summary>
    ''' Example: in Select mode the title becomes the Select resource text followed by "
    ''' eaTransactionTypes ", and the description copies the title and is also used as the message
    ''' box caption.
    ''' </summary>
    Private Sub SetSmartPartInfoInformation()
        If (m_WorkWithMode = Deklarit.Practices.CompositeUI.WorkWithMode.Select) Then
            smartPartInfo1.Title = String.Format("{0} eaTransactionTypes ", Deklarit.Resources.Resources.Select)
        Else
            smartPartInfo1.Title = String.Format("{0} eaTransactionTypes ", Deklarit.Resources.Resources.Workwith)
        End If
        smartPartInfo1.Description = smartPartInfo1.Title
    End Sub

    Private Sub vwTransactionTypesUserControl_Load(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' In Select mode a double-click anywhere on the grid selects the current row; in other
        ' modes only a row double-click is routed to DataGrid_DoubleClickRow.
        If m_WorkWithMode = Deklarit.Practices.CompositeUI.WorkWithMode.Select Then
            AddHandler userControlDataGridvwTransactionTypes.DataGrid.DoubleClick, AddressOf Select_Click
        Else
            AddHandler userControlDataGridvwTransactionTypes.DataGrid.DoubleClickRow, AddressOf DataGrid_DoubleClickRow
        End If
        ' The grid is read-only: no delete, edit or add, but row filtering, group-by layout and
        ' single-column sort on header click are allowed.
        userControlDataGridvwTransactionTypes.DataGrid.DisplayLayout.Override.AllowDelete = DefaultableBoolean.False
        userControlDataGridvwTransactionTypes.DataGrid.DisplayLayout.Override.AllowUpdate = DefaultableBoolean.False
        userControlDataGridvwTransactionTypes.DataGrid.DisplayLayout.Override.AllowAddNew = AllowAddNew.No
        userControlDataGridvwTransactionTypes.DataGrid.DisplayLayout.Override.AllowRowFiltering = DefaultableBoolean.True
        userControlDataGridvwTransactionTypes.DataGrid.DisplayLayout.ViewStyleBand = ViewStyleBand.OutlookGroupBy
        userControlDataGridvwTransactionTypes.DataGrid.DisplayLayout.Override.HeaderClickAction = HeaderClickAction.SortSingle

        ' Must run before the check below, because LoadDefault is what sets parameterSeted.
        LoadDefault()

        ' Fills automatically only when a fill row supplied a description; otherwise the grid
        ' stays empty until Refresh or FillAll.
        If ParameterSeted Then
            ' The first load is paged, and FillAll turns paging off only for its own fill.
            userControlDataGridvwTransactionTypes.DataGrid.FillByPage = True
            FillData()
        End If
    End Sub

    Private Sub LoadDefault()
        ' Clearing first means a missing or null column leaves the filter empty.
        textstrTypeDescription.Text = ""

        If Not m_FillByRow Is Nothing Then
            Dim parms As String = ""
            ' Both checks are needed: indexing a missing column throws, and a DBNull value would
            ' otherwise become an empty filter.
            If m_FillByRow.Table.Columns.Contains("strTypeDescription") AndAlso Not (m_FillByRow("strTypeDescription") Is DBNull.Value) Then
                FormHelperClass.SetValue(textstrTypeDescription, CType(m_FillByRow.Item("strTypeDescription").ToString(), String), m_FillByRow.Table.Columns("strTypeDescription").DataType)
                ParameterSeted = True
                ' The caller fixed the filter, so the input box and its label are hidden.
                textstrTypeDescription.Visible = False
                label1strTypeDescription.Visible = False
                ' Each value is prefixed with a comma, which Substring(1) strips later; a
                ' description of Cash gives ",Cash " and a title ending in "Cash ".
                parms = parms & "," & m_FillByRow.Item("strTypeDescription").ToString() & " "
            End If
            ' parameterSeted being True means parms holds at least one prefixed value, so
            ' Substring(1) has a comma to drop.
            If ParameterSeted Then
                If m_WorkWithMode = Deklarit.Practices.CompositeUI.WorkWithMode.Select Then
                    Me.Text = Deklarit.Resources.Resources.Select & "vwTransactionTypes " & Deklarit.Resources.Resources.For & " " & parms.Substring(1)
                Else
                    Me.Text = Deklarit.Resources.Resources.Workwith & "vwTransactionTypes " & Deklarit.Resources.Resources.For & " " & parms.Substring(1)
                End If

            End If
        End If
    End Sub

    Private Sub Select_Click(ByVal sender As Object, ByVal e As EventArgs)
        SelectHandler(sender, e)
    End Sub

    Public Overridable Sub FillData()
        Try
            ' The filter text is copied on every fill, so edits in the visible box take effect on
            ' the next Refresh.
            userControlDataGridvwTransactionTypes.ParameterstrTypeDescription = textstrTypeDescription.Text

            userControlDataGridvwTransactionTypes.Fill()

            ' The cast expects the controller's work item type to match the mode.
            If m_WorkWithMode = Deklarit.Practices.CompositeUI.WorkWithMode.Select Then
                CType(Me.Controller.WorkItem, WorkItems.eaTransactionTypesSelectionListWorkItem).DataSet = userControlDataGridvwTransactionTypes.DataView.Table.DataSet
            Else
                CType(Me.Controller.WorkItem, WorkItems.vwTransactionTypesWorkWithWorkItem).DataSet = userControlDataGridvwTransactionTypes.DataView.Table.DataSet
            End If
        Catch ex As Deklarit.Exception
            ' Only the framework's own exception type is caught and shown as an information box;
            ' any other exception propagates to the caller.
            ShowMessage(ex.Message)
        End Try
    End Sub

    Private Sub ShowMessage(ByVal msg As String)
        ' The caption is the current description, so it reflects the mode.
        MessageBox.Show(msg, smartPartInfo1.Description, MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    Private Sub numericEditor_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim editor As Infragistics.Win.UltraWinEditors.UltraNumericEditor
        editor = CType(sender, Infragistics.Win.UltraWinEditors.UltraNumericEditor)
        ' Selecting the whole value on entry lets typing overwrite it.
        editor.SelectAll()
    End Sub

    ''' <summary>
    ''' Builds an unattached row in a fresh Parameters table from the current filter text.
    ''' </summary>
    Private Function GetParameterRow() As DataRow
        Dim row As DataRow
        Dim table As DataTable
        table = GetParameterDataTable()
        row = table.NewRow
        row("strTypeDescription") = Me.textstrTypeDescription.Text
        Return row
    End Function

    ''' <summary>
    ''' Shared so callers can build a matching parameter table without an instance; its single
    ''' string column has the same name LoadDefault looks for in FillByRow.
    ''' </summary>
    Public Shared Function GetParameterDataTable() As DataTable
        Dim table As DataTable
        table = New DataTable("Parameters")
        Dim column As DataColumn
        column = New DataColumn("strTypeDescription", GetType(String))
        table.Columns.Add(column)
        Return table
    End Function

    Private Sub DataGrid_DoubleClickRow(ByVal sender As Object, ByVal e As DoubleClickRowEventArgs)
    End Sub

    Private Sub DefaultAction()
    End Sub

    Private Sub DataGrid_SetFocus()
        ' The count check keeps Rows(0) from being read on an empty grid.
        If userControlDataGridvwTransactionTypes.DataGrid.Rows.Count > 0 AndAlso Not userControlDataGridvwTransactionTypes.DataGrid.Rows(0) Is Nothing Then
            userControlDataGridvwTransactionTypes.DataGrid.Rows(0).Activate()
        End If
    End Sub

    ''' <summary>
    ''' The signature matches a component event, so it can be wired as a handler that refills the
    ''' grid.
    ''' </summary>
    Public Sub RefreshGrid(ByVal sender As Object, ByVal args As Deklarit.Practices.CompositeUI.ComponentEventArgs)
        FillData()
    End Sub

    <LocalCommandHandler("FillAll")> _
    Public Sub FillAll(ByVal sender As Object, ByVal e As EventArgs)
        If Me.Controller.WorkItem.Status = WorkItemStatus.Active Then
            ' The paging flag is saved and turned off to load every row, and the Finally block
            ' restores it even if FillData throws an exception it does not catch.
            Dim oldFillByPage As Boolean = userControlDataGridvwTransactionTypes.DataGrid.FillByPage
            userControlDataGridvwTransactionTypes.DataGrid.FillByPage = False
            Try
                FillData()
            Finally
                userControlDataGridvwTransactionTypes.DataGrid.FillByPage = oldFillByPage
            End Try
        End If
    End Sub

    <LocalCommandHandler("Refresh")> _
    Public Sub RefreshHandler(ByVal sender As Object, ByVal e As EventArgs)
        If Me.Controller.WorkItem.Status = WorkItemStatus.Active Then
            FillData()
        End If
    End Sub


    <LocalCommandHandler("ExportExcel")> _
    Public Sub ExportExcelHandler(ByVal sender As Object, ByVal e As EventArgs)
        If Me.Controller.WorkItem.Status = WorkItemStatus.Active Then
            Using saveDialog As SaveFileDialog = New SaveFileDialog()
            saveDialog.DefaultExt = "xls"
            saveDialog.Filter = "Excel file (*.xls)|*.xls"

            If saveDialog.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                Using excelExporter As Infragistics.Win.UltraWinGrid.ExcelExport.UltraGridExcelExporter = New Infragistics.Win.UltraWinGrid.ExcelExport.UltraGridExcelExporter()
                excelExporter.Export(userControlDataGridvwTransactionTypes.DataGrid, saveDialog.FileName)
                End Using
                ' Opens the exported file with the program the shell associates with its
                ' extension.
                Process.Start(saveDialog.FileName)
            End If
            End Using
        End If
    End Sub

    <LocalCommandHandler("Print")> _
    Public Sub PrintHandler(ByVal sender As Object, ByVal e As EventArgs)
        ' The preview dialog is bound to the grid print document on the first Print, and later
        ' calls reuse that binding.
        If IsNothing(ultraPrintPreviewDialog1.Document) Then
            'Assign the Print Document to the Print Preview Dialog
            ultraPrintPreviewDialog1.Document = Me.ultraGridPrintDocument1
            ultraPrintPreviewDialog1.Name = "ultraPrintPreviewDialog1"
            ultraPrintPreviewDialog1.Document.DocumentName = ""
            ultraPrintPreviewDialog1.Text = ""
        End If
        ' The binding above happens whatever the status, but the preview opens only while the work
        ' item is active.
        If Me.Controller.WorkItem.Status = WorkItemStatus.Active Then
            Me.ultraPrintPreviewDialog1.ShowDialog(Me)
        End If
    End Sub

    <LocalCommandHandler("Select")> _
    Public Sub SelectHandler(ByVal sender As Object, ByVal e As EventArgs)
        ' Needs an active work item and a current row; otherwise the command does nothing.
        If InValidState() Then
            m_RowSelected = Me.CurrentDataRow
            ' Setting DialogResult closes the parent form when it is shown modally, and the caller
            ' can then read SelectedRow.
            Me.ParentForm.DialogResult = DialogResult.OK
        End If
    End Sub

    Private Sub DataGrid_AfterRowActivate(ByVal sender As Object, ByVal e As System.EventArgs)
        If Not Me.CurrentDataRow Is Nothing Then
        End If
    End Sub

    Private m_Controller As Controllers.eaTransactionTypesController

    Private Function InValidState() As Boolean
        ' True only when the work item is active and the grid has a current row.
        Return Me.Controller.WorkItem.Status = WorkItemStatus.Active AndAlso Not Me.CurrentDataRow Is Nothing
    End Function

    Private ReadOnly Property CurrentDataRow() As DataRow
        Get
            ' A current index of -1 means no row is current; otherwise the index is looked up in
            ' the DataView and its underlying DataRow is returned.
            If Me.userControlDataGridvwTransactionTypes.DataGrid.CurrentRowIndex = -1 Then
                Return Nothing
            Else
                Return Me.userControlDataGridvwTransactionTypes.DataView.Item(Me.userControlDataGridvwTransactionTypes.DataGrid.CurrentRowIndex).Row

            End If
        End Get
    End Property
    ''' <summary>
    ''' Set only by LoadDefault, and read by the Load handler to decide whether to fill
    ''' automatically.
    ''' </summary>
    Private parameterSeted As Boolean

End Class
End Namespace
