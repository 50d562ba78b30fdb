' Edits a single eaLocation record that is bound to the controller's dataset, and hosts it as a
' smart part. Initialize rebinds the control to that dataset, registers the binding source in the
' work item, builds the GenericFormClass helper and picks the current row, which is either the
' existing first row or a newly added one. Every command handler first calls InValidState, which
' commits the pending binding edit and checks for validation errors. Saves go through the
' controller's Update, and ResumeBindingPostUpdate switches a form in insert mode to update mode.
' The site prompt and view handlers write the chosen SiteID back into the bound row.
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinEditors
Imports Infragistics.Win.Misc
Imports Microsoft.Practices.CompositeUI
Imports Microsoft.Practices.CompositeUI.SmartParts
Imports ZenlaRix
Imports DeklaritBusinessFramework.BusinessLogic
Imports Microsoft.Practices.ObjectBuilder
Imports Deklarit.Practices.CompositeUI
Imports System.ComponentModel
Imports Deklarit.Practices.CompositeUI.BuilderStrategies
Namespace SmartParts
<SmartPart()> _
Partial Public Class eaLocationFormUserControl
    Inherits UserControl
    Implements IBusinessComponentUserControl

#Region "Private member variables"

    ''' <summary>
    ''' Assigned through the eaLocationController property and never replaced here. It supplies the
    ''' dataset, the work item and Update for every command.
    ''' </summary>
    Private m_Controller As Controllers.eaLocationController
    ''' <summary>
    ''' ChangeBinding overwrites this with the controller's DataSet, so after Initialize or
    ''' SaveAndNew it is the same object the controller saves.
    ''' </summary>
    Private dseaLocationDataSet1 As eaLocationDataSet
    Private m_BaseMethods As GenericFormClass
    Private m_FrameworkDescription As String = StringResources.eaLocationDescription
    ''' <summary>
    ''' The row that the context menu, tooltip, null-item and related-record commands act on. It is
    ''' set in Initialize and again in SaveAndNew.
    ''' </summary>
    Private m_CurrentRow As eaLocationDataSet.eaLocationRow
    Private m_Mode As DeklaritMode
    Private m_DataGrids As New System.Collections.ArrayList
    Private m_FirstLevelName As String = "eaLocation"
    Private m_AutoNumber As Boolean = True
    ''' <summary>
    ''' Kept so that SaveAndNew can copy the same parent key values into each replacement row.
    ''' </summary>
    Private m_ForeignKeys As DataRow

#End Region

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        ' Runs after InitializeComponent because it writes into label controls that the designer
        ' code creates.
        Localize()
        SetSize()

    End Sub

    Private Sub Localize()
        label1SiteID.Text = StringResources.eaLocationSiteIDDescription
        label1LocationName.Text = StringResources.eaLocationLocationNameDescription
        label1LocationDescription.Text = StringResources.eaLocationLocationDescriptionDescription
        label1LocationNotes.Text = StringResources.eaLocationLocationNotesDescription
        label1LocationIsActive.Text = StringResources.eaLocationLocationIsActiveDescription
    End Sub

    Private Sub SetSize()
     End Sub

#Region "Public properties"

    <CreateNew(), Browsable(False)> _
    Public Property eaLocationController() As Controllers.eaLocationController
        Get
            Return m_Controller
        End Get
        Set(ByVal value As Controllers.eaLocationController)
            m_Controller = value
        End Set
    End Property

    Public Property Mode() As Deklarit.Practices.CompositeUI.DeklaritMode Implements Deklarit.Practices.CompositeUI.IBusinessComponentUserControl.Mode
        Get
            Return m_Mode
        End Get
        Set(ByVal Value As Deklarit.Practices.CompositeUI.DeklaritMode)
            m_Mode = Value
        End Set
    End Property

#End Region

    <OnBuiltUp()> _
    Public Sub RegisterUserControls() Implements IBusinessComponentUserControl.RegisterUserControls

    End Sub

#Region " Form methods "

    Private Sub eaLocationFormUserControl_Load(ByVal sender As Object, ByVal e As System.EventArgs)
        Me.Text = StringResources.eaLocationDescription
        ' Makes the error provider treat this control as its container when showing error icons.
        errorProvider1.ContainerControl = Me
    End Sub

    ''' <summary>
    ''' Call only after eaLocationController is set, because ChangeBinding and RegisterBindingSources
    ''' both read it. ChangeBinding swaps in the controller's dataset before GenericFormClass is
    ''' built from dseaLocationDataSet1, so the helper sees the bound data.
    ''' </summary>
    Public Sub Initialize(ByVal mode As Deklarit.Practices.CompositeUI.DeklaritMode, ByVal foreignKeys As System.Data.DataRow, ByVal isCopy As Boolean) Implements Deklarit.Practices.CompositeUI.IBusinessComponentUserControl.Initialize

        Dim keyPropertyName As String
        ChangeBinding()
        m_ForeignKeys = foreignKeys
        RegisterBindingSources()
        m_Mode = mode
        ' Built after ChangeBinding so the helper receives the controller's dataset, its
        ' eaLocation columns and the controls it styles for the current mode.
        m_BaseMethods = New GenericFormClass(Me.m_FrameworkDescription, m_FirstLevelName, "eaLocation", m_Mode, Me.dseaLocationDataSet1, Me.dseaLocationDataSet1.eaLocation.Columns, Me.Controls, m_DataGrids, Me.m_AutoNumber)
        m_BaseMethods.FormLoadStyle()

        ' Update, Delete, View and Copy show the record that the controller's dataset already holds;
        ' an empty table makes this index throw.
        If m_BaseMethods.IsUpdate OrElse m_BaseMethods.IsDelete() OrElse m_BaseMethods.IsSelect() OrElse isCopy Then
            m_CurrentRow = Me.dseaLocationDataSet1.eaLocation(0)
        End If
        ' A plain insert appends a new row through the binding source. CopyForeignKeyValues fills
        ' that row from foreignKeys and yields the names of the fields it filled. Each of those
        ' fields is made read-only and hidden together with its label, because the parent supplies
        ' the value.
        If m_BaseMethods.IsInsert() AndAlso Not isCopy Then
            m_CurrentRow = DirectCast(Me.bindingSourceeaLocation.AddNew, DataRowView).Row
            For Each keyPropertyName In Deklarit.Practices.CompositeUI.DataSetUtil.CopyForeignKeyValues(m_CurrentRow, foreignKeys)
                Me.m_BaseMethods.SetReadOnly(keyPropertyName, True)
                Me.m_BaseMethods.GetLabelControl(keyPropertyName).Visible = False
                Me.m_BaseMethods.GetControl(keyPropertyName).Visible = False
            Next
        End If
        ' Runs in every mode, so the SiteID box gets focus even when the record is only being
        ' viewed or deleted.
        SetFocusInFirstField()
    End Sub

    Private Sub SetFocusInFirstField()
        textSiteID.Focus()
    End Sub

    Private Sub RegisterBindingSources()
        ' The binding source is added under this fixed key only once per work item, so a later
        ' Initialize call keeps the first registration.
        If Not Me.eaLocationController.WorkItem.Items.Contains("eaLocation|eaLocation") Then
            Me.eaLocationController.WorkItem.Items.Add(Me.bindingSourceeaLocation, "eaLocation|eaLocation")
        End If
    End Sub

    Public Sub ChangeBinding() Implements IBusinessComponentUserControl.ChangeBinding
        ' Rebinds the grid-free binding source before updating the field, so the bound controls
        ' and the helper's dataset reference move to the new dataset together.
        bindingSourceeaLocation.DataSource = Me.eaLocationController.DataSet
        dseaLocationDataSet1 = Me.eaLocationController.DataSet
    End Sub

