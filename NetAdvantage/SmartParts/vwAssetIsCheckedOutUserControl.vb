' A filterable list of asset rows shown in a grid, used either to pick one row (Select mode) or to
' browse and refill the list (any other mode). The host sets WorkWithMode and FillByRow before the
' control loads. On Load the grid is made read-only, and LoadDefault copies any fixed values from
' FillByRow into hidden filter controls; if at least one value was applied, FillData runs at once.
' FillData passes all nine filter values to the grid control, fills it, and gives the resulting
' DataSet to the controller's work item. The command handlers check that the work item is active;
' SelectHandler stores the current row and closes the parent dialog with OK.
Imports ZenlaRix
Imports DeKlarit.DataHelper
Imports DeKlarit.Exception
Imports DeKlarit.Windows.Helper
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win
Imports Deklarit.Practices.CompositeUI.NetAdvantage
Imports Deklarit.Practices.CompositeUI.NetAdvantage.Services
Imports Deklarit.Practices.CompositeUI.Services
Imports Deklarit.Practices.CompositeUI.BuilderStrategies
Imports Microsoft.Practices.CompositeUI.SmartParts
Imports Microsoft.Practices.ObjectBuilder
Imports System.Windows.Forms
Imports System.Data.SqlClient
Imports Deklarit.Practices.CompositeUI
Imports DeklaritLibrary
Imports Deklarit.Resources
Imports NetAdvantage.Controllers
Imports NetAdvantage.WorkItems


Namespace SmartParts
<SmartPart()> _
Partial Public Class vwAssetIsCheckedOutUserControl
    Implements ISmartPartInfoProvider
    Implements IFilteredView

#Region "Fields"
    ''' <summary>
    ''' Title and description the host shows for this smart part; SetSmartPartInfoInformation
    ''' rewrites them, and ShowMessage uses the description as its caption.
    ''' </summary>
    Private smartPartInfo1 As SmartPartInfo
    Private m_WorkWithMode As WorkWithMode
    ''' <summary>
    ''' Set only by SelectHandler and read through SelectedRow; it stays Nothing until a row has
    ''' been selected.
    ''' </summary>
    Private m_RowSelected As DataRow
		Private m_FillByMethod As String = ""
		''' <summary>
		''' Row of fixed filter values; each column in it that exists and is not DBNull pins and
		''' hides the matching filter control in LoadDefault.
		''' </summary>
		Private m_FillByRow As DataRow
    Private infoProvider As SmartPartInfoProvider
    ''' <summary>
    ''' Injected through the Controller setter; its WorkItem is used to register the selected-rows
    ''' service, to check status in every command handler, and to receive the filled DataSet.
    ''' </summary>
    Private m_Controller As eaAssetController
    ''' <summary>
    ''' Becomes True in LoadDefault when FillByRow supplies at least one value, and the Load handler
    ''' then fills the grid at once; nothing in this class sets it back to False.
    ''' </summary>
    Dim parameterSeted As Boolean
#End Region

