' A user control that lists discrepancy records in a read-only grid, either as a browse-and-edit
' list or as a selection list whose chosen row is handed back to a modal dialog. The framework
' injects the controller and then sets the mode, fill method and filter row through the
' filtered-view interface. FillData then loads the grid, filtered by a location or status value
' taken from the filter row or left unfiltered, and stores the loaded dataset on the controller's
' work item. Command handlers act only while that work item is active, and the row-based ones also
' need a current grid row. Row activation keeps the controller's current row in step with the
' grid, and a business-component-updated event reloads it.
Imports Deklarit.Resources
Imports Microsoft.Practices.CompositeUI.SmartParts
Imports Microsoft.Practices.CompositeUI
Imports Microsoft.Practices.CompositeUI.EventBroker
Imports Deklarit.Practices.CompositeUI
Imports Deklarit.Practices.CompositeUI.BuilderStrategies
Imports Deklarit.Configuration

Namespace SmartParts
<SmartPart()> _
Public Class eaDiscrepancyWorkWith
    Inherits System.Windows.Forms.UserControl
    Implements Deklarit.Practices.CompositeUI.IFilteredView
    Implements Microsoft.Practices.CompositeUI.SmartParts.ISmartPartInfoProvider

    ''' <summary>
    ''' Holds the workspace title and description; SetSmartPartInfoInformation rewrites both
    ''' whenever the mode or the filter row is assigned.
    ''' </summary>
    Private smartPartInfo1 As SmartPartInfo
#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
        ' Title and description start out identical and are replaced once the framework sets
        ' WorkWithMode.
        smartPartInfo1 = New SmartPartInfo(String.Format(Deklarit.Resources.Resources.WorkWithTitle, StringResources.eaDiscrepancyDescription), String.Format(Deklarit.Resources.Resources.WorkWithTitle, StringResources.eaDiscrepancyDescription))
        ' The provider wraps the single info object so GetSmartPartInfo can answer by requested
        ' type.
        infoProvider = New SmartPartInfoProvider
        infoProvider.Items.Add(smartPartInfo1)
        ' Subscribing right after InitializeComponent has created the grid means every row
        ' activation, from the first load on, reaches DataGrid_AfterRowActivate.
        AddHandler Me.userControlDataGrideaDiscrepancy.DataGrid.AfterRowActivate, AddressOf DataGrid_AfterRowActivate
        'Add any initialization after the InitializeComponent() call

    End Sub
    Private infoProvider As SmartPartInfoProvider

#End Region

    Public Function GetSmartPartInfo(ByVal smartPartInfoType As System.Type) As ISmartPartInfo Implements ISmartPartInfoProvider.GetSmartPartInfo
        Return Me.infoProvider.GetSmartPartInfo(smartPartInfoType)
    End Function

#Region "Constructor"


#End Region

#Region "Private Variables"

    ''' <summary>
    ''' Dereferenced without a null check by the service registration and by every command handler,
    ''' so the builder must inject it before any of them run.
    ''' </summary>
    Private m_Controller As Controllers.eaDiscrepancyWorkWithController

#End Region

#Region "Public Properties"

    ''' <summary>
    ''' CreateNew asks ObjectBuilder to build a fresh controller for this control rather than look
    ''' up an existing one.
    ''' </summary>
    <Microsoft.Practices.ObjectBuilder.CreateNew()> _
    Public Property Controller() As Controllers.eaDiscrepancyWorkWithController
        Get
            Return m_Controller
        End Get
        Set(ByVal Value As Controllers.eaDiscrepancyWorkWithController)
            m_Controller = Value
        End Set
    End Property

#End Region

