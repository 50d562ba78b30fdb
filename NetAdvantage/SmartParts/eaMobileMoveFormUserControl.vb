' Edit form for one mobile move record, shown as a smart part whose controller is created for it
' when the control is built and which holds the typed dataset. Initialize binds the form to the
' controller's dataset, registers the binding source in the work item, builds the GenericFormClass
' helper that styles controls for the mode, and then picks or creates the current row. Every
' command handler first passes InValidState, and the saving handlers hand this control to the
' controller's Update. After a save, ResumeBindingPostUpdate moves a newly inserted record into
' Update mode.
Imports System.Windows.Forms
Imports System.ComponentModel
Imports DeKlarit.WorkItems

Imports Deklarit.Practices.CompositeUI
Imports Microsoft.Practices.ObjectBuilder
Imports Microsoft.Practices.CompositeUI
Imports Microsoft.Practices.CompositeUI.EventBroker
Imports Microsoft.Practices.CompositeUI.Services
Imports Microsoft.Practices.CompositeUI.Commands
Imports Microsoft.Practices.CompositeUI.SmartParts

Imports Deklarit.Practices.CompositeUI.SmartParts
Imports NetAdvantage.Controllers
Imports Deklarit.Practices.CompositeUI.BuilderStrategies


Imports DeKlarit.Win

Namespace SmartParts

<Microsoft.Practices.CompositeUI.SmartParts.SmartPart()> _
Partial Public Class eaMobileMoveFormUserControl
    Inherits System.Windows.Forms.UserControl
    Implements IBusinessComponentUserControl

    ''' <summary>
    ''' Must be set before Initialize, because ChangeBinding and RegisterBindingSources both read
    ''' it.
    ''' </summary>
    Private m_Controller As eaMobileMoveController
    ''' <summary>
    ''' Reassigned by ChangeBinding so it always refers to the same dataset the binding source
    ''' shows.
    ''' </summary>
    Private dseaMobileMoveDataSet1 As ZenlaRix.eaMobileMoveDataSet
    Private m_BaseMethods As GenericFormClass
    Private m_FrameworkDescription As String = StringResources.eaMobileMoveDescription

    ''' <summary>
    ''' Row used by the null-item, context menu and tooltip helpers; it stays Nothing until
    ''' Initialize runs.
    ''' </summary>
    Private m_CurrentRow As ZenlaRix.eaMobileMoveDataSet.eaMobileMoveRow
    Private m_Mode As DeklaritMode
    Private m_DataGrids As New ArrayList()
    Private m_FirstLevelName As String = "eaMobileMove"
    Private m_AutoNumber As Boolean = True
