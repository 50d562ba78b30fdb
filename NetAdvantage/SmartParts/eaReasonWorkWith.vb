Imports Deklarit.Practices.CompositeUI
Imports Deklarit.Practices.CompositeUI.NetAdvantage
Imports Deklarit.Practices.CompositeUI.BuilderStrategies
Imports Deklarit.Practices.CompositeUI.Controls
Imports ZenlaRix
Imports Microsoft.Practices.CompositeUI.SmartParts
Imports Microsoft.Practices.CompositeUI
Imports Microsoft.Practices.CompositeUI.EventBroker
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.Printing
Imports Deklarit.Exception
Imports Deklarit.Exceptions
Imports NetAdvantage.Controllers
Imports NetAdvantage.WorkItems

Namespace SmartParts
<SmartPart()> Partial Public Class eaReasonWorkWith
    Implements Microsoft.Practices.CompositeUI.SmartParts.ISmartPartInfoProvider 'Provides information about a smart part.
    Implements Deklarit.Practices.CompositeUI.IFilteredView

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Title and description start out identical. Both are overwritten by
        ' SetSmartPartInfoInformation once WorkWithMode or FillByRow is assigned.
        smartPartInfo1 = New SmartPartInfo(String.Format(Deklarit.Resources.Resources.WorkWithTitle, StringResources.eaReasonDescription), String.Format(Deklarit.Resources.Resources.WorkWithTitle, StringResources.eaReasonDescription))
        infoProvider = New SmartPartInfoProvider
        infoProvider.Items.Add(smartPartInfo1)
        ' Subscribed here rather than in Load so the controller's current row is tracked from the
        ' first activation.
        AddHandler userControlDataGrideaReason.DataGrid.AfterRowActivate, AddressOf DataGrid_AfterRowActivate

    End Sub

#Region "Private Members"

    Private smartPartInfo1 As SmartPartInfo
    Private m_WorkWithMode As Deklarit.Practices.CompositeUI.WorkWithMode
    Private m_RowSelected As DataRow
    Private m_FillByMethod As String = ""
    Private m_FillByRow As DataRow
    Private infoProvider As SmartPartInfoProvider
    Private m_Controller As eaReasonWorkWithController

#End Region

#Region "ISmartPartInfoProvider Members"

    ''' <summary>
    ''' Gets the instance of <see cref="SmartPartInfo" /> that descrives 
    ''' the exposing control.
    ''' </summary>
    ''' <returns>An instance of <see cref="SmartPartInfo" /> that describes 
    ''' the control.</returns>
    Public Function GetSmartPartInfo(ByVal smartPartInfoType As System.Type) As Microsoft.Practices.CompositeUI.SmartParts.ISmartPartInfo Implements Microsoft.Practices.CompositeUI.SmartParts.ISmartPartInfoProvider.GetSmartPartInfo
        Return infoProvider.GetSmartPartInfo(smartPartInfoType)
    End Function

#End Region