#Region "Composite UI Application Block WorkItem Service"
    ''' <summary>
    ''' Runs after build-up, so the injected controller is available. It registers a service over
    ''' this grid's selected rows under ISelectedRowsProviderService in the controller's work item,
    ''' where other parts of that work item can find it by interface type.
    ''' </summary>
    <OnBuiltUp()> _
    Public Sub AddSelectedRowProviderService()
        Dim SelectedRowProviderService As Deklarit.Practices.CompositeUI.NetAdvantage.Services.UltraGridSelectedRowsProviderService(Of ZenlaRix.eaDiscrepancyDataSet)
        SelectedRowProviderService = New Deklarit.Practices.CompositeUI.NetAdvantage.Services.UltraGridSelectedRowsProviderService(Of ZenlaRix.eaDiscrepancyDataSet)(Me.userControlDataGrideaDiscrepancy.DataGrid)
        m_Controller.WorkItem.Services.Add(GetType(Deklarit.Practices.CompositeUI.Services.ISelectedRowsProviderService), SelectedRowProviderService)
    End Sub
#End Region

#Region "Private Variables"

    ''' <summary>
    ''' Select versus any other mode decides the double-click wiring, the title text and which work
    ''' item type FillData casts the controller's work item to.
    ''' </summary>
    Private m_WorkWithMode As Deklarit.Practices.CompositeUI.WorkWithMode
    Private m_RowSelected As DataRow
    ''' <summary>
    ''' Left empty, FillData takes the unfiltered "Fill" branch.
    ''' </summary>
    Private m_FillByMethod As String = ""
    ''' <summary>
    ''' Source of the filter value for the filtered fill methods, and passed to the controller on
    ''' Insert; it must be set whenever FillMethod names a filtered fill, because GetValueFromRow
    ''' reads it directly.
    ''' </summary>
    Private m_FillByRow As DataRow

#End Region

#Region "Public Members"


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

    Public WriteOnly Property FillByRow() As System.Data.DataRow Implements Deklarit.Practices.CompositeUI.IFilteredView.FillByRow
        Set(ByVal Value As System.Data.DataRow)
            m_FillByRow = Value
            ' The title depends only on the mode, so this call only reapplies it.
            SetSmartPartInfoInformation()
        End Set
    End Property

    Public ReadOnly Property SelectedRow() As DataRow Implements Deklarit.Practices.CompositeUI.IFilteredView.SelectedRow
        Get
            Return m_RowSelected
        End Get
    End Property
    ''' <summary>
    ''' In Select mode the title becomes the localized select text followed by " eaDiscrepancy ";
    ''' the description is copied from it so message box captions match.
    ''' </summary>
    Private Sub SetSmartPartInfoInformation()
        If m_WorkWithMode = Deklarit.Practices.CompositeUI.WorkWithMode.Select Then
            Me.smartPartInfo1.Title = String.Format("{0} eaDiscrepancy ", Deklarit.Resources.Resources.Select)
        Else
            Me.smartPartInfo1.Title = String.Format("{0} eaDiscrepancy ", Deklarit.Resources.Resources.Workwith)
        End If
        Me.smartPartInfo1.Description = Me.smartPartInfo1.Title
    End Sub
#End Region

#Region "Constant"


#End Region

#Region "Form Methods"

    ''' <summary>
    ''' In Select mode any double-click on the grid selects the current row and closes the dialog;
    ''' otherwise only a double-click on a row opens an update. The grid is then locked against
    ''' inline edits, because changes go through the controller commands, before the data is loaded.
    ''' </summary>
    Private Sub eaDiscrepancyWorkWith_Load(ByVal sender As Object, ByVal e As System.EventArgs)

        If m_WorkWithMode = Deklarit.Practices.CompositeUI.WorkWithMode.Select Then
            AddHandler Me.userControlDataGrideaDiscrepancy.DataGrid.DoubleClick, AddressOf Select_Click
        Else
            AddHandler Me.userControlDataGrideaDiscrepancy.DataGrid.DoubleClickRow, AddressOf DataGrid_DoubleClickRow
        End If

        Me.userControlDataGrideaDiscrepancy.DataGrid.DisplayLayout.Override.AllowDelete = Infragistics.Win.DefaultableBoolean.False
        Me.userControlDataGrideaDiscrepancy.DataGrid.DisplayLayout.Override.AllowUpdate = Infragistics.Win.DefaultableBoolean.False
        Me.userControlDataGrideaDiscrepancy.DataGrid.DisplayLayout.Override.AllowAddNew = Infragistics.Win.UltraWinGrid.AllowAddNew.No
        Me.userControlDataGrideaDiscrepancy.DataGrid.DisplayLayout.Override.AllowRowFiltering = Infragistics.Win.DefaultableBoolean.True
        Me.userControlDataGrideaDiscrepancy.DataGrid.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortSingle

        Me.FillData()
    End Sub

    Private Sub Select_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Me.SelectHandler(sender, e)
    End Sub

