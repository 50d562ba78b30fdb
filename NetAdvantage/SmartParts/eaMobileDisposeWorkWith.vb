' A composite UI smart part that lists eaMobileDispose rows in a read-only grid, either to browse
' and edit them or, in Select mode, to pick one row. The host sets WorkWithMode, FillMethod and
' FillByRow, and on Load FillData chooses the grid's fill method, fills the grid and hands the
' resulting DataSet to the controller's work item. Command handlers pass the current grid row to
' the injected controller, but only when InValidState holds. Row activation keeps the controller's
' CurrentRow in step with the grid, and an event broker topic triggers a refill after updates.
Namespace SmartParts
<Microsoft.Practices.CompositeUI.SmartParts.SmartPart()> _
Partial Public Class eaMobileDisposeWorkWith
    Implements Microsoft.Practices.CompositeUI.SmartParts.ISmartPartInfoProvider, Deklarit.Practices.CompositeUI.IFilteredView

    ''' <summary>
    ''' Title and description both start as the formatted work-with title. The provider holds
    ''' smartPartInfo1, so GetSmartPartInfo can return it. AfterRowActivate is hooked here so that
    ''' row tracking works from the first activation.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
        Me.smartPartInfo1 = New Microsoft.Practices.CompositeUI.SmartParts.SmartPartInfo( _
           String.Format(Deklarit.Resources.Resources.WorkWithTitle, StringResources.eaMobileDisposeDescription), _
           String.Format(Deklarit.Resources.Resources.WorkWithTitle, StringResources.eaMobileDisposeDescription))
        infoProvider = New Microsoft.Practices.CompositeUI.SmartParts.SmartPartInfoProvider
        infoProvider.Items.Add(Me.smartPartInfo1)
        AddHandler Me.userControlDataGrideaMobileDispose.DataGrid.AfterRowActivate, AddressOf DataGrid_AfterRowActivate

    End Sub

    ''' <summary>
    ''' This delegates to the provider, which holds only smartPartInfo1.
    ''' </summary>
    Public Function GetSmartPartInfo(ByVal smartPartInfoType As System.Type) As Microsoft.Practices.CompositeUI.SmartParts.ISmartPartInfo Implements Microsoft.Practices.CompositeUI.SmartParts.ISmartPartInfoProvider.GetSmartPartInfo
        Return infoProvider.GetSmartPartInfo(smartPartInfoType)

    End Function

    ''' <summary>
    ''' CreateNew makes the object builder create and inject a new controller. Nearly every handler
    ''' dereferences m_Controller, so it must be set before any of them runs.
    ''' </summary>
    <Microsoft.Practices.ObjectBuilder.CreateNew()> _
    Public Property Controller() As NetAdvantage.Controllers.eaMobileDisposeWorkWithController
        Get
            Return m_Controller
        End Get
        Set(ByVal Value As NetAdvantage.Controllers.eaMobileDisposeWorkWithController)
            m_Controller = Value
        End Set
    End Property

    ''' <summary>
    ''' OnBuiltUp runs after build-up, when the injected controller and its work item exist. The
    ''' method registers a selected-rows provider over the inner grid in the work item's services,
    ''' keyed by the ISelectedRowsProviderService type.
    ''' </summary>
    <Deklarit.Practices.CompositeUI.BuilderStrategies.OnBuiltUp()> _
    Public Sub AddSelectedRowProviderService()
        Dim selectedRowsProviderService As Deklarit.Practices.CompositeUI.NetAdvantage.Services.UltraGridSelectedRowsProviderService(Of ZenlaRix.eaMobileDisposeDataSet)
        selectedRowsProviderService = New Deklarit.Practices.CompositeUI.NetAdvantage.Services.UltraGridSelectedRowsProviderService(Of ZenlaRix.eaMobileDisposeDataSet)(Me.userControlDataGrideaMobileDispose.DataGrid)
        Me.m_Controller.WorkItem.Services.Add(GetType(Deklarit.Practices.CompositeUI.Services.ISelectedRowsProviderService), selectedRowsProviderService)
    End Sub