#End Region

#Region " Local commands"

    <LocalCommandHandler("Close")> _
    Public Sub Close(ByVal sender As Object, ByVal e As System.EventArgs)

        If InValidState() Then
            ' Close does not save. InValidState has already committed edits into the dataset, and
            ' the OK result leaves them for the caller.
            Me.ParentForm.DialogResult = DialogResult.OK
        End If

    End Sub

    <LocalCommandHandler("Save")> _
    Public Sub [Save](ByVal sender As Object, ByVal e As System.EventArgs)

        If InValidState() Then
            ' The result of Update is ignored, so the form stays open whether or not the save
            ' succeeded.
            Me.m_Controller.Update(Me)
        End If

    End Sub

    <LocalCommandHandler("SaveAndClose")> _
    Public Sub SaveAndClose(ByVal sender As Object, ByVal e As System.EventArgs)

        If InValidState() Then
            If Me.eaLocationController.Update(Me) Then
                Me.ParentForm.DialogResult = DialogResult.OK
            End If
        End If
    End Sub

    <LocalCommandHandler("SaveAndNew")> _
    Public Sub SaveAndNew(ByVal sender As Object, ByVal e As System.EventArgs)

        If InValidState() Then
            'Save changes in a dataset and create a new dataset
            If Me.eaLocationController.Update(Me) Then
                ' Runs only after a successful Update. A fresh dataset with one empty row replaces
                ' the controller's dataset, and the control rebinds to it. The parent keys are
                ' copied again, but the read-only and hidden state from Initialize is left as it
                ' was.
                Me.eaLocationController.DataSet = New ZenlaRix.eaLocationDataSet
                Deklarit.Practices.CompositeUI.DataSetUtil.AddEmptyRow(Me.eaLocationController.DataSet)
                Me.ChangeBinding()
                m_CurrentRow = Me.eaLocationController.DataSet.eaLocation(0)
                Deklarit.Practices.CompositeUI.DataSetUtil.CopyForeignKeyValues(m_CurrentRow, m_ForeignKeys)
                SetFocusInFirstField()
            End If
        End If

    End Sub

    <LocalCommandHandler("DeleteInstance")> _
    Public Sub Delete(ByVal sender As Object, ByVal e As System.EventArgs)

        If InValidState() Then
            ' Every row in the table is marked deleted before Update sends the deletions. The
            ' dialog closes only when Update reports success.
            For Each row As DataRow In Me.dseaLocationDataSet1.eaLocation.Rows
                row.Delete()
            Next
            If Me.eaLocationController.Update(Me) Then
                Me.ParentForm.DialogResult = DialogResult.OK
            End If
        End If
    End Sub

    ''' <summary>
    ''' After a save that leaves rows in the table, an insert form becomes an update form, so the
    ''' next Save updates the record instead of inserting it again. FormLoadStyle then reapplies the
    ''' styling for update mode.
    ''' </summary>
    Public Sub ResumeBindingPostUpdate() Implements IBusinessComponentUserControl.ResumeBindingPostUpdate
        If dseaLocationDataSet1.eaLocation.Rows.Count > 0 Then
            If m_BaseMethods.IsInsert Then
                m_Mode = DeklaritMode.Update
                m_BaseMethods.Mode = m_Mode
                m_BaseMethods.FormLoadStyle()
            End If
        End If
    End Sub

    Private Function InValidState() As Boolean

        ' Returns True only when the work item is active, the binding edit ends successfully, and
        ' either the form is in delete mode or the validator has no errors. The delete-mode
        ' exception means a record with invalid fields can still be deleted.
        If Me.eaLocationController.WorkItem.Status = WorkItemStatus.Active Then
            If GenericFormClass.EndEditBindingSource(Me.bindingSourceeaLocation, Me.eaLocationController.WorkItem, Me) Then
                Return (m_BaseMethods.IsDelete OrElse Not errorProviderValidator1.HasErrors)
            Else
                Return False
            End If
        Else
            Return False
        End If

    End Function

    Private Sub ShowMessage(ByVal msg As String)
        ' Uses the entity description as the message box caption.
        System.Windows.Forms.MessageBox.Show(msg, m_FrameworkDescription, System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Information)
    End Sub

    <LocalCommandHandler("NeweaAsset")> _
     Public Sub NeweaAssetHandler(ByVal sender As Object, ByVal e As System.EventArgs)

        If InValidState() Then
            ' Each related-record command passes the current location row so that the controller
            ' can open the eaAsset screen for it.
            Me.eaLocationController.NeweaAsset(m_CurrentRow)
        End If
    End Sub

    <LocalCommandHandler("VieweaAsset")> _
     Public Sub VieweaAssetHandler(ByVal sender As Object, ByVal e As System.EventArgs)

        If InValidState() Then
            Me.eaLocationController.VieweaAsset(m_CurrentRow)
        End If
    End Sub
    <LocalCommandHandler("NeweaDiscrepancy")> _
     Public Sub NeweaDiscrepancyHandler(ByVal sender As Object, ByVal e As System.EventArgs)

        If InValidState() Then
            ' Same pattern as the eaAsset commands, but for eaDiscrepancy records.
            Me.eaLocationController.NeweaDiscrepancy(m_CurrentRow)
        End If
    End Sub

    <LocalCommandHandler("VieweaDiscrepancy")> _
     Public Sub VieweaDiscrepancyHandler(ByVal sender As Object, ByVal e As System.EventArgs)

        If InValidState() Then
            Me.eaLocationController.VieweaDiscrepancy(m_CurrentRow)
        End If
    End Sub

#End Region
#Region " Local context menu and mouse enter event handlers"
    Private Sub SetNullItem_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ' The context menu, popup and tooltip handlers all pass to the helper the row they act on,
        ' so each of them depends on Initialize having set m_CurrentRow.
        m_BaseMethods.SetNullItemClickBase(sender, m_CurrentRow)
    End Sub


    Private Sub contextMenu1_Popup(ByVal sender As Object, ByVal e As System.EventArgs)
        m_BaseMethods.ContextMenu1PopupBase(Me.contextMenu1, m_CurrentRow)
    End Sub

    Private Sub mouseEnter_Text(ByVal sender As Object, ByVal e As System.EventArgs)
        m_BaseMethods.MouseEnterTextBase(toolTip1, m_CurrentRow, sender)
    End Sub

#End Region
#Region " Local numeric editor enter event handlers "
    Private Sub numericEditor_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim ne As UltraWinEditors.UltraNumericEditor = CType(sender, UltraNumericEditor)
        ' Selecting the whole value on entry means that typing replaces the number instead of
        ' inserting into it.
        ne.SelectAll()
    End Sub

#End Region
#Region " Local Events and prompts"

    Private Sub CallPrompteaSiteSiteID(ByVal sender As System.Object, ByVal e As Infragistics.Win.UltraWinEditors.EditorButtonEventArgs)
        Dim filter As String = ""
        Dim otherFields As DataRow = Nothing
        ' The prompt starts with an empty filter and no extra field values.
        Dim result As DataRow = Me.eaLocationController.SelecteaSiteSiteID(filter, otherFields)
        ' A result of Nothing, such as from a cancelled prompt, leaves the current SiteID
        ' unchanged.
        UpdateValueseaSiteSiteID(result)
    End Sub


    Private Sub CallVieweaSiteSiteID(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' The view is opened for the SiteID of the current row, and a row the user returns from it
        ' is applied the same way as a prompt result.
        Dim result As DataRow = Me.eaLocationController.ShoweaSiteSiteID(m_CurrentRow)
        UpdateValueseaSiteSiteID(result)
    End Sub

    Private Sub UpdateValueseaSiteSiteID(ByVal result As DataRow)
        If Not result Is Nothing Then
            ' Writes into the binding source's current row rather than m_CurrentRow, then
            ' ResetCurrentItem refreshes the bound controls so the new SiteID is shown at once.
            CType(bindingSourceeaLocation.Current, DataRowView).Row("SiteID") = result("SiteID")
            bindingSourceeaLocation.ResetCurrentItem()
        End If
    End Sub

#End Region

End Class
End Namespace
