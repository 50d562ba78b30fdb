Option Explicit On 

Imports Deklarit.Practices.CompositeUI
Imports NetAdvantage.Controllers
Imports DeklaritLibrary
Imports ZenlaRix
Namespace SmartParts

	<Microsoft.Practices.CompositeUI.SmartParts.SmartPart()> _
	Public Class eaMobileAuditFormUserControl

		Inherits System.Windows.Forms.UserControl
		Implements IBusinessComponentUserControl

		Private m_Controller As eaMobileAuditController
		Private dseaMobileAuditDataSet1 As eaMobileAuditDataSet
		Private m_BaseMethods As GenericFormClass
		Private m_FrameworkDescription As String = StringResources.eaMobileAuditDescription

		Private m_CurrentRow As eaMobileAuditDataSet.eaMobileAuditRow
		Private m_Mode As Deklarit.Practices.CompositeUI.DeklaritMode

		Private m_DataGrids As New ArrayList
		Private m_FirstLevelName As String = "eaMobileAudit"
		Private m_AutoNumber As Boolean = True
		Private m_ForeignKeys As DataRow

		Public Sub New()
			MyBase.New()
			' This call is required by the Windows Form Designer.
			InitializeComponent()
			' Add any initialization after the InitializeComponent() call.
			Localize() 'Define the description of the controls
			SetSize()
		End Sub

		Private Sub Localize()
			Me.label1MobileAuditAssetNo.Text = StringResources.eaMobileAuditMobileAuditAssetNoDescription
			Me.label1MobileAuditTypeID.Text = StringResources.eaMobileAuditMobileAuditTypeIDDescription
			Me.label1MobileAuditSiteCode.Text = StringResources.eaMobileAuditMobileAuditSiteCodeDescription
			Me.label1MobileAuditLocationCode.Text = StringResources.eaMobileAuditMobileAuditLocationCodeDescription
		End Sub

		'Defines the size of each control
		Private Sub SetSize()
		End Sub

		<Microsoft.Practices.ObjectBuilder.CreateNew()> _
		<System.ComponentModel.Browsable(False)> _
		Public Property eaMobileAuditController() As NetAdvantage.Controllers.eaMobileAuditController
			Get
				Return m_Controller
			End Get
			Set(ByVal Value As NetAdvantage.Controllers.eaMobileAuditController)
				m_Controller = Value
			End Set
		End Property

		Public Property Mode() As Deklarit.Practices.CompositeUI.DeklaritMode Implements IBusinessComponentUserControl.Mode
			Get
				Return Me.m_Mode
			End Get
			Set(ByVal Value As Deklarit.Practices.CompositeUI.DeklaritMode)
				m_Mode = Value
			End Set
		End Property
		<Deklarit.Practices.CompositeUI.BuilderStrategies.OnBuiltUp()> _
		Public Sub RegisterUserControls() Implements IBusinessComponentUserControl.RegisterUserControls

		End Sub

		Private Sub eaMobileAuditFormUserControl_Load(ByVal sender As Object, ByVal e As System.EventArgs)

			' Scenario: Form Controls Fixed Text
			Me.Text = StringResources.eaMobileAuditDescription
			' Set at load so the error provider resolves its container to this control.
			errorProvider1.ContainerControl = Me

		End Sub

		Public Sub Initialize(ByVal mode As Deklarit.Practices.CompositeUI.DeklaritMode, ByVal foreignKeys As DataRow, ByVal isCopy As Boolean) Implements IBusinessComponentUserControl.Initialize
			' Must run first: it points the data set field at the controller's DataSet, which the
			' next steps and GenericFormClass read. The controller must already be set here.
			ChangeBinding()
			' Kept so SaveAndNew can copy the same parent keys into each following new record.
			m_ForeignKeys = foreignKeys
			RegisterBindingSources()
			Me.m_Mode = mode
			m_BaseMethods = New GenericFormClass(m_FrameworkDescription, m_FirstLevelName, "eaMobileAudit", m_Mode, Me.dseaMobileAuditDataSet1, dseaMobileAuditDataSet1.eaMobileAudit.Columns, Me.Controls, Me.m_DataGrids, m_AutoNumber)

			m_BaseMethods.FormLoadStyle()
			' These modes expect the controller's DataSet to already hold the record at row 0; an
			' empty table throws here.
			If m_BaseMethods.IsUpdate OrElse m_BaseMethods.IsDelete OrElse m_BaseMethods.IsSelect OrElse isCopy Then
				'Retrieve original data from the database.
				Me.m_CurrentRow = dseaMobileAuditDataSet1.eaMobileAudit(0)
			End If

			If m_BaseMethods.IsInsert AndAlso Not isCopy Then
				' Cause an empty row to be added
				Me.m_CurrentRow = CType(Me.bindingSourceeaMobileAudit.AddNew, DataRowView).Row

				' Copy foreign key values from parent table
				Dim fk As String
				' The returned names are the columns filled from the parent row. They are made
				' read-only and hidden so the parent link cannot be edited.
				For Each fk In Deklarit.Practices.CompositeUI.DataSetUtil.CopyForeignKeyValues(Me.m_CurrentRow, foreignKeys)
					' Make foreign key columns ReadOnly
					m_BaseMethods.SetReadOnly(fk, True)
					m_BaseMethods.GetLabelControl(fk).Visible = False
					m_BaseMethods.GetControl(fk).Visible = False
				Next
			End If
			SetFocusInFirstField()
		End Sub

		Private Sub SetFocusInFirstField()
			textMobileAuditAssetNo.Focus()
		End Sub

		'Registers the bindingsources into the workitem, so they can be accesed by an Error Handling Control
		Private Sub RegisterBindingSources()
			' Register the items in the WorkItem so they are accessable to the service implementations
			If Not Me.m_Controller.WorkItem.Items.Contains("eaMobileAudit|eaMobileAudit") Then
				Me.m_Controller.WorkItem.Items.Add(Me.bindingSourceeaMobileAudit, "eaMobileAudit|eaMobileAudit")
			End If
		End Sub

		Public Sub ChangeBinding() Implements IBusinessComponentUserControl.ChangeBinding
			Me.bindingSourceeaMobileAudit.DataSource = Me.m_Controller.DataSet
			Me.dseaMobileAuditDataSet1 = Me.m_Controller.DataSet
		End Sub

		<LocalCommandHandler("Close")> _
		Public Sub Close(ByVal sender As Object, ByVal e As System.EventArgs)
			' Close commits pending edits but does not save them.
			If InvalidState() Then
				Me.ParentForm.DialogResult = DialogResult.OK
			End If
		End Sub

		<LocalCommandHandler("Save")> _
		Public Sub Save(ByVal sender As Object, ByVal e As System.EventArgs)
			If InvalidState() Then
				m_Controller.Update(Me)
			End If
		End Sub

		<LocalCommandHandler("SaveAndClose")> _
		Public Sub SaveAndClose(ByVal sender As Object, ByVal e As System.EventArgs)
			If InvalidState() Then
				' The dialog closes only when the update reports success; on failure the user
				' stays on the form.
				If m_Controller.Update(Me) Then
					Me.ParentForm.DialogResult = DialogResult.OK
				End If
			End If
		End Sub

		<LocalCommandHandler("SaveAndNew")> _
		Public Sub SaveAndNew(ByVal sender As Object, ByVal e As System.EventArgs)
			If InvalidState() Then
				If m_Controller.Update(Me) Then
					'After an update a new DataSet should be created because a refresh of the current
					'DataSet may not return all the necessary parent keys once the base table replicates
					'to another database. This new DataSet is merged to the WorkItem's one.
					m_Controller.DataSet = New eaMobileAuditDataSet
					' Row 0 read two lines below exists only because this adds it.
					Deklarit.Practices.CompositeUI.DataSetUtil.AddEmptyRow(m_Controller.DataSet)

					ChangeBinding()
					Me.m_CurrentRow = m_Controller.DataSet.eaMobileAudit(0)
					Deklarit.Practices.CompositeUI.DataSetUtil.CopyForeignKeyValues(Me.m_CurrentRow, m_ForeignKeys)
					SetFocusInFirstField()
				End If
			End If
		End Sub

		<LocalCommandHandler("DeleteInstance")> _
		Public Sub Delete(ByVal sender As Object, ByVal e As System.EventArgs)
			'Every workaround done in Save should be done here too
			If InvalidState() Then
				' Marks every row deleted; InValidState ignores validation errors in delete mode,
				' so invalid rows can still be deleted.
				For Each row As DataRow In dseaMobileAuditDataSet1.eaMobileAudit.Rows
					row.Delete()
				Next
				If m_Controller.Update(Me) Then
					Me.ParentForm.DialogResult = DialogResult.OK
				End If
			End If
		End Sub

		'Method invoked after the update of the database. This is where the DataSet returned by
		'the business object is resumed.
		Public Sub ResumeBindingPostUpdate() Implements IBusinessComponentUserControl.ResumeBindingPostUpdate
			If (dseaMobileAuditDataSet1.eaMobileAudit.Rows.Count > 0) Then
				' After a successful insert the record exists, so switching to SimpleEdit makes
				' the next Save update it instead of inserting again.
				If Me.m_BaseMethods.IsInsert Then
					Me.m_Mode = Deklarit.Practices.CompositeUI.DeklaritMode.SimpleEdit
					Me.m_BaseMethods.Mode = Me.m_Mode
					Me.m_BaseMethods.FormLoadStyle()
				End If
			End If
		End Sub

		''' <summary>
		''' Despite the name, returns True only when the state is usable: the work item is active,
		''' pending edits were committed, and either this is a delete or the validator reports no
		''' errors.
		''' </summary>
		Private Function InValidState() As Boolean
			If m_Controller.WorkItem.Status = Microsoft.Practices.CompositeUI.WorkItemStatus.Active Then
				If GenericFormClass.EndEditBindingSource(bindingSourceeaMobileAudit, m_Controller.WorkItem, Me) Then
					Return ((m_BaseMethods.IsDelete OrElse Not Me.errorProviderValidator1.HasErrors))
				End If
			End If
			Return False
		End Function

		Private Sub ShowMessage(ByVal msg As String)
			MessageBox.Show(msg, m_FrameworkDescription, System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Information)
		End Sub

		Private Sub SetNullItem_Click(ByVal sender As Object, ByVal e As System.EventArgs)
			m_BaseMethods.SetNullItemClickBase(sender, m_CurrentRow)
		End Sub

		Private Sub contextMenu1_Popup(ByVal sender As Object, ByVal e As System.EventArgs)
			m_BaseMethods.ContextMenu1PopupBase(contextMenu1, m_CurrentRow)
		End Sub

		Private Sub mouseEnter_Text(ByVal sender As Object, ByVal e As System.EventArgs)
			m_BaseMethods.MouseEnterTextBase(toolTip1, m_CurrentRow, sender)
		End Sub

		Private Sub numericEditor_Enter(ByVal sender As Object, ByVal e As System.EventArgs)
			Dim editor As Infragistics.Win.UltraWinEditors.UltraNumericEditor = CType(sender, Infragistics.Win.UltraWinEditors.UltraNumericEditor)
			' Selecting the whole value lets typing replace it instead of inserting into the mask.
			editor.SelectAll()
		End Sub

	End Class

End Namespace
