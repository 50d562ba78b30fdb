' Shows a read-only grid of rows returned for one integer asset type ID parameter, hosted as a
' smart part that either lets the user pick a row (Select mode) or just browse rows (work-with
' mode). The host sets WorkWithMode and optionally FillByRow before the control loads. On load the
' grid is locked against edits, the parameter box is seeded from FillByRow, and FillData runs only
' if a parameter was found there. FillData pushes the parsed parameter into the grid control,
' fills it, and hands the resulting DataSet to the controller's work item, whose expected type
' depends on the mode. The fill-all, refresh, export, print and select commands act only while
' that work item is active, and Select stores the current row and closes the parent form with OK.
Imports System.Resources
Imports Deklarit.Resources
Imports Deklarit.Practices.CompositeUI
Imports Deklarit.Practices.CompositeUI.BuilderStrategies
Imports Deklarit.Practices.CompositeUI.Commands
Imports Deklarit.Practices.CompositeUI.Services
Imports Deklarit.Practices.CompositeUI.NetAdvantage.Services
Imports Microsoft.Practices.ObjectBuilder
Imports Microsoft.Practices.CompositeUI
Imports Microsoft.Practices.CompositeUI.SmartParts

Imports ZenlaRix

Imports NetAdvantage.Controllers
Imports NetAdvantage.WorkItems

Namespace SmartParts
	
	<SmartPart()> _
	Partial Public Class sAssetTypeStringReturnUserControl
		Inherits System.Windows.Forms.UserControl
		Implements Microsoft.Practices.CompositeUI.SmartParts.ISmartPartInfoProvider
		Implements Deklarit.Practices.CompositeUI.IFilteredView
		
		''' <summary>
		''' Builds the smart part info from resource strings, registers it with the provider that
		''' GetSmartPartInfo reads, and hooks row activation on the inner grid. InitializeComponent
		''' must run first because the grid and the label are created there.
		''' </summary>
		Public Sub New()
			MyBase.New()
			
			'This call is required by the Windows Form Designer.
			InitializeComponent()
			
			'Add any initialization after the InitializeComponent() call.
			smartPartInfo1 = New SmartPartInfo(Deklarit.Resources.Resources.Providerfor + " " + StringResources.sAssetTypeStringReturnDescription, Deklarit.Resources.Resources.WorkWithTitle + " " + StringResources.sAssetTypeStringReturnDescription)
			
			
			infoProvider = New SmartPartInfoProvider
			infoProvider.Items.Add(smartPartInfo1)
			AddHandler Me.userControlDataGridsAssetTypeStringReturn.DataGrid.AfterRowActivate, AddressOf DataGrid_AfterRowActivate
			
            Localize()
            
		End Sub
		
		Private Sub Localize()
			Me.label1intAssetTypeID.Text = StringResources.sAssetTypeStringReturnintAssetTypeIDParameter
		End Sub
		
		''' <summary>
		''' Delegates to the provider holding smartPartInfo1, so title changes made later by
		''' SetSmartPartInfoInformation are what the host sees.
		''' </summary>
		Public Function GetSmartPartInfo(ByVal smartPartInfoType As Type) As ISmartPartInfo Implements ISmartPartInfoProvider.GetSmartPartInfo
			Return infoProvider.GetSmartPartInfo(smartPartInfoType)
		End Function
		
#Region "Public Data and Properties"
		
		
		
		''' <summary>
		''' ObjectBuilder injects a new controller when the smart part is built up. FillData and
		''' every command handler dereference m_Controller, so they need the control to have gone
		''' through the container.
		''' </summary>
		<CreateNew()> _
		Public Property Controller() As eaAssetTypeController
			Get
				Return m_Controller
			End Get
			Set
				m_Controller = Value
			End Set
		End Property
		
		''' <summary>
		''' Runs after injection, so m_Controller is already set. It publishes the grid's selected
		''' rows as the ISelectedRowsProviderService of the controller's work item.
		''' </summary>
		<OnBuiltUp()> _
		Public Sub AddSelectedRowProviderService()
			Dim SelectedRowsProvider As New UltraGridSelectedRowsProviderService(Of ZenlaRix.sAssetTypeStringReturnDataSet)(Me.userControlDataGridsAssetTypeStringReturn.DataGrid)
			Me.m_Controller.WorkItem.Services.Add(GetType(Deklarit.Practices.CompositeUI.Services.ISelectedRowsProviderService), SelectedRowsProvider)
		End Sub

		''' <summary>
		''' Setting the mode retitles the smart part at once. On load, the mode also decides which
		''' double-click event is hooked and which work item type FillData casts to, so it must be
		''' set before the control loads.
		''' </summary>
		Public WriteOnly Property WorkWithMode() As Deklarit.Practices.CompositeUI.WorkWithMode Implements Deklarit.Practices.CompositeUI.IFilteredView.WorkWithMode
			Set(ByVal Value As Deklarit.Practices.CompositeUI.WorkWithMode)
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
		''' Supplies the parameter source that LoadDefault reads on load, and the setter also
		''' refreshes the title.
		''' </summary>
		Public WriteOnly Property FillByRow() As DataRow Implements Deklarit.Practices.CompositeUI.IFilteredView.FillByRow
			Set(ByVal Value As DataRow)
				m_FillByRow = Value
				SetSmartPartInfoInformation()
			End Set
		End Property
		
		''' <summary>
		''' Stays Nothing until SelectHandler succeeds, so a caller should read it only after the
		''' parent form returns OK.
		''' </summary>
		ReadOnly Property SelectedRow() As DataRow Implements Deklarit.Practices.CompositeUI.IFilteredView.SelectedRow
			Get
				Return m_RowSelected
			End Get
		End Property
		
		''' <summary>
		''' The title becomes the Select or Workwith resource followed by " eaAssetType ". The
		''' description copies the title, so ShowMessage's caption matches it.
		''' </summary>
		Private Sub SetSmartPartInfoInformation()
			
			If (Me.m_WorkWithMode = Deklarit.Practices.CompositeUI.WorkWithMode.Select) Then
				Me.smartPartInfo1.Title = String.Format("{0} eaAssetType ", Deklarit.Resources.Resources.Select)
			Else
				Me.smartPartInfo1.Title = String.Format("{0} eaAssetType ", Deklarit.Resources.Resources.Workwith)
			End If
			
			Me.smartPartInfo1.Description = Me.smartPartInfo1.Title
			
		End Sub
		
