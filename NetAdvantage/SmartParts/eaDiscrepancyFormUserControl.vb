' A WinForms smart part that edits a single eaDiscrepancy record through a binding source over the
' controller's dataset. The host injects the controller, then calls Initialize, which rebinds to
' the controller's dataset, registers the binding source in the work item, builds the shared
' GenericFormClass helper and either takes row 0 or adds a new row, depending on mode. The Save,
' Close, SaveAndClose, SaveAndNew and DeleteInstance commands each pass through InValidState
' before touching data, and they save through the controller's Update, which receives this
' control. The lookup buttons write the chosen location or status keys back into the current row.
Imports ZenlaRix
Imports Deklarit.Practices.CompositeUI.Services
Imports Microsoft.Practices.CompositeUI.SmartParts
Imports Microsoft.Practices.CompositeUI
Imports Microsoft.Practices.CompositeUI.Utility
Imports Microsoft.Practices.ObjectBuilder
Imports Deklarit.Practices.CompositeUI
Imports Deklarit.Practices.CompositeUI.BuilderStrategies
Imports System.ComponentModel
Namespace SmartParts
<SmartPart()> Partial Public Class eaDiscrepancyFormUserControl
    Implements Deklarit.Practices.CompositeUI.IBusinessComponentUserControl


#Region "Constructor"
    Public Sub New()
        MyBase.New()
        InitializeComponent()
        ' Labels are localized after InitializeComponent so the resource strings replace the
        ' designer text.
        Localize()
        SetSize()
    End Sub

    Private Sub Localize()
        label1LocationID.Text = StringResources.eaDiscrepancyLocationIDDescription
        label1SiteID.Text = StringResources.eaDiscrepancySiteIDDescription
        label1DiscrepancyStatusID.Text = StringResources.eaDiscrepancyDiscrepancyStatusIDDescription
        label1DiscrepancyAssetNo.Text = StringResources.eaDiscrepancyDiscrepancyAssetNoDescription
    End Sub

    Private Sub SetSize()
    End Sub



#End Region

