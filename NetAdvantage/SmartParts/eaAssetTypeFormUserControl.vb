' Provides the edit form for one asset type record, hosted as a smart part. The builder injects
' the controller through the eaAssetTypeController property. Initialize then points
' bindingSourceeaAssetType at the controller's dataset, registers that binding source in the work
' item and builds a GenericFormClass helper that styles the form by mode and finds controls by
' column name. Each command handler first passes through InValidState and leaves persistence to
' the controller's Update. m_CurrentRow is the record that context menus, tooltips and
' related-entity commands act on, so Initialize must run before any of them.
Imports System.ComponentModel
Imports Deklarit
Imports Deklarit.Practices.CompositeUI
Imports Deklarit.Practices.CompositeUI.BuilderStrategies
Imports Microsoft.Practices.CompositeUI
Imports Microsoft.Practices.CompositeUI.SmartParts
Imports Microsoft.Practices.ObjectBuilder
Imports Infragistics.Win.UltraWinEditors
Imports ZenlaRix
Imports NetAdvantage.Controllers

Namespace SmartParts
<SmartPart()> _
Public Class eaAssetTypeFormUserControl
    Inherits System.Windows.Forms.UserControl
    Implements IBusinessComponentUserControl

#Region "Private variables"
    ''' <summary>
    ''' Injected through the eaAssetTypeController property; it owns the dataset and work item that
    ''' Initialize, ChangeBinding, RegisterBindingSources and every command read, so it must be set
    ''' before Initialize is called.
    ''' </summary>
    Private m_Controller As eaAssetTypeController
    ''' <summary>
    ''' After ChangeBinding this refers to the controller's dataset; Delete and
    ''' ResumeBindingPostUpdate read this field rather than m_Controller.DataSet.
    ''' </summary>
    Private dseaAssetTypeDataSet1 As eaAssetTypeDataSet
    ''' <summary>
    ''' Created in Initialize; the mode checks, form styling, read-only setting and control lookups
    ''' below all go through it.
    ''' </summary>
    Private m_BaseMethods As GenericFormClass
    Private m_FrameworkDescription As String = StringResources.eaAssetTypeDescription
    ''' <summary>
    ''' The edited record: row 0 of the table for Update, Delete, View and Copy, a row from AddNew
    ''' for a plain insert, and the fresh empty row after SaveAndNew.
    ''' </summary>
    Private m_CurrentRow As eaAssetTypeDataSet.eaAssetTypeRow
    Private m_Mode As DeklaritMode
    ''' <summary>
    ''' Handed to GenericFormClass as is; nothing in this control adds grids to it.
    ''' </summary>
    Private m_DataGrids As New ArrayList
    Private m_FirstLevelName As String = "eaAssetType"
    Private m_AutoNumber As Boolean = True
    ''' <summary>
    ''' Kept from Initialize so SaveAndNew can copy the same parent key values into every following
    ''' new row.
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
        label1AssetTypeName.Text = StringResources.eaAssetTypeAssetTypeNameDescription
        label1AssetTypeDescription.Text = StringResources.eaAssetTypeAssetTypeDescriptionDescription
        label1AssetTypeModel.Text = StringResources.eaAssetTypeAssetTypeModelDescription
        label1AssetTypeLength.Text = StringResources.eaAssetTypeAssetTypeLengthDescription
        label1AssetTypeWidth.Text = StringResources.eaAssetTypeAssetTypeWidthDescription
        label1AssetTypeHeight.Text = StringResources.eaAssetTypeAssetTypeHeightDescription
        label1AssetTypeWeight.Text = StringResources.eaAssetTypeAssetTypeWeightDescription
        label1AssetTypeCheckoutLength.Text = StringResources.eaAssetTypeAssetTypeCheckoutLengthDescription
        label1AssetCategoryID.Text = StringResources.eaAssetTypeAssetCategoryIDDescription
        label1AssetManufacturerID.Text = StringResources.eaAssetTypeAssetManufacturerIDDescription
        label1CompanyID.Text = StringResources.eaAssetTypeCompanyIDDescription
        label1AssetTypeIsActive.Text = StringResources.eaAssetTypeAssetTypeIsActiveDescription
    End Sub

    Private Sub SetSize()
    End Sub

#Region "Properties"

    <CreateNew()> _
    <Browsable(False)> _
    Public Property eaAssetTypeController() As eaAssetTypeController
        Get
            Return m_Controller
        End Get
        Set(ByVal Value As eaAssetTypeController)
            m_Controller = Value
        End Set
    End Property

    ''' <summary>
    ''' Setting this changes only m_Mode; GenericFormClass keeps the mode it was given in Initialize
    ''' or ResumeBindingPostUpdate.
    ''' </summary>
    Public Property Mode() As DeklaritMode Implements IBusinessComponentUserControl.Mode
        'No necesario
        Get
            Return m_Mode
        End Get
        Set(ByVal Value As DeklaritMode)
            m_Mode = Value
        End Set
    End Property
#End Region


    <OnBuiltUp()> _
    Public Sub RegisterUserControls() Implements IBusinessComponentUserControl.RegisterUserControls
    End Sub

#Region "Load User Control"

    ''' <summary>
    ''' STANDARD - El evento Load del control
    ''' Despues del paso por ChangeBinding se realizan las operaciones comunes del evento Load
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Overloads Sub eaAssetTypeFormUserControl_Load(ByVal sender As Object, ByVal e As System.EventArgs)

        Me.Text = StringResources.eaAssetTypeDescription
        errorProvider1.ContainerControl = Me
    End Sub