#End Region
		
#Region "Control Events"
		
		''' <summary>
		''' In Select mode any double-click on the grid selects a row; otherwise only a row
		''' double-click is hooked. The grid is made read-only with filtering, group-by and
		''' multi-column sorting. LoadDefault must run before the parameterSeted check because it is
		''' what sets that flag; without a parameter, the grid stays empty until a command fills it.
		''' </summary>
		Private Sub sAssetTypeStringReturnUserControl_Load(ByVal sender As Object, ByVal e As EventArgs)
			
			If (Me.m_WorkWithMode = Deklarit.Practices.CompositeUI.WorkWithMode.Select) Then
				AddHandler Me.userControlDataGridsAssetTypeStringReturn.DataGrid.DoubleClick, AddressOf Me.Select_Click
			Else
				AddHandler Me.userControlDataGridsAssetTypeStringReturn.DataGrid.DoubleClickRow, AddressOf DataGrid_DoubleClickRow
			End If
			
			
			Me.userControlDataGridsAssetTypeStringReturn.DataGrid.DisplayLayout.Override.AllowDelete = Infragistics.Win.DefaultableBoolean.False
			Me.userControlDataGridsAssetTypeStringReturn.DataGrid.DisplayLayout.Override.AllowUpdate = Infragistics.Win.DefaultableBoolean.False
			Me.userControlDataGridsAssetTypeStringReturn.DataGrid.DisplayLayout.Override.AllowAddNew = Infragistics.Win.UltraWinGrid.AllowAddNew.No
			Me.userControlDataGridsAssetTypeStringReturn.DataGrid.DisplayLayout.Override.AllowRowFiltering = Infragistics.Win.DefaultableBoolean.True
			Me.userControlDataGridsAssetTypeStringReturn.DataGrid.DisplayLayout.ViewStyleBand = Infragistics.Win.UltraWinGrid.ViewStyleBand.OutlookGroupBy
			Me.userControlDataGridsAssetTypeStringReturn.DataGrid.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortMulti
			
			Me.LoadDefault()
			
			If (Me.parameterSeted) Then
				' The automatic fill loads by page, while FillAll switches paging off temporarily.
				Me.userControlDataGridsAssetTypeStringReturn.DataGrid.FillByPage = True
				Me.FillData()
			End If
			
		End Sub
		
		Private Sub LoadDefault()
			
			' "0" is the value FillData parses when no usable parameter row was given.
			Me.textintAssetTypeID.Text = "0"
			
			' The parameter is applied only when FillByRow has an intAssetTypeID column with a
			' non-null value. The input and its caption are then hidden, so the user cannot change
			' a value fixed by the caller.
			If (Not m_FillByRow Is Nothing) Then
				Dim ParameterValues As String
				ParameterValues = ""
				If (m_FillByRow.Table.Columns.Contains("intAssetTypeID") AndAlso m_FillByRow("intAssetTypeID") IsNot DBNull.Value) Then
					FormHelperClass.SetValue(Me.textintAssetTypeID, m_FillByRow("intAssetTypeID").ToString, m_FillByRow.Table.Columns("intAssetTypeID").DataType)
					Me.parameterSeted = True
					
					Me.textintAssetTypeID.Visible = False
					Me.label1intAssetTypeID.Visible = False
					
					' Each piece has the form ",value ", and Substring(1) drops the leading comma.
					' For example, value 7 gives ",7 " then "7 ", so the text ends with the For
					' resource followed by " 7 ".
					ParameterValues = ParameterValues & "," & m_FillByRow("intAssetTypeID").ToString & " "
				End If
				If (Me.parameterSeted) Then
					If (Me.m_WorkWithMode = Deklarit.Practices.CompositeUI.WorkWithMode.Select) Then
						Me.Text = Deklarit.Resources.Resources.Select & "sAssetTypeStringReturn " & Deklarit.Resources.Resources.For & " " & ParameterValues.Substring(1)
					Else
						Me.Text = Deklarit.Resources.Resources.Workwith & "sAssetTypeStringReturn " & Deklarit.Resources.Resources.For & " " & ParameterValues.Substring(1)
					End If
				End If
			End If
			
		End Sub
		
		
		''' <summary>
		''' Routes a grid double-click through SelectHandler, so it gets the same active-status and
		''' current-row checks as the Select command.
		''' </summary>
		Private Sub Select_Click(ByVal sender As Object, ByVal e As EventArgs)
			
			
			Me.SelectHandler(sender, e)
			
		End Sub
		
