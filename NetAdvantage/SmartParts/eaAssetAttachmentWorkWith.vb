' Shows asset attachment rows in a grid for browsing and editing or, in select mode, for picking
' one row to hand back to a modal host. The host sets WorkWithMode, FillMethod and FillByRow
' through IFilteredView before the control loads, because Load reads the mode once to wire the
' double-click handler and then calls FillData. FillData picks the fill method by name, fills the
' grid and stores the resulting DataSet on the controller's work item. Toolbar commands act on the
' grid's current row through the controller, and only while the work item is active. A subscribed
' update topic triggers a refill, and row activation keeps the controller's CurrentRow in step
' with the grid.
Imports NetAdvantage.Controllers
Imports System.ComponentModel
Imports System.Runtime.Remoting
Imports Deklarit.Practices.CompositeUI.Services
Imports Microsoft.Practices.CompositeUI.Commands
Imports Deklarit.Practices.CompositeUI.BuilderStrategies
Imports Deklarit.Practices.CompositeUI.EventBroker
Imports Deklarit.Practices.CompositeUI
Imports ZenlaRix
Imports Deklarit.Practices.CompositeUI.NetAdvantage.Services
Imports Deklarit.Practices.CompositeUI.SmartParts
Imports Microsoft.Practices.CompositeUI.SmartParts
Imports Microsoft.Practices.CompositeUI
Imports Microsoft.Practices.CompositeUI.EventBroker
Imports Microsoft.Practices.ObjectBuilder
Imports NetAdvantage.WorkItems

Imports Infragistics.Win
Imports Infragistics.Win.Printing
Imports Infragistics.Win.UltraWinGrid
Imports System.Drawing.Printing

Namespace SmartParts
''' <summary>
''' Implements IFilteredView so a host can pass mode and filter row in and read the chosen row back
''' through SelectedRow.
''' </summary>
<SmartPart()> _
Public Class eaAssetAttachmentWorkWith
    Inherits System.Windows.Forms.UserControl
    Implements Deklarit.Practices.CompositeUI.IFilteredView
    Implements Microsoft.Practices.CompositeUI.SmartParts.ISmartPartInfoProvider

#Region " Windows Form Designer generated code "

    ''' <summary>
    ''' The smart part title starts as the work-with text and is rewritten by
    ''' SetSmartPartInfoInformation whenever WorkWithMode or FillByRow is set. AfterRowActivate is
    ''' hooked here for both modes, while the double-click handlers wait for Load.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

        smartPartInfo1 = New SmartPartInfo(String.Format(Deklarit.Resources.Resources.WorkWithTitle, StringResources.eaAssetAttachmentDescription), String.Format(Deklarit.Resources.Resources.WorkWithTitle, StringResources.eaAssetAttachmentDescription))
        infoProvider = New SmartPartInfoProvider
        infoProvider.Items.Add(smartPartInfo1)

        AddHandler Me.userControlDataGrideaAssetAttachment.DataGrid.AfterRowActivate, AddressOf DataGrid_AfterRowActivate

    End Sub

    ''' <summary>
    ''' Answers from the provider holding smartPartInfo1, so title changes made after construction
    ''' show up in what is returned.
    ''' </summary>
    Public Function GetSmartPartInfo(ByVal smartPartInfoType As System.Type) As ISmartPartInfo Implements ISmartPartInfoProvider.GetSmartPartInfo
        Return infoProvider.GetSmartPartInfo(smartPartInfoType)
    End Function

