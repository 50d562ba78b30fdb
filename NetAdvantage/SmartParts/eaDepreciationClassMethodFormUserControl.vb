' Provides a Windows Forms smart part that edits one depreciation-class-method record held in a
' dataset owned by its controller. Initialize binds to the controller's dataset, registers the
' binding source in the work item and builds a GenericFormClass helper for the given mode. It then
' takes either the table's first row or a newly added row whose foreign-key fields are filled in
' and hidden. Every command handler first passes through InValidState, which commits pending edits
' and checks validation before calling the controller. After an insert is saved,
' ResumeBindingPostUpdate switches the form into update mode.
Imports System
Imports System.ComponentModel
Imports System.Data
Imports Infragistics.Win.UltraWinEditors
Imports Infragistics.Win.Misc

Imports NetAdvantage.Controllers

Imports Deklarit.Resources
Imports Deklarit.Practices.CompositeUI
Imports Deklarit.Practices.CompositeUI.SmartParts
Imports Deklarit.Practices.CompositeUI.BuilderStrategies
Imports Microsoft.Practices.CompositeUI
Imports ZenlaRix

Imports WorkspaceResources = Deklarit.Resources.ResourceFactory
Imports Image = Deklarit.Resources.ImageResourceKeys
Imports Icon = Deklarit.Resources.IconResourceKeys