#Region "Controller Property"

    ''' <summary>
    ''' Gets or Sets the Controller object with information
    ''' and operations related to this view (user control work with).
    ''' </summary>
    ''' <value>
    ''' An eaReasonWorkWithController object that
    ''' has some specific class information and operations related to 
    ''' SELECT, PRINT, EXPORT, etc.
    ''' </value>
    ''' <returns>An eaReasonWorkWithController object.</returns>
    <Microsoft.Practices.ObjectBuilder.CreateNew()> _
    Public Property Controller() As eaReasonWorkWithController
        Get
            Return m_Controller
        End Get
        Set(ByVal Value As eaReasonWorkWithController)
            m_Controller = Value
        End Set
    End Property

    ''' <summary>
    ''' OnBuiltUp runs after ObjectBuilder has injected the CreateNew controller, so m_Controller
    ''' and its WorkItem are available. The service gives other components of that WorkItem access
    ''' to the rows selected in this grid.
    ''' </summary>
    <OnBuiltUp()> _
    Public Sub AddSelectedRowProviderService()
        Dim service As New _
            Deklarit.Practices.CompositeUI.NetAdvantage.Services.UltraGridSelectedRowsProviderService(Of ZenlaRix.eaReasonDataSet) _
                    (Me.userControlDataGrideaReason.DataGrid)
        m_Controller.WorkItem.Services.Add(GetType(Deklarit.Practices.CompositeUI.Services.ISelectedRowsProviderService), service)
    End Sub

#End Region

#Region "WorkWithMode Property"

    ''' <summary>
    ''' Sets or Gets the work with mode (SELECT or WORK WITH)
    ''' </summary>
    ''' <value>
    ''' A WorkWith enum value that has the value of SELECT
    ''' or WORKWITH.
    ''' </value>
    ''' <returns>
    ''' A WorkWith enum value that is SELECT
    ''' or WORKWITH.
    ''' </returns>
    Public WriteOnly Property WorkWithMode() As Deklarit.Practices.CompositeUI.WorkWithMode Implements IFilteredView.WorkWithMode
        Set(ByVal Value As Deklarit.Practices.CompositeUI.WorkWithMode)
            ' WorkWithMode must be set before Load. Load reads it once to choose the double-click
            ' handler, and FillData reads it to choose the WorkItem type.
            m_WorkWithMode = Value
            SetSmartPartInfoInformation()
        End Set
    End Property

#End Region

#Region "FillMethod Property"

    Public WriteOnly Property FillMethod() As String Implements IFilteredView.FillMethod
        Set(ByVal Value As String)
            m_FillByMethod = Value
        End Set
    End Property

#End Region

#Region "FillByRow Property"

    ''' <summary>
    ''' Sets the row where the dataview will be filtered
    ''' </summary>
    ''' <value>
    ''' A System.Data.DataRow to filter the user control
    ''' data grid (datagrid).
    ''' </value>
    Public WriteOnly Property FillByRow() As System.Data.DataRow Implements IFilteredView.FillByRow
        Set(ByVal Value As System.Data.DataRow)
            ' The title depends only on the mode. Refreshing it here keeps smartPartInfo1 in step
            ' whichever property is assigned last. Insert passes this row as is, so it may be
            ' Nothing.
            m_FillByRow = Value
            SetSmartPartInfoInformation()
        End Set
    End Property

#End Region

#Region "SelectedRow Property"

    ''' <summary>
    ''' Gets the row selected by the user when user doubleclicks
    ''' the row or clicks the SELECT button
    ''' </summary>
    ''' <value>
    ''' Value is set when the user clicks select button or
    ''' dobleclicks the row
    ''' </value>
    ''' <returns>
    ''' A System.Data.DataRow with the information of 
    ''' the selected row.
    ''' </returns>
    Public ReadOnly Property SelectedRow() As DataRow Implements IFilteredView.SelectedRow
        Get
            Return m_RowSelected
        End Get
    End Property

#End Region

#Region "SmartPartInfo Set Information By Mode"

    ''' <summary>
    ''' Sets the title and description for the smartPartInfo1
    ''' object according to the current work mode (Select, workwith)
    ''' </summary>
    ''' <remarks>
    ''' This method is called when the 
    ''' <seealso cref="WorkWithMode">WorkWithMode</seealso> property
    ''' is SET, so smartpartInfo1 gets the title and description values
    ''' </remarks>
    Private Sub SetSmartPartInfoInformation()
        If m_WorkWithMode = Deklarit.Practices.CompositeUI.WorkWithMode.Select Then
            smartPartInfo1.Title = String.Format("{0} eaReason ", Deklarit.Resources.Resources.Select)
        Else
            smartPartInfo1.Title = String.Format("{0} eaReason ", Deklarit.Resources.Resources.Workwith)
        End If
        ' Description mirrors Title. ShowMessage uses it as the message box caption, so message
        ' captions follow the mode.
        smartPartInfo1.Description = smartPartInfo1.Title
    End Sub

#End Region

