Option Strict Off
Imports Microsoft.Practices.CompositeUI
Imports Deklarit.Practices.CompositeUI
Imports Deklarit.Practices.CompositeUI.BuilderStrategies
Imports Deklarit.Practices.CompositeUI.NetAdvantage
Imports Deklarit.Practices.CompositeUI.Services
Imports System.Windows.Forms
Imports Microsoft.Practices.CompositeUI.SmartParts

Namespace SmartParts
''' <summary>
''' Lists eaDepreciationClass records in one of two modes. In Work With mode, double-clicking a row
''' edits it. In Select mode, double-clicking stores the current row in SelectedRow and closes the
''' parent dialog with OK.
''' </summary>
<Microsoft.Practices.CompositeUI.SmartParts.SmartPart()> _
Public Class eaDepreciationClassWorkWith
  Implements ISmartPartInfoProvider
  Implements Deklarit.Practices.CompositeUI.IFilteredView

#Region "SmartPart Info Implementation"

 
    '----------------------------------------------------------------------
    ' Name:	eaDepreciationClassWorkWith
    '
    ' Abstract:	Constructor
    '  
    ' Inputs: None
    '
    ' Returns: None
    '	
    '----------------------------------------------------------------------

  Public Sub New()
    InitializeComponent()

   'Add the SmartPartInfo information
   smartPartInfo1 = New Microsoft.Practices.CompositeUI.SmartParts.SmartPartInfo( _
                    String.Format(Deklarit.Resources.Resources.WorkWithTitle, StringResources.eaDepreciationClassDescription), _
                    String.Format(Deklarit.Resources.Resources.WorkWithTitle, StringResources.eaDepreciationClassDescription))
    ' The provider holds the smartPartInfo1 instance itself. Later title changes in
    ' SetSmartPartInfoInformation are therefore what GetSmartPartInfo returns.
    infoProvider = New Microsoft.Practices.CompositeUI.SmartParts.SmartPartInfoProvider
    infoProvider.Items.Add(smartPartInfo1)

    ' Keeps the controller's CurrentRow in step with the row the user activates.
    AddHandler Me.userControlDataGrideaDepreciationClass.DataGrid.AfterRowActivate, AddressOf DataGrid_AfterRowActivate

End Sub

    '----------------------------------------------------------------------
    ' Name: GetSmartPartInfo
    '
    ' Abstract: Retrieve the SmartPartInfo from the SmartPartInfoProvider
    '
    ' Inputs:  A SmartPart info.type
    '
    ' Returns: the corresponding InfoProvider item
    '	
    '----------------------------------------------------------------------
  Public Function GetSmartPartInfo(ByVal smartPartInfoType As System.Type) As ISmartPartInfo Implements ISmartPartInfoProvider.GetSmartPartInfo
    Return infoProvider.GetSmartPartInfo(smartPartInfoType)
  End Function

#End Region

#Region " Private Properties "

    Private smartPartInfo1 As SmartPartInfo
    Private infoProvider As Microsoft.Practices.CompositeUI.SmartParts.SmartPartInfoProvider

#End Region

#Region " Controller Services and Events "

  ''' <summary>
  ''' ObjectBuilder creates a new controller for each view when it builds this SmartPart.
  ''' </summary>
  <Microsoft.Practices.ObjectBuilder.CreateNew()> _
  Public Property Controller() As NetAdvantage.Controllers.eaDepreciationClassWorkWithController
    Get
      Return Me.m_Controller
    End Get
    Set(ByVal Value As NetAdvantage.Controllers.eaDepreciationClassWorkWithController)
      Me.m_Controller = Value
    End Set
  End Property
  Private m_Controller As NetAdvantage.Controllers.eaDepreciationClassWorkWithController

  ''' <summary>
  ''' Runs after injection, so m_Controller is set. Registers this grid as the WorkItem's
  ''' ISelectedRowsProviderService so commands can read its selection.
  ''' </summary>
  <OnBuiltUp()> _
  Public Sub AddSelectedRowProviderService()
    Dim m_DataGridSelectedRowsProviderService As Deklarit.Practices.CompositeUI.NetAdvantage.Services.UltraGridSelectedRowsProviderService(Of ZenlaRix.eaDepreciationClassDataSet)
    m_DataGridSelectedRowsProviderService = New Deklarit.Practices.CompositeUI.NetAdvantage.Services.UltraGridSelectedRowsProviderService(Of ZenlaRix.eaDepreciationClassDataSet)(Me.userControlDataGrideaDepreciationClass.DataGrid)
    Me.m_Controller.WorkItem.Services.Add(GetType(Deklarit.Practices.CompositeUI.Services.ISelectedRowsProviderService), m_DataGridSelectedRowsProviderService)
  End Sub