#Region "Declarations"

    ''' <summary>
    ''' Kept so SaveAndNew can copy the same parent key values onto the fresh row it creates.
    ''' </summary>
    Private m_ForeignKeys As DataRow

#End Region


    Public Sub New()
        MyBase.New()
        InitializeComponent()

        Localize()
        SetSize()
    End Sub
    Private Sub Localize()
        Me.label1eaMobileMoveAssetNo.Text = StringResources.eaMobileMoveeaMobileMoveAssetNoDescription
        Me.label1eaMobileMoveLocationCode.Text = StringResources.eaMobileMoveeaMobileMoveLocationCodeDescription
        Me.label1eaMobileMoveSiteCode.Text = StringResources.eaMobileMoveeaMobileMoveSiteCodeDescription
    End Sub
    Private Sub SetSize()

    End Sub

    ''' <summary>
    ''' CreateNew makes the builder supply a new controller instance when this control is built.
    ''' </summary>
    <CreateNew(), Browsable(False)> _
    Public Property eaMobileMoveController() As eaMobileMoveController
        Get
            Return m_Controller
        End Get
        Set(ByVal Value As eaMobileMoveController)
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

    <OnBuiltUp()> Public Sub RegisterUserControls() Implements IBusinessComponentUserControl.RegisterUserControls

    End Sub

    Private Sub eaMobileMoveFormUserControl_Load(ByVal sender As Object, ByVal e As EventArgs)
        Me.Text = StringResources.eaMobileMoveDescription
        Me.errorProvider1.ContainerControl = Me
    End Sub

    ''' <summary>
    ''' Order matters: the binding must point at the controller's dataset before the helper is built
    ''' from that dataset's columns, and the current row is chosen only after the helper knows the
    ''' mode.
    ''' </summary>
    Public Sub Initialize(ByVal mode As DeklaritMode, ByVal foreignKeys As DataRow, ByVal isCopy As Boolean) Implements IBusinessComponentUserControl.Initialize
        ChangeBinding()
        m_ForeignKeys = foreignKeys

        RegisterBindingSources()
        m_Mode = mode
        ' The helper receives the mode, dataset, columns and controls, and answers the
        ' IsInsert/IsUpdate/IsDelete/IsSelect checks below.
        m_BaseMethods = New GenericFormClass(m_FrameworkDescription, m_FirstLevelName, "eaMobileMove", m_Mode, dseaMobileMoveDataSet1, dseaMobileMoveDataSet1.eaMobileMove.Columns, Me.Controls, m_DataGrids, m_AutoNumber)
        m_BaseMethods.FormLoadStyle()
        If m_BaseMethods.IsUpdate OrElse m_BaseMethods.IsDelete OrElse m_BaseMethods.IsSelect OrElse isCopy Then
            ' In these modes, and when copying, the dataset must already hold at least one row,
            ' because row 0 is read directly.
            m_CurrentRow = dseaMobileMoveDataSet1.eaMobileMove(0)
        End If
        If m_BaseMethods.IsInsert() AndAlso Not isCopy Then
            ' AddNew appends the row through the binding source so the bound controls edit it at
            ' once.
            Me.m_CurrentRow = CType(Me.bindingSourceeaMobileMove.AddNew(), DataRowView).Row
            ' Each column that gets a value from the parent row is made read-only and hidden along
            ' with its label, so the user cannot change it.
            For Each column As String In DataSetUtil.CopyForeignKeyValues(Me.m_CurrentRow, foreignKeys)
                m_BaseMethods.SetReadOnly(column, True)
                m_BaseMethods.GetLabelControl(column).Visible = False
                m_BaseMethods.GetControl(column).Visible = False
            Next
        End If
        SetFocusInFirstField()
    End Sub

    Private Sub SetFocusInFirstField()
        Me.texteaMobileMoveAssetNo.Focus()
    End Sub

    Private Sub RegisterBindingSources()
        ' The key check stops a second registration when Initialize runs again for the same work
        ' item.
        If Not Me.m_Controller.WorkItem.Items.Contains("eaMobileMove|eaMobileMove") Then
            Me.m_Controller.WorkItem.Items.Add(Me.bindingSourceeaMobileMove, "eaMobileMove|eaMobileMove")
        End If
    End Sub


    Public Sub ChangeBinding() Implements IBusinessComponentUserControl.ChangeBinding
        bindingSourceeaMobileMove.DataSource = m_Controller.DataSet
        Me.dseaMobileMoveDataSet1 = m_Controller.DataSet
    End Sub

#Region "Event Handlers"

    <LocalCommandHandler("Close")> _
    Public Sub Close(ByVal sender As Object, ByVal e As EventArgs)
        ' Close saves nothing; it only closes the dialog with OK once the state is valid.
        If InValidState() Then
            CType(Me.ParentForm, System.Windows.Forms.Form).DialogResult = DialogResult.OK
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
            ' The dialog closes only when Update reports success, so a failed save leaves the form
            ' open with the user's edits.
            If Me.m_Controller.Update(Me) Then
                CType(Me.ParentForm, System.Windows.Forms.Form).DialogResult = DialogResult.OK
            End If
        End If
    End Sub

    <LocalCommandHandler("SaveAndNew")> _
        Public Sub SaveAndNew(ByVal sender As Object, ByVal e As EventArgs)
        If InValidState() Then
            If Me.m_Controller.Update(Me) Then
                ' A fresh dataset with one empty row replaces the saved one, and the rebind is
                ' needed because the controls would otherwise keep showing the saved dataset.
                Me.m_Controller.DataSet = New ZenlaRix.eaMobileMoveDataSet
                DataSetUtil.AddEmptyRow(Me.m_Controller.DataSet)
                ChangeBinding()
                Me.m_CurrentRow = Me.m_Controller.DataSet.eaMobileMove(0)
                DataSetUtil.CopyForeignKeyValues(Me.m_CurrentRow, m_ForeignKeys)
                SetFocusInFirstField()
            End If
        End If
    End Sub

    <LocalCommandHandler("DeleteInstance")> _
     Public Sub Delete(ByVal sender As Object, ByVal e As EventArgs)
        If InValidState() Then
            Dim row As DataRow
            ' Every row is marked deleted first, and Update then sends those deletions.
            For Each row In dseaMobileMoveDataSet1.eaMobileMove.Rows
                row.Delete()
            Next

            If Me.m_Controller.Update(Me) Then
                CType(Me.ParentForm, System.Windows.Forms.Form).DialogResult = DialogResult.OK
            End If
        End If
    End Sub

    Public Sub ResumeBindingPostUpdate() Implements IBusinessComponentUserControl.ResumeBindingPostUpdate
        ' With no rows left there is no record to restyle, so the mode stays unchanged.
        If dseaMobileMoveDataSet1.eaMobileMove.Rows.Count > 0 Then
            ' After an insert has been saved, the form switches to Update mode and restyles, so
            ' the saved record is no longer treated as new.
            If m_BaseMethods.IsInsert() Then
                m_Mode = DeklaritMode.Update
                ' Both the field and the helper get the new mode so later IsInsert checks agree.
                m_BaseMethods.Mode = m_Mode
                m_BaseMethods.FormLoadStyle()
            End If
        End If
    End Sub

#End Region

    Private Function InValidState() As Boolean
        ' Commands act only while the work item is Active. The pending edit is committed before
        ' errors are checked.
        If Me.m_Controller.WorkItem.Status = WorkItemStatus.Active Then
            ' If ending the pending edit fails, the command is dropped and the result is False.
            If GenericFormClass.EndEditBindingSource(Me.bindingSourceeaMobileMove, Me.m_Controller.WorkItem, Me) Then
                ' In Delete mode, validation errors are ignored. For example, a record with an
                ' empty required field can still be deleted but not saved.
                Return (Me.m_BaseMethods.IsDelete OrElse Not Me.errorProviderValidator1.HasErrors)
            End If
        End If
        Return False
    End Function

    Private Sub ShowMessage(ByVal msg As String)
        MessageBox.Show(msg, m_FrameworkDescription, MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    Private Sub SetNullItem_Click(ByVal sender As Object, ByVal e As EventArgs)
        ' The helpers below all act on m_CurrentRow, so they need Initialize to have run first.
        m_BaseMethods.SetNullItemClickBase(sender, m_CurrentRow)
    End Sub

    Private Sub contextMenu1_Popup(ByVal sender As Object, ByVal e As EventArgs)
        m_BaseMethods.ContextMenu1PopupBase(contextMenu1, m_CurrentRow)
    End Sub

    Private Sub mouseEnter_Text(ByVal sender As Object, ByVal e As EventArgs)
        m_BaseMethods.MouseEnterTextBase(toolTip1, m_CurrentRow, sender)
    End Sub

    Private Sub numericEditor_Enter(ByVal sender As Object, ByVal e As EventArgs)
        Dim ctl As Infragistics.Win.UltraWinEditors.UltraNumericEditor
        ctl = CType(sender, Infragistics.Win.UltraWinEditors.UltraNumericEditor)
        ' Selecting the whole value on entry means typing replaces the number rather than adding
        ' to it.
        ctl.SelectAll()
    End Sub
End Class
End Namespace
