' Provides a Windows Forms smart part that edits a single DiscrepancyStatus row held in the
' controller's dataset. Initialize binds the form to the controller's dataset, registers the
' binding source in the work item and builds a GenericFormClass helper that styles the form for
' the current mode. It then picks the existing first row or adds a new one. Every command handler
' first calls InValidState and leaves saving to the controller's Update. The controller must be
' assigned before Initialize runs, because ChangeBinding and RegisterBindingSources both read it.
Option Explicit On 

Imports Deklarit.Practices.CompositeUI
Imports Deklarit.Practices.CompositeUI.UI.WinForms
Imports Microsoft.Practices.CompositeUI.WinForms

Imports CustomResources
Imports Microsoft.Practices.CompositeUI.Commands
Imports Microsoft.Practices.CompositeUI
Imports Deklarit.Win
Imports Microsoft.Practices.ObjectBuilder
Imports DeKlarit.Win.Helper
Imports Infragistics.Win.UltraWinEditors
Imports Deklarit.Practices.CompositeUI.NetAdvantage.Services
Imports Microsoft.Practices.CompositeUI.SmartParts
Imports ZenlaRix
Imports NetAdvantage.Controllers
Imports System.Resources
Imports System.ComponentModel
Imports Deklarit.Practices.CompositeUI.BuilderStrategies