#End Region

#Region " Public Properties "

  '----------------------------------------------------------------------
  ' Name: WorkWithMode
  '
  ' Abstract: Combo Or Work With 
  '  
  ' Inputs: None
  '
  ' Returns: Work With Mode Work With/Combo
  '----------------------------------------------------------------------
  WriteOnly Property WorkWithMode() As Deklarit.Practices.CompositeUI.WorkWithMode Implements IFilteredView.WorkWithMode
    Set(ByVal Value As Deklarit.Practices.CompositeUI.WorkWithMode)
      ' Must be set before Load. Load reads it once to choose the double-click handler, and
      ' FillData reads it to choose the WorkItem type.
      m_WorkWithMode = Value
      SetSmartPartInfoInformation()
    End Set
  End Property
  Private m_WorkWithMode As Deklarit.Practices.CompositeUI.WorkWithMode

  '----------------------------------------------------------------------
  ' Name: FillMethod
  '
  ' Abstract: Fill Method Name
  '  
  ' Inputs: None
  '
  ' Returns: Fill Method Name
  '
  '----------------------------------------------------------------------
  Private m_FillByMethod As String = ""
  ''' <summary>
  ''' Only "FillByDepreciationClassMethodID" is recognised, with a case-sensitive match. Any other
  ''' value, including the empty default, fills with "Fill".
  ''' </summary>
  WriteOnly Property FillMethod() As String Implements Deklarit.Practices.CompositeUI.IFilteredView.FillMethod
    Set(ByVal Value As String)
      m_FillByMethod = Value
    End Set
  End Property
  '----------------------------------------------------------------------
  ' Name: FillByRow
  '
  ' Abstract: Data Row Parameter By
  '
  ' Inputs: None
  '
  ' Returns: DataRow Parameter Used in the Fill Method
  '
  '----------------------------------------------------------------------

  Private m_FillByRow As System.Data.DataRow
  ''' <summary>
  ''' Required when FillMethod is "FillByDepreciationClassMethodID", because the
  ''' DepreciationClassMethodID is read from this row. It is also passed to Controller.Insert.
  ''' </summary>
  WriteOnly Property FillByRow() As System.Data.DataRow Implements Deklarit.Practices.CompositeUI.IFilteredView.FillByRow
    Set(ByVal Value As System.Data.DataRow)
      m_FillByRow = Value
      SetSmartPartInfoInformation()
    End Set
  End Property
  '----------------------------------------------------------------------
  ' Name: SelectedRow
  '
  ' Abstract:Returns the DataRow selected by the Select action
  '  
  ' Inputs: None
  '
  ' Returns: The Selected DataRow
  '
  '----------------------------------------------------------------------
  ReadOnly Property SelectedRow() As System.Data.DataRow Implements Deklarit.Practices.CompositeUI.IFilteredView.SelectedRow
    Get
      ' Nothing until SelectHandler runs.
      Return m_RowSelected
    End Get
  End Property
  Private m_RowSelected As System.Data.DataRow

#End Region

#Region " Private Methods "

  '----------------------------------------------------------------------
  ' Name: SetSmartpartInfoInformation
  '
  ' Abstract: Set the SmarPartInformation Description and Title 
  '  
  ' Inputs: None
  '
  ' Returns: None
  '	
  '----------------------------------------------------------------------

  Private Sub SetSmartPartInfoInformation()
    'Assign the Title and Description used by the Workarea Tabs
    If m_WorkWithMode = Deklarit.Practices.CompositeUI.WorkWithMode.Select Then
      Me.smartPartInfo1.Title = String.Format("{0} eaDepreciationClass ", Deklarit.Resources.Resources.Select)
    Else
      Me.smartPartInfo1.Title = String.Format("{0} eaDepreciationClass ", Deklarit.Resources.Resources.Workwith)
    End If
    ' ShowMessage uses this text as the message box caption.
    Me.smartPartInfo1.Description = Me.smartPartInfo1.Title
  End Sub


