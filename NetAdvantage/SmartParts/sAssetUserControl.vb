' A list screen for assets that filters by location, site, condition, serial number, department,
' category, asset number and a disposed flag, and shows the results in a read-only Infragistics
' grid. The host sets WorkWithMode and FillByRow through IFilteredView before the control loads.
' The load handler then copies any preset criteria into hidden fields and, if at least one was
' present, fills the grid at once. FillData sends the criteria to the grid control and gives the
' filled DataSet to the controller's work item, whose type depends on the mode. Commands act only
' while that work item is Active, and Select returns the current row through SelectedRow by
' closing the parent dialog with OK.
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinToolbars
Imports Infragistics.Win.Misc
Imports Microsoft.Practices.CompositeUI.SmartParts

Imports Infragistics.Win.UltraWinGrid

Imports ZenlaRix
Imports Microsoft.Practices.CompositeUI


Imports Deklarit.Practices.CompositeUI
Imports Deklarit.Practices.CompositeUI.BuilderStrategies
Imports Deklarit.Practices.CompositeUI.Commands
Imports Deklarit.Practices.CompositeUI.NetAdvantage.Services
Imports Microsoft.Practices.ObjectBuilder
Imports Resources = Deklarit.Resources.Resources


Namespace SmartParts
<SmartPart()> _
Partial Public Class sAssetUserControl
    Implements ISmartPartInfoProvider
	Implements IFilteredView

    ''' <summary>
    ''' Decides which double-click handler the load handler attaches, which title word is used, and
    ''' which work item type FillData casts the controller's work item to.
    ''' </summary>
    Private m_WorkWithMode As WorkWithMode
    ''' <summary>
    ''' Set only by SelectHandler, so SelectedRow returns Nothing until a row has been selected.
    ''' </summary>
    Private m_RowSelected As DataRow
    Private m_FillByMethod As String = ""
    ''' <summary>
    ''' Optional row of preset criteria; LoadDefault matches its columns by name against the filter
    ''' fields.
    ''' </summary>
    Private m_FillByRow As DataRow
    Private infoProvider As SmartPartInfoProvider
    Private m_Controller As Controllers.eaAssetController
    ''' <summary>
    ''' Becomes True in LoadDefault once any preset value is applied, and nothing here sets it back;
    ''' it makes the load handler fill the grid without waiting for the user.
    ''' </summary>
    Private parameterSeted As Boolean

    Public Sub New()
        MyBase.New()

        ' This call is required by the Windows Form Designer.
		InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
		smartPartInfo1 = New SmartPartInfo(Resources.Providerfor + " " + StringResources.sAssetDescription, Resources.WorkWithTitle + " " + StringResources.sAssetDescription)
		' The provider keeps the same smartPartInfo1 object, so later title changes made by
		' SetSmartPartInfoInformation are visible through GetSmartPartInfo.
		infoProvider = New SmartPartInfoProvider()
		infoProvider.Items.Add(smartPartInfo1)

		' Attached once here, whatever the mode, unlike the double-click handlers, which the load
		' handler chooses.
		AddHandler userControlDataGridsAsset.DataGrid.AfterRowActivate, AddressOf DataGrid_AfterRowActivate

		Localize()

    End Sub

	''' <summary>
	''' Sets the caption labels from string resources; LoadDefault later hides the labels of preset
	''' criteria.
	''' </summary>
	Private Sub Localize()
		label1strLocationName.Text = StringResources.sAssetstrLocationNameParameter
		label1strSiteName.Text = StringResources.sAssetstrSiteNameParameter
		label1strConditionDescription.Text = StringResources.sAssetstrConditionDescriptionParameter
		label1strSerialNo.Text = StringResources.sAssetstrSerialNoParameter
		label1strDepartmentName.Text = StringResources.sAssetstrDepartmentNameParameter
		label1strCategoryDescription.Text = StringResources.sAssetstrCategoryDescriptionParameter
		label1strAssetNo.Text = StringResources.sAssetstrAssetNoParameter
		label1boolIsDisposed.Text = StringResources.sAssetboolIsDisposedParameter
	End Sub

    ''' <summary>
    ''' Delegates to infoProvider, which was built in the constructor around smartPartInfo1.
    ''' </summary>
    Public Function GetSmartPartInfo(ByVal smartPartInfoType As Type) As ISmartPartInfo Implements ISmartPartInfoProvider.GetSmartPartInfo
        Return (infoProvider.GetSmartPartInfo(smartPartInfoType))
    End Function

    ''' <summary>
    ''' CreateNew makes ObjectBuilder create and inject a new controller when this control is built;
    ''' m_Controller is Nothing before that.
    ''' </summary>
    <CreateNew()> _
    Public Property Controller() As NetAdvantage.Controllers.eaAssetController
        Set(ByVal Value As NetAdvantage.Controllers.eaAssetController)
            m_Controller = Value
        End Set
        Get
            Return m_Controller
        End Get
    End Property

    ''' <summary>
    ''' OnBuiltUp runs after injection, so m_Controller is set here; the grid is registered in the
    ''' work item as the ISelectedRowsProviderService, typed to sAssetDataSet.
    ''' </summary>
    <OnBuiltUp()> _
    Public Sub AddSelectedRowProviderService()
        Dim selectedRowsService As New UltraGridSelectedRowsProviderService(Of sAssetDataSet)(Me.userControlDataGridsAsset.DataGrid)
        m_Controller.WorkItem.Services.Add(GetType(Deklarit.Practices.CompositeUI.Services.ISelectedRowsProviderService), selectedRowsService)
    End Sub

    ''' <summary>
    ''' Refreshes the title at once; it must be set before load, because the load handler wires
    ''' double-click by mode.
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
    ''' Also refreshes the title; it must be set before load, since LoadDefault reads it there.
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
    ''' Select mode gives "&lt;Select&gt; eaAsset " and every other mode gives the Workwith word;
    ''' Description copies the title and becomes the caption of ShowMessage boxes.
    ''' </summary>
    Private Sub SetSmartPartInfoInformation()
        If m_WorkWithMode = Deklarit.Practices.CompositeUI.WorkWithMode.Select Then
            smartPartInfo1.Title = String.Format("{0} eaAsset ", Resources.Select)
        Else
            smartPartInfo1.Title = String.Format("{0} eaAsset ", Resources.Workwith)
        End If
        smartPartInfo1.Description = smartPartInfo1.Title
    End Sub

    ''' <summary>
    ''' The order is: wire double-click, lock the grid, enable filtering, grouping and sorting,
    ''' apply presets, then fill only if presets existed. Without presets the grid stays empty until
    ''' Refresh or FillAll.
    ''' </summary>
    Private Sub sAssetUserControl_Load(ByVal sender As Object, ByVal e As System.EventArgs)

		If m_WorkWithMode = Deklarit.Practices.CompositeUI.WorkWithMode.Select Then
            ' In Select mode a double-click anywhere on the grid takes the Select command path and
            ' closes the dialog when a row is current.
            AddHandler Me.userControlDataGridsAsset.DataGrid.DoubleClick, AddressOf Me.Select_Click
        Else
            AddHandler Me.userControlDataGridsAsset.DataGrid.DoubleClickRow, AddressOf DataGrid_DoubleClickRow
        End If

        ' The grid is a read-only list, so rows cannot be deleted, edited or added.
        userControlDataGridsAsset.DataGrid.DisplayLayout.Override.AllowDelete = DefaultableBoolean.False
        userControlDataGridsAsset.DataGrid.DisplayLayout.Override.AllowUpdate = DefaultableBoolean.False
        userControlDataGridsAsset.DataGrid.DisplayLayout.Override.AllowAddNew = Infragistics.Win.UltraWinGrid.AllowAddNew.No

        userControlDataGridsAsset.DataGrid.DisplayLayout.Override.AllowRowFiltering = DefaultableBoolean.True
        ' OutlookGroupBy lets the user group by dragging column headers; a header click sorts by
        ' that single column.
        userControlDataGridsAsset.DataGrid.DisplayLayout.ViewStyleBand = ViewStyleBand.OutlookGroupBy
        userControlDataGridsAsset.DataGrid.DisplayLayout.Override.HeaderClickAction = HeaderClickAction.SortSingle

        LoadDefault()

        If parameterSeted Then
            ' The first fill from presets is paged; FillAll switches paging off for the length of
            ' its own fill.
            userControlDataGridsAsset.DataGrid.FillByPage = True
            FillData()
        End If
    End Sub

    ''' <summary>
    ''' Clears the seven text fields but not the checkbox. For each criterion found as a non-DBNull
    ''' column of m_FillByRow, it copies the value, hides the field and its label, and appends
    ''' ",value " to parameter. Example: strSiteName "North" and strAssetNo "A1" give ",North ,A1 ",
    ''' which becomes "North ,A1 " in the title.
    ''' </summary>
    Private Sub LoadDefault()

		textstrLocationName.Text = ""
		textstrSiteName.Text = ""
		textstrConditionDescription.Text = ""
		textstrSerialNo.Text = ""
		textstrDepartmentName.Text = ""
		textstrCategoryDescription.Text = ""
		textstrAssetNo.Text = ""

        ' With no FillByRow the fields stay blank and visible, and parameterSeted is left
        ' unchanged.
        If Not m_FillByRow Is Nothing Then
			Dim parameter As String = ""
			' Checking Contains first means FillByRow may come from any table; a missing column is
			' skipped instead of raising an error.
			If m_FillByRow.Table.Columns.Contains("strLocationName") AndAlso m_FillByRow("strLocationName") IsNot DBNull.Value Then

				FormHelperClass.SetValue(textstrLocationName, m_FillByRow("strLocationName").ToString, m_FillByRow.Table.Columns("strLocationName").DataType)
				parameterSeted = True
				Me.textstrLocationName.Visible = False
				Me.label1strLocationName.Visible = False
				parameter &= "," & m_FillByRow("strLocationName").ToString & " "
			End If

			If m_FillByRow.Table.Columns.Contains("strSiteName") AndAlso m_FillByRow("strSiteName") IsNot DBNull.Value Then

				FormHelperClass.SetValue(textstrSiteName, m_FillByRow("strSiteName").ToString, m_FillByRow.Table.Columns("strSiteName").DataType)
				parameterSeted = True
				Me.textstrSiteName.Visible = False
				Me.label1strSiteName.Visible = False
				parameter &= "," & m_FillByRow("strSiteName").ToString & " "
			End If

			If m_FillByRow.Table.Columns.Contains("strConditionDescription") AndAlso m_FillByRow("strConditionDescription") IsNot DBNull.Value Then

				FormHelperClass.SetValue(textstrConditionDescription, m_FillByRow("strConditionDescription").ToString, m_FillByRow.Table.Columns("strConditionDescription").DataType)
				parameterSeted = True
				Me.textstrConditionDescription.Visible = False
				Me.label1strConditionDescription.Visible = False
				parameter &= "," & m_FillByRow("strConditionDescription").ToString & " "
			End If

			If m_FillByRow.Table.Columns.Contains("strSerialNo") AndAlso m_FillByRow("strSerialNo") IsNot DBNull.Value Then

				FormHelperClass.SetValue(textstrSerialNo, m_FillByRow("strSerialNo").ToString, m_FillByRow.Table.Columns("strSerialNo").DataType)
				parameterSeted = True
				Me.textstrSerialNo.Visible = False
				Me.label1strSerialNo.Visible = False
				parameter &= "," & m_FillByRow("strSerialNo").ToString & " "
			End If

			If m_FillByRow.Table.Columns.Contains("strDepartmentName") AndAlso m_FillByRow("strDepartmentName") IsNot DBNull.Value Then

				FormHelperClass.SetValue(textstrDepartmentName, m_FillByRow("strDepartmentName").ToString, m_FillByRow.Table.Columns("strDepartmentName").DataType)
				parameterSeted = True
				Me.textstrDepartmentName.Visible = False
				Me.label1strDepartmentName.Visible = False
				parameter &= "," & m_FillByRow("strDepartmentName").ToString & " "
			End If

			If m_FillByRow.Table.Columns.Contains("strCategoryDescription") AndAlso m_FillByRow("strCategoryDescription") IsNot DBNull.Value Then

				FormHelperClass.SetValue(textstrCategoryDescription, m_FillByRow("strCategoryDescription").ToString, m_FillByRow.Table.Columns("strCategoryDescription").DataType)
				parameterSeted = True
				Me.textstrCategoryDescription.Visible = False
				Me.label1strCategoryDescription.Visible = False
				parameter &= "," & m_FillByRow("strCategoryDescription").ToString & " "
			End If

			If m_FillByRow.Table.Columns.Contains("strAssetNo") AndAlso m_FillByRow("strAssetNo") IsNot DBNull.Value Then

				FormHelperClass.SetValue(textstrAssetNo, m_FillByRow("strAssetNo").ToString, m_FillByRow.Table.Columns("strAssetNo").DataType)
				parameterSeted = True
				Me.textstrAssetNo.Visible = False
				Me.label1strAssetNo.Visible = False
				parameter &= "," & m_FillByRow("strAssetNo").ToString & " "
			End If

			If m_FillByRow.Table.Columns.Contains("boolIsDisposed") AndAlso m_FillByRow("boolIsDisposed") IsNot DBNull.Value Then

				' The checkbox gets the text form of the stored Boolean; when the column is absent
				' it keeps whatever state it already had, because it is not cleared above.
				FormHelperClass.SetValue(checkboolIsDisposed, m_FillByRow("boolIsDisposed").ToString, m_FillByRow.Table.Columns("boolIsDisposed").DataType)
				parameterSeted = True
				Me.checkboolIsDisposed.Visible = False
				Me.label1boolIsDisposed.Visible = False
				parameter &= "," & m_FillByRow("boolIsDisposed").ToString & " "
			End If

			' Substring(1) removes the leading comma that comes before the first appended value.
			If parameterSeted Then
				If m_WorkWithMode = Deklarit.Practices.CompositeUI.WorkWithMode.Select Then
					Me.Text = Resources.Select + "sAsset " + Resources.For + " " + parameter.Substring(1)
				Else
					Me.Text = Resources.Workwith + "sAsset " + Resources.For + " " + parameter.Substring(1)
				End If
			End If
        End If
    End Sub

    ''' <summary>
    ''' Makes a grid double-click behave exactly like the Select command.
    ''' </summary>
    Private Sub Select_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        SelectHandler(sender, e)
    End Sub

    ''' <summary>
    ''' Copies the current field values, including hidden presets, into the grid control's
    ''' parameters, calls Fill, then gives the resulting DataSet to the work item. Only
    ''' Deklarit.Exception is caught and shown; other exceptions reach the caller. A work item of a
    ''' type other than the one cast for the mode raises InvalidCastException.
    ''' </summary>
    Public Overridable Sub FillData()
        Try

			userControlDataGridsAsset.ParameterstrLocationName =  textstrLocationName.Text 
			userControlDataGridsAsset.ParameterstrSiteName =  textstrSiteName.Text 
			userControlDataGridsAsset.ParameterstrConditionDescription =  textstrConditionDescription.Text 
			userControlDataGridsAsset.ParameterstrSerialNo =  textstrSerialNo.Text 
			userControlDataGridsAsset.ParameterstrDepartmentName =  textstrDepartmentName.Text 
			userControlDataGridsAsset.ParameterstrCategoryDescription =  textstrCategoryDescription.Text 
			userControlDataGridsAsset.ParameterstrAssetNo =  textstrAssetNo.Text 
			' The checkbox always supplies True or False for the disposed criterion.
			userControlDataGridsAsset.ParameterboolIsDisposed =  checkboolIsDisposed.Checked 

            userControlDataGridsAsset.Fill()

            If m_WorkWithMode = Deklarit.Practices.CompositeUI.WorkWithMode.Select Then
                CType(m_Controller.WorkItem, WorkItems.eaAssetSelectionListWorkItem).DataSet = userControlDataGridsAsset.DataView.Table.DataSet
            Else
                CType(m_Controller.WorkItem, WorkItems.sAssetWorkWithWorkItem).DataSet = userControlDataGridsAsset.DataView.Table.DataSet
            End If

        Catch ex As Deklarit.Exception
            ShowMessage(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Uses the description as the caption, so the box title follows the current mode.
    ''' </summary>
    Private Sub ShowMessage(ByVal msg As String)
        MessageBox.Show(msg, smartPartInfo1.Description, MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub
    ''' <summary>
    ''' Selects the whole number when the editor gains focus, so typing replaces it.
    ''' </summary>
    Private Sub numericEditor_Enter(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim ultraEditor As UltraWinEditors.UltraNumericEditor = DirectCast(sender, UltraWinEditors.UltraNumericEditor)
        ultraEditor.SelectAll()
    End Sub
    ''' <summary>
    ''' Builds a row in the shared parameter schema from the current field values; the row is
    ''' created but not added to its table.
    ''' </summary>
    Private Function GetParameterRow() As DataRow
		Dim parameterTable As DataTable = GetParameterDataTable()

		Dim row As DataRow = parameterTable.NewRow()

		row("strLocationName") = textstrLocationName.Text
		row("strSiteName") = textstrSiteName.Text
		row("strConditionDescription") = textstrConditionDescription.Text
		row("strSerialNo") = textstrSerialNo.Text
		row("strDepartmentName") = textstrDepartmentName.Text
		row("strCategoryDescription") = textstrCategoryDescription.Text
		row("strAssetNo") = textstrAssetNo.Text
		row("boolIsDisposed") = checkboolIsDisposed.Checked

		Return row
	End Function

    ''' <summary>
    ''' Shared, so callers can get the schema without an instance. The column names match those
    ''' LoadDefault looks for, so a row built in this schema can serve as FillByRow: seven String
    ''' columns and one Boolean.
    ''' </summary>
    Public Shared Function GetParameterDataTable() As DataTable

        Dim dataT As DataTable = New DataTable("Parameters")
        Dim newColumn As DataColumn

        newColumn = New DataColumn("strLocationName", GetType(String))
        dataT.Columns.Add(newColumn)

        newColumn = New DataColumn("strSiteName", GetType(String))
        dataT.Columns.Add(newColumn)

        newColumn = New DataColumn("strConditionDescription", GetType(String))
        dataT.Columns.Add(newColumn)

        newColumn = New DataColumn("strSerialNo", GetType(String))
        dataT.Columns.Add(newColumn)

        newColumn = New DataColumn("strDepartmentName", GetType(String))
        dataT.Columns.Add(newColumn)

        newColumn = New DataColumn("strCategoryDescription", GetType(String))
        dataT.Columns.Add(newColumn)

        newColumn = New DataColumn("strAssetNo", GetType(String))
        dataT.Columns.Add(newColumn)

        newColumn = New DataColumn("boolIsDisposed", GetType(Boolean))
        dataT.Columns.Add(newColumn)

        Return dataT
    End Function

    Private Sub DataGrid_DoubleClickRow(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.DoubleClickRowEventArgs)
    End Sub
    Private Sub DefaultAction()
    End Sub

    ''' <summary>
    ''' Activates the first row only when the grid has rows; the extra Nothing check guards the
    ''' indexer result.
    ''' </summary>
    Private Sub DataGrid_SetFocus()
        If userControlDataGridsAsset.DataGrid.Rows.Count > 0 AndAlso Not userControlDataGridsAsset.DataGrid.Rows(0) Is Nothing Then
            userControlDataGridsAsset.DataGrid.Rows(0).Activate()
        End If
    End Sub

    ''' <summary>
    ''' Has an event-handler signature, ignores its arguments and simply refills with the current
    ''' criteria.
    ''' </summary>
    Public Sub RefreshGrid(ByVal sender As Object, ByVal args As ComponentEventArgs)
        FillData()
    End Sub

    ''' <summary>
    ''' Saves FillByPage and turns it off so Fill loads every row, then restores it in Finally even
    ''' if FillData throws; nothing happens unless the work item is Active.
    ''' </summary>
    <LocalCommandHandler("FillAll")> _
    Public Sub FillAll(ByVal sender As Object, ByVal e As System.EventArgs)
        If m_Controller.WorkItem.Status = WorkItemStatus.Active Then
            Dim fillByPage As Boolean = userControlDataGridsAsset.DataGrid.FillByPage
            userControlDataGridsAsset.DataGrid.FillByPage = False
            Try
                FillData()
            Finally
                userControlDataGridsAsset.DataGrid.FillByPage = fillByPage
            End Try
        End If
    End Sub
    ''' <summary>
    ''' Refills with the criteria and paging setting left unchanged, and only while the work item is
    ''' Active.
    ''' </summary>
    <LocalCommandHandler("Refresh")> _
    Public Sub RefreshHandler(ByVal sender As Object, ByVal e As System.EventArgs)
        If m_Controller.WorkItem.Status = WorkItemStatus.Active Then
            FillData()
        End If
    End Sub
    ''' <summary>
    ''' Exports the grid to the .xls path the user picks, then opens the file with its
    ''' shell-associated program; Cancel does nothing. The exporter is disposed before the file is
    ''' opened.
    ''' </summary>
    <LocalCommandHandler("ExportExcel")> _
    Public Sub ExportExcelHandler(ByVal sender As Object, ByVal e As System.EventArgs)
        If m_Controller.WorkItem.Status = WorkItemStatus.Active Then
            Using _SaveFileDialog As New SaveFileDialog()
            _SaveFileDialog.DefaultExt = "xls"
            _SaveFileDialog.Filter = "Excel file (*.xls)|*.xls"
            If _SaveFileDialog.ShowDialog() = DialogResult.OK Then
                Using grdExcelExporter As New Infragistics.Win.UltraWinGrid.ExcelExport.UltraGridExcelExporter
                grdExcelExporter.Export(userControlDataGridsAsset.DataGrid, _SaveFileDialog.FileName)
                End Using
                Process.Start(_SaveFileDialog.FileName)
            End If
            End Using
        End If
    End Sub

    ''' <summary>
    ''' The preview dialog is bound to the grid print document only the first time, when its
    ''' Document is Nothing. This binding happens even while inactive, but the preview is shown only
    ''' when the work item is Active.
    ''' </summary>
    <LocalCommandHandler("Print")> _
    Public Sub PrintHandler(ByVal sender As Object, ByVal e As System.EventArgs)
        If IsNothing(ultraPrintPreviewDialog1.Document) Then
            ultraPrintPreviewDialog1.Document = ultraGridPrintDocument1
            ultraPrintPreviewDialog1.Name = "ultraPrintPreviewDialog1"
			ultraPrintPreviewDialog1.Document.DocumentName = ""
			ultraPrintPreviewDialog1.Text = ""
        End If

        If m_Controller.WorkItem.Status = WorkItemStatus.Active Then
            ultraPrintPreviewDialog1.ShowDialog(Me)
        End If
    End Sub

    ''' <summary>
    ''' Needs an Active work item and a current row. m_RowSelected is set before DialogResult, so
    ''' the host can read SelectedRow once the dialog returns.
    ''' </summary>
    <LocalCommandHandler("Select")> _
    Public Sub SelectHandler(ByVal sender As Object, ByVal e As System.EventArgs)
        If InValidState() Then
            ' Setting DialogResult on the parent form closes it when it was shown with
            ' ShowDialog.
            m_RowSelected = CurrentDataRow
            Me.ParentForm.DialogResult = DialogResult.OK
        End If
    End Sub

    Private Sub DataGrid_AfterRowActivate(ByVal sender As Object, ByVal e As System.EventArgs)
        If Me.CurrentDataRow IsNot Nothing Then
        End If
    End Sub
    ''' <summary>
    ''' True only when the work item is Active and the grid has a current row.
    ''' </summary>
    Private Function InValidState() As Boolean
        Return m_Controller.WorkItem.Status = WorkItemStatus.Active AndAlso CurrentDataRow IsNot Nothing
    End Function

    ''' <summary>
    ''' Reads the row at the grid's CurrentRowIndex from the control's DataView; -1 means there is
    ''' no current row, and Nothing is returned.
    ''' </summary>
    Private ReadOnly Property CurrentDataRow() As DataRow
        Get
            If userControlDataGridsAsset.DataGrid.CurrentRowIndex = -1 Then
                Return Nothing
            Else
                Return userControlDataGridsAsset.DataView.Item(userControlDataGridsAsset.DataGrid.CurrentRowIndex).Row
            End If
        End Get
    End Property


End Class
End Namespace
