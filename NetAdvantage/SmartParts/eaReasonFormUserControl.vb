' A Windows Forms smart part that edits one eaReason record held in its controller's dataset. The
' controller must be set before Initialize runs. Initialize binds to the controller's dataset,
' registers the binding source in the work item, and builds a GenericFormClass helper that styles
' and controls the form according to the mode. Command handlers first pass InValidState and then
' call the controller's Update. ResumeBindingPostUpdate switches the form from insert to update
' mode after a save. m_CurrentRow is shared by the child-record commands and the menu and tooltip
' helpers.
Imports AI = Deklarit.Practices.CompositeUI.WinForms.ApplicationInterface
Imports Deklarit.Practices.CompositeUI
Imports Microsoft.Practices.CompositeUI
Imports ZenlaRix

Namespace SmartParts
    <Microsoft.Practices.CompositeUI.SmartParts.SmartPart()> _
    Partial Public Class eaReasonFormUserControl
        Inherits System.Windows.Forms.UserControl
        Implements Deklarit.Practices.CompositeUI.IBusinessComponentUserControl
        ''' <summary>
        ''' Injected through the eaReasonController property. ChangeBinding, RegisterBindingSources
        ''' and InValidState read its DataSet and WorkItem, so it must be set before Initialize or
        ''' any command runs.
        ''' </summary>
        Private m_Controller As NetAdvantage.Controllers.eaReasonController
        Private dseaReasonDataSet1 As eaReasonDataSet
        Private m_BaseMethods As GenericFormClass
        Private m_FrameworkDescription As String = StringResources.eaReasonDescription
        ''' <summary>
        ''' The row being edited. It is row 0 of the eaReason table in update, delete, select or
        ''' copy mode, and the row created by AddNew in a plain insert.
        ''' </summary>
        Private m_CurrentRow As eaReasonDataSet.eaReasonRow
        Private m_Mode As DeklaritMode
        ''' <summary>
        ''' Handed to GenericFormClass as the form's grid list.
        ''' </summary>
        Private m_DataGrids As New ArrayList
        Private m_FirstLevelName As String = "eaReason"
        Private m_AutoNumber As Boolean = True
        ''' <summary>
        ''' Kept from Initialize so SaveAndNew can copy the same parent key values into the fresh
        ''' row it creates.
        ''' </summary>
        Private m_ForeignKeys As DataRow
        Public Sub New()
            MyBase.new()
            InitializeComponent()
            Localize()
            SetSize()
        End Sub

        Private Sub Localize()
            label1ReasonDescription.Text = StringResources.eaReasonReasonDescriptionDescription
            label1ReasonNo.Text = StringResources.eaReasonReasonNoDescription
        End Sub

        Private Sub SetSize()
        End Sub
        ''' <summary>
        ''' The CreateNew attribute makes ObjectBuilder create a new controller and assign it here
        ''' while the control is built.
        ''' </summary>
        <Microsoft.Practices.ObjectBuilder.CreateNew, System.ComponentModel.Browsable(False)> _
        Public Property eaReasonController() As NetAdvantage.Controllers.eaReasonController
            Get
                Return Me.m_Controller
            End Get
            Set(ByVal Value As NetAdvantage.Controllers.eaReasonController)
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



        <Deklarit.Practices.CompositeUI.BuilderStrategies.OnBuiltUp()> _
        Public Sub RegisterUserControls() Implements IBusinessComponentUserControl.RegisterUserControls
        End Sub

        Private Sub eaReasonFormUserControl_Load(ByVal sender As System.Object, ByVal e As System.EventArgs)
            Me.Text = StringResources.eaReasonDescription
            Me.errorProvider1.ContainerControl = Me
        End Sub

        ''' <summary>
        ''' The order of steps matters. ChangeBinding must run first so dseaReasonDataSet1 is the
        ''' controller's dataset before GenericFormClass receives it and its eaReason columns.
        ''' </summary>
        Public Sub Initialize(ByVal mode As DeklaritMode, ByVal foreignKeys As System.Data.DataRow, ByVal isCopy As Boolean) Implements Deklarit.Practices.CompositeUI.IBusinessComponentUserControl.Initialize

            Dim keyPropertyName As String
            ChangeBinding()
            m_ForeignKeys = foreignKeys
            RegisterBindingSources()
            m_Mode = mode
            m_BaseMethods = New GenericFormClass(Me.m_FrameworkDescription, m_FirstLevelName, "eaReason", m_Mode, Me.dseaReasonDataSet1, Me.dseaReasonDataSet1.eaReason.Columns, Me.Controls, m_DataGrids, Me.m_AutoNumber)
            m_BaseMethods.FormLoadStyle()

            'This method is called each time a notification for the parent workitem is received (including the parent workItem Creation) so we only want to build the grid for the current value
            If m_BaseMethods.IsUpdate OrElse m_BaseMethods.IsDelete() OrElse m_BaseMethods.IsSelect() OrElse isCopy Then
                ' Indexing row 0 assumes the controller's dataset already holds at least one
                ' eaReason row in these modes.
                m_CurrentRow = Me.dseaReasonDataSet1.eaReason(0)
            End If
            If m_BaseMethods.IsInsert() AndAlso Not isCopy Then
                ' A copy is excluded because the copied row already exists. AddNew creates the row
                ' through the binding source so the bound controls show it at once.
                m_CurrentRow = DirectCast(Me.bindingSourceeaReason.AddNew, DataRowView).Row
                ' CopyForeignKeyValues fills the new row from the parent's key row and returns the
                ' names it filled. Each named field is made read-only and its label and control
                ' are hidden, since the parent supplies the value.
                For Each keyPropertyName In Deklarit.Practices.CompositeUI.DataSetUtil.CopyForeignKeyValues(m_CurrentRow, foreignKeys)
                    'Turn readonly attribue to true in each control which is bound to a field in key propertyName.realfieldname 
                    Me.m_BaseMethods.SetReadOnly(keyPropertyName, True)
                    Me.m_BaseMethods.GetLabelControl(keyPropertyName).Visible = False
                    Me.m_BaseMethods.GetControl(keyPropertyName).Visible = False
                Next
            End If
            SetFocusInFirstField()
        End Sub

        Private Sub SetFocusInFirstField()
            textReasonDescription.Focus()
        End Sub

        Private Sub RegisterBindingSources()
            ' Initialize can run again on each parent notification. The Contains check keeps the
            ' binding source from being added twice under the same key.
            If Not Me.m_Controller.WorkItem.Items.Contains("eaReason|eaReason") Then
                Me.m_Controller.WorkItem.Items.Add(bindingSourceeaReason, "eaReason|eaReason")
            End If
        End Sub

        ''' <summary>
        ''' Repoints both the binding source and the local dataset field at the controller's current
        ''' dataset. SaveAndNew calls this after it replaces that dataset.
        ''' </summary>
        Public Sub ChangeBinding() Implements IBusinessComponentUserControl.ChangeBinding
            bindingSourceeaReason.DataSource = m_Controller.DataSet
            Me.dseaReasonDataSet1 = m_Controller.DataSet
        End Sub


