' Shows overdue-maintenance rows in a read-only grid that users can filter, group and sort, either
' as a work-with list or as a selection list. The constructor builds the smart-part info. Once
' Controller is injected, a selected-rows service over the grid is registered in the controller's
' work item. On load, the mode decides how double-clicks are wired. FillData then fills the grid
' and hands its DataSet to the work item, cast to the type that matches the mode. Local commands
' refill, export, print or select, and each checks that the work item is active before acting.
Option Strict Off
Option Explicit On
Imports Microsoft.Practices.CompositeUI
Imports Microsoft.Practices.CompositeUI.Forms
Imports Microsoft.Practices.CompositeUI.WorkItems
Imports Microsoft.Practices.CompositeUI.Commands
Imports Microsoft.Practices.CompositeUI.EventBroker
Imports Microsoft.Practices.CompositeUI.SmartParts
Imports Microsoft.Practices.ObjectBuilder
Imports System.Windows.Forms
Imports System.Drawing
Imports DeKlarit.Win.Helper
Imports System.ComponentModel
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinEditors
Imports Infragistics.Windows
Imports Infragistics.Win.UltraWinStatusBar
Imports Infragistics.Win.UltraWinToolbars
Imports Infragistics.Win.UltraWinDock
Imports Deklarit.Practices.CompositeUI
Imports NetAdvantage.Presenters
Imports NetAdvantage.Controllers
Imports NetAdvantage.WorkItems
Imports Infragistics.Win.UltraWinMaskedEdit
Imports Deklarit.Practices.CompositeUI.NetAdvantage.Attributes


Namespace SmartParts
<Global.Microsoft.Practices.CompositeUI.SmartParts.SmartPartAttribute()> _
Partial Public Class vwMaintenanceOverdueUserControl
    Implements ISmartPartInfoProvider, IFilteredView

#Region " Declarations "
    ''' <summary>
    ''' Read when the control loads, to choose the double-click wiring, and on every FillData call,
    ''' to choose the work-item type, so it must be set before the control loads.
    ''' </summary>
    Private m_WorkWithMode As WorkWithMode
    Private m_RowSelected As DataRow
    Private m_FillByMethod As String = ""
    Private m_FillByRow As DataRow

    ''' <summary>
    ''' Wraps smartPartInfo1. The setters below change that object in place, so the provider hands
    ''' out the updated title without being rebuilt.
    ''' </summary>
    Private infoProvider As SmartPartInfoProvider
#End Region

#Region " Constructor "

    Public Sub New()
        MyBase.New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()
        ' This initial title and description last only until WorkWithMode or FillByRow is
        ' assigned. Either setter replaces them through SetSmartPartInfoInformation.
        smartPartInfo1 = New SmartPartInfo(Deklarit.Resources.Resources.Providerfor & " " & StringResources.vwMaintenanceOverdueDescription, _
                                         Deklarit.Resources.Resources.WorkWithTitle & " " & StringResources.vwMaintenanceOverdueDescription)
        infoProvider = New SmartPartInfoProvider()
        infoProvider.Items.Add(smartPartInfo1)
        ' Wired in every mode, unlike the double-click handlers, which are chosen at load time.
        AddHandler userControlDataGridvwMaintenanceOverdue.DataGrid.AfterRowActivate, AddressOf DataGrid_AfterRowActivate
        Localize()
    End Sub

#End Region

#Region " Localization "
    Private Sub Localize()
    End Sub
#End Region

#Region " Public "
    Public Function GetSmartPartInfo(ByVal smartPartInfoType As System.Type) As Microsoft.Practices.CompositeUI.SmartParts.ISmartPartInfo Implements Microsoft.Practices.CompositeUI.SmartParts.ISmartPartInfoProvider.GetSmartPartInfo
        Return infoProvider.GetSmartPartInfo(smartPartInfoType)
    End Function
#End Region

