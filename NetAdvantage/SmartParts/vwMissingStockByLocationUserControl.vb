' Lists the missing stock for one location in a read-only grid that works either as a picker
' (Select mode) or as a plain browsing view. The host injects the controller and sets
' WorkWithMode, FillMethod and FillByRow. A built-up step then registers the grid as the work
' item's selected-rows provider. The load routine takes the location from FillByRow when one is
' supplied, and only in that case fills the grid at once, passing the resulting DataSet to the
' controller's work item. Select stores the current row for SelectedRow and closes the parent form
' with OK.
Option Strict On
Imports DeKlarit.Win.Helper
Imports ZenlaRix
Imports NetAdvantage.WorkItems
Imports System.IO
Imports System.Windows.Forms
Imports Microsoft.Practices.CompositeUI
Imports Microsoft.Practices.CompositeUI.Commands
Imports Microsoft.Practices.CompositeUI.EventBroker
Imports Microsoft.Practices.CompositeUI.Services
Imports Microsoft.Practices.CompositeUI.SmartParts
Imports Infragistics.Win.UltraWinGrid.ExcelExport
Imports Infragistics.Win
Imports IG = Infragistics.Win.UltraWinGrid
Imports DeKlarit.Win
Imports NetAdvantage.Controllers
Imports Deklarit.Practices.CompositeUI.Services
Namespace SmartParts
<SmartPart()> _
Partial Public Class vwMissingStockByLocationUserControl
	Inherits System.Windows.Forms.UserControl
	Implements Microsoft.Practices.CompositeUI.SmartParts.ISmartPartInfoProvider, Deklarit.Practices.CompositeUI.IFilteredView

	'Smart Parts Members
	Private m_WorkWithMode As Deklarit.Practices.CompositeUI.WorkWithMode
	''' <summary>
	''' Row captured by SelectHandler and returned through SelectedRow; it stays Nothing until a
	''' selection passes InValidState.
	''' </summary>
	Private m_RowSelected As DataRow
	Private m_FillByMethod As String = ""
	''' <summary>
	''' Row from the host whose intLocationID column, if present and not DBNull, fixes the location
	''' parameter and hides its input.
	''' </summary>
	Private m_FillByRow As DataRow

	Private infoProvider As SmartPartInfoProvider

	Private smartPartInfo1 As SmartPartInfo

	Private m_Controller As NetAdvantage.Controllers.eaMissingStockController

	''' <summary>
	''' Set only by LoadDefault when FillByRow supplies a location; it decides whether the load
	''' routine fills the grid without user action.
	''' </summary>
	Private parameterSeted As Boolean

	Public Sub New()
		MyBase.New()

		'This call is required by the Windows Form Designer.
		InitializeComponent()

		'Add any initialization after the InitializeComponent() call
		smartPartInfo1 = New SmartPartInfo(Deklarit.Resources.Resources.Providerfor & " " & StringResources.vwMissingStockByLocationDescription, Deklarit.Resources.Resources.WorkWithTitle & " " & StringResources.vwMissingStockByLocationDescription)
		' The provider holds only smartPartInfo1, so GetSmartPartInfo answers from it;
		' SetSmartPartInfoInformation later overwrites the title set here.
		infoProvider = New SmartPartInfoProvider()
		infoProvider.Items.Add(smartPartInfo1)
		AddHandler Me.userControlDataGridvwMissingStockByLocation.DataGrid.AfterRowActivate, AddressOf DataGrid_AfterRowActivate

		Me.Localize()
	End Sub

#Region " Form Localizable Fields "
	'Control para o localizador
	Private Sub Localize()

		Me.label1intLocationID.Text = StringResources.vwMissingStockByLocationintLocationIDParameter
	End Sub
