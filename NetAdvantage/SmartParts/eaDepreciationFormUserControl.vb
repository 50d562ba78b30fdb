' Edits a single eaDepreciation record as a composite UI smart part, with a controller that
' supplies the dataset, the work item and the save and lookup calls. The host must set
' eaDepreciationController and then call Initialize, which rebinds to the controller's dataset,
' registers the binding source, builds the GenericFormClass helper and picks or creates the
' current row. The Close, Save, SaveAndClose, SaveAndNew and DeleteInstance commands all pass
' through InValidState before touching data. After a save, ResumeBindingPostUpdate moves a new
' record from Insert to Edit mode. The lookup regions write a chosen key from another table into
' the current row.
Imports System.ComponentModel
Imports System.Windows.Forms
Imports Deklarit.Win
Imports DeKlarit.Win.Helper
Imports DeKlarit.Resources
Imports Deklarit.Practices.CompositeUI
Imports Deklarit.Practices.CompositeUI.BuilderStrategies
Imports Microsoft.Practices.CompositeUI.SmartParts
Imports Microsoft.Practices.ObjectBuilder
Imports NetAdvantage.Controllers
Imports ZenlaRix
Imports ZenlaRix.eaDepreciationDataSet

Namespace SmartParts

<SmartPart()> _
Public Class eaDepreciationFormUserControl
    Inherits System.Windows.Forms.UserControl
    Implements IBusinessComponentUserControl

    ''' <summary>
    ''' Only labels are set up here; the controller is not available yet, so binding waits for
    ''' Initialize.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
        Localize()
        SetSize()
    End Sub

    Private Sub Localize()
        Me.label1DepreciationPurchaseOrder.Text = StringResources.eaDepreciationDepreciationPurchaseOrderDescription
        Me.label1DepreciationBeginDate.Text = StringResources.eaDepreciationDepreciationBeginDateDescription
        Me.label1DepreciationPurchaseDate.Text = StringResources.eaDepreciationDepreciationPurchaseDateDescription
        Me.label1DepreciationLastDepreciationDate.Text = StringResources.eaDepreciationDepreciationLastDepreciationDateDescription
        Me.label1DepreciationPurchaseCost.Text = StringResources.eaDepreciationDepreciationPurchaseCostDescription
        Me.label1DepreciationSalvageValue.Text = StringResources.eaDepreciationDepreciationSalvageValueDescription
        Me.label1AssetID.Text = StringResources.eaDepreciationAssetIDDescription
        Me.label1DepreciationClassID.Text = StringResources.eaDepreciationDepreciationClassIDDescription
    End Sub

    Private Sub SetSize()
    End Sub

    ''' <summary>
    ''' CreateNew makes the object builder create a fresh controller and pass it through this setter
    ''' when the control is built; Initialize and every command handler read m_Controller and fail
    ''' with a null reference if it was never set.
    ''' </summary>
    <CreateNew()> _
    <Browsable(False)> _
    Public Property eaDepreciationController() As eaDepreciationController
        Get
            Return m_Controller
        End Get
        Set(ByVal Value As eaDepreciationController)
            m_Controller = Value
        End Set
    End Property

    ''' <summary>
    ''' The mode is also copied into GenericFormClass during Initialize; setting this property
    ''' afterwards changes only the field, and ResumeBindingPostUpdate is where the two are kept in
    ''' step.
    ''' </summary>
    Private m_Mode As DeklaritMode
    Public Property Mode() As Deklarit.Practices.CompositeUI.DeklaritMode Implements IBusinessComponentUserControl.Mode
        Get
            Return m_Mode
        End Get
        Set(ByVal Value As Deklarit.Practices.CompositeUI.DeklaritMode)
            m_Mode = Value
        End Set
    End Property

    <OnBuiltUp()> _
    Public Sub RegisterUserControls() Implements IBusinessComponentUserControl.RegisterUserControls
    End Sub

#Region "Private variables & properties"
    Private m_Controller As NetAdvantage.Controllers.eaDepreciationController
    ''' <summary>
    ''' ChangeBinding replaces this with the controller's dataset, so it and
    ''' bindingSourceeaDepreciation always point at the same data.
    ''' </summary>
    Private dseaDepreciationDataSet1 As ZenlaRix.eaDepreciationDataSet
    Private m_BaseMethods As GenericFormClass
    Private m_FrameworkDescription As String = StringResources.eaDepreciationDescription
    ''' <summary>
    ''' This is the row that the set-null menu, tooltips and view lookups act on; Initialize and
    ''' SaveAndNew assign it.
    ''' </summary>
    Private m_CurrentRow As ZenlaRix.eaDepreciationDataSet.eaDepreciationRow

    Private m_DataGrids As New ArrayList
    Private m_FirstLevelName As String = "eaDepreciation"
    Private m_AutoNumber As Boolean = True
    ''' <summary>
    ''' These are kept from Initialize so SaveAndNew can copy the same parent key values into each
    ''' fresh row.
    ''' </summary>
    Private m_ForeignKeys As DataRow
#End Region

    Private Sub eaDepreciationFormUserControl_Load(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Text = StringResources.eaDepreciationDescription
        ' The error provider is pointed at this control so validation icons appear beside its
        ' child editors.
        Me.errorProvider1.ContainerControl = Me
    End Sub

    ''' <summary>
    ''' Call only after eaDepreciationController is set, because ChangeBinding and RegisterBindingSources
    ''' both read it. ChangeBinding swaps in the controller's dataset before GenericFormClass is
    ''' built from dseaDepreciationDataSet1, so the helper sees the bound data.
    ''' </summary>
    Public Sub Initialize(ByVal mode As Deklarit.Practices.CompositeUI.DeklaritMode, ByVal foreignKeys As System.Data.DataRow, ByVal isCopy As Boolean) Implements Deklarit.Practices.CompositeUI.IBusinessComponentUserControl.Initialize

        Dim keyPropertyName As String
        ChangeBinding()
        m_ForeignKeys = foreignKeys
        RegisterBindingSources()
        ' The mode must be stored before the helper is built, because the helper's constructor
        ' receives m_Mode.
        m_Mode = mode
        m_BaseMethods = New GenericFormClass(Me.m_FrameworkDescription, m_FirstLevelName, "eaDepreciation", m_Mode, Me.dseaDepreciationDataSet1, Me.dseaDepreciationDataSet1.eaDepreciation.Columns, Me.Controls, m_DataGrids, Me.m_AutoNumber)
        m_BaseMethods.FormLoadStyle()

        ' Update, Delete, View and Copy show the record that the controller's dataset already holds;
        ' an empty table makes this index throw.
        If m_BaseMethods.IsUpdate OrElse m_BaseMethods.IsDelete() OrElse m_BaseMethods.IsSelect() OrElse isCopy Then
            m_CurrentRow = Me.dseaDepreciationDataSet1.eaDepreciation(0)
        End If
        ' A plain insert adds a new row through the binding source so the bound editors show it at
        ' once; a copy reuses row 0 already in the dataset.
        If m_BaseMethods.IsInsert() AndAlso Not isCopy Then
            m_CurrentRow = DirectCast(Me.bindingSourceeaDepreciation.AddNew, DataRowView).Row
            ' CopyForeignKeyValues returns the names of the columns it filled from foreignKeys.
            ' For example, if foreignKeys carries an AssetID value, the AssetID editor becomes
            ' read-only, and both the editor and its label are hidden.
            For Each keyPropertyName In Deklarit.Practices.CompositeUI.DataSetUtil.CopyForeignKeyValues(m_CurrentRow, foreignKeys)
                Me.m_BaseMethods.SetReadOnly(keyPropertyName, True)
                Me.m_BaseMethods.GetLabelControl(keyPropertyName).Visible = False
                Me.m_BaseMethods.GetControl(keyPropertyName).Visible = False
            Next
        End If
        SetFocusInFirstField()
    End Sub

    Private Sub SetFocusInFirstField()
        'Put focus on first databound control
        textDepreciationPurchaseOrder.Focus()
    End Sub

    Private Sub RegisterBindingSources()
        ' Registration happens once per work item under a fixed ID, so a second Initialize keeps
        ' the first registered binding source instead of adding another under the same name.
        If Not m_Controller.WorkItem.Items.Contains("eaDepreciation|eaDepreciation") Then
            m_Controller.WorkItem.Items.Add(Me.bindingSourceeaDepreciation, "eaDepreciation|eaDepreciation")
        End If
    End Sub

    ''' <summary>
    ''' This must run again whenever the controller's DataSet is replaced, as SaveAndNew does;
    ''' otherwise the editors keep showing the old dataset.
    ''' </summary>
    Public Sub ChangeBinding() Implements IBusinessComponentUserControl.ChangeBinding
        'Change Binding
        bindingSourceeaDepreciation.DataSource = m_Controller.DataSet
        Me.dseaDepreciationDataSet1 = m_Controller.DataSet
    End Sub

    <LocalCommandHandler("Close")> _
    Public Sub Close(ByVal sender As Object, ByVal e As EventArgs)
        If InValidState() Then
            ' Setting DialogResult on the host form closes it; an invalid state leaves the form
            ' open for correction.
            Me.ParentForm.DialogResult = DialogResult.OK
        End If
    End Sub

    <LocalCommandHandler("Save")> _
    Public Sub Save(ByVal sender As Object, ByVal e As EventArgs)
        If InValidState() Then
            ' The Update result is ignored and the form stays open whether or not the save
            ' succeeds.
            m_Controller.Update(Me)
        End If
    End Sub

    <LocalCommandHandler("SaveAndClose")> _
    Public Sub SaveAndClose(ByVal sender As Object, ByVal e As EventArgs)
        If InValidState() Then
            ' The form closes only when Update reports success, so a failed save keeps the user's
            ' edits on screen.
            If m_Controller.Update(Me) Then
                Me.ParentForm.DialogResult = DialogResult.OK
            End If
        End If
    End Sub

    <LocalCommandHandler("SaveAndNew")> _
    Public Sub SaveAndNew(ByVal sender As Object, ByVal e As EventArgs)
        If InValidState() Then
            If m_Controller.Update(Me) Then
                'Make new DataRow
                m_Controller.DataSet = New eaDepreciationDataSet
                DataSetUtil.AddEmptyRow(m_Controller.DataSet)
                ChangeBinding()
                'Set reference current row
                m_CurrentRow = m_Controller.DataSet.eaDepreciation(0)
                'Add foreign key values
                DataSetUtil.CopyForeignKeyValues(m_CurrentRow, m_ForeignKeys)
                'Put focus on first databound control
                SetFocusInFirstField()
            End If
        End If
    End Sub

    <LocalCommandHandler("DeleteInstance")> _
    Public Sub Delete(ByVal sender As Object, ByVal e As EventArgs)
        ' Each row is marked deleted so that the controller's Update sends the deletions; the form
        ' closes only after they succeed.
        If InValidState() Then
            'Delete all rows
            For Each eaDepreciationRow As DataRow In Me.dseaDepreciationDataSet1.eaDepreciation.Rows
                eaDepreciationRow.Delete()
            Next
            If m_Controller.Update(Me) Then
                Me.ParentForm.DialogResult = DialogResult.OK
            End If
        End If
    End Sub

    Public Sub ResumeBindingPostUpdate() Implements IBusinessComponentUserControl.ResumeBindingPostUpdate
        ' An empty table, as left after a delete, has no record to switch modes for.
        If Me.dseaDepreciationDataSet1.eaDepreciation.Rows.Count = 0 Then
            Exit Sub
        End If
        ' After the first successful insert, the record exists, so the mode moves to Edit and
        ' later saves update that record instead of inserting it again; FormLoadStyle reapplies
        ' the styling for the new mode.
        If m_BaseMethods.IsInsert Then
            'Change User Mode from Insert to Edit
            m_Mode = DeklaritMode.Edit
            m_BaseMethods.Mode = m_Mode
            m_BaseMethods.FormLoadStyle()
        End If
    End Sub

    ''' <summary>
    ''' The result is True only when the work item is Active, pending edits in the binding source
    ''' commit, and either the form is in delete mode or the validator has no errors. For example,
    ''' in Edit with one field error the result is False and nothing is saved; in Delete mode the
    ''' same error is ignored and the result is True.
    ''' </summary>
    Private Function InValidState() As Boolean
        If m_Controller.WorkItem.Status = Microsoft.Practices.CompositeUI.WorkItemStatus.Active Then
            If GenericFormClass.EndEditBindingSource(bindingSourceeaDepreciation, m_Controller.WorkItem, Me) Then
                'don't check for errors if we want to delete
                Return m_BaseMethods.IsDelete OrElse Not errorProviderValidator1.HasErrors
            End If
        End If
        Return False
    End Function

    Private Sub ShowMessage(ByVal msg As String)
        MessageBox.Show(msg, m_FrameworkDescription, MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    ''' <summary>
    ''' These handlers pass m_CurrentRow to the helper, so they depend on Initialize having built
    ''' m_BaseMethods and chosen the row.
    ''' </summary>
    Private Sub SetNullItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        m_BaseMethods.SetNullItemClickBase(sender, m_CurrentRow)
    End Sub

    Private Sub contextMenu1_Popup(ByVal sender As System.Object, ByVal e As System.EventArgs)
        m_BaseMethods.ContextMenu1PopupBase(contextMenu1, m_CurrentRow)
    End Sub

    Private Sub mouseEnter_Text(ByVal sender As System.Object, ByVal e As System.EventArgs)
        m_BaseMethods.MouseEnterTextBase(toolTip1, m_CurrentRow, sender)
    End Sub

    Private Sub numericEditor_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Selecting all the text on entry lets typing replace the whole numeric value.
        Dim editor As Infragistics.Win.UltraWinEditors.UltraNumericEditor = CType(sender, Infragistics.Win.UltraWinEditors.UltraNumericEditor)
        editor.SelectAll()
    End Sub



#Region "Form Prompt eaAssetAssetID"
    ''' <summary>
    ''' The prompt opens with no search text and no referenced row; a cancelled prompt returns
    ''' Nothing, which UpdateValueseaAssetAssetID ignores.
    ''' </summary>
    Private Sub CallPrompteaAssetAssetID(ByVal sender As System.Object, ByVal e As Infragistics.Win.UltraWinEditors.EditorButtonEventArgs)
        'Get the contextual search value -> if you want to force the user a certain search
        Dim DefaultSearchValue As String = ""
        'set referenced id by checking the focused row
        Dim ReferencedRow As DataRow = Nothing
        'get the results from the prompt
        Dim result As DataRow = eaDepreciationController.SelecteaAssetAssetID(DefaultSearchValue, ReferencedRow)
        UpdateValueseaAssetAssetID(result)
    End Sub

    Private Sub CallVieweaAssetAssetID(ByVal sender As Object, ByVal e As System.EventArgs)
        'Call ShoweaAsset
        Dim result As DataRow = m_Controller.ShoweaAssetAssetID(m_CurrentRow)
        UpdateValueseaAssetAssetID(result)
    End Sub

    Private Sub UpdateValueseaAssetAssetID(ByVal result As DataRow)
        'check not Nothing
        If result Is Nothing Then
            Exit Sub
        End If

        'Set the Current data row
        CType(bindingSourceeaDepreciation.Current, DataRowView).Row.Item("AssetID") = result.Item("AssetID")
        ' ResetCurrentItem makes the bound editors reread the row; without it, the AssetID editor
        ' would keep showing the old value.
        bindingSourceeaDepreciation.ResetCurrentItem()
    End Sub

#End Region

#Region "Form Prompt eaDepreciationClassDepreciationClassID"
    ''' <summary>
    ''' This mirrors the asset prompt, using the depreciation class lookup with an empty search and
    ''' no referenced row.
    ''' </summary>
    Private Sub CallPrompteaDepreciationClassDepreciationClassID(ByVal sender As System.Object, ByVal e As Infragistics.Win.UltraWinEditors.EditorButtonEventArgs)
        'Get the contextual search value -> if you want to force the user a certain search
        Dim DefaultSearchValue As String = ""
        'set referenced id by checking the focused row
        Dim ReferencedRow As DataRow = Nothing
        'get the results from the prompt
        Dim result As DataRow = eaDepreciationController.SelecteaDepreciationClassDepreciationClassID(DefaultSearchValue, ReferencedRow)
        UpdateValueseaDepreciationClassDepreciationClassID(result)
    End Sub

    Private Sub CallVieweaDepreciationClassDepreciationClassID(ByVal sender As Object, ByVal e As System.EventArgs)
        'Call ShoweaDepreciationClass
        Dim result As DataRow = m_Controller.ShoweaDepreciationClassDepreciationClassID(m_CurrentRow)
        UpdateValueseaDepreciationClassDepreciationClassID(result)
    End Sub

    Private Sub UpdateValueseaDepreciationClassDepreciationClassID(ByVal result As DataRow)
        'check not Nothing
        If result Is Nothing Then
            Exit Sub
        End If

        'Set the Current data row
        CType(bindingSourceeaDepreciation.Current, DataRowView).Row.Item("DepreciationClassID") = result.Item("DepreciationClassID")
        bindingSourceeaDepreciation.ResetCurrentItem()
    End Sub

#End Region


End Class
End Namespace
