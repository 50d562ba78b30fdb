' A Windows Forms smart part that edits a single eaCondition record held in the dataset owned by
' an eaConditionController. Initialize binds the form to the controller's dataset, publishes the
' binding source in the controller's work item, builds a GenericFormClass helper, and then either
' uses the existing first row or adds a new row seeded with the parent's foreign keys. The Save,
' Close, delete and navigation command handlers all pass InValidState before they call the
' controller. m_BaseMethods and m_CurrentRow are set only in Initialize, and the validation, menu
' and tooltip code uses them afterwards.
Imports NetAdvantage.Controllers
Imports Deklarit.Practices.CompositeUI
Imports Deklarit.Practices.CompositeUI.BuilderStrategies
Imports DeKlarit.Win.Helper
Imports DeKlarit.Resources
Imports ZenlaRix
Imports Microsoft.Practices.CompositeUI
Imports Microsoft.Practices.CompositeUI.SmartParts
Imports Microsoft.Practices.ObjectBuilder
Imports System.ComponentModel


Namespace SmartParts


    <SmartPart()> _
    Partial Public Class eaConditionFormUserControl
        Implements IBusinessComponentUserControl

#Region "Private Objects"
        ''' <summary>
        ''' Injected through the eaConditionController property; it supplies the dataset the form
        ''' edits and the work item used for registration and status checks.
        ''' </summary>
        Private m_Controller As eaConditionController

        Private m_BaseMethods As GenericFormClass

        Private m_FrameworkDescription As String = StringResources.eaConditionDescription
        ''' <summary>
        ''' The record being edited: row 0 for Update, Delete, View or Copy, or a newly added row
        ''' for Insert. SaveAndNew replaces it, and it is passed to the navigation, context menu and
        ''' tooltip helpers.
        ''' </summary>
        Private m_CurrentRow As eaConditionDataSet.eaConditionRow

        Private m_Mode As DeklaritMode

        'Form related variables
        Private m_DataGrids As New ArrayList
        Private m_FirstLevelName As String = "eaCondition"

        ''' <summary>
        ''' Passed to GenericFormClass as its last constructor argument.
        ''' </summary>
        Private m_AutoNumber As Boolean = True
        ''' <summary>
        ''' Kept after Initialize so SaveAndNew can copy the same parent key values into each
        ''' following new row.
        ''' </summary>
        Private m_ForeignKeys As DataRow    ' To keep any foreign key defined in the parent form.

#End Region

#Region " Constructor - INIT Code "

        Public Sub New()
            MyBase.New()

            'This call is required by the Windows Form Designer.
            InitializeComponent()

            'Add any initialization after the InitializeComponent() call
            Me.Localize()
            Me.SetSize()
        End Sub

        Private Sub Localize()
            Me.label1ConditionDescription.Text = StringResources.eaConditionConditionDescriptionDescription
            Me.label1ConditionIsActive.Text = StringResources.eaConditionConditionIsActiveDescription
        End Sub

        Private Sub SetSize()
        End Sub

#End Region

