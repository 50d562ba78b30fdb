' Shows xConfigurations rows in a read-only grid, either for browsing and maintaining records or
' for picking one row in a modal dialog. The constructor builds the title info and hooks row
' activation so that the controller's CurrentRow follows the grid. After ObjectBuilder injects the
' controller, AddSelectedRowProviderService publishes the grid as the work item's selected-rows
' service. The host must set WorkWithMode before Load, because Load uses it to choose which
' double-click event to wire and FillData uses it to choose which work item type to cast to. Every
' reload (commands, load and the business-component-updated event) goes through FillData, and row
' commands act on the row at the grid's current index.
Imports NetAdvantage.Controls
Imports NetAdvantage.WorkItems
Imports NetAdvantage.Controllers
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinGrid.ExcelExport

Imports Microsoft.Practices.CompositeUI.EventBroker
Imports Microsoft.Practices.CompositeUI.SmartParts

Imports Deklarit.Practices.CompositeUI
Imports Deklarit.Practices.CompositeUI.BuilderStrategies
Imports Deklarit.Practices.CompositeUI.Services
Imports Deklarit.Practices.CompositeUI.NetAdvantage.Services

Imports ZenlaRix


Namespace SmartParts
    ''' <summary>
    ''' The Work With screen of xConfigurations. In Select mode it exposes the chosen row through SelectedRow
    ''' and closes the parent form with OK. Otherwise double-clicks and commands go through the
    ''' controller.
    ''' </summary>
    <SmartPart()> _
    Public Class xConfigurationsWorkWith
        Inherits System.Windows.Forms.UserControl
        Implements ISmartPartInfoProvider, IFilteredView


#Region "  ISmartPartInfoProvider Members "
        ''' <summary>
        ''' Holds the single title and description entry that infoProvider returns.
        ''' SetSmartPartInfoInformation rewrites its Title and Description in place whenever the
        ''' mode or the filter row is assigned.
        ''' </summary>
        Dim smartPartInfo1 As Microsoft.Practices.CompositeUI.SmartParts.SmartPartInfo
        Dim infoProvider As Microsoft.Practices.CompositeUI.SmartParts.SmartPartInfoProvider

        ''' <summary>
        ''' Delegates to infoProvider, whose only item is smartPartInfo1, so the workspace sees
        ''' whatever title SetSmartPartInfoInformation last wrote.
        ''' </summary>
        Public Function GetSmartPartInfo(ByVal smartPartInfoType As System.Type) As Microsoft.Practices.CompositeUI.SmartParts.ISmartPartInfo Implements Microsoft.Practices.CompositeUI.SmartParts.ISmartPartInfoProvider.GetSmartPartInfo
            Return infoProvider.GetSmartPartInfo(smartPartInfoType)
        End Function

#End Region

#Region "Constructor"
        Public Sub New()
            MyBase.New()

            'This call is required by the WinForm Designer.
            InitializeComponent()

            'smartpart info
            smartPartInfo1 = New SmartPartInfo(String.Format(Deklarit.Resources.Resources.WorkWithTitle, StringResources.xConfigurationsDescription), _
                                                String.Format(Deklarit.Resources.Resources.WorkWithTitle, StringResources.xConfigurationsDescription))
            ' The provider is created after smartPartInfo1 and gets it as its only item. Both
            ' title and description start as the WorkWithTitle format filled with the entity
            ' description.
            infoProvider = New SmartPartInfoProvider
            infoProvider.Items.Add(smartPartInfo1)

            ' Every row activation reaches the controller, including those during the first fill.
            AddHandler userControlDataGridxConfigurations.DataGrid.AfterRowActivate, AddressOf DataGrid_AfterRowActivate

        End Sub
#End Region