#End Region
		
		
		
#Region "Public methods"
		''' <summary>
		''' Parses the editor value with the current culture, so text that is not an integer raises
		''' an exception that is not a Deklarit.Exception and is not caught here. In Select mode the
		''' work item must be an eaAssetTypeSelectionListWorkItem, otherwise a
		''' sAssetTypeStringReturnWorkWithWorkItem, or the CType throws.
		''' </summary>
		Public Overridable Sub FillData()
			Try
				
				Me.userControlDataGridsAssetTypeStringReturn.ParameterintAssetTypeID = Integer.Parse(Me.textintAssetTypeID.Value.ToString(), System.Globalization.CultureInfo.CurrentCulture)
				Me.userControlDataGridsAssetTypeStringReturn.Fill()
                If (m_WorkWithMode = Deklarit.Practices.CompositeUI.WorkWithMode.Select) Then
                    CType(m_Controller.WorkItem, eaAssetTypeSelectionListWorkItem).DataSet = Me.userControlDataGridsAssetTypeStringReturn.DataView.Table.DataSet
                Else
                    CType(m_Controller.WorkItem, sAssetTypeStringReturnWorkWithWorkItem).DataSet = Me.userControlDataGridsAssetTypeStringReturn.DataView.Table.DataSet
                End If
				
			Catch ex As Deklarit.Exception
				ShowMessage(ex.Message)
			End Try
			
		End Sub
		
#End Region
		