#Region " Controller "
    Private m_Controller As eaAssetController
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
    ''' Needs Controller and its WorkItem to be set already. The service is registered under the
    ''' ISelectedRowsProviderService type, so other parts of the same work item can read the grid's
    ''' selected rows through it.
    ''' </summary>
    <Deklarit.Practices.CompositeUI.BuilderStrategies.OnBuiltUp()> Public Sub AddSelectedRowProviderService()
        Dim Service As New Deklarit.Practices.CompositeUI.NetAdvantage.Services.UltraGridSelectedRowsProviderService(Of ZenlaRix.vwMaintenanceOverdueDataSet)(userControlDataGridvwMaintenanceOverdue.DataGrid)
        Controller.WorkItem.Services.Add(GetType(Deklarit.Practices.CompositeUI.Services.ISelectedRowsProviderService), Service)
    End Sub

#End Region

#Region " Properties "
    Public WriteOnly Property WorkWithMode() As Deklarit.Practices.CompositeUI.WorkWithMode Implements Deklarit.Practices.CompositeUI.IFilteredView.WorkWithMode
        Set(ByVal Value As Deklarit.Practices.CompositeUI.WorkWithMode)
            m_WorkWithMode = Value
            SetSmartPartInfoInformation()
        End Set
    End Property

    WriteOnly Property FillMethod() As String Implements Deklarit.Practices.CompositeUI.IFilteredView.FillMethod
        Set(ByVal Value As String)
            m_FillByMethod = Value
        End Set
    End Property

    ''' <summary>
    ''' Also rebuilds the title, even though the title text depends only on the mode.
    ''' </summary>
    Public WriteOnly Property FillByRow() As DataRow Implements Deklarit.Practices.CompositeUI.IFilteredView.FillByRow
        Set(ByVal Value As DataRow)
            m_FillByRow = Value
            SetSmartPartInfoInformation()
        End Set
    End Property

    Public ReadOnly Property SelectedRow() As DataRow Implements Deklarit.Practices.CompositeUI.IFilteredView.SelectedRow
        Get
            Return m_RowSelected
        End Get
    End Property

    ''' <summary>
    ''' In Selection mode the title becomes the Select resource followed by " eaAsset ". In any
    ''' other mode it uses Workwith. The description copies the title, and ShowMessage uses it as
    ''' the message-box caption.
    ''' </summary>
    Private Sub SetSmartPartInfoInformation()

        If m_WorkWithMode = Deklarit.Practices.CompositeUI.WorkWithMode.Selection Then
            Me.smartPartInfo1.Title = String.Format("{0} eaAsset ", Deklarit.Resources.Resources.Select)
        Else
            Me.smartPartInfo1.Title = String.Format("{0} eaAsset ", Deklarit.Resources.Resources.Workwith)
        End If

        Me.smartPartInfo1.Description = Me.smartPartInfo1.Title
    End Sub

#End Region

