' Hosts the xCompanies maintenance grid as a composite UI smart part that either lets the user
' pick one company or browses them, depending on the WorkWithMode assigned before loading.
' Construction builds the title information and hooks row activation; after the builder injects
' the controller, the grid is registered as the work item's selected-rows provider. On load the
' grid is made read-only, filled page by page, and its DataSet handed to the controller's work
' item, whose type depends on the mode. Local commands refill, fill every row, export to Excel,
' print, or select the current row, gated on the work item being active.
#Region " Imports directives "

Imports Deklarit
Imports Deklarit.Win.Helper

Imports Deklarit.Practices.CompositeUI
Imports Microsoft.Practices.CompositeUI
Imports Microsoft.Practices.CompositeUI.Commands
Imports Microsoft.Practices.CompositeUI.Utility
Imports Microsoft.Practices.CompositeUI.SmartParts
Imports Microsoft.Practices.ObjectBuilder
Imports Deklarit.Practices.CompositeUI.BuilderStrategies
#End Region

Namespace SmartParts
<SmartPart()>
Partial Public Class vwMaintenanceCompanyUserControl
Inherits System.Windows.Forms.UserControl 
  Implements ISmartPartInfoProvider, IFilteredView

#Region " Fields "

  ''' <summary>
  ''' Assigned through IFilteredView and read on load and on each fill, so it must be set before the
  ''' control loads to pick the right double-click handler and work-item type.
  ''' </summary>
  Private m_WorkWithMode As WorkWithMode
  ''' <summary>
  ''' Holds the row chosen by SelectHandler and returned through SelectedRow; it stays Nothing until
  ''' a selection succeeds.
  ''' </summary>
  Private m_RowSelected As System.Data.DataRow
  Private m_FillByMethod As String = ""
  Private m_FillByRow As System.Data.DataRow
  Private smartPartInfo1 As SmartPartInfo