Namespace SmartParts
<Microsoft.Practices.CompositeUI.SmartParts.SmartPart()> _
Partial Public Class eaDepreciationClassMethodFormUserControl
   Inherits System.Windows.Forms.UserControl
   Implements IBusinessComponentUserControl

   ''' <summary>
   ''' Injected through the property below and dereferenced by ChangeBinding and
   ''' RegisterBindingSources, so it must be set before Initialize runs.
   ''' </summary>
   Private m_Controller As eaDepreciationClassMethodController
   ''' <summary>
   ''' ChangeBinding reassigns this field, so it refers to whichever dataset the controller holds at
   ''' that moment rather than to a designer-created one.
   ''' </summary>
   Private dseaDepreciationClassMethodDataSet1 As ZenlaRix.eaDepreciationClassMethodDataSet

   ''' <summary>
   ''' Created in Initialize; the mode checks, context-menu handlers and InValidState all assume
   ''' Initialize has already run.
   ''' </summary>
   Private m_BaseMethods As GenericFormClass
   Private m_FrameworkDescription As String = StringResources.eaDepreciationClassMethodDescription
   ''' <summary>
   ''' Holds the existing first row for update, delete, select or copy, or the freshly added row on
   ''' insert. It is handed to the controller for related commands and to the helper's menu and
   ''' tooltip routines.
   ''' </summary>
   Private m_CurrentRow As ZenlaRix.eaDepreciationClassMethodDataSet.eaDepreciationClassMethodRow
   Private m_Mode As DeklaritMode
   Private m_DataGrids As New ArrayList
   Private m_FirstLevelName As String = "eaDepreciationClassMethod"
   Private m_AutoNumber As Boolean = True
   ''' <summary>
   ''' Kept from Initialize so that SaveAndNew can copy the same parent key values into the
   ''' replacement row.
   ''' </summary>
   Private m_ForeignKeys As DataRow

   Public Sub New()
      InitializeComponent()
      ' Localize runs after InitializeComponent because the label it sets must already exist.
      Localize()
      SetSize()
   End Sub

   Private Sub Localize()
      Me.label1DepreciationClassMethodDescription.Text = StringResources.eaDepreciationClassMethodDepreciationClassMethodDescriptionDescription
   End Sub

   Private Sub SetSize()
   End Sub


   ''' <summary>
   ''' CreateNew has the object builder create and inject a new controller when the part is built;
   ''' Browsable(False) hides the property from the designer.
   ''' </summary>
   <Microsoft.Practices.ObjectBuilder.CreateNew(), Browsable(False)> _
   Public Property eaDepreciationClassMethodController() As eaDepreciationClassMethodController
      Get
         Return Me.m_Controller
      End Get
      Set(ByVal Value As eaDepreciationClassMethodController)
         Me.m_Controller = Value
      End Set
   End Property

   Public Property Mode() As DeklaritMode Implements IBusinessComponentUserControl.Mode
      Get
         Return Me.m_Mode
      End Get
      Set(ByVal Value As DeklaritMode)
         Me.m_Mode = Value
      End Set
   End Property

   <OnBuiltUp()> _
   Public Sub RegisterUserControls() Implements IBusinessComponentUserControl.RegisterUserControls
   End Sub

   ''' <summary>
   ''' Setting ContainerControl lets errorProvider1 place its error icons relative to this control's
   ''' children.
   ''' </summary>
   Private Sub eaDepreciationClassMethodFormUserControl_Load(ByVal sender As System.Object, ByVal e As System.EventArgs)
      Me.Text = StringResources.eaDepreciationClassMethodDescription
      Me.errorProvider1.ContainerControl = Me
   End Sub

   Public Sub Initialize(ByVal mode As Deklarit.Practices.CompositeUI.DeklaritMode, ByVal foreignKeys As System.Data.DataRow, ByVal isCopy As Boolean) Implements Deklarit.Practices.CompositeUI.IBusinessComponentUserControl.Initialize
      ' ChangeBinding must come first so that the binding source and the dataset field point at
      ' the controller's dataset before the helper wraps it and before row 0 is read.
      ChangeBinding()

      m_ForeignKeys = foreignKeys

      RegisterBindingSources()

      m_Mode = mode

      m_BaseMethods = New GenericFormClass(Me.m_FrameworkDescription, m_FirstLevelName, "eaDepreciationClassMethod", m_Mode, _
                        Me.dseaDepreciationClassMethodDataSet1, Me.dseaDepreciationClassMethodDataSet1.eaDepreciationClassMethod.Columns, Me.Controls, m_DataGrids, m_AutoNumber)

      m_BaseMethods.FormLoadStyle()

      ' Existing-record modes index row 0 directly, so the controller's table must already hold at
      ' least one row.
      If m_BaseMethods.IsUpdate() OrElse m_BaseMethods.IsDelete() OrElse m_BaseMethods.IsSelect() OrElse isCopy Then
         m_CurrentRow = Me.dseaDepreciationClassMethodDataSet1.eaDepreciationClassMethod(0)
      End If

      If m_BaseMethods.IsInsert AndAlso Not isCopy Then
         ' AddNew appends a row to the bound table. CopyForeignKeyValues returns the names of the
         ' columns it filled from foreignKeys, and each of those fields is made read-only and
         ' hidden. For example, a parent key passed in foreignKeys disappears from the form.
         m_CurrentRow = CType(Me.bindingSourceeaDepreciationClassMethod.AddNew, DataRowView).Row
         Dim fields As String

         For Each fields In DataSetUtil.CopyForeignKeyValues(m_CurrentRow, foreignKeys)
            m_BaseMethods.SetReadOnly(fields, True)
            m_BaseMethods.GetLabelControl(fields).Visible = False
            m_BaseMethods.GetControl(fields).Visible = False
         Next

      End If

      SetFocusInFirstField()
   End Sub

   Private Sub SetFocusInFirstField()
      Me.textDepreciationClassMethodDescription.Focus()
   End Sub

   Private Sub RegisterBindingSources()
      'the key used to identified the binding source is the name of the table + the name of the DataSet 
      If Not Me.m_Controller.WorkItem.Items.Contains("eaDepreciationClassMethod|eaDepreciationClassMethod") Then
         Me.m_Controller.WorkItem.Items.Add(bindingSourceeaDepreciationClassMethod, "eaDepreciationClassMethod|eaDepreciationClassMethod")
      End If
   End Sub

   Public Sub ChangeBinding() Implements IBusinessComponentUserControl.ChangeBinding
      ' Called again by SaveAndNew after the controller's dataset is replaced, so that the binding
      ' source and the field both follow the new dataset.
      Me.bindingSourceeaDepreciationClassMethod.DataSource = m_Controller.DataSet
      Me.dseaDepreciationClassMethodDataSet1 = Me.m_Controller.DataSet
   End Sub

   <LocalCommandHandler("Close")> _
   Public Sub Close(ByVal sender As Object, ByVal e As EventArgs)
      ' Close only sets the dialog result and never calls Update, so uncommitted changes are not
      ' written.
      If InValidState() Then
         CType(Me.ParentForm, System.Windows.Forms.Form).DialogResult = DialogResult.OK 'If this form is in a Dialog
      End If
   End Sub

   <LocalCommandHandler("Save")> _
   Public Sub Save(ByVal sender As Object, ByVal e As EventArgs)
      If InValidState() Then
         ' The result of Update is ignored here, so the form stays open whether or not the save
         ' succeeded.
         m_Controller.Update(Me)
      End If
   End Sub

   <LocalCommandHandler("SaveAndClose")> _
   Public Sub SaveAndClose(ByVal sender As Object, ByVal e As EventArgs)
      If InValidState() Then
         If m_Controller.Update(Me) Then
            CType(Me.ParentForm, System.Windows.Forms.Form).DialogResult = DialogResult.OK 'If this form is in a Dialog
         End If
      End If
   End Sub

   <LocalCommandHandler("SaveAndNew")> _
   Public Sub SaveAndNew(ByVal sender As Object, ByVal e As EventArgs)
      If InValidState() Then
         If (m_Controller.Update(Me)) Then
            ' After a successful save, the form swaps in a fresh dataset holding one empty row,
            ' rebinds to it and re-applies the stored foreign keys, so the next record belongs to
            ' the same parent.
            m_Controller.DataSet = New ZenlaRix.eaDepreciationClassMethodDataSet
            DataSetUtil.AddEmptyRow(m_Controller.DataSet)
            ChangeBinding()
            m_CurrentRow = m_Controller.DataSet.eaDepreciationClassMethod(0)
            DataSetUtil.CopyForeignKeyValues(m_CurrentRow, m_ForeignKeys)
            SetFocusInFirstField()
         End If
      End If
   End Sub

   <LocalCommandHandler("DeleteInstance")> _
   Public Sub Delete(ByVal sender As Object, ByVal e As EventArgs)
      If InValidState() Then
         ' Marks the rows in the table as deleted; the controller's Update then sends those
         ' deletions.
         For Each row As DataRow In Me.dseaDepreciationClassMethodDataSet1.eaDepreciationClassMethod.Rows
            row.Delete()
         Next

         If m_Controller.Update(Me) Then
            CType(Me.ParentForm, System.Windows.Forms.Form).DialogResult = DialogResult.OK 'If this form is in a Dialog
         End If
      End If
   End Sub

   Public Sub ResumeBindingPostUpdate() Implements IBusinessComponentUserControl.ResumeBindingPostUpdate
      ' Only when an insert has produced a row does the form switch to update mode. FormLoadStyle
      ' then re-applies the helper's styling for that mode.
      If Me.dseaDepreciationClassMethodDataSet1.eaDepreciationClassMethod.Rows.Count > 0 AndAlso m_BaseMethods.IsInsert Then
         m_Mode = DeklaritMode.Update
         m_BaseMethods.Mode = m_Mode
         m_BaseMethods.FormLoadStyle()
      End If
   End Sub

   ''' <summary>
   ''' Returns True only when the work item is active, the binding source's pending edit commits,
   ''' and either the mode is delete or the validator reports no errors. Delete bypasses validation
   ''' errors so that an invalid record can still be removed.
   ''' </summary>
   Private Function InValidState() As Boolean
      If Me.m_Controller.WorkItem.Status = WorkItemStatus.Active Then
         If GenericFormClass.EndEditBindingSource(Me.bindingSourceeaDepreciationClassMethod, m_Controller.WorkItem, Me) Then
            Return (m_BaseMethods.IsDelete OrElse Not Me.errorProviderValidator1.HasErrors)
         Else
            Return False
         End If
      End If
      Return False
   End Function
   Private Sub ShowMessage(ByVal msg As String)
      MessageBox.Show(msg, m_FrameworkDescription, MessageBoxButtons.OK, MessageBoxIcon.Information)
   End Sub

   '********************************************************************************
   '   Other commands handlers
   '********************************************************************************
   <LocalCommandHandler("NeweaDepreciationClass")> _
   Public Sub NeweaDepreciationClassHandler(ByVal sender As Object, ByVal e As EventArgs)
      ' Related-record commands commit and validate first, so the controller receives the current
      ' row with the user's edits applied.
      If InValidState() Then
         m_Controller.NeweaDepreciationClass(Me.m_CurrentRow)
      End If
   End Sub

   <LocalCommandHandler("VieweaDepreciationClass")> _
   Public Sub VieweaDepreciationClassHandler(ByVal sender As Object, ByVal e As EventArgs)
      If InValidState() Then
         m_Controller.VieweaDepreciationClass(Me.m_CurrentRow)
      End If
   End Sub


   ''' <summary>
   ''' These event handlers forward to GenericFormClass together with the current row, so they rely
   ''' on Initialize having created m_BaseMethods.
   ''' </summary>
   Private Sub SetNullItem_Click(ByVal sender As Object, ByVal e As System.EventArgs)
      m_BaseMethods.SetNullItemClickBase(sender, m_CurrentRow)
   End Sub

   Private Sub contextMenu1_Popup(ByVal sender As Object, ByVal e As System.EventArgs)
      m_BaseMethods.ContextMenu1PopupBase(Me.contextMenu1, m_CurrentRow)
   End Sub

   Private Sub mouseEnter_Text(ByVal sender As Object, ByVal e As System.EventArgs)
      m_BaseMethods.MouseEnterTextBase(Me.toolTip1, m_CurrentRow, sender)
   End Sub

   Private Sub numericEditor_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs)
      ' The cast throws if this handler is attached to anything other than an UltraNumericEditor.
      Dim ed As Infragistics.Win.UltraWinEditors.UltraNumericEditor = CType(sender, Infragistics.Win.UltraWinEditors.UltraNumericEditor)
      ' Selecting the whole value on entry means typing replaces the number rather than inserting
      ' into it.
      ed.SelectAll()
   End Sub

End Class
End Namespace
