' Edit form for one asset category record, hosted as a smart part and driven by an
' eaAssetCategoryController. After the controller is injected, Initialize binds the form to the
' controller's dataset, registers the binding source on the work item, and builds a
' GenericFormClass helper that styles the controls for the current mode. Each command handler
' first passes InValidState, which commits the pending edit, then calls the controller's Update
' with this control. ResumeBindingPostUpdate switches a saved insert into browse mode.
' m_CurrentRow is the shared row that the menu, context-menu and tooltip handlers hand to the
' controller or the helper.
Imports System.ComponentModel
Imports Microsoft.Practices.CompositeUI
Imports Microsoft.Practices.CompositeUI.SmartParts
Imports Microsoft.Practices.ObjectBuilder
Imports Deklarit.Practices.CompositeUI
Imports Deklarit.Practices.CompositeUI.BuilderStrategies
Imports ZenlaRix
Imports NetAdvantage.Controllers
Namespace SmartParts
<SmartPart()> _
Public Class eaAssetCategoryFormUserControl
    Inherits System.Windows.Forms.UserControl
    Implements IBusinessComponentUserControl

    Public Sub New()

        MyBase.New()
        InitializeComponent()
        Localize()
        SetSize()
    End Sub

    Private Sub Localize()

        Me.label1AssetCategoryDescription.Text = StringResources.eaAssetCategoryAssetCategoryDescriptionDescription
        Me.label1AssetCategoryIsActive.Text = StringResources.eaAssetCategoryAssetCategoryIsActiveDescription
    End Sub

    Private Sub SetSize()

    End Sub
#Region "Properties"

    Private m_Controller As eaAssetCategoryController
    ''' <summary>
    ''' Replaced by the controller's dataset in ChangeBinding, and every later row read or delete
    ''' goes through this reference.
    ''' </summary>
    Private dseaAssetCategoryDataSet1 As eaAssetCategoryDataSet
    ''' <summary>
    ''' CreateNew makes the builder supply a new controller when the control is built, so it is set
    ''' before Initialize reads it.
    ''' </summary>
    <CreateNew(), Browsable(False)> _
    Public Property eaAssetCategoryController() As eaAssetCategoryController

        Get
            Return m_Controller
        End Get
        Set(ByVal value As eaAssetCategoryController)
            m_Controller = value
        End Set

    End Property

    Private m_BaseMethods As GenericFormClass

    Private m_FrameworkDescription As String = StringResources.eaAssetCategoryDescription

    ''' <summary>
    ''' Record being edited. Initialize sets it from row 0 or from a newly added row, and SaveAndNew
    ''' resets it. It stays Nothing until Initialize runs, and the menu handlers pass it on as it
    ''' is.
    ''' </summary>
    Private m_CurrentRow As eaAssetCategoryDataSet.eaAssetCategoryRow


    Private m_Mode As DeklaritMode
    Public Property Mode() As DeklaritMode Implements IBusinessComponentUserControl.Mode
        Get
            Return m_Mode
        End Get
        Set(ByVal Value As DeklaritMode)
            m_Mode = Value
        End Set
    End Property


    ''' <summary>
    ''' Passed to GenericFormClass, and nothing in this control adds to it, so it stays empty.
    ''' </summary>
    Private m_DataGrids As ArrayList = New ArrayList()
    Private m_FirstLevelName As String = "eaAssetCategory"
    Private m_AutoNumber As Boolean = True


    ''' <summary>
    ''' Kept from Initialize so that SaveAndNew can copy the same parent key values into each fresh
    ''' row.
    ''' </summary>
    Private m_ForeignKeys As DataRow
#End Region
#Region "Userclontrol"

    ''' <summary>
    ''' OnBuiltUp runs this once the builder has finished, and the empty body means build-up adds
    ''' nothing here.
    ''' </summary>
    <OnBuiltUp()> _
    Public Sub RegisterUserControls() Implements IBusinessComponentUserControl.RegisterUserControls

    End Sub

    Private Sub eaAssetCategoryFormUserControl_Load(ByVal sender As Object, ByVal e As System.EventArgs)

        'Set the text of the form from the resource file
        Me.Text = StringResources.eaAssetCategoryDescription
        Me.errorProvider1.ContainerControl = Me
    End Sub
