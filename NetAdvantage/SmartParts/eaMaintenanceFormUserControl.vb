' Provides a Windows Forms smart part that edits one eaMaintenance record through a BindingSource
' bound to the controller's dataset. Initialize must run after the controller is injected. It
' rebinds to that dataset, registers the binding source in the work item, builds the
' GenericFormClass helper that styles controls by mode, and picks the current row: either row 0 or
' a newly added row. Each command handler first checks InValidState, then calls the controller's
' Update, and either closes the parent dialog or resets for a new entry. Lookup buttons write a
' chosen MaintenanceOccursID back into the current row.
Imports Deklarit.Practices.CompositeUI
Imports Deklarit.Win
Imports Microsoft.Practices.CompositeUI.SmartParts
Imports System.Windows.Forms

Imports Infragistics.Win.Misc
Imports ZenlaRix
Imports ZenlaRixBusinessFramework
Imports Infragistics.Win.UltraWinEditors

Namespace SmartParts
<SmartPart()> _
Partial Public Class eaMaintenanceFormUserControl
    Inherits System.Windows.Forms.UserControl
    Implements IBusinessComponentUserControl

#Region "Attributes"

    Private m_Controller As NetAdvantage.Controllers.eaMaintenanceController
    ''' <summary>
    ''' Created in Initialize and Nothing before it, so the menu, tooltip and null-item handlers
    ''' depend on Initialize having run.
    ''' </summary>
    Private m_BaseMethods As GenericFormClass

    Private m_FrameworkDescription As String = StringResources.eaMaintenanceDescription

    ''' <summary>
    ''' The record being edited. Initialize sets it, SaveAndNew replaces it, and it is passed to the
    ''' controller and helper so they act on this record's values.
    ''' </summary>
    Private m_CurrentRow As eaMaintenanceDataSet.eaMaintenanceRow

    Private m_Mode As DeklaritMode
    ''' <summary>
    ''' Nothing in this control adds to this list; it is handed to GenericFormClass as is.
    ''' </summary>
    Private m_DataGrids As New System.Collections.ArrayList
    Private m_FirstLevelName As String = "eaMaintenance"

    Private m_AutoNumber As Boolean = True
    ''' <summary>
    ''' Kept so SaveAndNew can copy the same parent key values into each fresh row after the first.
    ''' </summary>
    Private m_ForeignKeys As DataRow

#End Region

#Region "Properties"
    ''' <summary>
    ''' ObjectBuilder's CreateNew makes the builder construct a new controller and pass it through
    ''' this setter when the control is built; Initialize and every handler read m_Controller.
    ''' </summary>
    <System.ComponentModel.Browsable(False), Microsoft.Practices.ObjectBuilder.CreateNew()> _
    Public Property eaMaintenanceController() As NetAdvantage.Controllers.eaMaintenanceController
        Get
            Return m_Controller
        End Get
        Set(ByVal Value As NetAdvantage.Controllers.eaMaintenanceController)
            m_Controller = Value
        End Set
    End Property
    Public Property Mode() As DeklaritMode Implements Deklarit.Practices.CompositeUI.IBusinessComponentUserControl.Mode

        Get
            Return m_Mode
        End Get
        Set(ByVal Value As DeklaritMode)
            m_Mode = Value
        End Set

    End Property

#End Region