#End Region

    Private m_WorkWithMode As WorkWithMode
    Private m_RowSelected As DataRow
    ''' <summary>
    ''' An empty or unrecognised name makes FillData use the unfiltered "Fill" method.
    ''' </summary>
    Private m_FillByMethod As String = ""
    ''' <summary>
    ''' Must be set whenever FillMethod names a filter, because GetValueFromRow reads it without a
    ''' null check; it is also handed to the controller on Insert.
    ''' </summary>
    Private m_FillByRow As DataRow

    Private smartPartInfo1 As Microsoft.Practices.CompositeUI.SmartParts.SmartPartInfo
    Private infoProvider As Microsoft.Practices.CompositeUI.SmartParts.SmartPartInfoProvider

    Private m_Controller As eaAssetAttachmentWorkWithController
    <CreateNew()> Public Property Controller() As eaAssetAttachmentWorkWithController
        Get
            Return m_Controller
        End Get
        Set(ByVal Value As eaAssetAttachmentWorkWithController)
            m_Controller = Value
        End Set
    End Property

    ''' <summary>
    ''' Runs after injection, so m_Controller is already set; registers a selected-rows provider
    ''' over this grid in the controller's work item for other parts to query.
    ''' </summary>
    <OnBuiltUp()> Public Sub AddSelectedRowProviderService()
        Dim srps As New UltraGridSelectedRowsProviderService(Of eaAssetAttachmentDataSet)(Me.userControlDataGrideaAssetAttachment.DataGrid)
        m_Controller.WorkItem.Services.Add(GetType(ISelectedRowsProviderService), srps)
    End Sub

    Public WriteOnly Property WorkWithMode() As WorkWithMode Implements IFilteredView.WorkWithMode
        Set(ByVal Value As Deklarit.Practices.CompositeUI.WorkWithMode)
            Me.m_WorkWithMode = Value
            SetSmartPartInfoInformation()
        End Set
    End Property

    ''' <summary>
    ''' Unlike the other setters this one leaves the title alone; the name is read only when
    ''' FillData runs.
    ''' </summary>
    Public WriteOnly Property FillMethod() As String Implements IFilteredView.FillMethod
        Set(ByVal Value As String)
            Me.m_FillByMethod = Value
        End Set
    End Property

    Public WriteOnly Property FillByRow() As System.Data.DataRow Implements IFilteredView.FillByRow
        Set(ByVal Value As System.Data.DataRow)
            Me.m_FillByRow = Value
            SetSmartPartInfoInformation()
        End Set
    End Property

    Public ReadOnly Property SelectedRow() As DataRow Implements IFilteredView.SelectedRow
        Get
            Return Me.m_RowSelected
        End Get
    End Property

    ''' <summary>
    ''' In Select mode the title becomes the Select resource text followed by " eaAssetAttachment ".
    ''' Description copies it and also serves as the message box caption.
    ''' </summary>
    Private Sub SetSmartPartInfoInformation()
        If Me.m_WorkWithMode = Deklarit.Practices.CompositeUI.WorkWithMode.Select Then
            smartPartInfo1.Title = String.Format("{0} eaAssetAttachment ", Deklarit.Resources.Resources.Select)
        Else
            smartPartInfo1.Title = String.Format("{0} eaAssetAttachment ", Deklarit.Resources.Resources.Workwith)
        End If
        smartPartInfo1.Description = smartPartInfo1.Title
    End Sub

    Private Sub eaAssetAttachmentWorkWith_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' The choice is fixed at load. In Select mode a double-click anywhere on the grid selects;
        ' otherwise a double-click on a row opens the current row for update.
        If Me.m_WorkWithMode = Deklarit.Practices.CompositeUI.WorkWithMode.Select Then
            AddHandler Me.userControlDataGrideaAssetAttachment.DataGrid.DoubleClick, AddressOf Select_Click
        Else
            AddHandler Me.userControlDataGrideaAssetAttachment.DataGrid.DoubleClickRow, AddressOf DataGrid_DoubleClickRow
        End If

        'Datagrid related bindings
        Me.userControlDataGrideaAssetAttachment.DataGrid.DisplayLayout.Override.AllowDelete = DefaultableBoolean.False
        ' The grid is kept read-only, so changes go only through the controller commands below,
        ' while filtering and single-column header sorting stay available.
        Me.userControlDataGrideaAssetAttachment.DataGrid.DisplayLayout.Override.AllowUpdate = DefaultableBoolean.False
        Me.userControlDataGrideaAssetAttachment.DataGrid.DisplayLayout.Override.AllowAddNew = AllowAddNew.No
        Me.userControlDataGrideaAssetAttachment.DataGrid.DisplayLayout.Override.AllowRowFiltering = DefaultableBoolean.True
        Me.userControlDataGrideaAssetAttachment.DataGrid.DisplayLayout.Override.HeaderClickAction = HeaderClickAction.SortSingle

        FillData()
    End Sub

    Private Sub Select_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        SelectHandler(sender, e)
    End Sub

    Public Overridable Sub FillData()
        Try

            ' The name must match exactly. For example, "FillByAssetID" filters on the AssetID
            ' taken from FillByRow, and any other name loads all rows and ignores FillByRow.
            Select Case m_FillByMethod
                Case "FillByAssetID"
                    FillFillByAssetID()
                    Exit Select
                Case "FillByAttachmentTypeID"
                    FillFillByAttachmentTypeID()
                    Exit Select
                Case Else
                    Me.userControlDataGrideaAssetAttachment.FillMethod = "Fill"
            End Select


            ' Uses the FillMethod and filter parameter set by the branch above.
            Me.userControlDataGrideaAssetAttachment.Fill()

            ' The work item's type must match the mode, or the cast throws. That exception is not
            ' caught here, because only Deklarit.Exception is handled.
            If Me.m_WorkWithMode = Deklarit.Practices.CompositeUI.WorkWithMode.Select Then
                CType(Me.m_Controller.WorkItem, eaAssetAttachmentSelectionListWorkItem).DataSet = Me.userControlDataGrideaAssetAttachment.DataView.Table.DataSet
            Else
                CType(Me.m_Controller.WorkItem, eaAssetAttachmentWorkWithWorkItem).DataSet = Me.userControlDataGrideaAssetAttachment.DataView.Table.DataSet
            End If

        Catch ex As Deklarit.Exception
            ' Data-layer errors are shown in an information box, and other exceptions propagate to
            ' the caller.
            ShowMessage(ex.Message)
        End Try
    End Sub

#Region "Specific FillMethods"

    Private Sub FillFillByAssetID()
        Dim WindowTitle As String = ""

        ' Sets the grid's fill method and its AssetID parameter, then builds a window caption from
        ' the key.
        Me.userControlDataGrideaAssetAttachment.FillMethod = "FillByAssetID"
        Me.userControlDataGrideaAssetAttachment.FillByAssetIDAssetID = CType(GetValueFromRow("AssetID", "AssetID"), Long)
        ' With AssetID 42 this gives ",42 ", and Substring(1) later strips the comma to leave "42
        ' ".
        WindowTitle &= "," & Me.userControlDataGrideaAssetAttachment.FillByAssetIDAssetID.ToString & " "

        ' The caption is replaced only when FormHelperClass finds no description on the filter
        ' row; otherwise Me.Text stays as it was.
        If FormHelperClass.GetDescription(m_FillByRow).Length = 0 Then

            If m_WorkWithMode = Deklarit.Practices.CompositeUI.WorkWithMode.Select Then
                ' Concatenates with no separator after the first resource, for example Select text
                ' + "eaAssetAttachment " + For text + " " + "42 ".
                Me.Text = String.Concat(Deklarit.Resources.Resources.Select, "eaAssetAttachment ", Deklarit.Resources.Resources.For, " ", WindowTitle.Substring(1))
            Else
                Me.Text = String.Concat(Deklarit.Resources.Resources.Workwith, "eaAssetAttachment ", Deklarit.Resources.Resources.For, " ", WindowTitle.Substring(1))
            End If
        End If
    End Sub
    ''' <summary>
    ''' Same pattern as FillFillByAssetID, keyed on AttachmentTypeID.
    ''' </summary>
    Private Sub FillFillByAttachmentTypeID()
        Dim WindowTitle As String = ""

        Me.userControlDataGrideaAssetAttachment.FillMethod = "FillByAttachmentTypeID"
        Me.userControlDataGrideaAssetAttachment.FillByAttachmentTypeIDAttachmentTypeID = CType(GetValueFromRow("AttachmentTypeID", "AttachmentTypeID"), Long)
        WindowTitle &= "," & Me.userControlDataGrideaAssetAttachment.FillByAttachmentTypeIDAttachmentTypeID.ToString & " "

        If FormHelperClass.GetDescription(m_FillByRow).Length = 0 Then

            If m_WorkWithMode = Deklarit.Practices.CompositeUI.WorkWithMode.Select Then
                Me.Text = String.Concat(Deklarit.Resources.Resources.Select, "eaAssetAttachment ", Deklarit.Resources.Resources.For, " ", WindowTitle.Substring(1))
            Else
                Me.Text = String.Concat(Deklarit.Resources.Resources.Workwith, "eaAssetAttachment ", Deklarit.Resources.Resources.For, " ", WindowTitle.Substring(1))
            End If
        End If
    End Sub