#End Region

	Public Function GetSmartPartInfo(ByVal smartPartInfoType As System.Type) As Microsoft.Practices.CompositeUI.SmartParts.ISmartPartInfo Implements Microsoft.Practices.CompositeUI.SmartParts.ISmartPartInfoProvider.GetSmartPartInfo
		' Delegates to infoProvider, whose single item is smartPartInfo1.
		Return Me.infoProvider.GetSmartPartInfo(smartPartInfoType)
	End Function

	''' <summary>
	''' The builder creates a new controller and assigns it here. AddSelectedRowProviderService and
	''' every command handler dereference m_Controller, so they depend on this assignment.
	''' </summary>
	<Microsoft.Practices.ObjectBuilder.CreateNew()> _
	Public Property Controller() As eaMissingStockController
		Get
			Return m_Controller
		End Get
		Set(ByVal Value As eaMissingStockController)
			m_Controller = Value
		End Set
	End Property

#Region " Filtered View Interface "

	<Deklarit.Practices.CompositeUI.BuilderStrategies.OnBuiltUp()> Public Sub AddSelectedRowProviderService()

		' The service wraps the grid, typed to the missing-stock dataset. It is registered under
		' ISelectedRowsProviderService so other parts of the same work item can read the grid's
		' selected rows.
		Dim selectedRowsProviderService As New Deklarit.Practices.CompositeUI.NetAdvantage.Services.UltraGridSelectedRowsProviderService(Of ZenlaRix.vwMissingStockByLocationDataSet)(Me.userControlDataGridvwMissingStockByLocation.DataGrid)
		m_Controller.WorkItem.Services.Add(GetType(Deklarit.Practices.CompositeUI.Services.ISelectedRowsProviderService), selectedRowsProviderService)

	End Sub