#Region "OnBuiltUp Method"
    ''' <summary>
    ''' Runs when the builder finishes building the control; the body is empty.
    ''' </summary>
    <Deklarit.Practices.CompositeUI.BuilderStrategies.OnBuiltUp()> _
    Public Sub RegisterUserControls() Implements Deklarit.Practices.CompositeUI.IBusinessComponentUserControl.RegisterUserControls

    End Sub

#End Region

    Public Sub New()
        MyBase.New()
        InitializeComponent()

        ' Sets label captions from string resources; SetSize has an empty body.
        Localize()
        SetSize()
    End Sub

    Private Sub Localize()
        label1MaintenanceOccursID.Text = StringResources.eaMaintenanceMaintenanceOccursIDDescription
        label1MaintenanceInstructions.Text = StringResources.eaMaintenanceMaintenanceInstructionsDescription
        label1MaintenanceStartDate.Text = StringResources.eaMaintenanceMaintenanceStartDateDescription
        label1MaintenanceAssignedToID.Text = StringResources.eaMaintenanceMaintenanceAssignedToIDDescription
        label1MaintenanceWarrantyEnds.Text = StringResources.eaMaintenanceMaintenanceWarrantyEndsDescription
        label1MaintenanceWarrantyBegins.Text = StringResources.eaMaintenanceMaintenanceWarrantyBeginsDescription
        label1MaintenanceWarrantyProvider.Text = StringResources.eaMaintenanceMaintenanceWarrantyProviderDescription
        label1MaintenanceIsActive.Text = StringResources.eaMaintenanceMaintenanceIsActiveDescription
    End Sub

    Private Sub SetSize()
    End Sub

    Private Sub eaMaintenanceFormUserControl_Load(ByVal sender As Object, ByVal e As System.EventArgs)
        Me.Text = StringResources.eaMaintenanceDescription

        ' Lets the error provider place its icons relative to the controls inside this control.
        Me.errorProvider1.ContainerControl = Me
    End Sub

    ''' <summary>
    ''' Call only after eaMaintenanceController is set, because ChangeBinding and RegisterBindingSources
    ''' both read it. ChangeBinding swaps in the controller's dataset before GenericFormClass is
    ''' built from dseaMaintenanceDataSet1, so the helper sees the bound data.
    ''' </summary>
    Public Sub Initialize(ByVal mode As Deklarit.Practices.CompositeUI.DeklaritMode, ByVal foreignKeys As System.Data.DataRow, ByVal isCopy As Boolean) Implements Deklarit.Practices.CompositeUI.IBusinessComponentUserControl.Initialize

        Dim keyPropertyName As String
        ' Runs first so the binding source and the typed dataset field both point at the
        ' controller's dataset before anything captures them.
        ChangeBinding()
        m_ForeignKeys = foreignKeys
        RegisterBindingSources()
        ' The mode must be stored before the helper is built, because its constructor takes
        ' m_Mode.
        m_Mode = mode
        m_BaseMethods = New GenericFormClass(Me.m_FrameworkDescription, m_FirstLevelName, "eaMaintenance", m_Mode, Me.dseaMaintenanceDataSet1, Me.dseaMaintenanceDataSet1.eaMaintenance.Columns, Me.Controls, m_DataGrids, Me.m_AutoNumber)
        ' Applies the mode-dependent look and read-only state to the controls.
        m_BaseMethods.FormLoadStyle()

        ' Update, Delete, View and Copy show the record that the controller's dataset already holds;
        ' an empty table makes this index throw.
        If m_BaseMethods.IsUpdate OrElse m_BaseMethods.IsDelete() OrElse m_BaseMethods.IsSelect() OrElse isCopy Then
            m_CurrentRow = Me.dseaMaintenanceDataSet1.eaMaintenance(0)
        End If
        If m_BaseMethods.IsInsert() AndAlso Not isCopy Then
            ' AddNew appends a row to the bound table and returns its DataRowView. Copy mode skips
            ' this branch and reuses row 0 with no key copying.
            m_CurrentRow = DirectCast(Me.bindingSourceeaMaintenance.AddNew, DataRowView).Row
            ' CopyForeignKeyValues returns the names of the key columns it filled from the parent
            ' row. Each one is made read-only and hidden along with its label, so the parent link
            ' cannot be edited.
            For Each keyPropertyName In Deklarit.Practices.CompositeUI.DataSetUtil.CopyForeignKeyValues(m_CurrentRow, foreignKeys)
                Me.m_BaseMethods.SetReadOnly(keyPropertyName, True)
                Me.m_BaseMethods.GetLabelControl(keyPropertyName).Visible = False
                Me.m_BaseMethods.GetControl(keyPropertyName).Visible = False
            Next
        End If
        SetFocusInFirstField()
    End Sub

    Private Sub SetFocusInFirstField()
        textMaintenanceOccursID.Focus()
    End Sub

    Private Sub RegisterBindingSources()
        ' The Contains check avoids a duplicate-key failure when Initialize runs again within the
        ' same work item.
        If Not m_Controller.WorkItem.Items.Contains("eaMaintenance|eaMaintenance") Then
            m_Controller.WorkItem.Items.Add(bindingSourceeaMaintenance, "eaMaintenance|eaMaintenance")
        End If
    End Sub

    Public Sub ChangeBinding() Implements IBusinessComponentUserControl.ChangeBinding
        ' Delete and Initialize read dseaMaintenanceDataSet1, so it must hold the same dataset the
        ' binding source shows.
        bindingSourceeaMaintenance.DataSource = m_Controller.DataSet
        dseaMaintenanceDataSet1 = m_Controller.DataSet

    End Sub