#End Region

    ''' <summary>
    ''' Reads fieldSuperTypeName when the row's table has that column, else fieldName. Both callers
    ''' pass the same name twice. A missing column throws from DataRow.Item, and a DBNull value
    ''' fails the caller's conversion to Long.
    ''' </summary>
    Private Function GetValueFromRow(ByVal fieldSuperTypeName As String, ByVal fieldName As String) As Object
        If Me.m_FillByRow.Table.Columns.Contains(fieldSuperTypeName) Then
            Return m_FillByRow.Item(fieldSuperTypeName)
        Else
            Return m_FillByRow.Item(fieldName)
        End If
    End Function

    Private Sub ShowMessage(ByVal msg As String)
        MessageBox.Show(msg, Me.smartPartInfo1.Description, MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

#Region "Handlers"

    Private Sub DataGrid_DoubleClickRow(ByVal sender As Object, ByVal e As DoubleClickRowEventArgs)
        ' Double-clicks during a grid load are ignored; a row and a cell must both be active
        ' before the default action runs.
        If userControlDataGrideaAssetAttachment.DataGrid.GridLoading Then
            Exit Sub
        End If
        If Not Me.userControlDataGrideaAssetAttachment.DataGrid.ActiveRow Is Nothing AndAlso Not Me.userControlDataGrideaAssetAttachment.DataGrid.ActiveCell Is Nothing Then
            DefaultAction()
        End If
    End Sub
    ''' <summary>
    ''' Does the same as the Update command.
    ''' </summary>
    Private Sub DefaultAction()
        If InValidState() Then m_Controller.Update(CurrentDataRow)
    End Sub

    ''' <summary>
    ''' Activating row 0 raises AfterRowActivate, which pushes that row to the controller.
    ''' </summary>
    Private Sub DataGrid_SetFocus()
        If Me.userControlDataGrideaAssetAttachment.DataGrid.Rows.Count > 0 AndAlso Not Me.userControlDataGrideaAssetAttachment.DataGrid.Rows(0) Is Nothing Then
            Me.userControlDataGrideaAssetAttachment.DataGrid.Rows(0).Activate()
        End If
    End Sub

    'Data Changed Event
    <EventSubscription("topic://NetAdvantage/BusinessComponentUpdated/eaAssetAttachment", Thread:=ThreadOption.UserInterface)> _
    Public Sub RefreshGrid(ByVal sender As Object, ByVal args As Deklarit.Practices.CompositeUI.ComponentEventArgs)
        ' Raised on the UI thread when the business component reports an update; refills with the
        ' current method and parameters, so any filter is kept.
        FillData()
    End Sub

    'Buttons
    <LocalCommandHandler("FillAll")> _
    Public Sub FillAll(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Turns off paging so every row loads, and the Finally restores the previous paging
        ' setting even if FillData throws.
        If Me.m_Controller.WorkItem.Status = WorkItemStatus.Active Then

            'Fill Full Grid
            Dim WASFillByPage As Boolean = Me.userControlDataGrideaAssetAttachment.DataGrid.FillByPage
            Me.userControlDataGrideaAssetAttachment.DataGrid.FillByPage = False

            Try
                Me.FillData()
            Finally
                Me.userControlDataGrideaAssetAttachment.DataGrid.FillByPage = WASFillByPage
            End Try

        End If
    End Sub

    <LocalCommandHandler("Refresh")> _
    Public Sub RefreshHandler(ByVal sender As Object, ByVal e As System.EventArgs)
        If Me.m_Controller.WorkItem.Status = WorkItemStatus.Active Then
            Me.FillData()
        End If
    End Sub

    <LocalCommandHandler("Insert")> _
    Public Sub InsertHandler(ByVal sender As Object, ByVal e As System.EventArgs)
        If Me.m_Controller.WorkItem.Status = WorkItemStatus.Active Then
            ' Passes FillByRow as given, which is Nothing when no filter row was set.
            Me.m_Controller.Insert(Me.m_FillByRow)
        End If

    End Sub

    <LocalCommandHandler("Update")> _
    Public Sub UpdateHandler(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Update, Delete, View and Copy all do nothing unless InValidState holds, that is, the
        ' work item is active and the grid has a current row.
        If InValidState() Then m_Controller.Update(CurrentDataRow)
    End Sub

    <LocalCommandHandler("Delete")> _
    Public Sub DeleteHandler(ByVal sender As Object, ByVal e As System.EventArgs)
        If InValidState() Then m_Controller.Delete(CurrentDataRow)
    End Sub

    <LocalCommandHandler("View")> _
    Public Sub View(ByVal sender As Object, ByVal e As System.EventArgs)
        If InValidState() Then m_Controller.View(CurrentDataRow)
    End Sub

    'Copy
    <LocalCommandHandler("Copy")> _
    Public Sub CopyHandler(ByVal sender As Object, ByVal e As System.EventArgs)
        If InValidState() Then m_Controller.Copy(CurrentDataRow)
    End Sub

    'Export to Microsoft Excel
    <LocalCommandHandler("ExportExcel")> _
    Public Sub ExportExcelHandler(ByVal sender As Object, ByVal e As System.EventArgs)
        If Me.m_Controller.WorkItem.Status = WorkItemStatus.Active Then
            ' Cancelling the dialog does nothing; on OK the grid is exported to the chosen file,
            ' which is then opened by the shell's associated application.
            Using saveDialog As New SaveFileDialog
            saveDialog.DefaultExt = "xls"
            saveDialog.Filter = "Excel file (*.xls)|*.xls"
            Dim result As DialogResult = saveDialog.ShowDialog()
            If result = DialogResult.OK Then

                Dim ultraGridExcelExporter1 As New Infragistics.Win.UltraWinGrid.ExcelExport.UltraGridExcelExporter
                ultraGridExcelExporter1.Export(Me.userControlDataGrideaAssetAttachment.DataGrid, saveDialog.FileName)
                System.Diagnostics.Process.Start(saveDialog.FileName)
            End If
            End Using
        End If
    End Sub

    'Printing
    <LocalCommandHandler("Print")> _
    Public Sub PrintHandler(ByVal sender As Object, ByVal e As System.EventArgs)
        ' The preview dialog is wired to the grid print document only on the first call and reused
        ' after that; this setup runs even when the work item is inactive.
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
    Public Sub SelectHandler(ByVal sender As Object, ByVal e As System.EventArgs)
        If InValidState() Then
            ' The row is stored before the dialog result is set, so the host can read SelectedRow
            ' after the modal parent closes. ParentForm must exist.
            m_RowSelected = CurrentDataRow
            ' This closes the modal parent with OK; nothing happens when no row is current.
            Me.ParentForm.DialogResult = DialogResult.OK
        End If
    End Sub

    'Grid & Toolbar Control
    Private Sub DataGrid_AfterRowActivate(ByVal sender As Object, ByVal e As EventArgs)

        ' Only non-null rows are pushed, so the controller keeps its last row when activation
        ' leaves no current row.
        If CurrentDataRow Is Nothing = False Then
            m_Controller.CurrentRow = CurrentDataRow
        End If

    End Sub

#End Region

#Region "Control state"

    Private Function InValidState() As Boolean
        ' Commands act only when the work item is active and a current row exists.
        Return Me.m_Controller.WorkItem.Status = WorkItemStatus.Active AndAlso Not CurrentDataRow Is Nothing
    End Function

    Private ReadOnly Property CurrentDataRow() As DataRow
        Get
            ' CurrentRowIndex is a position in the DataView, so it follows the view's sort and
            ' filter; for example, index 2 maps to the third visible row's underlying DataRow, and
            ' -1 means no row.
            If userControlDataGrideaAssetAttachment.DataGrid.CurrentRowIndex = -1 Then
                Return Nothing
            Else
                Return userControlDataGrideaAssetAttachment.DataView.Item(userControlDataGrideaAssetAttachment.DataGrid.CurrentRowIndex).Row
            End If
        End Get
    End Property

#End Region


End Class
End Namespace
