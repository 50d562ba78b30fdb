' A Windows Forms smart part for editing one eaTransaction record, bound to the dataset held by
' its injected controller. The constructor only localizes labels. Initialize must run after the
' controller is set: it rebinds to the controller's dataset, registers the binding source with the
' work item, builds the GenericFormClass helper, and picks the row to edit (row 0 of existing
' data, or a new row). The Save, Close, SaveAndClose, SaveAndNew and DeleteInstance command
' handlers each pass through InValidState before calling the controller's Update. The prompt and
' view handlers write a looked-up key into the current row through the binding source.
Imports ZenlaRix
Imports Deklarit.Practices.CompositeUI
Imports Deklarit.Practices.CompositeUI.BuilderStrategies
Imports DeklaritLibrary
Imports System.Windows.Forms
Imports Infragistics.Win.UltraWinEditors
Imports NetAdvantage.Controllers
Imports NetAdvantage.SmartParts.GenericFormClass
Namespace SmartParts
<Microsoft.Practices.CompositeUI.SmartParts.SmartPart()> _
Public Class eaTransactionFormUserControl
  Inherits System.Windows.Forms.UserControl
  Implements IBusinessComponentUserControl

#Region "  Member Variables  "

  ''' <summary>
  ''' Injected through the eaTransactionController property. Nearly every method reads it, so none
  ''' of them work before injection.
  ''' </summary>
  Private m_Controller As eaTransactionController
  ''' <summary>
  ''' Holds the designer's dataset until ChangeBinding replaces it with the controller's dataset;
  ''' Delete and ResumeBindingPostUpdate read the replaced one.
  ''' </summary>
  Private dseaTransactionDataSet1 As eaTransactionDataSet

  ''' <summary>
  ''' Created in Initialize, so handlers that use it fail if they run before Initialize.
  ''' </summary>
  Private m_BaseMethods As GenericFormClass
  Private m_FrameworkDescription As String = StringResources.eaTransactionDescription
  ''' <summary>
  ''' The record being edited. The context menu, tooltip and view lookups read it, and SaveAndNew
  ''' replaces it with the new empty row.
  ''' </summary>
  Private m_CurrentRow As eaTransactionDataSet.eaTransactionRow
  ''' <summary>
  ''' Changes from Insert to Inserted in ResumeBindingPostUpdate once an inserted record has been
  ''' saved.
  ''' </summary>
  Private m_Mode As Deklarit.Practices.CompositeUI.DeklaritMode  '(New, Inserted, Modified)
  ''' <summary>
  ''' Passed to the helper as its grid list; nothing in this class adds to it.
  ''' </summary>
  Private m_DataGrids As New ArrayList
  Private m_FirstLevelName As String = "eaTransaction"
  Private m_AutoNumber As Boolean = True
  ''' <summary>
  ''' Kept from Initialize so SaveAndNew can copy the same parent keys into each new record.
  ''' </summary>
  Private m_ForeignKeys As DataRow

  Private components As System.ComponentModel.IContainer = Nothing


#End Region

#Region " Constructor "

  Public Sub New()

    MyBase.New()

    'This call is required by the Windows Form Designer.
    InitializeComponent()

    ' Runs after InitializeComponent, because the labels it sets must already exist.
    Localize()

    SetSize()
  End Sub


#End Region

#Region " Control Definitions "


#End Region

#Region " Localization "
  Private Sub Localize()
    Me.label1TransactionTypeID.Text = StringResources.eaTransactionTransactionTypeIDDescription
    Me.label1TransactionDate.Text = StringResources.eaTransactionTransactionDateDescription
    Me.label1TransactionLocationToID.Text = StringResources.eaTransactionTransactionLocationToIDDescription
    Me.label1TransactionLocationFromID.Text = StringResources.eaTransactionTransactionLocationFromIDDescription
    Me.label1AssetID.Text = StringResources.eaTransactionAssetIDDescription
    Me.label1UserID.Text = StringResources.eaTransactionUserIDDescription
    Me.label1ReasonID.Text = StringResources.eaTransactionReasonIDDescription
    Me.label1TransactionComments.Text = StringResources.eaTransactionTransactionCommentsDescription
    Me.label1TransactionPO.Text = StringResources.eaTransactionTransactionPODescription
    Me.label1TransactionInvoice.Text = StringResources.eaTransactionTransactionInvoiceDescription
    Me.label1TransactionAssignedTo.Text = StringResources.eaTransactionTransactionAssignedToDescription
    Me.label1TransactionCost.Text = StringResources.eaTransactionTransactionCostDescription
    Me.label1TransactionAssignedType.Text = StringResources.eaTransactionTransactionAssignedTypeDescription
    Me.label1ContactID.Text = StringResources.eaTransactionContactIDDescription
  End Sub

  Private Sub SetSize()
  End Sub
#End Region

#Region "  CompositeUI Properties  "

  ''' <summary>
  ''' ObjectBuilder's CreateNew makes a new controller and assigns it here when the part is built.
  ''' </summary>
  <System.ComponentModel.Browsable(False)> _
  <Microsoft.Practices.ObjectBuilder.CreateNew()> _
  Public Property eaTransactionController() As eaTransactionController
    Get
      Return m_Controller
    End Get
    Set(ByVal Value As eaTransactionController)
      m_Controller = Value
    End Set
  End Property

  Public Property Mode() As DeklaritMode Implements Deklarit.Practices.CompositeUI.IBusinessComponentUserControl.Mode
    Get
      Return m_Mode
    End Get
    Set(ByVal Value As DeklaritMode)
      m_Mode = Value
    End Set
  End Property