#End Region
#Region "Operations"
    ''' <summary>
    ''' Call only after eaAssetCategoryController is set, because ChangeBinding and RegisterBindingSources
    ''' both read it. ChangeBinding swaps in the controller's dataset before GenericFormClass is
    ''' built from dseaAssetCategoryDataSet1, so the helper sees the bound data.
    ''' </summary>
    Public Sub Initialize(ByVal mode As Deklarit.Practices.CompositeUI.DeklaritMode, ByVal foreignKeys As System.Data.DataRow, ByVal isCopy As Boolean) Implements Deklarit.Practices.CompositeUI.IBusinessComponentUserControl.Initialize

        Dim keyPropertyName As String
        ChangeBinding()
        m_ForeignKeys = foreignKeys
        RegisterBindingSources()
        m_Mode = mode
        m_BaseMethods = New GenericFormClass(Me.m_FrameworkDescription, m_FirstLevelName, "eaAssetCategory", m_Mode, Me.dseaAssetCategoryDataSet1, Me.dseaAssetCategoryDataSet1.eaAssetCategory.Columns, Me.Controls, m_DataGrids, Me.m_AutoNumber)
        m_BaseMethods.FormLoadStyle()

        ' Update, Delete, View and Copy show the record that the controller's dataset already holds;
        ' an empty table makes this index throw.
        If m_BaseMethods.IsUpdate OrElse m_BaseMethods.IsDelete() OrElse m_BaseMethods.IsSelect() OrElse isCopy Then
            ' In these modes row 0 of the controller's table is the record to show, so the form
            ' edits that row in place.
            m_CurrentRow = Me.dseaAssetCategoryDataSet1.eaAssetCategory(0)
        End If
        If m_BaseMethods.IsInsert() AndAlso Not isCopy Then
            ' AddNew creates a pending row through the binding source, so the bound controls edit
            ' it directly.
            m_CurrentRow = DirectCast(Me.bindingSourceeaAssetCategory.AddNew, DataRowView).Row
            ' CopyForeignKeyValues returns the names of the columns it filled from foreignKeys.
            ' Each one is locked and hidden because the parent record supplies its value.
            For Each keyPropertyName In Deklarit.Practices.CompositeUI.DataSetUtil.CopyForeignKeyValues(m_CurrentRow, foreignKeys)
                Me.m_BaseMethods.SetReadOnly(keyPropertyName, True)
                Me.m_BaseMethods.GetLabelControl(keyPropertyName).Visible = False
                Me.m_BaseMethods.GetControl(keyPropertyName).Visible = False
            Next
        End If
        SetFocusInFirstField()
    End Sub

    Private Sub SetFocusInFirstField()

        Me.textAssetCategoryDescription.Focus()
    End Sub

    Private Sub RegisterBindingSources()


        ' The binding source is added only once per work item under this fixed key, so a repeated
        ' Initialize keeps the first registration.
        If Not m_Controller.WorkItem.Items.Contains("eaAssetCategory|eaAssetCategory") Then
            m_Controller.WorkItem.Items.Add(Me.bindingSourceeaAssetCategory, "eaAssetCategory|eaAssetCategory")
        End If
    End Sub

    Sub ChangeBinding() Implements IBusinessComponentUserControl.ChangeBinding

        ' The binding source is repointed before the field, so the controls, later row reads and
        ' GenericFormClass all use the dataset the controller saves.
        bindingSourceeaAssetCategory.DataSource = Me.m_Controller.DataSet
        Me.dseaAssetCategoryDataSet1 = Me.m_Controller.DataSet
    End Sub

    <LocalCommandHandler("Close")> _
    Public Sub Close(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Close does not save. It only commits the pending edit and returns OK when the state is
        ' valid.
        If InValidState() Then
            Me.ParentForm.DialogResult = DialogResult.OK
        End If
    End Sub

    <LocalCommandHandler("Save")> _
    Public Sub Save(ByVal sender As Object, ByVal e As System.EventArgs)
        If InValidState() Then
            Me.m_Controller.Update(Me)
        End If
    End Sub

    <LocalCommandHandler("SaveAndClose")> _
    Public Sub SaveAndClose(ByVal sender As Object, ByVal e As System.EventArgs)
        If InValidState() Then
            ' The dialog closes only when Update returns True, so a failed save leaves the form
            ' open for correction.
            If Me.m_Controller.Update(Me) Then
                Me.ParentForm.DialogResult = DialogResult.OK
            End If
        End If
    End Sub

    <LocalCommandHandler("SaveAndNew")> _
    Public Sub SaveAndNew(ByVal sender As Object, ByVal e As System.EventArgs)
        If InValidState() Then
            If Me.m_Controller.Update(Me) Then
                ' A fresh dataset with one empty row replaces the saved one. ChangeBinding must
                ' follow so that the controls and dseaAssetCategoryDataSet1 point at it, and its
                ' row 0 becomes the new current row.
                Me.m_Controller.DataSet = New eaAssetCategoryDataSet()
                DataSetUtil.AddEmptyRow(Me.m_Controller.DataSet)
                Me.ChangeBinding()
                Me.m_CurrentRow = Me.m_Controller.DataSet.eaAssetCategory(0)
                DataSetUtil.CopyForeignKeyValues(m_CurrentRow, m_ForeignKeys)
                SetFocusInFirstField()
            End If
        End If
    End Sub

    <LocalCommandHandler("DeleteInstance")> _
    Public Sub Delete(ByVal sender As Object, ByVal e As System.EventArgs)
        If InValidState() Then
            ' Every row in the table is marked deleted, and Update then sends those deletions
            ' through the controller.
            For Each row As DataRow In Me.dseaAssetCategoryDataSet1.eaAssetCategory.Rows
                row.Delete()
            Next
            If Me.m_Controller.Update(Me) Then
                Me.ParentForm.DialogResult = DialogResult.OK
            End If
        End If
    End Sub

    Public Sub ResumeBindingPostUpdate() Implements IBusinessComponentUserControl.ResumeBindingPostUpdate

        ' Runs after an update. An inserted record that now exists moves to BrowseDetail and the
        ' helper restyles the form: Insert with one row becomes BrowseDetail, while an empty table
        ' keeps the mode unchanged.
        If Me.dseaAssetCategoryDataSet1.eaAssetCategory.Rows.Count > 0 Then
            If m_BaseMethods.IsInsert() Then
                m_Mode = DeklaritMode.BrowseDetail
                m_BaseMethods.Mode = m_Mode
                m_BaseMethods.FormLoadStyle()
            End If
        End If
    End Sub
#End Region
#Region "Supporting Methods"
    ''' <summary>
    ''' This is the gate for every command. It is true only when the work item is Active and
    ''' EndEditBindingSource commits the pending edit. Outside delete mode, validator errors also
    ''' make it false, so a delete ignores field errors. The 0 and 1 returns convert to False and
    ''' True.
    ''' </summary>
    Private Function InValidState() As Boolean

        If m_Controller.WorkItem.Status = WorkItemStatus.Active Then
            If GenericFormClass.EndEditBindingSource(bindingSourceeaAssetCategory, m_Controller.WorkItem, Me) Then
                If Not m_BaseMethods.IsDelete() Then
                    If Me.errorProviderValidator1.HasErrors Then
                        Return 0
                    End If
                End If
                Return 1
            End If
        End If
        Return False
    End Function

    Private Sub ShowMessage(ByVal msg As String)
        ' Uses the form's description as the caption, so messages carry the same title as the
        ' form.
        MessageBox.Show(msg, m_FrameworkDescription, MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

#End Region
#Region "Event Handlers"
#Region "LCH Menu"
    ''' <summary>
    ''' Each menu handler commits and validates first, then passes the current row so the controller
    ''' acts on the record being edited.
    ''' </summary>
    <LocalCommandHandler("NeweaAssetType")> _
    Public Sub NeweaAssetTypeHandler(ByVal sender As Object, ByVal e As System.EventArgs)
        If InValidState() Then
            Me.m_Controller.NeweaAssetType(Me.m_CurrentRow)
        End If
    End Sub

    <LocalCommandHandler("VieweaAssetType")> _
    Public Sub VieweaAssetTypeHandler(ByVal sender As Object, ByVal e As System.EventArgs)
        If InValidState() Then
            Me.m_Controller.VieweaAssetType(Me.m_CurrentRow)
        End If
    End Sub

    <LocalCommandHandler("NeweaMobileNewAssetType")> _
    Public Sub NeweaMobileNewAssetTypeHandler(ByVal sender As Object, ByVal e As System.EventArgs)
        If InValidState() Then
            Me.m_Controller.NeweaMobileNewAssetType(Me.m_CurrentRow)
        End If
    End Sub

    <LocalCommandHandler("VieweaMobileNewAssetType")> _
    Public Sub VieweaMobileNewAssetTypeHandler(ByVal sender As Object, ByVal e As System.EventArgs)
        If InValidState() Then
            Me.m_Controller.VieweaMobileNewAssetType(Me.m_CurrentRow)
        End If
    End Sub

#End Region

    Private Sub SetNullItem_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ' The helper receives the current row so that the clicked item can clear that row's field.
        m_BaseMethods.SetNullItemClickBase(sender, Me.m_CurrentRow)

    End Sub

    Private Sub contextMenu1_Popup(ByVal sender As Object, ByVal e As System.EventArgs)
        ' The helper receives the menu and the current row to build the menu for the field under
        ' the pointer.
        m_BaseMethods.ContextMenu1PopupBase(Me.contextMenu1, Me.m_CurrentRow)
    End Sub

    Private Sub mouseEnter_Text(ByVal sender As Object, ByVal e As System.EventArgs)

        ' The tooltip helper reads the current row together with the control the pointer entered.
        m_BaseMethods.MouseEnterTextBase(Me.toolTip1, Me.m_CurrentRow, sender)


    End Sub

    Private Sub numericEditor_Enter(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Relies on implicit conversion of sender. Selecting all text on entry lets typing replace
        ' the whole number.
        Dim nEditor As Infragistics.Win.UltraWinEditors.UltraNumericEditor = sender
        nEditor.SelectAll()

    End Sub

#End Region


End Class
End Namespace
