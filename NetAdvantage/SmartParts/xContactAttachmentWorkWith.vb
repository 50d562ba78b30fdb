' Shows xContactAttachment rows in a grid as a CompositeUI smart part, used either to browse and
' edit them or, in Select mode, to pick one row and close the host form. The host sets
' WorkWithMode, FillMethod and FillByRow before the control loads, because Load reads the mode to
' wire double-click behaviour and then calls FillData. FillData picks the grid's fill method and
' filter value, fills the grid, and hands the grid's DataSet to the controller's work item.
' Command handlers act on the grid's current row through the injected controller, and only while
' its work item is active. Publications on the BusinessComponentUpdated topic refill the grid.
Imports System.ComponentModel
Imports System.Data

Imports Microsoft.VisualBasic
Imports Microsoft.Practices.CompositeUI
Imports Microsoft.Practices.CompositeUI.EventBroker
Imports Microsoft.Practices.ObjectBuilder
Imports Deklarit.Practices.CompositeUI
Imports Microsoft.Practices.CompositeUI.SmartParts
Imports Deklarit.Practices.CompositeUI.Services
Imports Deklarit.Practices.CompositeUI.NetAdvantage.Services
Imports ZenlaRix
Imports Deklarit.Resources

Namespace SmartParts
<SmartPart()> _
Public Class xContactAttachmentWorkWith
    Inherits System.Windows.Forms.UserControl
    Implements Microsoft.Practices.CompositeUI.SmartParts.ISmartPartInfoProvider
    Implements IFilteredView