#End Region

#Region "  CompositeUI Methods  "

  <OnBuiltUp()> _
  Public Sub RegisterUserControls() Implements IBusinessComponentUserControl.RegisterUserControls
  End Sub

#End Region

#Region "  Form Methods and Event Handlers  "
  ''' <summary>
  ''' Uses the description as both the title text and the message box caption, and points the error
  ''' provider at this control.
  ''' </summary>
  Private Sub eaTransactionFormUserControl_Load(ByVal sender As Object, ByVal e As System.EventArgs)
    Me.Text = StringResources.eaTransactionDescription
    Me.errorProvider1.ContainerControl = Me
  End Sub

  ''' <summary>
  ''' Call only after eaTransactionController is set, because ChangeBinding and RegisterBindingSources
  ''' both read it. ChangeBinding swaps in the controller's dataset before GenericFormClass is
  ''' built from dseaTransactionDataSet1, so the helper sees the bound data.
  ''' </summary>
  Public Sub Initialize(ByVal mode As Deklarit.Practices.CompositeUI.DeklaritMode, ByVal foreignKeys As System.Data.DataRow, ByVal isCopy As Boolean) Implements Deklarit.Practices.CompositeUI.IBusinessComponentUserControl.Initialize

      Dim keyPropertyName As String
      ChangeBinding()
      ' Stored before the mode branches so that SaveAndNew can reuse the values later.
      m_ForeignKeys = foreignKeys
      RegisterBindingSources()
      ' Set before the helper is built, because the helper takes the mode as a constructor
      ' argument.
      m_Mode = mode
      m_BaseMethods = New GenericFormClass(Me.m_FrameworkDescription, m_FirstLevelName, "eaTransaction", m_Mode, Me.dseaTransactionDataSet1, Me.dseaTransactionDataSet1.eaTransaction.Columns, Me.Controls, m_DataGrids, Me.m_AutoNumber)
      ' Styles the controls for the current mode before the current row is chosen.
      m_BaseMethods.FormLoadStyle()

      ' Update, Delete, View and Copy show the record that the controller's dataset already holds;
      ' an empty table makes this index throw.
      If m_BaseMethods.IsUpdate OrElse m_BaseMethods.IsDelete() OrElse m_BaseMethods.IsSelect() OrElse isCopy Then
          m_CurrentRow = Me.dseaTransactionDataSet1.eaTransaction(0)
      End If
      ' A copy in Insert mode skips this branch and edits the existing row 0 chosen above.
      ' Otherwise AddNew appends a row and makes it current, and each key column that
      ' CopyForeignKeyValues fills from the parent is made read-only and hidden with its label.
      If m_BaseMethods.IsInsert() AndAlso Not isCopy Then
          m_CurrentRow = DirectCast(Me.bindingSourceeaTransaction.AddNew, DataRowView).Row
          For Each keyPropertyName In Deklarit.Practices.CompositeUI.DataSetUtil.CopyForeignKeyValues(m_CurrentRow, foreignKeys)
              Me.m_BaseMethods.SetReadOnly(keyPropertyName, True)
              Me.m_BaseMethods.GetLabelControl(keyPropertyName).Visible = False
              Me.m_BaseMethods.GetControl(keyPropertyName).Visible = False
          Next
      End If
      ' Focus always goes to the transaction type box, whatever the mode.
      SetFocusInFirstField()
  End Sub

  Private Sub SetFocusInFirstField()
    Me.textTransactionTypeID.Focus()
  End Sub
  ''' <summary>
  ''' Registers under a fixed key only once, so a second Initialize on the same work item keeps the
  ''' binding source registered first.
  ''' </summary>
  Private Sub RegisterBindingSources()
    If Not m_Controller.WorkItem.Items.Contains("eaTransaction|eaTransaction") Then
      m_Controller.WorkItem.Items.Add(Me.bindingSourceeaTransaction, "eaTransaction|eaTransaction")
    End If
  End Sub

  ''' <summary>
  ''' Points both the binding source and the local field at the controller's current dataset.
  ''' SaveAndNew calls it again after swapping in a fresh dataset.
  ''' </summary>
  Public Sub ChangeBinding() Implements IBusinessComponentUserControl.ChangeBinding
    Me.bindingSourceeaTransaction.DataSource = m_Controller.DataSet
    Me.dseaTransactionDataSet1 = m_Controller.DataSet
  End Sub

  ''' <summary>
  ''' Sets DialogResult to OK without saving, which closes a modal parent form; pending edits are
  ''' still committed by InValidState.
  ''' </summary>
  <LocalCommandHandler("Close")> _
   Public Sub Close(ByVal sender As Object, ByVal e As EventArgs)
    If InValidState() Then
      Me.ParentForm.DialogResult = System.Windows.Forms.DialogResult.OK
    End If
  End Sub

  ''' <summary>
  ''' Stays open whether or not Update succeeds; the Boolean result is ignored here.
  ''' </summary>
  <LocalCommandHandler("Save")> _
  Public Sub Save(ByVal sender As Object, ByVal e As EventArgs)
    If InValidState() Then
      m_Controller.Update(Me)
    End If
  End Sub

  <LocalCommandHandler("SaveAndClose")> _
  Public Sub SaveAndClose(ByVal sender As Object, ByVal e As EventArgs)
    If InValidState() Then
      ' Closes only when Update returns True, so a failed save keeps the form open with the user's
      ' edits.
      If m_Controller.Update(Me) Then
        Me.ParentForm.DialogResult = System.Windows.Forms.DialogResult.OK
      End If
    End If
  End Sub

  <LocalCommandHandler("SaveAndNew")> _
  Public Sub SaveAndNew(ByVal sender As Object, ByVal e As EventArgs)
    If InValidState() Then
      If m_Controller.Update(Me) Then
        ' Replaces the saved dataset with a new one holding a single empty row, rebinds to it, and
        ' makes that row current. The hidden parent key controls from Initialize stay hidden, and
        ' their values are refilled from m_ForeignKeys.
        m_Controller.DataSet = New eaTransactionDataSet
        DataSetUtil.AddEmptyRow(m_Controller.DataSet)
        ChangeBinding()
        m_CurrentRow = m_Controller.DataSet.eaTransaction(0)
        DataSetUtil.CopyForeignKeyValues(m_CurrentRow, m_ForeignKeys)
        SetFocusInFirstField()
      End If
    End If
  End Sub

  <LocalCommandHandler("DeleteInstance")> _
  Public Sub Delete(ByVal sender As Object, ByVal e As EventArgs)
    If InValidState() Then
      Dim Row As DataRow
      ' Marks every row in the table for deletion, so the following Update sends deletes for the
      ' whole record set.
      For Each Row In dseaTransactionDataSet1.eaTransaction.Rows
        Row.Delete()
      Next
      If m_Controller.Update(Me) Then
        Me.ParentForm.DialogResult = System.Windows.Forms.DialogResult.OK
      End If
    End If
  End Sub

  ''' <summary>
  ''' Runs only when rows remain. After an insert it switches the mode to Inserted and restyles the
  ''' form, so later saves treat the record as existing.
  ''' </summary>
  Public Sub ResumeBindingPostUpdate() Implements IBusinessComponentUserControl.ResumeBindingPostUpdate
    If dseaTransactionDataSet1.eaTransaction.Rows.Count > 0 Then
      If m_BaseMethods.IsInsert() Then
        m_Mode = DeklaritMode.Inserted
        m_BaseMethods.Mode = m_Mode
        m_BaseMethods.FormLoadStyle()
      End If
    End If
  End Sub

  ''' <summary>
  ''' Returns True only when the work item is active, pending edits commit through
  ''' EndEditBindingSource, and validation allows the command.
  ''' </summary>
  Private Function InValidState() As Boolean
    If (m_Controller.WorkItem.Status = Microsoft.Practices.CompositeUI.WorkItemStatus.Active) Then
      If EndEditBindingSource(Me.bindingSourceeaTransaction, m_Controller.WorkItem, Me) Then
        ' Validator errors block every mode except delete. Example: in Delete mode with errors,
        ' Not (False AndAlso True) is True, so the delete proceeds; in Update mode with errors,
        ' Not (True AndAlso True) is False, so the command stops.
        Return Not (Not m_BaseMethods.IsDelete() AndAlso errorProviderValidator1.HasErrors)
      End If
    End If
    Return False
  End Function

  Private Sub ShowMessage(ByVal msg As String)
    MessageBox.Show(msg, m_FrameworkDescription, MessageBoxButtons.OK, MessageBoxIcon.Information)
  End Sub