#Region " Private "
    ''' <summary>
    ''' The mode is checked only here, so changing WorkWithMode after load does not rewire the
    ''' handlers. In Selection mode a plain DoubleClick goes through Select_Click to SelectHandler,
    ''' which can close the host form.
    ''' </summary>
    Private Sub vwMaintenanceOverdueUserControl_Load(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If Not m_WorkWithMode = Deklarit.Practices.CompositeUI.WorkWithMode.Selection Then
            AddHandler userControlDataGridvwMaintenanceOverdue.DataGrid.DoubleClickRow, AddressOf DataGrid_DoubleClickRow
        Else
            AddHandler Me.userControlDataGridvwMaintenanceOverdue.DataGrid.DoubleClick, AddressOf Select_Click
        End If

        ' Locks the grid against deleting, editing and adding rows. It keeps row filtering,
        ' enables grouping by column, and makes a header click sort by that one column.
        Me.userControlDataGridvwMaintenanceOverdue.DataGrid.DisplayLayout.Override.AllowDelete = DefaultableBoolean.False
        Me.userControlDataGridvwMaintenanceOverdue.DataGrid.DisplayLayout.Override.AllowUpdate = DefaultableBoolean.False
        Me.userControlDataGridvwMaintenanceOverdue.DataGrid.DisplayLayout.Override.AllowAddNew = AllowAddNew.No
        Me.userControlDataGridvwMaintenanceOverdue.DataGrid.DisplayLayout.Override.AllowRowFiltering = DefaultableBoolean.True
        Me.userControlDataGridvwMaintenanceOverdue.DataGrid.DisplayLayout.ViewStyleBand = ViewStyleBand.OutlookGroupBy
        Me.userControlDataGridvwMaintenanceOverdue.DataGrid.DisplayLayout.Override.HeaderClickAction = HeaderClickAction.SortSingle

        LoadDefault()
        ' Paged filling is the default here. FillAll turns it off only for the duration of its own
        ' fill.
        Me.userControlDataGridvwMaintenanceOverdue.DataGrid.FillByPage = True
        FillData()
    End Sub

    Private Sub LoadDefault()
    End Sub

    Private Sub Select_Click(ByVal sender As Object, ByVal e As EventArgs)
        SelectHandler(sender, e)
    End Sub

    ''' <summary>
    ''' The fill runs first, then the DataSet behind the grid's DataView is published to the work
    ''' item. Only Deklarit.Exception is caught. A failed DirectCast raises InvalidCastException,
    ''' which passes up to the caller.
    ''' </summary>
    Overridable Sub FillData()
        Try
            userControlDataGridvwMaintenanceOverdue.Fill()
            If m_WorkWithMode = Deklarit.Practices.CompositeUI.WorkWithMode.Selection Then
                DirectCast(Controller.WorkItem, eaAssetSelectionListWorkItem).DataSet = userControlDataGridvwMaintenanceOverdue.DataView.Table.DataSet
            Else
                DirectCast(Controller.WorkItem, vwMaintenanceOverdueWorkWithWorkItem).DataSet = userControlDataGridvwMaintenanceOverdue.DataView.Table.DataSet
            End If
        Catch ex As Deklarit.Exception
            ' Shown as an information box captioned with the smart part's description.
            ShowMessage(ex.Message)
        End Try
    End Sub

    Private Sub ShowMessage(ByVal msg As String)
        System.Windows.Forms.MessageBox.Show(msg, Me.smartPartInfo1.Description, MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    ''' <summary>
    ''' Selecting all text on entry means the first keystroke replaces the whole value.
    ''' </summary>
    Private Sub numericEditor_Enter(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim numEditor As UltraNumericEditor = DirectCast(sender, UltraNumericEditor)
        numEditor.SelectAll()
    End Sub

    Private Function GetParameterRow() As DataRow
        Return Nothing
    End Function

    Public Shared Function GetParameterDataTable() As DataTable
        Return Nothing
    End Function

    Private Sub DataGrid_DoubleClickRow(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.DoubleClickRowEventArgs)
    End Sub

    Private Sub DefaultAction()
    End Sub

    ''' <summary>
    ''' Activates the first row only when the grid has at least one row.
    ''' </summary>
    Private Sub DataGrid_SetFocus()
        If userControlDataGridvwMaintenanceOverdue.DataGrid.Rows.Count > 0 AndAlso userControlDataGridvwMaintenanceOverdue.DataGrid.Rows(0) Is Nothing = False Then
            userControlDataGridvwMaintenanceOverdue.DataGrid.Rows(0).Activate()
        End If
    End Sub
#End Region

#Region " Local Handlers "
    ''' <summary>
    ''' Refills without checking the work-item status, unlike the Refresh command below.
    ''' </summary>
    Public Sub RefreshGrid(ByVal sender As Object, ByVal args As Deklarit.Practices.CompositeUI.ComponentEventArgs)
        FillData()
    End Sub

    <LocalCommandHandler("FillAll")> _
    Public Sub FillAll(ByVal sender As Object, ByVal e As EventArgs)
        ' Commands routed to this handler while the work item is not active do nothing.
        If Me.Controller.WorkItem.Status = WorkItemStatus.Active Then
            ' The current FillByPage value is saved and then cleared, so FillData loads every row
            ' in one pass. The Finally block restores it even if FillData throws.
            Dim fillPage As Boolean = Me.userControlDataGridvwMaintenanceOverdue.DataGrid.FillByPage
            Me.userControlDataGridvwMaintenanceOverdue.DataGrid.FillByPage = False
            Try
                FillData()
            Finally
                Me.userControlDataGridvwMaintenanceOverdue.DataGrid.FillByPage = fillPage
            End Try
        End If
    End Sub

    <LocalCommandHandler("Refresh")> _
    Public Sub RefreshHandler(ByVal sender As Object, ByVal e As EventArgs)
        If Controller.WorkItem.Status = WorkItemStatus.Active Then
            FillData()
        End If
    End Sub

    <LocalCommandHandler("ExportExcel")> _
    Public Sub ExportExcelHandler(ByVal sender As Object, ByVal e As System.EventArgs)
        If Controller.WorkItem.Status = WorkItemStatus.Active Then
            Using dlg As New SaveFileDialog
            dlg.DefaultExt = "xls"
            dlg.Filter = "Excel file (*.xls)|*.xls"
            ' Cancelling the dialog skips both the export and the launch. The exporter is disposed
            ' before Process.Start opens the file with whatever program is associated with .xls.
            If dlg.ShowDialog = DialogResult.OK Then
                Using UGEE As New Infragistics.Win.UltraWinGrid.ExcelExport.UltraGridExcelExporter
                UGEE.Export(Me.userControlDataGridvwMaintenanceOverdue.DataGrid, dlg.FileName)
                End Using
                ' Open the Excel spreadsheet that was just created.
                System.Diagnostics.Process.Start(dlg.FileName)
            End If
            End Using
        End If
    End Sub

    <LocalCommandHandler("Print")> _
    Public Sub PrintHandler(ByVal sender As Object, ByVal e As EventArgs)
        ' The preview dialog is set up on the first Print call and reused after that. This setup
        ' runs even while the work item is inactive; only showing the dialog is gated.
        If IsNothing(ultraPrintPreviewDialog1.Document) = True Then
            ultraPrintPreviewDialog1.Document = Me.ultraGridPrintDocument1
            ultraPrintPreviewDialog1.Name = "ultraPrintPreviewDialog1"
            ultraPrintPreviewDialog1.Document.DocumentName = ""
            ultraPrintPreviewDialog1.Text = ""
        End If
        If Controller.WorkItem.Status = WorkItemStatus.Active Then
            ultraPrintPreviewDialog1.ShowDialog(Me)
        End If
    End Sub

    <LocalCommandHandler("Select")> _
    Public Sub SelectHandler(ByVal sender As Object, ByVal e As EventArgs)
        ' Requires an active work item and a current grid row. Otherwise nothing is stored and the
        ' form stays open.
        If InValidState() Then
            m_RowSelected = CurrentDataRow
            ' Setting DialogResult on a modally shown parent form closes it with OK, and the
            ' caller can then read the chosen row through SelectedRow.
            Me.ParentForm.DialogResult = DialogResult.OK
        End If
    End Sub

    Private Sub DataGrid_AfterRowActivate(ByVal sender As Object, ByVal e As EventArgs)
        If CurrentDataRow Is Nothing = False Then
        End If
    End Sub


    Private Function InValidState() As Boolean
        ' Guards SelectHandler, whether it is reached through the Select command or, in Selection
        ' mode, through a double-click.
        Return Controller.WorkItem.Status = WorkItemStatus.Active AndAlso CurrentDataRow Is Nothing = False
    End Function
#End Region

#Region " Properties "
    Private ReadOnly Property CurrentDataRow() As DataRow
        Get
            ' A CurrentRowIndex of -1 means there is no current row, so Nothing is returned and
            ' InValidState fails.
            If userControlDataGridvwMaintenanceOverdue.DataGrid.CurrentRowIndex = -1 Then Return Nothing
            ' The grid's row index is applied to the DataView, not the table. For example, index 2
            ' returns the third row in the view's current order, and its underlying DataRow is
            ' what callers receive.
            Return userControlDataGridvwMaintenanceOverdue.DataView(userControlDataGridvwMaintenanceOverdue.DataGrid.CurrentRowIndex).Row
        End Get
    End Property
#End Region

End Class
End Namespace