#Region "Variables"
    ''' <summary>
    ''' Title and description shown by the workspace; SetSmartPartInfoInformation rewrites it, and
    ''' ShowMessage uses its description as the message box caption.
    ''' </summary>
    Dim smartPartInfo1 As Microsoft.Practices.CompositeUI.SmartParts.SmartPartInfo
    ''' <summary>
    ''' Wraps smartPartInfo1 so GetSmartPartInfo can answer requests by info type.
    ''' </summary>
    Dim infoProvider As Microsoft.Practices.CompositeUI.SmartParts.SmartPartInfoProvider
    ''' <summary>
    ''' Injected through the Controller property; FillData and every command handler dereference it,
    ''' so it must be set before any of them run.
    ''' </summary>
    Private m_Controller As NetAdvantage.Controllers.xContactAttachmentWorkWithController
#End Region

#Region "Constructors"
    Sub New()
        InitializeComponent()
        ' Title and description start identical; both are replaced once WorkWithMode or FillByRow
        ' is assigned.
        smartPartInfo1 = New Microsoft.Practices.CompositeUI.SmartParts.SmartPartInfo( _
            String.Format(Resources.WorkWithTitle, StringResources.xContactAttachmentDescription), _
           String.Format(Resources.WorkWithTitle, StringResources.xContactAttachmentDescription))
        infoProvider = New Microsoft.Practices.CompositeUI.SmartParts.SmartPartInfoProvider
        infoProvider.Items.Add(smartPartInfo1)
        ' register event handlers
        AddHandler Me.userControlDataGridxContactAttachment.DataGrid.AfterRowActivate, AddressOf DataGrid_AfterRowActivate
    End Sub
    Public Function GetSmartPartInfo(ByVal smartPartInfoType As System.Type) As Microsoft.Practices.CompositeUI.SmartParts.ISmartPartInfo Implements Microsoft.Practices.CompositeUI.SmartParts.ISmartPartInfoProvider.GetSmartPartInfo
        ' Returns whatever the provider holds for the requested type; only smartPartInfo1 is ever
        ' added.
        Return infoProvider.GetSmartPartInfo(smartPartInfoType)
    End Function

#End Region

#Region "Controles"
    ''' <summary>
    ''' CreateNew makes the object builder create a fresh controller for this view and inject it
    ''' here.
    ''' </summary>
    <CreateNew()> _
    Public Property Controller() As NetAdvantage.Controllers.xContactAttachmentWorkWithController
        Set(ByVal Value As NetAdvantage.Controllers.xContactAttachmentWorkWithController)
            m_Controller = Value
        End Set
        Get
            Return m_Controller
        End Get
    End Property
#End Region

#Region "Declarations"
    ''' <summary>
    ''' Runs after build-up, so m_Controller is already injected; registers a selected-rows service
    ''' over this grid in the controller's work item under the ISelectedRowsProviderService key.
    ''' </summary>
    <Deklarit.Practices.CompositeUI.BuilderStrategies.OnBuiltUp()> _
    Public Sub AddSelectedRowProviderService()
        Dim _service As UltraGridSelectedRowsProviderService(Of xContactAttachmentDataSet) = _
                New UltraGridSelectedRowsProviderService(Of xContactAttachmentDataSet)( _
                        userControlDataGridxContactAttachment.DataGrid)

        m_Controller.WorkItem.Services.Add(GetType(ISelectedRowsProviderService), _
                _service)
    End Sub

    Private m_WorkWithMode As WorkWithMode
    Private m_RowSelected As System.Data.DataRow
    ''' <summary>
    ''' An empty or unknown name falls to the plain "Fill" branch in FillData.
    ''' </summary>
    Private m_FillByMethod As String = ""
    ''' <summary>
    ''' Parent row that supplies the filter value; it must be set whenever m_FillByMethod names a
    ''' FillBy method, since GetValueFromRow reads from it directly.
    ''' </summary>
    Private m_FillByRow As System.Data.DataRow

    ''' <summary>
    ''' Setting the mode re-titles the smart part at once; it must also be set before Load to choose
    ''' the double-click handler.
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
    Public WriteOnly Property FillByRow() As System.Data.DataRow Implements IFilteredView.FillByRow
        Set(ByVal Value As System.Data.DataRow)
            m_FillByRow = Value
            SetSmartPartInfoInformation()
        End Set
    End Property
    ''' <summary>
    ''' Set only by SelectHandler, so it stays Nothing until a row has been chosen.
    ''' </summary>
    Public ReadOnly Property SelectedRow() As System.Data.DataRow Implements IFilteredView.SelectedRow
        Get
            Return m_RowSelected
        End Get
    End Property

    ''' <summary>
    ''' In Select mode the title becomes the Select resource followed by " xContactAttachment ",
    ''' otherwise the Workwith resource; the description is copied from it so dialog captions match.
    ''' </summary>
    Private Sub SetSmartPartInfoInformation()
        If Me.m_WorkWithMode = Deklarit.Practices.CompositeUI.WorkWithMode.Select Then
            smartPartInfo1.Title = String.Format("{0} xContactAttachment ", Resources.Select)
        Else
            smartPartInfo1.Title = String.Format("{0} xContactAttachment ", Resources.Workwith)
        End If
        smartPartInfo1.Description = smartPartInfo1.Title
    End Sub

    ''' <summary>
    ''' Handlers are attached here rather than in the constructor because the mode is only known
    ''' after the host has set it.
    ''' </summary>
    Private Sub xContactAttachmentWorkWith_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If Me.m_WorkWithMode = Deklarit.Practices.CompositeUI.WorkWithMode.Select Then
            AddHandler Me.userControlDataGridxContactAttachment.DataGrid.DoubleClick, AddressOf Me.Select_Click
        Else
            AddHandler Me.userControlDataGridxContactAttachment.DataGrid.DoubleClickRow, AddressOf DataGrid_DoubleClickRow
        End If

        ' The grid is read-only for deletes, edits and new rows; changes go through the controller
        ' commands instead, while filtering and single-column sorting stay on.
        userControlDataGridxContactAttachment.DataGrid.DisplayLayout.Override.AllowDelete = Infragistics.Win.DefaultableBoolean.False
        userControlDataGridxContactAttachment.DataGrid.DisplayLayout.Override.AllowUpdate = Infragistics.Win.DefaultableBoolean.False
        userControlDataGridxContactAttachment.DataGrid.DisplayLayout.Override.AllowAddNew = Infragistics.Win.UltraWinGrid.AllowAddNew.No
        userControlDataGridxContactAttachment.DataGrid.DisplayLayout.Override.AllowRowFiltering = Infragistics.Win.DefaultableBoolean.True
        userControlDataGridxContactAttachment.DataGrid.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortSingle
        FillData()
    End Sub

    Private Sub Select_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        SelectHandler(sender, e)
    End Sub
