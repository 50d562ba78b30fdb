Imports System.ComponentModel
Imports Microsoft.Practices.CompositeUI
Imports Microsoft.Practices.CompositeUI.SmartParts
Imports Microsoft.Practices.ObjectBuilder
Imports Deklarit.Practices.CompositeUI
Imports Deklarit.Practices.CompositeUI.BuilderStrategies
Imports DeklaritLibrary

Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinEditors
Imports Infragistics.Win.Misc
Imports Deklarit.Win
Imports ZenlaRix

Namespace SmartParts

    <SmartPart()> _
    Public Class [eaMobileMaintenanceFormUserControl]
        Inherits System.Windows.Forms.UserControl
        Implements IBusinessComponentUserControl

        '  Data Declarations
        Private m_Controller As NetAdvantage.Controllers.eaMobileMaintenanceController
        Private dseaMobileMaintenanceDataSet1 As eaMobileMaintenanceDataSet
        Private m_BaseMethods As GenericFormClass
        Private m_FrameworkDescription As String = StringResources.eaMobileMaintenanceDescription
        Private m_CurrentRow As eaMobileMaintenanceDataSet.eaMobileMaintenanceRow
        Private m_Mode As Deklarit.Practices.CompositeUI.DeklaritMode
        Private m_DataGrids As New ArrayList
        Private m_FirstLevelName As String = "eaMobileMaintenance"
        Private m_AutoNumber As Boolean = True
        Private m_ForeignKeys As DataRow

        Public Sub New()
            MyBase.New()

            ' This call is required by the Windows Form Designer.
            InitializeComponent()
            Localize()
            SetSize()
        End Sub

        '**Do not remove the comment below
        '**Localization zone

        Private Sub Localize()
            Me.label1MobileMaintenanceAssetNo.Text = StringResources.eaMobileMaintenanceMobileMaintenanceAssetNoDescription
            Me.label1MobileMaintenanceNotes.Text = StringResources.eaMobileMaintenanceMobileMaintenanceNotesDescription
            Me.label1MobileMaintenanceCompletionDate.Text = StringResources.eaMobileMaintenanceMobileMaintenanceCompletionDateDescription
            Me.label1ConditionID.Text = StringResources.eaMobileMaintenanceConditionIDDescription
            Me.label1ContactID.Text = StringResources.eaMobileMaintenanceContactIDDescription
        End Sub

        Private Sub SetSize()

        End Sub

        <CreateNew()> _
        <Browsable(False)> _
        Public Property eaMobileMaintenanceController() As NetAdvantage.Controllers.eaMobileMaintenanceController
            Get
                Return m_Controller
            End Get
            Set(ByVal Value As NetAdvantage.Controllers.eaMobileMaintenanceController)
                m_Controller = Value
            End Set
        End Property

        Public Property Mode() As Deklarit.Practices.CompositeUI.DeklaritMode Implements IBusinessComponentUserControl.Mode
            Get
                Return m_Mode
            End Get
            Set(ByVal Value As Deklarit.Practices.CompositeUI.DeklaritMode)
                m_Mode = Value
            End Set
        End Property

        <OnBuiltUp()> Public Sub RegisterUserControls() Implements IBusinessComponentUserControl.RegisterUserControls
        End Sub

        Private Sub eaMobileMaintenanceFormUserControl_Load(ByVal sender As System.Object, ByVal e As System.EventArgs)
            Text = StringResources.eaMobileMaintenanceDescription
            errorProvider1.ContainerControl = Me
        End Sub

        ''' <summary>
        ''' Call only after eaMobileMaintenanceController is set, because ChangeBinding and RegisterBindingSources
        ''' both read it. ChangeBinding swaps in the controller's dataset before GenericFormClass is
        ''' built from dseaMobileMaintenanceDataSet1, so the helper sees the bound data.
        ''' </summary>
        Public Sub Initialize(ByVal mode As Deklarit.Practices.CompositeUI.DeklaritMode, ByVal foreignKeys As System.Data.DataRow, ByVal isCopy As Boolean) Implements Deklarit.Practices.CompositeUI.IBusinessComponentUserControl.Initialize

            Dim keyPropertyName As String
            ChangeBinding()
            m_ForeignKeys = foreignKeys
            RegisterBindingSources()
            m_Mode = mode
            m_BaseMethods = New GenericFormClass(Me.m_FrameworkDescription, m_FirstLevelName, "eaMobileMaintenance", m_Mode, Me.dseaMobileMaintenanceDataSet1, Me.dseaMobileMaintenanceDataSet1.eaMobileMaintenance.Columns, Me.Controls, m_DataGrids, Me.m_AutoNumber)
            m_BaseMethods.FormLoadStyle()

            ' Update, Delete, View and Copy show the record that the controller's dataset already holds;
            ' an empty table makes this index throw.
            If m_BaseMethods.IsUpdate OrElse m_BaseMethods.IsDelete() OrElse m_BaseMethods.IsSelect() OrElse isCopy Then
                m_CurrentRow = Me.dseaMobileMaintenanceDataSet1.eaMobileMaintenance(0)
            End If
            If m_BaseMethods.IsInsert() AndAlso Not isCopy Then
                ' In a plain insert, AddNew creates the working row. Each column filled from the parent's
                ' foreign keys is made read-only and hidden with its label, so the user cannot change the link.
                m_CurrentRow = DirectCast(Me.bindingSourceeaMobileMaintenance.AddNew, DataRowView).Row
                For Each keyPropertyName In Deklarit.Practices.CompositeUI.DataSetUtil.CopyForeignKeyValues(m_CurrentRow, foreignKeys)
                    Me.m_BaseMethods.SetReadOnly(keyPropertyName, True)
                    Me.m_BaseMethods.GetLabelControl(keyPropertyName).Visible = False
                    Me.m_BaseMethods.GetControl(keyPropertyName).Visible = False
                Next
            End If
            SetFocusInFirstField()
        End Sub

        Private Sub SetFocusInFirstField()
            textMobileMaintenanceAssetNo.Focus()
        End Sub

#Region "Standard Methods"

        '       Create and register the binding sources
        Private Sub RegisterBindingSources()

            If Not m_Controller.WorkItem.Items.Contains("eaMobileMaintenance|eaMobileMaintenance") Then
                m_Controller.WorkItem.Items.Add(bindingSourceeaMobileMaintenance, "eaMobileMaintenance|eaMobileMaintenance")
            End If

        End Sub

        Public Sub ChangeBinding() Implements IBusinessComponentUserControl.ChangeBinding
            bindingSourceeaMobileMaintenance.DataSource = m_Controller.DataSet
            Me.dseaMobileMaintenanceDataSet1 = m_Controller.DataSet
        End Sub

        <LocalCommandHandler("Close")> _
        Public Sub Close(ByVal sender As Object, ByVal e As System.EventArgs)
            If (InValidState()) Then
                Me.ParentForm.DialogResult = DialogResult.OK
            End If
        End Sub

        '****************************
        '                           *
        '   Update and Save Data    *
        '                           *
        '****************************
        <LocalCommandHandler("Save")> _
        Public Sub [Save](ByVal sender As Object, ByVal e As System.EventArgs)
            If (InValidState()) Then
                m_Controller.Update(Me)
            End If
        End Sub

        <LocalCommandHandler("SaveAndClose")> _
        Public Sub SaveAndClose(ByVal sender As Object, ByVal e As System.EventArgs)
            If (InValidState()) Then
                If (m_Controller.Update(Me)) Then
                    Me.ParentForm.DialogResult = DialogResult.OK
                End If
            End If
        End Sub

        <LocalCommandHandler("SaveAndNew")> _
        Public Sub SaveAndNew(ByVal sender As Object, ByVal e As System.EventArgs)
            If (InValidState()) Then
                If (m_Controller.Update(Me)) Then
                    m_Controller.DataSet = New eaMobileMaintenanceDataSet
                    DataSetUtil.AddEmptyRow(m_Controller.DataSet)
                    ChangeBinding()
                    m_CurrentRow = m_Controller.DataSet.eaMobileMaintenance(0)
                    DataSetUtil.CopyForeignKeyValues(m_CurrentRow, m_ForeignKeys)
                    SetFocusInFirstField()
                End If
            End If
        End Sub

        <LocalCommandHandler("DeleteInstance")> _
        Public Sub Delete(ByVal sender As Object, ByVal e As System.EventArgs)
            If (InValidState()) Then
                For Each row As DataRow In Me.dseaMobileMaintenanceDataSet1.eaMobileMaintenance.Rows
                    row.Delete()
                Next
                If (m_Controller.Update(Me)) Then
                    Me.ParentForm.DialogResult = DialogResult.OK
                End If
            End If
        End Sub

        Public Sub ResumeBindingPostUpdate() Implements IBusinessComponentUserControl.ResumeBindingPostUpdate
            If Me.dseaMobileMaintenanceDataSet1.eaMobileMaintenance.Rows.Count > 0 Then
                If m_BaseMethods.IsInsert() Then
                    m_Mode = DeklaritMode.AddNewInstance
                    m_BaseMethods.Mode = m_Mode
                    m_BaseMethods.FormLoadStyle()
                End If
            End If
        End Sub

#End Region

#Region "Helper Methods"

        ' The method checks whether the current form data is in a correct
        ' state that allows the OK button to close the form and save 
        ' changes. In the event handler of the OK button, write 
        ' 'DialogResult = DialogResult.OK if InValidState is True.
        '
        Private Function InValidState() As Boolean
            Dim result As Boolean

            If (Me.m_Controller.WorkItem.Status = WorkItemStatus.Active) Then
                If (GenericFormClass.EndEditBindingSource(Me.bindingSourceeaMobileMaintenance, m_Controller.WorkItem, Me)) Then

                    result = Not (Not m_BaseMethods.IsDelete() AndAlso Me.errorProviderValidator1.HasErrors)

                    Return result
                Else
                    Return False
                End If
            Else
                Return False
            End If

        End Function

        Private Sub ShowMessage(ByVal msg As String)
            MessageBox.Show(msg, m_FrameworkDescription, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Sub


#End Region

#Region "NULL handling"

        Private Sub SetNullItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
            m_BaseMethods.SetNullItemClickBase(sender, m_CurrentRow)
        End Sub

        Private Sub contextMenu1_Popup(ByVal sender As System.Object, ByVal e As System.EventArgs)
            m_BaseMethods.ContextMenu1PopupBase(Me.contextMenu1, m_CurrentRow)
        End Sub

#End Region

        Private Sub mouseEnter_Text(ByVal sender As System.Object, ByVal e As System.EventArgs)
            m_BaseMethods.MouseEnterTextBase(Me.toolTip1, m_CurrentRow, sender)
        End Sub

        Private Sub numericEditor_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs)
            Dim numericEditor As UltraNumericEditor = CType(sender, UltraNumericEditor)
            numericEditor.SelectAll()
        End Sub

        'Prompt Property Changes

        Private Sub CallPrompteaConditionConditionID(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinEditors.EditorButtonEventArgs)
            Dim preferencesFilter As String
            Dim foreignRow As DataRow = Nothing

            preferencesFilter = ""
            Dim result As DataRow
            result = eaMobileMaintenanceController.SelecteaConditionConditionID(preferencesFilter, foreignRow)

            UpdateValueseaConditionConditionID(result)
        End Sub

        Private Sub CallVieweaConditionConditionID(ByVal sender As System.Object, ByVal e As System.EventArgs)
            Dim result As DataRow = m_Controller.ShoweaConditionConditionID(m_CurrentRow)

            UpdateValueseaConditionConditionID(result)
        End Sub

        'Update value in some columns based on selection in help form.
        '
        Private Sub UpdateValueseaConditionConditionID(ByVal result As DataRow)

            If Not result Is Nothing Then

                CType(bindingSourceeaMobileMaintenance.Current, DataRowView).Row.Item("ConditionID") = result.Item("ConditionID")

                bindingSourceeaMobileMaintenance.ResetCurrentItem()

            End If

        End Sub


        'Prompt Property Changes

        Private Sub CallPromptxContactsContactID(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinEditors.EditorButtonEventArgs)
            Dim preferencesFilter As String
            Dim foreignRow As DataRow = Nothing

            preferencesFilter = ""
            Dim result As DataRow
            result = eaMobileMaintenanceController.SelectxContactsContactID(preferencesFilter, foreignRow)

            UpdateValuesxContactsContactID(result)
        End Sub

        Private Sub CallViewxContactsContactID(ByVal sender As System.Object, ByVal e As System.EventArgs)
            Dim result As DataRow = m_Controller.ShowxContactsContactID(m_CurrentRow)

            UpdateValuesxContactsContactID(result)
        End Sub

        'Update value in some columns based on selection in help form.
        '
        Private Sub UpdateValuesxContactsContactID(ByVal result As DataRow)

            If Not result Is Nothing Then

                CType(bindingSourceeaMobileMaintenance.Current, DataRowView).Row.Item("ContactID") = result.Item("ContactID")

                bindingSourceeaMobileMaintenance.ResetCurrentItem()

            End If

        End Sub

    End Class
End Namespace