#Region " Properties "
    ''' <summary>
    ''' m_RowSelected is set only by SelectHandler. An empty m_FillByMethod makes FillData use plain
    ''' "Fill". m_FillByRow is the row that supplies filter values and is passed to Insert.
    ''' </summary>
    Private m_RowSelected As DataRow
    Private m_FillByMethod As String = ""
    Private m_FillByRow As System.Data.DataRow
    Private m_WorkWithMode As Deklarit.Practices.CompositeUI.WorkWithMode
    Private smartPartInfo1 As Microsoft.Practices.CompositeUI.SmartParts.SmartPartInfo
    Private infoProvider As Microsoft.Practices.CompositeUI.SmartParts.SmartPartInfoProvider

    ''' <summary>
    ''' Setting the mode re-applies the title, so Select and work-with views are captioned
    ''' differently.
    ''' </summary>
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

    Public WriteOnly Property FillByRow() As DataRow Implements Deklarit.Practices.CompositeUI.IFilteredView.FillByRow
        Set(ByVal Value As DataRow)
            m_FillByRow = Value
            SetSmartPartInfoInformation()
        End Set
    End Property

    ''' <summary>
    ''' This stays Nothing until SelectHandler succeeds.
    ''' </summary>
    Public ReadOnly Property SelectedRow() As DataRow Implements Deklarit.Practices.CompositeUI.IFilteredView.SelectedRow
        Get
            Return m_RowSelected
        End Get
    End Property

    ''' <summary>
    ''' The description is copied from the title, so ShowMessage boxes carry the same caption as the
    ''' smart part.
    ''' </summary>
    Private Sub SetSmartPartInfoInformation()
        If m_WorkWithMode = Deklarit.Practices.CompositeUI.WorkWithMode.Select Then
            Me.smartPartInfo1.Title = String.Format("{0} eaMobileDispose ", Deklarit.Resources.Resources.Select)
        Else
            Me.smartPartInfo1.Title = String.Format("{0} eaMobileDispose ", Deklarit.Resources.Resources.Workwith)
        End If
        Me.smartPartInfo1.Description = Me.smartPartInfo1.Title
    End Sub

#End Region

    Private Sub eaMobileDisposeWorkWith_Load(ByVal sender As Object, ByVal e As System.EventArgs)

        ' In Select mode a double-click anywhere on the grid selects. Otherwise a double-click on
        ' a row runs DefaultAction, which opens an update. The handlers are attached at Load, so
        ' the mode must be set before then.
        If Me.m_WorkWithMode = Deklarit.Practices.CompositeUI.WorkWithMode.Select Then
            AddHandler Me.userControlDataGrideaMobileDispose.DataGrid.DoubleClick, AddressOf Select_Click
        Else
            AddHandler Me.userControlDataGrideaMobileDispose.DataGrid.DoubleClickRow, AddressOf Me.DataGrid_DoubleClickRow
        End If

        ' The grid is made read-only, so changes go only through the controller commands. Row
        ' filtering and single-column header sorting stay available.
        Me.userControlDataGrideaMobileDispose.DataGrid.DisplayLayout.Override.AllowDelete = Infragistics.Win.DefaultableBoolean.False
        Me.userControlDataGrideaMobileDispose.DataGrid.DisplayLayout.Override.AllowUpdate = Infragistics.Win.DefaultableBoolean.False
        Me.userControlDataGrideaMobileDispose.DataGrid.DisplayLayout.Override.AllowAddNew = Infragistics.Win.UltraWinGrid.AllowAddNew.No
        Me.userControlDataGrideaMobileDispose.DataGrid.DisplayLayout.Override.AllowRowFiltering = Infragistics.Win.DefaultableBoolean.True
        Me.userControlDataGrideaMobileDispose.DataGrid.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortSingle
        FillData()

    End Sub
    Private Sub Select_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        SelectHandler(sender, e)
    End Sub

    Public Overridable Sub FillData()
        Try
            ' "FillByReasonID" selects the filtered fill. Any other value, including the empty
            ' default, falls back to "Fill".
            Select Case m_FillByMethod
                Case "FillByReasonID"
                    FillFillByReasonID()

                Case Else
                    Me.userControlDataGrideaMobileDispose.FillMethod = "Fill"

            End Select

            ' Fill runs only after the method is chosen. The CType casts throw
            ' InvalidCastException if the work item's type does not match the mode. Only the
            ' framework's own exception type is caught and shown; other exceptions propagate.
            Me.userControlDataGrideaMobileDispose.Fill()
            If m_WorkWithMode = Deklarit.Practices.CompositeUI.WorkWithMode.Select Then
                CType(Me.m_Controller.WorkItem, NetAdvantage.WorkItems.eaMobileDisposeSelectionListWorkItem).DataSet = Me.userControlDataGrideaMobileDispose.DataView.Table.DataSet
            Else
                CType(Me.m_Controller.WorkItem, NetAdvantage.WorkItems.eaMobileDisposeWorkWithWorkItem).DataSet = Me.userControlDataGrideaMobileDispose.DataView.Table.DataSet
            End If
        Catch ex As Deklarit.Exception
            ShowMessage(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' This needs m_FillByRow to be set. AuxText starts as "," plus the ID plus a space, and
    ''' Substring(1) drops the comma: ReasonID 7 gives ",7 " and then "7 ". The caption is replaced
    ''' only when the row has no description.
    ''' </summary>
    Private Sub FillFillByReasonID()
        Dim AuxText As String = ""
        Me.userControlDataGrideaMobileDispose.FillMethod = "FillByReasonID"
        Me.userControlDataGrideaMobileDispose.FillByReasonIDReasonID = CType(GetValueFromRow("ReasonID", "ReasonID"), Long)
        AuxText &= "," & Me.userControlDataGrideaMobileDispose.FillByReasonIDReasonID.ToString & " "
        If FormHelperClass.GetDescription(Me.m_FillByRow).Length = 0 Then
            If m_WorkWithMode = Deklarit.Practices.CompositeUI.WorkWithMode.Select Then
                Me.Text = Deklarit.Resources.Resources.Select + "eaMobileDispose " + Deklarit.Resources.Resources.For + " " + AuxText.Substring(1)
            Else
                Me.Text = Deklarit.Resources.Resources.Workwith + "eaMobileDispose " + Deklarit.Resources.Resources.For + " " + AuxText.Substring(1)
            End If
        End If

    End Sub

    ''' <summary>
    ''' The column named fieldSuperTypeName is preferred, and fieldName is the fallback. Here both
    ''' names are "ReasonID". If the column is absent, the DataRow indexer throws.
    ''' </summary>
    Private Function GetValueFromRow(ByVal fieldSuperTypeName As String, ByVal fieldName As String) As Object
        If Me.m_FillByRow.Table.Columns.Contains(fieldSuperTypeName) Then
            Return Me.m_FillByRow(fieldSuperTypeName)
        Else
            Return Me.m_FillByRow(fieldName)
        End If
    End Function
    Private Sub ShowMessage(ByVal msg As String)
        MessageBox.Show(msg, Me.smartPartInfo1.Description, MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub
    ''' <summary>
    ''' The handler ignores double-clicks while the grid is loading and those with no active row or
    ''' cell, such as a double-click on a header or empty space.
    ''' </summary>
    Private Sub DataGrid_DoubleClickRow(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.DoubleClickRowEventArgs)
        If Me.userControlDataGrideaMobileDispose.DataGrid.GridLoading Then
            Exit Sub
        End If
        If Me.userControlDataGrideaMobileDispose.DataGrid.ActiveRow Is Nothing OrElse Me.userControlDataGrideaMobileDispose.DataGrid.ActiveCell Is Nothing Then
            Exit Sub
        End If

        DefaultAction()

    End Sub
    ''' <summary>
    ''' This is the double-click action in work-with mode: it opens an update for the current row,
    ''' guarded like the Update command.
    ''' </summary>
    Private Sub DefaultAction()
        If Not Me.InValidState Then
            Exit Sub
        End If
        m_Controller.Update(CurrentDataRow)

    End Sub
    ''' <summary>
    ''' The first row is activated only when the grid has at least one row.
    ''' </summary>
    Private Sub DataGrid_SetFocus()

        If Me.userControlDataGrideaMobileDispose.DataGrid.Rows.Count > 0 AndAlso Not Me.userControlDataGrideaMobileDispose.DataGrid.Rows(0) Is Nothing Then
            Me.userControlDataGrideaMobileDispose.DataGrid.Rows(0).Activate()
        End If
    End Sub

    ''' <summary>
    ''' The UserInterface thread option runs the refill on the UI thread, which the grid and message
    ''' box need. FillData reuses the stored fill method, so a filtered view stays filtered.
    ''' </summary>
    <Microsoft.Practices.CompositeUI.EventBroker.EventSubscription("topic://NetAdvantage/BusinessComponentUpdated/eaMobileDispose", _
        Thread:=Microsoft.Practices.CompositeUI.EventBroker.ThreadOption.UserInterface)> _
    Public Sub RefreshGrid(ByVal sender As Object, ByVal args As Deklarit.Practices.CompositeUI.ComponentEventArgs)
        Me.FillData()

    End Sub


#Region "Smart Client Command Handlers"

    ''' <summary>
    ''' Paging is turned off so every row loads in one fill. Finally restores the earlier paging
    ''' setting even if FillData throws an exception it does not catch.
    ''' </summary>
    <Deklarit.Practices.CompositeUI.LocalCommandHandler("FillAll")> _
    Public Sub FillAll(ByVal sender As Object, ByVal e As System.EventArgs)
        If Me.m_Controller.WorkItem.Status = Microsoft.Practices.CompositeUI.WorkItemStatus.Active Then
            Dim fillbypage As Boolean = Me.userControlDataGrideaMobileDispose.DataGrid.FillByPage
            Me.userControlDataGrideaMobileDispose.DataGrid.FillByPage = False
            Try
                FillData()
            Finally
                Me.userControlDataGrideaMobileDispose.DataGrid.FillByPage = fillbypage
            End Try
        End If
    End Sub

    <Deklarit.Practices.CompositeUI.LocalCommandHandler("Refresh")> _
    Public Sub RefreshHandler(ByVal sender As Object, ByVal e As System.EventArgs)
        If Me.m_Controller.WorkItem.Status = Microsoft.Practices.CompositeUI.WorkItemStatus.Active Then
            FillData()
        End If
    End Sub

    ''' <summary>
    ''' The filter row is forwarded, so a new record can start from it. It is Nothing when the host
    ''' never set FillByRow.
    ''' </summary>
    <Deklarit.Practices.CompositeUI.LocalCommandHandler("Insert")> _
    Public Sub InsertHandler(ByVal sender As Object, ByVal e As System.EventArgs)
        If Me.m_Controller.WorkItem.Status = Microsoft.Practices.CompositeUI.WorkItemStatus.Active Then
            Me.m_Controller.Insert(m_FillByRow)
        End If
    End Sub

    ''' <summary>
    ''' Update, Delete, View and Copy share one guard: an active work item and a current row.
    ''' Otherwise they do nothing.
    ''' </summary>
    <Deklarit.Practices.CompositeUI.LocalCommandHandler("Update")> _
    Public Sub UpdateHandler(ByVal sender As Object, ByVal e As System.EventArgs)
        If Me.InValidState Then
            m_Controller.Update(Me.CurrentDataRow)

        End If
    End Sub

    <Deklarit.Practices.CompositeUI.LocalCommandHandler("Delete")> _
    Public Sub DeleteHandler(ByVal sender As Object, ByVal e As System.EventArgs)
        If Me.InValidState Then
            m_Controller.Delete(Me.CurrentDataRow)

        End If
    End Sub

    <Deklarit.Practices.CompositeUI.LocalCommandHandler("View")> _
    Public Sub View(ByVal sender As Object, ByVal e As System.EventArgs)
        If Me.InValidState Then
            m_Controller.View(Me.CurrentDataRow)

        End If
    End Sub

    <Deklarit.Practices.CompositeUI.LocalCommandHandler("Copy")> _
    Public Sub CopyHandler(ByVal sender As Object, ByVal e As System.EventArgs)
        If Me.InValidState Then
            m_Controller.Copy(Me.CurrentDataRow)

        End If
    End Sub

    ''' <summary>
    ''' The Using block disposes the dialog. After export, Process.Start opens the saved file with
    ''' the program the shell associates with its extension.
    ''' </summary>
    <Deklarit.Practices.CompositeUI.LocalCommandHandler("ExportExcel")> _
    Public Sub ExportExcelHandler(ByVal sender As Object, ByVal e As System.EventArgs)
        If Me.m_Controller.WorkItem.Status = Microsoft.Practices.CompositeUI.WorkItemStatus.Active Then
            Using Dialog As New SaveFileDialog
            Dialog.DefaultExt = "xls"
            Dialog.Filter = "Excel file (*.xls)|*.xls"
            If Dialog.ShowDialog = DialogResult.OK Then
                Dim ultraGridExcelExporter1 As Infragistics.Win.UltraWinGrid.ExcelExport.UltraGridExcelExporter = New Infragistics.Win.UltraWinGrid.ExcelExport.UltraGridExcelExporter
                ultraGridExcelExporter1.Export(Me.userControlDataGrideaMobileDispose.DataGrid, Dialog.FileName)
                System.Diagnostics.Process.Start(Dialog.FileName)
            End If
            End Using
        End If
    End Sub
    ''' <summary>
    ''' The preview dialog is linked to the grid print document only on the first call, when it has
    ''' no document. Later calls reuse that link. This setup runs even when the work item is not
    ''' active.
    ''' </summary>
    <Deklarit.Practices.CompositeUI.LocalCommandHandler("Print")> _
    Public Sub PrintHandler(ByVal sender As Object, ByVal e As System.EventArgs)

        If IsNothing(Me.ultraPrintPreviewDialog1.Document) Then
            Me.ultraPrintPreviewDialog1.Document = Me.ultraGridPrintDocument1
            Me.ultraPrintPreviewDialog1.Name = "ultraPrintPreviewDialog1"
            Me.ultraPrintPreviewDialog1.Document.DocumentName = ""
            Me.ultraPrintPreviewDialog1.Text = ""
        End If

        If Me.m_Controller.WorkItem.Status = Microsoft.Practices.CompositeUI.WorkItemStatus.Active Then
            Me.ultraPrintPreviewDialog1.ShowDialog(Me)
        End If
    End Sub

    ''' <summary>
    ''' ParentForm must be non-null. If the control is not on a form, setting DialogResult throws
    ''' NullReferenceException.
    ''' </summary>
    <Deklarit.Practices.CompositeUI.LocalCommandHandler("Select")> _
    Public Sub SelectHandler(ByVal sender As Object, ByVal e As System.EventArgs)
        If InValidState() Then
            ' Setting the parent form's DialogResult closes it when it is shown modally, and
            ' callers read SelectedRow afterwards.
            Me.m_RowSelected = CurrentDataRow()
            Me.ParentForm.DialogResult = DialogResult.OK
        End If
    End Sub

#End Region
#Region " Private "

    Private m_Controller As NetAdvantage.Controllers.eaMobileDisposeWorkWithController

    ''' <summary>
    ''' Only a non-null row is pushed, so the controller keeps its last row when activation yields
    ''' no current row.
    ''' </summary>
    Private Sub DataGrid_AfterRowActivate(ByVal sender As Object, ByVal e As System.EventArgs)
        If Not CurrentDataRow() Is Nothing Then
            Me.m_Controller.CurrentRow = CurrentDataRow()
        End If
    End Sub


    Private Function InValidState() As Boolean
        ' True only when the work item is Active and a row is current, and the row commands need
        ' both.
        Return (Me.m_Controller.WorkItem.Status = Microsoft.Practices.CompositeUI.WorkItemStatus.Active AndAlso Not Me.CurrentDataRow Is Nothing)
    End Function


    ''' <summary>
    ''' Index -1 returns Nothing. Any other index is read as a position in the wrapped control's
    ''' DataView. For example, index 0 gives the first row of the view as it is currently sorted and
    ''' filtered.
    ''' </summary>
    Private ReadOnly Property CurrentDataRow() As System.Data.DataRow
        Get
            If Me.userControlDataGrideaMobileDispose.DataGrid.CurrentRowIndex = -1 Then
                Return Nothing
            Else
                Return Me.userControlDataGrideaMobileDispose.DataView.Item(Me.userControlDataGrideaMobileDispose.DataGrid.CurrentRowIndex).Row
            End If
        End Get
    End Property
#End Region

End Class
End Namespace
