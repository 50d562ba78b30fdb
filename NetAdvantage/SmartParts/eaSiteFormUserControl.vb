' A composite UI smart part for editing a single eaSite row through the eaSiteController's
' dataset. The controller must be set before Initialize, because ChangeBinding and
' RegisterBindingSources read it. Initialize builds a GenericFormClass helper from the mode,
' dataset and controls, and that helper then answers every mode check. The local command handlers
' commit pending edits through InValidState before they call the controller's Update or
' child-entity methods. m_CurrentRow is the row those child handlers and the generic editor
' handlers act on.
Option Strict On
Option Explicit On

Imports System.Data
Imports System.Collections
Imports Microsoft.Practices.CompositeUI
Imports Microsoft.Practices.CompositeUI.EventBroker
Imports Microsoft.Practices.CompositeUI.SmartParts
Imports Deklarit.Win
Imports Deklarit.Practices.CompositeUI
Imports Deklarit.Practices.CompositeUI.BuilderStrategies
Imports NetAdvantage.Controllers
Imports DeklaritLibrary
Imports System.ComponentModel
Imports Infragistics.Win.UltraWinGrid
Imports ZenlaRix
Imports ZenlaRix.eaSiteDataSet


Namespace SmartParts
<SmartPart()> _
Public Partial Class eaSiteFormUserControl
    Inherits UserControl
    Implements IBusinessComponentUserControl

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
        ' Localize fills the label captions from string resources, and SetSize currently does
        ' nothing.
        Localize()
        SetSize()
        'Add any initialization after the InitializeComponent() call

    End Sub