#Region "Controller"
        ''' <summary>
        ''' Assigned by ObjectBuilder through the Controller property. Load, FillData and every
        ''' command handler dereference it, so it must be set before the control loads.
        ''' </summary>
        Private m_Controller As xConfigurationsWorkWithController
        ''' <summary>
        ''' ObjectBuilder injects a new controller when the part is built.
        ''' </summary>
        <Microsoft.Practices.ObjectBuilder.CreateNew()> _
        Public Property Controller() As xConfigurationsWorkWithController
            Get
                Return m_Controller
            End Get
            Set(ByVal Value As xConfigurationsWorkWithController)
                m_Controller = Value
            End Set
        End Property
#End Region

#Region "Services to be added "
        'this subroutine will add the service ISelectedRowsProviderService implemented by UltraGridSelectedRowsProviderService
        <OnBuiltUp()> _
        Public Sub AddSelectedRowProviderService()
            ' The service reads the selection straight from this grid, so other parts in the work
            ' item can get the selected rows through ISelectedRowsProviderService without
            ' referencing this control.
            Dim wiService As UltraGridSelectedRowsProviderService(Of ZenlaRix.xConfigurationsDataSet) = New UltraGridSelectedRowsProviderService(Of ZenlaRix.xConfigurationsDataSet)(Me.userControlDataGridxConfigurations.DataGrid)
            ' Runs from OnBuiltUp, after the CreateNew controller has been injected, so
            ' m_Controller and its WorkItem are available here.
            m_Controller.WorkItem.Services.Add(GetType(ISelectedRowsProviderService), wiService)
        End Sub
#End Region

#Region "User inputs for properties "
        ''' <summary>
        ''' Read at Load and on every FillData call. It must therefore be assigned before the
        ''' control loads, and a later change does not rewire the double-click handlers.
        ''' </summary>
        Dim m_WorkWithMode As WorkWithMode
        Public WriteOnly Property WorkWithMode() As WorkWithMode Implements IFilteredView.WorkWithMode
            Set(ByVal Value As WorkWithMode)
                m_WorkWithMode = Value
                SetSmartPartInfoInformation()
            End Set
        End Property

        Dim m_FillByMethod As String = ""
        Public WriteOnly Property FillMethod() As String Implements IFilteredView.FillMethod
            Set(ByVal Value As String)
                m_FillByMethod = Value
            End Set
        End Property

        ''' <summary>
        ''' Filter row supplied by the caller. InsertHandler passes it on to the controller so that
        ''' a new record can take its key values.
        ''' </summary>
        Dim m_FillByRow As System.Data.DataRow
        Public WriteOnly Property FillByRow() As System.Data.DataRow Implements IFilteredView.FillByRow
            Set(ByVal Value As System.Data.DataRow)
                m_FillByRow = Value
                SetSmartPartInfoInformation()
            End Set
        End Property

        ''' <summary>
        ''' Set only by SelectHandler, and stays Nothing if the parent dialog closes any other way.
        ''' Callers should read it after the dialog returns OK.
        ''' </summary>
        Dim m_RowSelected As System.Data.DataRow
        Public ReadOnly Property SelectedRow() As System.Data.DataRow Implements IFilteredView.SelectedRow
            Get
                Return m_RowSelected
            End Get
        End Property
#End Region

#Region "Event Handlers"
        ''' <summary>
        ''' The title depends only on the mode: Select gives the Select resource followed by "
        ''' xConfigurations ", and any other mode gives the Workwith resource. Description copies
        ''' Title, so ShowMessage captions always match the current title.
        ''' </summary>
        Private Sub SetSmartPartInfoInformation()
            If m_WorkWithMode = Deklarit.Practices.CompositeUI.WorkWithMode.Select Then
                smartPartInfo1.Title = String.Format("{0} xConfigurations ", Deklarit.Resources.Resources.Select)
            Else
                smartPartInfo1.Title = String.Format("{0} xConfigurations ", Deklarit.Resources.Resources.Workwith)
            End If
            smartPartInfo1.Description = smartPartInfo1.Title
        End Sub

        ''' <summary>
        ''' Wiring is decided once, from the mode at load. Select mode hooks the plain DoubleClick
        ''' to pick a row, while the other modes hook DoubleClickRow to open the row for update.
        ''' </summary>
        Private Sub xConfigurationsWorkWith_Load(ByVal sender As System.Object, ByVal e As System.EventArgs)
            If m_WorkWithMode = Deklarit.Practices.CompositeUI.WorkWithMode.Select Then
                AddHandler Me.userControlDataGridxConfigurations.DataGrid.DoubleClick, AddressOf Select_Click
            Else
                AddHandler Me.userControlDataGridxConfigurations.DataGrid.DoubleClickRow, AddressOf DataGrid_DoubleClickRow
            End If

            ' The grid itself never edits, deletes or adds rows; those go through the controller
            ' commands. Row filtering and single-column sorting on header click stay available.
            Me.userControlDataGridxConfigurations.DataGrid.DisplayLayout.Override.AllowDelete = Infragistics.Win.DefaultableBoolean.False
            Me.userControlDataGridxConfigurations.DataGrid.DisplayLayout.Override.AllowUpdate = Infragistics.Win.DefaultableBoolean.False
            Me.userControlDataGridxConfigurations.DataGrid.DisplayLayout.Override.AllowAddNew = Infragistics.Win.UltraWinGrid.AllowAddNew.No
            Me.userControlDataGridxConfigurations.DataGrid.DisplayLayout.Override.AllowRowFiltering = Infragistics.Win.DefaultableBoolean.True
            Me.userControlDataGridxConfigurations.DataGrid.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortSingle
            FillData()
        End Sub

        ''' <summary>
        ''' Adapts the grid's DoubleClick to the Select command, so in Select mode a double-click
        ''' behaves exactly like the Select command, including its active-work-item and current-row
        ''' checks.
        ''' </summary>
        Private Sub Select_Click(ByVal sender As Object, ByVal e As EventArgs)
            SelectHandler(sender, e)
        End Sub

        ''' <summary>
        ''' Always fills with "Fill": no caller opens this list filtered. The loaded DataSet is then
        ''' handed to the work item. Only Deklarit.Exception is caught and shown; other exceptions
        ''' propagate to the caller.
        ''' </summary>
        Public Overridable Sub FillData()
            Try
                userControlDataGridxConfigurations.FillMethod = "Fill"
                userControlDataGridxConfigurations.Fill()

                ' The DataSet behind the grid's DataView is handed over, so the work item holds
                ' the same instance the grid shows, not a copy.
                If m_WorkWithMode = Deklarit.Practices.CompositeUI.WorkWithMode.Select Then
                    ' The work item must match the mode, or this cast throws InvalidCastException.
                    CType(Controller.WorkItem, xConfigurationsSelectionListWorkItem).DataSet = userControlDataGridxConfigurations.DataView.Table.DataSet
                Else
                    CType(Controller.WorkItem, xConfigurationsWorkWithWorkItem).DataSet = userControlDataGridxConfigurations.DataView.Table.DataSet
                End If
            Catch ex As Deklarit.Exception
                ' The caption is smartPartInfo1.Description, which equals the current Select or
                ' Work With title.
                ShowMessage(ex.Message)
            End Try
        End Sub

        Private Sub ShowMessage(ByVal msg As String)
            MessageBox.Show(msg, smartPartInfo1.Description, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Sub

        Private Sub DataGrid_DoubleClickRow(ByVal sender As System.Object, ByVal e As Infragistics.Win.UltraWinGrid.DoubleClickRowEventArgs)
            ' Double-clicks are ignored while the grid is loading, and need an active row and cell.
            If Me.userControlDataGridxConfigurations.DataGrid.GridLoading Then
                'do nothing
            ElseIf Me.userControlDataGridxConfigurations.DataGrid.ActiveRow IsNot Nothing AndAlso Me.userControlDataGridxConfigurations.DataGrid.ActiveCell IsNot Nothing Then
                ' Routes to the same update path as the Update command.
                DefaultAction()
            End If
        End Sub

        Private Sub DefaultAction()
            ' Returns without action unless the work item is active and the grid has a current
            ' row.
            If InValidState Then m_Controller.Update(CurrentDataRow)
        End Sub

#Region "Local and EventBroker Handlers "

        ''' <summary>
        ''' Runs on the UI thread whenever the xConfigurations updated topic is published, reloading
        ''' the whole list so that edits saved elsewhere appear here. Unlike the commands, it
        ''' reloads whatever the work item status is.
        ''' </summary>
        <EventSubscription("topic://NetAdvantage/BusinessComponentUpdated/xConfigurations", Thread:=ThreadOption.UserInterface)> _
        Public Sub RefreshGrid(ByVal sender As Object, ByVal args As ComponentEventArgs)
            FillData()
        End Sub

        <LocalCommandHandler("FillAll")> _
        Public Sub FillAll(ByVal sender As Object, ByVal e As System.EventArgs)
            ' Commands in this region do nothing unless the work item is active.
            If m_Controller.WorkItem.Status = Microsoft.Practices.CompositeUI.WorkItemStatus.Active Then
                ' Paging is switched off only for this fill, then restored to the previous setting.
                Dim tmpFillByPage As Boolean = Me.userControlDataGridxConfigurations.DataGrid.FillByPage
                Me.userControlDataGridxConfigurations.DataGrid.FillByPage = False
                Try
                    FillData()
                Finally
                    ' The Finally block restores the earlier paging setting even when FillData
                    ' throws an exception other than Deklarit.Exception.
                    Me.userControlDataGridxConfigurations.DataGrid.FillByPage = tmpFillByPage
                End Try
            End If
        End Sub

        <LocalCommandHandler("Refresh")> _
        Public Sub RefreshHandler(ByVal sender As Object, ByVal e As System.EventArgs)
            If m_Controller.WorkItem.Status = Microsoft.Practices.CompositeUI.WorkItemStatus.Active Then
                FillData()
            End If
        End Sub

        <LocalCommandHandler("Insert")> _
        Public Sub InsertHandler(ByVal sender As Object, ByVal e As System.EventArgs)
            If m_Controller.WorkItem.Status = Microsoft.Practices.CompositeUI.WorkItemStatus.Active Then
                ' The filter row gives a new record its keys; it is Nothing on an unfiltered list.
                m_Controller.Insert(m_FillByRow)
            End If
        End Sub

        <LocalCommandHandler("Update")> _
        Public Sub UpdateHandler(ByVal sender As Object, ByVal e As System.EventArgs)
            ' Update, Delete, View and Copy all send the single DataRow at the grid's current
            ' index, not every selected row.
            If InValidState Then m_Controller.Update(CurrentDataRow)
        End Sub

        <LocalCommandHandler("Delete")> _
        Public Sub DeleteHandler(ByVal sender As Object, ByVal e As System.EventArgs)
            If InValidState Then m_Controller.Delete(CurrentDataRow)
        End Sub

        <LocalCommandHandler("View")> _
        Public Sub View(ByVal sender As Object, ByVal e As System.EventArgs)
            If InValidState Then m_Controller.View(CurrentDataRow)
        End Sub

        <LocalCommandHandler("Copy")> _
        Public Sub CopyHandler(ByVal sender As Object, ByVal e As System.EventArgs)
            If InValidState Then m_Controller.Copy(CurrentDataRow)
        End Sub

        <LocalCommandHandler("ExportExcel")> _
        Public Sub ExportExcelHandler(ByVal sender As Object, ByVal e As System.EventArgs)
            If m_Controller.WorkItem.Status = Microsoft.Practices.CompositeUI.WorkItemStatus.Active Then
                'define the save file dialog
                Using fileDialog As FileDialog = New SaveFileDialog
                ' With xls as the default extension, a file name typed without an extension is
                ' saved as .xls.
                fileDialog.DefaultExt = "xls"
                fileDialog.Filter = "Excel file (*.xls)|*.xls"
                If fileDialog.ShowDialog() = DialogResult.OK Then
                    Dim objUltraExcelExport As UltraGridExcelExporter
                    objUltraExcelExport = New UltraGridExcelExporter
                    ' Exports from the grid control rather than from the DataSet, then opens the
                    ' saved file with the program associated with its extension.
                    objUltraExcelExport.Export(Me.userControlDataGridxConfigurations.DataGrid, fileDialog.FileName)
                    System.Diagnostics.Process.Start(fileDialog.FileName)
                End If
                End Using
            End If
        End Sub

        <LocalCommandHandler("Print")> _
        Public Sub PrintHandler(ByVal sender As Object, ByVal e As System.EventArgs)
            ' The preview is wired to the grid print document on first use.
            If IsNothing(ultraPrintPreviewDialog1.Document) Then
                ' The dialog is wired even when the work item is inactive; the status check below
                ' only guards showing it. Later prints reuse the same document.
                ultraPrintPreviewDialog1.Document = ultraGridPrintDocument1
                ultraPrintPreviewDialog1.Name = "ultraPrintPreviewDialog1"
                ultraPrintPreviewDialog1.Document.DocumentName = ""
                ultraPrintPreviewDialog1.Text = ""
            End If
            If m_Controller.WorkItem.Status = Microsoft.Practices.CompositeUI.WorkItemStatus.Active Then
                ' Shown modally, with this control as its owner.
                ultraPrintPreviewDialog1.ShowDialog(Me)
            End If
        End Sub


        <LocalCommandHandler("Select")> _
        Public Sub SelectHandler(ByVal sender As Object, ByVal e As System.EventArgs)
            If InValidState() Then
                ' Nothing happens when no row is current. Setting DialogResult closes the
                ' modal parent form, so this part must be hosted on a form.
                m_RowSelected = CurrentDataRow
                Me.ParentForm.DialogResult = DialogResult.OK
            End If
        End Sub

#Region "Synchronization with Controller "
        ''' <summary>
        ''' Keeps the controller's CurrentRow in step with the grid. An activation with no current
        ''' index leaves the controller's previous CurrentRow in place.
        ''' </summary>
        Private Sub DataGrid_AfterRowActivate(ByVal sender As Object, ByVal e As System.EventArgs)
            If Not CurrentDataRow Is Nothing Then
                m_Controller.CurrentRow = CurrentDataRow
            End If
        End Sub
#End Region

#End Region

#Region "Helper Methods"
        ''' <summary>
        ''' True only when the work item is active and a current row exists. Update, Delete, View
        ''' and Copy require both.
        ''' </summary>
        Private Function InValidState() As Boolean
            ' AndAlso short-circuits, so CurrentDataRow is not read when the work item is
            ' inactive.
            Return m_Controller.WorkItem.Status = Microsoft.Practices.CompositeUI.WorkItemStatus.Active AndAlso CurrentDataRow IsNot Nothing
        End Function

        Private ReadOnly Property CurrentDataRow() As System.Data.DataRow
            Get
                ' -1 means the grid has no current row. Any other value indexes the DataView, so
                ' it counts rows in the view's order. For example, index 2 returns the Row behind
                ' the view's third entry.
                If userControlDataGridxConfigurations.DataGrid.CurrentRowIndex = -1 Then
                    Return Nothing
                Else
                    Return userControlDataGridxConfigurations.DataView(userControlDataGridxConfigurations.DataGrid.CurrentRowIndex).Row
                End If
            End Get
        End Property

#End Region

#End Region
    End Class
End Namespace