#Region "Form Load Event"

    '----------------------------------------------------------------------
    ' Name: eaDepreciationClassWorkWith_Load
    '
    ' Abstract: The Work With form Load event, contains all of the form's 
    '  initializations.  Your initializations for the workwith go here
    '
    ' Inputs: sender,e -> Standard Windows form Load events
    '
    ' Returns: None
    '----------------------------------------------------------------------
  Private Sub eaDepreciationClassWorkWith_Load(ByVal sender As Object, ByVal e As System.EventArgs)
    ' The handler is chosen once here. Changing WorkWithMode after Load does not rewire
    ' double-click.
    If Me.m_WorkWithMode = Deklarit.Practices.CompositeUI.WorkWithMode.Select Then
      AddHandler Me.userControlDataGrideaDepreciationClass.DataGrid.DoubleClick, AddressOf Select_Click
    Else
      AddHandler Me.userControlDataGrideaDepreciationClass.DataGrid.DoubleClickRow, AddressOf DataGrid_DoubleClickRow
    End If
    ' The grid itself is read-only. Adding, editing and deleting go only through the controller
    ' commands below.
    Me.userControlDataGrideaDepreciationClass.DataGrid.DisplayLayout.Override.AllowDelete = Infragistics.Win.DefaultableBoolean.False
    Me.userControlDataGrideaDepreciationClass.DataGrid.DisplayLayout.Override.AllowUpdate = Infragistics.Win.DefaultableBoolean.False
    Me.userControlDataGrideaDepreciationClass.DataGrid.DisplayLayout.Override.AllowAddNew = Infragistics.Win.UltraWinGrid.AllowAddNew.No
    Me.userControlDataGrideaDepreciationClass.DataGrid.DisplayLayout.Override.AllowRowFiltering = Infragistics.Win.DefaultableBoolean.True
    Me.userControlDataGrideaDepreciationClass.DataGrid.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortSingle
    ' Runs after the layout overrides so the first fill shows with them applied.
    FillData()

  End Sub
#End Region

#Region "Default Action Handler"

    '----------------------------------------------------------------------
    ' Name: Select_Click
    '
    ' Abstract: The DataGrid Select Event
    '
    ' Inputs: sender,e -> Standard Windows form control event
    '
    ' Returns: None
    '----------------------------------------------------------------------
  Private Sub Select_Click(ByVal sender As Object, ByVal e As System.EventArgs)
    SelectHandler(sender, e)
  End Sub

#End Region

#Region "Fill Data"

    '----------------------------------------------------------------------
    ' Name: FillData
    '
    ' Abstract: Fill the data into the data grid
    '
    ' Inputs: None
    '
    ' Returns: None
    '----------------------------------------------------------------------
  Public Overridable Sub FillData()
    Try
      Select Case m_FillByMethod
        Case "FillByDepreciationClassMethodID"
          FillFillByDepreciationClassMethodID()
        Case Else
          Me.userControlDataGrideaDepreciationClass.FillMethod = "Fill"
      End Select
      ' FillMethod and its parameter must be set before this call. Otherwise the previous method
      ' and key are reused.
      Me.userControlDataGrideaDepreciationClass.Fill()
      ' The controller's WorkItem type must match the mode: eaDepreciationClassSelectionListWorkItem for
      ' Select, eaDepreciationClassWorkWithWorkItem otherwise. A mismatch throws InvalidCastException,
      ' which the catch below does not handle.
      If m_WorkWithMode = Deklarit.Practices.CompositeUI.WorkWithMode.Select Then
        CType(Me.m_Controller.WorkItem, NetAdvantage.WorkItems.eaDepreciationClassSelectionListWorkItem).DataSet = Me.userControlDataGrideaDepreciationClass.DataView.Table.DataSet
      Else
        CType(Me.m_Controller.WorkItem, NetAdvantage.WorkItems.eaDepreciationClassWorkWithWorkItem).DataSet = Me.userControlDataGrideaDepreciationClass.DataView.Table.DataSet
      End If
    Catch ex As Deklarit.Exception
      ShowMessage(ex.Message)
    End Try
  End Sub