#Region "Constructor"
    ''' <summary>
    ''' The info provider is built here so GetSmartPartInfo works before Load; Localize runs after
    ''' InitializeComponent because the labels must already exist.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        smartPartInfo1 = New SmartPartInfo(Deklarit.Resources.Resources.Providerfor & " " & StringResources.vwAssetIsCheckedOutDescription, Deklarit.Resources.Resources.WorkWithTitle & " " & StringResources.vwAssetIsCheckedOutDescription)
        infoProvider = New SmartPartInfoProvider
        infoProvider.Items.Add(smartPartInfo1)
        AddHandler Me.userControlDataGridvwAssetIsCheckedOut.DataGrid.AfterRowActivate, AddressOf DataGrid_AfterRowActivate
        Localize()
    End Sub


    ''' <summary>
    ''' Sets the captions of the nine filter labels from string resources; the filter controls keep
    ''' their designer values.
    ''' </summary>
    Private Sub Localize()
        Me.label1boolIsCheckedOut.Text = StringResources.vwAssetIsCheckedOutboolIsCheckedOutParameter
        Me.label1strAssetNo.Text = StringResources.vwAssetIsCheckedOutstrAssetNoParameter
        Me.label1strLocationName.Text = StringResources.vwAssetIsCheckedOutstrLocationNameParameter
        Me.label1strSiteName.Text = StringResources.vwAssetIsCheckedOutstrSiteNameParameter
        Me.label1strConditionDescription.Text = StringResources.vwAssetIsCheckedOutstrConditionDescriptionParameter
        Me.label1strSerialNo.Text = StringResources.vwAssetIsCheckedOutstrSerialNoParameter
        Me.label1strDepartmentName.Text = StringResources.vwAssetIsCheckedOutstrDepartmentNameParameter
        Me.label1strCategoryDescription.Text = StringResources.vwAssetIsCheckedOutstrCategoryDescriptionParameter
        Me.label1boolIsDisposed.Text = StringResources.vwAssetIsCheckedOutboolIsDisposedParameter
    End Sub
#End Region

#Region "SmartPartInfoProvider"
    ''' <summary>
    ''' Forwards to the provider built in the constructor, so the host sees smartPartInfo1 with any
    ''' later title changes.
    ''' </summary>
    Public Function GetSmartPartInfo(ByVal smartPartInfoType As Type) As ISmartPartInfo Implements ISmartPartInfoProvider.GetSmartPartInfo
        Return infoProvider.GetSmartPartInfo(smartPartInfoType)
    End Function
#End Region

#Region "Command Handlers"
    ''' <summary>
    ''' ObjectBuilder creates a new controller for the CreateNew attribute and injects it through
    ''' this setter before OnBuiltUp methods run.
    ''' </summary>
    <CreateNew()> _
    Public Property Controller() As eaAssetController
        Get
            Return m_Controller
        End Get
        Set(ByVal Value As eaAssetController)
            m_Controller = Value
        End Set
    End Property

    ''' <summary>
    ''' Runs after injection, so m_Controller is set; it registers a service in the work item that
    ''' exposes the grid's selected rows under ISelectedRowsProviderService.
    ''' </summary>
    <OnBuiltUp()> _
    Public Sub AddSelectedRowProviderService()
        Dim service As New UltraGridSelectedRowsProviderService(Of ZenlaRix.vwAssetIsCheckedOutDataSet)(userControlDataGridvwAssetIsCheckedOut.DataGrid)

        m_Controller.WorkItem.Services.Add(GetType(ISelectedRowsProviderService), service)
    End Sub
#End Region

#Region "IFilteredView Methods"

    ''' <summary>
    ''' Must be set before Load, because the Load handler reads it to choose the double-click
    ''' behaviour; setting it also retitles the smart part.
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
    ''' Read only by LoadDefault, which runs from the Load handler, so a row set after loading
    ''' changes nothing but the title.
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
    ''' The title is "{0} eaAsset " with {0} replaced by the localized Select or Workwith text,
    ''' picked by the mode; the description is copied so both always match.
    ''' </summary>
    Private Sub SetSmartPartInfoInformation()
        If m_WorkWithMode = Deklarit.Practices.CompositeUI.WorkWithMode.Select Then
            smartPartInfo1.Title = String.Format("{0} eaAsset ", Deklarit.Resources.Resources.Select)
        Else
            smartPartInfo1.Title = String.Format("{0} eaAsset ", Deklarit.Resources.Resources.Workwith)
        End If
        smartPartInfo1.Description = smartPartInfo1.Title
    End Sub

#End Region

    ''' <summary>
    ''' Order matters: handlers and grid settings first, then LoadDefault, which sets
    ''' parameterSeted, and only then the optional fill.
    ''' </summary>
    Private Sub vwAssetIsCheckedOutUserControl_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If m_WorkWithMode = Deklarit.Practices.CompositeUI.WorkWithMode.Select Then
            ' In Select mode a double-click anywhere on the grid selects the current row; in other
            ' modes DoubleClickRow is wired to a handler with an empty body.
            AddHandler userControlDataGridvwAssetIsCheckedOut.DataGrid.DoubleClick, AddressOf Me.Select_Click
        Else
            AddHandler userControlDataGridvwAssetIsCheckedOut.DataGrid.DoubleClickRow, AddressOf Me.DataGrid_DoubleClickRow
        End If

        ' Rows can't be deleted, edited or added here; users can filter rows, group by columns,
        ' and sort by one column at a time.
        userControlDataGridvwAssetIsCheckedOut.DataGrid.DisplayLayout.Override.AllowDelete = DefaultableBoolean.False
        Me.userControlDataGridvwAssetIsCheckedOut.DataGrid.DisplayLayout.Override.AllowUpdate = DefaultableBoolean.False
        Me.userControlDataGridvwAssetIsCheckedOut.DataGrid.DisplayLayout.Override.AllowAddNew = AllowAddNew.No
        Me.userControlDataGridvwAssetIsCheckedOut.DataGrid.DisplayLayout.Override.AllowRowFiltering = DefaultableBoolean.True
        Me.userControlDataGridvwAssetIsCheckedOut.DataGrid.DisplayLayout.ViewStyleBand = ViewStyleBand.OutlookGroupBy
        Me.userControlDataGridvwAssetIsCheckedOut.DataGrid.DisplayLayout.Override.HeaderClickAction = HeaderClickAction.SortSingle

        LoadDefault()

        ' Without fixed parameters the grid starts empty until the user runs Refresh or FillAll;
        ' with them the fill uses paging.
        If parameterSeted Then
            Me.userControlDataGridvwAssetIsCheckedOut.DataGrid.FillByPage = True
            FillData()
        End If
    End Sub
#Region "Utils"
    ' Load Default control values
    Private Sub LoadDefault()
        ' Text boxes are cleared first, while the two check boxes keep their designer state unless
        ' FillByRow sets them.
        Me.textstrAssetNo.Text = ""
        Me.textstrLocationName.Text = ""
        Me.textstrSiteName.Text = ""
        Me.textstrConditionDescription.Text = ""
        Me.textstrSerialNo.Text = ""
        Me.textstrDepartmentName.Text = ""
        Me.textstrCategoryDescription.Text = ""
        If m_FillByRow IsNot Nothing Then
            Dim defaultControl As String = ""
            ' For each usable column the value goes into its control converted by the column's
            ' data type, the control and its label are hidden so the user can't change the fixed
            ' filter, and ", value " is appended to defaultControl for the caption.
            If m_FillByRow.Table.Columns.Contains("boolIsCheckedOut") AndAlso m_FillByRow("boolIsCheckedOut") IsNot DBNull.Value Then
                FormHelperClass.SetValue(Me.checkboolIsCheckedOut, m_FillByRow("boolIsCheckedOut").ToString, m_FillByRow.Table.Columns("boolIsCheckedOut").DataType)
                parameterSeted = True
                Me.checkboolIsCheckedOut.Visible = False
								Me.label1boolIsCheckedOut.Visible = False
                defaultControl = defaultControl & "," & m_FillByRow("boolIsCheckedOut").ToString & " "
            End If
            If m_FillByRow.Table.Columns.Contains("strAssetNo") AndAlso m_FillByRow("strAssetNo") IsNot DBNull.Value Then
                FormHelperClass.SetValue(Me.textstrAssetNo, m_FillByRow("strAssetNo").ToString, m_FillByRow.Table.Columns("strAssetNo").DataType)
                parameterSeted = True
                Me.textstrAssetNo.Visible = False
								Me.label1strAssetNo.Visible = False
                defaultControl = defaultControl & "," & m_FillByRow("strAssetNo").ToString & " "
            End If
            If m_FillByRow.Table.Columns.Contains("strLocationName") AndAlso m_FillByRow("strLocationName") IsNot DBNull.Value Then
                FormHelperClass.SetValue(Me.textstrLocationName, m_FillByRow("strLocationName").ToString, m_FillByRow.Table.Columns("strLocationName").DataType)
                parameterSeted = True
                Me.textstrLocationName.Visible = False
								Me.label1strLocationName.Visible = False
                defaultControl = defaultControl & "," & m_FillByRow("strLocationName").ToString & " "
            End If
            If m_FillByRow.Table.Columns.Contains("strSiteName") AndAlso m_FillByRow("strSiteName") IsNot DBNull.Value Then
                FormHelperClass.SetValue(Me.textstrSiteName, m_FillByRow("strSiteName").ToString, m_FillByRow.Table.Columns("strSiteName").DataType)
                parameterSeted = True
                Me.textstrSiteName.Visible = False
								Me.label1strSiteName.Visible = False
                defaultControl = defaultControl & "," & m_FillByRow("strSiteName").ToString & " "
            End If
            If m_FillByRow.Table.Columns.Contains("strConditionDescription") AndAlso m_FillByRow("strConditionDescription") IsNot DBNull.Value Then
                FormHelperClass.SetValue(Me.textstrConditionDescription, m_FillByRow("strConditionDescription").ToString, m_FillByRow.Table.Columns("strConditionDescription").DataType)
                parameterSeted = True
                Me.textstrConditionDescription.Visible = False
								Me.label1strConditionDescription.Visible = False
                defaultControl = defaultControl & "," & m_FillByRow("strConditionDescription").ToString & " "
            End If
            If m_FillByRow.Table.Columns.Contains("strSerialNo") AndAlso m_FillByRow("strSerialNo") IsNot DBNull.Value Then
                FormHelperClass.SetValue(Me.textstrSerialNo, m_FillByRow("strSerialNo").ToString, m_FillByRow.Table.Columns("strSerialNo").DataType)
                parameterSeted = True
                Me.textstrSerialNo.Visible = False
								Me.label1strSerialNo.Visible = False
                defaultControl = defaultControl & "," & m_FillByRow("strSerialNo").ToString & " "
            End If
            If m_FillByRow.Table.Columns.Contains("strDepartmentName") AndAlso m_FillByRow("strDepartmentName") IsNot DBNull.Value Then
                FormHelperClass.SetValue(Me.textstrDepartmentName, m_FillByRow("strDepartmentName").ToString, m_FillByRow.Table.Columns("strDepartmentName").DataType)
                parameterSeted = True
                Me.textstrDepartmentName.Visible = False
								Me.label1strDepartmentName.Visible = False
                defaultControl = defaultControl & "," & m_FillByRow("strDepartmentName").ToString & " "
            End If
            If m_FillByRow.Table.Columns.Contains("strCategoryDescription") AndAlso m_FillByRow("strCategoryDescription") IsNot DBNull.Value Then
                FormHelperClass.SetValue(Me.textstrCategoryDescription, m_FillByRow("strCategoryDescription").ToString, m_FillByRow.Table.Columns("strCategoryDescription").DataType)
                parameterSeted = True
                Me.textstrCategoryDescription.Visible = False
								Me.label1strCategoryDescription.Visible = False
                defaultControl = defaultControl & "," & m_FillByRow("strCategoryDescription").ToString & " "
            End If
            If m_FillByRow.Table.Columns.Contains("boolIsDisposed") AndAlso m_FillByRow("boolIsDisposed") IsNot DBNull.Value Then
                FormHelperClass.SetValue(Me.checkboolIsDisposed, m_FillByRow("boolIsDisposed").ToString, m_FillByRow.Table.Columns("boolIsDisposed").DataType)
                parameterSeted = True
                Me.checkboolIsDisposed.Visible = False
								Me.label1boolIsDisposed.Visible = False
                defaultControl = defaultControl & "," & m_FillByRow("boolIsDisposed").ToString & " "
            End If
            ' Example: a FillByRow with only strSiteName "North" and strSerialNo "S1" builds
            ' defaultControl ",North ,S1 ", and Substring(1) strips the leading comma to give
            ' "North ,S1 " in the caption.
            If parameterSeted Then
                If m_WorkWithMode = Deklarit.Practices.CompositeUI.WorkWithMode.Select Then
                    Me.Text = Deklarit.Resources.Resources.Select + "vwAssetIsCheckedOut " & Deklarit.Resources.Resources.For & " " & defaultControl.Substring(1)

                Else
                    Me.Text = Deklarit.Resources.Resources.Workwith + "vwAssetIsCheckedOut " & Deklarit.Resources.Resources.For & " " & defaultControl.Substring(1)

                End If
            End If
        End If
    End Sub

    Private Sub Select_Click(ByVal sender As Object, ByVal e As EventArgs)
        SelectHandler(sender, e)
    End Sub

    ''' <summary>
    ''' Every filter value, hidden or not, is passed to the grid control, so pinned values from
    ''' FillByRow and user input are sent together; empty text boxes pass "" rather than Nothing.
    ''' </summary>
    Public Overridable Sub FillData()
        Try
            userControlDataGridvwAssetIsCheckedOut.ParameterboolIsCheckedOut = checkboolIsCheckedOut.Checked
            userControlDataGridvwAssetIsCheckedOut.ParameterstrAssetNo = textstrAssetNo.Text
            userControlDataGridvwAssetIsCheckedOut.ParameterstrLocationName = textstrLocationName.Text
            userControlDataGridvwAssetIsCheckedOut.ParameterstrSiteName = textstrSiteName.Text
            userControlDataGridvwAssetIsCheckedOut.ParameterstrConditionDescription = textstrConditionDescription.Text
            userControlDataGridvwAssetIsCheckedOut.ParameterstrSerialNo = textstrSerialNo.Text
            userControlDataGridvwAssetIsCheckedOut.ParameterstrDepartmentName = textstrDepartmentName.Text
            userControlDataGridvwAssetIsCheckedOut.ParameterstrCategoryDescription = textstrCategoryDescription.Text
            userControlDataGridvwAssetIsCheckedOut.ParameterboolIsDisposed = checkboolIsDisposed.Checked
            userControlDataGridvwAssetIsCheckedOut.Fill()

            ' The cast depends on the mode, so in Select mode the work item must be an
            ' eaAssetSelectionListWorkItem and otherwise a vwAssetIsCheckedOutWorkWithWorkItem, or
            ' the cast throws.
            If m_WorkWithMode = Deklarit.Practices.CompositeUI.WorkWithMode.Select Then
                CType(m_Controller.WorkItem, eaAssetSelectionListWorkItem).DataSet = userControlDataGridvwAssetIsCheckedOut.DataView.Table.DataSet
            Else
                CType(m_Controller.WorkItem, vwAssetIsCheckedOutWorkWithWorkItem).DataSet = userControlDataGridvwAssetIsCheckedOut.DataView.Table.DataSet
            End If

        Catch ex As Deklarit.Exception
            ShowMessage(ex.Message)
        End Try

    End Sub

    ' shows the message box.
    Private Sub ShowMessage(ByVal msg As String)
        ' Informational box with a single OK button, captioned with the current smart part
        ' description.
        MessageBox.Show(msg, smartPartInfo1.Description, MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    ' selects all content of the numeric editor when we enter a new numeric editor.
    Private Sub numericEditor_Enter(ByVal sender As Object, ByVal e As System.EventArgs)
        ' The cast assumes the handler is attached only to UltraNumericEditor controls; any other
        ' sender throws InvalidCastException.
        Dim numericEditor As Infragistics.Win.UltraWinEditors.UltraNumericEditor = CType(sender, Infragistics.Win.UltraWinEditors.UltraNumericEditor)
        numericEditor.SelectAll()
    End Sub

    ' Returns the row for the current parameters
    Private Function GetParameterRow() As DataRow
        ' NewRow gives a row with the parameter table's schema without adding it to the table, so
        ' the row returned stays detached.
        Dim parameterTable As DataTable = GetParameterDataTable()
        Dim Row As DataRow = parameterTable.NewRow()
        Row("boolIsCheckedOut") = checkboolIsCheckedOut.Checked
			  Row("strAssetNo") = textstrAssetNo.Text
        Row("strLocationName") = textstrLocationName.Text
        Row("strSiteName") = textstrSiteName.Text
        Row("strConditionDescription") = textstrConditionDescription.Text
        Row("strSerialNo") = textstrSerialNo.Text
        Row("strDepartmentName") = textstrDepartmentName.Text
        Row("strCategoryDescription") = textstrCategoryDescription.Text
        Row("boolIsDisposed") = checkboolIsDisposed.Checked
        Return Row
    End Function
    ''' <summary>
    ''' The column names and types match the ones LoadDefault looks for, so a row built on this
    ''' schema, such as one from GetParameterRow, can be passed back in as FillByRow.
    ''' </summary>
    Public Shared Function GetParameterDataTable() As DataTable
        Dim Table As DataTable = New DataTable("Parameters")
        Dim Column As DataColumn = New DataColumn("boolIsCheckedOut", GetType(Boolean))
        Table.Columns.Add(Column)
        Column = New DataColumn("strAssetNo", GetType(String))
        Table.Columns.Add(Column)
        Column = New DataColumn("strLocationName", GetType(String))
        Table.Columns.Add(Column)
        Column = New DataColumn("strSiteName", GetType(String))
        Table.Columns.Add(Column)
        Column = New DataColumn("strConditionDescription", GetType(String))
        Table.Columns.Add(Column)
        Column = New DataColumn("strSerialNo", GetType(String))
        Table.Columns.Add(Column)
        Column = New DataColumn("strDepartmentName", GetType(String))
        Table.Columns.Add(Column)
        Column = New DataColumn("strCategoryDescription", GetType(String))
        Table.Columns.Add(Column)
        Column = New DataColumn("boolIsDisposed", GetType(Boolean))
        Table.Columns.Add(Column)
        Return Table
    End Function

#End Region

#Region "Datagrid Events"
    Private Sub DataGrid_DoubleClickRow(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.DoubleClickRowEventArgs)
    End Sub

    Private Sub DefaultAction()
    End Sub

    ''' <summary>
    ''' Activates the first grid row when there is one, leaving the grid unchanged when it is empty.
    ''' </summary>
    Private Sub DataGrid_SetFocus()
        If userControlDataGridvwAssetIsCheckedOut.DataGrid.Rows.Count > 0 AndAlso userControlDataGridvwAssetIsCheckedOut.DataGrid.Rows(0) IsNot Nothing Then
            userControlDataGridvwAssetIsCheckedOut.DataGrid.Rows(0).Activate()
        End If
    End Sub
