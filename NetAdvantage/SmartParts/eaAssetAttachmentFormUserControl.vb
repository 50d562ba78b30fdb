' Edits one eaAssetAttachment row through a binding source attached to the controller's data set,
' with GenericFormClass supplying mode-dependent layout and field helpers. Initialize must run
' after the controller is set: it binds to the controller's data set, registers the binding source
' in the work item, builds the helper, then either takes the loaded row or adds a new one
' according to mode. Each command handler checks InValidState before asking the controller to
' Update, and ResumeBindingPostUpdate moves a saved insert into Update mode. The lookup handlers
' copy a key from a chosen parent row into the bound row and refresh the controls.
Imports System.Data
Imports NetAdvantage.Controllers
Imports Deklarit.Practices.CompositeUI
Imports Microsoft.Practices.CompositeUI
Imports Microsoft.Practices.CompositeUI.Commands
Imports Microsoft.Practices.CompositeUI.SmartParts
Imports Deklarit.Win
Imports NetAdvantage.My.Resources

Namespace SmartParts
<SmartPart()> _
Public Class eaAssetAttachmentFormUserControl
   Inherits System.Windows.Forms.UserControl
   Implements IBusinessComponentUserControl

   ''' <summary>
   ''' Supplies the data set, work item and persistence used by almost every method, so it must be
   ''' set before Initialize is called.
   ''' </summary>
   Private m_Controller As eaAssetAttachmentController
   ''' <summary>
   ''' Reassigned by ChangeBinding, so it always refers to the data set the controller held at the
   ''' last rebinding.
   ''' </summary>
   Private dseaAssetAttachmentDataSet1 As ZenlaRix.eaAssetAttachmentDataSet
   Private m_BaseMethods As GenericFormClass
   Private m_FrameworkDescription As String = StringResources.eaAssetAttachmentDescription
   ''' <summary>
   ''' Row handed to the context menu, tooltip and view handlers; set in Initialize and again in
   ''' SaveAndNew.
   ''' </summary>
   Private m_CurrentRow As ZenlaRix.eaAssetAttachmentDataSet.eaAssetAttachmentRow
   Private m_Mode As DeklaritMode
   ''' <summary>
   ''' Passed to GenericFormClass as the list of grids; nothing is added to it here, so it stays
   ''' empty.
   ''' </summary>
   Private m_DataGrids As ArrayList = New ArrayList()
   Private m_FirstLevelName As String = "eaAssetAttachment"
   Private m_AutoNumber As Boolean = True
   ''' <summary>
   ''' Kept from Initialize so SaveAndNew can copy the same key values into each fresh row.
   ''' </summary>
   Private m_ForeignKeys As DataRow

#Region "Form Overriden Constructors"
   Public Sub New()
      MyBase.New()

      'This call is required by the Windows Form Designer.
      InitializeComponent()

      'Add any initialization after the InitializeComponent() call.
      Localize()
      SetSize()
   End Sub
#End Region

#Region "Form Controls Loaders"
   Private Sub Localize()
      label1AssetID.Text = StringResources.eaAssetAttachmentAssetIDDescription
      label1AssetAttachmentFileName.Text = StringResources.eaAssetAttachmentAssetAttachmentFileNameDescription
      label1AttachmentTypeID.Text = StringResources.eaAssetAttachmentAttachmentTypeIDDescription
   End Sub

   Private Sub SetSize()
   End Sub
#End Region

#Region "Form general properties"

   ''' <summary>
   ''' ObjectBuilder creates a new controller and injects it through this setter when the control is
   ''' built.
   ''' </summary>
   <System.ComponentModel.Browsable(False), Microsoft.Practices.ObjectBuilder.CreateNew()> _
   Public Property eaAssetAttachmentController() As eaAssetAttachmentController
      Get
         Return m_Controller
      End Get
      Set(ByVal Value As eaAssetAttachmentController)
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

#Region "Form Control Handlers"

   <Deklarit.Practices.CompositeUI.BuilderStrategies.OnBuiltUp()> _
   Public Sub RegisterUserControls() Implements IBusinessComponentUserControl.RegisterUserControls
   End Sub

   Private Sub eaAssetAttachmentFormUserControl_Load(ByVal sender As System.Object, ByVal e As System.EventArgs)
      Me.Text = StringResources.eaAssetAttachmentDescription
      ' Tells the error provider which container holds the controls whose bound errors it shows.
      errorProvider1.ContainerControl = Me
   End Sub
#End Region

#Region "Form Initialization"

   ''' <summary>
   ''' ChangeBinding runs first so the helper and the later row lookup see the controller's data
   ''' set, and m_Mode is assigned before the helper is built because the constructor takes it.
   ''' </summary>
   Public Sub Initialize(ByVal initMode As Deklarit.Practices.CompositeUI.DeklaritMode, ByVal foreignKeys As DataRow, ByVal isCopy As Boolean) Implements Deklarit.Practices.CompositeUI.IBusinessComponentUserControl.Initialize

      'Binding the ds data set with the binding source
      'and the user controler
      ChangeBinding()
      m_ForeignKeys = foreignKeys
      RegisterBindingSources()
      m_Mode = initMode

      'Creating an instance of the Base Methods class for the current
      'user control`s descriptions
      m_BaseMethods = New GenericFormClass(m_FrameworkDescription, m_FirstLevelName, "eaAssetAttachment", m_Mode, dseaAssetAttachmentDataSet1, Me.dseaAssetAttachmentDataSet1.eaAssetAttachment.Columns, Me.Controls, m_DataGrids, m_AutoNumber)

      'Calling the generic formload event; it reads the instruction sent
      'from the Framework first level form in order to adjust himself accordingly
      m_BaseMethods.FormLoadStyle()

      ' When we are updating, copying, deleting or querying an existing row we load it
      If (m_BaseMethods.IsUpdate() OrElse m_BaseMethods.IsDelete() OrElse m_BaseMethods.IsSelect()) OrElse isCopy Then
         ' Expects the controller to have loaded at least one row already; an empty table makes
         ' this index fail.
         m_CurrentRow = dseaAssetAttachmentDataSet1.eaAssetAttachment(0)
      End If
      ' When we are inserting we want to make a new row when necessary

      If m_BaseMethods.IsInsert() And Not isCopy Then
         m_CurrentRow = DirectCast(Me.bindingSourceeaAssetAttachment.AddNew(), DataRowView).Row
         ' If we are coming from other form, then we need to copy the values
         ' of the foreign keys and make this fields read-only and invisible
         ' In this case the copy will be always AddNew() so no problem with
         ' the foreign key fields
         For Each fkName As String In DataSetUtil.CopyForeignKeyValues(m_CurrentRow, foreignKeys)
            m_BaseMethods.SetReadOnly(fkName, True)
            m_BaseMethods.GetLabelControl(fkName).Visible = False
            m_BaseMethods.GetControl(fkName).Visible = False
         Next
      End If

      SetFocusInFirstField()
   End Sub

   Private Sub SetFocusInFirstField()
      textAssetID.Focus()
   End Sub

   Private Sub RegisterBindingSources()
      ' Registration is keyed once per work item, so a later control in the same work item leaves
      ' the first binding source registered.
      If Not m_Controller.WorkItem.Items.Contains("eaAssetAttachment|eaAssetAttachment") Then
         m_Controller.WorkItem.Items.Add(Me.bindingSourceeaAssetAttachment, "eaAssetAttachment|eaAssetAttachment")
      End If
   End Sub

   ''' <summary>
   ''' Points both the binding source and the local data set field at the controller's current data
   ''' set; it must be called again whenever the controller's data set is replaced.
   ''' </summary>
   Public Sub ChangeBinding() Implements IBusinessComponentUserControl.ChangeBinding
      Me.bindingSourceeaAssetAttachment.DataSource = m_Controller.DataSet
      dseaAssetAttachmentDataSet1 = m_Controller.DataSet
   End Sub
#End Region

#Region "Form CommandHandlers"

   <LocalCommandHandler("Close")> _
   Public Sub Close(ByVal sender As Object, ByVal e As EventArgs)
      ' The dialog closes with OK only when pending edits commit and validation passes; otherwise
      ' the form stays open.
      If Me.InValidState Then
         ParentForm.DialogResult = DialogResult.OK
      End If
   End Sub

   <LocalCommandHandler("Save")> _
   Public Sub [Save](ByVal sender As Object, ByVal e As EventArgs)
      If Me.InValidState Then
         ' The result of Update is ignored here, so the form stays open whether or not the save
         ' succeeded.
         m_Controller.Update(Me)
      End If
   End Sub

   <LocalCommandHandler("SaveAndClose")> _
   Public Sub [SaveAndClose](ByVal sender As Object, ByVal e As EventArgs)
      If Me.InValidState Then
         ' Closes only when the controller reports that the update succeeded.
         If m_Controller.Update(Me) Then
            ParentForm.DialogResult = DialogResult.OK
         End If
      End If
   End Sub

   <LocalCommandHandler("SaveAndNew")> _
   Public Sub [SaveAndNew](ByVal sender As Object, ByVal e As EventArgs)
      If Me.InValidState Then
         ' After a successful save the form restarts on a new data set holding one empty row,
         ' keeping the same foreign key values.
         If m_Controller.Update(Me) Then
            'clean the dataset so we can start with new empty ds
            m_Controller.DataSet = New ZenlaRix.eaAssetAttachmentDataSet()
            'add and empty row to bind to the controls
            DataSetUtil.AddEmptyRow(m_Controller.DataSet)
            ' Must follow the data set replacement, or the controls and
            ' dseaAssetAttachmentDataSet1 would still point at the saved data set.
            ChangeBinding()
            ' and reset the current row to the new empty row
            m_CurrentRow = m_Controller.DataSet.eaAssetAttachment(0)
            ' copy the values of the foreign key fields to the empty row
            DataSetUtil.CopyForeignKeyValues(m_CurrentRow, m_ForeignKeys)
            SetFocusInFirstField()
         End If
      End If
   End Sub

   <LocalCommandHandler("DeleteInstance")> _
   Public Sub Delete(ByVal sender As Object, ByVal e As EventArgs)
      If Me.InValidState Then
         ' Every row in the table is marked deleted, so the following Update persists a delete for
         ' each row.
         For Each row As DataRow In dseaAssetAttachmentDataSet1.eaAssetAttachment.Rows
            row.Delete()
         Next
         If m_Controller.Update(Me) Then
            Me.ParentForm.DialogResult = DialogResult.OK
         End If
      End If
   End Sub

   ''' <summary>
   ''' Acts only when the table has rows and the helper is still in Insert mode.
   ''' </summary>
   Public Sub ResumeBindingPostUpdate() Implements Deklarit.Practices.CompositeUI.IBusinessComponentUserControl.ResumeBindingPostUpdate
      ' Once an insert has been saved, the form switches to Update mode and reapplies its style,
      ' so IsInsert no longer holds for the stored row.
      If Me.dseaAssetAttachmentDataSet1.eaAssetAttachment.Rows.Count > 0 Then
         If m_BaseMethods.IsInsert() Then
            m_Mode = DeklaritMode.Update
            m_BaseMethods.Mode = m_Mode
            m_BaseMethods.FormLoadStyle()
         End If
      End If
   End Sub

   '----------------------------------------------------------------------

   Private Function InValidState() As Boolean
      ' Returns True only when the work item is active, the binding source's pending edit ends
      ' successfully, and the form is in Delete mode or the validator has no errors, so deletion
      ' skips field validation.
      If Me.m_Controller.WorkItem.Status = Microsoft.Practices.CompositeUI.WorkItemStatus.Active Then
         If GenericFormClass.EndEditBindingSource(Me.bindingSourceeaAssetAttachment, Me.m_Controller.WorkItem, Me) Then
            Return (m_BaseMethods.IsDelete() OrElse Not errorProviderValidator1.HasErrors)
         Else
            Return False
         End If
      Else
         Return False
      End If
   End Function
