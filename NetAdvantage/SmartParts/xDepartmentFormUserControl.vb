Imports System.ComponentModel

Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinEditors
Imports Infragistics.Win.Misc

Imports Deklarit.Practices.CompositeUI
Imports Deklarit.Practices.CompositeUI.BuilderStrategies

Imports Deklarit.Resources
Imports Deklarit.Win

Imports ZenlaRix

Imports NetAdvantage.Controllers

Namespace SmartParts
    <Microsoft.Practices.CompositeUI.SmartParts.SmartPart()> _
    Public Class xDepartmentFormUserControl
        Implements IBusinessComponentUserControl

#Region "Class Attributes"
        Private m_Controller As xDepartmentController
        Private dsxDepartmentDataSet1 As xDepartmentDataSet
        Private m_BaseMethods As GenericFormClass
        ''' <summary>
        ''' Also used as the caption of message boxes on this form.
        ''' </summary>
        Private m_FrameworkDescription As String = StringResources.xDepartmentDescription
        Private m_CurrentRow As xDepartmentDataSet.xDepartmentRow
        Private m_Mode As Deklarit.Practices.CompositeUI.DeklaritMode
        Private m_DataGrids As ArrayList = New ArrayList
        Private m_FirstLevelName As String = "xDepartment"
        Private m_AutoNumber As Boolean = True

        ''' <summary>
        ''' Kept so SaveAndNew can copy the same parent values into each new row.
        ''' </summary>
        Private m_ForeignKeys As DataRow
#End Region

#Region "Constructor"
        Public Sub New()
            'Initialize the components
            InitializeComponent()

            'Replace hard coded strings with resources
            Localize()

            'Address cut out labels due to forced high resolution
            SetSize()
        End Sub
#End Region

#Region "Supporting methods"
        Private Sub Localize()
            'Put here all localizable components
            Me.label1DepartmentName.Text = StringResources.xDepartmentDepartmentNameDescription
            Me.label1DepartmentCode.Text = StringResources.xDepartmentDepartmentCodeDescription
        End Sub

        Private Sub SetSize()
        End Sub
#End Region

#Region "Controller"
        ''' <summary>
        ''' ObjectBuilder creates the controller when the SmartPart is built, and Initialize and
        ''' ChangeBinding rely on it being set by then.
        ''' </summary>
        <Microsoft.Practices.ObjectBuilder.CreateNew()> _
        <Browsable(False)> _
        Public Property xDepartmentController() As xDepartmentController
            Get
                Return Me.m_Controller
            End Get
            Set(ByVal Value As xDepartmentController)
                Me.m_Controller = Value
            End Set
        End Property
#End Region

#Region "Interface implementation"
        Public Property Mode() As DeklaritMode Implements IBusinessComponentUserControl.Mode
            Get
                Return Me.m_Mode
            End Get
            Set(ByVal Value As DeklaritMode)
                Me.m_Mode = Value
            End Set
        End Property

        <OnBuiltUp()> _
        Public Sub RegisterUserControls() Implements IBusinessComponentUserControl.RegisterUserControls
        End Sub

        Private Sub xDepartmentFormUserControl_Load(ByVal sender As Object, ByVal e As System.EventArgs)
            Me.Text = StringResources.xDepartmentDescription
            Me.errorProvider1.ContainerControl = Me

        End Sub

        Public Sub Initialize(ByVal mode As DeklaritMode, ByVal foreignKeys As DataRow, ByVal isCopy As Boolean) Implements IBusinessComponentUserControl.Initialize
            'Used datasets and binding configuration
            ChangeBinding()

            m_ForeignKeys = foreignKeys
            'Register binding sources.
            RegisterBindingSources()

            m_Mode = mode

            ' ChangeBinding must run first: it points dsxDepartmentDataSet1 at the controller's dataset,
            ' and that dataset and its columns are what GenericFormClass receives here.
            m_BaseMethods = New GenericFormClass(m_FrameworkDescription, m_FirstLevelName, "xDepartment", m_Mode, dsxDepartmentDataSet1, dsxDepartmentDataSet1.xDepartment.Columns, Controls, m_DataGrids, m_AutoNumber)

            'current bindings
            m_BaseMethods.FormLoadStyle()

            'preparation for records on screen

            If m_BaseMethods.IsUpdate OrElse m_BaseMethods.IsDelete OrElse m_BaseMethods.IsSelect OrElse isCopy Then

                ' Update, delete, select and copy all take row 0 as the record, so the
                ' controller's dataset must already hold at least one xDepartment row.
                m_CurrentRow = dsxDepartmentDataSet1.xDepartment(0)

            End If
            ' A copy keeps the row already loaded, so only a plain insert adds a blank row through
            ' the binding source.
            If m_BaseMethods.IsInsert AndAlso Not isCopy Then
                'This is !NEW! form record

                'ADDS a row next to last record
                'This automatically moves the pointer to the last record
                m_CurrentRow = CType(bindingSourcexDepartment.AddNew(), DataRowView).Row

                'this is new record being added

                For Each foreignKey As String In DataSetUtil.CopyForeignKeyValues(m_CurrentRow, foreignKeys)
                    'hide readonly foreign keys from new forms
                    m_BaseMethods.SetReadOnly(foreignKey, True)
                    ' Each foreign key value copied from the caller's row is fixed for this
                    ' record, so its field and label are hidden rather than left editable.
                    m_BaseMethods.GetLabelControl(foreignKey).Visible = False
                    m_BaseMethods.GetControl(foreignKey).Visible = False
                Next
            End If

            SetFocusInFirstField()
        End Sub

        Private Sub SetFocusInFirstField()
            Me.textDepartmentName.Focus()
        End Sub