'----------------------------------------------------------------------
' Name: FillFillByDepreciationClassMethodID
'
' Abstract:Fill the grid using the fill by method
'
' Inputs: None
'
' Returns: None
'----------------------------------------------------------------------

  Private Sub FillFillByDepreciationClassMethodID()
    Dim fillTitle As String = ""
    Me.userControlDataGrideaDepreciationClass.FillMethod = "FillByDepreciationClassMethodID"


    ' FillByRow must hold the DepreciationClassMethodID. CLng throws InvalidCastException on DBNull.
    Me.userControlDataGrideaDepreciationClass.FillByDepreciationClassMethodIDDepreciationClassMethodID = CLng(GetValueFromRow("DepreciationClassMethodID", "DepreciationClassMethodID"))
    ' Builds ",<id> " so that Substring(1) drops the leading comma. For example, 42 gives ",42 ",
    ' which becomes "42 ".
    fillTitle &= "," & Me.userControlDataGrideaDepreciationClass.FillByDepreciationClassMethodIDDepreciationClassMethodID.ToString & " "

    ' The window text is replaced only when the parent row has no description.
    If FormHelperClass.GetDescription(m_FillByRow).Length = 0 Then
      If m_WorkWithMode = Deklarit.Practices.CompositeUI.WorkWithMode.Select Then
        Me.Text = Deklarit.Resources.Resources.Select & "eaDepreciationClass " & Deklarit.Resources.Resources.For & " " & fillTitle.Substring(1)
      Else
        Me.Text = Deklarit.Resources.Resources.Workwith & "eaDepreciationClass " & Deklarit.Resources.Resources.For & " " & fillTitle.Substring(1)
      End If
    End If

  End Sub
'----------------------------------------------------------------------
' Name: GetValueFromRow
'
' Abstract:Retrieve the value from the row 
'
' Inputs: fieldSuperTypeName, fieldName -> the column names to look up
'
' Returns: The value of the field
'----------------------------------------------------------------------

  Private Function GetValueFromRow(ByVal fieldSuperTypeName As String, ByVal fieldName As String) As Object
    ' Reads the super-type column if the row has one, and the entity column otherwise. Here both
    ' names are the same key.
    If m_FillByRow.Table.Columns.Contains(fieldSuperTypeName) Then
      Return m_FillByRow(fieldSuperTypeName)
    Else 'The row belong to an entity not a super type
      Return m_FillByRow(fieldName)
    End If
  End Function

    '----------------------------------------------------------------------
    ' Name: ShowMessage
    '
    ' Abstract: Show Message function
    '
    ' Inputs: msg -> the meesage string to be shown
    '
    ' Returns: None
    '	
    '----------------------------------------------------------------------
  Private Sub ShowMessage(ByVal msg As String)
        System.Windows.Forms.MessageBox.Show(msg, Me.smartPartInfo1.Description, MessageBoxButtons.OK, MessageBoxIcon.Information)
  End Sub

#End Region