#End Region

    Private m_Controller As eaSiteController
    ''' <summary>
    ''' After ChangeBinding this field refers to the same dataset as m_Controller.DataSet, so the
    ''' row index, deletes and row counts below all work on the controller's data.
    ''' </summary>
    Private dseaSiteDataSet1 As ZenlaRix.eaSiteDataSet
    Private m_BaseMethods As GenericFormClass
    Private m_FrameworkDescription As String = StringResources.eaSiteDescription
    ''' <summary>
    ''' Set in Initialize and in SaveAndNew; until Initialize runs it is Nothing for the
    ''' context-menu, tooltip and child handlers.
    ''' </summary>
    Private m_CurrentRow As ZenlaRix.eaSiteDataSet.eaSiteRow
    Private m_Mode As Deklarit.Practices.CompositeUI.DeklaritMode
    ''' <summary>
    ''' Passed to GenericFormClass as its grid list; no grids are added to it here.
    ''' </summary>
    Private m_DataGrids As New ArrayList()
    Private m_FirstLevelName As String = "eaSite"
    Private m_AutoNumber As Boolean = True
    ''' <summary>
    ''' Kept so that SaveAndNew can copy the same parent key values into each fresh row.
    ''' </summary>
    Private m_ForeignKeys As System.Data.DataRow

    Private Sub Localize()
        Me.label1SiteName.Text = StringResources.eaSiteSiteNameDescription
        Me.label1SiteDescription.Text = StringResources.eaSiteSiteDescriptionDescription
        Me.label1SiteNotes.Text = StringResources.eaSiteSiteNotesDescription
        Me.label1SiteIsActive.Text = StringResources.eaSiteSiteIsActiveDescription
    End Sub

    Private Sub SetSize()
    End Sub

    ''' <summary>
    ''' CreateNew tells ObjectBuilder to create a new controller and inject it through this setter.
    ''' </summary>
    <Browsable(False), Microsoft.Practices.ObjectBuilder.CreateNew()> _
    Public Property eaSiteController() As eaSiteController
        Get
            Return Me.m_Controller
        End Get
        Set(ByVal Value As eaSiteController)
            Me.m_Controller = Value
        End Set
    End Property

    Public Property Mode() As DeklaritMode Implements IBusinessComponentUserControl.Mode
        Get
            Return Me.m_Mode
        End Get
        Set(ByVal Value As DeklaritMode)
            Me.m_Mode = Value
        End Set
    End Property

    <OnBuiltUp()> _
    Public Sub RegisterUserControls()    Implements IBusinessComponentUserControl.RegisterUserControls
    End Sub
    Private Sub eaSiteFormUserControl_Load(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Text = StringResources.eaSiteDescription
        ' Pointing the error provider at this control lets it find the bound child controls it
        ' marks.
        errorProvider1.ContainerControl = Me
    End Sub

    ''' <summary>
    ''' Call only after eaSiteController is set, because ChangeBinding and RegisterBindingSources
    ''' both read it. ChangeBinding swaps in the controller's dataset before GenericFormClass is
    ''' built from dseaSiteDataSet1, so the helper sees the bound data.
    ''' </summary>
    Public Sub Initialize(ByVal mode As Deklarit.Practices.CompositeUI.DeklaritMode, ByVal foreignKeys As System.Data.DataRow, ByVal isCopy As Boolean) Implements Deklarit.Practices.CompositeUI.IBusinessComponentUserControl.Initialize

        Dim keyPropertyName As String
        ChangeBinding()
        m_ForeignKeys = foreignKeys
        RegisterBindingSources()
        m_Mode = mode
        ' The helper receives the mode set on the previous line, so its IsInsert, IsUpdate and
        ' IsDelete checks depend on that assignment coming first.
        m_BaseMethods = New GenericFormClass(Me.m_FrameworkDescription, m_FirstLevelName, "eaSite", m_Mode, Me.dseaSiteDataSet1, Me.dseaSiteDataSet1.eaSite.Columns, Me.Controls, m_DataGrids, Me.m_AutoNumber)
        m_BaseMethods.FormLoadStyle()

        ' Update, Delete, View and Copy show the record that the controller's dataset already holds;
        ' an empty table makes this index throw.
        If m_BaseMethods.IsUpdate OrElse m_BaseMethods.IsDelete() OrElse m_BaseMethods.IsSelect() OrElse isCopy Then
            m_CurrentRow = Me.dseaSiteDataSet1.eaSite(0)
        End If
        ' A plain insert adds its row through the binding source, so the bound controls show it.
        ' Parent key columns that CopyForeignKeyValues fills from foreignKeys are made read-only
        ' and hidden, because the parent supplies them.
        If m_BaseMethods.IsInsert() AndAlso Not isCopy Then
            m_CurrentRow = CType(DirectCast(Me.bindingSourceeaSite.AddNew, DataRowView).Row, eaSiteDataSet.eaSiteRow)
            For Each keyPropertyName In Deklarit.Practices.CompositeUI.DataSetUtil.CopyForeignKeyValues(m_CurrentRow, foreignKeys)
                Me.m_BaseMethods.SetReadOnly(keyPropertyName, True)
                Me.m_BaseMethods.GetLabelControl(keyPropertyName).Visible = False
                Me.m_BaseMethods.GetControl(keyPropertyName).Visible = False
            Next
        End If
        SetFocusInFirstField()
    End Sub

    Private Sub SetFocusInFirstField()
        textSiteName.Focus()
    End Sub

    Private Sub RegisterBindingSources()
        'Must register the binding sources in the WorkItem
        If Not Me.m_Controller.WorkItem.Items.Contains("eaSite" + "|" + "eaSite") Then
            Me.m_Controller.WorkItem.Items.Add(bindingSourceeaSite, "eaSite" + "|" + "eaSite")
        End If
    End Sub
    Public Sub ChangeBinding() Implements IBusinessComponentUserControl.ChangeBinding
        ' SaveAndNew also calls this after it replaces the controller's dataset, so the controls
        ' and the field move to the new data together.
        bindingSourceeaSite.DataSource = m_Controller.DataSet
        dseaSiteDataSet1 = m_Controller.DataSet
    End Sub

    <LocalCommandHandler("Close")> _
    Public Sub Close(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Close does not save; it only confirms the dialog when pending edits commit and
        ' validation passes.
        If Me.InValidState Then
            Me.ParentForm.DialogResult = DialogResult.OK
        End If
    End Sub

    <LocalCommandHandler("Save")> _
    Public Sub Save(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If Me.InValidState Then
            ' The result of Update is not checked here, so the form stays open whether or not the
            ' save succeeds.
            m_Controller.Update(Me)
        End If
    End Sub

    <LocalCommandHandler("SaveAndClose")> _
    Public Sub SaveAndClose(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If Me.InValidState Then
            If m_Controller.Update(Me) Then
                Me.ParentForm.DialogResult = DialogResult.OK
            End If
        End If
    End Sub

    <LocalCommandHandler("SaveAndNew")> _
    Public Sub SaveAndNew(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If Me.InValidState Then
            If m_Controller.Update(Me) Then
                ' After a successful save, a new dataset holding one empty row takes over. Row 0
                ' becomes current and gets the stored parent keys again, so the form is ready for
                ' the next record under the same parent.
                m_Controller.DataSet = New eaSiteDataSet()
                DataSetUtil.AddEmptyRow(m_Controller.DataSet)
                ChangeBinding()
                m_CurrentRow = m_Controller.DataSet.eaSite(0)
                DataSetUtil.CopyForeignKeyValues(m_CurrentRow, m_ForeignKeys)
                SetFocusInFirstField()
            End If
        End If
    End Sub

    <LocalCommandHandler("DeleteInstance")> _
    Public Sub Delete(ByVal sender As Object, ByVal e As EventArgs)
        If Me.InValidState Then
            ' Each row in the table is marked for deletion so that Update sends the deletes, and
            ' the dialog closes only if that succeeds.
            For Each dataR As DataRow In Me.dseaSiteDataSet1.eaSite.Rows
                dataR.Delete()
            Next
            If m_Controller.Update(Me) Then
                Me.ParentForm.DialogResult = DialogResult.OK
            End If
        End If
    End Sub
    Public Sub ResumeBindingPostUpdate() Implements IBusinessComponentUserControl.ResumeBindingPostUpdate
        ' After an update that leaves rows, an insert form switches to Edit and restyles itself,
        ' so the saved record is not inserted a second time.
        If dseaSiteDataSet1.eaSite.Rows.Count > 0 Then
            If (m_BaseMethods.IsInsert) Then
                Me.m_Mode = Deklarit.Practices.CompositeUI.DeklaritMode.Edit
                m_BaseMethods.Mode = Me.m_Mode
                m_BaseMethods.FormLoadStyle()
            End If
        End If
    End Sub

    Private Function InValidState() As Boolean
        ' This is True only if the WorkItem is active, the binding-source edit commits, and either
        ' the form is in delete mode or the validator shows no errors. For example, in Delete mode
        ' with errors the check gives Not(False AndAlso True) = True, while in Edit mode with
        ' errors it gives Not(True AndAlso True) = False.
        If Me.m_Controller.WorkItem.Status = WorkItemStatus.Active Then
            If GenericFormClass.EndEditBindingSource(Me.bindingSourceeaSite, Me.m_Controller.WorkItem, Me) Then
                Return Not (Not Me.m_BaseMethods.IsDelete() AndAlso Me.errorProviderValidator1.HasErrors)
            End If
        End If
        Return False
    End Function

    Private Sub ShowMessage(ByVal msg As String)
        ' The framework description is used as the message box caption.
        MessageBox.Show(msg, m_FrameworkDescription, MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

#Region "Handlers for child entities"

    <LocalCommandHandler("NeweaLocation")> _
    Public Sub NeweaLocationHandler(ByVal sender As Object, ByVal e As EventArgs)
        ' Each child handler first commits and validates this form, then passes the current site
        ' row to the controller.
        If Me.InValidState Then
            m_Controller.NeweaLocation(m_CurrentRow)
        End If
    End Sub

    <LocalCommandHandler("VieweaLocation")> _
    Public Sub VieweaLocationHandler(ByVal sender As Object, ByVal e As EventArgs)
        If Me.InValidState Then
            m_Controller.VieweaLocation(m_CurrentRow)
        End If
    End Sub

    <LocalCommandHandler("NeweaMobileNewLocations")> _
    Public Sub NeweaMobileNewLocationsHandler(ByVal sender As Object, ByVal e As EventArgs)
        If Me.InValidState Then
            m_Controller.NeweaMobileNewLocations(m_CurrentRow)
        End If
    End Sub

    <LocalCommandHandler("VieweaMobileNewLocations")> _
    Public Sub VieweaMobileNewLocationsHandler(ByVal sender As Object, ByVal e As EventArgs)
        If Me.InValidState Then
            m_Controller.VieweaMobileNewLocations(m_CurrentRow)
        End If
    End Sub

#End Region

#Region "Generic TextBox events implementation"
    Private Sub SetNullItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' These generic editor events are handed to GenericFormClass together with the current
        ' row, so null-setting, menu state and tooltips use the record being edited.
        m_BaseMethods.SetNullItemClickBase(sender, m_CurrentRow)
    End Sub

    Private Sub contextMenu1_Popup(ByVal sender As Object, ByVal e As EventArgs)
        m_BaseMethods.ContextMenu1PopupBase(Me.contextMenu1, m_CurrentRow)
    End Sub

    Private Sub mouseEnter_Text(ByVal sender As System.Object, ByVal e As System.EventArgs)
        m_BaseMethods.MouseEnterTextBase(Me.toolTip1, m_CurrentRow, sender)
    End Sub

    Private Sub numericEditor_Enter(ByVal sender As Object, ByVal e As EventArgs)
        Dim ue As Infragistics.Win.UltraWinEditors.UltraNumericEditor
        ue = CType(sender, Infragistics.Win.UltraWinEditors.UltraNumericEditor)
        ' Selecting the whole value when the editor is entered means the user's typing replaces
        ' the number instead of adding to it.
        ue.SelectAll()
    End Sub

#End Region

End Class
End Namespace