#End Region

#Region "Binding"
        Private Sub RegisterBindingSources()
            'Register the BindingSource (specifying the table name) to the WorkItem. 
            'This allows other SmartParts to data bind to the same 
            'BindingSource without having a dependency on this SmartPart.
            If Not Me.m_Controller.WorkItem.Items.Contains("xDepartment|xDepartment") Then
                Me.m_Controller.WorkItem.Items.Add(bindingSourcexDepartment, "xDepartment|xDepartment")
            End If
        End Sub

        Public Sub ChangeBinding() Implements IBusinessComponentUserControl.ChangeBinding
            'Binds main datasource to generate dataset
            Me.bindingSourcexDepartment.DataSource = Me.m_Controller.DataSet
            'Rebinds singleton persistent dataset.
            Me.dsxDepartmentDataSet1 = Me.m_Controller.DataSet
        End Sub


#End Region

#Region "Support methods"

        ' All commands handlers have direct access to the private objects through the following communication channel


        'COMMANDS MANAGEMENT

        'Cancel as close no resume binding
        <LocalCommandHandler("Close")> _
        Public Sub Close(ByVal sender As Object, ByVal e As EventArgs)
            ' The parent form closes only if the pending edit commits; otherwise the user stays on
            ' the form.
            If InValidState() Then
                Me.ParentForm.DialogResult = DialogResult.OK
            End If
        End Sub

#Region "Save command"

        <Deklarit.Practices.CompositeUI.LocalCommandHandler("Save")> _
        Public Sub Save(ByVal sender As Object, ByVal e As EventArgs)
            If InValidState() Then
                ' The form stays open whether or not Update succeeds.
                m_Controller.Update(Me)
            End If
        End Sub