#Region "  Command Handlers  "

        <Deklarit.Practices.CompositeUI.LocalCommandHandler("Close")> Public Sub Close(ByVal sender As Object, ByVal e As EventArgs)
            ' Close saves nothing. It sets DialogResult only when the state is valid.
            If InValidState() Then
                MyBase.ParentForm.DialogResult = DialogResult.OK
            End If
        End Sub
        <Deklarit.Practices.CompositeUI.LocalCommandHandler("Save")> Public Sub Save(ByVal sender As Object, ByVal e As EventArgs)
            If InValidState() Then
                Me.m_Controller.Update(Me)
            End If
        End Sub
        <Deklarit.Practices.CompositeUI.LocalCommandHandler("SaveAndClose")> Public Sub SaveAndClose(ByVal sender As Object, ByVal e As EventArgs)
            If InValidState() Then

                ' Update reports success as a Boolean, so the dialog closes only after a
                ' successful save.
                If m_Controller.Update(Me) Then
                    'If there is no parent form, that means the validator is causing an error.
                    MyBase.ParentForm.DialogResult = DialogResult.OK
                End If
            End If
        End Sub
        <Deklarit.Practices.CompositeUI.LocalCommandHandler("SaveAndNew")> Public Sub SaveAndNew(ByVal sender As Object, ByVal e As EventArgs)
            If InValidState() Then
                If m_Controller.Update(Me) Then
                    'empty dataset
                    Me.m_Controller.DataSet = New eaReasonDataSet
                    Deklarit.Practices.CompositeUI.DataSetUtil.AddEmptyRow(Me.m_Controller.DataSet)
                    'change binding
                    ChangeBinding()
                    m_CurrentRow = Me.m_Controller.DataSet.eaReason(0)
                    Deklarit.Practices.CompositeUI.DataSetUtil.CopyForeignKeyValues(m_CurrentRow, m_ForeignKeys)
                    SetFocusInFirstField()
                End If
            End If
        End Sub
        <Deklarit.Practices.CompositeUI.LocalCommandHandler("DeleteInstance")> Public Sub Delete(ByVal sender As Object, ByVal e As EventArgs)
            If InValidState() Then
                ' Each row is marked Deleted, and Update then sends the deletions. The dialog
                ' closes only if Update succeeds.
                For Each row As System.Data.DataRow In Me.dseaReasonDataSet1.eaReason.Rows
                    row.Delete()
                Next
                If Me.m_Controller.Update(Me) Then
                    MyBase.ParentForm.DialogResult = DialogResult.OK
                End If
            End If
        End Sub

        Public Sub ResumeBindingPostUpdate() Implements IBusinessComponentUserControl.ResumeBindingPostUpdate
            ' After a save, an inserted record exists in storage. Switching the mode to Update and
            ' reapplying the form style makes the next save update that record instead of
            ' inserting it again.
            If Me.dseaReasonDataSet1.eaReason.Rows.Count > 0 Then
                If Me.m_BaseMethods.IsInsert Then
                    m_Mode = DeklaritMode.Update
                    m_BaseMethods.Mode = m_Mode
                    m_BaseMethods.FormLoadStyle()
                End If
            End If

        End Sub

        Private Function InValidState() As Boolean
            ' The state is valid only when all of these hold: the work item is active, pending
            ' edits commit through EndEditBindingSource, and either the validator reports no
            ' errors or the form is in delete mode. Validator errors are ignored on delete.
            ' Because of AndAlso, EndEdit is skipped when the work item is not active.
            If m_Controller.WorkItem.Status = WorkItemStatus.Active AndAlso GenericFormClass.EndEditBindingSource(Me.bindingSourceeaReason, Me.m_Controller.WorkItem, Me) AndAlso ((Not Me.m_BaseMethods.IsDelete() AndAlso Not Me.errorProviderValidator1.HasErrors) OrElse Me.m_BaseMethods.IsDelete) Then
                Return True
            Else
                Return False
            End If
        End Function

        Private Sub ShowMessage(ByVal msg As String)
            MessageBox.Show(msg, Me.m_FrameworkDescription, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Sub

        ''' <summary>
        ''' The child-record commands pass the current row to the controller, but only after the
        ''' same validity check that saving requires.
        ''' </summary>
        <Deklarit.Practices.CompositeUI.LocalCommandHandler("NeweaMobileDispose")> Public Sub NeweaMobileDisposeHandler(ByVal sender As Object, ByVal e As EventArgs)
            If InValidState() Then
                m_Controller.NeweaMobileDispose(m_CurrentRow)
            End If
        End Sub
        <Deklarit.Practices.CompositeUI.LocalCommandHandler("VieweaMobileDispose")> Public Sub VieweaMobileDisposeHandler(ByVal sender As Object, ByVal e As EventArgs)
            If InValidState() Then
                m_Controller.VieweaMobileDispose(m_CurrentRow)
            End If
        End Sub

        <Deklarit.Practices.CompositeUI.LocalCommandHandler("NeweaTransaction")> Public Sub NeweaTransactionHandler(ByVal sender As Object, ByVal e As EventArgs)
            If InValidState() Then
                m_Controller.NeweaTransaction(m_CurrentRow)
            End If
        End Sub
        <Deklarit.Practices.CompositeUI.LocalCommandHandler("VieweaTransaction")> Public Sub VieweaTransactionHandler(ByVal sender As Object, ByVal e As EventArgs)
            If InValidState() Then
                m_Controller.VieweaTransaction(m_CurrentRow)
            End If
        End Sub

#End Region

#Region "  eventhandlers  "
        Private Sub SetNullItem_Click(ByVal sender As Object, ByVal e As System.EventArgs)
            'Apply inherited methods
            Me.m_BaseMethods.SetNullItemClickBase(sender, m_CurrentRow)
        End Sub

        Private Sub contextMenu1_Popup(ByVal sender As Object, ByVal e As System.EventArgs)
            'Apply inherited methods
            Me.m_BaseMethods.ContextMenu1PopupBase(contextMenu1, m_CurrentRow)
        End Sub

        Private Sub mouseEnter_Text(ByVal sender As System.Object, ByVal e As System.EventArgs)
            'Apply inherited methods
            Me.m_BaseMethods.MouseEnterTextBase(toolTip1, m_CurrentRow, sender)
        End Sub

        ''' <summary>
        ''' Selecting all the text on entry makes typing replace the value. CType throws if the
        ''' sender is not an UltraNumericEditor.
        ''' </summary>
        Private Sub numericEditor_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs)
            ' Select all the data.
            Dim control As Infragistics.Win.UltraWinEditors.UltraNumericEditor = CType(sender, Infragistics.Win.UltraWinEditors.UltraNumericEditor)
            control.SelectAll()

        End Sub

#End Region
    End Class

End Namespace
