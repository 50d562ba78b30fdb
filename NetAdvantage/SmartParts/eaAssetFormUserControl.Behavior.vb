' Edit form for one eaAsset record, hosted in a parent dialog and driven by an eaAssetController.
' Initialize must run after the controller is set. It binds bindingSourceeaAsset and
' dseaAssetDataSet1 to the controller's dataset, builds the GenericFormClass helper that styles
' controls for the current DeklaritMode, and picks m_CurrentRow. Command handlers validate through
' InValidState, then hand the form or m_CurrentRow to the controller, which saves or opens related
' records. Prompt and View buttons for the lookup fields write the chosen IDs back into the row
' under the binding source. After a save, ResumeBindingPostUpdate turns an inserted record into an
' updated one.
Imports System.ComponentModel
Imports System.Data
Imports System.Data.SqlClient
Imports Microsoft.Practices.CompositeUI.SmartParts
Imports Deklarit.Practices
Imports Microsoft.Practices.ObjectBuilder
Imports Deklarit.Practices.CompositeUI
Imports Deklarit.Practices.CompositeUI.BuilderStrategies
Imports Microsoft.Practices.CompositeUI
Imports Microsoft.Practices.CompositeUI.Utility
Imports NetAdvantage.Controllers
Imports NetAdvantage.Resources
Imports Infragistics.Win


Namespace SmartParts

    Partial Public Class eaAssetFormUserControl
        Inherits System.Windows.Forms.UserControl
        Implements IBusinessComponentUserControl

#Region " Controls "
#End Region
#Region " Form Members "

        ''' <summary>
        ''' Passed to GenericFormClass and used as the caption in ShowMessage.
        ''' </summary>
        Private m_FrameworkDescription As String = StringResources.eaAssetDescription
        ''' <summary>
        ''' Stays empty in this class; GenericFormClass receives it as the list of grids to manage.
        ''' </summary>
        Private m_DataGrids As New ArrayList
        ''' <summary>
        ''' First-level level name handed to GenericFormClass alongside the table name "eaAsset".
        ''' </summary>
        Private m_FirstLevelName As String = "eaAsset"
        ''' <summary>
        ''' Passed to GenericFormClass as its auto-number flag.
        ''' </summary>
        Private m_AutoNumber As Boolean = True


#End Region

#Region " Form Constructor "

        ''' <summary>
        ''' Localize runs after InitializeComponent because it writes to label controls that
        ''' InitializeComponent creates.
        ''' </summary>
        Public Sub New()

            MyBase.New()

            ' This call is required by the Windows Form Designer.
            InitializeComponent()

            ' Add any initialization after the InitializeComponent() call.
            Localize()
            SetSize()

        End Sub
#End Region