#End Region

   Private Sub ShowMessage(ByVal msg As String)
      MessageBox.Show(msg, m_FrameworkDescription, MessageBoxButtons.OK, MessageBoxIcon.Information)
   End Sub

#Region "Context menu handlers"

   Private Sub SetNullItem_Click(ByVal sender As Object, ByVal e As EventArgs)
      ' The context menu, tooltip and null-item handlers all delegate to the helper and pass the
      ' current row.
      m_BaseMethods.SetNullItemClickBase(sender, m_CurrentRow)
   End Sub

   Private Sub contextMenu1_Popup(ByVal sender As System.Object, ByVal e As System.EventArgs)
      m_BaseMethods.ContextMenu1PopupBase(contextMenu1, m_CurrentRow)
   End Sub

   Private Sub mouseEnter_Text(ByVal sender As System.Object, ByVal e As System.EventArgs)
      m_BaseMethods.MouseEnterTextBase(toolTip1, m_CurrentRow, sender)
   End Sub

   Private Sub numericEditor_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs)
      Dim ed As Infragistics.Win.UltraWinEditors.UltraNumericEditor
      ed = CType(sender, Infragistics.Win.UltraWinEditors.UltraNumericEditor)
      ' Selecting the whole value on entry lets typing replace the number instead of inserting
      ' into it.
      ed.SelectAll()
   End Sub