#End Region

#Region "Datagrid Handlers"
    ''' <summary>
    ''' Handler with an event signature that refills the grid; unlike RefreshHandler it does not
    ''' check the work item status.
    ''' </summary>
    Public Sub RefreshGrid(ByVal sender As Object, ByVal args As Deklarit.Practices.CompositeUI.ComponentEventArgs)
        FillData()
    End Sub


    <LocalCommandHandler("FillAll")> _
    Public Sub FillAll(ByVal sender As Object, ByVal e As EventArgs)
        If m_Controller.WorkItem.Status = Microsoft.Practices.CompositeUI.WorkItemStatus.Active Then
            ' Paging is turned off so FillData loads all rows; the Finally restores the previous
            ' setting even when FillData throws.
            Dim oldFillByPage As Boolean = userControlDataGridvwAssetIsCheckedOut.DataGrid.FillByPage
            userControlDataGridvwAssetIsCheckedOut.DataGrid.FillByPage = False
            Try
                FillData()
            Finally
                userControlDataGridvwAssetIsCheckedOut.DataGrid.FillByPage = oldFillByPage
            End Try
        End If
    End Sub

    <LocalCommandHandler("Refresh")> _
    Public Sub RefreshHandler(ByVal sender As Object, ByVal e As EventArgs)
        ' Refills with the current filter values and keeps whatever FillByPage setting is in
        ' place.
        If m_Controller.WorkItem.Status = Microsoft.Practices.CompositeUI.WorkItemStatus.Active Then
            FillData()
        End If
    End Sub

    <LocalCommandHandler("ExportExcel")> _