#Region "Private Methods"
		
		''' <summary>
		''' The message box caption is the smart part description, which SetSmartPartInfoInformation
		''' keeps equal to the title.
		''' </summary>
		Private Sub ShowMessage(ByVal msg As String)
			
			MessageBox.Show(msg, Me.smartPartInfo1.Description, MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
			
		End Sub
		
		''' <summary>
		''' Selects the editor's whole content on entry, so typing replaces the old number instead
		''' of inserting into it.
		''' </summary>
		Private Sub numericEditor_Enter(ByVal sender As Object, ByVal e As EventArgs)
			Dim thisNumericEditor As Infragistics.Win.UltraWinEditors.UltraNumericEditor = CType(sender, Infragistics.Win.UltraWinEditors.UltraNumericEditor)
			thisNumericEditor.SelectAll()
		End Sub
		
		''' <summary>
		''' Builds a row of the parameter table holding the same parsed value FillData uses. NewRow
		''' does not add the row to the table.
		''' </summary>
		Private Function GetParameterRow() As DataRow
			Dim row As DataRow
			Dim table As DataTable = GetParameterDataTable()
			row = table.NewRow
			row("intAssetTypeID") = Integer.Parse(Me.textintAssetTypeID.Value.ToString(), System.Globalization.CultureInfo.CurrentCulture)
			Return row
		End Function
		
		
		''' <summary>
		''' Shared, so a caller can build the parameter shape without an instance. Its single Int32
		''' column matches the column name LoadDefault looks for in FillByRow.
		''' </summary>
		Public Shared Function GetParameterDataTable() As DataTable
			Dim column As DataColumn
			Dim table As New DataTable("Parameters")
			
			column = New DataColumn("intAssetTypeID", GetType(System.Int32))
			table.Columns.Add(column)
			
			Return table
		End Function
		
		
		Private Sub DataGrid_DoubleClickRow(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.DoubleClickRowEventArgs)
		End Sub
		
		Private Sub DefaultAction()
        End Sub
		
		''' <summary>
		''' Returns early on an empty grid so Rows(0) is never indexed; otherwise the first row is
		''' activated.
		''' </summary>
		Private Sub DataGrid_SetFocus()
			
			If Not Me.userControlDataGridsAssetTypeStringReturn.DataGrid.Rows.Count > 0 OrElse Not Me.userControlDataGridsAssetTypeStringReturn.DataGrid.Rows(0) IsNot Nothing Then Return
			Me.userControlDataGridsAssetTypeStringReturn.DataGrid.Rows(0).Activate()
			
		End Sub
		
		''' <summary>
		''' Has an event-handler signature so a component event can trigger a refill.
		''' </summary>
		Public Sub RefreshGrid(ByVal sender As Object, ByVal args As ComponentEventArgs)
			
			Me.FillData()
			
		End Sub
		
#End Region
		
#Region "LocalCommandHandler"
		
		''' <summary>
		''' Saves the paging flag and disables it so the fill loads every row. Finally restores the
		''' flag, so a failed fill does not leave paging off.
		''' </summary>
		<LocalCommandHandler("FillAll")> _
		Public Sub FillAll(ByVal sender As Object, ByVal e As EventArgs)
			
            If Me.m_Controller.WorkItem.Status = WorkItemStatus.Active Then
                Dim bFillByPage As Boolean
                bFillByPage = Me.userControlDataGridsAssetTypeStringReturn.DataGrid.FillByPage
                Me.userControlDataGridsAssetTypeStringReturn.DataGrid.FillByPage = False
                Try
                    Me.FillData()
                Finally
                    Me.userControlDataGridsAssetTypeStringReturn.DataGrid.FillByPage = bFillByPage
                End Try
            End If
			
		End Sub
		
		<LocalCommandHandler("Refresh")> _
		Public Sub RefreshHandler(ByVal sender As Object, ByVal e As EventArgs)
			
            If Me.m_Controller.WorkItem.Status = WorkItemStatus.Active Then
                Me.FillData()
            End If
			
		End Sub
		
		''' <summary>
		''' Writes an .xls file through the grid exporter, then opens it with the shell's default
		''' handler. Cancelling the dialog does nothing, and both the dialog and the exporter are
		''' disposed by Using.
		''' </summary>
		<LocalCommandHandler("ExportExcel")> _
		Public Sub ExportExcelHandler(ByVal sender As Object, ByVal e As EventArgs)
			
            If Me.m_Controller.WorkItem.Status = WorkItemStatus.Active Then
                Using saveFileDialog As New SaveFileDialog
                saveFileDialog.DefaultExt = "xls"
                saveFileDialog.Filter = "Excel file (*.xls)|*.xls"
                If (saveFileDialog.ShowDialog() = DialogResult.OK) Then
                    Using ultraGridExcelExporter As New Infragistics.Win.UltraWinGrid.ExcelExport.UltraGridExcelExporter
                    ultraGridExcelExporter.Export(Me.userControlDataGridsAssetTypeStringReturn.DataGrid, saveFileDialog.FileName)
                    End Using
                    System.Diagnostics.Process.Start(saveFileDialog.FileName)
                End If
                End Using
            End If
			
		End Sub
		
		''' <summary>
		''' The first call wires the preview dialog to the grid print document, and later calls
		''' reuse that wiring. This setup runs whatever the work item status; only showing the
		''' dialog depends on it.
		''' </summary>
		<LocalCommandHandler("Print")> _
		Public Sub PrintHandler(ByVal sender As Object, ByVal e As EventArgs)
			
			If (IsNothing(Me.ultraPrintPreviewDialog1.Document)) Then
				Me.ultraPrintPreviewDialog1.Document = Me.ultraGridPrintDocument1
				Me.ultraPrintPreviewDialog1.Name = "ultraPrintPreviewDialog1"
				Me.ultraPrintPreviewDialog1.Document.DocumentName = ""
				Me.ultraPrintPreviewDialog1.Text = ""
			End If
			
            If Me.m_Controller.WorkItem.Status = WorkItemStatus.Active Then
                Me.ultraPrintPreviewDialog1.ShowDialog(Me)
            End If
			
		End Sub
		
		''' <summary>
		''' Setting DialogResult on the parent form closes it when it was shown modally, and the
		''' caller then reads SelectedRow. ParentForm must exist for this to work.
		''' </summary>
		<LocalCommandHandler("Select")> _
		Public Sub SelectHandler(ByVal sender As Object, ByVal e As EventArgs)
			
            If InValidState() Then
                m_RowSelected = Me.CurrentDataRow
                Me.ParentForm.DialogResult = DialogResult.OK
            End If
			
		End Sub
		
		
		Private Sub DataGrid_AfterRowActivate(ByVal sender As Object, ByVal e As EventArgs)
			If (Not Me.CurrentDataRow Is Nothing) Then
			End If
		End Sub
		
		''' <summary>
		''' True only when the work item is active and the grid has a current row.
		''' </summary>
		Private Function InValidState() As Boolean
			Return m_Controller.WorkItem.Status = WorkItemStatus.Active AndAlso Not Me.CurrentDataRow Is Nothing
		End Function
		
#End Region
		
		''' <summary>
		''' Uses the grid's CurrentRowIndex as a position in the control's DataView, and -1 yields
		''' Nothing.
		''' </summary>
		Private ReadOnly Property CurrentDataRow() As DataRow
			Get
				If (Me.userControlDataGridsAssetTypeStringReturn.DataGrid.CurrentRowIndex = - 1) Then
					Return Nothing
				Else
					Return Me.userControlDataGridsAssetTypeStringReturn.DataView.Item(Me.userControlDataGridsAssetTypeStringReturn.DataGrid.CurrentRowIndex).Row
				End If
			End Get
		End Property
		
		
#Region "Variables"
		
		Private m_WorkWithMode As Deklarit.Practices.CompositeUI.WorkWithMode
		Private m_RowSelected As DataRow
		
		Private m_FillByMethod As String = ""
		Private m_FillByRow As DataRow
		
		Private infoProvider As SmartPartInfoProvider
		Private m_Controller As eaAssetTypeController
		''' <summary>
		''' Set only by LoadDefault when FillByRow supplied the parameter, and it gates the
		''' automatic fill on load.
		''' </summary>
		Private parameterSeted As Boolean
		
#End Region
		
	End Class
	
End Namespace