#End Region

#Region "Navigate To Parents"

   ''' <summary>
   ''' Opens the parent selection with an empty filter and no filtered row, so the choice is not
   ''' narrowed; the chosen row, if any, is copied into the form.
   ''' </summary>
   Private Sub CallPrompteaAssetAssetID(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinEditors.EditorButtonEventArgs)
      Dim filter As String
      Dim result As DataRow
      Dim filteredRow As DataRow = Nothing
      filter = ""

      result = eaAssetAttachmentController.SelecteaAssetAssetID(filter, filteredRow)
      UpdateValueseaAssetAssetID(result)

   End Sub

   Private Sub CallVieweaAssetAssetID(ByVal sender As Object, ByVal e As EventArgs)
      Dim result As DataRow
      ' Passes the current row so the controller can show the parent record it refers to; a
      ' returned row is copied back the same way as a selection.
      result = m_Controller.ShoweaAssetAssetID(m_CurrentRow)
      Me.UpdateValueseaAssetAssetID(result)

   End Sub

   ''' <summary>
   ''' A Nothing result, such as a cancelled selection, leaves the row unchanged; otherwise AssetID
   ''' is written to the binding source's current row and ResetCurrentItem makes the bound controls
   ''' reread it.
   ''' </summary>
   Private Sub UpdateValueseaAssetAssetID(ByVal result As DataRow)
      If Not result Is Nothing Then
         'Update foreing keys
         DirectCast(bindingSourceeaAssetAttachment.Current, DataRowView).Row.Item("AssetID") = result.Item("AssetID")
         'Update labels 
         bindingSourceeaAssetAttachment.ResetCurrentItem()
      End If
   End Sub

   ''' <summary>
   ''' Same flow as the asset prompt, for the attachment type key.
   ''' </summary>
   Private Sub CallPromptxContactAttachmentTypeAttachmentTypeID(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinEditors.EditorButtonEventArgs)
      Dim filter As String
      Dim result As DataRow
      Dim filteredRow As DataRow = Nothing
      filter = ""

      result = eaAssetAttachmentController.SelectxContactAttachmentTypeAttachmentTypeID(filter, filteredRow)
      UpdateValuesxContactAttachmentTypeAttachmentTypeID(result)

   End Sub

   Private Sub CallViewxContactAttachmentTypeAttachmentTypeID(ByVal sender As Object, ByVal e As EventArgs)
      Dim result As DataRow
      result = m_Controller.ShowxContactAttachmentTypeAttachmentTypeID(m_CurrentRow)
      Me.UpdateValuesxContactAttachmentTypeAttachmentTypeID(result)

   End Sub

   ''' <summary>
   ''' Same as the asset update, writing AttachmentTypeID; a Nothing result changes nothing.
   ''' </summary>
   Private Sub UpdateValuesxContactAttachmentTypeAttachmentTypeID(ByVal result As DataRow)
      If Not result Is Nothing Then
         'Update foreing keys
         DirectCast(bindingSourceeaAssetAttachment.Current, DataRowView).Row.Item("AttachmentTypeID") = result.Item("AttachmentTypeID")
         'Update labels 
         bindingSourceeaAssetAttachment.ResetCurrentItem()
      End If
   End Sub

#End Region

End Class
End Namespace