#Region " Form Initialization "

        ''' <summary>
        ''' Puts resource-file text on every field caption so the labels follow the current UI
        ''' culture.
        ''' </summary>
        Private Sub Localize()

            Me.label1SiteID.Text = StringResources.eaAssetSiteIDDescription
            Me.label1LocationID.Text = StringResources.eaAssetLocationIDDescription
            Me.label1DepartmentID.Text = StringResources.eaAssetDepartmentIDDescription
            Me.label1AssetSerialNo.Text = StringResources.eaAssetAssetSerialNoDescription
            Me.label1ConditionID.Text = StringResources.eaAssetConditionIDDescription
            Me.label1AssetAdditionalInfo.Text = StringResources.eaAssetAssetAdditionalInfoDescription
            Me.label1MaintenanceID.Text = StringResources.eaAssetMaintenanceIDDescription
            Me.label1AssetUserDefined1.Text = StringResources.eaAssetAssetUserDefined1Description
            Me.label1AssetUserDefined3.Text = StringResources.eaAssetAssetUserDefined3Description
            Me.label1AssetUserDefined2.Text = StringResources.eaAssetAssetUserDefined2Description
            Me.label1AssetUserDefined4.Text = StringResources.eaAssetAssetUserDefined4Description
            Me.label1AssetUserDefined5.Text = StringResources.eaAssetAssetUserDefined5Description
            Me.label1AssetUserDefined6.Text = StringResources.eaAssetAssetUserDefined6Description
            Me.label1AssetUserDefined7.Text = StringResources.eaAssetAssetUserDefined7Description
            Me.label1AssetUserDefined8.Text = StringResources.eaAssetAssetUserDefined8Description
            Me.label1AssetUserDefined9.Text = StringResources.eaAssetAssetUserDefined9Description
            Me.label1AssetUserDefined10.Text = StringResources.eaAssetAssetUserDefined10Description
            Me.label1AssetUserDefined11.Text = StringResources.eaAssetAssetUserDefined11Description
            Me.label1AssetUserDefined12.Text = StringResources.eaAssetAssetUserDefined12Description
            Me.label1AssetUserDefined13.Text = StringResources.eaAssetAssetUserDefined13Description
            Me.label1AssetUserDefined14.Text = StringResources.eaAssetAssetUserDefined14Description
            Me.label1AssetUserDefined15.Text = StringResources.eaAssetAssetUserDefined15Description
            Me.label1AssetTypeID.Text = StringResources.eaAssetAssetTypeIDDescription
            Me.label1AssetNo.Text = StringResources.eaAssetAssetNoDescription
            Me.label1AssetIsDisposed.Text = StringResources.eaAssetAssetIsDisposedDescription
            Me.label1AssetPictureBlob.Text = StringResources.eaAssetAssetPictureDescription
            Me.label1AssetIsMaintained.Text = StringResources.eaAssetAssetIsMaintainedDescription
            Me.label1AssetDueBackDate.Text = StringResources.eaAssetAssetDueBackDateDescription
            Me.label1AssetIsCheckedOut.Text = StringResources.eaAssetAssetIsCheckedOutDescription
            Me.label1AssetNextMaintenance.Text = StringResources.eaAssetAssetNextMaintenanceDescription


        End Sub
        Private Sub SetSize()
            ' put here extra code for set the size of the form.
        End Sub
        ''' <summary>
        ''' The CreateNew attribute asks the ObjectBuilder to create a fresh controller and inject
        ''' it when the control is built. Initialize, ChangeBinding and RegisterBindingSources all
        ''' need this value first.
        ''' </summary>
        <Browsable(False), CreateNew()> Public Property eaAssetController() As eaAssetController
            Get
                Return m_Controller
            End Get

            Set(ByVal Value As eaAssetController)
                m_Controller = Value
            End Set
        End Property
        ''' <summary>
        ''' Setting this stores the value only; GenericFormClass keeps its own mode and is not
        ''' restyled here, so Initialize and ResumeBindingPostUpdate update both.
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
        ''' OnBuiltUp makes the ObjectBuilder call this once the control and its injected members
        ''' are built.
        ''' </summary>
        <OnBuiltUp()> Public Sub RegisterUserControls() Implements IBusinessComponentUserControl.RegisterUserControls
            ' put here extra code for form initialization: add user handlers, etc.
        End Sub
        ''' <summary>
        ''' Sets the title, and makes errorProvider1 attach its error icons to controls inside this
        ''' user control.
        ''' </summary>
        Private Sub eaAssetFormUserControl_Load(ByVal sender As Object, ByVal e As System.EventArgs)
            ' put here extra code for form load: add user handlers, etc.
            Me.Text = StringResources.eaAssetDescription
            Me.errorProvider1.ContainerControl = Me
        End Sub
        ''' <summary>
        ''' Call only after eaAssetController is set, because ChangeBinding and RegisterBindingSources
        ''' both read it. ChangeBinding swaps in the controller's dataset before GenericFormClass is
        ''' built from dseaAssetDataSet1, so the helper sees the bound data.
        ''' </summary>
        Public Sub Initialize(ByVal mode As Deklarit.Practices.CompositeUI.DeklaritMode, ByVal foreignKeys As System.Data.DataRow, ByVal isCopy As Boolean) Implements Deklarit.Practices.CompositeUI.IBusinessComponentUserControl.Initialize

            Dim keyPropertyName As String
            ChangeBinding()
            m_ForeignKeys = foreignKeys
            RegisterBindingSources()
            m_Mode = mode
            m_BaseMethods = New GenericFormClass(Me.m_FrameworkDescription, m_FirstLevelName, "eaAsset", m_Mode, Me.dseaAssetDataSet1, Me.dseaAssetDataSet1.eaAsset.Columns, Me.Controls, m_DataGrids, Me.m_AutoNumber)
            m_BaseMethods.FormLoadStyle()

            ' Update, Delete, View and Copy show the record that the controller's dataset already holds;
            ' an empty table makes this index throw.
            If m_BaseMethods.IsUpdate OrElse m_BaseMethods.IsDelete() OrElse m_BaseMethods.IsSelect() OrElse isCopy Then
                m_CurrentRow = Me.dseaAssetDataSet1.eaAsset(0)
            End If
            ' A plain Insert adds a new row through the binding source so it becomes Current. A
            ' copy instead keeps row 0 taken above.
            If m_BaseMethods.IsInsert() AndAlso Not isCopy Then
                m_CurrentRow = DirectCast(Me.bindingSourceeaAsset.AddNew, DataRowView).Row
                ' Each key name returned from copying the caller's foreign-key values gets a
                ' read-only, hidden field, so the user cannot break the link to the parent record.
                For Each keyPropertyName In Deklarit.Practices.CompositeUI.DataSetUtil.CopyForeignKeyValues(m_CurrentRow, foreignKeys)
                    Me.m_BaseMethods.SetReadOnly(keyPropertyName, True)
                    Me.m_BaseMethods.GetLabelControl(keyPropertyName).Visible = False
                    Me.m_BaseMethods.GetControl(keyPropertyName).Visible = False
                Next
            End If
            ' Runs in every mode so the form opens with focus on the first field.
            SetFocusInFirstField()
        End Sub

        Private Sub SetFocusInFirstField()
            ' Focuses labelSiteID; Initialize and SaveAndNew both call this.
            Me.labelSiteID.Focus()
        End Sub

        ''' <summary>
        ''' The key is checked first so that a later Initialize on the same work item does not add
        ''' the binding source a second time under the same key.
        ''' </summary>
        Private Sub RegisterBindingSources()
            If Not m_Controller.WorkItem.Items.Contains("eaAsset|eaAsset") Then
                m_Controller.WorkItem.Items.Add(bindingSourceeaAsset, "eaAsset|eaAsset")
            End If
        End Sub
        ''' <summary>
        ''' The binding source is pointed at the controller's dataset before the field is replaced,
        ''' so the bound controls and dseaAssetDataSet1 show the same data. SaveAndNew calls this
        ''' again after it swaps in a new dataset.
        ''' </summary>
        Public Sub ChangeBinding() Implements IBusinessComponentUserControl.ChangeBinding
            bindingSourceeaAsset.DataSource = m_Controller.DataSet
            Me.dseaAssetDataSet1 = m_Controller.DataSet
        End Sub


#End Region

#Region " Form Commands "

        ''' <summary>
        ''' The parent dialog closes with OK only if InValidState passes, so pending edits are
        ''' validated first.
        ''' </summary>
        <LocalCommandHandler("Close")> Public Sub Close(ByVal sender As System.Object, ByVal e As System.EventArgs)
            If Me.InValidState Then
                Me.ParentForm.DialogResult = DialogResult.OK
            End If
        End Sub


        ''' <summary>
        ''' The form stays open whether or not the controller's Update succeeds.
        ''' </summary>
        <LocalCommandHandler("Save")> Public Sub Save(ByVal sender As System.Object, ByVal e As System.EventArgs)
            If Me.InValidState Then
                m_Controller.Update(Me)
            End If
        End Sub


        ''' <summary>
        ''' Closes only when validation passes and Update returns True; after a failed save the
        ''' dialog stays open with the user's edits.
        ''' </summary>
        <LocalCommandHandler("SaveAndClose")> Public Sub SaveAndClose(ByVal sender As System.Object, ByVal e As System.EventArgs)
            If Me.InValidState Then
                If Me.m_Controller.Update(Me) Then
                    Me.ParentForm.DialogResult = DialogResult.OK
                End If
            End If
        End Sub

        ''' <summary>
        ''' After a good save this starts a fresh record in place. It builds a new dataset with one
        ''' empty row, rebinds, makes that row current, and copies in the foreign keys saved in
        ''' Initialize. For example, a child asset opened under a parent keeps that parent's key on
        ''' every new record.
        ''' </summary>
        <LocalCommandHandler("SaveAndNew")> Public Sub SaveAndNew(ByVal sender As System.Object, ByVal e As System.EventArgs)
            If Me.InValidState Then
                If Me.m_Controller.Update(Me) Then
                    ' Replacing the whole dataset drops the saved row, so the next Update sees
                    ' only the new blank row.
                    Me.m_Controller.DataSet = New ZenlaRix.eaAssetDataSet
                    DataSetUtil.AddEmptyRow(Me.m_Controller.DataSet)
                    ChangeBinding()
                    Me.m_CurrentRow = m_Controller.DataSet.eaAsset(0)
                    ' Only the values are copied here. The key fields stay in whatever read-only
                    ' and hidden state Initialize gave them.
                    DataSetUtil.CopyForeignKeyValues(Me.m_CurrentRow, Me.m_ForeignKeys)
                    SetFocusInFirstField()
                End If
            End If
        End Sub

        ''' <summary>
        ''' Marks every row in the table deleted, then sends the change through the controller.
        ''' </summary>
        <LocalCommandHandler("DeleteInstance")> Public Sub Delete(ByVal sender As System.Object, ByVal e As System.EventArgs)
            If Me.InValidState Then
                Dim eaAssetRow As DataRow
                For Each eaAssetRow In Me.dseaAssetDataSet1.eaAsset.Rows
                    eaAssetRow.Delete()
                Next

                ' The dialog closes only when the delete is saved; if it fails, the form stays
                ' open.
                If Me.m_Controller.Update(Me) Then
                    'To avoid showing forms that don't exists anymore, we close the form  
                    Me.ParentForm.DialogResult = DialogResult.OK
                End If
            End If
        End Sub
#End Region

#Region " Form Functionality "

        ''' <summary>
        ''' The controller calls this once a save is done.
        ''' </summary>
        Public Sub ResumeBindingPostUpdate() Implements IBusinessComponentUserControl.ResumeBindingPostUpdate

            ' Nothing is left to show after a delete, so there is nothing to restyle.
            If Me.dseaAssetDataSet1.eaAsset.Rows.Count = 0 _
            Then
                Exit Sub
            End If

            'If new row
            If Me.m_BaseMethods.IsInsert Then
                ' A saved insert becomes an Update. For example, after Save in Insert mode the
                ' mode turns to Update and FormLoadStyle restyles the controls, so a second Save
                ' changes the same record instead of adding another one.
                Me.m_Mode = DeklaritMode.Update
                Me.m_BaseMethods.Mode = Me.m_Mode
                Me.m_BaseMethods.FormLoadStyle()

            End If


        End Sub

        ''' <summary>
        ''' Returns True only if three checks pass: the work item is Active, the binding source's
        ''' pending edit can be ended, and, outside Delete mode, errorProviderValidator1 has no
        ''' errors. An inactive work item or a failed EndEdit leaves the function through Exit
        ''' Function, which returns the Boolean default False. A Delete is allowed even when fields
        ''' still show validation errors.
        ''' </summary>
        Private Function InValidState() As Boolean

            If Me.m_Controller.WorkItem.Status <> WorkItemStatus.Active Then
                Exit Function
            End If

            'Force to validate last changes in the visual controls associated to the bindingSource 
            If GenericFormClass.EndEditBindingSource(Me.bindingSourceeaAsset, Me.m_Controller.WorkItem, Me) = False Then    ' end edit the current control
                Exit Function
            End If

            If (Not Me.m_BaseMethods.IsDelete) AndAlso errorProviderValidator1.HasErrors Then
                Return False
            Else
                Return True
            End If

        End Function

        ''' <summary>
        ''' Shows an information box with one OK button, using the form description as its caption.
        ''' </summary>
        Private Sub ShowMessage(ByVal msg As String)
            Dim caption As String
            caption = m_FrameworkDescription
            MessageBox.Show(msg, caption, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Sub



        ''' <summary>
        ''' This handler and the five like it below each validate first and then pass m_CurrentRow
        ''' to the controller, so a related attachment, depreciation, missing-stock or transaction
        ''' record is opened or created for the asset on this form.
        ''' </summary>
        <LocalCommandHandler("NeweaAssetAttachment")> Public Sub NeweaAssetAttachmentHandler(ByVal sender As System.Object, ByVal e As System.EventArgs)
            If Me.InValidState Then
                Me.m_Controller.NeweaAssetAttachment(Me.m_CurrentRow)
            End If
        End Sub

        <LocalCommandHandler("VieweaAssetAttachment")> Public Sub VieweaAssetAttachmentHandler(ByVal sender As System.Object, ByVal e As System.EventArgs)
            If Me.InValidState Then
                Me.m_Controller.VieweaAssetAttachment(Me.m_CurrentRow)
            End If
        End Sub

        <LocalCommandHandler("NeweaDepreciation")> Public Sub NeweaDepreciationHandler(ByVal sender As System.Object, ByVal e As System.EventArgs)
            If Me.InValidState Then
                Me.m_Controller.NeweaDepreciation(Me.m_CurrentRow)
            End If
        End Sub

        <LocalCommandHandler("VieweaDepreciation")> Public Sub VieweaDepreciationHandler(ByVal sender As System.Object, ByVal e As System.EventArgs)
            If Me.InValidState Then
                Me.m_Controller.VieweaDepreciation(Me.m_CurrentRow)
            End If
        End Sub

        <LocalCommandHandler("NeweaMissingStock")> Public Sub NeweaMissingStockHandler(ByVal sender As System.Object, ByVal e As System.EventArgs)
            If Me.InValidState Then
                Me.m_Controller.NeweaMissingStock(Me.m_CurrentRow)
            End If
        End Sub

        <LocalCommandHandler("VieweaMissingStock")> Public Sub VieweaMissingStockHandler(ByVal sender As System.Object, ByVal e As System.EventArgs)
            If Me.InValidState Then
                Me.m_Controller.VieweaMissingStock(Me.m_CurrentRow)
            End If
        End Sub

        <LocalCommandHandler("NeweaTransaction")> Public Sub NeweaTransactionHandler(ByVal sender As System.Object, ByVal e As System.EventArgs)
            If Me.InValidState Then
                Me.m_Controller.NeweaTransaction(Me.m_CurrentRow)
            End If
        End Sub

        <LocalCommandHandler("VieweaTransaction")> Public Sub VieweaTransactionHandler(ByVal sender As System.Object, ByVal e As System.EventArgs)
            If Me.InValidState Then
                Me.m_Controller.VieweaTransaction(Me.m_CurrentRow)
            End If
        End Sub

        ''' <summary>
        ''' Passes the clicked menu item and the current row to GenericFormClass, which handles
        ''' clearing the field to null.
        ''' </summary>
        Private Sub SetNullItem_Click(ByVal sender As Object, ByVal e As System.EventArgs)
            Me.m_BaseMethods.SetNullItemClickBase(sender, Me.m_CurrentRow)
        End Sub

        ''' <summary>
        ''' Lets GenericFormClass set up contextMenu1 for the current row just before the menu is
        ''' shown.
        ''' </summary>
        Private Sub contextMenu1_Popup(ByVal sender As Object, ByVal e As EventArgs)
            Me.m_BaseMethods.ContextMenu1PopupBase(Me.contextMenu1, Me.m_CurrentRow)
        End Sub

        ''' <summary>
        ''' GenericFormClass fills toolTip1 for the control under the mouse, using the current row's
        ''' data.
        ''' </summary>
        Private Sub mouseEnter_Text(ByVal sender As Object, ByVal e As System.EventArgs)
            Me.m_BaseMethods.MouseEnterTextBase(toolTip1, Me.m_CurrentRow, sender)
        End Sub

        ''' <summary>
        ''' Selecting all text when a numeric editor gets focus means typing replaces the old value
        ''' rather than being inserted into it.
        ''' </summary>
        Private Sub numericEditor_Enter(ByVal sender As Object, ByVal e As EventArgs)
            Dim neControl As UltraWinEditors.UltraNumericEditor = CType(sender, UltraWinEditors.UltraNumericEditor)
            neControl.SelectAll()
        End Sub


        ''' <summary>
        ''' This prompt pattern repeats for each lookup field below. It passes an empty filter
        ''' string and no filter row to the controller's selection call, then hands the result to
        ''' the matching UpdateValues method.
        ''' </summary>
        Private Sub CallPrompteaLocationLocationID(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinEditors.EditorButtonEventArgs)
            Dim filterLocation As String
            Dim filterRow As DataRow = Nothing
            filterLocation = ""
            Dim result As DataRow
            result = eaAssetController.SelecteaLocationLocationID(filterLocation, filterRow)
            ' If user clicks OK in the form selection (result <> null), changes are merged in the row
            Me.UpdateValueseaLocationLocationID(result)
        End Sub

        ''' <summary>
        ''' The View button opens the related location for m_CurrentRow through the controller. Its
        ''' returned row goes through the same UpdateValues path as a prompt.
        ''' </summary>
        Private Sub CallVieweaLocationLocationID(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim result As DataRow
            result = Me.m_Controller.ShoweaLocationLocationID(Me.m_CurrentRow)
            ' If user clicks OK in the form selection (result <> null), changes are merged in the row
            Me.UpdateValueseaLocationLocationID(result)
        End Sub

        ''' <summary>
        ''' This lookup copies both LocationID and SiteID from the chosen row, so the site always
        ''' matches the selected location. The other lookups copy one ID each.
        ''' </summary>
        Private Sub UpdateValueseaLocationLocationID(ByVal result As DataRow)
            If result IsNot Nothing Then


                ' Writes into the row behind bindingSourceeaAsset.Current, which is the row the
                ' controls show.
                CType(Me.bindingSourceeaAsset.Current, DataRowView).Row("LocationID") = result("LocationID")
                CType(Me.bindingSourceeaAsset.Current, DataRowView).Row("SiteID") = result("SiteID")

                ' Makes the bound controls read the current item again, so the new IDs show right
                ' away.
                Me.bindingSourceeaAsset.ResetCurrentItem()
            End If
        End Sub

        ''' <summary>
        ''' Opens the department selector with an empty filter and no filter row.
        ''' </summary>
        Private Sub CallPromptxDepartmentDepartmentID(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinEditors.EditorButtonEventArgs)
            Dim filterDepartment As String
            Dim filterRow As DataRow = Nothing
            filterDepartment = ""
            Dim result As DataRow
            result = eaAssetController.SelectxDepartmentDepartmentID(filterDepartment, filterRow)
            ' If user clicks OK in the form selection (result <> null), changes are merged in the row
            Me.UpdateValuesxDepartmentDepartmentID(result)
        End Sub

        ''' <summary>
        ''' Shows the department linked to m_CurrentRow; a returned row is copied back in.
        ''' </summary>
        Private Sub CallViewxDepartmentDepartmentID(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim result As DataRow
            result = Me.m_Controller.ShowxDepartmentDepartmentID(Me.m_CurrentRow)
            ' If user clicks OK in the form selection (result <> null), changes are merged in the row
            Me.UpdateValuesxDepartmentDepartmentID(result)
        End Sub

        ''' <summary>
        ''' Only DepartmentID is copied, and only when a row was returned.
        ''' </summary>
        Private Sub UpdateValuesxDepartmentDepartmentID(ByVal result As DataRow)
            If result IsNot Nothing Then


                CType(Me.bindingSourceeaAsset.Current, DataRowView).Row("DepartmentID") = result("DepartmentID")

                Me.bindingSourceeaAsset.ResetCurrentItem()
            End If
        End Sub

        ''' <summary>
        ''' Opens the condition selector with an empty filter and no filter row.
        ''' </summary>
        Private Sub CallPrompteaConditionConditionID(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinEditors.EditorButtonEventArgs)
            Dim filterCondition As String
            Dim filterRow As DataRow = Nothing
            filterCondition = ""
            Dim result As DataRow
            result = eaAssetController.SelecteaConditionConditionID(filterCondition, filterRow)
            ' If user clicks OK in the form selection (result <> null), changes are merged in the row
            Me.UpdateValueseaConditionConditionID(result)
        End Sub

        ''' <summary>
        ''' Shows the condition linked to m_CurrentRow; a returned row is copied back in.
        ''' </summary>
        Private Sub CallVieweaConditionConditionID(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim result As DataRow
            result = Me.m_Controller.ShoweaConditionConditionID(Me.m_CurrentRow)
            ' If user clicks OK in the form selection (result <> null), changes are merged in the row
            Me.UpdateValueseaConditionConditionID(result)
        End Sub

        ''' <summary>
        ''' Only ConditionID is copied; the controls are refreshed afterwards.
        ''' </summary>
        Private Sub UpdateValueseaConditionConditionID(ByVal result As DataRow)
            If result IsNot Nothing Then


                CType(Me.bindingSourceeaAsset.Current, DataRowView).Row("ConditionID") = result("ConditionID")

                Me.bindingSourceeaAsset.ResetCurrentItem()
            End If
        End Sub

        ''' <summary>
        ''' Opens the maintenance selector with an empty filter and no filter row.
        ''' </summary>
        Private Sub CallPrompteaMaintenanceMaintenanceID(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinEditors.EditorButtonEventArgs)
            Dim filterMaintenance As String
            Dim filterRow As DataRow = Nothing
            filterMaintenance = ""
            Dim result As DataRow
            result = eaAssetController.SelecteaMaintenanceMaintenanceID(filterMaintenance, filterRow)
            ' If user clicks OK in the form selection (result <> null), changes are merged in the row
            Me.UpdateValueseaMaintenanceMaintenanceID(result)
        End Sub

        ''' <summary>
        ''' Shows the maintenance record linked to m_CurrentRow; a returned row is copied back in.
        ''' </summary>
        Private Sub CallVieweaMaintenanceMaintenanceID(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim result As DataRow
            result = Me.m_Controller.ShoweaMaintenanceMaintenanceID(Me.m_CurrentRow)
            ' If user clicks OK in the form selection (result <> null), changes are merged in the row
            Me.UpdateValueseaMaintenanceMaintenanceID(result)
        End Sub

        ''' <summary>
        ''' Only MaintenanceID is copied; the controls are refreshed afterwards.
        ''' </summary>
        Private Sub UpdateValueseaMaintenanceMaintenanceID(ByVal result As DataRow)
            If result IsNot Nothing Then


                CType(Me.bindingSourceeaAsset.Current, DataRowView).Row("MaintenanceID") = result("MaintenanceID")

                Me.bindingSourceeaAsset.ResetCurrentItem()
            End If
        End Sub

        ''' <summary>
        ''' Opens the asset type selector with an empty filter and no filter row.
        ''' </summary>
        Private Sub CallPrompteaAssetTypeAssetTypeID(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinEditors.EditorButtonEventArgs)
            Dim filterAssetType As String
            Dim filterRow As DataRow = Nothing
            filterAssetType = ""
            Dim result As DataRow
            result = eaAssetController.SelecteaAssetTypeAssetTypeID(filterAssetType, filterRow)
            ' If user clicks OK in the form selection (result <> null), changes are merged in the row
            Me.UpdateValueseaAssetTypeAssetTypeID(result)
        End Sub

        ''' <summary>
        ''' Shows the asset type linked to m_CurrentRow; a returned row is copied back in.
        ''' </summary>
        Private Sub CallVieweaAssetTypeAssetTypeID(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim result As DataRow
            result = Me.m_Controller.ShoweaAssetTypeAssetTypeID(Me.m_CurrentRow)
            ' If user clicks OK in the form selection (result <> null), changes are merged in the row
            Me.UpdateValueseaAssetTypeAssetTypeID(result)
        End Sub

        ''' <summary>
        ''' Only AssetTypeID is copied; a Nothing result leaves the row unchanged.
        ''' </summary>
        Private Sub UpdateValueseaAssetTypeAssetTypeID(ByVal result As DataRow)
            If result IsNot Nothing Then


                CType(Me.bindingSourceeaAsset.Current, DataRowView).Row("AssetTypeID") = result("AssetTypeID")

                Me.bindingSourceeaAsset.ResetCurrentItem()
            End If
        End Sub
#End Region
    End Class


End Namespace
