' This user control edits one eaMobileNewLocations record, bound through
' bindingSourceeaMobileNewLocations to the DataSet held by the injected controller. Initialize
' must run after the controller is set. It binds to the controller's DataSet, registers the
' binding source in the WorkItem, builds the GenericFormClass helper, and then picks the row to
' edit: either the existing first row or a new row pre-filled with the parent's foreign keys. The
' Close, Save, SaveAndClose, SaveAndNew and DeleteInstance command handlers all check InValidState
' first, and each save goes through m_Controller.Update(Me). The site prompt and view handlers
' write the chosen SiteID into the current row.
Imports ZenlaRix
Imports ZenlaRix.Shared
Imports Infragistics.Win.UltraWinEditors
Imports Microsoft.Practices.CompositeUI.SmartParts
Imports Microsoft.Practices.ObjectBuilder
Imports Microsoft.Practices.CompositeUI.Utility

Namespace SmartParts
<SmartPart()> _
Public Class eaMobileNewLocationsFormUserControl
    Inherits System.Windows.Forms.UserControl
    Implements Deklarit.Practices.CompositeUI.IBusinessComponentUserControl

    ''' <summary>
    ''' Injected through the CreateNew property below. Initialize, ChangeBinding,
    ''' RegisterBindingSources and InValidState all dereference it, so it must be set before any of
    ''' them runs.
    ''' </summary>
    Private m_Controller As Controllers.eaMobileNewLocationsController
    ''' <summary>
    ''' Alias of m_Controller.DataSet, reassigned by ChangeBinding. GenericFormClass and the Delete
    ''' and ResumeBindingPostUpdate methods read the table through this alias.
    ''' </summary>
    Private dseaMobileNewLocationsDataSet1 As ZenlaRix.eaMobileNewLocationsDataSet
    Private m_BaseMethods As GenericFormClass
    Private m_FrameworkDescription As String = StringResources.eaMobileNewLocationsDescription
    ''' <summary>
    ''' Row under edit. The context menu, tooltip, set-null and view handlers pass it to the helper
    ''' or controller.
    ''' </summary>
    Private m_CurrentRow As ZenlaRix.eaMobileNewLocationsDataSet.eaMobileNewLocationsRow
    Private m_Mode As Deklarit.Practices.CompositeUI.DeklaritMode
    ''' <summary>
    ''' Passed to GenericFormClass as its grid list. Nothing in this class adds to it, so it stays
    ''' empty.
    ''' </summary>
    Private m_DataGrids As New ArrayList
    Private m_FirstLevelName As String = "eaMobileNewLocations"
    Private m_AutoNumber As Boolean = True
    ''' <summary>
    ''' Kept from Initialize so that SaveAndNew can copy the same parent key values into each fresh
    ''' row.
    ''' </summary>
    Private m_ForeignKeys As DataRow

    Public Sub New()

        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call.
        Localize()
        SetSize()

    End Sub

    ''' <summary>
    ''' Sets the label captions from StringResources rather than from designer text.
    ''' </summary>
    Private Sub Localize()


        Me.label1MobileNewLocationCode.Text = StringResources.eaMobileNewLocationsMobileNewLocationCodeDescription
        Me.label1SiteID.Text = StringResources.eaMobileNewLocationsSiteIDDescription
    End Sub

    Private Sub SetSize()

    End Sub


    '-----------------------------------------------------------------------------------------------'
    '-----------------------------------AUTO CODE GENERATED-----------------------------------------'
    '-----------------------------------------------------------------------------------------------'



    <CreateNew(), System.ComponentModel.Browsable(False)> _
    Public Property eaMobileNewLocationsController() As Controllers.eaMobileNewLocationsController
        Get
            Return m_Controller
        End Get

        Set(ByVal Value As Controllers.eaMobileNewLocationsController)
            m_Controller = Value
        End Set

    End Property

    Public Property Mode() As Deklarit.Practices.CompositeUI.DeklaritMode Implements Deklarit.Practices.CompositeUI.IBusinessComponentUserControl.Mode
        Get
            Return Me.m_Mode
        End Get
        Set(ByVal Value As Deklarit.Practices.CompositeUI.DeklaritMode)
            Me.m_Mode = Value
        End Set
    End Property

    <Deklarit.Practices.CompositeUI.BuilderStrategies.OnBuiltUp()> _
    Public Sub RegisterUserControls() Implements Deklarit.Practices.CompositeUI.IBusinessComponentUserControl.RegisterUserControls
    End Sub

    '-----------------------------------------------------------------------------------------------'
    '-------------------------------- END AUTO CODE GENERATED --------------------------------------'
    '-----------------------------------------------------------------------------------------------'
    Private Sub eaMobileNewLocationsFormUserControl_Load(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Text = StringResources.eaMobileNewLocationsDescription

        Me.errorProvider1.ContainerControl = Me
    End Sub

    Public Sub Initialize(ByVal mode As Deklarit.Practices.CompositeUI.DeklaritMode, _
                          ByVal foreignKeys As DataRow, _
                          ByVal isCopy As Boolean) Implements Deklarit.Practices.CompositeUI.IBusinessComponentUserControl.Initialize
        ' Runs first so that dseaMobileNewLocationsDataSet1 already points at the controller's
        ' DataSet when the helper is built with it below.
        ChangeBinding()

        Me.m_ForeignKeys = foreignKeys
        RegisterBindingSources()

        m_Mode = mode

        ' The helper takes the mode assigned just above, plus the table's columns and this
        ' control's Controls, which it uses to style and find editors by column name.
        m_BaseMethods = New GenericFormClass(m_FrameworkDescription, m_FirstLevelName, "eaMobileNewLocations", Me.m_Mode, dseaMobileNewLocationsDataSet1, dseaMobileNewLocationsDataSet1.eaMobileNewLocations.Columns, Me.Controls, Me.m_DataGrids, m_AutoNumber)

        m_BaseMethods.FormLoadStyle()

        If m_BaseMethods.IsUpdate OrElse _
           m_BaseMethods.IsDelete OrElse _
           m_BaseMethods.IsSelect OrElse _
           isCopy Then

            ' Needs the controller's DataSet to hold at least one row, because index 0 is read
            ' without a check. A copy takes this path even in insert mode, so it edits the copied
            ' row instead of adding a blank one.
            Me.m_CurrentRow = Me.dseaMobileNewLocationsDataSet1.eaMobileNewLocations(0)

        End If

        If m_BaseMethods.IsInsert AndAlso Not isCopy Then

            ' AddNew appends a row through the binding source, so the bound editors show it at
            ' once. The DataRowView is then unwrapped to the typed row.
            Me.m_CurrentRow = CType(CType(Me.bindingSourceeaMobileNewLocations.AddNew(), DataRowView).Row, ZenlaRix.eaMobileNewLocationsDataSet.eaMobileNewLocationsRow)

            ' CopyForeignKeyValues returns the names of the columns it filled from the parent's
            ' row. Each such column is made read-only and its editor and label are hidden, so the
            ' user cannot change a key supplied by the parent.
            For Each columnName As String In Deklarit.Practices.CompositeUI.DataSetUtil.CopyForeignKeyValues(Me.m_CurrentRow, foreignKeys)
                m_BaseMethods.SetReadOnly(columnName, True)
                m_BaseMethods.GetLabelControl(columnName).Visible = False
                m_BaseMethods.GetControl(columnName).Visible = False
            Next

        End If

        SetFocusInFirstField()
    End Sub

    Private Sub SetFocusInFirstField()
        Me.textMobileNewLocationCode.Focus()
    End Sub

    Private Sub RegisterBindingSources()
        ' The key check stops a second Add under the same name when Initialize runs again within
        ' the same WorkItem.
        If Not Me.m_Controller.WorkItem.Items.Contains("eaMobileNewLocations|eaMobileNewLocations") Then
            Me.m_Controller.WorkItem.Items.Add(bindingSourceeaMobileNewLocations, "eaMobileNewLocations|eaMobileNewLocations")
        End If
    End Sub

    Public Sub ChangeBinding() Implements Deklarit.Practices.CompositeUI.IBusinessComponentUserControl.ChangeBinding

        ' Both the binding source and the local alias must follow the controller's DataSet.
        ' SaveAndNew swaps that DataSet and relies on this method to rebind.
        bindingSourceeaMobileNewLocations.DataSource = m_Controller.DataSet

        dseaMobileNewLocationsDataSet1 = m_Controller.DataSet

    End Sub


    <Deklarit.Practices.CompositeUI.LocalCommandHandler("Close")> _
    Public Sub Close(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Close does not save. It only ends the dialog with OK when the edit commits and no
        ' validation errors remain.
        If InValidState() Then
            Me.ParentForm.DialogResult = DialogResult.OK
        End If
    End Sub

    <Deklarit.Practices.CompositeUI.LocalCommandHandler("Save")> _
    Public Sub Save(ByVal sender As Object, ByVal e As System.EventArgs)
        If InValidState() Then
            ' The form stays open and the result of Update is ignored here.
            m_Controller.Update(Me)
        End If
    End Sub

    <Deklarit.Practices.CompositeUI.LocalCommandHandler("SaveAndClose")> _
       Public Sub SaveAndClose(ByVal sender As Object, ByVal e As System.EventArgs)
        If InValidState() Then
            If m_Controller.Update(Me) Then
                Me.ParentForm.DialogResult = DialogResult.OK
            End If
        End If
    End Sub

    <Deklarit.Practices.CompositeUI.LocalCommandHandler("SaveAndNew")> _
     Public Sub SaveAndNew(ByVal sender As Object, ByVal e As System.EventArgs)
        If InValidState() Then
            If m_Controller.Update(Me) Then
                ' After a successful save, a new DataSet with one empty row replaces the old one.
                ' The control is rebound, the new row becomes current, and the stored foreign keys
                ' are copied in, so the next entry keeps the same parent.
                m_Controller.DataSet = New eaMobileNewLocationsDataSet()

                Deklarit.Practices.CompositeUI.DataSetUtil.AddEmptyRow(m_Controller.DataSet)
                ChangeBinding()

                m_CurrentRow = m_Controller.DataSet.eaMobileNewLocations(0)

                Deklarit.Practices.CompositeUI.DataSetUtil.CopyForeignKeyValues(m_CurrentRow, Me.m_ForeignKeys)
                SetFocusInFirstField()
            End If
        End If

    End Sub

    <Deklarit.Practices.CompositeUI.LocalCommandHandler("DeleteInstance")> _
    Public Sub Delete(ByVal sender As Object, ByVal e As System.EventArgs)
        If InValidState() Then
            ' Marks every row in the table for deletion. The removal only happens when
            ' m_Controller.Update persists the changes, and the dialog closes only if that
            ' succeeds.
            For Each currentRow As DataRow In Me.dseaMobileNewLocationsDataSet1.eaMobileNewLocations.Rows
                currentRow.Delete()
            Next

            If m_Controller.Update(Me) Then
                Me.ParentForm.DialogResult = DialogResult.OK
            End If
        End If
    End Sub

    Public Sub ResumeBindingPostUpdate() Implements Deklarit.Practices.CompositeUI.IBusinessComponentUserControl.ResumeBindingPostUpdate
        ' When rows remain after an update made in insert mode, the form switches to Update mode
        ' and restyles. A later Save then updates the stored record instead of inserting it again.
        If ( Me.dseaMobileNewLocationsDataSet1.eaMobileNewLocations.Rows.Count > 0) Then

            If m_BaseMethods.IsInsert Then
                m_Mode = Deklarit.Practices.CompositeUI.DeklaritMode.Update
                m_BaseMethods.Mode = m_Mode
                m_BaseMethods.FormLoadStyle()
            End If

        End If
    End Sub

    ''' <summary>
    ''' Returns False unless the WorkItem is Active and EndEditBindingSource commits the pending
    ''' edit. In delete mode, validation errors are ignored so an invalid record can still be
    ''' removed. Example: in Update mode with one field flagged by errorProviderValidator1, this
    ''' returns False and Save does nothing.
    ''' </summary>
    Private Function InValidState() As Boolean
        If Me.m_Controller.WorkItem.Status = Microsoft.Practices.CompositeUI.WorkItemStatus.Active _
           AndAlso GenericFormClass.EndEditBindingSource(bindingSourceeaMobileNewLocations, Me.m_Controller.WorkItem, Me) Then

            Return (m_BaseMethods.IsDelete OrElse Not Me.errorProviderValidator1.HasErrors)

        Else
            Return False
        End If
    End Function

    Private Sub ShowMessage(ByVal msg As String)
        ' The framework description serves as the caption, giving an informational box with only
        ' an OK button.
        System.Windows.Forms.MessageBox.Show(msg, m_FrameworkDescription, MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    Private Sub SetNullItem_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        m_BaseMethods.SetNullItemClickBase(sender, m_CurrentRow)
    End Sub

    Private Sub contextMenu1_Popup(ByVal sender As Object, ByVal e As System.EventArgs)
        m_BaseMethods.ContextMenu1PopupBase(contextMenu1, m_CurrentRow)
    End Sub

    Private Sub mouseEnter_Text(ByVal sender As Object, ByVal e As System.EventArgs)
        m_BaseMethods.MouseEnterTextBase(toolTip1, m_CurrentRow, sender)
    End Sub

    ''' <summary>
    ''' Selecting the whole value on entry means typing replaces the number instead of inserting
    ''' into it.
    ''' </summary>
    Private Sub numericEditor_Enter(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim editor As Infragistics.Win.UltraWinEditors.UltraNumericEditor

        editor = CType(sender, Infragistics.Win.UltraWinEditors.UltraNumericEditor)
        editor.SelectAll()
    End Sub

#Region "Manage Relationed Collection"

    Private Sub CallPrompteaSiteSiteID(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinEditors.EditorButtonEventArgs)
        Dim result As DataRow
        ' No filter row is supplied, so the site lookup gets no values from the current record.
        Dim filter As String = ""
        Dim filterRow As DataRow = Nothing
        result = eaMobileNewLocationsController.SelecteaSiteSiteID(filter, filterRow)

        UpdateValueseaSiteSiteID(result)

    End Sub

    Private Sub CallVieweaSiteSiteID(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim result As DataRow
        ' The controller receives the current row, so the site it shows is the one this record
        ' refers to.
        result = Me.m_Controller.ShoweaSiteSiteID(Me.m_CurrentRow)

        UpdateValueseaSiteSiteID(result)

    End Sub

    Private Sub UpdateValueseaSiteSiteID(ByVal result As System.Data.DataRow)

        ' A Nothing result leaves SiteID unchanged.
        If Not result Is Nothing Then
            ' Writes through the binding source's current row, then calls ResetCurrentItem so the
            ' bound editors show the new SiteID right away.
            CType(Me.bindingSourceeaMobileNewLocations.Current, DataRowView).Row("SiteID") = result("SiteID")
            Me.bindingSourceeaMobileNewLocations.ResetCurrentItem()
        End If

    End Sub

#End Region

End Class
End Namespace
