' Shows maintenance-entry asset rows in a read-only grid filtered by eight parameter controls, and
' serves either a select mode or a work-with mode. The host sets WorkWithMode, FillMethod and
' FillByRow through IFilteredView before Load. Load wires the mode's double-click handler and
' configures the grid. LoadDefault then turns the values in FillByRow into hidden fixed filters,
' and FillData runs when any were applied. FillData pushes the control values into the grid
' control, fills it, and hands the resulting DataSet to the controller's work item, cast to a work
' item type chosen by the mode. The Refresh, FillAll, ExportExcel, Print and Select commands do
' their work only while that work item is active, and Select stores the current row for
' SelectedRow before closing the parent form with OK.
Imports Infragistics.Win.UltraWinEditors
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinPrintPreviewDialog

Imports Microsoft.Practices.CompositeUI
Imports Microsoft.Practices.CompositeUI.EventBroker
Imports Microsoft.Practices.CompositeUI.SmartParts
Imports Microsoft.Practices.CompositeUI.Services
Imports Microsoft.Practices.CompositeUI.Commands
Imports Microsoft.Practices.ObjectBuilder

Imports DeKlarit.Win.Helper

Imports ZenlaRix

Imports Deklarit.Practices.CompositeUI
Imports Deklarit.Practices.CompositeUI.Commands
Imports Deklarit.Practices.CompositeUI.BuilderStrategies
Imports Deklarit.Practices.CompositeUI.Services
Imports Deklarit.Practices.CompositeUI.NetAdvantage.Services
Imports Deklarit.Resources

Imports Infragistics
Imports Infragistics.Win
Imports Infragistics.Win.Printing
Imports Infragistics.Win.Misc

Namespace SmartParts

''' <summary>
''' The SmartPart attribute lets the Composite UI infrastructure treat this control as a smart part
''' that workspaces can show.
''' </summary>
<SmartPart()> _
Public Class sMaintenanceEntryUserControl
    Inherits System.Windows.Forms.UserControl
    Implements ISmartPartInfoProvider, IFilteredView


    Private components As System.ComponentModel.IContainer = Nothing

#Region "Private Instance fields & Properties"

    ''' <summary>
    ''' Holds the title and description the workspace shows for this part; ShowMessage also uses
    ''' Description as its message box caption.
    ''' </summary>
    Private smartPartInfo1 As SmartPartInfo
    ''' <summary>
    ''' Read in Load, LoadDefault and FillData. It decides the double-click behaviour, the wording
    ''' of the title and which work item type receives the filled DataSet.
    ''' </summary>
    Private m_WorkWithMode As WorkWithMode
    ''' <summary>
    ''' Set only by SelectHandler and exposed through SelectedRow; it stays Nothing until a row is
    ''' selected.
    ''' </summary>
    Private m_RowSelected As DataRow
    Private m_FillByMethod As String = ""
    ''' <summary>
    ''' Context row from the host. Each of its columns that LoadDefault knows and that is not DBNull
    ''' becomes a fixed, hidden filter value.
    ''' </summary>
    Private m_FillByRow As DataRow