#End Region

#Region "Business Methods"
    ''' <summary>
    ''' The chosen branch sets the fill method name and its parameter on the grid control, and Fill
    ''' then runs that method. Only Deklarit exceptions are caught and shown in a message box; any
    ''' other exception propagates to the caller.
    ''' </summary>
    Public Overridable Sub FillData()
        Try
            Select Case m_FillByMethod
                Case "FillByLocationID"
                    FillFillByLocationID()
                Case "FillByDiscrepancyStatusID"
                    FillFillByDiscrepancyStatusID()
                Case Else
                    Me.userControlDataGrideaDiscrepancy.FillMethod = "Fill"
            End Select
            Me.userControlDataGrideaDiscrepancy.Fill()
            If m_WorkWithMode = Deklarit.Practices.CompositeUI.WorkWithMode.Select Then
                ' The cast must match the mode: a Select-mode view needs a selection-list work
                ' item, otherwise a work-with work item, or the cast throws.
                CType(m_Controller.WorkItem, WorkItems.eaDiscrepancySelectionListWorkItem).DataSet = Me.userControlDataGrideaDiscrepancy.DataView.Table.DataSet
            Else
                CType(m_Controller.WorkItem, WorkItems.eaDiscrepancyWorkWithWorkItem).DataSet = Me.userControlDataGrideaDiscrepancy.DataView.Table.DataSet
            End If

        Catch Ex As Deklarit.Exception
            ShowMessage(Ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Builds ParameterName as ",value " and Substring(1) strips the leading comma; for a
    ''' LocationID of 7 the text becomes ",7 " and then "7 ". The control text is replaced only when
    ''' FormHelperClass.GetDescription returns nothing for the filter row.
    ''' </summary>
    Private Sub FillFillByLocationID()
        Dim ParameterName As String = ""
        Me.userControlDataGrideaDiscrepancy.FillMethod = "FillByLocationID"
        userControlDataGrideaDiscrepancy.FillByLocationIDLocationID = GetValueFromRow("LocationID", "LocationID")
        ParameterName += "," + userControlDataGrideaDiscrepancy.FillByLocationIDLocationID.ToString() + " "
        If FormHelperClass.GetDescription(m_FillByRow).Length = 0 Then
            If m_WorkWithMode = Deklarit.Practices.CompositeUI.WorkWithMode.Select Then
                Me.Text = Deklarit.Resources.Resources.Select + "eaDiscrepancy " + Deklarit.Resources.Resources.For + " " + ParameterName.Substring(1)
            Else
                Me.Text = Deklarit.Resources.Resources.Workwith + "eaDiscrepancy " + Deklarit.Resources.Resources.For + " " + ParameterName.Substring(1)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Same steps as FillFillByLocationID, applied to the DiscrepancyStatusID column and fill
    ''' method.
    ''' </summary>
    Private Sub FillFillByDiscrepancyStatusID()
        Dim ParameterName As String = ""
        Me.userControlDataGrideaDiscrepancy.FillMethod = "FillByDiscrepancyStatusID"
        userControlDataGrideaDiscrepancy.FillByDiscrepancyStatusIDDiscrepancyStatusID = GetValueFromRow("DiscrepancyStatusID", "DiscrepancyStatusID")
        ParameterName += "," + userControlDataGrideaDiscrepancy.FillByDiscrepancyStatusIDDiscrepancyStatusID.ToString() + " "
        If FormHelperClass.GetDescription(m_FillByRow).Length = 0 Then
            If m_WorkWithMode = Deklarit.Practices.CompositeUI.WorkWithMode.Select Then
                Me.Text = Deklarit.Resources.Resources.Select + "eaDiscrepancy " + Deklarit.Resources.Resources.For + " " + ParameterName.Substring(1)
            Else
                Me.Text = Deklarit.Resources.Resources.Workwith + "eaDiscrepancy " + Deklarit.Resources.Resources.For + " " + ParameterName.Substring(1)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Prefers the column named by fieldSuperTypeName and falls back to fieldName. Both callers
    ''' pass the same name, so both branches read the same column, and if it is absent the DataRow
    ''' indexer throws.
    ''' </summary>
    Private Function GetValueFromRow(ByVal fieldSuperTypeName As String, ByVal fieldName As String) As Object
        If m_FillByRow.Table.Columns.Contains(fieldSuperTypeName) Then
            Return m_FillByRow(fieldSuperTypeName)
        Else
            Return m_FillByRow(fieldName)
        End If
    End Function

    Private Sub ShowMessage(ByVal msg As String)
        ' The caption comes from the description, so it follows the current mode.
        MessageBox.Show(msg, smartPartInfo1.Description, MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    ''' <summary>
    ''' Double-clicks are ignored while the grid is loading, and they also need both an active row
    ''' and an active cell before the default action runs.
    ''' </summary>
    Private Sub DataGrid_DoubleClickRow(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.DoubleClickRowEventArgs)
        If Me.userControlDataGrideaDiscrepancy.DataGrid.GridLoading Then
            Exit Sub
        End If
        If Not Me.userControlDataGrideaDiscrepancy.DataGrid.ActiveRow Is Nothing AndAlso Not Me.userControlDataGrideaDiscrepancy.DataGrid.ActiveCell Is Nothing Then
            Me.DefaultAction()
        End If
    End Sub

    ''' <summary>
    ''' Uses the same guard and controller call as the Update command.
    ''' </summary>
    Private Sub DefaultAction()
        If InValidState() Then
            m_Controller.Update(CurrentDataRow)
        End If

    End Sub
    ''' <summary>
    ''' Activating the first row raises AfterRowActivate, which pushes that row to the controller;
    ''' an empty grid leaves the activation unchanged.
    ''' </summary>
    Private Sub DataGrid_SetFocus()
        If Me.userControlDataGrideaDiscrepancy.DataGrid.Rows.Count > 0 AndAlso Me.userControlDataGrideaDiscrepancy.DataGrid.Rows(0) IsNot Nothing Then
            Me.userControlDataGrideaDiscrepancy.DataGrid.Rows(0).Activate()
        End If
    End Sub
