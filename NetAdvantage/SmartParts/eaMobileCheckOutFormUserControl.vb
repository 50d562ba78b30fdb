' Provides a smart part for editing one mobile check-out record through a dataset owned by an
' injected controller. Initialize binds the controller's dataset, registers the binding source
' with the WorkItem and builds a GenericFormClass helper for the current mode. It then picks the
' edited row: the existing first row, or a new row that takes the parent's foreign keys. The
' command handlers check InValidState first, then ask the controller to Update and set the parent
' form's DialogResult. m_CurrentRow and m_BaseMethods are shared with the context menu, tooltip
' and contact lookup handlers, so Initialize must run before any of them.
Imports System.Resources
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid
Imports System.ComponentModel
Imports DeKlarit.Win.Helper
Imports NetAdvantage.Controllers
Imports Deklarit.Practices.CompositeUI
Imports Microsoft.Practices.CompositeUI
Imports Deklarit.Win
Imports Microsoft.Practices.CompositeUI.Commands
Imports Microsoft.Practices.CompositeUI.EventBroker
Imports Microsoft.Practices.CompositeUI.SmartParts
Imports Microsoft.Practices.ObjectBuilder
Imports Infragistics.Win.UltraWinEditors
Imports Infragistics.Win.Misc
Imports Deklarit.Framework
Imports NetAdvantage.Services
Imports Microsoft.Practices.CompositeUI.UIElements
Imports ZenlaRix


Namespace SmartParts

    <SmartPart()> _
    Partial Public Class eaMobileCheckOutFormUserControl
        Implements Deklarit.Practices.CompositeUI.IBusinessComponentUserControl

        ''' <summary>
        ''' Localize needs InitializeComponent to have created the labels first, or the assignments
        ''' would hit Nothing.
        ''' </summary>
        Public Sub New()
            MyBase.New()

            'This call is required by the Windows Form Designer.
            InitializeComponent()

            'Add any initialization after the InitializeComponent() call
            Localize()
            SetSize()
        End Sub

        Private Sub Localize()
            ' Resource strings replace the designer's label text at run time.
            Me.label1ContactID.Text = StringResources.eaMobileCheckOutContactIDDescription

            Me.label1MobileCheckOutAssetNo.Text = StringResources.eaMobileCheckOutMobileCheckOutAssetNoDescription

            Me.label1MobileCheckOutDueDate.Text = StringResources.eaMobileCheckOutMobileCheckOutDueDateDescription

        End Sub

        Private Sub SetSize()
        End Sub

