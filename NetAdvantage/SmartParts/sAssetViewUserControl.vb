' Shows a filtered, read-only grid of assets with filter fields for location, site, condition,
' serial number, department, category, asset number and a disposed flag. The object builder
' injects a controller, and the OnBuiltUp method then registers a selected-rows service in its
' work item. Before the control loads, the host sets WorkWithMode and FillByRow. On load, the grid
' is locked for editing, and LoadDefault copies each non-null FillByRow value into its filter
' field and hides that field. If any value was copied, FillData runs at once, passes every filter
' value to the grid control, fills it and hands the resulting DataSet to the work item. In Select
' mode, a double-click or the Select command stores the current row and closes the parent form
' with OK.
Imports Deklarit.Practices.CompositeUI.Utility
Imports Microsoft.Practices.CompositeUI.SmartParts
Imports Deklarit.Resources
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinEditors

Namespace SmartParts
<Microsoft.Practices.CompositeUI.SmartParts.SmartPart()> _
Partial Public Class sAssetViewUserControl
    Inherits UserControl
    Implements ISmartPartInfoProvider, Deklarit.Practices.CompositeUI.IFilteredView

    ''' <summary>
    ''' InitializeComponent has to run first because the grid, labels and editors used below are
    ''' created there. Localize runs last so its resource texts replace the designer's label
    ''' captions.
    ''' </summary>
    Public Sub New()

        MyBase.New()

        ' The Me.InitializeComponent call is required by the Windows Form Designer.
        InitializeComponent()

        'set up the infomration to send the the Workspace(s)
        smartPartInfo1 = New Microsoft.Practices.CompositeUI.SmartParts.SmartPartInfo(Resources.Providerfor + " " + StringResources.sAssetViewDescription, Resources.WorkWithTitle + " " + StringResources.sAssetViewDescription)

        ' Add any initialization after the InitializeComponent() call.

        infoProvider = New Microsoft.Practices.CompositeUI.SmartParts.SmartPartInfoProvider()
        ' The same SmartPartInfo instance stays registered here and is later retitled in place by
        ' SetSmartPartInfoInformation, so a workspace that asks for it sees the current title.
        infoProvider.Items.Add(smartPartInfo1)

        AddHandler userControlDataGridsAssetView.DataGrid.AfterRowActivate, AddressOf DataGrid_AfterRowActivate

        Localize()
    End Sub

    ''' <summary>
    ''' Only the eight filter captions are localized. Each field is cast to UltraLabel, so a
    ''' designer change to another label type would throw here.
    ''' </summary>
    Private Sub Localize()

        CType(Me.label1strLocationName, Infragistics.Win.Misc.UltraLabel).Text = StringResources.sAssetViewstrLocationNameParameter
        CType(Me.label1strSiteName, Infragistics.Win.Misc.UltraLabel).Text = StringResources.sAssetViewstrSiteNameParameter
        CType(Me.label1strConditionDescription, Infragistics.Win.Misc.UltraLabel).Text = StringResources.sAssetViewstrConditionDescriptionParameter
        CType(Me.label1strSerialNo, Infragistics.Win.Misc.UltraLabel).Text = StringResources.sAssetViewstrSerialNoParameter
        CType(Me.label1strDepartmentName, Infragistics.Win.Misc.UltraLabel).Text = StringResources.sAssetViewstrDepartmentNameParameter
        CType(Me.label1strCategoryDescription, Infragistics.Win.Misc.UltraLabel).Text = StringResources.sAssetViewstrCategoryDescriptionParameter
        CType(Me.label1strAssetNo, Infragistics.Win.Misc.UltraLabel).Text = StringResources.sAssetViewstrAssetNoParameter
        CType(Me.label1boolIsDisposed, Infragistics.Win.Misc.UltraLabel).Text = StringResources.sAssetViewboolIsDisposedParameter

    End Sub

#Region "ISmartPartInfoProvider Members"

    ''' <summary>
    ''' Delegates to the provider built in the constructor, which holds smartPartInfo1; the
    ''' requested type decides what comes back.
    ''' </summary>
    Public Function GetSmartPartInfo(ByVal smartPartInfoType As Type) As Microsoft.Practices.CompositeUI.SmartParts.ISmartPartInfo Implements Microsoft.Practices.CompositeUI.SmartParts.ISmartPartInfoProvider.GetSmartPartInfo
        Return infoProvider.GetSmartPartInfo(smartPartInfoType)
    End Function

#End Region

#Region " Declarations "

    Private infoProvider As SmartPartInfoProvider
    ' smartPart info.. makes sure the title of the view is known when it is put into the workspace
    Private smartPartInfo1 As Microsoft.Practices.CompositeUI.SmartParts.SmartPartInfo

    ' Our CompositeUI Controller
    Private m_Controller As Controllers.eaAssetController
    ''' <summary>
    ''' CreateNew makes the builder create and inject a fresh controller. FillData, the command
    ''' handlers and InValidState all dereference m_Controller, so it must be set before any of them
    ''' run.
    ''' </summary>
    <Microsoft.Practices.ObjectBuilder.CreateNewAttribute()> _
    Public Property Controller() As Controllers.eaAssetController
        Get
            Return m_Controller
        End Get
        Set(ByVal Value As Controllers.eaAssetController)
            m_Controller = Value
        End Set
    End Property

    ' We need to register the service in the controller just after construction... 
    <Deklarit.Practices.CompositeUI.BuilderStrategies.OnBuiltUp()> _
    Public Sub AddSelectedRowProviderService()
        ' The service wraps the grid control's inner grid and is typed to the asset view DataSet,
        ' so it can report the rows selected in that grid.
        Dim svc As New Deklarit.Practices.CompositeUI.NetAdvantage.Services.UltraGridSelectedRowsProviderService(Of ZenlaRix.sAssetViewDataSet)(userControlDataGridsAssetView.DataGrid)
        ' The service is registered in the controller's work item under the interface type, so
        ' other parts of that work item can ask for the grid's selected rows. This depends on the
        ' controller having been injected before OnBuiltUp runs.
        m_Controller.WorkItem.Services.Add(GetType(Deklarit.Practices.CompositeUI.Services.ISelectedRowsProviderService), svc)
    End Sub

    Private m_WorkWithMode As Deklarit.Practices.CompositeUI.WorkWithMode
    ''' <summary>
    ''' The mode is read by the Load handler, LoadDefault and FillData, so it must be set before the
    ''' control loads. Each assignment also retitles the smart part info.
    ''' </summary>
    Public WriteOnly Property WorkWithMode() As Deklarit.Practices.CompositeUI.WorkWithMode Implements Deklarit.Practices.CompositeUI.IFilteredView.WorkWithMode
        Set(ByVal Value As Deklarit.Practices.CompositeUI.WorkWithMode)
            m_WorkWithMode = Value
            SetSmartPartInfoInformation()
        End Set
    End Property
    ' Internal Auxiliar member for RowSelect
    Private m_RowSelected As DataRow

    ' The method to fill setup
    Private m_FillByMethod As String = ""
    Public WriteOnly Property FillMethod() As String Implements Deklarit.Practices.CompositeUI.IFilteredView.FillMethod
        Set(ByVal Value As String)
            m_FillByMethod = Value
        End Set
    End Property

    ' The data row receving the fill values
    Private m_FillByRow As DataRow
    ''' <summary>
    ''' LoadDefault reads this row to fix filter values; columns that are missing or DBNull leave
    ''' their filter field visible. Setting it also refreshes the smart part title.
    ''' </summary>
    Public WriteOnly Property FillByRow() As DataRow Implements Deklarit.Practices.CompositeUI.IFilteredView.FillByRow
        Set(ByVal Value As DataRow)
            m_FillByRow = Value

            SetSmartPartInfoInformation()

        End Set
    End Property

    ''' <summary>
    ''' Holds the row stored by the last successful SelectHandler call. It stays Nothing until then,
    ''' so callers should check it after the dialog closes.
    ''' </summary>
    Public ReadOnly Property SelectedRow() As DataRow Implements Deklarit.Practices.CompositeUI.IFilteredView.SelectedRow
        Get
            Return m_RowSelected
        End Get
    End Property
