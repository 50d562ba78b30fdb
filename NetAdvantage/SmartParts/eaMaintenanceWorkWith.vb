' Lists eaMaintenance records in a read-only grid, either for browsing or as a selection list,
' depending on the WorkWithMode given before loading. The hosting work item sets WorkWithMode,
' FillMethod and FillByRow through IFilteredView. eaMaintenanceWorkWith_Load then wires the
' double-click behaviour, locks the grid against edits and calls FillData, which picks the fill
' method, fills the grid and hands the resulting DataSet to the work item. Toolbar commands and an
' update event refill the grid or pass the current row to the injected controller. In selection
' mode the chosen row is kept for SelectedRow and the parent form is closed with OK.
Imports Microsoft.Practices.CompositeUI
Imports Microsoft.Practices.CompositeUI.EventBroker
Imports Microsoft.Practices.CompositeUI.SmartParts
Imports Microsoft.Practices.ObjectBuilder
Imports Deklarit.Practices.CompositeUI
Imports Deklarit.Practices.CompositeUI.BuilderStrategies
Imports Deklarit.Practices.CompositeUI.Services
Imports Deklarit.Practices.CompositeUI.NetAdvantage.Services
Imports Infragistics.Win.Printing
Imports Infragistics.Win.UltraWinGrid
Imports NetAdvantage.Controllers
Imports NetAdvantage.WorkItems
Imports ZenlaRix