#End Region
	Public WriteOnly Property WorkWithMode() As Deklarit.Practices.CompositeUI.WorkWithMode Implements Deklarit.Practices.CompositeUI.IFilteredView.WorkWithMode
		Set(ByVal Value As Deklarit.Practices.CompositeUI.WorkWithMode)
			Me.m_WorkWithMode = Value
			' The title depends only on the mode, so it is rebuilt whenever the mode changes.
			SetSmartPartInfoInformation()
		End Set
	End Property

	Public WriteOnly Property FillMethod() As String Implements Deklarit.Practices.CompositeUI.IFilteredView.FillMethod
		Set(ByVal Value As String)
			Me.m_FillByMethod = Value
		End Set
	End Property

	Public WriteOnly Property FillByRow() As DataRow Implements Deklarit.Practices.CompositeUI.IFilteredView.FillByRow
		Set(ByVal Value As DataRow)
			Me.m_FillByRow = Value
			' Rebuilt here as well, so the title stays right whichever setter the host calls last.
			SetSmartPartInfoInformation()
		End Set
	End Property

	Public ReadOnly Property SelectedRow() As DataRow Implements Deklarit.Practices.CompositeUI.IFilteredView.SelectedRow
		Get
			Return m_RowSelected
		End Get
	End Property

	Private Sub SetSmartPartInfoInformation()
		' Gives "<Select word> eaMissingStock " or "<Workwith word> eaMissingStock ". The
		' description copies the title and serves as the caption in ShowMessage.
		If Me.m_WorkWithMode = Deklarit.Practices.CompositeUI.WorkWithMode.[Select] Then
			smartPartInfo1.Title = String.Format("{0} eaMissingStock ", Deklarit.Resources.Resources.[Select])
		Else
			smartPartInfo1.Title = String.Format("{0} eaMissingStock ", Deklarit.Resources.Resources.Workwith)
		End If
		smartPartInfo1.Description = smartPartInfo1.Title
	End Sub

	Private Sub vwMissingStockByLocationUserControl_Load(ByVal sender As System.Object, ByVal e As System.EventArgs)

		' In Select mode a double-click anywhere on the grid control selects the current row; in
		' other modes only row double-clicks are handled.
		If Me.m_WorkWithMode = Deklarit.Practices.CompositeUI.WorkWithMode.[Select] Then
			AddHandler CType(Me.userControlDataGridvwMissingStockByLocation.DataGrid, Control).DoubleClick, AddressOf Select_Click
		Else
			AddHandler userControlDataGridvwMissingStockByLocation.DataGrid.DoubleClickRow, AddressOf DataGrid_DoubleClickRow
		End If

		' The grid is made read-only (no delete, edit or add) but keeps filtering, group-by and
		' single-column sorting on header click.
		Me.userControlDataGridvwMissingStockByLocation.DataGrid.DisplayLayout.Override.AllowDelete = DefaultableBoolean.False
		Me.userControlDataGridvwMissingStockByLocation.DataGrid.DisplayLayout.Override.AllowUpdate = DefaultableBoolean.False
		Me.userControlDataGridvwMissingStockByLocation.DataGrid.DisplayLayout.Override.AllowAddNew = IG.AllowAddNew.No
		Me.userControlDataGridvwMissingStockByLocation.DataGrid.DisplayLayout.Override.AllowRowFiltering = DefaultableBoolean.True
		Me.userControlDataGridvwMissingStockByLocation.DataGrid.DisplayLayout.ViewStyleBand = Infragistics.Win.UltraWinGrid.ViewStyleBand.OutlookGroupBy
		Me.userControlDataGridvwMissingStockByLocation.DataGrid.DisplayLayout.Override.HeaderClickAction = IG.HeaderClickAction.SortSingle

		' LoadDefault must run first because it is the only place that sets parameterSeted.
		' Without a supplied location the grid stays empty until Refresh or FillAll runs.
		LoadDefault()
		If parameterSeted Then
			userControlDataGridvwMissingStockByLocation.DataGrid.FillByPage = True
			FillData()
		End If

	End Sub

	Private Sub LoadDefault()
		' Default of 0 so FillData and GetParameterRow always have an integer to parse, even when
		' the host gives no row.
		Me.textintLocationID.Text = "0"

		If Not (Me.m_FillByRow Is Nothing) Then
			Dim strWorkWith As String = ""
			' Both checks are needed: a missing column or a DBNull value leaves 0 in place and the
			' input visible.
			If Me.m_FillByRow.Table.Columns.Contains("intLocationID") AndAlso Not Me.m_FillByRow("intLocationID") Is System.DBNull.Value Then

				FormHelperClass.SetValue(Me.textintLocationID, m_FillByRow("intLocationID").ToString(), Me.m_FillByRow.Table.Columns("intLocationID").DataType)
				parameterSeted = True
				Me.textintLocationID.Visible = False
				Me.label1intLocationID.Visible = False

				' Builds ",value " so Substring(1) can drop the leading comma; for location 12
				' this gives ",12 " and then "12 " in the caption.
				strWorkWith = strWorkWith & "," & m_FillByRow("intLocationID").ToString() & " "
			End If
			If parameterSeted Then
				If Me.m_WorkWithMode = Deklarit.Practices.CompositeUI.WorkWithMode.[Select] Then
					' The mode word and "vwMissingStockByLocation " are joined with no space
					' between them.
					Me.Text = Deklarit.Resources.Resources.[Select] & "vwMissingStockByLocation " & Deklarit.Resources.Resources.[For] & " " & strWorkWith.Substring(1)
				Else
					Me.Text = Deklarit.Resources.Resources.Workwith & "vwMissingStockByLocation " & Deklarit.Resources.Resources.[For] & " " & strWorkWith.Substring(1)
				End If
			End If
		End If
	End Sub

	Private Sub Select_Click(ByVal sender As Object, ByVal e As System.EventArgs)
		SelectHandler(sender, e)
	End Sub

	Public Overridable Sub FillData()
		Try

			' Parses the editor's value with the current culture. Only Deklarit.Exception is
			' caught below, so a parse failure propagates to the caller.
			Me.userControlDataGridvwMissingStockByLocation.ParameterintLocationID = Integer.Parse(Me.textintLocationID.Value.ToString, Globalization.CultureInfo.CurrentCulture)
			Me.userControlDataGridvwMissingStockByLocation.Fill()
			If Me.m_WorkWithMode = Deklarit.Practices.CompositeUI.WorkWithMode.[Select] Then
				' The cast picks the work item type by mode. In Select mode the controller's work
				' item must be an eaMissingStockSelectionListWorkItem, otherwise the cast throws
				' InvalidCastException.
				CType(m_Controller.WorkItem, eaMissingStockSelectionListWorkItem).DataSet = Me.userControlDataGridvwMissingStockByLocation.DataView.Table.DataSet
			Else
				CType(m_Controller.WorkItem, vwMissingStockByLocationWorkWithWorkItem).DataSet = Me.userControlDataGridvwMissingStockByLocation.DataView.Table.DataSet
			End If
		Catch ex As Deklarit.Exception
			ShowMessage(ex.Message)
		End Try
	End Sub

	Private Sub ShowMessage(ByVal msg As String)
		' Uses the mode-based description as the caption, with a single OK button.
		MessageBox.Show(msg, smartPartInfo1.Description, MessageBoxButtons.OK, MessageBoxIcon.Information)
	End Sub
	Private Sub numericEditor_Enter(ByVal sender As Object, ByVal e As EventArgs)
		' Selecting all text on entry means typing replaces the whole number instead of inserting
		' into it.
		Dim numericEditor As UltraWinEditors.UltraNumericEditor = CType(sender, UltraWinEditors.UltraNumericEditor)
		numericEditor.SelectAll()
	End Sub

	''' <summary>
	''' Builds an unattached row with the GetParameterDataTable schema, holding the same parsed
	''' location that FillData sends to the grid.
	''' </summary>
	Private Function GetParameterRow() As DataRow
		Dim dr As DataRow
		Dim dt As DataTable = GetParameterDataTable()
		dr = dt.NewRow()
		dr("intLocationID") = Integer.Parse(Me.textintLocationID.Value.ToString, Globalization.CultureInfo.CurrentCulture)
		Return dr
	End Function

	''' <summary>
	''' Shared so callers can build the parameter schema, a single Integer column named
	''' intLocationID, without an instance of the control.
	''' </summary>
	Public Shared Function GetParameterDataTable() As DataTable
		Dim dt As DataTable
		Dim dc As DataColumn
		dt = New DataTable("Parameters")

		dc = New DataColumn("intLocationID", GetType(Integer))
		dt.Columns.Add(dc)
		Return dt
	End Function

	Private Sub DataGrid_DoubleClickRow(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.DoubleClickRowEventArgs)

	End Sub

	Private Sub DefaultAction()
	End Sub

	Private Sub DataGrid_SetFocus()
		' Activates the first row only when the grid has at least one row.
		If Me.userControlDataGridvwMissingStockByLocation.DataGrid.Rows.Count > 0 AndAlso Not Me.userControlDataGridvwMissingStockByLocation.DataGrid.Rows(0) Is Nothing Then
			Me.userControlDataGridvwMissingStockByLocation.DataGrid.Rows(0).Activate()
		End If
	End Sub

	' ******************************************************************************************
	' Handlers
	' Cuando el grid se mofica se actualizan los datos.
	Public Sub RefreshGrid(ByVal sender As Object, ByVal args As Deklarit.Practices.CompositeUI.ComponentEventArgs)
		' Re-runs the query with the location currently in the editor, so grid changes raised
		' elsewhere are reflected.
		FillData()
	End Sub

	<Deklarit.Practices.CompositeUI.LocalCommandHandler("FillAll")> Public Sub FillAll(ByVal sender As Object, ByVal e As EventArgs)
		If Me.m_Controller.WorkItem.Status = WorkItemStatus.Active Then
			' Turns paging off so FillData loads every row; Finally restores the previous setting
			' even if FillData throws.
			Dim oldFillByPage As Boolean = Me.userControlDataGridvwMissingStockByLocation.DataGrid.FillByPage
			Me.userControlDataGridvwMissingStockByLocation.DataGrid.FillByPage = False
			Try
				FillData()
			Finally
				Me.userControlDataGridvwMissingStockByLocation.DataGrid.FillByPage = oldFillByPage
			End Try
		End If
	End Sub

	<Deklarit.Practices.CompositeUI.LocalCommandHandler("Refresh")> Public Sub RefreshHandler(ByVal sender As Object, ByVal e As EventArgs)
		' Refresh keeps the current paging setting and only refills while the work item is active.
		If Me.m_Controller.WorkItem.Status = WorkItemStatus.Active Then
			FillData()
		End If
	End Sub
	' Exporta el grid a EXCEL ******************************************************************

	<Deklarit.Practices.CompositeUI.LocalCommandHandler("ExportExcel")> Public Sub ExportExcelHandler(ByVal sender As Object, ByVal e As EventArgs)
		If Me.m_Controller.WorkItem.Status = WorkItemStatus.Active Then
			' The file name comes from the save dialog. After export, Process.Start opens the file
			' with whatever program the system associates with .xls.
			Using dlg As New SaveFileDialog()
			dlg.DefaultExt = "xls"
			dlg.Filter = "Excel file (*.xls)|*.xls"
			If dlg.ShowDialog() = DialogResult.OK Then
				Using excelExporter As New UltraGridExcelExporter()
				excelExporter.Export(Me.userControlDataGridvwMissingStockByLocation.DataGrid, dlg.FileName)
				End Using
				System.Diagnostics.Process.Start(dlg.FileName)
			End If
			End Using
		End If
	End Sub

	<Deklarit.Practices.CompositeUI.LocalCommandHandler("Print")> Public Sub PrintHandler(ByVal sender As Object, ByVal e As EventArgs)
		' The print document is attached on the first Print call, even if the work item is not
		' active; later calls reuse it.
		If IsNothing(ultraPrintPreviewDialog1.Document) Then
			ultraPrintPreviewDialog1.Document = Me.ultraGridPrintDocument1
			Me.ultraPrintPreviewDialog1.Name = "ultraPrintPreviewDialog1"
			Me.ultraPrintPreviewDialog1.Document.DocumentName = ""
			Me.ultraPrintPreviewDialog1.Text = ""
		End If
		If Me.m_Controller.WorkItem.Status = WorkItemStatus.Active Then
			ultraPrintPreviewDialog1.ShowDialog(Me)
		End If
	End Sub

	<Deklarit.Practices.CompositeUI.LocalCommandHandler("Select")> Public Sub SelectHandler(ByVal sender As Object, ByVal e As EventArgs)
		If InValidState() Then
			' Setting DialogResult on the parent form closes it when it is shown modally, and the
			' caller then reads SelectedRow.
			Me.m_RowSelected = Me.CurrentDataRow
			Me.ParentForm.DialogResult = DialogResult.OK
		End If
	End Sub

	Private Sub DataGrid_AfterRowActivate(ByVal sender As Object, ByVal e As EventArgs)
		If Not Me.CurrentDataRow Is Nothing Then

		End If
	End Sub
	Private Function InValidState() As Boolean
		' True only while the work item is active and the grid has a current row, so Select never
		' stores Nothing.
		Return (Me.m_Controller.WorkItem.Status = WorkItemStatus.Active AndAlso Not Me.CurrentDataRow Is Nothing)
	End Function

	Private ReadOnly Property CurrentDataRow() As DataRow
		Get
			' An index of -1 means no current row. Any other index looks up the row at that
			' position in the control's DataView.
			If Me.userControlDataGridvwMissingStockByLocation.DataGrid.CurrentRowIndex = -1 Then
				Return Nothing
			End If
			Return Me.userControlDataGridvwMissingStockByLocation.DataView(Me.userControlDataGridvwMissingStockByLocation.DataGrid.CurrentRowIndex).Row
		End Get
	End Property
End Class
End Namespace