#End Region

#Region "Methods"
    ''' <summary>
    ''' Sets FillMethod and its parameter, fills, then publishes the DataSet to the work item. Only
    ''' Deklarit.Exception is caught and shown; any other exception propagates to the caller.
    ''' </summary>
    Public Overridable Sub FillData()
        Try
            Select Case m_FillByMethod
                Case "FillByContactID"
                    FillFillByContactID()
                Case "FillByAttachmentTypeID"
                    FillFillByAttachmentTypeID()
                Case Else
                    userControlDataGridxContactAttachment.FillMethod = "Fill"
            End Select
            ' Fill runs with whichever FillMethod and filter value the Select Case just set.
            userControlDataGridxContactAttachment.Fill()
            ' The cast depends on the mode: Select mode expects an
            ' xContactAttachmentSelectionListWorkItem and any other mode an
            ' xContactAttachmentWorkWithWorkItem. A mismatched pairing throws
            ' InvalidCastException, which this Catch does not handle.
            If m_WorkWithMode = Deklarit.Practices.CompositeUI.WorkWithMode.Select Then
                CType(m_Controller.WorkItem, WorkItems.xContactAttachmentSelectionListWorkItem).DataSet = userControlDataGridxContactAttachment.DataView.Table.DataSet()
            Else
                CType(m_Controller.WorkItem, WorkItems.xContactAttachmentWorkWithWorkItem).DataSet = userControlDataGridxContactAttachment.DataView.Table.DataSet()
            End If
        Catch ex As Deklarit.Exception
            ShowMessage(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Filters by the parent row's ContactID and, if the description obtained for m_FillByRow is
    ''' empty, titles the form with the id. For ContactID 42, GridCaption is ",42 ", and
    ''' Substring(1) gives "42 " after the For resource.
    ''' </summary>
    Private Sub FillFillByContactID()
        Dim GridCaption As String = ""
        Me.userControlDataGridxContactAttachment.FillMethod = "FillByContactID"
        ' CLng requires a numeric value; DBNull in the parent row makes it throw.
        Me.userControlDataGridxContactAttachment.FillByContactIDContactID = CLng(GetValueFromRow("ContactID", "ContactID"))
        GridCaption += "," + Me.userControlDataGridxContactAttachment.FillByContactIDContactID.ToString() + " "
        If FormHelperClass.GetDescription(m_FillByRow).Length = 0 Then
            If m_WorkWithMode = Deklarit.Practices.CompositeUI.WorkWithMode.Select Then
                Me.Text = Resources.Select + "xContactAttachment " + Resources.For + " " + GridCaption.Substring(1)
            Else
                Me.Text = Resources.Workwith + "xContactAttachment " + Resources.For + " " + GridCaption.Substring(1)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Same pattern as FillFillByContactID, keyed on AttachmentTypeID instead.
    ''' </summary>
    Private Sub FillFillByAttachmentTypeID()
        Dim GridCaption As String = ""
        Me.userControlDataGridxContactAttachment.FillMethod = "FillByAttachmentTypeID"
        Me.userControlDataGridxContactAttachment.FillByAttachmentTypeIDAttachmentTypeID = CLng(GetValueFromRow("AttachmentTypeID", "AttachmentTypeID"))
        GridCaption += "," + Me.userControlDataGridxContactAttachment.FillByAttachmentTypeIDAttachmentTypeID.ToString() + " "
        If FormHelperClass.GetDescription(m_FillByRow).Length = 0 Then
            If m_WorkWithMode = Deklarit.Practices.CompositeUI.WorkWithMode.Select Then
                Me.Text = Resources.Select + "xContactAttachment " + Resources.For + " " + GridCaption.Substring(1)
            Else
                Me.Text = Resources.Workwith + "xContactAttachment " + Resources.For + " " + GridCaption.Substring(1)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Prefers the fieldSuperTypeName column and falls back to fieldName; both callers pass the
    ''' same name, so this is a direct lookup. A column absent in both makes the indexer throw.
    ''' </summary>
    Private Function GetValueFromRow(ByVal fieldSuperTypeName As String, ByVal fieldName As String) As Object
        If m_FillByRow.Table.Columns.Contains(fieldSuperTypeName) Then
            Return m_FillByRow(fieldSuperTypeName)
        Else
            Return m_FillByRow(fieldName)
        End If
    End Function

    Private Sub ShowMessage(ByVal msg As String)
        MessageBox.Show(msg, smartPartInfo1.Description, MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
    End Sub

    ''' <summary>
    ''' Ignores double-clicks while the grid is loading and any that leave no active row or active
    ''' cell.
    ''' </summary>
    Private Sub DataGrid_DoubleClickRow(ByVal sender As System.Object, ByVal e As Infragistics.Win.UltraWinGrid.DoubleClickRowEventArgs)
        If userControlDataGridxContactAttachment.DataGrid.GridLoading Then
            Return
        End If
        If Not userControlDataGridxContactAttachment.DataGrid.ActiveRow Is Nothing AndAlso Not userControlDataGridxContactAttachment.DataGrid.ActiveCell Is Nothing Then
            DefaultAction()
        End If
    End Sub
    ''' <summary>
    ''' Same action as the Update command: opens the current row for editing through the controller.
    ''' </summary>
    Private Sub DefaultAction()
        If InValidState() Then
            m_Controller.Update(Me.CurrentDataRow)

        End If
    End Sub
    ''' <summary>
    ''' Activating row 0 raises AfterRowActivate, which pushes that row to the controller; an empty
    ''' grid is left alone.
    ''' </summary>
    Private Sub DataGrid_SetFocus()
        If userControlDataGridxContactAttachment.DataGrid.Rows.Count > 0 AndAlso Not userControlDataGridxContactAttachment.DataGrid.Rows(0) Is Nothing Then
            userControlDataGridxContactAttachment.DataGrid.Rows(0).Activate()
        End If
    End Sub

    ''' <summary>
    ''' Delivered on the UI thread because the handler refills grid controls; every publication
    ''' triggers a full refill regardless of sender.
    ''' </summary>
    <EventSubscription("topic://NetAdvantage/BusinessComponentUpdated/xContactAttachment", Thread:=ThreadOption.UserInterface)> _
    Public Sub RefreshGrid(ByVal sender As Object, ByVal args As ComponentEventArgs)
        FillData()
    End Sub

    ''' <summary>
    ''' Turns paging off so the fill loads every row, and Finally restores the earlier setting even
    ''' if FillData throws.
    ''' </summary>
    <LocalCommandHandler("FillAll")> _
    Public Sub FillAll(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If Me.m_Controller.WorkItem.Status = Microsoft.Practices.CompositeUI.WorkItemStatus.Active Then
            Dim oldFillByPage As Boolean = Me.userControlDataGridxContactAttachment.DataGrid.FillByPage
            Me.userControlDataGridxContactAttachment.DataGrid.FillByPage = False
            Try
                FillData()
            Finally
                Me.userControlDataGridxContactAttachment.DataGrid.FillByPage = oldFillByPage
            End Try
        End If
    End Sub

    <LocalCommandHandler("Refresh")> _
    Public Sub RefreshHandler(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If Me.m_Controller.WorkItem.Status = Microsoft.Practices.CompositeUI.WorkItemStatus.Active Then
            FillData()
        End If
    End Sub

    ''' <summary>
    ''' Passes the filter row, which is Nothing when the view was opened without one.
    ''' </summary>
    <LocalCommandHandler("Insert")> _
    Public Sub InsertHandler(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If Me.m_Controller.WorkItem.Status = Microsoft.Practices.CompositeUI.WorkItemStatus.Active Then
            m_Controller.Insert(Me.m_FillByRow)
        End If
    End Sub

    <LocalCommandHandler("Update")> _
    Public Sub UpdateHandler(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If InValidState() Then
            m_Controller.Update(Me.CurrentDataRow)
        End If
    End Sub

    ''' <summary>
    ''' Like Update, View and Copy, acts only when InValidState holds, so an inactive work item or
    ''' no current row makes it a no-op.
    ''' </summary>
    <LocalCommandHandler("Delete")> _
    Public Sub DeleteHandler(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If InValidState() Then
            m_Controller.Delete(Me.CurrentDataRow)
        End If
    End Sub

    <LocalCommandHandler("View")> _
    Public Sub View(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If InValidState() Then
            m_Controller.View(Me.CurrentDataRow)
        End If
    End Sub

    <LocalCommandHandler("Copy")> _
    Public Sub CopyHandler(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If InValidState() Then
            m_Controller.Copy(Me.CurrentDataRow)
        End If
    End Sub

    ''' <summary>
    ''' Cancelling the dialog does nothing; on OK the grid is exported to the chosen .xls file,
    ''' which Process.Start then opens with its associated application.
    ''' </summary>
    <LocalCommandHandler("ExportExcel")> _
    Public Sub ExportExcelHandler(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If m_Controller.WorkItem.Status = Microsoft.Practices.CompositeUI.WorkItemStatus.Active Then
            Using dlgSaveExcel As New SaveFileDialog
            dlgSaveExcel.DefaultExt = "xls"
            dlgSaveExcel.Filter = "Excel file (*.xls)|*.xls"
            If dlgSaveExcel.ShowDialog() = Windows.Forms.DialogResult.OK Then
                Dim export As New Infragistics.Win.UltraWinGrid.ExcelExport.UltraGridExcelExporter()
                export.Export(Me.userControlDataGridxContactAttachment.DataGrid, dlgSaveExcel.FileName)

                Process.Start(dlgSaveExcel.FileName)
            End If
            End Using
        End If
    End Sub

    ''' <summary>
    ''' The preview dialog is wired to the grid print document on first use, even when the work item
    ''' is inactive; the preview is shown only when it is active.
    ''' </summary>
    <LocalCommandHandler("Print")> _
    Public Sub PrintHandler(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If IsNothing(Me.ultraPrintPreviewDialog1.Document) Then
            Me.ultraPrintPreviewDialog1.Document = Me.ultraGridPrintDocument1
            Me.ultraPrintPreviewDialog1.Name = "ultraPrintPreviewDialog1"
            Me.ultraPrintPreviewDialog1.Document.DocumentName = ""
            Me.ultraPrintPreviewDialog1.Text = ""
        End If
        If m_Controller.WorkItem.Status = Microsoft.Practices.CompositeUI.WorkItemStatus.Active Then
            Me.ultraPrintPreviewDialog1.ShowDialog(Me)
        End If
    End Sub

    ''' <summary>
    ''' Setting the parent form's DialogResult closes a modally shown form, after which the caller
    ''' reads SelectedRow; a control with no ParentForm throws here.
    ''' </summary>
    <LocalCommandHandler("Select")> _
    Public Sub SelectHandler(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If InValidState() Then
            m_RowSelected = Me.CurrentDataRow
            Me.ParentForm.DialogResult = Windows.Forms.DialogResult.OK
        End If
    End Sub

    ''' <summary>
    ''' An activation with no current row leaves the controller's previous CurrentRow unchanged.
    ''' </summary>
    Private Sub DataGrid_AfterRowActivate(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If CurrentDataRow IsNot Nothing Then
            m_Controller.CurrentRow = Me.CurrentDataRow
        End If
    End Sub
    ''' <summary>
    ''' Returns True only when the work item is active and a current row exists; the row-based
    ''' commands all gate on it.
    ''' </summary>
    Private Function InValidState() As Boolean
        Return m_Controller.WorkItem.Status = Microsoft.Practices.CompositeUI.WorkItemStatus.Active AndAlso Me.CurrentDataRow IsNot Nothing
    End Function
#End Region

#Region "Properties"
    ''' <summary>
    ''' Maps the grid's CurrentRowIndex into the DataView: -1 yields Nothing, while index 3 yields
    ''' DataView(3).Row.
    ''' </summary>
    Private ReadOnly Property CurrentDataRow() As System.Data.DataRow
        Get
            If userControlDataGridxContactAttachment.DataGrid.CurrentRowIndex = -1 Then
                Return Nothing
            Else
                Return userControlDataGridxContactAttachment.DataView(userControlDataGridxContactAttachment.DataGrid.CurrentRowIndex).Row
            End If
        End Get
    End Property
#End Region

End Class
End Namespace
