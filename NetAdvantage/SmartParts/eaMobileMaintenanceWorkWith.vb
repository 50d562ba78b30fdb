' Shows a read-only, filterable grid of eaMobileMaintenance records inside a composite UI
' workspace, either to browse them or to pick one for a caller. The host sets WorkWithMode,
' FillMethod and FillByRow before the grid loads. Those settings choose the title, the
' double-click behaviour and which fill query runs. FillData loads the grid and hands the
' resulting DataSet to the owning work item, and it runs again on the Refresh and FillAll commands
' and on the BusinessComponentUpdated topic. Command handlers pass the grid's current row to the
' controller, while the Select command stores that row in SelectedRow and closes the parent form
' with OK.
Imports System.Diagnostics.CodeAnalysis
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.Printing
Imports NetAdvantage.WorkItems


Imports ZenlaRix
Imports NetAdvantage.Controllers
Imports Microsoft.Practices.CompositeUI.EventBroker
Imports Deklarit.Practices.CompositeUI

Imports Deklarit.Practices.CompositeUI.NetAdvantage.Services


Imports Infragistics.Win.UltraWinGrid.ExcelExport


Namespace SmartParts


''' <summary>
''' Marked as a smart part so the framework can place it in a workspace; it supplies its own title
''' through ISmartPartInfoProvider and takes its filter settings through IFilteredView.
''' </summary>
<Microsoft.Practices.CompositeUI.SmartParts.SmartPart()> _
Public Class eaMobileMaintenanceWorkWith
    Implements Microsoft.Practices.CompositeUI.SmartParts.ISmartPartInfoProvider
    Implements IFilteredView

    ''' <summary>
    ''' The one info object whose Title and Description are rewritten by
    ''' SetSmartPartInfoInformation; its Description is also the caption of message boxes.
    ''' </summary>
    Private smartPartInfo1 As Microsoft.Practices.CompositeUI.SmartParts.SmartPartInfo

    ''' <summary>
    ''' Decides Select versus work-with behaviour: the title, the double-click action, and which
    ''' work item type receives the DataSet.
    ''' </summary>
    Private m_WorkWithMode As Deklarit.Practices.CompositeUI.WorkWithMode
    ''' <summary>
    ''' Set only by SelectHandler; it stays Nothing until the user confirms a selection.
    ''' </summary>
    Private m_RowSelected As DataRow
    ''' <summary>
    ''' Name of the fill query; an empty or unknown name falls through to the plain "Fill" query.
    ''' </summary>
    Private m_FillByMethod As String = ""
    ''' <summary>
    ''' Parent record that supplies the filter key, read by GetValueFromRow and passed to Insert; it
    ''' must be set whenever FillMethod names a filtered query, because GetValueFromRow reads its
    ''' Table directly.
    ''' </summary>
    Private m_FillByRow As DataRow

    Private infoProvider As Microsoft.Practices.CompositeUI.SmartParts.SmartPartInfoProvider

    Private m_Controller As eaMobileMaintenanceWorkWithController

    Public Sub New()

        MyBase.New()



        'This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Title and description both start in the work-with format with the localized entity
        ' description; SetSmartPartInfoInformation replaces them once the mode or filter row is
        ' set.
        smartPartInfo1 = New Microsoft.Practices.CompositeUI.SmartParts.SmartPartInfo(String.Format(Deklarit.Resources.Resources.WorkWithTitle, StringResources.eaMobileMaintenanceDescription), String.Format(Deklarit.Resources.Resources.WorkWithTitle, StringResources.eaMobileMaintenanceDescription))

        ' The provider holds the info object so GetSmartPartInfo can answer requests by info type.
        infoProvider = New Microsoft.Practices.CompositeUI.SmartParts.SmartPartInfoProvider
        infoProvider.Items.Add(smartPartInfo1)

        ' Keeps the controller's CurrentRow in step with row activation in the grid.
        AddHandler userControlDataGrideaMobileMaintenance.DataGrid.AfterRowActivate, AddressOf DataGrid_AfterRowActivate


    End Sub

    ''' <summary>
    ''' Shadows the base member and delegates to the provider, which returns the registered info
    ''' matching the requested type.
    ''' </summary>
    Public Shadows Function GetSmartPartInfo(ByVal smartPartInfoType As Type) As Microsoft.Practices.CompositeUI.SmartParts.ISmartPartInfo Implements Microsoft.Practices.CompositeUI.SmartParts.ISmartPartInfoProvider.GetSmartPartInfo
        Return infoProvider.GetSmartPartInfo(smartPartInfoType)
    End Function


    ''' <summary>
    ''' CreateNew has the object builder create a new controller and inject it here while the smart
    ''' part is built.
    ''' </summary>
    <Microsoft.Practices.ObjectBuilder.CreateNew()> _
    Public Property Controller() As eaMobileMaintenanceWorkWithController
        Get
            Return m_Controller
        End Get
        Set(ByVal Value As eaMobileMaintenanceWorkWithController)
            m_Controller = Value
        End Set
    End Property


    ''' <summary>
    ''' Runs after build-up, once Controller has been injected and its WorkItem is reachable; it
    ''' registers a service that reads selected rows from this grid for other components of that
    ''' work item.
    ''' </summary>
    <Deklarit.Practices.CompositeUI.BuilderStrategies.OnBuiltUp( _
    )> _
    Public Sub AddSelectedRowProviderService()
        Dim selectedrowsProviderService As New UltraGridSelectedRowsProviderService(Of eaMobileMaintenanceDataSet)(userControlDataGrideaMobileMaintenance.DataGrid)
        m_Controller.WorkItem.Services.Add(GetType(Deklarit.Practices.CompositeUI.Services.ISelectedRowsProviderService), selectedrowsProviderService)
    End Sub


    ''' <summary>
    ''' Setting the mode refreshes the title at once, so the title follows the mode even if it is
    ''' set after construction.
    ''' </summary>
    Public WriteOnly Property WorkWithMode() As Deklarit.Practices.CompositeUI.WorkWithMode Implements IFilteredView.WorkWithMode
        Set(ByVal Value As Deklarit.Practices.CompositeUI.WorkWithMode)
            m_WorkWithMode = Value
            SetSmartPartInfoInformation()
        End Set
    End Property

    ''' <summary>
    ''' Only stored; it takes effect on the next FillData call.
    ''' </summary>
    Public WriteOnly Property FillMethod() As String Implements IFilteredView.FillMethod
        Set(ByVal Value As String)
            m_FillByMethod = Value
        End Set
    End Property

    ''' <summary>
    ''' Also refreshes the title, though the title text depends only on the mode, not on the row.
    ''' </summary>
    Public WriteOnly Property FillByRow() As System.Data.DataRow Implements IFilteredView.FillByRow
        Set(ByVal Value As System.Data.DataRow)
            m_FillByRow = Value
            SetSmartPartInfoInformation()
        End Set
    End Property

    ''' <summary>
    ''' Read by the caller after the parent dialog returns OK.
    ''' </summary>
    Public ReadOnly Property SelectedRow() As DataRow Implements IFilteredView.SelectedRow
        Get
            Return m_RowSelected
        End Get
    End Property

    'We Assign title and description.
    Private Sub SetSmartPartInfoInformation()
        ' In Select mode the title becomes the localized Select word followed by "
        ' eaMobileMaintenance "; any other mode uses the Workwith word.
        If m_WorkWithMode = Deklarit.Practices.CompositeUI.WorkWithMode.Select Then
            smartPartInfo1.Title = String.Format("{0} eaMobileMaintenance ", Deklarit.Resources.Resources.Select)
        Else
            smartPartInfo1.Title = String.Format("{0} eaMobileMaintenance ", Deklarit.Resources.Resources.Workwith)
        End If
        smartPartInfo1.Description = smartPartInfo1.Title
    End Sub

    ''' <summary>
    ''' Double-click wiring depends on the mode, so WorkWithMode must be set before this runs: in
    ''' Select mode a double-click on the grid selects, otherwise a row double-click opens the row
    ''' for update.
    ''' </summary>
    Private Sub eaMobileMaintenanceWorkWith_Load(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If m_WorkWithMode = Deklarit.Practices.CompositeUI.WorkWithMode.Select Then
            AddHandler userControlDataGrideaMobileMaintenance.DataGrid.DoubleClick, AddressOf Select_Click
        Else
            AddHandler Me.userControlDataGrideaMobileMaintenance.DataGrid.DoubleClickRow, AddressOf DataGrid_DoubleClickRow
        End If

        'Set default properties on the grid
        Me.userControlDataGrideaMobileMaintenance.DataGrid.DisplayLayout.Override.AllowDelete = Infragistics.Win.DefaultableBoolean.False
        ' Updates and new rows are turned off as well, so changes happen only through the
        ' controller commands.
        Me.userControlDataGrideaMobileMaintenance.DataGrid.DisplayLayout.Override.AllowUpdate = Infragistics.Win.DefaultableBoolean.False
        Me.userControlDataGrideaMobileMaintenance.DataGrid.DisplayLayout.Override.AllowAddNew = AllowAddNew.No

        'Set data filtering property on the grid. 
        Me.userControlDataGrideaMobileMaintenance.DataGrid.DisplayLayout.Override.AllowRowFiltering = Infragistics.Win.DefaultableBoolean.True

        ' Clicking a header sorts by that single column.
        Me.userControlDataGrideaMobileMaintenance.DataGrid.DisplayLayout.Override.HeaderClickAction = HeaderClickAction.SortSingle


        ' The first fill happens here, after the grid options are set.
        FillData()

    End Sub

    ''' <summary>
    ''' Routes the grid's DoubleClick to the Select command logic.
    ''' </summary>
    Private Sub Select_Click(ByVal sender As Object, ByVal e As EventArgs)
        SelectHandler(sender, e)

    End Sub

    ''' <summary>
    ''' Chooses and configures the fill query, runs it, then publishes the filled DataSet to the
    ''' work item. If Fill throws a Deklarit.Exception, the message is shown and the work item's
    ''' DataSet is left unchanged.
    ''' </summary>
    Public Overridable Sub FillData()
        Try
            Select Case m_FillByMethod
                Case "FillByContactID"
                    FillFillByContactID()
                Case "FillByConditionID"
                    FillFillByConditionID()

                Case Else 'Fill All
                    ' The plain fill ignores m_FillByRow entirely.
                    Me.userControlDataGrideaMobileMaintenance.FillMethod = "Fill"

            End Select

            ' Runs with whatever FillMethod and parameter the branch above set.
            Me.userControlDataGrideaMobileMaintenance.Fill()

            ' The cast expects a selection-list work item in Select mode and a work-with work item
            ' otherwise.
            If m_WorkWithMode = Deklarit.Practices.CompositeUI.WorkWithMode.Select Then
                CType(m_Controller.WorkItem, eaMobileMaintenanceSelectionListWorkItem).DataSet = Me.userControlDataGrideaMobileMaintenance.DataView.Table.DataSet

            Else
                CType(m_Controller.WorkItem, eaMobileMaintenanceWorkWithWorkItem).DataSet = Me.userControlDataGrideaMobileMaintenance.DataView.Table.DataSet

            End If

        Catch ex As Deklarit.Exception
            ' Only Deklarit exceptions are caught here; any other exception reaches the caller.
            ShowMessage(ex.Message)
            Return
        End Try
    End Sub

    ''' <summary>
    ''' Sets the query name and key parameter from the filter row, then builds a fallback caption
    ''' when the row has no description.
    ''' </summary>
    Private Sub FillFillByContactID()
        Dim strTitleAux As String = ""


        Me.userControlDataGrideaMobileMaintenance.FillMethod = "FillByContactID"
        ' CType throws if the column holds DBNull or a value that cannot convert to Long.
        Me.userControlDataGrideaMobileMaintenance.FillByContactIDContactID = CType(GetValueFromRow("ContactID", "ContactID"), Long)

        ' For example, a ContactID of 42 gives ",42 ", and Substring(1) below drops the leading
        ' comma, leaving "42 ".
        strTitleAux += "," + (Me.userControlDataGrideaMobileMaintenance.FillByContactIDContactID.ToString() & " ")

        ' The form caption is replaced only when GetDescription returns an empty string for the
        ' filter row.
        If FormHelperClass.GetDescription(m_FillByRow).Length = 0 Then
            If m_WorkWithMode = Deklarit.Practices.CompositeUI.WorkWithMode.Select Then
                Me.Text = Deklarit.Resources.Resources.Select & "eaMobileMaintenance " & Deklarit.Resources.Resources.For & " " & strTitleAux.Substring(1)
            Else
                Me.Text = Deklarit.Resources.Resources.Workwith & "eaMobileMaintenance " & Deklarit.Resources.Resources.For & " " & strTitleAux.Substring(1)
            End If
        End If

    End Sub
    ''' <summary>
    ''' Same steps as the ContactID variant, keyed on ConditionID.
    ''' </summary>
    Private Sub FillFillByConditionID()
        Dim strTitleAux As String = ""


        Me.userControlDataGrideaMobileMaintenance.FillMethod = "FillByConditionID"
        Me.userControlDataGrideaMobileMaintenance.FillByConditionIDConditionID = CType(GetValueFromRow("ConditionID", "ConditionID"), Long)

        ' For example, a ConditionID of 7 gives ",7 ", which becomes "7 " in the caption.
        strTitleAux += "," + (Me.userControlDataGrideaMobileMaintenance.FillByConditionIDConditionID.ToString() & " ")

        If FormHelperClass.GetDescription(m_FillByRow).Length = 0 Then
            If m_WorkWithMode = Deklarit.Practices.CompositeUI.WorkWithMode.Select Then
                Me.Text = Deklarit.Resources.Resources.Select & "eaMobileMaintenance " & Deklarit.Resources.Resources.For & " " & strTitleAux.Substring(1)
            Else
                Me.Text = Deklarit.Resources.Resources.Workwith & "eaMobileMaintenance " & Deklarit.Resources.Resources.For & " " & strTitleAux.Substring(1)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Reads fieldSuperTypeName first and falls back to fieldName when the filter row's table lacks
    ''' that column; both callers pass the same name twice. If neither column exists, Item throws.
    ''' </summary>
    Private Function GetValueFromRow(ByVal fieldSuperTypeName As String, ByVal fieldName As String) As Object

        If m_FillByRow.Table.Columns.Contains(fieldSuperTypeName) Then
            Return m_FillByRow.Item(fieldSuperTypeName)
        Else
            Return m_FillByRow.Item(fieldName)
        End If
    End Function

    ''' <summary>
    ''' Uses the smart part description as the message box caption.
    ''' </summary>
    Private Sub ShowMessage(ByVal [msg] As String)
        System.Windows.Forms.MessageBox.Show(msg, Me.smartPartInfo1.Description, MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    Private Sub DataGrid_DoubleClickRow(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.DoubleClickRowEventArgs)
        ' Double-clicks during a load are ignored.
        If Me.userControlDataGrideaMobileMaintenance.DataGrid.GridLoading Then Exit Sub
        ' A double-click acts only when the grid has both an active row and an active cell.
        If Not Me.userControlDataGrideaMobileMaintenance.DataGrid.ActiveRow Is Nothing AndAlso Not Me.userControlDataGrideaMobileMaintenance.DataGrid.ActiveCell Is Nothing Then
            DefaultAction()
        End If
    End Sub


    ''' <summary>
    ''' In work-with mode, a row double-click opens the current row for update.
    ''' </summary>
    Private Sub DefaultAction()
        If InValidState() Then
            m_Controller.Update(CurrentDataRow)
        End If
    End Sub


    ''' <summary>
    ''' Activates the first row when one exists, which lets the AfterRowActivate handler pass it to
    ''' the controller.
    ''' </summary>
    Private Sub DataGrid_SetFocus()
        If Me.userControlDataGrideaMobileMaintenance.DataGrid.Rows.Count > 0 AndAlso Not Me.userControlDataGrideaMobileMaintenance.DataGrid.Rows(0) Is Nothing Then
            Me.userControlDataGrideaMobileMaintenance.DataGrid.Rows(0).Activate()
        End If
    End Sub


    ''' <summary>
    ''' Reloads when an eaMobileMaintenance record is reported updated; it runs on the UI thread
    ''' because it touches the grid.
    ''' </summary>
    <EventSubscription("topic://NetAdvantage/BusinessComponentUpdated/eaMobileMaintenance", Thread:=ThreadOption.UserInterface)> _
    Public Sub RefreshGrid(ByVal sender As Object, ByVal args As Deklarit.Practices.CompositeUI.ComponentEventArgs)
        FillData()
    End Sub

    ''' <summary>
    ''' Turns off page-by-page filling so the fill loads every row, and the Finally block restores
    ''' the previous setting even if FillData throws.
    ''' </summary>
    <LocalCommandHandler("FillAll")> _
    Public Sub FillAll(ByVal sender As Object, ByVal e As System.EventArgs)
        If m_Controller.WorkItem.Status = Microsoft.Practices.CompositeUI.WorkItemStatus.Active Then
            Dim pageFill As Boolean = userControlDataGrideaMobileMaintenance.DataGrid.FillByPage
            userControlDataGrideaMobileMaintenance.DataGrid.FillByPage = False
            Try
                Me.FillData()
            Finally
                userControlDataGrideaMobileMaintenance.DataGrid.FillByPage = pageFill
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Like the other handlers, it does nothing while the work item is not Active.
    ''' </summary>
    <LocalCommandHandler("Refresh")> _
    Public Sub RefreshHandler(ByVal sender As Object, ByVal e As System.EventArgs)
        If m_Controller.WorkItem.Status = Microsoft.Practices.CompositeUI.WorkItemStatus.Active Then
            FillData()
        End If
    End Sub


    <LocalCommandHandler("Insert")> _
    Public Sub InsertHandler(ByVal sender As Object, ByVal e As System.EventArgs)
        If m_Controller.WorkItem.Status = Microsoft.Practices.CompositeUI.WorkItemStatus.Active Then
            ' Passes the filter row to the controller; it is Nothing when the list is unfiltered.
            m_Controller.Insert(m_FillByRow)
        End If
    End Sub

    <LocalCommandHandler("Update")> _
    Public Sub UpdateHandler(ByVal sender As Object, ByVal e As System.EventArgs)
        ' InValidState needs both an Active work item and a current data row.
        If InValidState() Then
            m_Controller.Update(CurrentDataRow)
        End If
    End Sub

    <LocalCommandHandler("Delete")> _
    Public Sub DeleteHandler(ByVal sender As Object, ByVal e As System.EventArgs)
        If InValidState() Then
            m_Controller.Delete(CurrentDataRow)
        End If
    End Sub

    <LocalCommandHandler("View")> _
    Public Sub View(ByVal sender As Object, ByVal e As System.EventArgs)
        If InValidState() Then
            m_Controller.View(CurrentDataRow)
        End If
    End Sub

    <LocalCommandHandler("Copy")> _
    Public Sub CopyHandler(ByVal sender As Object, ByVal e As System.EventArgs)
        If InValidState() Then
            m_Controller.Copy(CurrentDataRow)
        End If
    End Sub


    ''' <summary>
    ''' Asks for an .xls path, exports the grid as displayed, then opens the file with its
    ''' associated program; cancelling the dialog does nothing.
    ''' </summary>
    <LocalCommandHandler("ExportExcel")> _
    Public Sub ExportExcelHandler(ByVal sender As Object, ByVal e As System.EventArgs)
        If m_Controller.WorkItem.Status = Microsoft.Practices.CompositeUI.WorkItemStatus.Active Then
            Using sfd As SaveFileDialog = New SaveFileDialog()

            sfd.DefaultExt = "xls"
            sfd.Filter = "Excel file (*.xls)|*.xls"

            If sfd.ShowDialog() = DialogResult.OK Then
                Dim excelExporter As UltraGridExcelExporter = New UltraGridExcelExporter()
                excelExporter.Export(userControlDataGrideaMobileMaintenance.DataGrid, sfd.FileName)
                System.Diagnostics.Process.Start(sfd.FileName)
            End If
            End Using
        End If
    End Sub


    <LocalCommandHandler("Print")> _
    Public Sub PrintHandler(ByVal sender As Object, ByVal e As System.EventArgs)
        ' The print document is set up on the first print and reused after that.
        If IsNothing(ultraPrintPreviewDialog1.Document) Then
            'Create a new printing document with all the grids
            ultraPrintPreviewDialog1.Document = Me.ultraGridPrintDocument1
            ultraPrintPreviewDialog1.Name = "ultraPrintPreviewDialog1"
            ultraPrintPreviewDialog1.Document.DocumentName = ""
            ultraPrintPreviewDialog1.Text = ""
        End If

        ' The dialog may be configured while the work item is inactive, but it is shown only when
        ' the work item is Active.
        If m_Controller.WorkItem.Status = Microsoft.Practices.CompositeUI.WorkItemStatus.Active Then
            ultraPrintPreviewDialog1.ShowDialog(Me)
        End If
    End Sub

    ''' <summary>
    ''' Records the current row and ends the modal host dialog with OK; the caller then reads
    ''' SelectedRow.
    ''' </summary>
    <LocalCommandHandler("Select")> _
    Public Sub SelectHandler(ByVal sender As Object, ByVal e As System.EventArgs)

        If InValidState() Then
            m_RowSelected = Me.CurrentDataRow
            ' Setting the parent form's DialogResult closes it when it is shown modally.
            Me.ParentForm.DialogResult = DialogResult.OK
        End If

    End Sub

    ''' <summary>
    ''' Pushes the newly current data row to the controller and skips the push when no row is
    ''' current.
    ''' </summary>
    Private Sub DataGrid_AfterRowActivate(ByVal sender As Object, ByVal e As System.EventArgs)

        If CurrentDataRow Is Nothing = False Then
            m_Controller.CurrentRow = CurrentDataRow
        End If
    End Sub

    ''' <summary>
    ''' True only when the work item is Active and a current data row exists.
    ''' </summary>
    Private Function InValidState() As Boolean
        Return (m_Controller.WorkItem.Status = Microsoft.Practices.CompositeUI.WorkItemStatus.Active AndAlso Not CurrentDataRow Is Nothing)
    End Function


    ''' <summary>
    ''' Maps the grid's current row index into the control's DataView, so index 0 returns the view's
    ''' first row; an index of -1 means no current row and yields Nothing.
    ''' </summary>
    Private ReadOnly Property CurrentDataRow() As DataRow
        Get
            If Me.userControlDataGrideaMobileMaintenance.DataGrid.CurrentRowIndex = -1 Then
                Return Nothing
            Else
                Return Me.userControlDataGrideaMobileMaintenance.DataView.Item(Me.userControlDataGrideaMobileMaintenance.DataGrid.CurrentRowIndex).Row
            End If
        End Get
    End Property

End Class
End Namespace