#Region " Global Initialization - Set Focus, Register Controls, Set Text "

        ''' <summary>
        ''' CreateNew makes the ObjectBuilder create a fresh controller and assign it here when the
        ''' control is built up; Browsable(False) hides the property from the designer's property
        ''' grid.
        ''' </summary>
        <CreateNew()> _
        <Browsable(False)> _
        Public Property eaConditionController() As eaConditionController
            Get
                Return m_Controller
            End Get
            Set(ByVal Value As eaConditionController)
                m_Controller = Value
            End Set
        End Property


        Public Property Mode() As DeklaritMode Implements IBusinessComponentUserControl.Mode
            Get
                Return m_Mode
            End Get
            Set(ByVal Value As DeklaritMode)
                m_Mode = Value
            End Set
        End Property


        ''' <summary>
        ''' OnBuiltUp makes the builder call this once injection is finished; nothing needs
        ''' registering here.
        ''' </summary>
        <OnBuiltUp()> _
        Public Sub RegisterUserControls() Implements IBusinessComponentUserControl.RegisterUserControls
        End Sub

        Private Sub eaConditionFormUserControl_Load(ByVal sender As System.Object, ByVal e As System.EventArgs)

            Me.Text = StringResources.eaConditionDescription
            ' Lets the error provider find the bound controls inside this user control.
            errorProvider1.ContainerControl = Me

        End Sub


        ''' <summary>
        ''' Call only after eaConditionController is set, because ChangeBinding and RegisterBindingSources
        ''' both read it. ChangeBinding swaps in the controller's dataset before GenericFormClass is
        ''' built from dseaConditionDataSet1, so the helper sees the bound data.
        ''' </summary>
        Public Sub Initialize(ByVal mode As Deklarit.Practices.CompositeUI.DeklaritMode, ByVal foreignKeys As System.Data.DataRow, ByVal isCopy As Boolean) Implements Deklarit.Practices.CompositeUI.IBusinessComponentUserControl.Initialize

            Dim keyPropertyName As String
            ChangeBinding()
            m_ForeignKeys = foreignKeys
            RegisterBindingSources()
            ' The mode must be stored before the helper is built, because the helper receives
            ' m_Mode and answers IsInsert, IsUpdate and the other mode checks from it.
            m_Mode = mode
            m_BaseMethods = New GenericFormClass(Me.m_FrameworkDescription, m_FirstLevelName, "eaCondition", m_Mode, Me.dseaConditionDataSet1, Me.dseaConditionDataSet1.eaCondition.Columns, Me.Controls, m_DataGrids, Me.m_AutoNumber)
            m_BaseMethods.FormLoadStyle()

            ' Update, Delete, View and Copy show the record that the controller's dataset already holds;
            ' an empty table makes this index throw.
            If m_BaseMethods.IsUpdate OrElse m_BaseMethods.IsDelete() OrElse m_BaseMethods.IsSelect() OrElse isCopy Then
                m_CurrentRow = Me.dseaConditionDataSet1.eaCondition(0)
            End If
            ' A plain insert adds a row through the binding source and makes it current. Each
            ' column name returned by CopyForeignKeyValues is set read-only, and its label and
            ' control are hidden, so a key inherited from the parent cannot be edited. An insert
            ' that copies a record skips this block and keeps row 0 from the previous step.
            If m_BaseMethods.IsInsert() AndAlso Not isCopy Then
                m_CurrentRow = DirectCast(Me.bindingSourceeaCondition.AddNew, DataRowView).Row
                For Each keyPropertyName In Deklarit.Practices.CompositeUI.DataSetUtil.CopyForeignKeyValues(m_CurrentRow, foreignKeys)
                    Me.m_BaseMethods.SetReadOnly(keyPropertyName, True)
                    Me.m_BaseMethods.GetLabelControl(keyPropertyName).Visible = False
                    Me.m_BaseMethods.GetControl(keyPropertyName).Visible = False
                Next
            End If
            SetFocusInFirstField()
        End Sub

        Private Sub SetFocusInFirstField()
            ' The description text box is treated as the first field on the form.
            Me.textConditionDescription.Focus()

        End Sub

#End Region