#Region "Command Handlers"

    <LocalCommandHandler("Close")> _
    Public Sub Close(ByVal sender As Object, ByVal e As EventArgs)
        If InValidState() Then
            ' Setting DialogResult closes the parent form when it is shown modally.
            Me.ParentForm.DialogResult = DialogResult.OK
        End If
    End Sub

    <LocalCommandHandler("Save")> _
    Public Sub Save(ByVal sender As Object, ByVal e As EventArgs)
        If InValidState() Then
            ' Save keeps the form open whatever Update returns.
            m_Controller.Update(Me)
        End If

    End Sub

    <LocalCommandHandler("SaveAndClose")> _
    Public Sub SaveAndClose(ByVal sender As Object, ByVal e As EventArgs)
        If InValidState() Then
            If m_Controller.Update(Me) Then
                Me.ParentForm.DialogResult = DialogResult.OK
            End If

        End If

    End Sub

    <LocalCommandHandler("SaveAndNew")> _
    Public Sub SaveAndNew(ByVal sender As Object, ByVal e As EventArgs)

        If InValidState() Then
            If m_Controller.Update(Me) Then
                ' After a successful save, starts over with a new dataset holding one empty row,
                ' rebinds to it, and refills the parent keys. The mode and the hidden key fields
                ' are left as they were.
                m_Controller.DataSet = New eaMaintenanceDataSet
                DataSetUtil.AddEmptyRow(m_Controller.DataSet)
                ChangeBinding()
                m_CurrentRow = m_Controller.DataSet.eaMaintenance(0)
                DataSetUtil.CopyForeignKeyValues(m_CurrentRow, m_ForeignKeys)
                SetFocusInFirstField()
            End If
        End If
    End Sub

    <LocalCommandHandler("DeleteInstance")> _
    Public Sub Delete(ByVal sender As Object, ByVal e As EventArgs)

        If InValidState() Then

            ' Marks every row of the table deleted so that the following Update sends the
            ' deletions.
            For Each row As System.Data.DataRow In dseaMaintenanceDataSet1.eaMaintenance.Rows
                row.Delete()

            Next
            If m_Controller.Update(Me) Then
                Me.ParentForm.DialogResult = DialogResult.OK
            End If
        End If
    End Sub

    Public Sub ResumeBindingPostUpdate() Implements IBusinessComponentUserControl.ResumeBindingPostUpdate

        ' After a save that left rows in insert mode, switches to Modify and restyles the form, so
        ' a second save updates the stored record instead of inserting it again.
        If dseaMaintenanceDataSet1.eaMaintenance.Rows.Count > 0 Then
            If m_BaseMethods.IsInsert Then
                m_Mode = DeklaritMode.Modify
                m_BaseMethods.Mode = m_Mode
                m_BaseMethods.FormLoadStyle()
            End If
        End If

    End Sub

    ''' <summary>
    ''' Returns True only when the work item is active, EndEdit succeeds, and either the mode is
    ''' Delete or the validator has no errors. For example, Delete mode with HasErrors True still
    ''' yields True, so a record that fails validation can still be deleted.
    ''' </summary>
    Private Function InValidState() As Boolean
        If m_Controller.WorkItem.Status = Microsoft.Practices.CompositeUI.WorkItemStatus.Active Then
            'tests first if EndEdit can be done in all the bindingSources (datasources).
            If (GenericFormClass.EndEditBindingSource(bindingSourceeaMaintenance, m_Controller.WorkItem, Me)) Then
                'EndEdit could be done in all BindingSources. 
                'Now we test the ValidState in all the controls
                If Not m_BaseMethods.IsDelete AndAlso errorProviderValidator1.HasErrors Then
                    Return False
                Else
                    Return True
                End If
            Else
                Return False
            End If
        End If
        Return False

    End Function

    Private Sub ShowMessage(ByVal msg As String)
        ' Shows an information box titled with the framework description.
        MessageBox.Show(msg, m_FrameworkDescription, _
                         System.Windows.Forms.MessageBoxButtons.OK, MessageBoxIcon.Information)

    End Sub

    <LocalCommandHandler("NeweaAsset")> _
    Public Sub NeweaAssetHandler(ByVal sender As Object, ByVal e As EventArgs)
        If InValidState() Then
            ' Passes the current row so the controller can build the related asset from this
            ' record's values.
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

#Region "Other Methods"
    Private Sub SetNullItem_Click(ByVal sender As Object, ByVal e As EventArgs)
        ' Delegates to the helper with the current row, so the chosen field is set to null on this
        ' record.
        m_BaseMethods.SetNullItemClickBase(sender, m_CurrentRow)
    End Sub

    Private Sub contextMenu1_Popup(ByVal sender As Object, ByVal e As EventArgs)

        ' The helper adjusts the context menu items for the current row before the menu appears.
        m_BaseMethods.ContextMenu1PopupBase(contextMenu1, m_CurrentRow)

    End Sub

    Private Sub mouseEnter_Text(ByVal sender As System.Object, ByVal e As System.EventArgs)

        ' The helper sets the tooltip text for the hovered control from the current row.
        m_BaseMethods.MouseEnterTextBase(toolTip1, m_CurrentRow, sender)

    End Sub

    Private Sub numericEditor_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim textbox As UltraNumericEditor

        textbox = DirectCast(sender, UltraNumericEditor)
        ' Selecting all on entry lets typing replace the whole number instead of inserting digits
        ' into it.
        textbox.SelectAll()

    End Sub


#End Region


#Region "eaMaintenance"

    Private Sub CallPrompteaMaintenanceOccursMaintenanceOccursID(ByVal sender As System.Object, ByVal e As Infragistics.Win.UltraWinEditors.EditorButtonEventArgs)
        Dim result As DataRow = Nothing
        Dim filter As String

        filter = ""
        ' result goes in as Nothing and comes back from the controller. A Nothing return leaves
        ' the field unchanged, because UpdateValues ignores it.
        result = eaMaintenanceController.SelecteaMaintenanceOccursMaintenanceOccursID(filter, result)

        UpdateValueseaMaintenanceOccursMaintenanceOccursID(result)
    End Sub


    Private Sub CallVieweaMaintenanceOccursMaintenanceOccursID(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim result As DataRow

        ' Shows the record referenced by the current row; any row it returns is written back the
        ' same way as a prompt result.
        result = m_Controller.ShoweaMaintenanceOccursMaintenanceOccursID(m_CurrentRow)

        UpdateValueseaMaintenanceOccursMaintenanceOccursID(result)
    End Sub

    Private Sub UpdateValueseaMaintenanceOccursMaintenanceOccursID(ByVal result As DataRow)
        If result IsNot Nothing Then
            ' Writes through the binding source's Current row. ResetCurrentItem then makes the
            ' bound controls reread it, because a direct column assignment does not refresh them
            ' here.
            DirectCast(bindingSourceeaMaintenance.Current, DataRowView).Row.Item("MaintenanceOccursID") = result.Item("MaintenanceOccursID")
            bindingSourceeaMaintenance.ResetCurrentItem()
        End If

    End Sub
#End Region

End Class
End Namespace