#End Region

#Region "Set Focus"
    ''' <summary>
    ''' Call only after eaAssetTypeController is set, because ChangeBinding and RegisterBindingSources
    ''' both read it. ChangeBinding swaps in the controller's dataset before GenericFormClass is
    ''' built from dseaAssetTypeDataSet1, so the helper sees the bound data.
    ''' </summary>
    Public Sub Initialize(ByVal mode As Deklarit.Practices.CompositeUI.DeklaritMode, ByVal foreignKeys As System.Data.DataRow, ByVal isCopy As Boolean) Implements Deklarit.Practices.CompositeUI.IBusinessComponentUserControl.Initialize

        Dim keyPropertyName As String
        ChangeBinding()
        m_ForeignKeys = foreignKeys
        RegisterBindingSources()
        m_Mode = mode
        ' The helper receives the table's columns and this control's Controls collection;
        ' SetReadOnly, GetLabelControl and GetControl below look editors and labels up by column
        ' name through it.
        m_BaseMethods = New GenericFormClass(Me.m_FrameworkDescription, m_FirstLevelName, "eaAssetType", m_Mode, Me.dseaAssetTypeDataSet1, Me.dseaAssetTypeDataSet1.eaAssetType.Columns, Me.Controls, m_DataGrids, Me.m_AutoNumber)
        m_BaseMethods.FormLoadStyle()

        ' Update, Delete, View and Copy show the record that the controller's dataset already holds;
        ' an empty table makes this index throw.
        If m_BaseMethods.IsUpdate OrElse m_BaseMethods.IsDelete() OrElse m_BaseMethods.IsSelect() OrElse isCopy Then
            m_CurrentRow = Me.dseaAssetTypeDataSet1.eaAssetType(0)
        End If
        If m_BaseMethods.IsInsert() AndAlso Not isCopy Then
            ' AddNew appends a row to the bound table and makes it the binding source's current
            ' item; its underlying DataRow becomes m_CurrentRow.
            m_CurrentRow = DirectCast(Me.bindingSourceeaAssetType.AddNew, DataRowView).Row
            ' CopyForeignKeyValues fills the new row from the parent's foreign keys and yields the
            ' names of the columns it filled; each one is locked and hidden, e.g. if foreignKeys
            ' carries CompanyID, the CompanyID label and editor disappear and the value cannot be
            ' edited.
            For Each keyPropertyName In Deklarit.Practices.CompositeUI.DataSetUtil.CopyForeignKeyValues(m_CurrentRow, foreignKeys)
                Me.m_BaseMethods.SetReadOnly(keyPropertyName, True)
                Me.m_BaseMethods.GetLabelControl(keyPropertyName).Visible = False
                Me.m_BaseMethods.GetControl(keyPropertyName).Visible = False
            Next
        End If
        SetFocusInFirstField()
    End Sub

    Private Sub SetFocusInFirstField()
        textAssetTypeName.Focus()
    End Sub
#End Region

    Private Sub RegisterBindingSources()
        ' The Contains check keeps a second Initialize on the same work item from registering the
        ' key a second time.
        If Not m_Controller.WorkItem.Items.Contains("eaAssetType|eaAssetType") Then _
            m_Controller.WorkItem.Items.Add(bindingSourceeaAssetType, "eaAssetType|eaAssetType")
    End Sub

#Region "Change DataSet"
    ''' <summary>
    ''' STANDARD - Cambia los BindingSources al nuevo DataSet del controller
    ''' </summary>
    ''' <remarks></remarks>
    Sub ChangeBinding() Implements IBusinessComponentUserControl.ChangeBinding
        ' Both must move together: bound controls edit through the binding source, while Delete
        ' and ResumeBindingPostUpdate read the field.
        bindingSourceeaAssetType.DataSource = m_Controller.DataSet
        dseaAssetTypeDataSet1 = m_Controller.DataSet
    End Sub
#End Region

#Region "Close Form"

    ''' <summary>
    ''' STANDARD - Handles the Close command.
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    <LocalCommandHandler("Close")> _
    Public Sub Close(ByVal sender As Object, ByVal e As EventArgs)
        ' Setting DialogResult on the modal parent closes it; no Update is called, so the
        ' controller's pending changes are not saved here.
        If InValidState() Then
            Me.ParentForm.DialogResult = DialogResult.OK 'Cerramos (ver propiedades del formulario)
        End If
    End Sub
#End Region

#Region "Save"
    ''' <summary>
    ''' STANDARD - Propaga los cambios en el Controller.DataSet
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    <LocalCommandHandler("Save")> _
    Public Sub Save(ByVal sender As Object, ByVal e As EventArgs)
        If InValidState() Then
            ' Update's result is ignored, so the form stays open whether or not the save
            ' succeeded.
            m_Controller.Update(Me)
        End If
    End Sub
#End Region

#Region "Save And Close"
    ''' <summary>
    ''' STANDARD - Guarda los cambios y cierra el formulario
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    <LocalCommandHandler("SaveAndClose")> _
    Public Sub SaveAndClose(ByVal sender As Object, ByVal e As EventArgs)
        If InValidState() Then
            ' The parent closes only when Update reports success; on failure the user stays on the
            ' form with the data intact.
            If m_Controller.Update(Me) Then
                Me.ParentForm.DialogResult = DialogResult.OK
            End If
        End If
    End Sub
#End Region

#Region "Save And New"
    ''' <summary>
    ''' STANDARD - Propaga los cambios y permite seguir ingresando otro elemento
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    <LocalCommandHandler("SaveAndNew")> _
    Public Sub SaveAndNew(ByVal sender As Object, ByVal e As EventArgs)
        If InValidState() Then
            If m_Controller.Update(Me) Then
                ' After a successful save, a new dataset with one empty row replaces the old one,
                ' and ChangeBinding must run next so the controls and dseaAssetTypeDataSet1 stop
                ' pointing at the saved data.
                m_Controller.DataSet = New eaAssetTypeDataSet
                DataSetUtil.AddEmptyRow(m_Controller.DataSet)
                ChangeBinding()
                ' Row 0 is the empty row just added, so m_CurrentRow follows the new record.
                m_CurrentRow = m_Controller.DataSet.eaAssetType(0)
                ' Only the values are copied again; fields that Initialize hid and locked stay
                ' that way.
                DataSetUtil.CopyForeignKeyValues(m_CurrentRow, m_ForeignKeys)
                SetFocusInFirstField()
            End If
        End If
    End Sub
#End Region

#Region "Delete"
    ''' <summary>
    ''' STANDARD - Elimina el elemento de la base de datos
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    <LocalCommandHandler("DeleteInstance")> _
    Public Sub Delete(ByVal sender As Object, ByVal e As EventArgs)
        If InValidState() Then
            Dim row As DataRow
            ' Delete marks each row of the table deleted; Update then sends the deletion through
            ' the controller.
            For Each row In dseaAssetTypeDataSet1.eaAssetType.Rows
                row.Delete()
            Next
            If m_Controller.Update(Me) Then
                Me.ParentForm.DialogResult = DialogResult.OK
            End If
        End If
    End Sub
#End Region

    Public Sub ResumeBindingPostUpdate() Implements IBusinessComponentUserControl.ResumeBindingPostUpdate
        ' An empty table, as after Delete, leaves mode and styling untouched.
        If dseaAssetTypeDataSet1.eaAssetType.Rows.Count = 0 Then Return
        ' After a save in insert mode, the helper is switched to AddNewMode and FormLoadStyle
        ' restyles the form for the new mode.
        If m_BaseMethods.IsInsert() Then
            m_Mode = DeklaritMode.AddNewMode
            m_BaseMethods.Mode = m_Mode
            m_BaseMethods.FormLoadStyle()
        End If
    End Sub

#Region "Invalid State"
    ''' <summary>
    ''' STANDARD - Valida los datos ingresados
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function InValidState() As Boolean
        ' Returns False whenever the work item is not active, so every command that checks this
        ' does nothing.
        If m_Controller.WorkItem.Status = WorkItemStatus.Active Then
            ' EndEditBindingSource commits pending edits from the controls into the row; if it
            ' fails, the command stops here.
            If GenericFormClass.EndEditBindingSource(bindingSourceeaAssetType, m_Controller.WorkItem, Me) Then
                ' Validator errors block every mode but Delete: Update with errors gives Not (True
                ' AndAlso True) = False, while Delete with errors gives Not (False AndAlso True) =
                ' True.
                Return Not ((Not m_BaseMethods.IsDelete()) AndAlso errorProviderValidator1.HasErrors)
            End If
        End If
        Return False
    End Function
#End Region

    Private Sub ShowMessage(ByVal msg As String)
        MessageBox.Show(msg, m_FrameworkDescription, MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

#Region "Related Entities"


    <LocalCommandHandler("NeweaAsset")> _
    Public Sub NeweaAssetHandler(ByVal sender As Object, ByVal e As EventArgs)
        If InValidState() Then
            ' InValidState has already committed pending edits, so the controller receives the
            ' current values of m_CurrentRow as the parent record.
            m_Controller.NeweaAsset(m_CurrentRow)
        End If
    End Sub
    <LocalCommandHandler("VieweaAsset")> _
    Public Sub VieweaAssetHandler(ByVal sender As Object, ByVal e As EventArgs)
        If InValidState() Then
            m_Controller.VieweaAsset(m_CurrentRow)
        End If
    End Sub


#End Region

    Private Sub SetNullItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' These menu and tooltip handlers delegate to GenericFormClass with m_CurrentRow, so they
        ' act on the record the form shows.
        m_BaseMethods.SetNullItemClickBase(sender, m_CurrentRow)
    End Sub

    Private Sub contextMenu1_Popup(ByVal sender As Object, ByVal e As System.EventArgs)
        m_BaseMethods.ContextMenu1PopupBase(contextMenu1, m_CurrentRow)
    End Sub

    Private Sub mouseEnter_Text(ByVal sender As Object, ByVal e As System.EventArgs)
        m_BaseMethods.MouseEnterTextBase(toolTip1, m_CurrentRow, sender)
    End Sub

    Private Sub numericEditor_Enter(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Selecting all on entry makes the first keystroke replace the whole number instead of
        ' inserting into it.
        Dim ue As UltraNumericEditor = CType(sender, UltraNumericEditor)
        ue.SelectAll()
    End Sub


#Region "Call Prompt and view for Relationships"

    Private Sub CallPrompteaAssetCategoryAssetCategoryID(ByVal sender As Object, ByVal e As EditorButtonEventArgs)
        Dim UcContext As DataRow = Nothing
        Dim ApplyFilter As String = ""
        ' Goes through the eaAssetTypeController property, which returns m_Controller, with an
        ' empty filter and no context row.
        Dim result As DataRow = eaAssetTypeController.SelecteaAssetCategoryAssetCategoryID(ApplyFilter, UcContext)
        UpdateValueseaAssetCategoryAssetCategoryID(result)
    End Sub
    Private Sub CallVieweaAssetCategoryAssetCategoryID(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim result As DataRow = m_Controller.ShoweaAssetCategoryAssetCategoryID(m_CurrentRow)
        UpdateValueseaAssetCategoryAssetCategoryID(result)
    End Sub
    Private Sub UpdateValueseaAssetCategoryAssetCategoryID(ByVal result As DataRow)
        ' A Nothing result, when no category is chosen, leaves the row unchanged.
        If result Is Nothing Then Exit Sub
        ' The key is written into the binding source's current row, and ResetCurrentItem makes the
        ' bound controls re-read it so the editor shows the new value.
        CType(Me.bindingSourceeaAssetType.Current, DataRowView).Row("AssetCategoryID") = result("AssetCategoryID")
        Me.bindingSourceeaAssetType.ResetCurrentItem()
    End Sub
    Private Sub CallPromptxCompaniesCompanyID(ByVal sender As Object, ByVal e As EditorButtonEventArgs)
        Dim UcContext As DataRow = Nothing
        Dim ApplyFilter As String = ""
        ' Same prompt pattern as the category lookup, applied to the company key.
        Dim result As DataRow = eaAssetTypeController.SelectxCompaniesCompanyID(ApplyFilter, UcContext)
        UpdateValuesxCompaniesCompanyID(result)
    End Sub
    Private Sub CallViewxCompaniesCompanyID(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim result As DataRow = m_Controller.ShowxCompaniesCompanyID(m_CurrentRow)
        UpdateValuesxCompaniesCompanyID(result)
    End Sub
    Private Sub UpdateValuesxCompaniesCompanyID(ByVal result As DataRow)
        ' A Nothing result leaves CompanyID unchanged; otherwise the value is written and the
        ' bound controls are refreshed, as for the category.
        If result Is Nothing Then Exit Sub
        CType(Me.bindingSourceeaAssetType.Current, DataRowView).Row("CompanyID") = result("CompanyID")
        Me.bindingSourceeaAssetType.ResetCurrentItem()
    End Sub

#End Region

End Class
End Namespace