#End Region

#Region "ContextMenu Event Handlers"
  ''' <summary>
  ''' Passes the current row so the helper can set the chosen field to null in it.
  ''' </summary>
  Private Sub SetNullItem_Click(ByVal sender As Object, ByVal e As System.EventArgs)
    m_BaseMethods.SetNullItemClickBase(sender, m_CurrentRow)
  End Sub

  ''' <summary>
  ''' Gives the helper the current row so it can prepare the menu for that record.
  ''' </summary>
  Private Sub contextMenu1_Popup(ByVal sender As Object, ByVal e As System.EventArgs)
    m_BaseMethods.ContextMenu1PopupBase(Me.contextMenu1, m_CurrentRow)
  End Sub
#End Region

#Region "TextBox Event Handlers"

#Region "MouseEnter_Text"
  ''' <summary>
  ''' Passes the current row and the control under the mouse so the helper can build the tooltip.
  ''' </summary>
  Private Sub mouseEnter_Text(ByVal sender As Object, ByVal e As System.EventArgs)
    m_BaseMethods.MouseEnterTextBase(Me.toolTip1, m_CurrentRow, sender)
  End Sub
#End Region

#End Region

#Region "NumericEditor Event Handlers"

  ''' <summary>
  ''' Selects the whole value on entry, so typing replaces the number instead of inserting into it.
  ''' </summary>
  Private Sub numericEditor_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs)
    Dim localNumericEditor As Infragistics.Win.UltraWinEditors.UltraNumericEditor = CType(sender, UltraNumericEditor)
    localNumericEditor.SelectAll()
  End Sub

