' Edits a single eaMobileDispose record with two fields, an asset number and a reason ID, in a
' smart part bound to a dataset owned by an injected controller. Initialize must run after the
' controller is injected. It binds the form to the controller's dataset, registers the binding
' source in the work item, builds a GenericFormClass helper for the mode, and picks or creates the
' current row. The Close, Save, SaveAndClose, SaveAndNew and DeleteInstance handlers each pass
' through InValidState before acting, and three of them set DialogResult.OK on the parent form on
' success. Reason lookups write the chosen ReasonID back into the current row.
Option Explicit On
Imports System.ComponentModel
Imports Microsoft.Practices.ObjectBuilder
Imports Microsoft.Practices.CompositeUI
Imports Microsoft.Practices.CompositeUI.SmartParts
Imports Microsoft.Practices.CompositeUI.Commands
Imports Microsoft.Practices.CompositeUI.EventBroker
Imports Deklarit.Practices.CompositeUI
Imports Deklarit.Practices.CompositeUI.BuilderStrategies

Imports ZenlaRix
Imports NetAdvantage.Controllers

Namespace SmartParts

    <SmartPart()> _
Partial Public Class eaMobileDisposeFormUserControl
    Inherits UserControl
    Implements IBusinessComponentUserControl

    ''' <summary>
    ''' Injected by the builder through CreateNew; the dataset, the work item and every update are
    ''' reached through it, so it must be set before Initialize or ChangeBinding run.
    ''' </summary>
    Private m_Controller As eaMobileDisposeController
    <CreateNew(), Browsable(False)> _
    Public Property eaMobileDisposeController() As eaMobileDisposeController
        Get
            Return m_Controller
        End Get
        Set(ByVal Value As eaMobileDisposeController)
            m_Controller = Value
        End Set
    End Property
    Private dseaMobileDisposeDataSet1 As eaMobileDisposeDataSet
    Private m_BaseMethods As GenericFormClass
    Private m_FrameworkDescription As String = StringResources.eaMobileDisposeDescription
    ''' <summary>
    ''' Row that the context menu, tooltips and the reason view lookup read from; it is set in
    ''' Initialize and replaced in SaveAndNew.
    ''' </summary>
    Private m_CurrentRow As eaMobileDisposeDataSet.eaMobileDisposeRow
    Private m_Mode As DeklaritMode
    ''' <summary>
    ''' Passed to GenericFormClass as the list of grids; nothing in this control adds to it.
    ''' </summary>
    Private m_DataGrids As New ArrayList
    Private m_FirstLevelName As String = "eaMobileDispose"
    Private m_AutoNumber As Boolean = True
    ''' <summary>
    ''' Kept so that SaveAndNew can fill the same foreign-key values into each fresh row.
    ''' </summary>
    Private m_ForeignKeys As DataRow


    Public Sub New()
        InitializeComponent()

        Localize()
        SetSize()
    End Sub  

    Private Sub Localize()
        Me.label1MobileDisposeAssetNo.Text = StringResources.eaMobileDisposeMobileDisposeAssetNoDescription
        Me.label1ReasonID.Text = StringResources.eaMobileDisposeReasonIDDescription
    End Sub

    Private Sub SetSize()

    End Sub 

    Public Property Mode() As DeklaritMode Implements IBusinessComponentUserControl.Mode
        Get
            Return Me.m_Mode
        End Get
        Set(ByVal Value As DeklaritMode)
            Me.m_Mode = Value
        End Set
    End Property


    ''' <summary>
    ''' Runs once the object builder has finished building and injecting this control; it does
    ''' nothing here.
    ''' </summary>
    <OnBuiltUp()> _
    Public Sub RegisterUserControls() Implements IBusinessComponentUserControl.RegisterUserControls

    End Sub

    Private Sub eaMobileDisposeFormUserControl_Load(ByVal sender As Object, ByVal e As System.EventArgs)
        Me.Text = StringResources.eaMobileDisposeDescription
        Me.errorProvider1.ContainerControl = Me
    End Sub


    ''' <summary>
    ''' ChangeBinding runs first so that dseaMobileDisposeDataSet1 points at the controller's
    ''' dataset before GenericFormClass is built on its columns. For example, Update mode takes row
    ''' 0, while Insert without isCopy adds a new row through the binding source.
    ''' </summary>
    Public Sub Initialize(ByVal mode As DeklaritMode, ByVal foreignKeys As DataRow, ByVal isCopy As Boolean) Implements IBusinessComponentUserControl.Initialize
        ChangeBinding()
        m_ForeignKeys = foreignKeys
        RegisterBindingSources()
        m_Mode = mode
        m_BaseMethods = New GenericFormClass(m_FrameworkDescription, m_FirstLevelName, "eaMobileDispose", m_Mode, dseaMobileDisposeDataSet1, dseaMobileDisposeDataSet1.eaMobileDispose.Columns, Me.Controls, m_DataGrids, m_AutoNumber)

        Me.m_BaseMethods.FormLoadStyle() 
        ' In these modes the controller's dataset is expected to hold the record at index 0
        ' already; an empty table would fail here.
        If (Me.m_BaseMethods.IsUpdate()) OrElse (Me.m_BaseMethods.IsDelete()) OrElse (Me.m_BaseMethods.IsSelect()) OrElse (isCopy) Then ' SELECT, Update, Delete or Copy
            Me.m_CurrentRow = dseaMobileDisposeDataSet1.eaMobileDispose(0)
        End If
        If (Me.m_BaseMethods.IsInsert()) AndAlso Not (isCopy) Then
            Me.m_CurrentRow = CType(Me.bindingSourceeaMobileDispose.AddNew(), DataRowView).Row
            ' CopyForeignKeyValues yields the names of the columns it filled from foreignKeys;
            ' those fields and their labels are made read-only and hidden so the parent keys
            ' cannot be edited.
            For Each s As String In DataSetUtil.CopyForeignKeyValues(m_CurrentRow, foreignKeys)
                m_BaseMethods.SetReadOnly(s, True)
                m_BaseMethods.GetLabelControl(s).Visible = False
                m_BaseMethods.GetControl(s).Visible = False
            Next
        End If
        SetFocusInFirstField()
    End Sub

    Private Sub SetFocusInFirstField()
        
            Me.textMobileDisposeAssetNo.Focus()
        
    End Sub

    Private Sub RegisterBindingSources()
        ' The Contains check avoids adding a second item under the same key when Initialize runs
        ' again.
        If Not Me.m_Controller.WorkItem.Items.Contains("eaMobileDispose|eaMobileDispose") Then
            Me.m_Controller.WorkItem.Items.Add(Me.bindingSourceeaMobileDispose, "eaMobileDispose|eaMobileDispose")
        End If
    End Sub

    Public Sub ChangeBinding() Implements IBusinessComponentUserControl.ChangeBinding

        Me.bindingSourceeaMobileDispose.DataSource = Me.m_Controller.DataSet
        Me.dseaMobileDisposeDataSet1 = m_Controller.DataSet

    End Sub


    <LocalCommandHandler("Close")> _
    Public Sub Close(ByVal sender As Object, ByVal e As EventArgs)
        If InValidState() Then
            Me.ParentForm.DialogResult = DialogResult.OK
        End If
    End Sub

    <LocalCommandHandler("Save")> _
    Public Sub Save(ByVal sender As Object, ByVal e As EventArgs)
        If InValidState() Then
            Me.m_Controller.Update(Me)

        End If
    End Sub

    <LocalCommandHandler("SaveAndClose")> _
    Public Sub SaveAndClose(ByVal sender As Object, ByVal e As EventArgs)
        If InValidState() Then
            If Me.m_Controller.Update(Me) Then
                Me.ParentForm.DialogResult = DialogResult.OK
            End If
        End If
    End Sub


    <LocalCommandHandler("SaveAndNew")> _
    Public Sub SaveAndNew(ByVal sender As Object, ByVal e As EventArgs)
        If InValidState() Then
            If Me.m_Controller.Update(Me) Then
                ' After a successful save, a fresh dataset with one empty row replaces the old
                ' one, and rebinding makes row 0 the new current row.
                m_Controller.DataSet = New eaMobileDisposeDataSet
                DataSetUtil.AddEmptyRow(m_Controller.DataSet)
                ChangeBinding()

                m_CurrentRow = m_Controller.DataSet.eaMobileDispose(0)
                DataSetUtil.CopyForeignKeyValues(m_CurrentRow, m_ForeignKeys)
                SetFocusInFirstField()

            End If
        End If
    End Sub

    <LocalCommandHandler("DeleteInstance")> _
    Public Sub Delete(ByVal sender As Object, ByVal e As EventArgs)
        If InValidState() Then
            ' Every row is marked for deletion, and the controller's Update then applies the
            ' deletes.
            For Each row As DataRow In dseaMobileDisposeDataSet1.eaMobileDispose.Rows
                row.Delete()
            Next
            If Me.m_Controller.Update(Me) Then
                Me.ParentForm.DialogResult = DialogResult.OK
            End If
        End If
    End Sub


    ''' <summary>
    ''' After an update with rows present, an inserted record moves the form into Update mode, so
    ''' later saves update it rather than insert it again.
    ''' </summary>
    Public Sub ResumeBindingPostUpdate() Implements IBusinessComponentUserControl.ResumeBindingPostUpdate
        If (dseaMobileDisposeDataSet1.eaMobileDispose.Rows.Count > 0) Then
            If (Me.m_BaseMethods.IsInsert()) Then
                m_Mode = DeklaritMode.Update
                m_BaseMethods.Mode = m_Mode
                m_BaseMethods.FormLoadStyle()

            End If
        End If
    End Sub

    ''' <summary>
    ''' Returns True only when the work item is Active and the pending edit commits; in Delete mode
    ''' validation errors are ignored, and otherwise the validator must report none.
    ''' </summary>
    Private Function InValidState() As Boolean
        If Me.m_Controller.WorkItem.Status = WorkItemStatus.Active Then
            If GenericFormClass.EndEditBindingSource(Me.bindingSourceeaMobileDispose, Me.m_Controller.WorkItem, Me) Then
                Return ((Me.m_BaseMethods.IsDelete()) OrElse (Not Me.errorProviderValidator1.HasErrors))
            Else
                Return False
            End If
        End If
        Return False
    End Function

    Private Sub ShowMessage(ByVal msg As String)
        MessageBox.Show(msg, m_FrameworkDescription, MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub


    'EnchainedObjects Methods --START--
    Private Sub SetNullItem_Click(ByVal sender As Object, ByVal e As EventArgs)
        m_BaseMethods.SetNullItemClickBase(sender, m_CurrentRow)
    End Sub

    Private Sub contextMenu1_Popup(ByVal sender As Object, ByVal e As EventArgs)
        m_BaseMethods.ContextMenu1PopupBase(Me.contextMenu1, m_CurrentRow)
    End Sub

    Private Sub mouseEnter_Text(ByVal sender As Object, ByVal e As EventArgs)
        m_BaseMethods.MouseEnterTextBase(Me.toolTip1, m_CurrentRow, sender)
    End Sub

    ''' <summary>
    ''' Selects the whole value on entry so that typing replaces it.
    ''' </summary>
    Private Sub numericEditor_Enter(ByVal sender As Object, ByVal e As EventArgs)
        Dim numericEditor As Infragistics.Win.UltraWinEditors.UltraNumericEditor = CType(sender, Infragistics.Win.UltraWinEditors.UltraNumericEditor)
        numericEditor.SelectAll()
    End Sub

    ''' <summary>
    ''' The prompt opens with an empty search and no parent row; a Nothing result leaves the row
    ''' unchanged.
    ''' </summary>
    Private Sub CallPrompteaReasonReasonID(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinEditors.EditorButtonEventArgs)
        Dim Search As String = ""
        Dim ParentRow As System.Data.DataRow = Nothing
        Dim result As System.Data.DataRow = eaMobileDisposeController.SelecteaReasonReasonID(Search, ParentRow)
        UpdateValueseaReasonReasonID(result)
    End Sub

    Private Sub CallVieweaReasonReasonID(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim result As System.Data.DataRow = m_Controller.ShoweaReasonReasonID(m_CurrentRow)
        UpdateValueseaReasonReasonID(result)
    End Sub

    Private Sub UpdateValueseaReasonReasonID(ByVal result As System.Data.DataRow)
        If result IsNot Nothing Then
            ' Writes to the binding source's current item, then ResetCurrentItem refreshes the
            ' bound controls so the new reason shows at once.
            CType(Me.bindingSourceeaMobileDispose.Current, System.Data.DataRowView).Row("ReasonID") = result("ReasonID")
            Me.bindingSourceeaMobileDispose.ResetCurrentItem()
        End If
    End Sub
    'EnchainedObjects Methods --END--

End Class
End Namespace