Namespace SmartParts
<SmartPart()> _
Partial Public Class eaDiscrepancyStatusFormUserControl
    Inherits System.Windows.Forms.UserControl
    Implements IBusinessComponentUserControl
    ''' <summary>
    ''' Supplies the dataset, the work item, Update and the navigation calls used throughout the
    ''' form.
    ''' </summary>
    Private m_Controller As eaDiscrepancyStatusController

    ''' <summary>
    ''' Refers to the controller's dataset once ChangeBinding has run, so it is replaced each time
    ''' ChangeBinding is called.
    ''' </summary>
    Dim dseaDiscrepancyStatusDataSet1 As eaDiscrepancyStatusDataSet
    Private m_BaseMethods As GenericFormClass
    Private m_FrameworkDescription As String = StringResources.eaDiscrepancyStatusDescription
    ''' <summary>
    ''' Holds the row being edited. This is either row 0 of the table for an existing record or the
    ''' row added on insert, and it is passed to the controller and to the GenericFormClass helpers.
    ''' </summary>
    Dim m_CurrentRow As eaDiscrepancyStatusDataSet.DiscrepancyStatusRow
    Private m_Mode As Deklarit.Practices.CompositeUI.DeklaritMode
    Private m_DataGrids As New System.Collections.ArrayList
    Private m_FirstLevelName As String = "DiscrepancyStatus"
    Dim m_AutoNumber As Boolean = True
    ''' <summary>
    ''' Kept from Initialize so that SaveAndNew can copy the same foreign key values into each fresh
    ''' row.
    ''' </summary>
    Dim m_ForeignKeys As DataRow

    Sub New()

        ' Add any initialization after the InitializeComponent() call.
        InitializeComponent()
        Localize()
        SetSize()
    End Sub

    Private Sub Localize()
        Me.label1DiscrepancyStatusDescription.Text = StringResources.eaDiscrepancyStatusDiscrepancyStatusDescriptionDescription
    End Sub
    Private Sub SetSize()
    End Sub

    <Browsable(False)> _
    <CreateNew()> _
    Public Property eaDiscrepancyStatusController() As eaDiscrepancyStatusController
        Get
            Return m_Controller
        End Get
        Set(ByVal value As eaDiscrepancyStatusController)
            m_Controller = value
        End Set
    End Property

    Public Property Mode() As Deklarit.Practices.CompositeUI.DeklaritMode Implements Deklarit.Practices.CompositeUI.IBusinessComponentUserControl.Mode
        Get
            Return m_Mode
        End Get
        Set(ByVal value As Deklarit.Practices.CompositeUI.DeklaritMode)

            m_Mode = value

        End Set
    End Property

    ''' <summary>
    ''' ObjectBuilder calls this after the control is built up; the body is empty.
    ''' </summary>
    <OnBuiltUp()> _
    Public Sub RegisterUserControls() Implements IBusinessComponentUserControl.RegisterUserControls
    End Sub

    Private Sub eaDiscrepancyStatusFormUserControl_Load(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Text = StringResources.eaDiscrepancyStatusDescription
        errorProvider1.ContainerControl = Me

    End Sub


    Public Sub Initialize(ByVal mode As Deklarit.Practices.CompositeUI.DeklaritMode, ByVal foreignKeys As System.Data.DataRow, ByVal isCopy As Boolean) Implements Deklarit.Practices.CompositeUI.IBusinessComponentUserControl.Initialize

        Dim fkKey As String   

        ' ChangeBinding must run first so that GenericFormClass and the row lookup below see the
        ' controller's dataset rather than an earlier one.
        ChangeBinding()

        m_ForeignKeys = foreignKeys
        RegisterBindingSources()

        m_Mode = mode

        m_BaseMethods = New GenericFormClass(m_FrameworkDescription, m_FirstLevelName, "eaDiscrepancyStatus", m_Mode, dseaDiscrepancyStatusDataSet1, Me.dseaDiscrepancyStatusDataSet1.DiscrepancyStatus.Columns, Me.Controls, m_DataGrids, m_AutoNumber)
        m_BaseMethods.FormLoadStyle()

        ' For update, delete, select or copy, the record is expected to be in row 0 already; an
        ' empty table would make this index throw.
        If m_BaseMethods.IsUpdate OrElse m_BaseMethods.IsDelete OrElse m_BaseMethods.IsSelect OrElse isCopy Then
            m_CurrentRow = Me.dseaDiscrepancyStatusDataSet1.DiscrepancyStatus(0)
        End If

        ' A plain insert adds a row through the binding source. Each key name returned by
        ' CopyForeignKeyValues is made read-only and its label and control are hidden, because the
        ' parent fixes that value.
        If m_BaseMethods.IsInsert AndAlso Not isCopy Then
            m_CurrentRow = CType(bindingSourceDiscrepancyStatus.AddNew, DataRowView).Row

            For Each fkKey In Deklarit.Practices.CompositeUI.DataSetUtil.CopyForeignKeyValues(m_CurrentRow, foreignKeys)
                m_BaseMethods.SetReadOnly(fkKey, True)
                m_BaseMethods.GetLabelControl(fkKey).Visible = False
                m_BaseMethods.GetControl(fkKey).Visible = False
            Next
        End If

		SetFocusInFirstField()

    End Sub

	Private Sub SetFocusInFirstField()
		Me.textDiscrepancyStatusDescription.Focus()
	End Sub

  Private Sub RegisterBindingSources()
    ' The check keeps a second Initialize from adding the same binding source under this key
    ' twice.
    If Not m_Controller.WorkItem.Items.Contains("DiscrepancyStatus|DiscrepancyStatus") Then
      m_Controller.WorkItem.Items.Add(Me.bindingSourceDiscrepancyStatus, "DiscrepancyStatus|DiscrepancyStatus")
    End If
  End Sub

  Public Sub ChangeBinding() Implements IBusinessComponentUserControl.ChangeBinding
    Me.bindingSourceDiscrepancyStatus.DataSource = m_Controller.DataSet
    Me.dseaDiscrepancyStatusDataSet1 = m_Controller.DataSet

  End Sub

  <LocalCommandHandler("Close")> _
  Public Sub Close(ByVal sender As Object, ByVal e As System.EventArgs)
    If InValidState() Then
      ' Closes with OK once the edit is valid, without saving.
      Me.ParentForm.DialogResult = DialogResult.OK
    End If
  End Sub

  <LocalCommandHandler("Save")> _
  Public Sub Save(ByVal sender As Object, ByVal e As System.EventArgs)
    If InValidState() Then
      ' The result of Update is ignored, and the form stays open either way.
      m_Controller.Update(Me)
    End If

  End Sub

  <LocalCommandHandler("SaveAndClose")> _
   Public Sub SaveAndClose(ByVal sender As Object, ByVal e As System.EventArgs)
    If InValidState() Then
      If m_Controller.Update(Me) Then
        Me.ParentForm.DialogResult = DialogResult.OK
      End If
    End If
  End Sub

  <LocalCommandHandler("SaveAndNew")> _
  Public Sub SaveAndNew(ByVal sender As Object, ByVal e As System.EventArgs)
    If InValidState() Then
      If m_Controller.Update(Me) Then
        ' After a successful save, this swaps in a new dataset holding one empty row, rebinds to
        ' it and copies the stored foreign keys again, so that entry can continue with a new
        ' record.
        m_Controller.DataSet = New eaDiscrepancyStatusDataSet
        DataSetUtil.AddEmptyRow(m_Controller.DataSet)
        ChangeBinding()
        m_CurrentRow = m_Controller.DataSet.DiscrepancyStatus(0)
        DataSetUtil.CopyForeignKeyValues(m_CurrentRow, m_ForeignKeys)
        SetFocusInFirstField()
      End If
    End If
  End Sub

  <LocalCommandHandler("DeleteInstance")> _
  Public Sub Delete(ByVal sender As Object, ByVal e As System.EventArgs)
    If InValidState() Then
	  Dim row As DataRow
	  ' Marks every row as deleted, and Update then persists the deletions; the form closes only
	  ' if Update returns True.
	  For Each row In Me.dseaDiscrepancyStatusDataSet1.DiscrepancyStatus.Rows
		row.Delete()
	  Next

      If m_Controller.Update(Me) Then
        Me.ParentForm.DialogResult = DialogResult.OK
      End If
    End If

  End Sub
	Public Sub ResumeBindingPostUpdate() Implements IBusinessComponentUserControl.ResumeBindingPostUpdate
    ' Once an inserted record has been saved and rows remain, the mode switches to Update and the
    ' form is restyled, so later saves edit the saved row instead of inserting another.
    If Me.dseaDiscrepancyStatusDataSet1.DiscrepancyStatus.Rows.Count > 0 Then
		If m_BaseMethods.IsInsert Then
			m_Mode = Deklarit.Practices.CompositeUI.DeklaritMode.Update
			m_BaseMethods.Mode = m_Mode
			m_BaseMethods.FormLoadStyle()
		End If
	End If

  End Sub

  Private Function InValidState() As Boolean
    Dim isValid As Boolean
    Dim isEndEdit As Boolean
    ' Returns True only when three things hold. The work item is active, EndEditBindingSource
    ' commits the pending edit, and either the form is deleting or the validator reports no
    ' errors. For example, in Delete mode with validation errors it returns True, so the deletion
    ' still goes ahead. If the work item is inactive, isValid keeps its default of False.
    If Me.m_Controller.WorkItem.Status = WorkItemStatus.Active Then
      isEndEdit = GenericFormClass.EndEditBindingSource(Me.bindingSourceDiscrepancyStatus, Me.m_Controller.WorkItem, Me)
      If isEndEdit = True Then
        isValid = m_BaseMethods.IsDelete OrElse Not Me.errorProviderValidator1.HasErrors
      Else
        Return False
      End If
    End If

    Return isValid
  End Function

  Private Sub ShowMessage(ByVal msg As String)
    MessageBox.Show(msg, m_FrameworkDescription, MessageBoxButtons.OK, MessageBoxIcon.Information)
  End Sub


  <LocalCommandHandler("NeweaDiscrepancy")> _
Public Sub NeweaDiscrepancyHandler(ByVal sender As Object, ByVal e As System.EventArgs)
    ' Passes the current row so that the controller can open a related eaDiscrepancy from it.
    If InValidState() Then
      m_Controller.NeweaDiscrepancy(m_CurrentRow)
     End If
End Sub


     <LocalCommandHandler("VieweaDiscrepancy")> _
  Public Sub VieweaDiscrepancyHandler(ByVal sender As Object, ByVal e As System.EventArgs)
    If InValidState() Then
      m_Controller.VieweaDiscrepancy(m_CurrentRow)
     End If
End Sub

  Private Sub SetNullItem_Click(ByVal sender As Object, ByVal e As System.EventArgs)
    ' These handlers delegate to GenericFormClass together with the current row, so null-setting,
    ' the context menu and tooltips act on the record being edited.
    m_BaseMethods.SetNullItemClickBase(sender, m_CurrentRow)
  End Sub

  Private Sub contextMenu1_Popup(ByVal sender As Object, ByVal e As System.EventArgs)
    m_BaseMethods.ContextMenu1PopupBase(contextMenu1, m_CurrentRow)
  End Sub

  Private Sub mouseEnter_Text(ByVal sender As Object, ByVal e As EventArgs)
    m_BaseMethods.MouseEnterTextBase(toolTip1, m_CurrentRow, sender)
  End Sub

  Private Sub numericEditor_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs)
    Dim row As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    ' Selecting all the text on entry lets typing replace the whole number; a sender that is not
    ' an UltraNumericEditor makes CType throw.
    row = CType(sender, Infragistics.Win.UltraWinEditors.UltraNumericEditor)
    row.SelectAll()
  End Sub

End Class

End Namespace