#Region "Data Objects"

        ''' <summary>
        ''' Set through the eaMobileCheckOutController property by the builder; Initialize and every
        ''' command handler read it.
        ''' </summary>
        Private m_Controller As eaMobileCheckOutController
        ''' <summary>
        ''' Replaced by ChangeBinding with the controller's dataset, so it is not the designer's
        ''' instance after Initialize.
        ''' </summary>
        Private dseaMobileCheckOutDataSet1 As eaMobileCheckOutDataSet
        Private m_BaseMethods As GenericFormClass
        Private m_FrameworkDescription As String = StringResources.eaMobileCheckOutDescription
        ''' <summary>
        ''' The row being edited; the context menu, null-item, tooltip and contact view handlers all
        ''' receive it.
        ''' </summary>
        Private m_CurrentRow As eaMobileCheckOutDataSet.eaMobileCheckOutRow
        Private m_Mode As DeklaritMode
        Private m_DataGrids As New ArrayList
        Private m_FirstLevelName As String = "eaMobileCheckOut"
        Private m_AutoNumber As Boolean = True
        ''' <summary>
        ''' Kept so SaveAndNew can copy the same parent keys onto each fresh row.
        ''' </summary>
        Private m_ForeignKeys As DataRow
#End Region

#Region "Data Access"

        ''' <summary>
        ''' CreateNew makes ObjectBuilder create a new controller and inject it when the control is
        ''' built; Browsable(False) hides it from the designer property grid.
        ''' </summary>
        <CreateNew()> _
        <Browsable(False)> _
        Public Property eaMobileCheckOutController() As eaMobileCheckOutController
            Get
                Return Me.m_Controller
            End Get
            Set(ByVal Value As eaMobileCheckOutController)
                Me.m_Controller = Value
            End Set
        End Property

#End Region

#Region "Public Methods"

        ''' <summary>
        ''' The setter only stores the field; unlike ResumeBindingPostUpdate, it does not pass the
        ''' new mode to m_BaseMethods.
        ''' </summary>
        Public Property Mode() As DeklaritMode Implements Deklarit.Practices.CompositeUI.IBusinessComponentUserControl.Mode
            Get
                Return m_Mode
            End Get
            Set(ByVal value As DeklaritMode)
                m_Mode = value
            End Set
        End Property

        <Deklarit.Practices.CompositeUI.BuilderStrategies.OnBuiltUp()> _
        Public Sub RegisterUserControls() Implements IBusinessComponentUserControl.RegisterUserControls
        End Sub

        Private Sub eaMobileCheckOutFormUserControl_Load(ByVal sender As Object, ByVal e As EventArgs)
            Me.Text = StringResources.eaMobileCheckOutDescription
            ' Lets the error provider place its icons on this control's child controls.
            Me.errorProvider1.ContainerControl = Me
        End Sub

        ''' <summary>
        ''' Call only after eaMobileCheckOutController is set, because ChangeBinding and RegisterBindingSources
        ''' both read it. ChangeBinding swaps in the controller's dataset before GenericFormClass is
        ''' built from dseaMobileCheckOutDataSet1, so the helper sees the bound data.
        ''' </summary>
        Public Sub Initialize(ByVal mode As Deklarit.Practices.CompositeUI.DeklaritMode, ByVal foreignKeys As System.Data.DataRow, ByVal isCopy As Boolean) Implements Deklarit.Practices.CompositeUI.IBusinessComponentUserControl.Initialize

            Dim keyPropertyName As String
            ChangeBinding()
            ' Stored before any row is chosen, because SaveAndNew reuses these keys later.
            m_ForeignKeys = foreignKeys
            RegisterBindingSources()
            m_Mode = mode
            ' The helper gets the columns and the control collection so it can style and look up
            ' fields by property name.
            m_BaseMethods = New GenericFormClass(Me.m_FrameworkDescription, m_FirstLevelName, "eaMobileCheckOut", m_Mode, Me.dseaMobileCheckOutDataSet1, Me.dseaMobileCheckOutDataSet1.eaMobileCheckOut.Columns, Me.Controls, m_DataGrids, Me.m_AutoNumber)
            m_BaseMethods.FormLoadStyle()

            ' Update, Delete, View and Copy show the record that the controller's dataset already holds;
            ' an empty table makes this index throw.
            If m_BaseMethods.IsUpdate OrElse m_BaseMethods.IsDelete() OrElse m_BaseMethods.IsSelect() OrElse isCopy Then
                m_CurrentRow = Me.dseaMobileCheckOutDataSet1.eaMobileCheckOut(0)
            End If
            ' Copy mode keeps row 0 from above; only a real insert adds a row. Each key name that
            ' CopyForeignKeyValues returns is fixed by the parent, so that field is made read-only
            ' and its label and control are hidden.
            If m_BaseMethods.IsInsert() AndAlso Not isCopy Then
                m_CurrentRow = DirectCast(Me.bindingSourceeaMobileCheckOut.AddNew, DataRowView).Row
                For Each keyPropertyName In Deklarit.Practices.CompositeUI.DataSetUtil.CopyForeignKeyValues(m_CurrentRow, foreignKeys)
                    Me.m_BaseMethods.SetReadOnly(keyPropertyName, True)
                    Me.m_BaseMethods.GetLabelControl(keyPropertyName).Visible = False
                    Me.m_BaseMethods.GetControl(keyPropertyName).Visible = False
                Next
            End If
            SetFocusInFirstField()
        End Sub

        Private Sub SetFocusInFirstField()
            Me.textContactID.Focus()
        End Sub

        Private Sub RegisterBindingSources()
            ' The key check registers the binding source only once per WorkItem, even if
            ' Initialize runs again.
            If Not Me.eaMobileCheckOutController.WorkItem.Items.Contains("eaMobileCheckOut|eaMobileCheckOut") Then
                Me.eaMobileCheckOutController.WorkItem.Items.Add(Me.bindingSourceeaMobileCheckOut, "eaMobileCheckOut|eaMobileCheckOut")
            End If
        End Sub

        Public Sub ChangeBinding() Implements IBusinessComponentUserControl.ChangeBinding
            ' The binding source is pointed at the new dataset before the field is swapped, so
            ' bound controls follow the controller's data.
            bindingSourceeaMobileCheckOut.DataSource = Me.eaMobileCheckOutController.DataSet
            Me.dseaMobileCheckOutDataSet1 = Me.eaMobileCheckOutController.DataSet
        End Sub


        <LocalCommandHandler("Close")> _
        Public Sub Close(ByVal sender As Object, ByVal e As EventArgs)
            ' Setting DialogResult on a modal parent form closes it; nothing is saved here.
            If InValidState() Then
                Me.ParentForm.DialogResult = DialogResult.OK
            End If
        End Sub

        <LocalCommandHandler("Save")> _
        Public Sub Save(ByVal sender As Object, ByVal e As EventArgs)
            If InValidState() Then
                ' The form stays open whatever Update returns.
                Me.eaMobileCheckOutController.Update(Me)
            End If
        End Sub

        <LocalCommandHandler("SaveAndClose")> _
        Public Sub SaveAndClose(ByVal sender As Object, ByVal e As EventArgs)
            If InValidState() Then
                ' The form closes only when Update reports success, so a failed save leaves the
                ' user's input in place.
                If Me.eaMobileCheckOutController.Update(Me) Then
                    Me.ParentForm.DialogResult = DialogResult.OK
                End If
            End If
        End Sub

        <LocalCommandHandler("SaveAndNew")> _
        Public Sub SaveAndNew(ByVal sender As Object, ByVal e As EventArgs)
            If InValidState() Then
                If Me.eaMobileCheckOutController.Update(Me) Then
                    ' A new dataset with one empty row replaces the saved one. After rebinding,
                    ' row 0 becomes current and gets the stored foreign keys. Fields hidden in
                    ' Initialize stay hidden.
                    Me.eaMobileCheckOutController.DataSet = New eaMobileCheckOutDataSet
                    DataSetUtil.AddEmptyRow(Me.eaMobileCheckOutController.DataSet)
                    ChangeBinding()
                    Me.m_CurrentRow = Me.eaMobileCheckOutController.DataSet.eaMobileCheckOut(0)
                    DataSetUtil.CopyForeignKeyValues(m_CurrentRow, m_ForeignKeys)
                    SetFocusInFirstField()
                End If
            End If
        End Sub


        <LocalCommandHandler("DeleteInstance")> _
        Public Sub Delete(ByVal sender As Object, ByVal e As EventArgs)

            If InValidState() Then
                ' Every row is marked for deletion so that Update sends deletes rather than edits.
                For Each row As DataRow In dseaMobileCheckOutDataSet1.eaMobileCheckOut.Rows
                    row.Delete()
                Next
                If Me.eaMobileCheckOutController.Update(Me) Then
                    Me.ParentForm.DialogResult = DialogResult.OK
                End If
            End If

        End Sub

        Public Sub ResumeBindingPostUpdate() Implements IBusinessComponentUserControl.ResumeBindingPostUpdate
            ' After a successful insert, the mode switches to Modified so the next save updates
            ' the stored row instead of inserting again. The form is then re-styled for that mode.
            If dseaMobileCheckOutDataSet1.eaMobileCheckOut.Rows.Count > 0 Then
                If m_BaseMethods.IsInsert() Then
                    m_Mode = DeklaritMode.Modified
                    m_BaseMethods.Mode = m_Mode
                    m_BaseMethods.FormLoadStyle()
                End If
            End If
        End Sub

        Private Function InValidState() As Boolean
            ' Returns False unless the WorkItem is Active and EndEditBindingSource commits the
            ' pending edit. In delete mode, validation errors are ignored, since the record is
            ' being removed.
            If Me.eaMobileCheckOutController.WorkItem.Status = WorkItemStatus.Active Then
                If GenericFormClass.EndEditBindingSource(Me.bindingSourceeaMobileCheckOut, Me.eaMobileCheckOutController.WorkItem, Me) Then

                    Return ( _
                        (m_BaseMethods.IsDelete() OrElse _
                        Not errorProviderValidator1.HasErrors) _
                        )


                End If
            End If

            Return False

        End Function

        Private Sub ShowMessage(ByVal msg As String)
            ' The framework description is used as the caption, as in the form title.
            MessageBox.Show(msg, m_FrameworkDescription, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Sub

#End Region

#Region "GenericFormStrategy"
        Private Sub SetNullItem_Click(ByVal sender As Object, ByVal e As EventArgs)
            ' The null-item and popup handlers act on m_CurrentRow, so they depend on Initialize
            ' having set it.
            m_BaseMethods.SetNullItemClickBase( _
                sender, _
                Me.m_CurrentRow)
        End Sub

        Private Sub contextMenu1_Popup(ByVal sender As Object, ByVal e As EventArgs)
            m_BaseMethods.ContextMenu1PopupBase( _
                contextMenu1, _
                Me.m_CurrentRow)

        End Sub

        Private Sub mouseEnter_Text(ByVal sender As Object, ByVal e As EventArgs)
            m_BaseMethods.MouseEnterTextBase( _
                Me.toolTip1, _
                Me.m_CurrentRow, _
                sender)
        End Sub

        Private Sub numericEditor_Enter(ByVal sender As Object, ByVal e As EventArgs)

            ' Selecting the whole value on entry means typing replaces it; the cast throws if the
            ' handler is attached to any other control type.
            Dim numericEditor As UltraNumericEditor = DirectCast(sender, UltraNumericEditor)
            numericEditor.SelectAll()
        End Sub

        Private Sub CallPromptxContactsContactID(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinEditors.EditorButtonEventArgs)
            Dim filter As String
            Dim currentRow As DataRow = Nothing

            ' Passes an empty filter and no current row, so the lookup gets no context from this
            ' record.
            filter = ""


            Dim result As DataRow = eaMobileCheckOutController.SelectxContactsContactID(filter, currentRow)

            UpdateValuesxContactsContactID(result)

        End Sub

        Private Sub CallViewxContactsContactID(ByVal sender As Object, ByVal e As EventArgs)
            ' The view receives the row being edited; a Nothing result leaves the record
            ' unchanged.
            Dim result As DataRow = Me.m_Controller.ShowxContactsContactID(Me.m_CurrentRow)
            UpdateValuesxContactsContactID(result)

        End Sub

        Private Sub UpdateValuesxContactsContactID(ByVal result As DataRow)
            If Not result Is Nothing Then
                ' Writes to the binding source's current row, not to m_CurrentRow.
                ' ResetCurrentItem then refreshes the bound controls so the new ContactID appears.
                DirectCast(bindingSourceeaMobileCheckOut.Current, DataRowView).Row("ContactID") = result("ContactID")

                Me.bindingSourceeaMobileCheckOut.ResetCurrentItem()

            End If
        End Sub

#End Region

    End Class
End Namespace
