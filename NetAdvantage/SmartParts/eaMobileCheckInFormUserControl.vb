' Edits one eaMobileCheckIn record that is held in the injected controller's dataset. Styling,
' read-only fields, tooltips and the context menu are handed off to a GenericFormClass helper. The
' controller must be set before Initialize runs. Initialize rebinds to the controller's dataset,
' registers the binding source in the work item, builds the helper, and then picks or creates the
' current row. The Close, Save, SaveAndClose, SaveAndNew and DeleteInstance command handlers all
' pass through InValidState first and, apart from Close, call the controller's Update.
' ResumeBindingPostUpdate moves a record that was just inserted into edit mode.
Imports DeKlarit.Win
Imports Microsoft.Practices.CompositeUI.SmartParts
Imports ZenlaRix
Imports WinGeneratorInfragistics1Module.Resources
Imports Deklarit.Practices.CompositeUI
Imports Microsoft.Practices.CompositeUI
Imports NetAdvantage.Controllers


Namespace SmartParts
    <SmartPart()> Partial Public Class eaMobileCheckInFormUserControl
        Implements IBusinessComponentUserControl

        Private m_Controller As eaMobileCheckInController
        ''' <summary>
        ''' ChangeBinding reassigns this field to the controller's dataset, so after every rebind it
        ''' refers to the same dataset the binding source shows; Delete and ResumeBindingPostUpdate
        ''' read it.
        ''' </summary>
        Private dseaMobileCheckInDataSet1 As ZenlaRix.eaMobileCheckInDataSet

        Private m_BaseMethods As GenericFormClass
        Private m_FrameworkDescription As String = StringResources.eaMobileCheckInDescription
        ''' <summary>
        ''' In a fresh insert this is the row that AddNew created; in every other mode it is the
        ''' first row of the table. The context menu, tooltip and set-null handlers all act on it.
        ''' </summary>
        Private m_CurrentRow As eaMobileCheckInDataSet.eaMobileCheckInRow
        Private m_Mode As DeklaritMode
        Private m_DataGrids As New ArrayList
        'to insure compatibility with GenericForms, the name of the firstLevel must correspond to the first level of mayor instance
        Private m_FirstLevelName As String = "eaMobileCheckIn"
        Private m_AutoNumber As Boolean = True
        ''' <summary>
        ''' Kept so that SaveAndNew can copy the same parent key values into the next blank row.
        ''' </summary>
        Private m_ForeignKeys As DataRow

        Public Sub New()
            MyBase.New()

            Me.InitializeComponent()

            Localize()

            SetSize()
        End Sub

        Private Sub Localize()
            Me.label1MobileCheckInAssetNo.Text = StringResources.eaMobileCheckInMobileCheckInAssetNoDescription
        End Sub


        Private Sub SetSize()
        End Sub

        <System.ComponentModel.Browsable(False), Microsoft.Practices.ObjectBuilder.CreateNew()> Public Property eaMobileCheckInController() As NetAdvantage.Controllers.eaMobileCheckInController
            Get
                Return m_Controller
            End Get
            Set(ByVal Value As NetAdvantage.Controllers.eaMobileCheckInController)
                Me.m_Controller = Value
            End Set

        End Property
        'in this region, insert the Subs and Functions you need for your UserControl

        Public Property Mode() As DeklaritMode Implements IBusinessComponentUserControl.Mode
            Get
                Return Me.m_Mode
            End Get
            Set(ByVal Value As DeklaritMode)
                Me.m_Mode = Value
            End Set
        End Property

        <Deklarit.Practices.CompositeUI.BuilderStrategies.OnBuiltUp()> Public Sub RegisterUserControls() Implements IBusinessComponentUserControl.RegisterUserControls
        End Sub

        Private Sub eaMobileCheckInFormUserControl_Load(ByVal sender As Object, ByVal e As System.EventArgs)
            Me.Text = StringResources.eaMobileCheckInDescription

            ' Lets the error provider place its icons against the controls of this user control.
            Me.errorProvider1.ContainerControl = Me

        End Sub


        Public Sub Initialize(ByVal mode As DeklaritMode, ByVal foreignKeys As DataRow, ByVal isCopy As Boolean) Implements IBusinessComponentUserControl.Initialize

            ' ChangeBinding has to come before the helper is constructed, because the helper
            ' receives the dataset field and its columns. Otherwise it would get whatever the
            ' field held before the rebind.
            Me.ChangeBinding()

            Me.m_ForeignKeys = foreignKeys

            Me.RegisterBindingSources()


            Me.m_Mode = mode

            Me.m_BaseMethods = New GenericFormClass(Me.m_FrameworkDescription, m_FirstLevelName, "eaMobileCheckIn", Me.m_Mode, Me.dseaMobileCheckInDataSet1, Me.dseaMobileCheckInDataSet1.eaMobileCheckIn.Columns, Me.Controls, Me.m_DataGrids, Me.m_AutoNumber)
            Me.m_BaseMethods.FormLoadStyle()

            ' For update, delete, select or copy, the record must already be loaded: Item(0)
            ' throws if the table is empty.
            If Me.m_BaseMethods.IsUpdate OrElse Me.m_BaseMethods.IsDelete OrElse Me.m_BaseMethods.IsSelect OrElse isCopy Then
                Me.m_CurrentRow = Me.dseaMobileCheckInDataSet1.eaMobileCheckIn.Item(0)
            End If
            If Me.m_BaseMethods.IsInsert AndAlso Not isCopy Then
                ' AddNew goes through the binding source so the bound controls show the new row.
                ' Each foreign-key column that gets its value from the parent row is then made
                ' read-only and hidden together with its label, so the user cannot change that
                ' link.
                Me.m_CurrentRow = CType(Me.bindingSourceeaMobileCheckIn.AddNew(), DataRowView).Row
                For Each fk As String In DataSetUtil.CopyForeignKeyValues(Me.m_CurrentRow, foreignKeys)
                    Me.m_BaseMethods.SetReadOnly(fk, True)
                    Me.m_BaseMethods.GetLabelControl(fk).Visible = False
                    Me.m_BaseMethods.GetControl(fk).Visible = False
                Next
            End If

            Me.SetFocusInFirstField()
        End Sub

        Private Sub SetFocusInFirstField()
            Me.textMobileCheckInAssetNo.Focus()
        End Sub


        Private Sub RegisterBindingSources()

            ' The key check stops a duplicate add when the same work item already holds this
            ' binding source.
            If Not Me.m_Controller.WorkItem.Items.Contains("eaMobileCheckIn|eaMobileCheckIn") Then
                Me.m_Controller.WorkItem.Items.Add(Me.bindingSourceeaMobileCheckIn, "eaMobileCheckIn|eaMobileCheckIn")
            End If
        End Sub

        Public Sub ChangeBinding() Implements IBusinessComponentUserControl.ChangeBinding

            ' SaveAndNew calls this again after it swaps in a new dataset, so the controls follow
            ' the new data.
            Me.bindingSourceeaMobileCheckIn.DataSource = Me.m_Controller.DataSet
            dseaMobileCheckInDataSet1 = Me.m_Controller.DataSet

        End Sub

        <Deklarit.Practices.CompositeUI.LocalCommandHandler("Close")> _
        Public Sub Close(ByVal sender As Object, ByVal e As EventArgs)
            If Me.InValidState() Then
                ' The form stays open when the state is not valid; only a valid state closes it
                ' with OK.
                Me.ParentForm.DialogResult = DialogResult.OK
            End If
        End Sub

        <Deklarit.Practices.CompositeUI.LocalCommandHandler("Save")> _
        Public Sub Save(ByVal sender As Object, ByVal e As EventArgs)
            If Me.InValidState() Then
                Me.m_Controller.Update(Me)
            End If
        End Sub

        <Deklarit.Practices.CompositeUI.LocalCommandHandler("SaveAndClose")> _
        Public Sub SaveAndClose(ByVal sender As Object, ByVal e As EventArgs)
            If Me.InValidState() Then
                ' DialogResult is set only when Update returns True, so a failed save leaves the
                ' dialog open for correction.
                If Me.m_Controller.Update(Me) Then
                    Me.ParentForm.DialogResult = DialogResult.OK
                End If
            End If
        End Sub


        <Deklarit.Practices.CompositeUI.LocalCommandHandler("SaveAndNew")> _
        Public Sub SaveAndNew(ByVal sender As Object, ByVal e As EventArgs)
            If Me.InValidState() Then

                If Me.m_Controller.Update(Me) Then

                    ' After a successful save, a fresh dataset with one empty row replaces the old
                    ' one. The form is rebound and the parent keys are copied again, so the next
                    ' record starts linked to the same parent.
                    Me.m_Controller.DataSet = New eaMobileCheckInDataSet

                    DataSetUtil.AddEmptyRow(Me.m_Controller.DataSet)

                    Me.ChangeBinding()

                    ' This depends on AddEmptyRow having put a row into the new table.
                    Me.m_CurrentRow = Me.m_Controller.DataSet.eaMobileCheckIn.Item(0)

                    DataSetUtil.CopyForeignKeyValues(Me.m_CurrentRow, Me.m_ForeignKeys)

                    Me.SetFocusInFirstField()

                End If
            End If
        End Sub

        <Deklarit.Practices.CompositeUI.LocalCommandHandler("DeleteInstance")> _
        Public Sub Delete(ByVal sender As Object, ByVal e As EventArgs)

            If Me.InValidState() Then

                'Delete all rows
                For Each dr As DataRow In Me.dseaMobileCheckInDataSet1.eaMobileCheckIn.Rows
                    ' The deletion only takes effect through the Update call that follows, and the
                    ' dialog closes only if that call returns True.
                    dr.Delete()
                Next

                If Me.m_Controller.Update(Me) Then

                    Me.ParentForm.DialogResult = DialogResult.OK

                End If
            End If
        End Sub


        Public Sub ResumeBindingPostUpdate() Implements IBusinessComponentUserControl.ResumeBindingPostUpdate

            ' When an insert has been saved and rows remain, the mode changes to Edit and the
            ' helper restyles the form for the record that now exists.
            If Me.dseaMobileCheckInDataSet1.eaMobileCheckIn.Rows.Count > 0 Then

                If Me.m_BaseMethods.IsInsert Then

                    Me.m_Mode = DeklaritMode.Edit
                    Me.m_BaseMethods.Mode = Me.m_Mode
                    Me.m_BaseMethods.FormLoadStyle()

                End If

            End If

        End Sub

        ''' <summary>
        ''' Returns True only when the work item is active, pending edits end successfully, and
        ''' either the form is in delete mode or the validator reports no errors. For example, in
        ''' edit mode with a field error, EndEdit succeeds but HasErrors is True, so it returns
        ''' False and Save does nothing. Delete skips the error check, so a record that fails
        ''' validation can still be removed.
        ''' </summary>
        Private Function InValidState() As  Boolean
            If Me.m_Controller.WorkItem.Status = WorkItemStatus.Active Then
                If GenericFormClass.EndEditBindingSource(Me.bindingSourceeaMobileCheckIn, Me.m_Controller.WorkItem, Me) Then
                    If Me.m_BaseMethods.IsDelete() OrElse Me.errorProviderValidator1.HasErrors = False Then
                        Return True
                    End If
                    Return False
                End If
            End If
            Return False
        End Function

        Private Sub ShowMessage(ByVal msg As String)
            MessageBox.Show(msg, Me.m_FrameworkDescription, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Sub


        Private Sub SetNullItem_Click(ByVal sender As Object, ByVal e As EventArgs)
            ' The set-null, context-menu and tooltip handlers pass the current row to the helper,
            ' which works out the behaviour for the field concerned.
            Me.m_BaseMethods.SetNullItemClickBase(sender, Me.m_CurrentRow)
        End Sub

        Private Sub contextMenu1_Popup(ByVal sender As Object, ByVal e As EventArgs)
            Me.m_BaseMethods.ContextMenu1PopupBase(Me.contextMenu1, Me.m_CurrentRow)
        End Sub

        Private Sub mouseEnter_Text(ByVal sender As Object, ByVal e As EventArgs)
            Me.m_BaseMethods.MouseEnterTextBase(Me.toolTip1, Me.m_CurrentRow, sender)
        End Sub

        Private Sub numericEditor_Enter(ByVal sender As Object, ByVal e As EventArgs)
            Dim numericEditor As Infragistics.Win.UltraWinEditors.UltraNumericEditor = CType(sender, Infragistics.Win.UltraWinEditors.UltraNumericEditor)
            ' Selecting the whole value on entry means that typing replaces the number instead of
            ' inserting into it.
            numericEditor.SelectAll()
        End Sub

    End Class
End Namespace