Public Sub ExportExcelHandler(ByVal sender As Object, ByVal e As EventArgs)
        ' Nothing happens when the work item is not active or the user cancels the dialog; both
        ' Using blocks dispose the dialog and the exporter even if the export throws.
        If m_Controller.WorkItem.Status = Microsoft.Practices.CompositeUI.WorkItemStatus.Active Then

            Using sfdPrintDataGridToExcel As New SaveFileDialog
            sfdPrintDataGridToExcel.DefaultExt = "xls"
            sfdPrintDataGridToExcel.Filter = "Excel file (*.xls)|*.xls"

            If sfdPrintDataGridToExcel.ShowDialog = DialogResult.OK Then
                Using UltraGridExcelExporter As New Infragistics.Win.UltraWinGrid.ExcelExport.UltraGridExcelExporter
                UltraGridExcelExporter.Export(userControlDataGridvwAssetIsCheckedOut.DataGrid, sfdPrintDataGridToExcel.FileName)
                End Using
                ' Process.Start with a file path opens the saved workbook in whatever program the
                ' shell associates with .xls.
                Diagnostics.Process.Start(sfdPrintDataGridToExcel.FileName)
            End If
            End Using

        End If
    End Sub

    <LocalCommandHandler("Print")> _
Public Sub PrintHandler(ByVal sender As Object, ByVal e As EventArgs)
        ' The print document is attached to the preview dialog on first use only, and this happens
        ' even when the work item is not active.
        If IsNothing(ultraPrintPreviewDialog1.Document) Then
            ultraPrintPreviewDialog1.Document = ultraGridPrintDocument1
            ultraPrintPreviewDialog1.Name = "ultraPrintPreviewDialog1"
            ultraPrintPreviewDialog1.Document.DocumentName = ""
            ultraPrintPreviewDialog1.Text = ""
        End If

        ' The preview is shown modally with this control as owner, and only while the work item is
        ' active.
        If m_Controller.WorkItem.Status = Microsoft.Practices.CompositeUI.WorkItemStatus.Active Then
            ultraPrintPreviewDialog1.ShowDialog(Me)
        End If
    End Sub

    <LocalCommandHandler("Select")> _
     Public Sub SelectHandler(ByVal sender As Object, ByVal e As EventArgs)
        ' Setting DialogResult on the parent form closes that form when it is shown modally.
        If InValidState() Then
            ' The row is stored before DialogResult is set, so a caller that reads SelectedRow
            ' after the dialog closes gets the selection.
            m_RowSelected = Me.CurrentDataRow
            Me.ParentForm.DialogResult = Windows.Forms.DialogResult.OK
        End If
    End Sub