#End Region

        'Manage save and close commands
        <LocalCommandHandler("SaveAndClose")> _
        Public Sub SaveAndClose(ByVal sender As Object, ByVal e As EventArgs)
            If InValidState() Then
                ' The dialog closes only when Update reports success, so a failed save keeps the
                ' user's entry on screen.
                If m_Controller.Update(Me) Then
                    Me.ParentForm.DialogResult = DialogResult.OK
                End If
            End If
        End Sub

        'Manage Save And New Command 
        <LocalCommandHandler("SaveAndNew")> _
        Public Sub SaveAndNew(ByVal sender As Object, ByVal e As EventArgs)
            If InValidState() Then
                If m_Controller.Update(Me) Then
                    ' The saved dataset is replaced, not cleared, so the next record starts with
                    ' no leftover rows or row states.
                    m_Controller.DataSet = New xDepartmentDataSet

                    DataSetUtil.AddEmptyRow(m_Controller.DataSet)

                    'Used datasets and binding configuration
                    ChangeBinding()

                    m_CurrentRow = m_Controller.DataSet.xDepartment(0)
                    ' Each new record of a save-and-new run gets the same parent values.
                    DataSetUtil.CopyForeignKeyValues(m_CurrentRow, m_ForeignKeys)

                    SetFocusInFirstField()
                End If
            End If

        End Sub

        'Manage delete command
        <LocalCommandHandler("DeleteInstance")> _
        Public Sub Delete(ByVal sender As Object, ByVal e As EventArgs)
            Dim currentRow As DataRow
            If InValidState() Then

                ' Nothing is removed from storage until Update succeeds.
                For Each currentRow In Me.dsxDepartmentDataSet1.xDepartment.Rows
                    currentRow.Delete()
                Next

                If m_Controller.Update(Me) Then
                    Me.ParentForm.DialogResult = DialogResult.OK
                End If
            End If
        End Sub

        ''' <summary>
        ''' After an inserted record is saved, the form switches to Modify and restyles itself, so
        ''' the record on screen is then handled as an existing one.
        ''' </summary>
        Public Sub ResumeBindingPostUpdate() Implements IBusinessComponentUserControl.ResumeBindingPostUpdate

            If dsxDepartmentDataSet1.xDepartment.Rows.Count > 0 Then
                If m_BaseMethods.IsInsert Then
                    m_Mode = DeklaritMode.Modify
                    m_BaseMethods.Mode = m_Mode
                    m_BaseMethods.FormLoadStyle()
                End If
            End If

        End Sub

        ''' <summary>
        ''' Any command is refused while the WorkItem is not active. EndEditBindingSource commits
        ''' the pending edit first, and errors are checked only if that succeeds. Delete mode
        ''' ignores validation errors so an invalid record can still be deleted.
        ''' </summary>
        Private Function InValidState() As Boolean
            If Me.m_Controller.WorkItem.Status = Microsoft.Practices.CompositeUI.WorkItemStatus.Active Then
                Return GenericFormClass.EndEditBindingSource(bindingSourcexDepartment, m_Controller.WorkItem, Me) _
                AndAlso (m_BaseMethods.IsDelete OrElse Not Me.errorProviderValidator1.HasErrors)
            End If
            Return False
        End Function

        Private Sub ShowMessage(ByVal msg As String)
            MessageBox.Show(msg, m_FrameworkDescription, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Sub

#End Region

#Region "commands from inside textBoxes"
        <LocalCommandHandler("NeweaAsset")> _
        Public Sub NeweaAssetHandler(ByVal sender As Object, ByVal e As EventArgs)
            ' Related records are opened for m_CurrentRow only after the pending edit is
            ' committed.
            If InValidState() Then m_Controller.NeweaAsset(m_CurrentRow)
        End Sub

        <LocalCommandHandler("VieweaAsset")> _
        Public Sub VieweaAssetHandler(ByVal sender As Object, ByVal e As EventArgs)
            If InValidState() Then m_Controller.VieweaAsset(m_CurrentRow)
        End Sub

        <LocalCommandHandler("NewxContacts")> _
        Public Sub NewxContactsHandler(ByVal sender As Object, ByVal e As EventArgs)
            If InValidState() Then m_Controller.NewxContacts(m_CurrentRow)
        End Sub

        <LocalCommandHandler("ViewxContacts")> _
        Public Sub ViewxContactsHandler(ByVal sender As Object, ByVal e As EventArgs)
            If InValidState() Then m_Controller.ViewxContacts(m_CurrentRow)
        End Sub

#End Region

#Region "TextBox Level"

        ' Click Event Base Class In Generic Form Class
        Private Sub SetNullItem_Click(ByVal sender As Object, ByVal e As EventArgs)
            m_BaseMethods.SetNullItemClickBase(sender, m_CurrentRow)
        End Sub

        ' Popup Event Base Class In Generic Form Class
        Private Sub contextMenu1_Popup(ByVal sender As Object, ByVal e As EventArgs)
            m_BaseMethods.ContextMenu1PopupBase(Me.contextMenu1, m_CurrentRow)
        End Sub

        'Mouse Enter Event Base Class In Generic Form Class
        Private Sub mouseEnter_Text(ByVal sender As Object, ByVal e As EventArgs)
            m_BaseMethods.MouseEnterTextBase(Me.toolTip1, m_CurrentRow, sender)
        End Sub

#End Region

    End Class
End Namespace