#Region " Double Click Events "
    '----------------------------------------------------------------------
    ' Name: DataGrid_DoubleClickRow
    '
    ' Abstract: DataGrid Double Click Row Event
    '
    ' Inputs:  Action taken when double clicking on a grid row
    '
    ' Returns: None
    '	
    '----------------------------------------------------------------------
  Private Sub DataGrid_DoubleClickRow( _
            ByVal sender As Object, _
            ByVal e As Infragistics.Win.UltraWinGrid.DoubleClickRowEventArgs)

    ' Ignores double-clicks that arrive while the grid is still loading.
    If  Me.userControlDataGrideaDepreciationClass.DataGrid.GridLoading then
      Exit Sub 
    End If
    ' The default action runs only when both an active row and an active cell exist.
    If Not Me.userControlDataGrideaDepreciationClass.DataGrid.ActiveRow Is Nothing AndAlso Not Me.userControlDataGrideaDepreciationClass.DataGrid.ActiveCell Is Nothing Then
      DefaultAction()
    End If
  End Sub

    '----------------------------------------------------------------------
    ' Name: DefaultAction
    '
    ' Abstract: Default Action
    '
    ' Inputs:  None
    '
    ' Returns: None
    '	
    '----------------------------------------------------------------------

  Private Sub DefaultAction()

    ' The default action is Update of the current row.
    If InValidState() Then Me.m_Controller.Update(Me.CurrentDataRow)

  End Sub

    '----------------------------------------------------------------------
    ' Name: DataGrid_SetFocus
    '
    ' Abstract: Set the Focus on a Grid Row
    '
    ' Inputs:  None
    '
    ' Returns: None
    '	
    '----------------------------------------------------------------------
  Private Sub DataGrid_SetFocus()
    If Me.userControlDataGrideaDepreciationClass.DataGrid.Rows.Count > 0 AndAlso Not Me.userControlDataGrideaDepreciationClass.DataGrid.Rows(0) Is Nothing Then
      Me.userControlDataGrideaDepreciationClass.DataGrid.Rows(0).Activate()
    End If
  End Sub

#End Region

#End Region

#Region " Event Subscriptions and Local Command Handlers "

  '----------------------------------------------------------------------
  ' Name: RefreshGrid
  '
  ' Abstract: Fill the grid any time an entity changes.
  '
  ' Inputs:  TopicName, sender and ComponentEventArgs
  '
  ' Returns: None
  '	
  '----------------------------------------------------------------------
  <Microsoft.Practices.CompositeUI.EventBroker.EventSubscription("topic://NetAdvantage/BusinessComponentUpdated/eaDepreciationClass", Thread:=Microsoft.Practices.CompositeUI.EventBroker.ThreadOption.UserInterface)> _
  Public Sub RefreshGrid(ByVal sender As Object, ByVal args As Deklarit.Practices.CompositeUI.ComponentEventArgs)
      ' Refills on every eaDepreciationClass update published on this topic. ThreadOption.UserInterface
      ' delivers the call on the UI thread, which the grid requires.
      FillData()
  End Sub


#Region "Main Command Handlers"

