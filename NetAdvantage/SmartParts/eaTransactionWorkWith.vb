Namespace SmartParts
''' <summary>
''' Class that shows work with view for eaTransaction table.
''' </summary>
<Global.Microsoft.Practices.CompositeUI.SmartParts.SmartPart()> _
Partial Public Class eaTransactionWorkWith
    Inherits UserControl
    Implements Microsoft.Practices.CompositeUI.SmartParts.ISmartPartInfoProvider
    Implements Deklarit.Practices.CompositeUI.IFilteredView

#Region "Attributes"
    ''' <summary> Smart Part information - title and description used for implementing provider method</summary>
    Dim smartPartInfo1 As Microsoft.Practices.CompositeUI.SmartParts.SmartPartInfo
    ''' <summary>Instance of provider object</summary>
    Dim infoProvider As Microsoft.Practices.CompositeUI.SmartParts.SmartPartInfoProvider

    ''' <summary> View Mode selected by User with WorkWithItem.Show method </summary> 
    Private m_WorkWithMode As Deklarit.Practices.CompositeUI.WorkWithMode
    ''' <summary> Current DataRow in ultragrid </summary>  
    Private m_RowSelected As DataRow
    ''' <summary> Method for filling the UltraGrid </summary>  
    Private m_FillByMethod As String = ""
    ''' <summary> The row OUT of the grid used to perform fill</summary>
    Private m_FillByRow As DataRow
#End Region

#Region "Constructor"
    ''' <summary>
    ''' Constructor that initialize User Interface components and adds SmartPart Info to ISmartPartInfoProvider collection.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        InitializeComponent()
        ' Title and description start as the same text; SetSmartPartInfoInformation later replaces
        ' both.
        smartPartInfo1 = New Microsoft.Practices.CompositeUI.SmartParts.SmartPartInfo(String.Format(Deklarit.Resources.Resources.WorkWithTitle, StringResources.eaTransactionDescription), String.Format(Deklarit.Resources.Resources.WorkWithTitle, StringResources.eaTransactionDescription))
        infoProvider = New Microsoft.Practices.CompositeUI.SmartParts.SmartPartInfoProvider()
        infoProvider.Items.Add(smartPartInfo1)
        ' Register Selection Changed Event Handler for RowActivate
        AddHandler userControlDataGrideaTransaction.DataGrid.AfterRowActivate, New EventHandler(AddressOf DataGrid_AfterRowActivate)
    End Sub
#End Region

#Region "SmartPartInfoProvider"
    ''' <summary>
    ''' Method that implements the ISmartPartInfoProvider interface
    ''' </summary>
    Public Function GetSmartPartInfo(ByVal smartPartInfoType As System.Type) As Microsoft.Practices.CompositeUI.SmartParts.ISmartPartInfo Implements Microsoft.Practices.CompositeUI.SmartParts.ISmartPartInfoProvider.GetSmartPartInfo
        Return infoProvider.GetSmartPartInfo(smartPartInfoType)
    End Function
#End Region

#Region "Member variables and properties - Controller reference"
    ''' <summary> Controller using this view</summary>  
    Private m_Controller As Controllers.eaTransactionWorkWithController
    ''' <summary>
    ''' ObjectBuilder creates a new controller instance for this view when the view is built.
    ''' </summary>
    <Microsoft.Practices.ObjectBuilder.CreateNew()> _
    Public Property Controller() As Controllers.eaTransactionWorkWithController
        Get
            Return m_Controller
        End Get
        Set(ByVal Value As Controllers.eaTransactionWorkWithController)
            m_Controller = Value
        End Set
    End Property
#End Region

