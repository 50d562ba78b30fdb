' A composite UI smart part that edits one depreciation class record, bound through a binding
' source to the dataset its controller holds. Initialize must run after the controller has been
' injected. It rebinds to the controller's dataset, registers the binding source in the work item,
' builds a GenericFormClass helper for the requested mode, and then picks or creates the current
' row. The save, close, delete and related-record command handlers each first pass InValidState,
' then hand persistence to the controller's Update, passing the control itself.
' ResumeBindingPostUpdate moves a form that is in insert mode into update mode once its table
' holds rows.
Imports System.ComponentModel
Imports Microsoft.Practices.CompositeUI.SmartParts
Imports Microsoft.Practices.ObjectBuilder
Imports Deklarit.Practices.CompositeUI
Imports Deklarit.Practices.CompositeUI.BuilderStrategies
Imports Microsoft.Practices.CompositeUI.Services
Imports NetAdvantage.Controllers
Imports DeKlarit.Win.eaUserControls


Namespace SmartParts
<SmartPart()> _
Public Class eaDepreciationClassFormUserControl
    Inherits System.Windows.Forms.UserControl
    Implements IBusinessComponentUserControl
    Dim m_Controller As eaDepreciationClassController
    ''' <summary>
    ''' Local reference to the controller's dataset, refreshed by ChangeBinding. It has to stay the
    ''' same object the binding source uses, because Initialize, Delete and ResumeBindingPostUpdate
    ''' read the table through it.
    ''' </summary>
    Dim dseaDepreciationClassDataSet1 As ZenlaRix.eaDepreciationClassDataSet
    Dim m_BaseMethods As GenericFormClass
    Dim m_FrameworkDescription As String = StringResources.eaDepreciationClassDescription
    ''' <summary>
    ''' Row being edited, set by Initialize or SaveAndNew and handed to the related-record commands,
    ''' the lookup view, the context menu and the tooltip helpers.
    ''' </summary>
    Dim m_CurrentRow As ZenlaRix.eaDepreciationClassDataSet.eaDepreciationClassRow
    Dim m_Mode As DeklaritMode
    Dim m_DataGrids As ArrayList = New ArrayList()
    Dim m_FirstLevelName As String = "eaDepreciationClass"
    Dim m_AutoNumber As Boolean = True
    ''' <summary>
    ''' Parent key values from Initialize, kept so SaveAndNew can copy them into each fresh row.
    ''' </summary>
    Dim m_ForeignKeys As DataRow
    Private Sub Localize()
        Me.label1DepreciationClassName.Text = StringResources.eaDepreciationClassDepreciationClassNameDescription
        Me.label1DepreciationClassMethodID.Text = StringResources.eaDepreciationClassDepreciationClassMethodIDDescription
        Me.label1DepreciationClassPercentage.Text = StringResources.eaDepreciationClassDepreciationClassPercentageDescription
        Me.label1DepreciationClassYears.Text = StringResources.eaDepreciationClassDepreciationClassYearsDescription
        Me.label1DepreciationClassMonths.Text = StringResources.eaDepreciationClassDepreciationClassMonthsDescription
    End Sub

    ''' <summary>
    ''' Localize has to follow InitializeComponent, because the labels it sets exist only after that
    ''' call.
    ''' </summary>
    Public Sub New()
        InitializeComponent()

        Localize()
        SetSize()
    End Sub
    Private Sub SetSize()
    End Sub

    ''' <summary>
    ''' CreateNew has ObjectBuilder build and inject a controller when this control is built.
    ''' Initialize and ChangeBinding dereference m_Controller, so they rely on this injection having
    ''' happened.
    ''' </summary>
    <CreateNew()> _
    <Browsable(False)> _
    Public Property eaDepreciationClassController() As eaDepreciationClassController
        Get
            Return m_Controller
        End Get
        Set(ByVal Value As eaDepreciationClassController)
            m_Controller = Value
        End Set
    End Property

    Public Property Mode() As DeklaritMode Implements IBusinessComponentUserControl.Mode
        Get
            Return m_Mode
        End Get
        Set(ByVal Value As DeklaritMode)
            m_Mode = Value
        End Set
    End Property

    <OnBuiltUp()> _
    Public Sub RegisterUserControls() Implements IBusinessComponentUserControl.RegisterUserControls

    End Sub

    ''' <summary>
    ''' Sets the title and makes this control the error provider's container, so validation icons
    ''' attach to its child controls.
    ''' </summary>
    Private Sub eaDepreciationClassFormUserControl_Load(ByVal sender As Object, ByVal e As System.EventArgs)

        Me.Text = StringResources.eaDepreciationClassDescription

        errorProvider1.ContainerControl = Me

    End Sub

    Public Sub Initialize(ByVal mode As DeklaritMode, ByVal foreignKeys As DataRow, ByVal isCopy As Boolean) Implements IBusinessComponentUserControl.Initialize

        ' ChangeBinding runs first so the dataset field is set before the GenericFormClass
        ' constructor reads its table columns.
        ChangeBinding()

        m_ForeignKeys = foreignKeys

        RegisterBindingSources()

        m_Mode = mode
        m_BaseMethods = New GenericFormClass(m_FrameworkDescription, m_FirstLevelName, "eaDepreciationClass", m_Mode, dseaDepreciationClassDataSet1, dseaDepreciationClassDataSet1.eaDepreciationClass.Columns, Me.Controls, m_DataGrids, m_AutoNumber)

        m_BaseMethods.FormLoadStyle()
        ' For update, delete, select or copy, the dataset already holds the record, so the first
        ' table row becomes current. An empty table would make this index fail.
        If (m_BaseMethods.IsUpdate() OrElse m_BaseMethods.IsDelete() OrElse m_BaseMethods.IsSelect() OrElse isCopy) Then
            m_CurrentRow = dseaDepreciationClassDataSet1.eaDepreciationClass(0)

        End If

        ' For a plain insert, a row is added through the binding source so it becomes Current.
        ' Each foreign key column copied from the parent row is made read-only and hidden along
        ' with its label, since its value comes from context. If CopyForeignKeyValues returns one
        ' column name, exactly that editor and its label disappear.
        If (m_BaseMethods.IsInsert() AndAlso Not isCopy) Then
            'Create a record to start
            m_CurrentRow = CType(DirectCast((bindingSourceeaDepreciationClass.AddNew()), DataRowView).Row, ZenlaRix.eaDepreciationClassDataSet.eaDepreciationClassRow)

            For Each doing As String In DataSetUtil.CopyForeignKeyValues(m_CurrentRow, foreignKeys)
                m_BaseMethods.SetReadOnly(doing, True)
                m_BaseMethods.GetLabelControl(doing).Visible = False
                m_BaseMethods.GetControl(doing).Visible = False
            Next

        End If

        SetFocusInFirstField()

    End Sub

    Private Sub SetFocusInFirstField()
        Me.textDepreciationClassName.Focus()
    End Sub

    Private Sub RegisterBindingSources()
        ' The Contains check keeps a repeated Initialize from registering the same key a second
        ' time.
        If (Not m_Controller.WorkItem.Items.Contains("eaDepreciationClass|eaDepreciationClass")) Then
            m_Controller.WorkItem.Items.Add(bindingSourceeaDepreciationClass, "eaDepreciationClass|eaDepreciationClass")
        End If
    End Sub

    ''' <summary>
    ''' Must be rerun whenever the controller's DataSet is replaced, as SaveAndNew does. Otherwise
    ''' the controls and the local field keep pointing at the old dataset.
    ''' </summary>
    Public Sub ChangeBinding() Implements IBusinessComponentUserControl.ChangeBinding
        bindingSourceeaDepreciationClass.DataSource = m_Controller.DataSet
        dseaDepreciationClassDataSet1 = m_Controller.DataSet
    End Sub

    <LocalCommandHandler("Close")> _
    Public Sub Close(ByVal sender As Object, ByVal e As System.EventArgs)

        ' Nothing is saved here. A DialogResult of OK is set only when the state is valid.
        If (InValidState()) Then
            Me.ParentForm.DialogResult = DialogResult.OK
        End If

    End Sub

    <LocalCommandHandler("Save")> _
    Public Sub Save(ByVal sender As Object, ByVal e As EventArgs)
        If (InValidState()) Then
            m_Controller.Update(Me)
        End If

    End Sub

    <LocalCommandHandler("SaveAndClose")> _
    Public Sub SaveAndClose(ByVal sender As Object, ByVal e As EventArgs)

        If (InValidState()) Then

            ' The dialog closes with OK only if Update reports success, so a failed save keeps the
            ' form open.
            If (m_Controller.Update(Me)) Then
                Me.ParentForm.DialogResult = DialogResult.OK

            End If
        End If
    End Sub

    <LocalCommandHandler("SaveAndNew")> _
    Public Sub SaveAndNew(ByVal sender As Object, ByVal e As EventArgs)

        If (InValidState()) Then
            ' After a successful save, the controller gets a new dataset with one empty row, and
            ' the control rebinds to it. The kept parent keys are copied in so the new record
            ' belongs to the same parent. The mode is left unchanged.
            If (m_Controller.Update(Me)) Then

                'Clean dataset
                m_Controller.DataSet = New ZenlaRix.eaDepreciationClassDataSet()

                'Add a new row
                DataSetUtil.AddEmptyRow(m_Controller.DataSet)

                'Change binding for new row
                ChangeBinding()

                'Current row is new row
                m_CurrentRow = m_Controller.DataSet.eaDepreciationClass(0)

                'Copy all foreign keys to object created
                DataSetUtil.CopyForeignKeyValues(m_CurrentRow, m_ForeignKeys)

                SetFocusInFirstField()

            End If
        End If
    End Sub

    <LocalCommandHandler("DeleteInstance")> _
    Public Sub Delete(ByVal sender As Object, ByVal e As EventArgs)

        ' Every row in the table is marked deleted, and then Update pushes the change. The dialog
        ' closes with OK only if the update succeeds.
        If (InValidState()) Then

            Dim en As IEnumerator
            Dim row As DataRow

            Try
                en = dseaDepreciationClassDataSet1.eaDepreciationClass.Rows.GetEnumerator
                While en.MoveNext
                    row = CType(en.Current, DataRow)
                    row.Delete()

                End While
            Finally
                ' The enumerator is disposed only if it implements IDisposable.
                If Not en Is Nothing AndAlso TypeOf en Is IDisposable Then
                    CType(en, IDisposable).Dispose()
                End If
            End Try

            If (m_Controller.Update(Me)) Then
                Me.ParentForm.DialogResult = DialogResult.OK

            End If
        End If
    End Sub
    Public Sub ResumeBindingPostUpdate() Implements IBusinessComponentUserControl.ResumeBindingPostUpdate
        ' An empty table leaves the mode as it is. Otherwise an insert becomes an update, so the
        ' next save changes the stored row instead of adding another. FormLoadStyle then reapplies
        ' the control styling for the new mode.
        If (dseaDepreciationClassDataSet1.eaDepreciationClass.Rows.Count = 0) Then
            'do nothing
        Else
            If m_BaseMethods.IsInsert() Then
                m_Mode = DeklaritMode.Update
                m_BaseMethods.Mode = m_Mode
                m_BaseMethods.FormLoadStyle()
            End If

        End If
    End Sub

    ''' <summary>
    ''' Returns False when the work item is not Active or pending edits cannot be ended. Otherwise
    ''' delete mode passes even with field errors, while any other mode passes only if the validator
    ''' reports no errors. For example, a delete with one invalid field still returns True.
    ''' </summary>
    Private Function InValidState() As Boolean
        If (m_Controller.WorkItem.Status = Microsoft.Practices.CompositeUI.WorkItemStatus.Active) Then
            If (GenericFormClass.EndEditBindingSource(bindingSourceeaDepreciationClass, m_Controller.WorkItem, Me)) Then
                Return (m_BaseMethods.IsDelete() OrElse Not Me.errorProviderValidator1.HasErrors)
            End If
        End If

        Return False
    End Function
    Private Sub ShowMessage(ByVal msg As String)
        MessageBox.Show(msg, m_FrameworkDescription, MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    <LocalCommandHandler("NeweaDepreciation")> _
    Public Sub NeweaDepreciationHandler(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Validation runs first so the current row holds committed edits before the controller
        ' opens the related depreciation record.
        If (InValidState()) Then
            m_Controller.NeweaDepreciation(m_CurrentRow)

        End If

    End Sub


    <LocalCommandHandler("VieweaDepreciation")> _
    Public Sub VieweaDepreciationHandler(ByVal sender As Object, ByVal e As System.EventArgs)

        If (InValidState()) Then
            m_Controller.VieweaDepreciation(m_CurrentRow)

        End If

    End Sub
    ''' <summary>
    ''' The menu and tooltip handlers delegate to GenericFormClass, which works against the current
    ''' row.
    ''' </summary>
    Private Sub SetNullItem_Click(ByVal sender As Object, ByVal e As System.EventArgs)

        m_BaseMethods.SetNullItemClickBase(sender, m_CurrentRow)

    End Sub
    Private Sub contextMenu1_Popup(ByVal sender As Object, ByVal e As System.EventArgs)

        m_BaseMethods.ContextMenu1PopupBase(Me.contextMenu1, m_CurrentRow)

    End Sub
    Private Sub mouseEnter_Text(ByVal sender As Object, ByVal e As EventArgs)
        m_BaseMethods.MouseEnterTextBase(toolTip1, m_CurrentRow, sender)
    End Sub
    'Numeric events

    Private Sub numericEditor_Enter(ByVal sender As Object, ByVal e As EventArgs)
        Dim numeric As Infragistics.Win.UltraWinEditors.UltraNumericEditor
        numeric = CType(sender, Infragistics.Win.UltraWinEditors.UltraNumericEditor)
        ' Selecting all on entry means typing replaces the whole number.
        numeric.SelectAll()
    End Sub
    ''' <summary>
    ''' Opens the method lookup through the controller with an empty filter and no filter row.
    ''' </summary>
    Private Sub CallPrompteaDepreciationClassMethodDepreciationClassMethodID(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinEditors.EditorButtonEventArgs)
        Dim filterRow As DataRow = Nothing
        Dim filter As String = ""
        Dim res As DataRow = eaDepreciationClassController.SelecteaDepreciationClassMethodDepreciationClassMethodID(filter, filterRow)
        UpdateValueseaDepreciationClassMethodDepreciationClassMethodID(res)

    End Sub
    Private Sub CallVieweaDepreciationClassMethodDepreciationClassMethodID(ByVal sender As Object, ByVal e As EventArgs)
        Dim res As DataRow = m_Controller.ShoweaDepreciationClassMethodDepreciationClassMethodID(m_CurrentRow)
        UpdateValueseaDepreciationClassMethodDepreciationClassMethodID(res)
    End Sub
    ''' <summary>
    ''' A Nothing result, from a cancelled lookup, leaves the field untouched. Otherwise the chosen
    ''' ID is written into the row behind Current, and ResetCurrentItem refreshes the bound controls
    ''' to show it.
    ''' </summary>
    Private Sub UpdateValueseaDepreciationClassMethodDepreciationClassMethodID(ByVal result As DataRow)
        If (Not result Is Nothing) Then
            DirectCast(bindingSourceeaDepreciationClass.Current, DataRowView).Row("DepreciationClassMethodID") = result("DepreciationClassMethodID")
            bindingSourceeaDepreciationClass.ResetCurrentItem()
        End If

    End Sub

End Class
End Namespace