#Region "Data Command Handlers"
  '----------------------------------------------------------------------
  ' Name: FillAll
  '
  ' Abstract:Fill the grid with all records (not by page). 
  '            You can add any initialized filters like the one done
  '
  ' Inputs:  (LocalCommand) -> "FillAll"
  '
  ' Returns: None
  '	
  '----------------------------------------------------------------------

  <Deklarit.Practices.CompositeUI.LocalCommandHandlerAttribute("FillAll")> _
  Public Sub FillAll(ByVal sender As Object, ByVal e As System.EventArgs)
    ' Each command handler acts only while this view's WorkItem is Active.
    If Me.Controller.WorkItem.Status = Microsoft.Practices.CompositeUI.WorkItemStatus.Active Then
      Dim bChecked As Boolean = Me.userControlDataGrideaDepreciationClass.DataGrid.FillByPage
      ' Paging is turned off for this one fill, then restored to its prior value, so later
      ' refreshes page again.
      Me.userControlDataGrideaDepreciationClass.DataGrid.FillByPage = False
      Try
        FillData()
      Finally
        Me.userControlDataGrideaDepreciationClass.DataGrid.FillByPage = bChecked
      End Try
    End If
  End Sub

  '----------------------------------------------------------------------
  ' Name: RefreshHandler
  '
  ' Abstract:Refresh the grid 
  '
  ' Inputs:  (LocalCommand) -> "Refresh"
  '
  ' Returns: None
  '	
  '----------------------------------------------------------------------

  <Deklarit.Practices.CompositeUI.LocalCommandHandlerAttribute("Refresh")> _
  Public Sub RefreshHandler(ByVal sender As Object, ByVal e As System.EventArgs)
      If Me.Controller.WorkItem.Status = Microsoft.Practices.CompositeUI.WorkItemStatus.Active Then
      FillData()
    End If
  End Sub

  '----------------------------------------------------------------------
  ' Name: InsertHandler
  '
  ' Abstract: Insert a new record
  '
  ' Inputs:  (LocalCommand) -> "Insert"
  '
  ' Returns: None
  '	
  '----------------------------------------------------------------------
  <Deklarit.Practices.CompositeUI.LocalCommandHandlerAttribute("Insert")> _
  Public Sub InsertHandler(ByVal sender As Object, ByVal e As System.EventArgs)
      If Me.Controller.WorkItem.Status = Microsoft.Practices.CompositeUI.WorkItemStatus.Active Then
      ' Passes the filter row, which is Nothing when the list is not filtered by depreciation class method.
      Me.m_Controller.Insert(m_FillByRow)
    End If
  End Sub

  '----------------------------------------------------------------------
  ' Name: UpdateHandler
  '
  ' Abstract: update a record
  '
  ' Inputs:  (LocalCommand) -> "Update"
  '
  ' Returns: None
  '	
  '----------------------------------------------------------------------
  <Deklarit.Practices.CompositeUI.LocalCommandHandlerAttribute("Update")> _
  Public Sub UpdateHandler(ByVal sender As Object, ByVal e As System.EventArgs)
    If InValidState() Then Me.m_Controller.Update(Me.CurrentDataRow)
  End Sub

  '----------------------------------------------------------------------
  ' Name: DeleteHandler
  '
  ' Abstract: Delete a record
  '
  ' Inputs:  (LocalCommand) -> "Delete"
  '
  ' Returns: None
  '	
  '----------------------------------------------------------------------
  <Deklarit.Practices.CompositeUI.LocalCommandHandlerAttribute("Delete")> _
  Public Sub DeleteHandler(ByVal sender As Object, ByVal e As System.EventArgs)
        If InValidState() Then Me.m_Controller.Delete(Me.CurrentDataRow)
    End Sub

  '----------------------------------------------------------------------
  ' Name: View
  '
  ' Abstract: View the selected record
  '
  ' Inputs:  (LocalCommand) -> "View"
  '
  ' Returns: None
  '	
  '----------------------------------------------------------------------

  <Deklarit.Practices.CompositeUI.LocalCommandHandlerAttribute("View")> _
  Public Sub View(ByVal sender As Object, ByVal e As System.EventArgs)
        If InValidState() Then
            Me.m_Controller.View(Me.CurrentDataRow)
        End If
    End Sub

  '----------------------------------------------------------------------
  ' Name: CopyHandler
  '
  ' Abstract: Copy the selected record
  '
  ' Inputs:  (LocalCommand) -> "Copy"
  '
  ' Returns: None
  '	
  '----------------------------------------------------------------------
  <Deklarit.Practices.CompositeUI.LocalCommandHandlerAttribute("Copy")> _
  Public Sub CopyHandler(ByVal sender As Object, ByVal e As System.EventArgs)
        If InValidState() Then
            Me.m_Controller.Copy(Me.CurrentDataRow)
        End If
    End Sub

#End Region

