Imports Deklarit.Practices.CompositeUI
Imports Deklarit.Practices.CompositeUI.ComponentModel
Imports Deklarit.Practices.CompositeUI.BuilderStrategies
Imports Deklarit.Practices.CompositeUI.Services
Imports Deklarit.Practices.CompositeUI.SmartParts
Imports Microsoft.Practices.ObjectBuilder
Imports Infragistics.Win.UltraWinEditors
Imports Infragistics.Win.Misc
Imports Infragistics.Win
Imports Deklarit.Win

Imports DeKlarit.ZenlaRix.Controllers
Imports DeKlarit.ZenlaRix.BusinessFramework
Imports DeKlarit.Resources
Imports Deklarit.Practices.CompositeUI.EventBroker


Namespace SmartParts
''' <summary>
''' Edit view for one xAttachment row of the controller's DataSet. Commands run only while
''' InValidState allows them.
''' </summary>
<Microsoft.Practices.CompositeUI.SmartParts.SmartPart()> _
Public Class xContactAttachmentFormUserControl
    Implements IBusinessComponentUserControl
    Private m_Controller As NetAdvantage.Controllers.xContactAttachmentController


    Private dsxContactAttachmentDataSet1 As ZenlaRix.xContactAttachmentDataSet

    Private m_BaseMethods As GenericFormClass
    Private m_FrameworkDescription As String = StringResources.xContactAttachmentDescription

    Private m_CurrentRow As ZenlaRix.xContactAttachmentDataSet.xAttachmentRow


    Private m_Mode As DeklaritMode


    Private m_DataGrids As New ArrayList
    ''' <summary>
    ''' Must match the binding source's DataMember and the DataSet table name.
    ''' </summary>
    Private m_FirstLevelName As String = "xAttachment"

    Private m_AutoNumber As Boolean = True

    Private m_ForeignKeys As DataRow


    Public Sub New()
        InitializeComponent()
        ' Runs after InitializeComponent so the resource strings replace the designer label texts.
        Localize()
        SetSize()

    End Sub

    Private Sub Localize()
        'for each control with an associated behaviour class, set the String Resource value
        Me.label1AttachmentFileName.Text = StringResources.xContactAttachmentAttachmentFileNameDescription
        Me.label1AttachmentTypeID.Text = StringResources.xContactAttachmentAttachmentTypeIDDescription
        Me.label1ContactID.Text = StringResources.xContactAttachmentContactIDDescription

    End Sub

    Private Sub SetSize()
    End Sub

    <System.ComponentModel.Browsable(False)> _
    <CreateNew()> _
    Public Property xContactAttachmentController() As Controllers.xContactAttachmentController
        Get
            Return m_Controller
        End Get
        Set(ByVal value As Controllers.xContactAttachmentController)
            m_Controller = value
        End Set
    End Property
    Public Property Mode() As DeklaritMode Implements IBusinessComponentUserControl.Mode
        Get
            Return (Me.m_Mode)
        End Get
        Set(ByVal Value As DeklaritMode)
            m_Mode = Value
        End Set
    End Property

    <OnBuiltUp()> _
    Public Sub RegisterUserControls() Implements IBusinessComponentUserControl.RegisterUserControls
    End Sub

    Private Sub xContactAttachmentFormUserControl_Load(ByVal sender As Object, ByVal e As System.EventArgs)

        Me.Text = StringResources.xContactAttachmentDescription
        errorProvider1.ContainerControl = Me
    End Sub

    ''' <summary>
    ''' The controller must be set before this runs, because ChangeBinding and
    ''' RegisterBindingSources both use it. Rebinding comes first so every later step works on the
    ''' controller's DataSet.
    ''' </summary>
    Public Sub Initialize(ByVal mode As DeklaritMode, ByVal foreignKeys As DataRow, ByVal isCopy As Boolean) Implements IBusinessComponentUserControl.Initialize
        Dim isUpdateOrDelete As Boolean
        Dim addNewRecord As Boolean

        ' We need to rebind all sourceBindings because Marshall.Connect(Controller, this) 
        'doesn't do that automatically (for new WorkItems).
        ChangeBinding()

        ' Kept so SaveAndNew can copy the same foreign key values into the next new row.
        m_ForeignKeys = foreignKeys

        ' Register bindingSources (not controls) as a ComponentObserver on WorkItem. 
        ' So they can be called when reasigning DataSource on ResumeBindings.
        RegisterBindingSources()


        'save the DeKlarit Mode
        m_Mode = mode

        m_BaseMethods = New GenericFormClass(m_FrameworkDescription, m_FirstLevelName, "xContactAttachment", m_Mode, Me.dsxContactAttachmentDataSet1, Me.dsxContactAttachmentDataSet1.xAttachment.Columns, Me.Controls, m_DataGrids, m_AutoNumber)


        'Sets ReadOnly, Visible, AllowDBNull properties according to Security and Mode values
        m_BaseMethods.FormLoadStyle()

        ' Select and copy are handled like update and delete: they show the row already loaded.
        ' The DataSet must then hold at least one xAttachment row, or indexing row 0 fails.
        isUpdateOrDelete = (m_BaseMethods.IsUpdate() OrElse m_BaseMethods.IsDelete())
        If Not isUpdateOrDelete Then
            If m_BaseMethods.IsSelect OrElse isCopy Then
                isUpdateOrDelete = True
            End If
        End If

        If isUpdateOrDelete Then
            m_CurrentRow = Me.dsxContactAttachmentDataSet1.xAttachment(0)
        End If

        ' A copy in insert mode keeps the row already in the DataSet. Only a plain insert adds a
        ' new row, and it adds it through the binding source so the bound editors show it.
        addNewRecord = (m_BaseMethods.IsInsert AndAlso (Not isCopy))
        If addNewRecord Then
            m_CurrentRow = CType(Me.bindingSourcexAttachment.AddNew(), System.Data.DataRowView).Row

            'ask unsetted foreign keys
            For Each foreignKeyFieldName As String In DataSetUtil.CopyForeignKeyValues(m_CurrentRow, foreignKeys)
                ' Fields filled from the caller's foreign keys are locked and hidden, so the user
                ' cannot change the parent link.
                m_BaseMethods.SetReadOnly(foreignKeyFieldName, True)

                'es para evitar la carga de la forma con la leyenda campos obligatorios
                m_BaseMethods.GetLabelControl(foreignKeyFieldName).Visible = False
                m_BaseMethods.GetControl(foreignKeyFieldName).Visible = False
            Next
        End If

        ' Set first focus in first form field
        SetFocusInFirstField()

    End Sub

    Private Sub SetFocusInFirstField()
        Me.textAttachmentFileName.Focus()
    End Sub

    Private Sub RegisterBindingSources()
        ' Register bindingSources (not View) as a ComponentObserver on WorkItem
        ' So they can be called when reasigning DataSource on ResumeBinding (creating new WorkItems).
        If Not m_Controller.WorkItem.Items.Contains("xAttachment|xAttachment") Then
            ' The key check stops a second Initialize from registering the same binding source
            ' twice.
            m_Controller.WorkItem.Items.Add(Me.bindingSourcexAttachment, "xAttachment|xAttachment")
        End If

    End Sub

    Public Sub ChangeBinding() Implements IBusinessComponentUserControl.ChangeBinding
        ' The binding source and the field must be replaced together, because Delete and
        ' ResumeBindingPostUpdate read the field, not the binding source.
        Me.bindingSourcexAttachment.DataSource = m_Controller.DataSet
        dsxContactAttachmentDataSet1 = m_Controller.DataSet

    End Sub


    <LocalCommandHandler("Close")> _
    Public Sub [Close](ByVal sender As Object, ByVal e As EventArgs)
        If InValidState() Then
            ' Closes without saving; any unsaved edits are not sent.
            Me.ParentForm.DialogResult = System.Windows.Forms.DialogResult.OK
        End If

    End Sub

    <LocalCommandHandler("Save")> _
    Public Sub Save(ByVal sender As Object, ByVal e As EventArgs)
        If InValidState() Then
            m_Controller.Update(Me)
        End If
    End Sub


    <LocalCommandHandler("SaveAndClose")> _
    Public Sub SaveAndClose(ByVal sender As Object, ByVal e As EventArgs)
        If InValidState() Then
            ' The dialog stays open when Update returns False, so the user can correct the data
            ' and retry.
            If m_Controller.Update(Me) Then
                Me.ParentForm.DialogResult = System.Windows.Forms.DialogResult.OK

            End If
        End If
    End Sub

    <LocalCommandHandler("SaveAndNew")> _
    Public Sub SaveAndNew(ByVal sender As Object, ByVal e As EventArgs)
        If InValidState() Then
            If m_Controller.Update(Me) Then
                ' Order matters here. The empty row must exist before rebinding so the binding
                ' source has a current row. m_CurrentRow must then point into the new DataSet, or
                ' tooltips and the context menu would act on the saved row.
                m_Controller.DataSet = New ZenlaRix.xContactAttachmentDataSet
                ' Add empty row to DataSet to be shown on View
                DataSetUtil.AddEmptyRow(m_Controller.DataSet)
                ChangeBinding()
                m_CurrentRow = m_Controller.DataSet.xAttachment(0)

                ' One row exists (the one in DataSet). So the rest of the code will be
                ' executed from the first binding value change: AddNew, PositionChange or ViewRowValueChanged
                DataSetUtil.CopyForeignKeyValues(m_CurrentRow, m_ForeignKeys)
                SetFocusInFirstField()
            End If
        End If
    End Sub

    <LocalCommandHandler("DeleteInstance")> _
    Public Sub Delete(ByVal sender As Object, ByVal e As EventArgs)

        If InValidState() Then
            Dim enumerator As IEnumerator

            Dim dataRow As DataRow

            'delete all records in the dataset
            Try
                ' Every row is marked deleted first; the controller's Update then sends the
                ' deletes. The dialog closes only if that update succeeds.
                enumerator = Me.dsxContactAttachmentDataSet1.xAttachment.Rows.GetEnumerator
                While enumerator.MoveNext
                    dataRow = CType(enumerator.Current, DataRow)
                    dataRow.Delete()
                End While
            Finally
                If TypeOf enumerator Is IDisposable Then
                    CType(enumerator, IDisposable).Dispose()
                End If
            End Try


            If m_Controller.Update(Me) Then
                Me.ParentForm.DialogResult = System.Windows.Forms.DialogResult.OK
            End If
        End If
    End Sub

    ''' <summary>
    ''' After a successful insert the mode becomes Update, so the next save modifies the saved row
    ''' instead of inserting it again.
    ''' </summary>
    Public Sub ResumeBindingPostUpdate() Implements IBusinessComponentUserControl.ResumeBindingPostUpdate

        ' If row is deleted
        If Me.dsxContactAttachmentDataSet1.xAttachment.Rows.Count = 0 Then
            ' Current row has been deleted. Do nothing.

        Else
            ' If row is new
            If m_BaseMethods.IsInsert Then
                ' Set mode to Update (following rows will be saved modified)
                m_Mode = DeklaritMode.Update
                m_BaseMethods.Mode = m_Mode

                ' Reapplies ReadOnly, Visible and AllowDBNull for the new mode.
                m_BaseMethods.FormLoadStyle()

            End If
            ' Else do nothing
        End If

    End Sub

    ''' <summary>
    ''' Returns True only when the WorkItem is Active, the pending edit commits, and the validator
    ''' reports no errors. In delete mode validation errors are ignored, so an invalid record can
    ''' still be deleted.
    ''' </summary>
    Private Function InValidState() As Boolean
        If m_Controller.WorkItem.Status = Microsoft.Practices.CompositeUI.WorkItemStatus.Active Then
            If GenericFormClass.EndEditBindingSource(Me.bindingSourcexAttachment, m_Controller.WorkItem, Me) Then
                ' Same as IsDelete OrElse Not HasErrors.
                Return Not (Not m_BaseMethods.IsDelete AndAlso Me.errorProviderValidator1.HasErrors)
            End If
        End If
        Return False
    End Function

    Private Sub ShowMessage(ByVal msg As String)
        MessageBox.Show(msg, m_FrameworkDescription, MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    ' Context menu click event handler.
    ' Set value as Null, Empty or 0 for all controls on ContextMenu
    Private Sub SetNullItem_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        m_BaseMethods.SetNullItemClickBase(sender, m_CurrentRow)
    End Sub
    Private Sub contextMenu1_Popup(ByVal sender As Object, ByVal e As System.EventArgs)
        m_BaseMethods.ContextMenu1PopupBase(contextMenu1, m_CurrentRow)

    End Sub

    Private Sub mouseEnter_Text(ByVal sender As Object, ByVal e As EventArgs)
        m_BaseMethods.MouseEnterTextBase(toolTip1, m_CurrentRow, sender)
    End Sub

    'selects all text when its entered to validate key value
    Private Sub numericEditor_Enter(ByVal sender As Object, ByVal e As EventArgs)
        Dim editor As UltraNumericEditor
        editor = CType(sender, UltraNumericEditor)

        ' Selecting the whole value means typing replaces it rather than inserting digits into it.
        editor.SelectAll()

    End Sub

    ' by default only one instance of BOSearch will be displayed
    ' if more than one instance are displayed and the instances are in edit mode, then
    ' a refresh of the Edition mode will agregate both results
    Private Sub CallPromptxContactAttachmentTypeAttachmentTypeID(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinEditors.EditorButtonEventArgs)
        Dim result As DataRow = Nothing
        Dim searchCode As String = ""
        ' If the lookup returns Nothing, the field is left unchanged.
        result = xContactAttachmentController.SelectxContactAttachmentTypeAttachmentTypeID(searchCode, result)
        UpdateValuesxContactAttachmentTypeAttachmentTypeID(result)
    End Sub

    Private Sub CallViewxContactAttachmentTypeAttachmentTypeID(ByVal sender As Object, ByVal e As EventArgs)
        Dim result As DataRow = m_Controller.ShowxContactAttachmentTypeAttachmentTypeID(m_CurrentRow)
        UpdateValuesxContactAttachmentTypeAttachmentTypeID(result)
    End Sub

    Private Sub UpdateValuesxContactAttachmentTypeAttachmentTypeID(ByVal result As DataRow)
        If Not result Is Nothing Then
            ' Writes to the row directly. ResetCurrentItem then pushes the new value back into the
            ' bound editor.
            CType(Me.bindingSourcexAttachment.Current, DataRowView).Row("AttachmentTypeID") = result("AttachmentTypeID")
            Me.bindingSourcexAttachment.ResetCurrentItem()
        End If
    End Sub

    Private Sub CallPromptxContactsContactID(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinEditors.EditorButtonEventArgs)
        Dim result As DataRow = Nothing
        Dim searchCode As String = ""
        result = xContactAttachmentController.SelectxContactsContactID(searchCode, result)
        UpdateValuesxContactsContactID(result)
    End Sub

    Private Sub CallViewxContactsContactID(ByVal sender As Object, ByVal e As EventArgs)
        Dim result As DataRow = m_Controller.ShowxContactsContactID(m_CurrentRow)
        UpdateValuesxContactsContactID(result)
    End Sub

    Private Sub UpdateValuesxContactsContactID(ByVal result As DataRow)
        If Not result Is Nothing Then
            CType(Me.bindingSourcexAttachment.Current, DataRowView).Row("ContactID") = result("ContactID")
            Me.bindingSourcexAttachment.ResetCurrentItem()
        End If
    End Sub

End Class
End Namespace