#Region "Form Load and FillData"

    ''' <summary>
    ''' The handlers are attached once per Load. Changing WorkWithMode afterwards does not rewire
    ''' them.
    ''' </summary>
    Private Sub eaReasonWorkWith_Load(ByVal sender As Object, ByVal e As System.EventArgs)

        If m_WorkWithMode = Deklarit.Practices.CompositeUI.WorkWithMode.Select Then
            'In the select mode, the user can select a row and return a selected
            'row data. The user selects the row clicking select button or doubleclicking
            'the row
            AddHandler Me.userControlDataGrideaReason.DataGrid.DoubleClick, AddressOf Select_Click
        Else
            'In the work with mode the user can select some row and doing a default
            'action (update in this case) when doubleclick a row
            AddHandler Me.userControlDataGrideaReason.DataGrid.DoubleClickRow, AddressOf DataGrid_DoubleClickRow
        End If

        ' The grid is read-only. Delete, update and insert go only through the controller
        ' commands, while filtering and single-column sorting stay available to the user.
        Me.userControlDataGrideaReason.DataGrid.DisplayLayout.Override.AllowDelete = DefaultableBoolean.False
        Me.userControlDataGrideaReason.DataGrid.DisplayLayout.Override.AllowUpdate = DefaultableBoolean.False
        Me.userControlDataGrideaReason.DataGrid.DisplayLayout.Override.AllowAddNew = AllowAddNew.No
        Me.userControlDataGrideaReason.DataGrid.DisplayLayout.Override.AllowRowFiltering = DefaultableBoolean.True
        Me.userControlDataGrideaReason.DataGrid.DisplayLayout.Override.HeaderClickAction = HeaderClickAction.SortSingle

        Me.FillData()
    End Sub

    Private Sub Select_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        SelectHandler(sender, e)
    End Sub

    Public Overridable Sub FillData()
        Try
            ' The grid is always filled with "Fill", whatever value FillMethod was given.
            Dim fillByMethod As String = m_FillByMethod
            userControlDataGrideaReason.FillMethod = "Fill"
            userControlDataGrideaReason.Fill()

            ' The cast must match the mode. SELECT_ needs an eaReasonSelectionListWorkItem, and
            ' any other mode needs an eaReasonWorkWithWorkItem. A mismatch throws
            ' InvalidCastException, which the Catch below does not handle.
            If m_WorkWithMode = Deklarit.Practices.CompositeUI.WorkWithMode.Select Then
                ' Reassigned after every fill so the WorkItem always holds the DataSet behind the
                ' current grid contents.
                CType(m_Controller.WorkItem, eaReasonSelectionListWorkItem).DataSet = Me.userControlDataGrideaReason.DataView.Table.DataSet
            Else
                CType(m_Controller.WorkItem, eaReasonWorkWithWorkItem).DataSet = Me.userControlDataGrideaReason.DataView.Table.DataSet
            End If

        Catch ex As Deklarit.Exception
            ' Only Deklarit.Exception is turned into a message; every other exception propagates
            ' to the caller.
            ShowMessage(ex.Message)
        End Try
    End Sub

#End Region