#Region "Properties"

    ''' <summary>
    ''' With CreateNew, ObjectBuilder supplies the controller during build-up. It must be set before
    ''' Initialize, ChangeBinding or any command handler runs, because all of them dereference
    ''' m_Controller.
    ''' </summary>
    <CreateNew(), Browsable(False)> _
    Public Property eaDiscrepancyController() As Controllers.eaDiscrepancyController
        Get
            Return m_Controller
        End Get
        Set(ByVal value As Controllers.eaDiscrepancyController)
            m_Controller = value
        End Set
    End Property

    Public Property Mode() As DeklaritMode Implements IBusinessComponentUserControl.Mode
        Get
            Return m_Mode
        End Get
        Set(ByVal value As DeklaritMode)
            m_Mode = value
        End Set
    End Property
#End Region

#Region " Methods "

    <OnBuiltUp()> Public Sub RegisterUserControls() Implements IBusinessComponentUserControl.RegisterUserControls

    End Sub

    Private Sub eaDiscrepancyFormUserControl_Load(ByVal sender As Object, ByVal e As System.EventArgs)
        Me.Text = StringResources.eaDiscrepancyDescription
        ' The error provider is anchored to this control so that error icons are placed within it.
        Me.errorProvider1.ContainerControl = CType(Me, ContainerControl)
    End Sub

#End Region

#Region "external asignations"

    ''' <summary>
    ''' The record being edited. The context menu, tooltips and view lookups read it, and it stays
    ''' Nothing until Initialize assigns it.
    ''' </summary>
    Private m_CurrentRow As ZenlaRix.eaDiscrepancyDataSet.eaDiscrepancyRow

    'Call the initialize
    Public Sub Initialize(ByVal mode As DeklaritMode, ByVal foreignKeys As DataRow, ByVal isCopy As Boolean) Implements Deklarit.Practices.CompositeUI.IBusinessComponentUserControl.Initialize

        ' change binding to data of each of the controllers
        ChangeBinding()
        ' ChangeBinding runs first so that dseaDiscrepancyDataSet1 already refers to the
        ' controller's dataset when GenericFormClass is built over its columns.
        m_ForeignKeys = foreignKeys
        RegisterBindingSources()
        m_Mode = mode

        m_BaseMethods = New GenericFormClass(m_FrameworkDescription, m_FirstLevelName, "eaDiscrepancy", m_Mode, Me.dseaDiscrepancyDataSet1, Me.dseaDiscrepancyDataSet1.eaDiscrepancy.Columns, Me.Controls, m_DataGrids, m_AutoNumber)
        m_BaseMethods.FormLoadStyle()

        ' In update, delete, select or copy mode the controller's dataset must already hold the
        ' record, and row 0 is used. An empty table would fail here. An insert that is also a copy
        ' is caught by this test, so it edits the copied row.
        If m_BaseMethods.IsUpdate OrElse m_BaseMethods.IsDelete OrElse m_BaseMethods.IsSelect OrElse isCopy Then
            m_CurrentRow = Me.dseaDiscrepancyDataSet1.eaDiscrepancy(0)
        End If

        If m_BaseMethods.IsInsert AndAlso Not isCopy Then
            ' For a plain insert, AddNew appends a fresh row through the binding source.
            ' CopyForeignKeyValues fills it from the foreignKeys row, and each column it returns
            ' is made read-only and hidden along with its label, because the caller already fixed
            ' that value.
            m_CurrentRow = CType(CType(bindingSourceeaDiscrepancy.AddNew(), DataRowView).Row, ZenlaRix.eaDiscrepancyDataSet.eaDiscrepancyRow)
            For Each column As String In Deklarit.Practices.CompositeUI.DataSetUtil.CopyForeignKeyValues(m_CurrentRow, foreignKeys)
                m_BaseMethods.SetReadOnly(column, True)
                m_BaseMethods.GetLabelControl(column).Visible = False
                m_BaseMethods.GetControl(column).Visible = False
            Next
        End If

        SetFocusInFirstField()

    End Sub
    Private Sub SetFocusInFirstField()
        ' Set focus in first Active field
        textLocationID.Focus()

    End Sub
    Private Sub RegisterBindingSources()
        ' register binding sources into global workitem, used by rules
        If Not m_Controller.WorkItem.Items.Contains("eaDiscrepancy|eaDiscrepancy") Then
            m_Controller.WorkItem.Items.Add(Me.bindingSourceeaDiscrepancy, "eaDiscrepancy|eaDiscrepancy")
        End If
    End Sub
    Public Sub ChangeBinding() Implements IBusinessComponentUserControl.ChangeBinding
        ' The binding source and the typed dataset field are both pointed at the controller's
        ' dataset. SaveAndNew relies on this after it swaps in a new dataset.
        Me.bindingSourceeaDiscrepancy.DataSource = m_Controller.DataSet
        Me.dseaDiscrepancyDataSet1 = m_Controller.DataSet
    End Sub

#End Region

#Region "Toolstrip Menu Strip events handlers"

    <LocalCommandHandler("Close")> _
    Public Sub Close(ByVal sender As Object, ByVal e As System.EventArgs)
        If (InValidState()) Then
            Me.ParentForm.DialogResult = DialogResult.OK
        End If
    End Sub

    <LocalCommandHandler("Save")> _
    Public Sub Save(ByVal sender As Object, ByVal e As System.EventArgs)
        If (InValidState()) Then
            m_Controller.Update(Me)
        End If
    End Sub

    <LocalCommandHandler("SaveAndClose")> _
    Public Sub SaveAndClose(ByVal sender As Object, ByVal e As System.EventArgs)
        If (InValidState()) Then
            ' The form closes only when Update reports success, so a failed save leaves it open
            ' with the user's edits.
            If (m_Controller.Update(Me)) Then
                Me.ParentForm.DialogResult = DialogResult.OK
            End If
        End If
    End Sub

    <LocalCommandHandler("SaveAndNew")> _
    Public Sub SaveAndNew(ByVal sender As Object, ByVal e As System.EventArgs)
        If (InValidState()) Then
            If (m_Controller.Update(Me)) Then
                ' After a successful save, a fresh dataset with one empty row replaces the old
                ' one. It is rebound, and the foreign keys kept from Initialize are copied into
                ' its row 0. Columns hidden by Initialize stay hidden.
                m_Controller.DataSet = New eaDiscrepancyDataSet
                DataSetUtil.AddEmptyRow(m_Controller.DataSet)
                ChangeBinding()
                m_CurrentRow = m_Controller.DataSet.eaDiscrepancy(0)
                DataSetUtil.CopyForeignKeyValues(m_CurrentRow, m_ForeignKeys)
                SetFocusInFirstField()
            End If
        End If
    End Sub

    <LocalCommandHandler("DeleteInstance")> _
    Public Sub Delete(ByVal sender As Object, ByVal e As System.EventArgs)
        If (InValidState()) Then
            ' Every row of the table is marked deleted, and Update then commits those deletions.
            ' The dialog closes only if Update succeeds.
            For Each row As DataRow In Me.dseaDiscrepancyDataSet1.eaDiscrepancy.Rows
                row.Delete()
            Next
            If (m_Controller.Update(Me)) Then
                Me.ParentForm.DialogResult = DialogResult.OK
            End If
        End If
    End Sub

    Public Sub ResumeBindingPostUpdate() Implements IBusinessComponentUserControl.ResumeBindingPostUpdate
        ' Switch to Update mode
        If (dseaDiscrepancyDataSet1.eaDiscrepancy.Rows.Count > 0) Then
            If (m_BaseMethods.IsInsert) Then
                m_Mode = DeklaritMode.Update
                m_BaseMethods.Mode = m_Mode
                m_BaseMethods.FormLoadStyle()
            End If
        End If
    End Sub

    Private Function InValidState() As Boolean
        ' The result is True only when the work item is active and the pending edit in the binding
        ' source has been ended successfully. Validator errors then block the command, except in
        ' delete mode, where they are ignored so a record with invalid fields can still be
        ' deleted.
        If m_Controller.WorkItem.Status = WorkItemStatus.Active AndAlso GenericFormClass.EndEditBindingSource(bindingSourceeaDiscrepancy, m_Controller.WorkItem, Me) Then
            If (Not m_BaseMethods.IsDelete) AndAlso errorProviderValidator1.HasErrors Then
                Return False
            Else
                Return True
            End If
        End If
        Return False
    End Function

    Private Sub ShowMessage(ByVal msg As String)
        ' Messages use the form description as their caption.
        MessageBox.Show(msg, m_FrameworkDescription, MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

#End Region

#Region "control events handlers"

    Private Sub SetNullItem_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        m_BaseMethods.SetNullItemClickBase(sender, m_CurrentRow)
    End Sub

    Private Sub contextMenu1_Popup(ByVal sender As Object, ByVal e As System.EventArgs)
        m_BaseMethods.ContextMenu1PopupBase(contextMenu1, m_CurrentRow)
    End Sub

    Private Sub mouseEnter_Text(ByVal sender As Object, ByVal e As System.EventArgs)
        m_BaseMethods.MouseEnterTextBase(toolTip1, m_CurrentRow, sender)
    End Sub

    Private Sub numericEditor_Enter(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim ne As Infragistics.Win.UltraWinEditors.UltraNumericEditor
        ne = CType(sender, Infragistics.Win.UltraWinEditors.UltraNumericEditor)
        ' Selecting all the text on entry means that typing replaces the whole number.
        ne.SelectAll()
    End Sub

#Region "Reference Fields"
    'BOF CallerReference
    Private Sub CallPrompteaLocationLocationID(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinEditors.EditorButtonEventArgs)
        Dim result As DataRow
        Dim currentRow As DataRow = Nothing
        Dim filter As String = ""
        ' The prompt is given an empty filter and no current row, and its result goes through the
        ' same update path as the view button.
        result = eaDiscrepancyController.SelecteaLocationLocationID(filter, currentRow)
        UpdateValueseaLocationLocationID(result)
    End Sub
    Private Sub CallVieweaLocationLocationID(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim result As DataRow
        result = Me.m_Controller.ShoweaLocationLocationID(Me.m_CurrentRow)
        UpdateValueseaLocationLocationID(result)
    End Sub
    Private Sub UpdateValueseaLocationLocationID(ByVal result As DataRow)
        If (Not IsNothing(result)) Then
            ' LocationID and SiteID are copied together from the chosen row so the pair stays
            ' consistent. A Nothing result leaves the row unchanged. ResetCurrentItem then
            ' refreshes the bound controls.
            CType(Me.bindingSourceeaDiscrepancy.Current, DataRowView).Row.Item("LocationID") = result.Item("LocationID")
            CType(Me.bindingSourceeaDiscrepancy.Current, DataRowView).Row.Item("SiteID") = result.Item("SiteID")
            bindingSourceeaDiscrepancy.ResetCurrentItem()
        End If
    End Sub

    Private Sub CallPrompteaDiscrepancyStatusDiscrepancyStatusID(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinEditors.EditorButtonEventArgs)
        Dim result As DataRow
        Dim currentRow As DataRow = Nothing
        Dim filter As String = ""
        result = eaDiscrepancyController.SelecteaDiscrepancyStatusDiscrepancyStatusID(filter, currentRow)
        UpdateValueseaDiscrepancyStatusDiscrepancyStatusID(result)
    End Sub
    Private Sub CallVieweaDiscrepancyStatusDiscrepancyStatusID(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim result As DataRow
        result = Me.m_Controller.ShoweaDiscrepancyStatusDiscrepancyStatusID(Me.m_CurrentRow)
        UpdateValueseaDiscrepancyStatusDiscrepancyStatusID(result)
    End Sub
    Private Sub UpdateValueseaDiscrepancyStatusDiscrepancyStatusID(ByVal result As DataRow)
        If (Not IsNothing(result)) Then
            ' Only DiscrepancyStatusID is copied. The bound controls are refreshed in the same way
            ' as for location.
            CType(Me.bindingSourceeaDiscrepancy.Current, DataRowView).Row.Item("DiscrepancyStatusID") = result.Item("DiscrepancyStatusID")
            bindingSourceeaDiscrepancy.ResetCurrentItem()
        End If
    End Sub

#End Region

#End Region

#Region "form variables"
    Private m_Controller As Controllers.eaDiscrepancyController

    Private m_BaseMethods As GenericFormClass

    ''' <summary>
    ''' Used as the message caption and passed to GenericFormClass as its framework description.
    ''' </summary>
    Private m_FrameworkDescription As String = NetAdvantage.StringResources.eaDiscrepancyDescription
    Private m_Mode As Deklarit.Practices.CompositeUI.DeklaritMode
    ''' <summary>
    ''' Passed to GenericFormClass. Nothing in this class adds grids to it.
    ''' </summary>
    Private m_DataGrids As New ArrayList
    Private m_FirstLevelName As String = "eaDiscrepancy"
    Private m_AutoNumber As Boolean = True
    ''' <summary>
    ''' Kept from Initialize so that SaveAndNew can refill the foreign keys on each new row.
    ''' </summary>
    Private m_ForeignKeys As DataRow
#End Region

End Class
End Namespace