#Region "Document Command Handlers"

    '----------------------------------------------------------------------
    ' Name: ExportExcelHandler
    '
    ' Abstract: Export Excel Command handler. 
    '
    ' Inputs:  (LocalCommand) -> "ExportExcel"
    '
    ' Returns: None
    '	
    '----------------------------------------------------------------------
  <Deklarit.Practices.CompositeUI.LocalCommandHandlerAttribute("ExportExcel")> _
  Public Sub ExportExcelHandler(ByVal sender As Object, ByVal e As System.EventArgs)

    ' Exports the grid as currently shown, then opens the saved file with the application
    ' registered for its type.
    If Me.Controller.WorkItem.Status = Microsoft.Practices.CompositeUI.WorkItemStatus.Active Then
      Using saveFile As New SaveFileDialog
      saveFile.DefaultExt = "xls"
      saveFile.Filter = "Excel file (*.xls)|*.xls"
      If saveFile.ShowDialog = System.Windows.Forms.DialogResult.OK Then
                                                     
        Dim xlsExporter As New Infragistics.Win.UltraWinGrid.ExcelExport.UltraGridExcelExporter

        xlsExporter.Export(Me.userControlDataGrideaDepreciationClass.DataGrid, saveFile.FileName)
        System.Diagnostics.Process.Start(saveFile.FileName)


      End If
      End Using
    End If
    End Sub

    '----------------------------------------------------------------------
    ' Name: PrintHandler
    '
    ' Abstract: Print Command handler. 
    '
    ' Inputs:  (LocalCommand) -> "Print"
    '
    ' Returns: None
    '	
    '----------------------------------------------------------------------
  <Deklarit.Practices.CompositeUI.LocalCommandHandlerAttribute("Print")> _
  Public Sub PrintHandler(ByVal sender As Object, ByVal e As System.EventArgs)
    ' The preview dialog is wired to the grid print document on first use only. Later calls reuse
    ' it.
    If IsNothing(Me.ultraPrintPreviewDialog1.Document) Then
      Me.ultraPrintPreviewDialog1.Document = Me.ultraGridPrintDocument1
      Me.ultraPrintPreviewDialog1.Name = "ultraPrintPreviewDialog1"
      Me.ultraPrintPreviewDialog1.Document.DocumentName = ""
      Me.ultraPrintPreviewDialog1.Text = ""
    End If
    If Me.Controller.WorkItem.Status = Microsoft.Practices.CompositeUI.WorkItemStatus.Active Then
      Me.ultraPrintPreviewDialog1.ShowDialog(Me)
    End If
  End Sub

#End Region

#Region "Select Command Handler"
    '----------------------------------------------------------------------
    ' Name: SelectHandler
    '
    ' Abstract: Runs the Select Action of the WorkWith Form. 
    '
    ' Inputs:  (LocalCommand) -> "Select"
    '
    ' Returns: None
    '	
    '----------------------------------------------------------------------
  <Deklarit.Practices.CompositeUI.LocalCommandHandlerAttribute("Select")> _
  Public Sub SelectHandler(ByVal sender As Object, ByVal e As System.EventArgs)
    If InValidState() Then
      ' With no current row nothing happens. ParentForm must exist, since setting its
      ' DialogResult is what closes the dialog.
      m_RowSelected = CurrentDataRow
      Me.ParentForm.DialogResult = DialogResult.OK
    End If
  End Sub

#End Region

#Region " DataGrid Events"

  '----------------------------------------------------------------------
  ' Name: DataGrid_AfterRowActivate
  '
  ' Abstract: Raised after a row has been activated
  '
  ' Inputs:  sender, e
  '
  ' Returns: None
  '
  '----------------------------------------------------------------------
  Private Sub DataGrid_AfterRowActivate( _
                          ByVal sender As System.Object, _
                          ByVal e As System.EventArgs)

    ' When no row is current, the controller keeps its previous CurrentRow.
    If Not Me.CurrentDataRow Is Nothing Then
      Me.m_Controller.CurrentRow = CurrentDataRow
    End If
  End Sub

#End Region

#Region "Check Valid State"
    'You can modify the state checking to meet your business 
    'needs,for example if you have a state named Closed and you don't want to 
    'update deleted a Closed record you can add more code in the function. 
    Private Function InValidState() As Boolean
      'Place your code to validate if the record can be update or deleted due to the its state

      Return (Me.m_Controller.WorkItem.Status = Microsoft.Practices.CompositeUI.WorkItemStatus.Active) AndAlso (Not Me.CurrentDataRow Is Nothing)
    End Function
#End Region

#Region "Current Data Row"
    Private ReadOnly Property CurrentDataRow() As System.Data.DataRow
        Get
            ' -1 means no current row. Callers get Nothing instead of an out-of-range DataView
            ' index.
            If Me.userControlDataGrideaDepreciationClass.DataGrid.CurrentRowIndex = -1 Then
                Return Nothing
            Else
                Return Me.userControlDataGrideaDepreciationClass.DataView(Me.userControlDataGrideaDepreciationClass.DataGrid.CurrentRowIndex).Row
            End If


        End Get
    End Property
#End Region

#End Region

#End Region

End Class
End Namespace