#Region "Select Mode Service"
    ''' <summary>
    ''' Adds a UltraGridSelectedRowsProviderService to controller.WorkItem
    ''' </summary>
    <Deklarit.Practices.CompositeUI.BuilderStrategies.OnBuiltUp()> _
        Public Sub AddSelectedRowProviderService()
        ' This runs after build-up and relies on m_Controller having already been injected.
        Dim ultraGridSelectedRows As New Deklarit.Practices.CompositeUI.NetAdvantage.Services.UltraGridSelectedRowsProviderService(Of ZenlaRix.eaTransactionDataSet)(userControlDataGrideaTransaction.DataGrid)
        ' It is registered under the interface type, so consumers of the WorkItem find the
        ' selected grid rows through ISelectedRowsProviderService.
        m_Controller.WorkItem.Services.Add(GetType(Deklarit.Practices.CompositeUI.Services.ISelectedRowsProviderService), ultraGridSelectedRows)
    End Sub
#End Region

#Region "Setting Work With view content"
    ''' <summary>
    ''' Set View Mode (Allows or not Actions)
    ''' </summary>
    Public WriteOnly Property WorkWithMode() As Deklarit.Practices.CompositeUI.WorkWithMode Implements Deklarit.Practices.CompositeUI.IFilteredView.WorkWithMode
        Set(ByVal Value As Deklarit.Practices.CompositeUI.WorkWithMode)
            m_WorkWithMode = Value
            ' The title is recomputed whenever the mode or the fill row changes, so the order of
            ' these two setters does not matter.
            Me.SetSmartPartInfoInformation()
        End Set
    End Property

    Public WriteOnly Property FillMethod() As String Implements Deklarit.Practices.CompositeUI.IFilteredView.FillMethod
        Set(ByVal Value As String)
            ' Setting the method does not refresh the view; it takes effect on the next FillData.
            m_FillByMethod = Value
        End Set
    End Property

    ''' <summary>
    ''' Set the row out of the grid that is used to perform fill
    ''' </summary>
    Public WriteOnly Property FillByRow() As DataRow Implements Deklarit.Practices.CompositeUI.IFilteredView.FillByRow
        Set(ByVal Value As DataRow)
            m_FillByRow = Value
            Me.SetSmartPartInfoInformation()
        End Set
    End Property

    ''' <summary>
    ''' Gets the DataRow selected by the user with View.ShowSelect() method
    ''' </summary>
    ''' <value>The selected DataRow</value>
    ''' <returns>The selected DataRow</returns>
    Public ReadOnly Property SelectedRow() As DataRow Implements Deklarit.Practices.CompositeUI.IFilteredView.SelectedRow
        Get
            ' This is Nothing until SelectHandler runs.
            Return m_RowSelected
        End Get
    End Property

    ''' <summary>Sets Work With SmartPartInfo information, showing the necessary</summary>
    ''' <remarks>Used to maintain Title and Description properties different for each Work With status</remarks>
    Private Sub SetSmartPartInfoInformation()
        ' Only Select mode gets the Select title; every other mode uses the Work With title.
        If m_WorkWithMode = Deklarit.Practices.CompositeUI.WorkWithMode.Select Then
            smartPartInfo1.Title = String.Format("{0} eaTransaction ", Deklarit.Resources.Resources.Select)
        Else
            smartPartInfo1.Title = String.Format("{0} eaTransaction ", Deklarit.Resources.Resources.Workwith)
        End If
        ' The description mirrors the title and is also used as the caption of message boxes.
        smartPartInfo1.Description = smartPartInfo1.Title
    End Sub
#End Region

#Region "Form Specific Handlers"
    ''' <summary>
    ''' Handler for Load event. Grid double click handlers are assigned. Shows the view data.
    ''' </summary>
    Private Sub eaTransactionWorkWith_Load(ByVal sender As Object, ByVal e As System.EventArgs)
        ' The handlers are attached once, on Load, so WorkWithMode must be set before the view
        ' loads; changing it afterwards does not swap them. In Select mode a double-click anywhere
        ' on the grid selects, while otherwise only a row double-click runs the default action.
        If m_WorkWithMode = Deklarit.Practices.CompositeUI.WorkWithMode.Select Then
            AddHandler userControlDataGrideaTransaction.DataGrid.DoubleClick, AddressOf Select_Click
        Else
            AddHandler userControlDataGrideaTransaction.DataGrid.DoubleClickRow, AddressOf Me.DataGrid_DoubleClickRow
        End If
        With userControlDataGrideaTransaction.DataGrid.DisplayLayout.Override
            ' The grid is read-only. Inserts, edits and deletes go through the controller
            ' commands, never through the grid.
            .AllowDelete = Infragistics.Win.DefaultableBoolean.False
            .AllowUpdate = Infragistics.Win.DefaultableBoolean.False
            .AllowAddNew = Infragistics.Win.UltraWinGrid.AllowAddNew.No
            .AllowRowFiltering = Infragistics.Win.DefaultableBoolean.True
            .HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortSingle
        End With

        ' The designer sets FillAtStartup to False, so this is the first fill.
        Me.FillData()
    End Sub

    ''' <summary>
    ''' Event handler for Select_Click, overrided on Grid Grid Mode kind
    ''' </summary>
    Private Sub Select_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Uses the same path as the Select command.
        Me.SelectHandler(sender, e)
    End Sub