#Region " Databinding Code "
        Private Sub RegisterBindingSources()

            'registering is done so that other user control can link to this bindingsource
            If Not m_Controller.WorkItem.Items.Contains("eaCondition|eaCondition") Then
                m_Controller.WorkItem.Items.Add(bindingSourceeaCondition, "eaCondition|eaCondition")
            End If


        End Sub

        Public Sub ChangeBinding() Implements IBusinessComponentUserControl.ChangeBinding
            'always work with controller dataset to prevent coupling between user control and business controller

            Me.bindingSourceeaCondition.DataSource = m_Controller.DataSet
            ' The binding source and the typed dataset field both point at the controller's
            ' dataset, so edits made in the controls go straight into that dataset.
            Me.dseaConditionDataSet1 = m_Controller.DataSet

        End Sub

        <LocalCommandHandler("Close")> _
        Public Sub Close(ByVal sender As Object, ByVal e As EventArgs)
            ' Close does not call Update; it only closes the dialog with OK when the state check
            ' passes.
            If InValidState() Then Me.ParentForm.DialogResult = DialogResult.OK
        End Sub

        <LocalCommandHandler("Save")> _
        Public Sub Save(ByVal sender As Object, ByVal e As EventArgs)
            ' The form stays open, and Update's result is not used.
            If InValidState() Then m_Controller.Update(Me)
        End Sub

        <LocalCommandHandler("SaveAndClose")> _
        Public Sub SaveAndClose(ByVal sender As Object, ByVal e As EventArgs)
            If InValidState() Then
                ' The dialog closes only when the controller reports that the update succeeded.
                If m_Controller.Update(Me) Then
                    Me.ParentForm.DialogResult = DialogResult.OK
                End If
            End If
        End Sub
        <LocalCommandHandler("SaveAndNew")> _
        Public Sub SaveAndNew(ByVal sender As Object, ByVal e As EventArgs)
            If InValidState() Then
                If m_Controller.Update(Me) Then
                    ' After a successful save, a new dataset with one empty row replaces the
                    ' controller's dataset. ChangeBinding then rebinds the controls to it, and the
                    ' stored parent keys are copied into the new row 0 before focus returns to the
                    ' first field.
                    m_Controller.DataSet = New eaConditionDataSet
                    DataSetUtil.AddEmptyRow(m_Controller.DataSet)
                    ChangeBinding()
                    m_CurrentRow = m_Controller.DataSet.eaCondition(0)
                    DataSetUtil.CopyForeignKeyValues(m_CurrentRow, m_ForeignKeys)
                    SetFocusInFirstField()
                End If
            End If
        End Sub

        <LocalCommandHandler("DeleteInstance")> _
        Public Sub Delete(ByVal sender As Object, ByVal e As EventArgs)
            If InValidState() Then
                Dim eaConditionRowLocal As DataRow
                ' Every row in the table is marked for deletion before Update sends the change.
                ' The dialog closes only when Update succeeds.
                For Each eaConditionRowLocal In Me.dseaConditionDataSet1.eaCondition.Rows
                    eaConditionRowLocal.Delete()
                Next
                If m_Controller.Update(Me) Then
                    Me.ParentForm.DialogResult = DialogResult.OK
                End If
            End If
        End Sub

        ''' <summary>
        ''' If the table still holds rows and the form was inserting, both the form and the helper
        ''' switch to Update mode and FormLoadStyle is applied again, so the saved record is then
        ''' treated as existing. If the table is empty, the mode is left unchanged.
        ''' </summary>
        Public Sub ResumeBindingPostUpdate() Implements IBusinessComponentUserControl.ResumeBindingPostUpdate

            'if nothing happen to dataset, then back to original binding, that is bind to controller's dataset
            If Me.dseaConditionDataSet1.eaCondition.Rows.Count > 0 Then
                If m_BaseMethods.IsInsert() Then
                    'if we are in Insert mode, means we just inserted a record, then load UserControl in UPDATE mode
                    m_Mode = DeklaritMode.Update

                    'Set mode in base object as well
                    m_BaseMethods.Mode = m_Mode
                    m_BaseMethods.FormLoadStyle()

                End If
            End If

        End Sub


#End Region

#Region " Validation Code "

        ''' <summary>
        ''' Returns True only when the work item is Active, pending edits commit through
        ''' EndEditBindingSource, and the validator shows no errors. In delete mode validator errors
        ''' are ignored, so a record with invalid fields can still be deleted.
        ''' </summary>
        Private Function InValidState() As Boolean
            If m_Controller.WorkItem.Status = WorkItemStatus.Active Then
                If GenericFormClass.EndEditBindingSource(bindingSourceeaCondition, m_Controller.WorkItem, Me) Then
                    If Not m_BaseMethods.IsDelete() AndAlso (errorProviderValidator1.HasErrors) Then
                        Return False
                    Else
                        Return True
                    End If
                Else
                    'if EditEnd failed, exit
                    Return False
                End If
            Else
                Return False
            End If
        End Function


        Private Sub ShowMessage(ByVal msg As String)
            ' The form's framework description is used as the message box caption.
            MessageBox.Show(msg, m_FrameworkDescription, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Sub

#End Region

#Region "Navigation code"

        ''' <summary>
        ''' The current record is validated and committed before the controller is asked to start a
        ''' new eaAsset for it.
        ''' </summary>
        <LocalCommandHandler("NeweaAsset")> _
        Public Sub NeweaAssetHandler(ByVal sender As Object, ByVal e As System.EventArgs)
            If InValidState() Then
                Me.m_Controller.NeweaAsset(Me.m_CurrentRow)
            End If
        End Sub

        ''' <summary>
        ''' The same state check guards viewing the eaAsset records related to the current row.
        ''' </summary>
        <LocalCommandHandler("VieweaAsset")> _
        Public Sub VieweaAssetHandler(ByVal sender As Object, ByVal e As System.EventArgs)
            If InValidState() Then
                Me.m_Controller.VieweaAsset(Me.m_CurrentRow)
            End If
        End Sub

        ''' <summary>
        ''' The same guard runs before starting a new eaMobileMaintenance for the current row.
        ''' </summary>
        <LocalCommandHandler("NeweaMobileMaintenance")> _
        Public Sub NeweaMobileMaintenanceHandler(ByVal sender As Object, ByVal e As System.EventArgs)
            If InValidState() Then
                Me.m_Controller.NeweaMobileMaintenance(Me.m_CurrentRow)
            End If
        End Sub

        ''' <summary>
        ''' The same guard runs before viewing eaMobileMaintenance records for the current row.
        ''' </summary>
        <LocalCommandHandler("VieweaMobileMaintenance")> _
        Public Sub VieweaMobileMaintenanceHandler(ByVal sender As Object, ByVal e As System.EventArgs)
            If InValidState() Then
                Me.m_Controller.VieweaMobileMaintenance(Me.m_CurrentRow)
            End If
        End Sub


#End Region

#Region "Right Click Menu, ToolTips and Set Null Code"


        Private Sub SetNullItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

            ' The clicked menu item and the current row go to the helper, which uses them to set
            ' the matching field to null.
            m_BaseMethods.SetNullItemClickBase(sender, Me.m_CurrentRow)

        End Sub

        Private Sub contextMenu1_Popup(ByVal sender As System.Object, ByVal e As System.EventArgs)

            ' Before the context menu opens, the helper prepares it using the current row.
            m_BaseMethods.ContextMenu1PopupBase(Me.contextMenu1, Me.m_CurrentRow)

        End Sub

        Private Sub mouseEnter_Text(ByVal sender As System.Object, ByVal e As System.EventArgs)

            ' The helper chooses the tooltip text from the control under the mouse and the current
            ' row.
            m_BaseMethods.MouseEnterTextBase(Me.toolTip1 _
                                             , Me.m_CurrentRow _
                                             , sender)

        End Sub

        Private Sub numericEditor_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs)
            ' The cast throws InvalidCastException unless this handler is attached only to
            ' UltraNumericEditor controls.
            Dim numeric As Infragistics.Win.UltraWinEditors.UltraNumericEditor = _
                    DirectCast(sender, Infragistics.Win.UltraWinEditors.UltraNumericEditor)
            ' Selecting the whole value on entry means the first keystroke replaces the number
            ' instead of adding to it.
            numeric.SelectAll()
        End Sub

#End Region

    End Class
End Namespace