#End Region

  Public Sub New()
    MyBase.New()

    ' This call is required by the Windows Form Designer.
    InitializeComponent()

    ' Created before any IFilteredView setter can run, because SetSmartPartInfoInformation later
    ' rewrites this same object's title and description.
    smartPartInfo1 = New SmartPartInfo(Deklarit.Resources.Resources.Providerfor + " " + StringResources.vwMaintenanceCompanyDescription, Deklarit.Resources.Resources.WorkWithTitle + " " + StringResources.vwMaintenanceCompanyDescription)


    ' GetSmartPartInfo answers from this provider, which holds the single SmartPartInfo built
    ' above.
    infoProvider = New SmartPartInfoProvider()
    infoProvider.Items.Add(smartPartInfo1)

    ' Add any initialization after the InitializeComponent() call.
    AddHandler Me.userControlDataGridvwMaintenanceCompany.DataGrid.AfterRowActivate, AddressOf Me.DataGrid_AfterRowActivate
    Localize()
  End Sub


  Private Sub Localize()
  End Sub

	Private infoProvider As SmartPartInfoProvider 
	Public Function GetSmartPartInfo(ByVal smartPartInfoType As Type) As ISmartPartInfo Implements ISmartPartInfoProvider.GetSmartPartInfo 
      Return infoProvider.GetSmartPartInfo(smartPartInfoType)			
	End Function

	Private m_Controller As Controllers.xCompaniesController
	''' <summary>
	''' The CreateNew attribute asks the ObjectBuilder pipeline to create and inject a new
	''' controller; AddSelectedRowProviderService, FillData and the command handlers dereference it,
	''' so they need the builder to have run first.
	''' </summary>
	<CreateNew()> Public Property Controller() As Controllers.xCompaniesController
		Get
			Return m_Controller
		End Get
		Set (ByVal Value As Controllers.xCompaniesController)
			m_Controller = Value
		End Set
	End Property

  ''' <summary>
  ''' OnBuiltUp runs after injection, so Controller is already set here; the service wraps the inner
  ''' grid and is registered under ISelectedRowsProviderService in the controller's work item.
  ''' </summary>
  <OnBuiltUp()> Public Sub AddSelectedRowProviderService()	
	Dim _SelectedRowProviderService As New Deklarit.Practices.CompositeUI.NetAdvantage.Services.UltraGridSelectedRowsProviderService(Of ZenlaRix.vwMaintenanceCompanyDataSet)(Me.userControlDataGridvwMaintenanceCompany.DataGrid)
    Me.Controller.WorkItem.Services.Add(GetType(Practices.CompositeUI.Services.ISelectedRowsProviderService), _SelectedRowProviderService)
  End Sub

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

  Public WriteOnly Property FillByRow() As System.Data.DataRow Implements IFilteredView.FillByRow
    Set(ByVal Value As DataRow)
      m_FillByRow = Value
      SetSmartPartInfoInformation()
    End Set
  End Property

  Public ReadOnly Property SelectedRow() As System.Data.DataRow Implements IFilteredView.SelectedRow
    Get
      Return m_RowSelected
    End Get
  End Property

  Private Sub SetSmartPartInfoInformation()
    Dim oSmartPartInfo As ISmartPartInfo = smartPartInfo1
    ' SelectOne gives a title starting with the localized Select text, any other mode the Work
    ' with text; Description is then copied from the finished title.
    If m_WorkWithMode = Deklarit.Practices.CompositeUI.WorkWithMode.SelectOne Then
      oSmartPartInfo.Title = String.Format("{0} xCompanies ", Deklarit.Resources.Resources.Select)
    Else
      oSmartPartInfo.Title = String.Format("{0} xCompanies ", Deklarit.Resources.Resources.Workwith)
    End If
    oSmartPartInfo.Description = oSmartPartInfo.Title
  End Sub

  Private Sub vwMaintenanceCompanyUserControl_Load(ByVal sender As System.Object, ByVal e As System.EventArgs)

    ' In SelectOne mode any double click on the grid control selects the current row; other modes
    ' route double-clicked rows to DataGrid_DoubleClickRow instead.
    If m_WorkWithMode = Deklarit.Practices.CompositeUI.WorkWithMode.SelectOne Then
      AddHandler CType(Me.userControlDataGridvwMaintenanceCompany.DataGrid, Control).DoubleClick, AddressOf Me.Select_Click
    Else
      AddHandler Me.userControlDataGridvwMaintenanceCompany.DataGrid.DoubleClickRow, AddressOf Me.DataGrid_DoubleClickRow
    End If

    ' No deletes, edits or new rows are allowed, while row filtering, group-by bands and
    ' single-column header sorting stay available for browsing.
    Me.userControlDataGridvwMaintenanceCompany.DataGrid.DisplayLayout.Override.AllowDelete = Infragistics.Win.DefaultableBoolean.False
    Me.userControlDataGridvwMaintenanceCompany.DataGrid.DisplayLayout.Override.AllowUpdate = Infragistics.Win.DefaultableBoolean.False
    Me.userControlDataGridvwMaintenanceCompany.DataGrid.DisplayLayout.Override.AllowAddNew = Infragistics.Win.UltraWinGrid.AllowAddNew.No
    Me.userControlDataGridvwMaintenanceCompany.DataGrid.DisplayLayout.Override.AllowRowFiltering = Infragistics.Win.DefaultableBoolean.True
    Me.userControlDataGridvwMaintenanceCompany.DataGrid.DisplayLayout.ViewStyleBand = Infragistics.Win.UltraWinGrid.ViewStyleBand.OutlookGroupBy

    Me.userControlDataGridvwMaintenanceCompany.DataGrid.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortSingle

    ' Paging is switched on before the first fill, so the initial load brings one page rather than
    ' every row; FillAll lifts this only for its own call.
    LoadDefault()
    Me.userControlDataGridvwMaintenanceCompany.DataGrid.FillByPage = True
    FillData()
  End Sub

	Private Sub LoadDefault()
    
	End Sub


#Region " Handle Commands "

    Private Sub Select_Click(ByVal sender As Object, ByVal e As System.EventArgs)
	  SelectHandler(sender, e)
  	End Sub

    Public Overridable Sub FillData()
		' Only Deklarit exceptions are caught and shown in a message box; any other exception,
		' including a failed cast below, propagates to the caller.
		Try
      Me.userControlDataGridvwMaintenanceCompany.Fill()

			' The cast must match the mode: a SelectOne view expects an
			' xCompaniesSelectionListWorkItem, any other mode a
			' vwMaintenanceCompanyWorkWithWorkItem, and both receive the DataSet behind the grid's
			' view.
			If m_WorkWithMode = Deklarit.Practices.CompositeUI.WorkWithMode.SelectOne Then
				CType(Me.Controller.WorkItem, NetAdvantage.WorkItems.xCompaniesSelectionListWorkItem).DataSet = Me.userControlDataGridvwMaintenanceCompany.DataView.Table.DataSet
			else
				CType(Me.Controller.WorkItem, NetAdvantage.WorkItems.vwMaintenanceCompanyWorkWithWorkItem).DataSet = Me.userControlDataGridvwMaintenanceCompany.DataView.Table.DataSet
			End If

		Catch ex As Deklarit.Exception
			ShowMessage(ex.Message)
		End Try
	End Sub

  Private Sub ShowMessage(ByVal msg As String)
    ' The caption is the smart part's description, so messages carry the current Select or Work
    ' with title.
    MessageBox.Show(msg, smartPartInfo1.Description, MessageBoxButtons.OK, MessageBoxIcon.Information)
  End Sub

  Private Sub numericEditor_Enter(ByVal sender As Object, ByVal e As System.EventArgs)
    Dim myNumericEditor As Infragistics.Win.UltraWinEditors.UltraNumericEditor = CType(sender, Infragistics.Win.UltraWinEditors.UltraNumericEditor)
    myNumericEditor.SelectAll()
  End Sub

	Private Function GetParameterRow() As DataRow
		Return Nothing
	End Function

  Public Shared Function GetParameterDataTable() As DataTable
    Return Nothing
  End Function

#End Region

#Region " Datagrid Handlers "

  Private Sub DataGrid_DoubleClickRow(ByVal sender As System.Object, ByVal e As Infragistics.Win.UltraWinGrid.DoubleClickRowEventArgs)
  End Sub

  Private Sub DefaultAction()
  End Sub

  Private Sub DataGrid_SetFocus()
    ' Exits when the grid has no rows or its first row is Nothing, so Activate is only called on
    ' an existing first row.
    If Not (Me.userControlDataGridvwMaintenanceCompany.DataGrid.Rows.Count > 0) OrElse CType(Me.userControlDataGridvwMaintenanceCompany.DataGrid.Rows.Item(0), Object) Is Nothing Then
      Exit Sub
    End If
    Me.userControlDataGridvwMaintenanceCompany.DataGrid.Rows.Item(0).Activate()
  End Sub


#End Region

  Public Sub RefreshGrid(ByVal sender As Object, ByVal args As ComponentEventArgs)
    FillData()
  End Sub

#Region " Others "

  <LocalCommandHandler("FillAll")> _
  Public Sub FillAll(ByVal sender As Object, ByVal e As System.EventArgs)
    ' The command is ignored unless the work item is active, the same guard the refresh, export
    ' and select handlers use.
    If Me.Controller.WorkItem.Status <> WorkItemStatus.Active Then
      Exit Sub
    End If
    ' Saves the paging flag, turns paging off for a complete fill and restores it in Finally; a
    ' True setting therefore comes back True even when FillData throws.
    Dim fillByPage As Boolean = Me.userControlDataGridvwMaintenanceCompany.DataGrid.FillByPage
    Me.userControlDataGridvwMaintenanceCompany.DataGrid.FillByPage = False
    Try
      FillData()
    Finally
      Me.userControlDataGridvwMaintenanceCompany.DataGrid.FillByPage = fillByPage
    End Try
  End Sub

  <LocalCommandHandler("Refresh")> _
  Public Sub RefreshHandler(ByVal sender As Object, ByVal e As System.EventArgs)
    If Me.Controller.WorkItem.Status <> WorkItemStatus.Active Then
      Exit Sub
    End If
    FillData()
  End Sub

  <LocalCommandHandler("ExportExcel")> _
  Public Sub ExportExcelHandler(ByVal sender As Object, ByVal e As System.EventArgs)
    If Me.Controller.WorkItem.Status <> WorkItemStatus.Active Then
      Exit Sub
    End If
    Using ultraSaveFileDialog As System.Windows.Forms.SaveFileDialog = New System.Windows.Forms.SaveFileDialog
    ultraSaveFileDialog.DefaultExt = "xls"
    ultraSaveFileDialog.Filter = "Excel file (*.xls)|*.xls"
    ' Cancelling leaves without exporting; otherwise the grid is written to the chosen .xls path
    ' and the file is then opened with its associated program.
    If ultraSaveFileDialog.ShowDialog() <> DialogResult.OK Then
      Exit Sub
    End If
    Using excelExport As New Infragistics.Win.UltraWinGrid.ExcelExport.UltraGridExcelExporter
    excelExport.Export(Me.userControlDataGridvwMaintenanceCompany.DataGrid, ultraSaveFileDialog.FileName)
    End Using
    System.Diagnostics.Process.Start(ultraSaveFileDialog.FileName)
    End Using
  End Sub

  <LocalCommandHandler("Print")> _
  Public Sub PrintHandler(ByVal sender As Object, ByVal e As System.EventArgs)
    ' The print document is attached only on the first call, before the active check, so later
    ' calls reuse the same preview setup.
    If IsNothing(Me.ultraPrintPreviewDialog1.Document) Then
      Me.ultraPrintPreviewDialog1.Document = Me.ultraGridPrintDocument1
      Me.ultraPrintPreviewDialog1.Name = "ultraPrintPreviewDialog1"
      Me.ultraPrintPreviewDialog1.Document.DocumentName = ""
      Me.ultraPrintPreviewDialog1.Text = ""
    End If
    If Me.Controller.WorkItem.Status <> WorkItemStatus.Active Then
      Exit Sub
    End If
    Me.ultraPrintPreviewDialog1.ShowDialog(Me)
  End Sub

	<LocalCommandHandler("Select")> _
	Public Sub SelectHandler(ByVal sender As Object, ByVal e As System.EventArgs)
		' Selection needs an active work item and a current row; when either is missing,
		' SelectedRow keeps its previous value and the form stays open.
		If Not InValidState() Then
			Exit Sub
		End If

		' Stores the current row. Setting DialogResult closes the parent form if it was shown
		' with ShowDialog; the control must sit on a form here.
		m_RowSelected = Me.CurrentDataRow

		Me.ParentForm.DialogResult = System.Windows.Forms.DialogResult.OK
	End Sub

	Private Sub DataGrid_AfterRowActivate(ByVal sender As Object, ByVal e As System.EventArgs)
		If Me.CurrentDataRow Is Nothing Then
			Exit Sub
		End If


	End Sub

#End Region

#Region " Others "

	Private Function InValidState() As Boolean
		' Returns True only when the work item is active and a grid row is current; SelectHandler
		' exits whenever it is False.
		Return Me.Controller.WorkItem.Status = WorkItemStatus.Active AndAlso Not CurrentDataRow Is Nothing
	End Function

	Private ReadOnly Property CurrentDataRow() As DataRow
		Get
			' -1 means no current row; otherwise index 0, for example, returns the first row in
			' the DataView's sorted and filtered order, then its underlying DataRow.
			If userControlDataGridvwMaintenanceCompany.DataGrid.CurrentRowIndex = - 1 Then
				Return Nothing
			Else
				Return userControlDataGridvwMaintenanceCompany.DataView.Item(userControlDataGridvwMaintenanceCompany.DataGrid.CurrentRowIndex).Row
			End If
		End Get
	End Property
#End Region

End Class
End Namespace