Namespace SmartParts
<SmartPart()> Partial Public Class eaMaintenanceWorkWith
    Inherits System.Windows.Forms.UserControl
    Implements Microsoft.Practices.CompositeUI.SmartParts.ISmartPartInfoProvider, IFilteredView


    ''' <summary>
    ''' Holds smartPartInfo1 so the workspace can query the title and description through
    ''' GetSmartPartInfo; later edits to smartPartInfo1 are seen through it because the same object
    ''' is stored.
    ''' </summary>
    Private infoProvider As SmartPartInfoProvider

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer
        Me.InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        'Here we set the Title and Description for the SmartPart
        smartPartInfo1 = New SmartPartInfo(String.Format(Deklarit.Resources.Resources.WorkWithTitle, StringResources.eaMaintenanceDescription), String.Format(Deklarit.Resources.Resources.WorkWithTitle, StringResources.eaMaintenanceDescription))


        ' Title and description both start as the same formatted text; SetSmartPartInfoInformation
        ' overwrites them whenever a mode or filter row is assigned.
        infoProvider = New SmartPartInfoProvider()
        infoProvider.Items.Add(Me.smartPartInfo1)

        ' Hooked after InitializeComponent because the grid exists only then; it keeps the
        ' controller's CurrentRow in step with the grid.
        AddHandler userControlDataGrideaMaintenance.DataGrid.AfterRowActivate, AddressOf DataGrid_AfterRowActivate

    End Sub

    Public Function _
        GetSmartPartInfo(ByVal smartPartInfoType As System.Type) As Microsoft.Practices.CompositeUI.SmartParts.ISmartPartInfo _
        Implements Microsoft.Practices.CompositeUI.SmartParts.ISmartPartInfoProvider.GetSmartPartInfo
        ' Delegates to the provider, which answers with the registered info matching the requested
        ' type.
        Return infoProvider.GetSmartPartInfo(smartPartInfoType)
    End Function

#Region "Model Windows"

    '----------------------------------------------------------------------
    ' With this Attributes and property the WorkItemBuilder will set the 
    'controller of the page.
    '----------------------------------------------------------------------
    Private m_Controller As eaMaintenanceWorkWithController
    ''' <summary>
    ''' CreateNew makes ObjectBuilder create and inject a fresh controller when the part is built;
    ''' every command below relies on m_Controller having been set this way.
    ''' </summary>
    <CreateNew()> _
    Public Property Controller() As eaMaintenanceWorkWithController
        Get
            Return Me.m_Controller
        End Get
        Set(ByVal Value As eaMaintenanceWorkWithController)
            Me.m_Controller = Value
        End Set
    End Property

    '----------------------------------------------------------------------
    ' Build the services to be provided
    '----------------------------------------------------------------------
    <OnBuiltUp()> _
    Public Sub AddSelectedRowProviderService()
        ' OnBuiltUp runs after injection, so Controller and its WorkItem are available here; the
        ' service is registered under the interface type so other parts of the work item can read
        ' the grid's selected rows.
        Dim service As New UltraGridSelectedRowsProviderService(Of eaMaintenanceDataSet)(userControlDataGrideaMaintenance.DataGrid)
        Me.Controller.WorkItem.Services.Add(GetType(ISelectedRowsProviderService), service)
    End Sub

    '----------------------------------------------------------------------
    ' Properties 
    '----------------------------------------------------------------------
    WriteOnly Property WorkWithMode() As WorkWithMode Implements IFilteredView.WorkWithMode
        Set(ByVal Value As WorkWithMode)
            ' Must be set before the load routine runs, because the mode decides which
            ' double-click handler is attached and which work item type FillData casts to.
            m_WorkWithMode = Value
            SetSmartPartInfoInformation()
        End Set
    End Property

    WriteOnly Property FillMethod() As String Implements IFilteredView.FillMethod
        Set(ByVal Value As String)
            ' FillData recognizes only "FillByMaintenanceOccursID"; any other value, including the
            ' initial empty string, falls back to the plain "Fill" method.
            m_FillByMethod = Value
        End Set
    End Property

    WriteOnly Property FillByRow() As DataRow Implements IFilteredView.FillByRow
        Set(ByVal Value As DataRow)
            ' Must hold a row with a MaintenanceOccursID column before FillData runs with the
            ' filtered method, since GetValueFromRow reads it directly.
            m_FillByRow = Value
            SetSmartPartInfoInformation()
        End Set
    End Property

    ReadOnly Property SelectedRow() As DataRow Implements IFilteredView.SelectedRow
        Get
            ' Stays Nothing until SelectHandler stores the current row.
            Return m_RowSelected
        End Get
    End Property

    Private Sub SetSmartPartInfoInformation()
        ' Gives a title made of the mode's resource word followed by " eaMaintenance ".
        If m_WorkWithMode = Deklarit.Practices.CompositeUI.WorkWithMode.Selection Then
            smartPartInfo1.Title = String.Format("{0} eaMaintenance ", Deklarit.Resources.Resources.Select)
        Else
            smartPartInfo1.Title = String.Format("{0} eaMaintenance ", Deklarit.Resources.Resources.Workwith)
        End If

        ' Description copies the title, so ShowMessage captions match the part's title.
        smartPartInfo1.Description = smartPartInfo1.Title

    End Sub
#End Region

#Region "SmartPart DATA Maintenances"

    Private m_WorkWithMode As WorkWithMode
    Private m_RowSelected As DataRow
    ''' <summary>
    ''' Starts empty so a view that never receives FillMethod falls to the Case Else branch of
    ''' FillData.
    ''' </summary>
    Private m_FillByMethod As String = ""
    Private m_FillByRow As DataRow


#End Region

#Region "Initialize the WorkWith WorkItem."

    '----------------------------------------------------------------------
    ' Here the WorkItem Creates a UltraGridToolbarCommand for the ObjectWorkspace
    '----------------------------------------------------------------------
    '   Initialize the DataOBJECTNAME
    Private Sub eaMaintenanceWorkWith_Load(ByVal sender As Object, ByVal e As System.EventArgs)

        ' In selection mode any double-click on the grid selects the current row; otherwise only a
        ' double-click on a row leads to the update path.
        If m_WorkWithMode = Deklarit.Practices.CompositeUI.WorkWithMode.Selection Then
            AddHandler userControlDataGrideaMaintenance.DataGrid.DoubleClick, AddressOf Select_Click
        Else
            AddHandler userControlDataGrideaMaintenance.DataGrid.DoubleClickRow, AddressOf DataGrid_DoubleClickRow
        End If

        ' The grid is read-only, so rows change only through the controller commands; users can
        ' still filter rows and sort by one column by clicking its header.
        userControlDataGrideaMaintenance.DataGrid.DisplayLayout.Override.AllowDelete = Infragistics.Win.DefaultableBoolean.False
        userControlDataGrideaMaintenance.DataGrid.DisplayLayout.Override.AllowUpdate = Infragistics.Win.DefaultableBoolean.False
        userControlDataGrideaMaintenance.DataGrid.DisplayLayout.Override.AllowAddNew = Infragistics.Win.UltraWinGrid.AllowAddNew.No
        userControlDataGrideaMaintenance.DataGrid.DisplayLayout.Override.AllowRowFiltering = Infragistics.Win.DefaultableBoolean.True
        userControlDataGrideaMaintenance.DataGrid.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortSingle

        ' Filling comes last so the data appears with the grid settings above already applied.
        FillData()
    End Sub
    Private Sub Select_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Reuses the Select command, so double-click and toolbar selection pass the same
        ' InValidState check.
        SelectHandler(sender, e)
    End Sub

#End Region

#Region "Working on the workspace"

    '----------------------------------------------------------------------
    ' With the m_Controller.FillData() Create a DataSet to be assigned to the Workspace
    '----------------------------------------------------------------------
    Public Overridable Sub FillData()
        Try
            Select Case m_FillByMethod
                Case "FillByMaintenanceOccursID"
                    FillFillByMaintenanceOccursID()
                Case Else
                    userControlDataGrideaMaintenance.FillMethod = "Fill"
            End Select
            ' Runs whichever FillMethod the Select Case just set on the data grid control.
            userControlDataGrideaMaintenance.Fill()

            ' The cast depends on the mode: a selection part expects an
            ' eaMaintenanceSelectionListWorkItem, any other mode an eaMaintenanceWorkWithWorkItem,
            ' and CType throws InvalidCastException if the host does not match.
            If Me.m_WorkWithMode = Deklarit.Practices.CompositeUI.WorkWithMode.Selection Then
                CType(m_Controller.WorkItem, eaMaintenanceSelectionListWorkItem).DataSet = userControlDataGrideaMaintenance.DataView.Table.DataSet
            Else
                CType(m_Controller.WorkItem, eaMaintenanceWorkWithWorkItem).DataSet = userControlDataGrideaMaintenance.DataView.Table.DataSet
            End If

        Catch ex As Deklarit.Exception

            ' Only Deklarit.Exception is turned into a message box; any other exception leaves
            ' FillData to the caller.
            ShowMessage(ex.Message)
        End Try
    End Sub

    Private Sub FillFillByMaintenanceOccursID()
        Dim FilterValue As String = ""

        userControlDataGrideaMaintenance.FillMethod = "FillByMaintenanceOccursID"
        ' Both lookup names are the same here, so the value comes from the MaintenanceOccursID
        ' column and is converted to Long before filling.
        userControlDataGrideaMaintenance.FillByMaintenanceOccursIDMaintenanceOccursID = CType(GetValueFromRow("MaintenanceOccursID", "MaintenanceOccursID"), Long)

        ' Builds a comma-led list of key values; with an ID of 42 FilterValue becomes ",42 ", and
        ' Substring(1) below yields "42 " for the caption.
        FilterValue += "," + userControlDataGrideaMaintenance.FillByMaintenanceOccursIDMaintenanceOccursID.ToString + " "

        ' The control's Text is replaced only when FormHelperClass finds no description for the
        ' filter row.
        If FormHelperClass.GetDescription(m_FillByRow).Length = 0 Then
            If m_WorkWithMode = Deklarit.Practices.CompositeUI.WorkWithMode.Selection Then
                Me.Text = "" + Deklarit.Resources.Resources.Select + "eaMaintenance" + " " + Deklarit.Resources.Resources.For + " " + FilterValue.Substring(1)
            Else
                Me.Text = "" + Deklarit.Resources.Resources.Workwith + "eaMaintenance" + " " + Deklarit.Resources.Resources.For + " " + FilterValue.Substring(1)
            End If
        End If
    End Sub

    Private Function GetValueFromRow(ByVal fieldSuperTypeName As String, ByVal fieldName As String) As Object
        ' Prefers the supertype column name and falls back to the field name when the row's table
        ' lacks it.
        If m_FillByRow.Table.Columns.Contains(fieldSuperTypeName) Then
            Return m_FillByRow(fieldSuperTypeName)
        Else
            Return m_FillByRow(fieldName)
        End If
    End Function

    Private Sub ShowMessage(ByVal msg As String)
        ' Uses the part's description as the caption, so messages are labelled with the current
        ' Select or Workwith title.
        MessageBox.Show(msg, smartPartInfo1.Description, MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    Private Sub DataGrid_DoubleClickRow(ByVal sender As Object, ByVal e As DoubleClickRowEventArgs)
        ' Skips while the grid is loading, or when there is no active row or cell, so the update
        ' is not started on a grid that is being filled.
        If userControlDataGrideaMaintenance.DataGrid.GridLoading OrElse userControlDataGrideaMaintenance.DataGrid.ActiveRow Is Nothing OrElse Me.userControlDataGrideaMaintenance.DataGrid.ActiveCell Is Nothing Then
            '-- When the grid is being filled or refreshing the user must not update (causes exception)
        Else
            DefaultAction()
        End If
    End Sub

    Private Sub DefaultAction()
        If InValidState() Then
            ' Same path as the Update command: open the current row for update through the
            ' controller.
            m_Controller.Update(Me.CurrentDataRow)
        End If
    End Sub

    Private Sub DataGrid_SetFocus()
        If (userControlDataGrideaMaintenance.DataGrid.Rows.Count > 0 AndAlso userControlDataGrideaMaintenance.DataGrid.Rows(0) IsNot Nothing) Then
            userControlDataGrideaMaintenance.DataGrid.Rows(0).Activate()
        End If
    End Sub

#End Region

#Region "Refrehs event subscription"

    ''' <summary>
    ''' Runs whenever an eaMaintenance business component update is published;
    ''' ThreadOption.UserInterface delivers it on the UI thread, so FillData can touch the controls.
    ''' </summary>
    <EventSubscription("topic://NetAdvantage/BusinessComponentUpdated/eaMaintenance", Thread:=ThreadOption.UserInterface)> _
    Public Sub RefreshGrid(ByVal sender As Object, ByVal args As ComponentEventArgs)
        FillData()
    End Sub
#End Region

#Region "Toolbar command ""FillAll"""

    '----------------------------------------------------------------------
    ' Toolbar command definition
    '----------------------------------------------------------------------
    <LocalCommandHandler("FillAll")> _
    Public Sub FillAll(ByVal sender As Object, ByVal e As EventArgs)
        '--Here the standard code every toolbar command must execute
        If (m_Controller.WorkItem.Status = WorkItemStatus.Active) Then

            ' Saves the paging flag and switches it off so every row is loaded; the Finally block
            ' restores it even if FillData throws.
            Dim fillByPage As Boolean = userControlDataGrideaMaintenance.DataGrid.FillByPage

            userControlDataGrideaMaintenance.DataGrid.FillByPage = False
            Try
                FillData()
            Finally
                userControlDataGrideaMaintenance.DataGrid.FillByPage = fillByPage
            End Try


        End If
    End Sub


#End Region

#Region "Toolbar command ""Refresh"""

    '----------------------------------------------------------------------
    ' Toolbar command definition
    '----------------------------------------------------------------------
    <LocalCommandHandler("Refresh")> _
    Public Sub RefreshHandler(ByVal sender As Object, ByVal e As EventArgs)
        '--Here the standard code every toolbar command must execute
        If (m_Controller.WorkItem.Status = WorkItemStatus.Active) Then
            ' Refills with the current paging setting left as it is.
            FillData()
        End If
    End Sub
#End Region

#Region "Handler region for LocalCommands"

    '----------------------------------------------------------------------
    '----------------------------------------------------------------------
    <LocalCommandHandler("Insert")> _
    Public Sub InsertHandler(ByVal sender As Object, ByVal e As EventArgs)
        '--Here the standard code every toolbar command must execute
        If (m_Controller.WorkItem.Status = WorkItemStatus.Active) Then
            ' Passes the filter row, which may be Nothing, instead of the current row, so Insert
            ' needs only an active work item and no selected row.
            m_Controller.Insert(Me.m_FillByRow)
        End If
    End Sub

    '----------------------------------------------------------------------
    '----------------------------------------------------------------------
    <LocalCommandHandler("Update")> _
    Public Sub UpdateHandler(ByVal sender As Object, ByVal e As EventArgs)
        If InValidState() Then
            ' Gated by InValidState, so nothing happens without an active work item and a current
            ' row.
            m_Controller.Update(Me.CurrentDataRow)
        End If
    End Sub


    '----------------------------------------------------------------------
    '----------------------------------------------------------------------
    <LocalCommandHandler("Delete")> _
    Public Sub DeleteHandler(ByVal sender As Object, ByVal e As EventArgs)
        If InValidState() Then
            ' Delete goes to the controller, which receives the DataRow behind the current grid
            ' position.
            m_Controller.Delete(Me.CurrentDataRow)
        End If
    End Sub

    '----------------------------------------------------------------------
    '----------------------------------------------------------------------
    <LocalCommandHandler("View")> _
    Public Sub View(ByVal sender As Object, ByVal e As EventArgs)
        If InValidState() Then
            ' Opens the current row read through the controller under the same state check as the
            ' other row commands.
            m_Controller.View(Me.CurrentDataRow)
        End If
    End Sub

    '----------------------------------------------------------------------
    '----------------------------------------------------------------------
    <LocalCommandHandler("Copy")> _
    Public Sub CopyHandler(ByVal sender As Object, ByVal e As EventArgs)
        If InValidState() Then
            ' Copy hands the current row to the controller, which decides how the copy is created.
            m_Controller.Copy(Me.CurrentDataRow)
        End If
    End Sub

    '----------------------------------------------------------------------
    '----------------------------------------------------------------------
    <LocalCommandHandler("ExportExcel")> _
    Public Sub ExportExcelHandler(ByVal sender As Object, ByVal e As EventArgs)
        If (m_Controller.WorkItem.Status = WorkItemStatus.Active) Then
            '--Show a file dialog to ask for the output file
            Using sfd As New SaveFileDialog
            ' DefaultExt makes the dialog append .xls when the user types a name without an
            ' extension.
            sfd.DefaultExt = "xls"
            sfd.Filter = "Excel file (*.xls)|*.xls"
            If sfd.ShowDialog() = DialogResult.OK Then
                '--Export the grid contents into an excel file
                Dim excelExporter As New Infragistics.Win.UltraWinGrid.ExcelExport.UltraGridExcelExporter
                ' Exports the grid control rather than the DataSet, and the saved file is then
                ' opened by Process.Start with the program the shell associates with .xls.
                excelExporter.Export(userControlDataGrideaMaintenance.DataGrid, sfd.FileName)
                '--Open the file with its default application
                System.Diagnostics.Process.Start(sfd.FileName)
            End If
            End Using
        End If
    End Sub

    '----------------------------------------------------------------------
    '----------------------------------------------------------------------
    <LocalCommandHandler("Print")> _
    Public Sub PrintHandler(ByVal sender As Object, ByVal e As EventArgs)
        ' Attaches the grid print document only the first time, and does so before the status
        ' check, so the dialog is set up even while the work item is inactive.
        If (IsNothing(ultraPrintPreviewDialog1.Document)) Then
            ultraPrintPreviewDialog1.Document = ultraGridPrintDocument1
            ultraPrintPreviewDialog1.Name = "ultraPrintPreviewDialog1"
            ultraPrintPreviewDialog1.Document.DocumentName = ""
            ultraPrintPreviewDialog1.Text = ""
        End If
        If (m_Controller.WorkItem.Status = WorkItemStatus.Active) Then
            ultraPrintPreviewDialog1.ShowDialog(Me)
        End If
    End Sub

    '----------------------------------------------------------------------
    '----------------------------------------------------------------------
    <LocalCommandHandler("Select")> _
    Public Sub SelectHandler(ByVal sender As Object, ByVal e As EventArgs)
        If InValidState() Then

            ' Stored before the dialog result is set, so SelectedRow already holds the row when
            ' the modal caller resumes.
            m_RowSelected = Me.CurrentDataRow

            ' Setting DialogResult on the parent form closes it when it was shown modally. The
            ' caller then reads SelectedRow. This requires
            ' the control to be hosted in a form.
            Me.ParentForm.DialogResult = Windows.Forms.DialogResult.OK
        End If
    End Sub

#End Region

#Region "Control Events"
    Private Sub DataGrid_AfterRowActivate(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Only non-empty rows reach the controller, so its CurrentRow keeps the last real row when
        ' activation yields no row.
        If (Not Me.CurrentDataRow Is Nothing) Then
            m_Controller.CurrentRow = Me.CurrentDataRow
        End If
    End Sub
#End Region


#Region "Private Functions"
    ''' <summary>
    ''' True means the part can act on a row: the work item is active and a current row exists; the
    ''' row commands require this.
    ''' </summary>
    Private Function InValidState() As Boolean
        Return (Me.m_Controller.WorkItem.Status = WorkItemStatus.Active AndAlso Me.CurrentDataRow IsNot Nothing)
    End Function

    Private ReadOnly Property CurrentDataRow() As DataRow
        Get
            ' An index of -1 means no current row; any other index is used as a position in the
            ' DataView, which assumes the grid and the DataView share the same row order.
            If userControlDataGrideaMaintenance.DataGrid.CurrentRowIndex = -1 Then
                Return Nothing
            Else
                Return userControlDataGrideaMaintenance.DataView.Item(userControlDataGrideaMaintenance.DataGrid.CurrentRowIndex).Row
            End If
        End Get
    End Property
#End Region

End Class
End Namespace