#Region "Aux Methods"

    ''' <summary>
    ''' Prefers the column named by fieldSuperTypeName and falls back to fieldName. m_FillByRow must
    ''' be set and must contain one of the two columns, or the lookup throws.
    ''' </summary>
    Private Function GetValueFromRow(ByVal fieldSuperTypeName As String, ByVal fieldName As String) As Object

        If m_FillByRow.Table.Columns.Contains(fieldSuperTypeName) Then
            Return m_FillByRow.Item(fieldSuperTypeName)
        Else
            Return m_FillByRow.Item(fieldName)
        End If

    End Function

    Private Sub ShowMessage(ByVal msg As String)
        MessageBox.Show(msg, smartPartInfo1.Description, MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

#End Region

#Region "DataGrid DoubleClickRow "

    Private Sub DataGrid_DoubleClickRow(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.DoubleClickRowEventArgs)
        ' Double-clicks that arrive while the grid is still loading are ignored.
        If Me.userControlDataGrideaReason.DataGrid.GridLoading Then Return
        ' Both an active row and an active cell are required before the default action runs.
        If Me.userControlDataGrideaReason.DataGrid.ActiveRow IsNot Nothing AndAlso Me.userControlDataGrideaReason.DataGrid.ActiveCell IsNot Nothing Then
            DefaultAction()
        End If
    End Sub

    ''' <summary>
    ''' In work-with mode the default action is Update. It runs only when the WorkItem is active and
    ''' a row is current.
    ''' </summary>
    Private Sub DefaultAction()
        If InValidState() Then
            m_Controller.Update(Me.CurrentDataRow)
        End If
    End Sub

    Private Sub DataGrid_SetFocus()
        ' Activates the first row only when the grid has rows, so an empty grid keeps focus where
        ' it was.
        If Me.userControlDataGrideaReason.DataGrid.Rows.Count > 0 AndAlso Not Me.userControlDataGrideaReason.DataGrid.Rows(0) Is Nothing Then
            'Just to be sure the the focus is in the grid or
            'the current row when doubleclick from another control.
            Me.userControlDataGrideaReason.DataGrid.Rows(0).Activate()
        End If
    End Sub

#End Region

#Region "Handle EventBroker"

    ''' <summary>
    ''' Handles the BusinessComponentUpdated event
    ''' published on one Insert, Update or Delete request
    ''' when the action is successfull and the Business
    ''' Object component has been updated.
    ''' </summary>
    ''' <param name="sender">
    ''' An object that send the information 
    ''' about the occurred action.
    ''' </param>
    ''' <param name="args">
    ''' A ComponentActionEventArgs object with 
    ''' the information about the action.
    ''' </param>
    ''' <remarks>
    ''' Refreshes the data grid to view the new record 
    ''' or view the data without the action 
    ''' deteted rows.
    ''' </remarks>
    <EventSubscription("topic://NetAdvantage/BusinessComponentUpdated/eaReason", Thread:=ThreadOption.UserInterface)> _
    Public Sub RefreshGrid(ByVal sender As Object, ByVal args As Deklarit.Practices.CompositeUI.ComponentEventArgs)
        ' ThreadOption.UserInterface marshals this onto the UI thread, so the grid can be refilled
        ' here. The whole list is reloaded, whichever record was inserted, updated or deleted.
        FillData()
    End Sub

#End Region

#Region "Actions: FILL, REFRESH, INSERT, UPDATE, DELETE, VIEW, COPY, PRINT, EXPORT TO EXCEL, SELECT"

#Region "Fill"
    <LocalCommandHandler("FillAll")> _
    Public Sub FillAll(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Commands are ignored unless the WorkItem is active.
        If m_Controller.WorkItem.Status = WorkItemStatus.Active Then
            Dim fillByPage As Boolean = Me.userControlDataGrideaReason.DataGrid.FillByPage
            ' Paging is switched off for this one fill and then restored. FillData catches only
            ' Deklarit.Exception, so any other exception leaves FillByPage False.
            Me.userControlDataGrideaReason.DataGrid.FillByPage = False
            Try
                FillData()
            Finally
                Me.userControlDataGrideaReason.DataGrid.FillByPage = fillByPage
            End Try
        End If
    End Sub
#End Region

#Region "Refresh"
    <LocalCommandHandler("Refresh")> _
    Public Sub RefreshHandler(ByVal sender As Object, ByVal e As System.EventArgs)
        If m_Controller.WorkItem.Status = WorkItemStatus.Active Then
            FillData()
        End If
    End Sub
#End Region

#Region "Insert"

    ''' <summary>
    ''' Handles the 'Insert' event on the 'LOCAL' publication map
    ''' </summary>
    ''' <remarks>
    ''' Starts the Insert process on the eaReasonWorkWith
    ''' controller (Business logic for ADD method. 
    ''' The action returns if the user cancel the process, 
    ''' otherwise a save message is showed and 
    ''' if the user confirms it, then the new record is 
    ''' save in the database
    ''' </remarks>
    <LocalCommandHandler("Insert")> _
    Public Sub InsertHandler(ByVal sender As Object, ByVal e As System.EventArgs)
        If m_Controller.WorkItem.Status = WorkItemStatus.Active Then
            ' Insert needs no current row, so it checks only the WorkItem status.
            m_Controller.Insert(m_FillByRow)
        End If
    End Sub
#End Region

#Region "Update"

    ''' <summary>
    ''' Handles the 'Update' event on the 'LOCAL' publication map
    ''' </summary>
    ''' <remarks>
    ''' Starts the Update process on the eaReasonWorkWith 
    ''' controller (Business logic for UPDATE method. 
    ''' The action returns if the user cancel the process 
    ''' otherwise a save message is showed and 
    ''' if the user confirms it, then the record modifications are 
    ''' save in the database
    ''' </remarks>
    <LocalCommandHandler("Update")> _
    Public Sub UpdateHandler(ByVal sender As Object, ByVal e As System.EventArgs)
        ' InValidState returns True only when the WorkItem is active and a row is current, so the
        ' controller never receives Nothing here.
        If InValidState() Then
            m_Controller.Update(Me.CurrentDataRow)
        End If
    End Sub

#End Region

#Region "Delete"

    ''' <summary>
    ''' Handles the 'Delete' event on the 'LOCAL' publication map
    ''' </summary>
    ''' <remarks>
    ''' Starts the Delete process on the eaReasonWorkWith
    '''  controller (Business logic for DELETE method. 
    ''' The action returns if the user cancel the process or if
    '''  the rowstate of the selected row is Deleted or Detached,
    ''' otherwise a security confirmation is showed and 
    ''' if the user proceeds, then the record is 
    ''' deleted from the database
    ''' </remarks>
    <LocalCommandHandler("Delete")> _
    Public Sub DeleteHandler(ByVal sender As Object, ByVal e As System.EventArgs)
        If InValidState() Then
            m_Controller.Delete(Me.CurrentDataRow)
        End If
    End Sub

#End Region

#Region "View"
    <LocalCommandHandler("View")> _
    Public Sub View(ByVal sender As Object, ByVal e As System.EventArgs)
        If InValidState() Then
            m_Controller.View(Me.CurrentDataRow)
        End If
    End Sub
#End Region

#Region "Copy"
    <LocalCommandHandler("Copy")> _
    Public Sub CopyHandler(ByVal sender As Object, ByVal e As System.EventArgs)
        If InValidState() Then
            m_Controller.Copy(Me.CurrentDataRow)
        End If
    End Sub
#End Region

#Region "Export to Excel"

    ''' <summary>
    ''' Handles the 'Export Excel' event on the 'LOCAL' publication map
    ''' </summary>
    ''' <remarks>
    ''' Export to Excel the data grid content through the usage of 
    ''' the <seealso cref="UltraGridExcelExporter">
    ''' UltraGridExcelExporter</seealso> InfraGistics object.
    ''' The excel file is saved where the user chooses and then opened
    ''' with the eaReason information
    ''' </remarks>
    <LocalCommandHandler("ExportExcel")> _
    Public Sub ExportExcelHandler(ByVal sender As Object, ByVal e As System.EventArgs)
        If m_Controller.WorkItem.Status = WorkItemStatus.Active Then

            Using sfdl As New System.Windows.Forms.SaveFileDialog

            sfdl.DefaultExt = "xls"
            ' The filter offers only .xls files, so the chosen name carries that extension.
            sfdl.Filter = "Excel file (*.xls)|*.xls"

            If sfdl.ShowDialog = DialogResult.OK Then

                Dim ultraGridExcelExporter1 As New Infragistics.Win.UltraWinGrid.ExcelExport.UltraGridExcelExporter
                ultraGridExcelExporter1.Export(Me.userControlDataGrideaReason.DataGrid, sfdl.FileName)

                ' Opens the exported file with whatever application the shell associates with
                ' .xls.
                System.Diagnostics.Process.Start(sfdl.FileName)

            End If
            End Using
        End If
    End Sub

#End Region

#Region "Print"

    ''' <summary>
    ''' Handles the 'Print' event on the 'LOCAL' publication map
    ''' </summary>
    ''' <remarks>
    ''' Prints the data grid content through the usage of 
    ''' the <seealso cref="UltraGridPrintDocument">
    ''' UltraGridPrintDocument</seealso> InfraGistics object.
    ''' A print preview dialog is showed for the grid content
    ''' </remarks>
    <LocalCommandHandler("Print")> _
    Public Sub PrintHandler(ByVal sender As Object, ByVal e As System.EventArgs)
        ' The preview dialog is bound to the print document on the first Print only. The designer
        ' has already pointed ultraGridPrintDocument1 at the inner grid.
        If IsNothing(ultraPrintPreviewDialog1.Document) Then
            Me.ultraPrintPreviewDialog1.Document = Me.ultraGridPrintDocument1
            Me.ultraPrintPreviewDialog1.Name = "ultraPrintPreviewDialog1"
            Me.ultraPrintPreviewDialog1.Document.DocumentName = ""
            Me.ultraPrintPreviewDialog1.Text = ""
        End If

        If m_Controller.WorkItem.Status = WorkItemStatus.Active Then
            ' Shown modally with this control as owner.
            ultraPrintPreviewDialog1.ShowDialog(Me)
        End If

    End Sub

#End Region

#Region "Select"

    <LocalCommandHandler("Select")> _
    Public Sub SelectHandler(ByVal sender As Object, ByVal e As System.EventArgs)
        If InValidState() Then
            ' Nothing happens when no row is current. In select mode a double-click anywhere on the
            ' grid also reaches this handler through Select_Click.
            m_RowSelected = Me.CurrentDataRow

            '** Gets the Dialog form and the Result value
            Me.ParentForm.DialogResult = DialogResult.OK
        End If
    End Sub

#End Region

#End Region

#Region "Change Controller Current Row"

    ''' <summary>
    ''' Handles the 'AfterRowActivate' event on the UltraWinGrid datagrid
    ''' </summary>
    ''' <remarks>
    ''' Changes the current row reference on the eaReasonWorkWithController
    ''' controller. Used in the CopyHandler method  
    ''' </remarks>
    Private Sub DataGrid_AfterRowActivate(ByVal sender As Object, ByVal e As System.EventArgs)
        ' When no row is current, the controller keeps its previous CurrentRow instead of being
        ' cleared.
        If Me.CurrentDataRow IsNot Nothing Then
            m_Controller.CurrentRow = Me.CurrentDataRow
        End If

    End Sub

#End Region

#Region "InValidState Property /And CurrentDataRow Property"

    ''' <summary>
    ''' Gest if the the control is in a valid state to proceed
    ''' with the actions as INSER, UPDATE, DELETE or VIEW
    ''' </summary>
    ''' <value>
    ''' </value>
    ''' <returns>
    ''' A Boolean value that indicates if the the control is in a valid state
    ''' </returns>
    ''' <remarks>
    ''' Some actions as INSERT deletes the previous handlers from the WorkItem. 
    ''' This can cause some exceptions as <seealso cref="ArgumentNullException"></seealso>
    ''' and <seealso cref="KeyNotFoundException"></seealso>
    ''' </remarks>
    Private Function InValidState() As Boolean
        Return (m_Controller.WorkItem.Status = WorkItemStatus.Active AndAlso CurrentDataRow IsNot Nothing)
    End Function

    ''' <summary>
    ''' Get the current datarow selected in the datagrid
    ''' </summary>
    ''' <value>
    ''' </value>
    ''' <returns>
    ''' A System.Data.DataRow that represents the current datarow
    ''' selected in the datagrid
    ''' </returns>
    Private ReadOnly Property CurrentDataRow() As DataRow
        Get
            ' -1 means no current row. The index is applied to the inner control's DataView,
            ' matching eaReasonUserDataGrid.CurrentDataRow.
            If Me.userControlDataGrideaReason.DataGrid.CurrentRowIndex = -1 Then
                Return Nothing
            Else
                Return Me.userControlDataGrideaReason.DataView(Me.userControlDataGrideaReason.DataGrid.CurrentRowIndex).Row
            End If
        End Get
    End Property

#End Region


End Class
End Namespace