#End Region

    Public Sub New()

        MyBase.New()
        InitializeComponent()
        ' Initial title and description built from resources. SetSmartPartInfoInformation replaces
        ' both once WorkWithMode or FillByRow is assigned.
        smartPartInfo1 = New SmartPartInfo(Resources.Providerfor & " " & StringResources.sMaintenanceEntryDescription, Resources.WorkWithTitle & " " & StringResources.sMaintenanceEntryDescription)
        infoProvider = New SmartPartInfoProvider()
        ' Add the smart part info to the smart part info provider instance.
        infoProvider.Items.Add(smartPartInfo1)
        AddHandler userControlDataGridsMaintenanceEntry.DataGrid.AfterRowActivate, AddressOf DataGrid_AfterRowActivate
        Localize()
    End Sub

    ''' <summary>
    ''' Sets the caption of each parameter label, including the checkbox label, from the localized
    ''' string resources.
    ''' </summary>
    Private Sub Localize()

        label1strLocationName.Text = StringResources.sMaintenanceEntrystrLocationNameParameter
        label1strSiteName.Text = StringResources.sMaintenanceEntrystrSiteNameParameter
        label1strSerialNo.Text = StringResources.sMaintenanceEntrystrSerialNoParameter
        label1strDepartmentName.Text = StringResources.sMaintenanceEntrystrDepartmentNameParameter
        label1strCategoryDescription.Text = StringResources.sMaintenanceEntrystrCategoryDescriptionParameter
        label1strAssetNo.Text = StringResources.sMaintenanceEntrystrAssetNoParameter
        label1strAssetTypeDescription.Text = StringResources.sMaintenanceEntrystrAssetTypeDescriptionParameter
        label1boolIsCheckedOut.Text = StringResources.sMaintenanceEntryboolIsCheckedOutParameter
    End Sub

    Private infoProvider As SmartPartInfoProvider

    ''' <summary>
    ''' Delegates to the provider that holds smartPartInfo1, which answers requests from the
    ''' workspace for a given info type.
    ''' </summary>
    Public Function GetSmartPartInfo(ByVal smartPartInfoType As Type) As ISmartPartInfo Implements ISmartPartInfoProvider.GetSmartPartInfo
        Return Me.infoProvider.GetSmartPartInfo(smartPartInfoType)
    End Function

    Private m_Controller As Controllers.eaAssetController
    ''' <summary>
    ''' CreateNew makes ObjectBuilder create a fresh controller and inject it when this control is
    ''' built up. The command handlers depend on m_Controller.WorkItem being set.
    ''' </summary>
    <CreateNew()> _
    Public Property Controller() As Controllers.eaAssetController
        Get
            Return m_Controller
        End Get
        Set(ByVal Value As Controllers.eaAssetController)
            m_Controller = Value
        End Set
    End Property


    ''' <summary>
    ''' OnBuiltUp runs after injection, so m_Controller is already set here. This registers a
    ''' service that gives other parts of the work item access to the rows selected in this grid.
    ''' </summary>
    <OnBuiltUp()> _
    Public Sub AddSelectedRowProviderService()
        Dim selectedRowsProvider As New UltraGridSelectedRowsProviderService(Of sMaintenanceEntryDataSet)(userControlDataGridsMaintenanceEntry.DataGrid)
        m_Controller.WorkItem.Services.Add(GetType(ISelectedRowsProviderService), selectedRowsProvider)
    End Sub

    ''' <summary>
    ''' Updates the title as soon as the mode is set, so the workspace shows "Select" or "Workwith"
    ''' wording before Load runs.
    ''' </summary>
    WriteOnly Property WorkWithMode() As WorkWithMode Implements IFilteredView.WorkWithMode
        Set(ByVal Value As WorkWithMode)
            m_WorkWithMode = Value
            SetSmartPartInfoInformation()
        End Set
    End Property
    WriteOnly Property FillMethod() As String Implements IFilteredView.FillMethod
        Set(ByVal Value As String)
            m_FillByMethod = Value
        End Set
    End Property
    ''' <summary>
    ''' Only the title changes here. The row's values are applied later by LoadDefault during Load,
    ''' so the host must set this before Load for the filters to take effect.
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
    ''' Produces the resource word followed by " eaAsset ", and copies the result into Description
    ''' so the title and caption match.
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
    ''' Set to True by LoadDefault when at least one context value is applied; nothing in this
    ''' control sets it back to False. Load uses it to decide whether to fill automatically.
    ''' </summary>
    Private parameterSeted As Boolean

    ''' <summary>
    ''' Sets up the grid for the current mode and fills it without user input when the host supplied
    ''' context values.
    ''' </summary>
    Private Sub sMaintenanceEntryUserControl_Load(ByVal sender As Object, ByVal e As EventArgs)


        If m_WorkWithMode = Deklarit.Practices.CompositeUI.WorkWithMode.Select Then
            ' In select mode a double-click anywhere on the grid goes through Select_Click to
            ' SelectHandler, which closes the dialog if there is a current row.
            AddHandler userControlDataGridsMaintenanceEntry.DataGrid.DoubleClick, AddressOf Select_Click
        Else
            AddHandler userControlDataGridsMaintenanceEntry.DataGrid.DoubleClickRow, AddressOf DataGrid_DoubleClickRow
        End If

        ' The grid is read-only: no deletes, edits or new rows. Users can still filter rows, drag
        ' headers into the group-by area and sort by one column at a time with a header click.
        Me.userControlDataGridsMaintenanceEntry.DataGrid.DisplayLayout.Override.AllowDelete = DefaultableBoolean.False
        Me.userControlDataGridsMaintenanceEntry.DataGrid.DisplayLayout.Override.AllowUpdate = DefaultableBoolean.False
        Me.userControlDataGridsMaintenanceEntry.DataGrid.DisplayLayout.Override.AllowAddNew = AllowAddNew.No
        Me.userControlDataGridsMaintenanceEntry.DataGrid.DisplayLayout.Override.AllowRowFiltering = DefaultableBoolean.True
        Me.userControlDataGridsMaintenanceEntry.DataGrid.DisplayLayout.ViewStyleBand = ViewStyleBand.OutlookGroupBy
        Me.userControlDataGridsMaintenanceEntry.DataGrid.DisplayLayout.Override.HeaderClickAction = HeaderClickAction.SortSingle

        ' Must run before the check below, because LoadDefault is what sets parameterSeted.
        LoadDefault()

        If parameterSeted Then
            ' The automatic fill loads by page; FillAll turns paging off only for the duration of
            ' its own fill.
            userControlDataGridsMaintenanceEntry.DataGrid.FillByPage = True
            FillData()
        End If

    End Sub

    ''' <summary>
    ''' Clears the seven text boxes but leaves the checkbox as it is. For each known column that the
    ''' context row's table contains and that is not DBNull, it copies the value into the matching
    ''' control using the column's data type. It then hides that control and its label so the user
    ''' cannot change a fixed filter, and records the value for the title. Columns absent from the
    ''' row's table are skipped without error.
    ''' </summary>
    Private Sub LoadDefault()
        textstrLocationName.Text = ""
        textstrSiteName.Text = ""
        textstrSerialNo.Text = ""
        textstrDepartmentName.Text = ""
        textstrCategoryDescription.Text = ""
        textstrAssetNo.Text = ""
        textstrAssetTypeDescription.Text = ""
        If Not m_FillByRow Is Nothing Then
            Dim strInfoMsg As String = ""
            If m_FillByRow.Table.Columns.Contains("strLocationName") AndAlso m_FillByRow("strLocationName") IsNot System.DBNull.Value Then
                FormHelperClass.SetValue(textstrLocationName, m_FillByRow("strLocationName").ToString, m_FillByRow.Table.Columns("strLocationName").DataType)
                parameterSeted = True
                textstrLocationName.Visible = False
                label1strLocationName.Visible = False
                ' Each value is added as "," + value + " ". For location "North" and site "A", strInfoMsg
                ' becomes ",North ,A ". The Substring(1) below drops only the leading comma,
                ' giving "North ,A ".
                strInfoMsg += "," + m_FillByRow("strLocationName").ToString + " "
            End If
            If m_FillByRow.Table.Columns.Contains("strSiteName") AndAlso m_FillByRow("strSiteName") IsNot System.DBNull.Value Then
                FormHelperClass.SetValue(textstrSiteName, m_FillByRow("strSiteName").ToString, m_FillByRow.Table.Columns("strSiteName").DataType)
                parameterSeted = True
                textstrSiteName.Visible = False
                label1strSiteName.Visible = False
                strInfoMsg += "," + m_FillByRow("strSiteName").ToString + " "
            End If
            If m_FillByRow.Table.Columns.Contains("strSerialNo") AndAlso m_FillByRow("strSerialNo") IsNot System.DBNull.Value Then
                FormHelperClass.SetValue(textstrSerialNo, m_FillByRow("strSerialNo").ToString, m_FillByRow.Table.Columns("strSerialNo").DataType)
                parameterSeted = True
                textstrSerialNo.Visible = False
                label1strSerialNo.Visible = False
                strInfoMsg += "," + m_FillByRow("strSerialNo").ToString + " "
            End If
            If m_FillByRow.Table.Columns.Contains("strDepartmentName") AndAlso m_FillByRow("strDepartmentName") IsNot System.DBNull.Value Then
                FormHelperClass.SetValue(textstrDepartmentName, m_FillByRow("strDepartmentName").ToString, m_FillByRow.Table.Columns("strDepartmentName").DataType)
                parameterSeted = True
                textstrDepartmentName.Visible = False
                label1strDepartmentName.Visible = False
                strInfoMsg += "," + m_FillByRow("strDepartmentName").ToString + " "
            End If
            If m_FillByRow.Table.Columns.Contains("strCategoryDescription") AndAlso m_FillByRow("strCategoryDescription") IsNot System.DBNull.Value Then
                FormHelperClass.SetValue(textstrCategoryDescription, m_FillByRow("strCategoryDescription").ToString, m_FillByRow.Table.Columns("strCategoryDescription").DataType)
                parameterSeted = True
                textstrCategoryDescription.Visible = False
                label1strCategoryDescription.Visible = False
                strInfoMsg += "," + m_FillByRow("strCategoryDescription").ToString + " "
            End If
            If m_FillByRow.Table.Columns.Contains("strAssetNo") AndAlso m_FillByRow("strAssetNo") IsNot System.DBNull.Value Then
                FormHelperClass.SetValue(textstrAssetNo, m_FillByRow("strAssetNo").ToString, m_FillByRow.Table.Columns("strAssetNo").DataType)
                parameterSeted = True
                textstrAssetNo.Visible = False
                label1strAssetNo.Visible = False
                strInfoMsg += "," + m_FillByRow("strAssetNo").ToString + " "
            End If
            If m_FillByRow.Table.Columns.Contains("strAssetTypeDescription") AndAlso m_FillByRow("strAssetTypeDescription") IsNot System.DBNull.Value Then
                FormHelperClass.SetValue(textstrAssetTypeDescription, m_FillByRow("strAssetTypeDescription").ToString, m_FillByRow.Table.Columns("strAssetTypeDescription").DataType)
                parameterSeted = True
                textstrAssetTypeDescription.Visible = False
                label1strAssetTypeDescription.Visible = False
                strInfoMsg += "," + m_FillByRow("strAssetTypeDescription").ToString + " "
            End If
            If m_FillByRow.Table.Columns.Contains("boolIsCheckedOut") AndAlso m_FillByRow("boolIsCheckedOut") IsNot System.DBNull.Value Then
                ' The boolean is passed as its string form, and that same string, for example
                ' "True", is added to the title text.
                FormHelperClass.SetValue(checkboolIsCheckedOut, m_FillByRow("boolIsCheckedOut").ToString, m_FillByRow.Table.Columns("boolIsCheckedOut").DataType)
                parameterSeted = True
                checkboolIsCheckedOut.Visible = False
                label1boolIsCheckedOut.Visible = False
                strInfoMsg += "," + m_FillByRow("boolIsCheckedOut").ToString + " "
            End If
            ' The title changes only when at least one context value was applied, so strInfoMsg is never
            ' empty when Substring(1) runs.
            If parameterSeted Then
                If m_WorkWithMode = Deklarit.Practices.CompositeUI.WorkWithMode.Select Then
                    ' With select mode and the values "North" and "A", Text becomes the Select
                    ' resource, then "sMaintenanceEntry ", the For resource, a space, and "North
                    ' ,A ". No space is added between the first resource and "sMaintenanceEntry".
                    Text = Resources.Select & "sMaintenanceEntry " & Resources.For & " " & strInfoMsg.Substring(1)
                Else
                    Text = Resources.Workwith & "sMaintenanceEntry " & Resources.For & " " & strInfoMsg.Substring(1)
                End If
            End If
        End If
    End Sub

    Private Sub Select_Click(ByVal sender As Object, ByVal e As EventArgs)
        SelectHandler(sender, e)
    End Sub
    ''' <summary>
    ''' Copies all eight control values into the grid control's parameters, hidden ones included; an
    ''' empty text box passes an empty string. The grid is then filled and its DataSet is shared
    ''' with the work item. The cast must match the mode, and only Deklarit exceptions are caught
    ''' here, so any other exception goes up to the caller.
    ''' </summary>
    Public Overridable Sub FillData()
        Try
            userControlDataGridsMaintenanceEntry.ParameterstrLocationName = textstrLocationName.Text
            userControlDataGridsMaintenanceEntry.ParameterstrSiteName = textstrSiteName.Text
            userControlDataGridsMaintenanceEntry.ParameterstrSerialNo = textstrSerialNo.Text
            userControlDataGridsMaintenanceEntry.ParameterstrDepartmentName = textstrDepartmentName.Text
            userControlDataGridsMaintenanceEntry.ParameterstrCategoryDescription = textstrCategoryDescription.Text
            userControlDataGridsMaintenanceEntry.ParameterstrAssetNo = textstrAssetNo.Text
            userControlDataGridsMaintenanceEntry.ParameterstrAssetTypeDescription = textstrAssetTypeDescription.Text
            userControlDataGridsMaintenanceEntry.ParameterboolIsCheckedOut = checkboolIsCheckedOut.Checked
            userControlDataGridsMaintenanceEntry.Fill()
            If m_WorkWithMode = Deklarit.Practices.CompositeUI.WorkWithMode.Select Then
                CType(CType(Me.m_Controller.WorkItem, WorkItems.eaAssetSelectionListWorkItem), WorkItems.eaAssetSelectionListWorkItem).DataSet = _
                Me.userControlDataGridsMaintenanceEntry.DataView.Table.DataSet
            Else
                CType(CType(Me.m_Controller.WorkItem, WorkItems.sMaintenanceEntryWorkWithWorkItem), WorkItems.sMaintenanceEntryWorkWithWorkItem).DataSet = _
                Me.userControlDataGridsMaintenanceEntry.DataView.Table.DataSet
            End If
        Catch ex As Deklarit.Exception
            ' Deklarit errors from the fill or the handoff are shown to the user in an information
            ' box instead of being raised.
            ShowMessage(ex.Message)
        End Try
    End Sub
    Private Sub ShowMessage(ByVal msg As String)
        ' Uses the part's current description as the caption, so the message reflects the mode
        ' title.
        MessageBox.Show(msg, smartPartInfo1.Description, MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub
    ''' <summary>
    ''' Selects the whole value when a numeric editor gets focus, so typing replaces it. The sender
    ''' must be an UltraNumericEditor, or the cast throws.
    ''' </summary>
    Private Sub numericEditor_Enter(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim ctrl As Infragistics.Win.UltraWinEditors.UltraNumericEditor
        ctrl = CType(sender, Infragistics.Win.UltraWinEditors.UltraNumericEditor)
        ctrl.SelectAll()
    End Sub
    ''' <summary>
    ''' Builds a row in the GetParameterDataTable schema from the current control values. NewRow
    ''' does not add the row to its table, so the row stays detached.
    ''' </summary>
    Private Function GetParameterRow() As DataRow
        Dim dt As DataTable = GetParameterDataTable()
        Dim dr As DataRow = dt.NewRow
        dr("strLocationName") = Me.textstrLocationName.Text
        dr("strSiteName") = Me.textstrSiteName.Text
        dr("strSerialNo") = Me.textstrSerialNo.Text
        dr("strDepartmentName") = Me.textstrDepartmentName.Text
        dr("strCategoryDescription") = Me.textstrCategoryDescription.Text
        dr("strAssetNo") = Me.textstrAssetNo.Text
        dr("strAssetTypeDescription") = Me.textstrAssetTypeDescription.Text
        dr("boolIsCheckedOut") = Me.checkboolIsCheckedOut.Checked
        Return dr
    End Function
    ''' <summary>
    ''' Shared, so callers can build a parameter row without an instance. The column names match the
    ''' ones LoadDefault looks for, so a row from this table can be passed in as FillByRow.
    ''' </summary>
    Public Shared Function GetParameterDataTable() As DataTable
        Dim dt As DataTable = New DataTable("Parameters")
        Dim dc As DataColumn
        dc = New DataColumn("strLocationName", GetType(String))
        dt.Columns.Add(dc)
        dc = New DataColumn("strSiteName", GetType(String))
        dt.Columns.Add(dc)
        dc = New DataColumn("strSerialNo", GetType(String))
        dt.Columns.Add(dc)
        dc = New DataColumn("strDepartmentName", GetType(String))
        dt.Columns.Add(dc)
        dc = New DataColumn("strCategoryDescription", GetType(String))
        dt.Columns.Add(dc)
        dc = New DataColumn("strAssetNo", GetType(String))
        dt.Columns.Add(dc)
        dc = New DataColumn("strAssetTypeDescription", GetType(String))
        dt.Columns.Add(dc)
        dc = New DataColumn("boolIsCheckedOut", GetType(Boolean))
        dt.Columns.Add(dc)
        Return dt
    End Function

    Private Sub DataGrid_DoubleClickRow(ByVal sender As Object, ByVal e As DoubleClickRowEventArgs)
    End Sub
    Private Sub DefaultAction()
    End Sub

    ''' <summary>
    ''' Activates the first grid row when there is one; the count check prevents indexing into an
    ''' empty row collection.
    ''' </summary>
    Private Sub DataGrid_SetFocus()
        If Me.userControlDataGridsMaintenanceEntry.DataGrid.Rows.Count > 0 AndAlso Me.userControlDataGridsMaintenanceEntry.DataGrid.Rows(0) IsNot Nothing Then
            Me.userControlDataGridsMaintenanceEntry.DataGrid.Rows(0).Activate()
        End If
    End Sub

    ''' <summary>
    ''' Signature matches events that carry ComponentEventArgs. It refills the grid using the
    ''' current parameter control values.
    ''' </summary>
    Public Sub RefreshGrid(ByVal sender As Object, ByVal args As ComponentEventArgs)
        FillData()
    End Sub


    ''' <summary>
    ''' Saves the paging flag, turns paging off so FillData loads every row, and restores the flag
    ''' in Finally even if FillData throws.
    ''' </summary>
    <LocalCommandHandler("FillAll")> _
    Public Sub FillAll(ByVal sender As Object, ByVal e As System.EventArgs)
        If m_Controller.WorkItem.Status = WorkItemStatus.Active Then
            Dim fillByPage As Boolean = userControlDataGridsMaintenanceEntry.DataGrid.FillByPage
            userControlDataGridsMaintenanceEntry.DataGrid.FillByPage = False
            Try
                FillData()
            Finally
                userControlDataGridsMaintenanceEntry.DataGrid.FillByPage = fillByPage
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Re-runs the fill with the current parameters, but only while the work item is active.
    ''' </summary>
    <LocalCommandHandler("Refresh")> _
    Public Sub RefreshHandler(ByVal sender As Object, ByVal e As System.EventArgs)
        If m_Controller.WorkItem.Status = WorkItemStatus.Active Then
            FillData()
        End If
    End Sub
    ''' <summary>
    ''' Exports the grid as it is shown to an .xls file the user chooses. The exporter is disposed
    ''' before Process.Start opens the file with the shell's associated application; if the user
    ''' cancels the dialog, nothing is written.
    ''' </summary>
    <LocalCommandHandler("ExportExcel")> _
    Public Sub ExportExcelHandler(ByVal sender As Object, ByVal e As System.EventArgs)
        If m_Controller.WorkItem.Status = WorkItemStatus.Active Then
            Using save As New SaveFileDialog()
            save.DefaultExt = "xls"
            save.Filter = "Excel file (*.xls)|*.xls"
            If save.ShowDialog = DialogResult.OK Then
                Using excelDocument As New Infragistics.Win.UltraWinGrid.ExcelExport.UltraGridExcelExporter()
                excelDocument.Export(Me.userControlDataGridsMaintenanceEntry.DataGrid, save.FileName)
                End Using
                System.Diagnostics.Process.Start(save.FileName)
            End If
            End Using
        End If
    End Sub
    ''' <summary>
    ''' Attaches the grid print document on first use, whether or not the work item is active. The
    ''' preview is shown modally, owned by this control, only while the work item is active.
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
    ''' InValidState requires an active work item and a current row, so a double-click with no
    ''' current row does nothing.
    ''' </summary>
    <LocalCommandHandler("Select")> _
    Public Sub SelectHandler(ByVal sender As Object, ByVal e As System.EventArgs)
        If InValidState() Then
            ' Setting DialogResult closes the modal parent form, and the caller then reads
            ' SelectedRow.
            ' ParentForm must not be Nothing here.
            m_RowSelected = CurrentDataRow
            Me.ParentForm.DialogResult = DialogResult.OK
        End If
    End Sub


    Private Sub DataGrid_AfterRowActivate(ByVal sender As Object, ByVal e As EventArgs)
        If Not CurrentDataRow Is Nothing Then
        End If
    End Sub

    ''' <summary>
    ''' True only when the work item is active and the grid has a current row.
    ''' </summary>
    Private Function InValidState() As Boolean
        Return m_Controller.WorkItem.Status = WorkItemStatus.Active AndAlso CurrentDataRow IsNot Nothing
    End Function

    ''' <summary>
    ''' Uses the grid's CurrentRowIndex directly as a position in the grid control's DataView. An
    ''' index of -1 means there is no current row, and the property returns Nothing.
    ''' </summary>
    Private ReadOnly Property CurrentDataRow() As DataRow
        Get
            If userControlDataGridsMaintenanceEntry.DataGrid.CurrentRowIndex = -1 Then
                Return Nothing
            Else
                Return userControlDataGridsMaintenanceEntry.DataView.Item(userControlDataGridsMaintenanceEntry.DataGrid.CurrentRowIndex).Row
            End If
        End Get
    End Property

End Class
End Namespace