#End Region

#Region " SmartPart Interaction "

    ''' <summary>
    ''' Select mode gets the Select prefix and every other mode gets Workwith. The description
    ''' mirrors the title because ShowMessage uses it as the message box caption.
    ''' </summary>
    Private Sub SetSmartPartInfoInformation()
        If m_WorkWithMode = Deklarit.Practices.CompositeUI.WorkWithMode.Select Then
            smartPartInfo1.Title = String.Format("{0} eaAsset ", Resources.Select)
        Else
            smartPartInfo1.Title = String.Format("{0} eaAsset ", Resources.Workwith)
        End If
        smartPartInfo1.Description = smartPartInfo1.Title
    End Sub
#End Region

#Region " Load "

    ''' <summary>
    ''' Handlers are chosen from the mode at load time, so changing WorkWithMode after load does not
    ''' rewire the double-click behaviour.
    ''' </summary>
    Private Sub sAssetViewUserControl_Load(ByVal sender As Object, ByVal e As System.EventArgs)

        If m_WorkWithMode = Deklarit.Practices.CompositeUI.WorkWithMode.Select Then
            ' DoubleClick is declared on Control, hence the cast. A double-click anywhere on the
            ' grid goes through Select_Click to SelectHandler, which still checks for an active
            ' work item and a current row.
            AddHandler CType(userControlDataGridsAssetView.DataGrid, Control).DoubleClick, AddressOf Select_Click
        Else
            AddHandler userControlDataGridsAssetView.DataGrid.DoubleClickRow, AddressOf DataGrid_DoubleClickRow
        End If

        ' The grid is view-only: no delete, edit or add-new. Row filtering, Outlook-style group-by
        ' and single-column header sorting stay available to the user.
        CType(userControlDataGridsAssetView.DataGrid, UltraGrid).DisplayLayout.Override.AllowDelete = Infragistics.Win.DefaultableBoolean.False
        CType(userControlDataGridsAssetView.DataGrid, UltraGrid).DisplayLayout.Override.AllowUpdate = Infragistics.Win.DefaultableBoolean.False
        CType(userControlDataGridsAssetView.DataGrid, UltraGrid).DisplayLayout.Override.AllowAddNew = Infragistics.Win.UltraWinGrid.AllowAddNew.No
        CType(userControlDataGridsAssetView.DataGrid, UltraGrid).DisplayLayout.Override.AllowRowFiltering = Infragistics.Win.DefaultableBoolean.True
        CType(userControlDataGridsAssetView.DataGrid, UltraGrid).DisplayLayout.ViewStyleBand = Infragistics.Win.UltraWinGrid.ViewStyleBand.OutlookGroupBy
        CType(userControlDataGridsAssetView.DataGrid, UltraGrid).DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortSingle

        ' LoadDefault must run before the parameterSeted check because it is what sets that flag.
        LoadDefault()

        ' The grid fills automatically only when at least one filter value came from FillByRow,
        ' and it fills page by page. Otherwise filling waits for the FillAll or Refresh command.
        If parameterSeted Then
            userControlDataGridsAssetView.DataGrid.FillByPage = True
            FillData()
        End If
    End Sub

    ''' <summary>
    ''' Clears the seven text filters and then applies any fixed values from FillByRow. The disposed
    ''' check box is not reset here.
    ''' </summary>
    Private Sub LoadDefault()

        Me.textstrLocationName.Text = ""
        Me.textstrSiteName.Text = ""
        Me.textstrConditionDescription.Text = ""
        Me.textstrSerialNo.Text = ""
        Me.textstrDepartmentName.Text = ""
        Me.textstrCategoryDescription.Text = ""
        Me.textstrAssetNo.Text = ""

        ' For each known column that the row's table contains and that is not DBNull, the value is
        ' written into its field using the column's data type. The field and its label are then
        ' hidden so the user cannot change it, and the value is appended to the title text.
        If Not (m_FillByRow Is Nothing) Then
            Dim parameters As String
            parameters = ""

            If m_FillByRow.Table.Columns.Contains("strLocationName") AndAlso m_FillByRow("strLocationName") IsNot DBNull.Value Then
                FormHelperClass.SetValue(Me.textstrLocationName, m_FillByRow("strLocationName").ToString, m_FillByRow.Table.Columns("strLocationName").DataType)
                parameterSeted = True
                Me.textstrLocationName.Visible = False
                Me.label1strLocationName.Visible = False
                ' Each applied value adds a comma before it and a space after it. For example,
                ' location North and site Main build ",North ,Main ".
                parameters = parameters + "," + m_FillByRow("strLocationName").ToString + " "
            End If

            If m_FillByRow.Table.Columns.Contains("strSiteName") AndAlso m_FillByRow("strSiteName") IsNot DBNull.Value Then
                FormHelperClass.SetValue(Me.textstrSiteName, m_FillByRow("strSiteName").ToString, m_FillByRow.Table.Columns("strSiteName").DataType)
                parameterSeted = True
                Me.textstrSiteName.Visible = False
                Me.label1strSiteName.Visible = False
                parameters = parameters + "," + m_FillByRow("strSiteName").ToString + " "
            End If

            If m_FillByRow.Table.Columns.Contains("strConditionDescription") AndAlso m_FillByRow("strConditionDescription") IsNot DBNull.Value Then
                FormHelperClass.SetValue(Me.textstrConditionDescription, m_FillByRow("strConditionDescription").ToString, m_FillByRow.Table.Columns("strConditionDescription").DataType)
                parameterSeted = True
                Me.textstrConditionDescription.Visible = False
                Me.label1strConditionDescription.Visible = False
                parameters = parameters + "," + m_FillByRow("strConditionDescription").ToString + " "
            End If

            If m_FillByRow.Table.Columns.Contains("strSerialNo") AndAlso m_FillByRow("strSerialNo") IsNot DBNull.Value Then
                FormHelperClass.SetValue(Me.textstrSerialNo, m_FillByRow("strSerialNo").ToString, m_FillByRow.Table.Columns("strSerialNo").DataType)
                parameterSeted = True
                Me.textstrSerialNo.Visible = False
                Me.label1strSerialNo.Visible = False
                parameters = parameters + "," + m_FillByRow("strSerialNo").ToString + " "
            End If

            If m_FillByRow.Table.Columns.Contains("strDepartmentName") AndAlso m_FillByRow("strDepartmentName") IsNot DBNull.Value Then
                FormHelperClass.SetValue(Me.textstrDepartmentName, m_FillByRow("strDepartmentName").ToString, m_FillByRow.Table.Columns("strDepartmentName").DataType)
                parameterSeted = True
                Me.textstrDepartmentName.Visible = False
                Me.label1strDepartmentName.Visible = False
                parameters = parameters + "," + m_FillByRow("strDepartmentName").ToString + " "
            End If

            If m_FillByRow.Table.Columns.Contains("strCategoryDescription") AndAlso m_FillByRow("strCategoryDescription") IsNot DBNull.Value Then
                FormHelperClass.SetValue(Me.textstrCategoryDescription, m_FillByRow("strCategoryDescription").ToString, m_FillByRow.Table.Columns("strCategoryDescription").DataType)
                parameterSeted = True
                Me.textstrCategoryDescription.Visible = False
                Me.label1strCategoryDescription.Visible = False
                parameters = parameters + "," + m_FillByRow("strCategoryDescription").ToString + " "
            End If

            If m_FillByRow.Table.Columns.Contains("strAssetNo") AndAlso m_FillByRow("strAssetNo") IsNot DBNull.Value Then
                FormHelperClass.SetValue(Me.textstrAssetNo, m_FillByRow("strAssetNo").ToString, m_FillByRow.Table.Columns("strAssetNo").DataType)
                parameterSeted = True
                Me.textstrAssetNo.Visible = False
                Me.label1strAssetNo.Visible = False
                parameters = parameters + "," + m_FillByRow("strAssetNo").ToString + " "
            End If

            If m_FillByRow.Table.Columns.Contains("boolIsDisposed") AndAlso m_FillByRow("boolIsDisposed") IsNot DBNull.Value Then
                FormHelperClass.SetValue(Me.checkboolIsDisposed, m_FillByRow("boolIsDisposed").ToString, m_FillByRow.Table.Columns("boolIsDisposed").DataType)
                parameterSeted = True
                Me.checkboolIsDisposed.Visible = False
                Me.label1boolIsDisposed.Visible = False
                parameters = parameters + "," + m_FillByRow("boolIsDisposed").ToString + " "
            End If

            ' Substring(1) drops the leading comma. With the example above, the title ends in
            ' "North ,Main ".
            If parameterSeted Then
                If m_WorkWithMode = Deklarit.Practices.CompositeUI.WorkWithMode.Select Then
                    Me.Text = String.Concat(Resources.Select, "sAssetView ", Resources.For, " ", parameters.Substring(1))
                Else
                    Me.Text = String.Concat(Resources.Workwith, "sAssetView ", Resources.For, " ", parameters.Substring(1))
                End If
            End If
        End If
    End Sub