#End Region

#Region "Public Events"

    ''' <summary>
    ''' Any publish on this topic reloads the grid, and ThreadOption.UserInterface makes the broker
    ''' deliver it on the UI thread that owns the grid.
    ''' </summary>
    <EventSubscription("topic://NetAdvantage/BusinessComponentUpdated/eaDiscrepancy", Thread:=ThreadOption.UserInterface)> _
    Public Sub RefreshGrid(ByVal sender As Object, ByVal args As Deklarit.Practices.CompositeUI.ComponentEventArgs)
        FillData()
    End Sub

#End Region

#Region "Local Command Handlers"

    ''' <summary>
    ''' Paging is switched off so FillData loads every row. The Finally block restores the previous
    ''' paging setting even when FillData throws an exception it does not catch.
    ''' </summary>
    <LocalCommandHandler("FillAll")> _
   Public Sub FillAll(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If Me.m_Controller.WorkItem.Status = WorkItemStatus.Active Then
            Dim FillByPage As Boolean
            FillByPage = Me.userControlDataGrideaDiscrepancy.DataGrid.FillByPage
            Me.userControlDataGrideaDiscrepancy.DataGrid.FillByPage = False
            Try
                FillData()
            Finally
                Me.userControlDataGrideaDiscrepancy.DataGrid.FillByPage = FillByPage
            End Try
        End If
    End Sub

    <LocalCommandHandler("Refresh")> _
    Public Sub RefreshHandler(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If Me.m_Controller.WorkItem.Status = WorkItemStatus.Active Then
            Me.FillData()
        End If
    End Sub

    <LocalCommandHandler("Insert")> _
    Public Sub InsertHandler(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If Me.m_Controller.WorkItem.Status = WorkItemStatus.Active Then
            ' The filter row goes to the controller with the insert request; it is Nothing when
            ' the view was opened unfiltered.
            m_Controller.Insert(m_FillByRow)
        End If
    End Sub

    <LocalCommandHandler("Update")> _
    Public Sub UpdateHandler(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If InValidState() Then
            m_Controller.Update(CurrentDataRow)
        End If
    End Sub

    <LocalCommandHandler("Delete")> _
    Public Sub DeleteHandler(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If InValidState() Then
            m_Controller.Delete(CurrentDataRow)
        End If
    End Sub

    <LocalCommandHandler("View")> _
    Public Sub View(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If InValidState() Then
            m_Controller.View(CurrentDataRow)
        End If
    End Sub

    <LocalCommandHandler("Copy")> _
    Public Sub CopyHandler(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If InValidState() Then
            m_Controller.Copy(CurrentDataRow)
        End If
    End Sub

    ''' <summary>
    ''' Exports the grid as currently displayed, with its filtering and sorting, to the chosen file.
    ''' It then opens that file with its shell association, and the Using block disposes the dialog
    ''' afterwards.
    ''' </summary>
    <LocalCommandHandler("ExportExcel")> _
    Public Sub ExportExcelHandler(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If m_Controller.WorkItem.Status = WorkItemStatus.Active Then
            Using SaveFileDialog As New Windows.Forms.SaveFileDialog
            SaveFileDialog.DefaultExt = "xls"
            SaveFileDialog.Filter = "Excel file (*.xls)|*.xls"
            If SaveFileDialog.ShowDialog = DialogResult.OK Then

                Dim excelExporter As Infragistics.Win.UltraWinGrid.ExcelExport.UltraGridExcelExporter
                excelExporter = New Infragistics.Win.UltraWinGrid.ExcelExport.UltraGridExcelExporter()
                excelExporter.Export(userControlDataGrideaDiscrepancy.DataGrid, SaveFileDialog.FileName)
                System.Diagnostics.Process.Start(SaveFileDialog.FileName)

            End If
            End Using
        End If
    End Sub

    <LocalCommandHandler("Print")> _
    Public Sub PrintHandler(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' The preview dialog is attached to the grid print document on first use only. This setup
        ' runs even when the work item is inactive, but the dialog is shown only while it is
        ' active.
        If IsNothing(Me.ultraPrintPreviewDialog1.Document) Then
            Me.ultraPrintPreviewDialog1.Document = Me.ultraGridPrintDocument1
            Me.ultraPrintPreviewDialog1.Name = "ultraPrintPreviewDialog1"
            Me.ultraPrintPreviewDialog1.Document.DocumentName = ""
            Me.ultraPrintPreviewDialog1.Text = ""
        End If

        If Me.m_Controller.WorkItem.Status = WorkItemStatus.Active Then
            Me.ultraPrintPreviewDialog1.ShowDialog(Me)
        End If
    End Sub

    <LocalCommandHandler("Select")> _
    Public Sub SelectHandler(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If InValidState() Then
            ' The caller reads it back through SelectedRow.
            m_RowSelected = Me.CurrentDataRow
            ' Setting DialogResult on the hosting form closes it when it is shown modally,
            ' returning OK to the code that opened it.
            CType(Me.ParentForm, System.Windows.Forms.Form).DialogResult = DialogResult.OK
        End If
    End Sub

    Private Sub DataGrid_AfterRowActivate(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Only non-null rows are pushed, so the controller keeps its previous row while the grid
        ' has no current row.
        If CurrentDataRow IsNot Nothing Then
            Me.m_Controller.CurrentRow = CurrentDataRow
        End If
    End Sub

    ''' <summary>
    ''' True only while the work item is active and the grid has a current row; it guards every
    ''' row-based command.
    ''' </summary>
    Private Function InValidState() As Boolean
        Return Me.m_Controller.WorkItem.Status = WorkItemStatus.Active AndAlso Not CurrentDataRow Is Nothing
    End Function

    ''' <summary>
    ''' A CurrentRowIndex of -1 means no current row. Otherwise the index is a position in the
    ''' DataView's current sort and filter order, so index 2 returns the DataRow behind the third
    ''' visible row.
    ''' </summary>
    Private ReadOnly Property CurrentDataRow() As DataRow
        Get
            If Me.userControlDataGrideaDiscrepancy.DataGrid.CurrentRowIndex = -1 Then
                Return Nothing
            Else
                Return Me.userControlDataGrideaDiscrepancy.DataView(Me.userControlDataGrideaDiscrepancy.DataGrid.CurrentRowIndex).Row
            End If
        End Get
    End Property

#End Region

End Class
End Namespace