#End Region

#Region "States Handlers"
    Private Sub DataGrid_AfterRowActivate(ByVal sender As Object, ByVal e As System.EventArgs)

        If CurrentDataRow IsNot Nothing Then

        End If
    End Sub

    ''' <summary>
    ''' Returns True only when the work item is active and the grid has a current row; SelectHandler
    ''' uses it as its guard.
    ''' </summary>
    Private Function InValidState() As Boolean
        Return m_Controller.WorkItem.Status = Microsoft.Practices.CompositeUI.WorkItemStatus.Active AndAlso _
             CurrentDataRow IsNot Nothing
    End Function

    Private ReadOnly Property CurrentDataRow() As DataRow
        Get
            ' A CurrentRowIndex of -1 means there is no current row, so Nothing is returned; any
            ' other value is used as a position in the DataView, so the row follows the view's
            ' sort and filter order, not the table order.
            If Me.userControlDataGridvwAssetIsCheckedOut.DataGrid.CurrentRowIndex = -1 Then
                Return Nothing
            Else
                Return Me.userControlDataGridvwAssetIsCheckedOut.DataView.Item(Me.userControlDataGridvwAssetIsCheckedOut.DataGrid.CurrentRowIndex).Row
            End If
        End Get
    End Property

#End Region

End Class
End Namespace