#End Region

#Region "Validations"

#Region "Global Functions"
#End Region

#Region "Local Functions"

#End Region

#End Region

#Region "ComboBox FillMethods"

#End Region

#Region "SearchForm(PromptForm), FindBy and View methods"

  ''' <summary>
  ''' Opens the selection through the controller with an empty key. If nothing is chosen, the result
  ''' is Nothing and the row is left unchanged.
  ''' </summary>
  Private Sub CallPrompteaTransactionTypesTransactionTypeID(ByVal sender As Object, ByVal e As EditorButtonEventArgs)
    Dim result As DataRow, key As String = "", selectedRow As DataRow = Nothing
    result = eaTransactionController.SelecteaTransactionTypesTransactionTypeID(key, selectedRow)
    UpdateValueseaTransactionTypesTransactionTypeID(result)
  End Sub

  ''' <summary>
  ''' Hands the current row to the controller so it can show the related transaction type; any row
  ''' it returns is copied back in the same way as a prompt result.
  ''' </summary>
  Private Sub CallVieweaTransactionTypesTransactionTypeID(ByVal sender As Object, ByVal e As EventArgs)
    Dim result As DataRow
    result = m_Controller.ShoweaTransactionTypesTransactionTypeID(m_CurrentRow)
    UpdateValueseaTransactionTypesTransactionTypeID(result)
  End Sub

  ''' <summary>
  ''' Writes to the binding source's current row rather than m_CurrentRow. ResetCurrentItem then
  ''' refreshes the bound controls so the new key shows at once.
  ''' </summary>
  Private Sub UpdateValueseaTransactionTypesTransactionTypeID(ByVal result As DataRow)
    If result IsNot Nothing Then
      CType(Me.bindingSourceeaTransaction.Current, DataRowView).Row("TransactionTypeID") = result("TransactionTypeID")
      Me.bindingSourceeaTransaction.ResetCurrentItem()
    End If
  End Sub

  ''' <summary>
  ''' Same prompt flow as the transaction type lookup, applied to AssetID.
  ''' </summary>
  Private Sub CallPrompteaAssetAssetID(ByVal sender As Object, ByVal e As EditorButtonEventArgs)
    Dim result As DataRow, key As String = "", selectedRow As DataRow = Nothing
    result = eaTransactionController.SelecteaAssetAssetID(key, selectedRow)
    UpdateValueseaAssetAssetID(result)
  End Sub

  Private Sub CallVieweaAssetAssetID(ByVal sender As Object, ByVal e As EventArgs)
    Dim result As DataRow
    result = m_Controller.ShoweaAssetAssetID(m_CurrentRow)
    UpdateValueseaAssetAssetID(result)
  End Sub

  Private Sub UpdateValueseaAssetAssetID(ByVal result As DataRow)
    If result IsNot Nothing Then
      CType(Me.bindingSourceeaTransaction.Current, DataRowView).Row("AssetID") = result("AssetID")
      Me.bindingSourceeaTransaction.ResetCurrentItem()
    End If
  End Sub

  ''' <summary>
  ''' Same prompt flow, applied to UserID.
  ''' </summary>
  Private Sub CallPromptxUsersUserID(ByVal sender As Object, ByVal e As EditorButtonEventArgs)
    Dim result As DataRow, key As String = "", selectedRow As DataRow = Nothing
    result = eaTransactionController.SelectxUsersUserID(key, selectedRow)
    UpdateValuesxUsersUserID(result)
  End Sub

  Private Sub CallViewxUsersUserID(ByVal sender As Object, ByVal e As EventArgs)
    Dim result As DataRow
    result = m_Controller.ShowxUsersUserID(m_CurrentRow)
    UpdateValuesxUsersUserID(result)
  End Sub

  Private Sub UpdateValuesxUsersUserID(ByVal result As DataRow)
    If result IsNot Nothing Then
      CType(Me.bindingSourceeaTransaction.Current, DataRowView).Row("UserID") = result("UserID")
      Me.bindingSourceeaTransaction.ResetCurrentItem()
    End If
  End Sub

  ''' <summary>
  ''' Same prompt flow, applied to ReasonID.
  ''' </summary>
  Private Sub CallPrompteaReasonReasonID(ByVal sender As Object, ByVal e As EditorButtonEventArgs)
    Dim result As DataRow, key As String = "", selectedRow As DataRow = Nothing
    result = eaTransactionController.SelecteaReasonReasonID(key, selectedRow)
    UpdateValueseaReasonReasonID(result)
  End Sub

  Private Sub CallVieweaReasonReasonID(ByVal sender As Object, ByVal e As EventArgs)
    Dim result As DataRow
    result = m_Controller.ShoweaReasonReasonID(m_CurrentRow)
    UpdateValueseaReasonReasonID(result)
  End Sub

  Private Sub UpdateValueseaReasonReasonID(ByVal result As DataRow)
    If result IsNot Nothing Then
      CType(Me.bindingSourceeaTransaction.Current, DataRowView).Row("ReasonID") = result("ReasonID")
      Me.bindingSourceeaTransaction.ResetCurrentItem()
    End If
  End Sub


  ''' <summary>
  ''' Same prompt flow, applied to ContactID.
  ''' </summary>
  Private Sub CallPromptxContactsContactID(ByVal sender As Object, ByVal e As EditorButtonEventArgs)
    Dim result As DataRow, key As String = "", selectedRow As DataRow = Nothing
    result = eaTransactionController.SelectxContactsContactID(key, selectedRow)
    UpdateValuesxContactsContactID(result)
  End Sub

  Private Sub CallViewxContactsContactID(ByVal sender As Object, ByVal e As EventArgs)
    Dim result As DataRow
    result = m_Controller.ShowxContactsContactID(m_CurrentRow)
    UpdateValuesxContactsContactID(result)
  End Sub

  ''' <summary>
  ''' Nothing from the prompt or view leaves ContactID as it was; otherwise the current row takes
  ''' the result's ContactID.
  ''' </summary>
  Private Sub UpdateValuesxContactsContactID(ByVal result As DataRow)
    If result IsNot Nothing Then
      CType(Me.bindingSourceeaTransaction.Current, DataRowView).Row("ContactID") = result("ContactID")
      Me.bindingSourceeaTransaction.ResetCurrentItem()
    End If
  End Sub

#End Region

End Class
End Namespace