#End Region

#Region "View data filling"
    ''' <summary>
    ''' Fill User Control Grid 
    ''' </summary>
    ''' <remarks>In the event of exception, the exception message is shown to user</remarks>
    Public Overridable Sub FillData()
        Try
            ' Any value other than these five names, including the initial empty string, falls
            ' back to the unfiltered "Fill".
            Select Case m_FillByMethod
                Case Is = "FillByContactID"
                    Me.FillFillByContactID()
                Case Is = "FillByAssetID"
                    Me.FillFillByAssetID()
                Case Is = "FillByTransactionTypeID"
                    Me.FillFillByTransactionTypeID()
                Case Is = "FillByReasonID"
                    Me.FillFillByReasonID()
                Case Is = "FillByUserID"
                    Me.FillFillByUserID()
                Case Else
                    userControlDataGrideaTransaction.FillMethod = "Fill"
            End Select

            ' Fill uses whatever FillMethod and parameter the branch above set, so those must be
            ' assigned before this call.
            userControlDataGrideaTransaction.Fill()

            If m_WorkWithMode = Deklarit.Practices.CompositeUI.WorkWithMode.Select Then
                ' The WorkItem must be an eaTransactionSelectionListWorkItem in Select mode and an
                ' eaTransactionWorkWithWorkItem otherwise; a mismatched pair throws
                ' InvalidCastException, which the Catch below does not handle.
                CType(Me.Controller.WorkItem, WorkItems.eaTransactionSelectionListWorkItem).DataSet = userControlDataGrideaTransaction.DataView.Table.DataSet
            Else
                CType(Me.Controller.WorkItem, WorkItems.eaTransactionWorkWithWorkItem).DataSet = userControlDataGrideaTransaction.DataView.Table.DataSet
            End If

        Catch ex As Deklarit.Exception
            ' Only Deklarit.Exception is shown to the user; any other exception, including a
            ' failed cast or conversion in the fill helpers, reaches the caller.
            ShowMessage(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Set the fill for FillByContactID method.
    ''' </summary>
    ''' <remarks>If Row Out not has definition</remarks>
    Private Sub FillFillByContactID()
        Dim nameCondition As String = ""

        userControlDataGrideaTransaction.FillMethod = "FillByContactID"

        ' This requires m_FillByRow to be set and the column to hold a value convertible to Long;
        ' a DBNull or a Nothing row throws before the grid is filled.
        userControlDataGrideaTransaction.FillByContactIDContactID = CType(Me.GetValueFromRow("ContactID", "ContactID"), Long)
        ' nameCondition starts with a leading comma that Substring(1) removes, so for ContactID 42
        ' it is ",42 " and the title ends in "42 ".
        nameCondition = nameCondition & "," & userControlDataGrideaTransaction.FillByContactIDContactID.ToString() & " "

        'Set the Work With description by default in case that Row Out has not definition
        If (SmartParts.FormHelperClass.GetDescription(m_FillByRow).Length = 0) Then
            If m_WorkWithMode = Deklarit.Practices.CompositeUI.WorkWithMode.Select Then
                Me.Text = Deklarit.Resources.Resources.Select + "eaTransaction " + Deklarit.Resources.Resources.For + " " & nameCondition.Substring(1)
            Else
                Me.Text = Deklarit.Resources.Resources.Workwith + "eaTransaction " + Deklarit.Resources.Resources.For + " " & nameCondition.Substring(1)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Set the fill for FillByAssetID method.
    ''' </summary>
    ''' <remarks>If Row Out not has definition</remarks>
    Private Sub FillFillByAssetID()
        Dim nameCondition As String = ""

        userControlDataGrideaTransaction.FillMethod = "FillByAssetID"

        userControlDataGrideaTransaction.FillByAssetIDAssetID = CType(Me.GetValueFromRow("AssetID", "AssetID"), Long)
        nameCondition = nameCondition & "," & userControlDataGrideaTransaction.FillByAssetIDAssetID.ToString() & " "

        'Set the Work With description by default in case that Row Out has not definition
        If (SmartParts.FormHelperClass.GetDescription(m_FillByRow).Length = 0) Then
            If m_WorkWithMode = Deklarit.Practices.CompositeUI.WorkWithMode.Select Then
                Me.Text = Deklarit.Resources.Resources.Select + "eaTransaction " + Deklarit.Resources.Resources.For + " " & nameCondition.Substring(1)
            Else
                Me.Text = Deklarit.Resources.Resources.Workwith + "eaTransaction " + Deklarit.Resources.Resources.For + " " & nameCondition.Substring(1)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Set the fill for FillByTransactionTypeID method.
    ''' </summary>
    ''' <remarks>If Row Out not has definition</remarks>
    Private Sub FillFillByTransactionTypeID()
        Dim nameCondition As String = ""

        userControlDataGrideaTransaction.FillMethod = "FillByTransactionTypeID"

        userControlDataGrideaTransaction.FillByTransactionTypeIDTransactionTypeID = CType(Me.GetValueFromRow("TransactionTypeID", "TransactionTypeID"), Long)
        nameCondition = nameCondition & "," & userControlDataGrideaTransaction.FillByTransactionTypeIDTransactionTypeID.ToString() & " "

        'Set the Work With description by default in case that Row Out has not definition
        If (SmartParts.FormHelperClass.GetDescription(m_FillByRow).Length = 0) Then
            If m_WorkWithMode = Deklarit.Practices.CompositeUI.WorkWithMode.Select Then
                Me.Text = Deklarit.Resources.Resources.Select + "eaTransaction " + Deklarit.Resources.Resources.For + " " & nameCondition.Substring(1)
            Else
                Me.Text = Deklarit.Resources.Resources.Workwith + "eaTransaction " + Deklarit.Resources.Resources.For + " " & nameCondition.Substring(1)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Set the fill for FillByReasonID method.
    ''' </summary>
    ''' <remarks>If Row Out not has definition</remarks>
    Private Sub FillFillByReasonID()
        Dim nameCondition As String = ""

        userControlDataGrideaTransaction.FillMethod = "FillByReasonID"

        userControlDataGrideaTransaction.FillByReasonIDReasonID = CType(Me.GetValueFromRow("ReasonID", "ReasonID"), Long)
        nameCondition = nameCondition & "," & userControlDataGrideaTransaction.FillByReasonIDReasonID.ToString() & " "

        'Set the Work With description by default in case that Row Out has not definition
        If (SmartParts.FormHelperClass.GetDescription(m_FillByRow).Length = 0) Then
            If m_WorkWithMode = Deklarit.Practices.CompositeUI.WorkWithMode.Select Then
                Me.Text = Deklarit.Resources.Resources.Select + "eaTransaction " + Deklarit.Resources.Resources.For + " " & nameCondition.Substring(1)
            Else
                Me.Text = Deklarit.Resources.Resources.Workwith + "eaTransaction " + Deklarit.Resources.Resources.For + " " & nameCondition.Substring(1)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Set the fill for FillByUserID method.
    ''' </summary>
    ''' <remarks>If Row Out not has definition</remarks>
    Private Sub FillFillByUserID()
        Dim nameCondition As String = ""

        userControlDataGrideaTransaction.FillMethod = "FillByUserID"

        userControlDataGrideaTransaction.FillByUserIDUserID = CType(Me.GetValueFromRow("UserID", "UserID"), Long)
        nameCondition = nameCondition & "," & userControlDataGrideaTransaction.FillByUserIDUserID.ToString() & " "

        'Set the Work With description by default in case that Row Out has not definition
        If (SmartParts.FormHelperClass.GetDescription(m_FillByRow).Length = 0) Then
            If m_WorkWithMode = Deklarit.Practices.CompositeUI.WorkWithMode.Select Then
                Me.Text = Deklarit.Resources.Resources.Select + "eaTransaction " + Deklarit.Resources.Resources.For + " " & nameCondition.Substring(1)
            Else
                Me.Text = Deklarit.Resources.Resources.Workwith + "eaTransaction " + Deklarit.Resources.Resources.For + " " & nameCondition.Substring(1)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Function to obtain the value from Row Out to fill the filtered grid
    ''' </summary>
    ''' <param name="fieldSuperTypeName">Field name belongs SuperType. May not exist in Row Out</param>
    ''' <param name="fieldName">Field name</param>
    ''' <returns>Value of row field</returns>
    Private Function GetValueFromRow(ByVal fieldSuperTypeName As String, ByVal fieldName As String) As Object
        ' The SuperType column wins when the fill row has it; otherwise fieldName must exist in
        ' that row. Every caller here passes the same name twice, so both branches read the same
        ' column.
        If m_FillByRow.Table.Columns.Contains(fieldSuperTypeName) Then
            Return m_FillByRow(fieldSuperTypeName)
        Else
            Return m_FillByRow(fieldName)
        End If
    End Function
#End Region

#Region "Message to User"
    ''' <summary>
    ''' Shows a Dialog Message to User
    ''' </summary>
    ''' <param name="msg">The message to show to User</param>
    Private Sub ShowMessage(ByVal msg As String)
        ' Information icon with a single OK button; the caption is the current Work With or Select
        ' title.
        MessageBox.Show(msg, smartPartInfo1.Description, MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub
#End Region

#Region "Dialog Result Handlers - DoubleClick in Grid (DefaultAction)"
    ''' <summary>
    ''' Handler for defining the default action event (Double Click on a grid row).
    ''' </summary>
    Private Sub DataGrid_DoubleClickRow(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.DoubleClickRowEventArgs)
        ' Double-clicks that arrive while the grid is still loading are ignored.
        If userControlDataGrideaTransaction.DataGrid.GridLoading Then Exit Sub
        ' Both an active row and an active cell are required, so a double-click that leaves either
        ' unset does nothing.
        If userControlDataGrideaTransaction.DataGrid.ActiveRow IsNot Nothing AndAlso userControlDataGrideaTransaction.DataGrid.ActiveCell IsNot Nothing Then
            Me.DefaultAction()
        End If
    End Sub

    ''' <summary>
    ''' Called by the DoubleClick event, performs the action defined by the default action for the item.
    ''' </summary>
    Private Sub DefaultAction()
        If Not Me.InValidState() Then Exit Sub
        ' The default action of a double-click is Update on the current row.
        m_Controller.Update(CurrentDataRow)
    End Sub
#End Region

#Region "DataGrid Specific Methods"
    ''' <summary>
    ''' Focus on the DataGrid.
    ''' </summary>
    Private Sub DataGrid_SetFocus()
        ' Activating row 0 raises AfterRowActivate, which also updates the controller's current
        ' row.
        If userControlDataGrideaTransaction.DataGrid.Rows.Count > 0 AndAlso userControlDataGrideaTransaction.DataGrid.Rows(0) IsNot Nothing Then
            userControlDataGrideaTransaction.DataGrid.Rows(0).Activate()
        End If
    End Sub
#End Region

#Region "Command Handlers - Event Broker"
    ''' <summary>
    ''' Handles BusinessComponentUpdated event to refresh data
    ''' </summary>
    ''' <param name="sender">Sender</param>
    ''' <param name="args">ComponentEventArgs</param>
    <Microsoft.Practices.CompositeUI.EventBroker.EventSubscription("topic://NetAdvantage/BusinessComponentUpdated/eaTransaction", Thread:=Microsoft.Practices.CompositeUI.EventBroker.ThreadOption.UserInterface)> _
    Public Sub RefreshGrid(ByVal sender As Object, ByVal args As Deklarit.Practices.CompositeUI.ComponentEventArgs)
        ' This refills whenever an eaTransaction business component is updated, and runs on the UI
        ' thread.
        Me.FillData()
    End Sub
#End Region

#Region "Command Handlers - Local"
    ''' <summary>
    ''' Called when FillAll Open is called.
    ''' </summary>
    ''' <param name="sender">Sender of event</param>
    <Deklarit.Practices.CompositeUI.LocalCommandHandler("FillAll")> _
    Public Sub FillAll(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Commands that arrive while the WorkItem is not Active are ignored.
        If Me.Controller.WorkItem.Status <> Microsoft.Practices.CompositeUI.WorkItemStatus.Active Then Exit Sub
        ' FillByPage is turned off only for this fill and then put back. Deklarit exceptions are
        ' handled inside FillData, so the flag is also restored after them.
        Dim isByPage As Boolean = userControlDataGrideaTransaction.DataGrid.FillByPage
        userControlDataGrideaTransaction.DataGrid.FillByPage = False
        Try
            Me.FillData()
        Finally
            userControlDataGrideaTransaction.DataGrid.FillByPage = isByPage
        End Try
    End Sub

    ''' <summary>
    ''' Called when Refresh Action is called.
    ''' </summary>
    ''' <param name="sender">Sender of event.</param>
    <Deklarit.Practices.CompositeUI.LocalCommandHandler("Refresh")> _
    Public Sub RefreshHandler(ByVal sender As Object, ByVal e As System.EventArgs)
        If Me.Controller.WorkItem.Status <> Microsoft.Practices.CompositeUI.WorkItemStatus.Active Then Exit Sub
        Me.FillData()
    End Sub

    ''' <summary>
    ''' Called when Insert Action is available and called.
    ''' </summary>
    ''' <param name="sender">Sender of event.</param>
    <Deklarit.Practices.CompositeUI.LocalCommandHandler("Insert")> _
    Public Sub InsertHandler(ByVal sender As Object, ByVal e As System.EventArgs)
        If Me.Controller.WorkItem.Status <> Microsoft.Practices.CompositeUI.WorkItemStatus.Active Then Exit Sub
        ' Insert passes the fill row so that the controller has the filtering record; in an
        ' unfiltered view this is Nothing.
        m_Controller.Insert(m_FillByRow)
    End Sub

    ''' <summary>
    ''' Called when Update Action is available and called.
    ''' </summary>
    ''' <param name="sender">Sender of event.</param>
    <Deklarit.Practices.CompositeUI.LocalCommandHandler("Update")> _
    Public Sub UpdateHandler(ByVal sender As Object, ByVal e As System.EventArgs)
        If Not Me.InValidState() Then Exit Sub
        m_Controller.Update(CurrentDataRow)
    End Sub

    ''' <summary>
    ''' Called when Delete Action is available and called.
    ''' </summary>
    ''' <param name="sender">Sender of event.</param>
    <Deklarit.Practices.CompositeUI.LocalCommandHandler("Delete")> _
    Public Sub DeleteHandler(ByVal sender As Object, ByVal e As System.EventArgs)
        If Not Me.InValidState() Then Exit Sub
        m_Controller.Delete(CurrentDataRow)
    End Sub

    ''' <summary>
    ''' Called when View Action is available and called.
    ''' </summary>
    ''' <param name="sender">Sender of event.</param>
    <Deklarit.Practices.CompositeUI.LocalCommandHandler("View")> _
    Public Sub View(ByVal sender As Object, ByVal e As System.EventArgs)
        If Not Me.InValidState() Then Exit Sub
        m_Controller.View(CurrentDataRow)
    End Sub

    ''' <summary>
    ''' Called when Copy Action is available and called.
    ''' </summary>
    ''' <param name="sender">Sender of event.</param>
    <Deklarit.Practices.CompositeUI.LocalCommandHandler("Copy")> _
    Public Sub CopyHandler(ByVal sender As Object, ByVal e As System.EventArgs)
        If Not Me.InValidState() Then Exit Sub
        m_Controller.Copy(CurrentDataRow)
    End Sub

    ''' <summary>
    ''' Called when Export to Excel Action is available and called.
    ''' </summary>
    ''' <param name="sender">Sender of event.</param>
    <Deklarit.Practices.CompositeUI.LocalCommandHandler("ExportExcel")> _
    Public Sub ExportExcelHandler(ByVal sender As Object, ByVal e As System.EventArgs)
        If m_Controller.WorkItem.Status <> Microsoft.Practices.CompositeUI.WorkItemStatus.Active Then Exit Sub
        Using saveFileDialogExcel As New SaveFileDialog
        ' Export happens only if the user confirms the dialog; cancelling does nothing.
        saveFileDialogExcel.DefaultExt = "xls"
        saveFileDialogExcel.Filter = "Excel file (*.xls)|*.xls"
        If saveFileDialogExcel.ShowDialog = DialogResult.OK Then
            Dim excelExporter As New Infragistics.Win.UltraWinGrid.ExcelExport.UltraGridExcelExporter()
            excelExporter.Export(Me.userControlDataGrideaTransaction.DataGrid, saveFileDialogExcel.FileName)
            ' The exported file is opened with the program associated with .xls.
            System.Diagnostics.Process.Start(saveFileDialogExcel.FileName)
        End If
        End Using
    End Sub

    ''' <summary>
    ''' Called when Print Action is available and called.
    ''' </summary>
    ''' <param name="sender">Sender of event.</param>
    ''' <remarks>Shows a Print Dialog to User</remarks>
    <Deklarit.Practices.CompositeUI.LocalCommandHandler("Print")> _
    Public Sub PrintHandler(ByVal sender As Object, ByVal e As System.EventArgs)
        ' The preview dialog is wired to the grid print document on first use only, and this
        ' happens even when the WorkItem is not active.
        If IsNothing(ultraPrintPreviewDialog1.Document) Then
            ultraPrintPreviewDialog1.Document = ultraGridPrintDocument1
            ultraPrintPreviewDialog1.Name = "ultraPrintPreviewDialog1"
            ultraPrintPreviewDialog1.Document.DocumentName = ""
            ultraPrintPreviewDialog1.Text = ""
        End If
        ' The status check runs after the dialog wiring, so only the preview itself depends on the
        ' WorkItem being active.
        If m_Controller.WorkItem.Status <> Microsoft.Practices.CompositeUI.WorkItemStatus.Active Then Exit Sub
        ultraPrintPreviewDialog1.ShowDialog(Me)

    End Sub

    ''' <summary>
    ''' Called when Select Action is available and called.
    ''' </summary>
    ''' <param name="sender">Sender of event</param>
    ''' <remarks>Sets the return value selected by the User</remarks>
    <Deklarit.Practices.CompositeUI.LocalCommandHandler("Select")> _
    Public Sub SelectHandler(ByVal sender As Object, ByVal e As System.EventArgs)
        If Not InValidState() Then Exit Sub

        ' Setting DialogResult closes the parent form when it is shown modally, so this view must
        ' be hosted on a form.
        m_RowSelected = CurrentDataRow
        Me.ParentForm.DialogResult = DialogResult.OK
    End Sub
#End Region

#Region "Helper methods"
    ''' <summary>
    ''' Sync Current Row with Controller.CurrentRow
    ''' </summary>
    Private Sub DataGrid_AfterRowActivate(ByVal sender As Object, ByVal e As System.EventArgs)
        ' When there is no current row, the controller keeps the row it had before.
        If Not CurrentDataRow Is Nothing Then
            m_Controller.CurrentRow = CurrentDataRow
        End If
    End Sub

    ''' <summary>
    ''' InValidState - Controller.Workitem is in active state (so we are not Unloading it or whatsover) 
    '''                and grid has got a current row
    ''' </summary>
    ''' <returns>Whether grid controller is valid or not</returns>
    Private Function InValidState() As Boolean
        ' Returns True only when the WorkItem is Active and the grid has a current row; every row
        ' command checks this first.
        Return (Me.Controller.WorkItem.Status = Microsoft.Practices.CompositeUI.WorkItemStatus.Active AndAlso Not Me.CurrentDataRow Is Nothing)
    End Function
#End Region

#Region "DataRows Properties"
    ''' <summary>
    ''' Gets the current DataRow based on the current row in the DataGrid.
    ''' </summary>
    ''' <returns>DataRow or Nothing</returns>
    Private ReadOnly Property CurrentDataRow() As DataRow
        Get
            ' -1 means there is no current row. Any other value is used as an index into the
            ' DataView.
            If userControlDataGrideaTransaction.DataGrid.CurrentRowIndex = -1 Then
                Return Nothing
            Else
                Return userControlDataGrideaTransaction.DataView(userControlDataGrideaTransaction.DataGrid.CurrentRowIndex).Row
            End If
        End Get
    End Property
#End Region

End Class
End Namespace
