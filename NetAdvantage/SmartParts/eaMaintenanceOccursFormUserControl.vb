' Edits one eaMaintenanceOccurs record bound through bindingSourceeaMaintenanceOccurs to the
' dataset its injected controller owns. Initialize binds to the controller's dataset, registers
' the binding source with the work item and builds a GenericFormClass helper. It then takes either
' the existing first row or a newly added row whose foreign keys are copied and hidden. Every
' command handler first calls InValidState, which commits pending edits and checks the validator,
' and then calls the controller's Update or navigation methods. m_CurrentRow is shared by these
' handlers and by the context menu, tooltip and null-item helpers. ResumeBindingPostUpdate moves a
' saved insert into Edit mode.
Imports ZenlaRix
Imports NetAdvantage.Controllers

Namespace SmartParts
<Microsoft.Practices.CompositeUI.SmartParts.SmartPart()> _
Partial Public Class eaMaintenanceOccursFormUserControl
  Inherits System.Windows.Forms.UserControl
  Implements Deklarit.Practices.CompositeUI.IBusinessComponentUserControl

#Region " Construction "

  ' Zero argument constuctor.

  Public Sub New()
    MyBase.New()
    InitializeComponent()
    Localize()
    SetSize()
  End Sub
  ''' <summary>
  ''' Replaces the designer captions of the field labels with text from the string resources.
  ''' </summary>
  Private Sub Localize()
    label1MaintenanceOccursDescription.Text = StringResources.eaMaintenanceOccursMaintenanceOccursDescriptionDescription
    label1MaintenanceOccursNoOfDays.Text = StringResources.eaMaintenanceOccursMaintenanceOccursNoOfDaysDescription
    label1MaintenanceOccursNoOfMonths.Text = StringResources.eaMaintenanceOccursMaintenanceOccursNoOfMonthsDescription
    label1MaintenanceOccursIsActive.Text = StringResources.eaMaintenanceOccursMaintenanceOccursIsActiveDescription
    label1MaintenanceOccursDayOfTheWeek.Text = StringResources.eaMaintenanceOccursMaintenanceOccursDayOfTheWeekDescription
    label1MaintenanceOccursNoOfWeeks.Text = StringResources.eaMaintenanceOccursMaintenanceOccursNoOfWeeksDescription
    label1MaintenanceOccursUseMonthMethod1.Text = StringResources.eaMaintenanceOccursMaintenanceOccursUseMonthMethod1Description
    label1MaintenanceOccursTabSelected.Text = StringResources.eaMaintenanceOccursMaintenanceOccursTabSelectedDescription
  End Sub
  Private Sub SetSize()
  End Sub

#End Region

#Region " Controller Injection "

  ''' <summary>
  ''' Stays Nothing until the builder sets the property, and ChangeBinding, RegisterBindingSources,
  ''' InValidState and every handler read it.
  ''' </summary>
  Private m_Controller As eaMaintenanceOccursController
  ''' <summary>
  ''' CreateNew makes the object builder create a fresh controller for this control during build-up,
  ''' and Browsable(False) keeps the property out of the designer grid.
  ''' </summary>
  <System.ComponentModel.Browsable(False), Microsoft.Practices.ObjectBuilder.CreateNew()> _
  Public Property eaMaintenanceOccursController() As eaMaintenanceOccursController
    Get
      Return m_Controller
    End Get
    Set(ByVal Value As eaMaintenanceOccursController)
      m_Controller = Value
    End Set
  End Property

#End Region

    Private dseaMaintenanceOccursDataSet1 As eaMaintenanceOccursDataSet
    Private m_BaseMethods As GenericFormClass
    Private m_FrameworkDescription As String = StringResources.eaMaintenanceOccursDescription
    ''' <summary>
    ''' Record that the handlers act on; it is set in Initialize and SaveAndNew, and stays Nothing
    ''' if the mode matches neither branch there.
    ''' </summary>
    Private m_CurrentRow As eaMaintenanceOccursDataSet.eaMaintenanceOccursRow
    Private m_Mode As Deklarit.Practices.CompositeUI.DeklaritMode
    Public Property Mode() As Deklarit.Practices.CompositeUI.DeklaritMode Implements Deklarit.Practices.CompositeUI.IBusinessComponentUserControl.Mode
        Get
            Return m_Mode
        End Get
        Set(ByVal Value As Deklarit.Practices.CompositeUI.DeklaritMode)
            m_Mode = Value
        End Set
    End Property


    ''' <summary>
    ''' Passed to the helper, but nothing in this class adds to it.
    ''' </summary>
    Private m_DataGrids As New ArrayList
    Private m_FirstLevelName As String = "eaMaintenanceOccurs"
    Private m_AutoNumber As Boolean = True
    ''' <summary>
    ''' Kept so that SaveAndNew can give the fresh row the same parent key values that Initialize
    ''' received.
    ''' </summary>
    Private m_ForeignKeys As DataRow

  ''' <summary>
  ''' Runs after the builder has finished building the control, and its body does nothing.
  ''' </summary>
  <Deklarit.Practices.CompositeUI.BuilderStrategies.OnBuiltUp()> _
 Public Sub RegisterUserControls() Implements Deklarit.Practices.CompositeUI.IBusinessComponentUserControl.RegisterUserControls


  End Sub

    ''' <summary>
    ''' Setting ContainerControl lets the error provider place its icons beside this control's own
    ''' child controls.
    ''' </summary>
    Private Sub eaMaintenanceOccursFormUserControl_Load(ByVal sender As Object, ByVal e As System.EventArgs)

        Me.Text = StringResources.eaMaintenanceOccursDescription
        errorProvider1.ContainerControl = Me
    End Sub
    ''' <summary>
    ''' Call only after eaMaintenanceOccursController is set, because ChangeBinding and RegisterBindingSources
    ''' both read it. ChangeBinding swaps in the controller's dataset before GenericFormClass is
    ''' built from dseaMaintenanceOccursDataSet1, so the helper sees the bound data.
    ''' </summary>
    Public Sub Initialize(ByVal mode As Deklarit.Practices.CompositeUI.DeklaritMode, ByVal foreignKeys As System.Data.DataRow, ByVal isCopy As Boolean) Implements Deklarit.Practices.CompositeUI.IBusinessComponentUserControl.Initialize

        Dim keyPropertyName As String
        ' Must come before the helper is built, because the helper is given
        ' dseaMaintenanceOccursDataSet1, which is Nothing until ChangeBinding assigns it.
        ChangeBinding()
        m_ForeignKeys = foreignKeys
        RegisterBindingSources()
        m_Mode = mode
        m_BaseMethods = New GenericFormClass(Me.m_FrameworkDescription, m_FirstLevelName, "eaMaintenanceOccurs", m_Mode, Me.dseaMaintenanceOccursDataSet1, Me.dseaMaintenanceOccursDataSet1.eaMaintenanceOccurs.Columns, Me.Controls, m_DataGrids, Me.m_AutoNumber)
        ' ResumeBindingPostUpdate calls this again after switching the mode to Edit.
        m_BaseMethods.FormLoadStyle()

        ' Update, Delete, View and Copy show the record that the controller's dataset already holds;
        ' an empty table makes this index throw.
        If m_BaseMethods.IsUpdate OrElse m_BaseMethods.IsDelete() OrElse m_BaseMethods.IsSelect() OrElse isCopy Then
            m_CurrentRow = Me.dseaMaintenanceOccursDataSet1.eaMaintenanceOccurs(0)
        End If
        ' A copy in Insert mode skips this branch and keeps row 0 from the branch above; for
        ' example Insert with isCopy True edits the copied row instead of adding one.
        If m_BaseMethods.IsInsert() AndAlso Not isCopy Then
            m_CurrentRow = DirectCast(Me.bindingSourceeaMaintenanceOccurs.AddNew, DataRowView).Row
            ' Each column filled from the parent's keys becomes read-only and hidden along with
            ' its label, so the user cannot point the record at another parent.
            For Each keyPropertyName In Deklarit.Practices.CompositeUI.DataSetUtil.CopyForeignKeyValues(m_CurrentRow, foreignKeys)
                Me.m_BaseMethods.SetReadOnly(keyPropertyName, True)
                Me.m_BaseMethods.GetLabelControl(keyPropertyName).Visible = False
                Me.m_BaseMethods.GetControl(keyPropertyName).Visible = False
            Next
        End If
        SetFocusInFirstField()
    End Sub

    Private Sub SetFocusInFirstField()
    textMaintenanceOccursDescription.Focus()
  End Sub

  ''' <summary>
  ''' The Contains check keeps a repeated Initialize from adding a second item under the same ID.
  ''' </summary>
  Private Sub RegisterBindingSources()
        If Not m_Controller.WorkItem.Items.Contains("eaMaintenanceOccurs|eaMaintenanceOccurs") Then
            m_Controller.WorkItem.Items.Add(Me.bindingSourceeaMaintenanceOccurs, "eaMaintenanceOccurs|eaMaintenanceOccurs")
        End If
    End Sub
    ''' <summary>
    ''' Points both the binding source and the dataset field at the controller's current dataset, so
    ''' it must be called again whenever the controller gets a new dataset.
    ''' </summary>
    Public Sub ChangeBinding() Implements Deklarit.Practices.CompositeUI.IBusinessComponentUserControl.ChangeBinding

        Me.bindingSourceeaMaintenanceOccurs.DataSource = m_Controller.DataSet
        dseaMaintenanceOccursDataSet1 = m_Controller.DataSet

    End Sub

  <Deklarit.Practices.CompositeUI.LocalCommandHandler("Close")> _
Public Sub Close(ByVal sender As Object, ByVal e As System.EventArgs)

        If InValidState() Then
            ' Setting DialogResult on a modal parent form closes it.
            Me.ParentForm.DialogResult = DialogResult.OK
        End If
    End Sub

  <Deklarit.Practices.CompositeUI.LocalCommandHandler("Save")> _
Public Sub Save(ByVal sender As Object, ByVal e As System.EventArgs)
        If InValidState() Then
            ' The result of Update is ignored, so the form stays open whether or not the save
            ' succeeded.
            m_Controller.Update(Me)
        End If

    End Sub

  <Deklarit.Practices.CompositeUI.LocalCommandHandler("SaveAndClose")> _
  Public Sub SaveAndClose(ByVal sender As Object, ByVal e As System.EventArgs)

        If InValidState() Then
            If m_Controller.Update(Me) Then
                Me.ParentForm.DialogResult = DialogResult.OK
            End If
        End If


    End Sub

  <Deklarit.Practices.CompositeUI.LocalCommandHandler("SaveAndNew")> _
  Public Sub SaveAndNew(ByVal sender As Object, ByVal e As System.EventArgs)

        If InValidState() Then
            If m_Controller.Update(Me) Then

                ' After a successful save, a new dataset holding one empty row replaces the
                ' controller's dataset, so the form shows a blank record for the same parent.
                m_Controller.DataSet = New eaMaintenanceOccursDataSet
                Deklarit.Practices.CompositeUI.DataSetUtil.AddEmptyRow(m_Controller.DataSet)
                ChangeBinding()

                'Rebind the current row
                Me.m_CurrentRow = m_Controller.DataSet.eaMaintenanceOccurs.Item(0)
                Deklarit.Practices.CompositeUI.DataSetUtil.CopyForeignKeyValues(Me.m_CurrentRow, Me.m_ForeignKeys)

                SetFocusInFirstField()
            End If

        End If

    End Sub
  <Deklarit.Practices.CompositeUI.LocalCommandHandler("DeleteInstance")> _
  Public Sub Delete(ByVal sender As Object, ByVal e As System.EventArgs)


        If InValidState() Then

            Dim row As DataRow
            ' Every row is marked deleted and then persisted by Update, and the dialog closes only
            ' if Update reports success.
            For Each row In Me.dseaMaintenanceOccursDataSet1.eaMaintenanceOccurs.Rows
                row.Delete()
            Next

            If m_Controller.Update(Me) Then
                Me.ParentForm.DialogResult = DialogResult.OK
            End If
        End If
    End Sub

    Public Sub ResumeBindingPostUpdate() Implements Deklarit.Practices.CompositeUI.IBusinessComponentUserControl.ResumeBindingPostUpdate
        If Me.dseaMaintenanceOccursDataSet1.eaMaintenanceOccurs.Rows.Count = 0 Then
            'no row
        Else
            ' A saved insert now exists in the store, so the control and the helper both switch to
            ' Edit and the form setup is reapplied.
            If m_BaseMethods.IsInsert Then
                m_Mode = Deklarit.Practices.CompositeUI.DeklaritMode.Edit
                m_BaseMethods.Mode = m_Mode

                'turn on delete handler
                m_BaseMethods.FormLoadStyle()
            End If
        End If
    End Sub

    ''' <summary>
    ''' True only when the work item is active, pending edits commit, and either the mode is Delete
    ''' or the validator has no errors. An inactive work item reaches no Return, so the function
    ''' yields False. Example: not Delete and HasErrors True gives False, while Delete with errors
    ''' gives True, so an invalid record can still be deleted.
    ''' </summary>
    Private Function InValidState() As Boolean
        If Me.m_Controller.WorkItem.Status = Microsoft.Practices.CompositeUI.WorkItemStatus.Active Then
            If GenericFormClass.EndEditBindingSource(Me.bindingSourceeaMaintenanceOccurs, Me.m_Controller.WorkItem, Me) Then
                ' IIf returns Object, which is converted back to Boolean here.
                Return IIf((Not m_BaseMethods.IsDelete) AndAlso Me.errorProviderValidator1.HasErrors, False, True)
            Else
                Return False
            End If
        End If
    End Function

    Private Sub ShowMessage(ByVal msg As String)
        System.Windows.Forms.MessageBox.Show(msg, m_FrameworkDescription, MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

  <Deklarit.Practices.CompositeUI.LocalCommandHandler("NeweaMaintenance")> _
  Public Sub NeweaMaintenanceHandler(ByVal sender As Object, ByVal e As System.EventArgs)
    If InValidState() Then
      ' Pending edits are committed first, so the controller receives an up-to-date m_CurrentRow.
      m_Controller.NeweaMaintenance(m_CurrentRow)
    End If
  End Sub
  <Deklarit.Practices.CompositeUI.LocalCommandHandler("VieweaMaintenance")> _
  Public Sub VieweaMaintenanceHandler(ByVal sender As Object, ByVal e As System.EventArgs)
    If InValidState() Then
      m_Controller.VieweaMaintenance(m_CurrentRow)
    End If
  End Sub


    Private Sub SetNullItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' The helper uses m_CurrentRow to clear the field that the clicked menu item refers to.
        m_BaseMethods.SetNullItemClickBase(sender, m_CurrentRow)
    End Sub
    Private Sub contextMenu1_Popup(ByVal sender As System.Object, ByVal e As System.EventArgs)
        m_BaseMethods.ContextMenu1PopupBase(contextMenu1, m_CurrentRow)
    End Sub

  Private Sub mouseEnter_Text(ByVal sender As System.Object, ByVal e As System.EventArgs)
    m_BaseMethods.MouseEnterTextBase(toolTip1, m_CurrentRow, sender)
  End Sub
  Private Sub numericEditor_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs)
    ' The cast assumes this handler is attached only to numeric editors; selecting all the text
    ' means typing replaces the whole value.
    Dim currentTextEditor As Infragistics.Win.UltraWinEditors.UltraNumericEditor = CType(sender, Infragistics.Win.UltraWinEditors.UltraNumericEditor)
    currentTextEditor.SelectAll()
  End Sub


End Class
End Namespace