#End Region

#Region " Methods "
    ''' <summary>
    ''' Set only by LoadDefault; the Load handler reads it to decide whether to fill at once.
    ''' </summary>
    Private parameterSeted As Boolean
    Private Sub Select_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        SelectHandler(sender, e)
    End Sub
#End Region

#Region " Functions / Procedures "
    ''' <summary>
    ''' All filter fields are passed on, including hidden ones, so fixed FillByRow values still
    ''' constrain the fill. After Fill, the DataSet behind the grid's DataView is given to the work
    ''' item. The work item is cast to the selection-list type in Select mode and to the work-with
    ''' type otherwise, and a mismatch throws InvalidCastException.
    ''' </summary>
    Public Overridable Sub FillData()

        Try

            userControlDataGridsAssetView.ParameterstrLocationName = Me.textstrLocationName.Text
            userControlDataGridsAssetView.ParameterstrSiteName = Me.textstrSiteName.Text
            userControlDataGridsAssetView.ParameterstrConditionDescription = Me.textstrConditionDescription.Text
            userControlDataGridsAssetView.ParameterstrSerialNo = Me.textstrSerialNo.Text
            userControlDataGridsAssetView.ParameterstrDepartmentName = Me.textstrDepartmentName.Text
            userControlDataGridsAssetView.ParameterstrCategoryDescription = Me.textstrCategoryDescription.Text
            userControlDataGridsAssetView.ParameterstrAssetNo = Me.textstrAssetNo.Text
            userControlDataGridsAssetView.ParameterboolIsDisposed = Me.checkboolIsDisposed.Checked

            userControlDataGridsAssetView.Fill()

            If m_WorkWithMode = Deklarit.Practices.CompositeUI.WorkWithMode.Select Then
                CType(m_Controller.WorkItem, WorkItems.eaAssetSelectionListWorkItem).DataSet = userControlDataGridsAssetView.DataView.Table.DataSet
            Else
                CType(m_Controller.WorkItem, WorkItems.sAssetViewWorkWithWorkItem).DataSet = userControlDataGridsAssetView.DataView.Table.DataSet
            End If

        Catch ex As Deklarit.Exception
            ' Only Deklarit exceptions become an information box captioned with the smart part
            ' description; any other exception reaches the caller.
            ShowMessage(ex.Message)
        End Try

    End Sub

    Private Sub ShowMessage(ByVal msg As String)
        MessageBox.Show(msg, Me.smartPartInfo1.Description, MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    ''' <summary>
    ''' Selects the whole content when a numeric editor gains focus, so typing replaces the old
    ''' value instead of inserting into it.
    ''' </summary>
    Private Sub numericEditor_Enter(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim numericEditor As UltraNumericEditor = CType(sender, UltraNumericEditor)
        numericEditor.SelectAll()
    End Sub

    ''' <summary>
    ''' Builds a row from the parameter schema holding the current filter values. The row is created
    ''' with NewRow and never added to its table, so it stays detached.
    ''' </summary>
    Private Function GetParameterRow() As System.Data.DataRow
        Dim dt As DataTable
        Dim dr As DataRow

        dt = GetParameterDataTable()
        dr = dt.NewRow()

        dr.Item("strLocationName") = Me.textstrLocationName.Text
        dr.Item("strSiteName") = Me.textstrSiteName.Text
        dr.Item("strConditionDescription") = Me.textstrConditionDescription.Text
        dr.Item("strSerialNo") = Me.textstrSerialNo.Text
        dr.Item("strDepartmentName") = Me.textstrDepartmentName.Text
        dr.Item("strCategoryDescription") = Me.textstrCategoryDescription.Text
        dr.Item("strAssetNo") = Me.textstrAssetNo.Text
        dr.Item("boolIsDisposed") = Me.checkboolIsDisposed.Checked

        Return dr

    End Function

    ''' <summary>
    ''' The column names are the same ones LoadDefault looks for, so a row built on this schema
    ''' carries every filter it recognizes. Because it is Shared, callers can get the schema without
    ''' an instance.
    ''' </summary>
    Shared Function GetParameterDataTable() As DataTable
        Dim dt As DataTable
        Dim dc As DataColumn

        dt = New DataTable("Parameters")

        dc = New DataColumn("strLocationName", GetType(String))
        dt.Columns.Add(dc)
        dc = New DataColumn("strSiteName", GetType(String))
        dt.Columns.Add(dc)
        dc = New DataColumn("strConditionDescription", GetType(String))
        dt.Columns.Add(dc)
        dc = New DataColumn("strSerialNo", GetType(String))
        dt.Columns.Add(dc)
        dc = New DataColumn("strDepartmentName", GetType(String))
        dt.Columns.Add(dc)
        dc = New DataColumn("strCategoryDescription", GetType(String))
        dt.Columns.Add(dc)
        dc = New DataColumn("strAssetNo", GetType(String))
        dt.Columns.Add(dc)
        dc = New DataColumn("boolIsDisposed", GetType(Boolean))
        dt.Columns.Add(dc)

        Return dt

    End Function

    Private Sub DataGrid_DoubleClickRow(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.DoubleClickRowEventArgs)

    End Sub

    Private Sub DefaultAction()

        'Define the default action for the Work With 
    End Sub


    ''' <summary>
    ''' Activates the first row when the grid has any rows, which also raises AfterRowActivate.
    ''' </summary>
    Private Sub DataGrid_SetFocus()
        If userControlDataGridsAssetView.DataGrid.Rows.Count > 0 AndAlso userControlDataGridsAssetView.DataGrid.Rows(0) IsNot Nothing Then
            userControlDataGridsAssetView.DataGrid.Rows(0).Activate()
        End If
    End Sub

    ' This method is responsible for the refresh of tke grid,
    ' responds to the raising event when the criteria equipment is changed in the criteria view.
    Public Sub RefreshGrid(ByVal sender As Object, ByVal args As Deklarit.Practices.CompositeUI.ComponentEventArgs)
        ' Re-fills with whatever criteria are in the filter fields at that moment.
        FillData()
    End Sub

#End Region

#Region " Events "

#Region " Local Commands definitions "

    ''' <summary>
    ''' Turns paging off so the full result is loaded. The Finally block restores the previous
    ''' paging setting even when FillData throws an exception it does not handle itself.
    ''' </summary>
    <Deklarit.Practices.CompositeUI.LocalCommandHandler("FillAll")> _
    Public Sub FillAll(ByVal sender As Object, ByVal e As System.EventArgs)
        ' We only fill when the smartPart is the active one
        If m_Controller.WorkItem.Status = Microsoft.Practices.CompositeUI.WorkItemStatus.Active Then
            Dim oldFillByPage As Boolean
            oldFillByPage = userControlDataGridsAssetView.DataGrid.FillByPage
            userControlDataGridsAssetView.DataGrid.FillByPage = False
            Try
                FillData()
            Finally
                userControlDataGridsAssetView.DataGrid.FillByPage = oldFillByPage
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Re-fills using the current paging setting, and only while this work item is active.
    ''' </summary>
    <Deklarit.Practices.CompositeUI.LocalCommandHandler("Refresh")> _
    Public Sub RefreshHandler(ByVal sender As Object, ByVal e As System.EventArgs)
        ' We only fill when the smartPart is the active one
        If m_Controller.WorkItem.Status = Microsoft.Practices.CompositeUI.WorkItemStatus.Active Then
            FillData()
        End If
    End Sub

    ''' <summary>
    ''' Does nothing when the work item is inactive or the dialog is cancelled. Otherwise it exports
    ''' the grid as displayed, with its current layout, to the chosen file.
    ''' </summary>
    <Deklarit.Practices.CompositeUI.LocalCommandHandler("ExportExcel")> _
    Public Sub ExportExcelHandler(ByVal sender As Object, ByVal e As System.EventArgs)
        ' We only fill when the smartPart is the active one
        If m_Controller.WorkItem.Status = Microsoft.Practices.CompositeUI.WorkItemStatus.Active Then
            Using dlgExcel As SaveFileDialog = New SaveFileDialog
            dlgExcel.DefaultExt = "xls"
            dlgExcel.Filter = "Excel file (*.xls)|*.xls"
            If (dlgExcel.ShowDialog() = DialogResult.OK) Then
                Using excelExporter As New Infragistics.Win.UltraWinGrid.ExcelExport.UltraGridExcelExporter()
                excelExporter.Export(userControlDataGridsAssetView.DataGrid, dlgExcel.FileName)
                End Using
                ' Opens the exported file through the shell, so whatever program is associated
                ' with .xls handles it.
                System.Diagnostics.Process.Start(dlgExcel.FileName)
            End If
            End Using
        End If
    End Sub

    ''' <summary>
    ''' The grid print document is attached to the preview only on the first call, when no document
    ''' is set yet. That happens even when the work item is inactive; only showing the preview
    ''' depends on the active status.
    ''' </summary>
    <Deklarit.Practices.CompositeUI.LocalCommandHandler("Print")> _
    Public Sub PrintHandler(ByVal sender As Object, ByVal e As System.EventArgs)
        If IsNothing(ultraPrintPreviewDialog1.Document) Then
            Me.ultraPrintPreviewDialog1.Document = ultraGridPrintDocument1
            Me.ultraPrintPreviewDialog1.Name = "ultraPrintPreviewDialog1"
            Me.ultraPrintPreviewDialog1.Document.DocumentName = ""
            Me.ultraPrintPreviewDialog1.Text = ""
        End If

        ' We only fill when the smartPart is the active one
        If m_Controller.WorkItem.Status = Microsoft.Practices.CompositeUI.WorkItemStatus.Active Then
            Me.ultraPrintPreviewDialog1.ShowDialog(Me)
        End If
    End Sub

    ''' <summary>
    ''' Setting DialogResult on the parent form closes it when it was shown modally, and the caller
    ''' can then read SelectedRow. It assumes the control sits on a form.
    ''' </summary>
    <Deklarit.Practices.CompositeUI.LocalCommandHandler("Select")> _
    Public Sub SelectHandler(ByVal sender As Object, ByVal e As System.EventArgs)

        If InValidState() Then
            m_RowSelected = Me.CurrentDataRow
            ParentForm.DialogResult = DialogResult.OK
        End If
    End Sub

    Private Sub DataGrid_AfterRowActivate(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim drv As DataRow
        drv = CurrentDataRow
        If Not drv Is Nothing Then
        End If

    End Sub

    ''' <summary>
    ''' Both checks are needed: the work item must be the active one, and the grid must have a
    ''' current row to select.
    ''' </summary>
    Private Function InValidState() As Boolean
        Return (m_Controller.WorkItem.Status = Microsoft.Practices.CompositeUI.WorkItemStatus.Active) AndAlso (CurrentDataRow) IsNot Nothing
    End Function

#End Region

#End Region

#Region " Properties "

    ' Helper method to get the actual datarow
    Private ReadOnly Property CurrentDataRow() As DataRow
        Get
            ' A CurrentRowIndex of -1 means the grid has no current row, so Nothing is returned;
            ' SelectHandler and InValidState rely on this.
            If userControlDataGridsAssetView.DataGrid.CurrentRowIndex = -1 Then Return Nothing

            ' The index is treated as a position in the DataView rather than the table, so under
            ' the view's sort and filter it maps to the displayed DataRow.
            Return userControlDataGridsAssetView.DataView.Item(userControlDataGridsAssetView.DataGrid.CurrentRowIndex).Row
        End Get
    End Property
#End Region

End Class

End Namespace
