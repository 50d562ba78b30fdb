' Edits a single eaTransactionTypes record in a Windows Forms control, bound to the controller's
' typed data set through a binding source. The controller is injected first, and then Initialize
' runs. Initialize rebinds to the controller's data set, registers the binding source in the work
' item, and builds a GenericFormClass helper that styles the controls for the mode. It also picks
' the row being edited. Each command handler first calls InValidState, which commits pending edits
' and checks validation, and then hands the work to the controller.
Imports System.Data
Imports Microsoft.VisualBasic
Imports System.ComponentModel
Imports Microsoft.Practices.CompositeUI
Imports Microsoft.Practices.ObjectBuilder
Imports Deklarit.Practices.CompositeUI
Imports Deklarit.Win
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinEditors
Imports ZenlaRix
Imports ZenlaRix.eaTransactionTypesDataSetTableAdapters

Namespace SmartParts

''' <summary>
''' Class eaTransactionTypesFormUserControl
''' </summary>
<Microsoft.Practices.CompositeUI.SmartParts.SmartPart()> _
    Public Class eaTransactionTypesFormUserControl
    Inherits System.Windows.Forms.UserControl
    Implements IBusinessComponentUserControl

    ''' <summary>
    ''' Points at the controller's data set once ChangeBinding has run, so controls, helper and
    ''' handlers all read the same tables.
    ''' </summary>
    Private dseaTransactionTypesDataSet1 As eaTransactionTypesDataSet
    
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows.Forms Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        Localize()
        SetSize()
    End Sub

    ''' <summary>
    ''' Label captions come from string resources rather than designer text, so they follow the
    ''' resource culture.
    ''' </summary>
    Private Sub Localize()
        label1TransactionTypeDescription.Text = StringResources.eaTransactionTypesTransactionTypeDescriptionDescription
        label1TransactionTypeNo.Text = StringResources.eaTransactionTypesTransactionTypeNoDescription
    End Sub

    Private Sub SetSize()
    End Sub

    ''' <summary>
    ''' Injected through the CreateNew property below. It must be set before Initialize,
    ''' ChangeBinding or any command handler runs, since each of them dereferences it.
    ''' </summary>
    Private m_Controller As Controllers.eaTransactionTypesController

    ''' <summary>
    ''' Property eaTransactionTypesController
    ''' </summary>
    <CreateNew()> _
    <System.ComponentModel.Browsable(False)> _
    Public Property eaTransactionTypesController() As Controllers.eaTransactionTypesController
        Get
            Return m_Controller
        End Get
        Set(ByVal Value As Controllers.eaTransactionTypesController)
            m_Controller = Value
        End Set
    End Property

    Private m_FrameworkDescription As String = StringResources.eaTransactionTypesDescription
    Private m_BaseMethods As GenericFormClass
    ''' <summary>
    ''' The row being edited. The context menu, tooltips and transaction commands all pass it to the
    ''' helper or controller.
    ''' </summary>
    Private m_CurrentRow As eaTransactionTypesDataSet.eaTransactionTypesRow
    Private m_Mode As DeklaritMode


    ''' <summary>
    ''' Passed to the helper as its grid list; nothing in this control adds to it.
    ''' </summary>
    Private m_DataGrids As ArrayList = New ArrayList()
    Private m_FirstLevelName As String = "eaTransactionTypes"
    Private m_AutoNumber As Boolean = True
    ''' <summary>
    ''' Kept from Initialize so SaveAndNew can copy the same parent key values into each fresh row.
    ''' </summary>
    Private m_ForeignKeys As DataRow

    ''' <summary>
    ''' Property mode
    ''' </summary>
    Public Property Mode() As DeklaritMode Implements IBusinessComponentUserControl.Mode
        Get
            Return m_Mode
        End Get
        Set(ByVal Value As DeklaritMode)
            m_Mode = Value
        End Set
    End Property


    ''' <summary>
    ''' The builder calls this once build-up is complete; it does nothing here.
    ''' </summary>
    <BuilderStrategies.OnBuiltUp()> _
    Public Sub RegisterUserControls() Implements IBusinessComponentUserControl.RegisterUserControls
    End Sub

    Private Sub eaTransactionTypesFormUserControl_Load(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Text = StringResources.eaTransactionTypesDescription
        ' Makes this control the container whose bound fields the error provider reports on.
        errorProvider1.ContainerControl = Me
    End Sub

    ''' <summary>
    ''' Method Initialize
    ''' </summary>
    Public Sub Initialize(ByVal mode As DeklaritMode, ByVal foreignKeys As Data.DataRow, ByVal isCopy As Boolean) Implements IBusinessComponentUserControl.Initialize
        ' Rebinding comes first so the data set field already refers to the controller's data set
        ' when the helper is built and the current row is read.
        ChangeBinding()
        m_ForeignKeys = foreignKeys
        RegisterBindingSources()
        m_Mode = mode
        m_BaseMethods = New GenericFormClass(m_FrameworkDescription, _
                                             m_FirstLevelName, "eaTransactionTypes", _
                                             m_Mode, dseaTransactionTypesDataSet1, _
                                             dseaTransactionTypesDataSet1.eaTransactionTypes.Columns, Me.Controls, m_DataGrids, m_AutoNumber)


        m_BaseMethods.FormLoadStyle()                

        ' Update, delete, select and copy expect the data set to hold at least one row already;
        ' with an empty table, indexing row 0 throws. A copy in insert mode also takes row 0 and
        ' skips the AddNew branch.
        If m_BaseMethods.IsUpdate() OrElse m_BaseMethods.IsDelete() OrElse m_BaseMethods.IsSelect() OrElse isCopy Then
            m_CurrentRow = dseaTransactionTypesDataSet1.eaTransactionTypes(0)
        End If
        If m_BaseMethods.IsInsert AndAlso Not isCopy Then
            ' AddNew creates the row through the binding source so the bound controls show it at
            ' once. Each foreign key column copied in from the parent is made read-only, and its
            ' label and editor are hidden. For example, a key column supplied by foreignKeys can't
            ' be edited here.
            m_CurrentRow = DirectCast(bindingSourceeaTransactionTypes.AddNew, DataRowView).Row
            For Each col As String In DataSetUtil.CopyForeignKeyValues(m_CurrentRow, foreignKeys)
                m_BaseMethods.SetReadOnly(col, True)
                m_BaseMethods.GetLabelControl(col).Visible = False
                m_BaseMethods.GetControl(col).Visible = False
            Next
        End If

        SetFocusInFirstField()

    End Sub

    Private Sub SetFocusInFirstField()
        Me.textTransactionTypeDescription.Focus()
    End Sub

    Private Sub RegisterBindingSources()
        ' The key check keeps repeated initialization from registering the binding source twice
        ' under the same name.
        If Not m_Controller.WorkItem.Items.Contains("eaTransactionTypes|eaTransactionTypes") Then
            m_Controller.WorkItem.Items.Add(bindingSourceeaTransactionTypes, "eaTransactionTypes|eaTransactionTypes")
        End If
    End Sub

    Public Sub ChangeBinding() Implements IBusinessComponentUserControl.ChangeBinding
        ' Both the binding source and the field are reassigned, because SaveAndNew replaces the
        ' controller's data set with a new instance.
        bindingSourceeaTransactionTypes.DataSource = m_Controller.DataSet
        Me.dseaTransactionTypesDataSet1 = m_Controller.DataSet
    End Sub


    ''' <summary>
    ''' Method Close
    ''' </summary>
    <LocalCommandHandler("Close")> _
    Public Sub Close(ByVal sender As Object, ByVal e As EventArgs)
        If InValidState() Then
            ' Setting the parent form's DialogResult closes it when it is shown as a dialog. This
            ' happens only after edits commit and validate.
            Me.ParentForm.DialogResult = DialogResult.OK
        End If
    End Sub

    ''' <summary>
    ''' Method Save
    ''' </summary>
    <LocalCommandHandler("Save")> _
    Public Sub Save(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If InValidState() Then
            ' Saves but keeps the form open; the result of Update is not checked here.
            m_Controller.Update(Me)
        End If
    End Sub

    ''' <summary>
    ''' Method SaveAndClose
    ''' </summary>
    <LocalCommandHandler("SaveAndClose")> _
    Public Sub SaveAndClose(ByVal sender As Object, ByVal e As EventArgs)
        If InValidState() Then
            If m_Controller.Update(Me) Then
                Me.ParentForm.DialogResult = DialogResult.OK
            End If
        End If
    End Sub

    ''' <summary>
    ''' Method SaveAndNew
    ''' </summary>
    <LocalCommandHandler("SaveAndNew")> _
    Public Sub SaveAndNew(ByVal sender As Object, ByVal e As EventArgs)
        If InValidState() Then
            If m_Controller.Update(Me) Then
                ' After a successful save, the control starts over on a new data set holding one
                ' blank row. It rebinds, makes that row current, and reapplies the parent keys.
                ' The mode itself is left unchanged here.
                m_Controller.DataSet = New eaTransactionTypesDataSet()
                DataSetUtil.AddEmptyRow(m_Controller.DataSet)
                ChangeBinding()
                m_CurrentRow = m_Controller.DataSet.eaTransactionTypes(0)
                DataSetUtil.CopyForeignKeyValues(m_CurrentRow, m_ForeignKeys)
                SetFocusInFirstField()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Method Delete
    ''' </summary>
    <LocalCommandHandler("DeleteInstance")> _
    Public Sub Delete(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If InValidState() Then
            ' Marks each row of the table for deletion. The parent form closes only if the
            ' controller's update then succeeds.
            For Each row As DataRow In Me.dseaTransactionTypesDataSet1.eaTransactionTypes.Rows
                row.Delete()
            Next
            If m_Controller.Update(Me) Then
                Me.ParentForm.DialogResult = DialogResult.OK                
            End If
        End If
    End Sub

    ''' <summary>
    ''' Method ResumeBindingPostUpdate
    ''' </summary>
    Public Sub ResumeBindingPostUpdate() Implements IBusinessComponentUserControl.ResumeBindingPostUpdate
        ' Once an inserted record exists, the mode switches to Update and the helper restyles the
        ' controls, so the form now treats the record as existing.
        If Me.dseaTransactionTypesDataSet1.eaTransactionTypes.Rows.Count > 0 Then
            If m_BaseMethods.IsInsert Then
                m_Mode = DeklaritMode.Update
                m_BaseMethods.Mode = m_Mode
                m_BaseMethods.FormLoadStyle()                
            End If
        End If
    End Sub

    ''' <summary>
    ''' Method InValidState
    ''' </summary>
    Private Function InValidState() As Boolean
        ' Returns False when the work item is not active or when committing the pending edit
        ' fails. Otherwise it returns True in delete mode, where validation errors don't matter
        ' because the record is being removed. In other modes it returns True only when the
        ' validator reports no errors.
        If m_Controller.WorkItem.Status = WorkItemStatus.Active Then
            If GenericFormClass.EndEditBindingSource(bindingSourceeaTransactionTypes, m_Controller.WorkItem, Me) Then
                Return Me.m_BaseMethods.IsDelete OrElse Not errorProviderValidator1.HasErrors
            Else
                Return False
            End If
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Method ShowMessage
    ''' </summary>
    Private Sub ShowMessage(ByVal msg As String)
        ' The message box is captioned with the form description and has only an OK button.
        MessageBox.Show(msg, m_FrameworkDescription, MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub
   
    ''' <summary>
    ''' Method NeweaTransaction
    ''' </summary>
    <LocalCommandHandler("NeweaTransaction")> _
    Public Sub NeweaTransactionHandler(ByVal sender As Object, ByVal e As EventArgs)
        If InValidState() Then                
       ' The controller receives the edited row, so the new transaction can relate to this
       ' transaction type.
       m_Controller.NeweaTransaction(m_CurrentRow)
        End If
    End Sub

    ''' <summary>
    ''' Method VieweaTransaction
    ''' </summary>
    <LocalCommandHandler("VieweaTransaction")> _
    Public Sub VieweaTransactionHandler(ByVal sender As Object, ByVal e As EventArgs)
        If InValidState() Then
        ' Same validation gate as NeweaTransaction, applied before opening the view for the
        ' current row.
        m_Controller.VieweaTransaction(m_CurrentRow)
        End If
    End Sub


    ''' <summary>
    ''' Method SetNullItem_Click
    ''' </summary>
    Private Sub SetNullItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SetNullItem.Click
        ' The helper sets the clicked field of the current row to null.
        m_BaseMethods.SetNullItemClickBase(sender, m_CurrentRow)
    End Sub

    ''' <summary>
    ''' Method contextMenu1_Popup
    ''' </summary>
    Private Sub contextMenu1_Popup(ByVal sender As Object, ByVal e As System.EventArgs) Handles contextMenu1.Popup
        ' The helper adjusts the context menu items for the current row before the menu is shown.
        m_BaseMethods.ContextMenu1PopupBase(contextMenu1, m_CurrentRow)
    End Sub


    ''' <summary>
    ''' Method mouseEnter_Text
    ''' </summary>
    Private Sub mouseEnter_Text(ByVal sender As Object, ByVal e As System.EventArgs) Handles textTransactionTypeDescription.MouseEnter, textTransactionTypeNo.MouseEnter
        ' A single handler serves both text boxes; the helper chooses the tooltip text from the
        ' sender and the current row.
        m_BaseMethods.MouseEnterTextBase(toolTip1, m_CurrentRow, sender)
    End Sub

    ''' <summary>
    ''' Method numericEditor_Enter. Selects all text when the control receives focus.
    ''' </summary>
    ''' <param name="sender">The numeric editor.</param>
    Private Sub numericEditor_Enter(ByVal sender As Object, ByVal e As System.EventArgs)
		Dim theNumericEditor As UltraNumericEditor
		' The cast throws if the handler is attached to anything other than an UltraNumericEditor.
		theNumericEditor = DirectCast(sender, UltraNumericEditor)

		theNumericEditor.SelectAll()
	End Sub

End Class
End Namespace
