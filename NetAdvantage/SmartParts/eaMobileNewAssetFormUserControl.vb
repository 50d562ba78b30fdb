' Provides a smart part control for editing one eaMobileNewAsset record held in its controller's
' data set. The controller has to be injected before Initialize runs. Initialize binds the form to
' the controller's data set, registers the binding source in the work item, builds a
' GenericFormClass helper over the form's controls, and then picks or creates the current row from
' the mode and the copy flag. The Close, Save, SaveAndClose, SaveAndNew and DeleteInstance command
' handlers each check InValidState first, and all but Close pass persistence to the controller's
' Update. The current row is shared with the context menu, tooltip and null-item handlers.
Imports Deklarit.Practices.CompositeUI
Imports Deklarit.Practices.CompositeUI.BuilderStrategies
Imports Microsoft.Practices.ObjectBuilder
Imports Microsoft.Practices.CompositeUI
Imports Microsoft.Practices.CompositeUI.SmartParts
Imports DeKlarit.Libreria.GeneratedLib
Imports DeKlarit.Win.Helper
Imports NetAdvantage.WorkItems
Imports NetAdvantage.Controllers
Imports Infragistics.Win.UltraWinGrid

Namespace SmartParts

    <SmartPart()> _
     Public Class eaMobileNewAssetFormUserControl
        Inherits System.Windows.Forms.UserControl
        Implements Deklarit.Practices.CompositeUI.IBusinessComponentUserControl

        ''' <summary>
        ''' Set through the CreateNew-attributed property. Initialize and every command handler
        ''' dereference it, so it must be set before Initialize is called.
        ''' </summary>
        Dim m_Controller As eaMobileNewAssetController
        ''' <summary>
        ''' Declared without an initializer, so it stays Nothing until ChangeBinding points it at
        ''' the controller's data set.
        ''' </summary>
        Dim dseaMobileNewAssetDataSet1 As ZenlaRix.eaMobileNewAssetDataSet
        Dim m_BaseMethods As GenericFormClass
        Dim m_FrameworkDescription As String = StringResources.eaMobileNewAssetDescription
        ''' <summary>
        ''' Assigned by Initialize and SaveAndNew, and passed to the helper's context menu, tooltip
        ''' and null-item methods.
        ''' </summary>
        Private m_CurrentRow As ZenlaRix.eaMobileNewAssetDataSet.eaMobileNewAssetRow

        Private m_Mode As DeklaritMode

        ''' <summary>
        ''' Passed to the helper as an empty list, and nothing in this control adds to it.
        ''' </summary>
        Private m_DataGrids As New ArrayList
        Private m_FirstLevelName As String = "eaMobileNewAsset"
        Private m_AutoNumber As Boolean = True
        ' Values of the original row are copied in the inserted row
        Private m_ForeignKeys As DataRow

        Public Sub New()
            MyBase.New()

            'This call is required by the Windows Form Designer.
            InitializeComponent()

            ' Runs after InitializeComponent because the labels it sets are created there.
            Localize()
            SetSize()
        End Sub

        Private Sub Localize()
            label1NewAssetNo.Text = StringResources.eaMobileNewAssetNewAssetNoDescription
            label1NewAssetTypeCode.Text = StringResources.eaMobileNewAssetNewAssetTypeCodeDescription
            label1NewAssetSiteBarcode.Text = StringResources.eaMobileNewAssetNewAssetSiteBarcodeDescription
            label1NewAssetLocationCode.Text = StringResources.eaMobileNewAssetNewAssetLocationCodeDescription
            label1NewAssetDescription.Text = StringResources.eaMobileNewAssetNewAssetDescriptionDescription
            label1NewAssetSerialNo.Text = StringResources.eaMobileNewAssetNewAssetSerialNoDescription
            label1NewAssetDepartmentCode.Text = StringResources.eaMobileNewAssetNewAssetDepartmentCodeDescription
        End Sub

        Private Sub SetSize()
        End Sub

        <CreateNew(), System.ComponentModel.Browsable(False)> Public Property eaMobileNewAssetController() As eaMobileNewAssetController
            Get
                Return m_Controller
            End Get
            Set(ByVal Value As eaMobileNewAssetController)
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

        Private Sub eaMobileNewAssetFormUserControl_Load(ByVal sender As Object, ByVal e As System.EventArgs)
            Me.Text = StringResources.eaMobileNewAssetDescription
            errorProvider1.ContainerControl = Me
        End Sub

        Public Sub Initialize(ByVal mode As Deklarit.Practices.CompositeUI.DeklaritMode, _
          ByVal foreignKeys As System.Data.DataRow, _
          ByVal isCopy As Boolean) _
            Implements Deklarit.Practices.CompositeUI.IBusinessComponentUserControl.Initialize
            ' Must come first: the helper constructed below reads
            ' dseaMobileNewAssetDataSet1.eaMobileNewAsset.Columns, which would fail while the
            ' field is still Nothing.
            Me.ChangeBinding()
            m_ForeignKeys = foreignKeys
            ' Uses m_Controller.WorkItem, so the controller must already be set.
            Me.RegisterBindingSources()
            m_Mode = mode
            ' The helper receives the mode value at construction, so later mode changes must also
            ' be pushed to m_BaseMethods.Mode, as ResumeBindingPostUpdate does.
            m_BaseMethods = New GenericFormClass(m_FrameworkDescription, m_FirstLevelName, "eaMobileNewAsset", m_Mode, dseaMobileNewAssetDataSet1, dseaMobileNewAssetDataSet1.eaMobileNewAsset.Columns, Me.Controls, m_DataGrids, m_AutoNumber)

            m_BaseMethods.FormLoadStyle()

            ' In update, delete or select mode, or when copying, the row is expected to already
            ' exist at index 0, and an empty table would throw here.
            If m_BaseMethods.IsUpdate() OrElse m_BaseMethods.IsDelete OrElse _
            m_BaseMethods.IsSelect OrElse isCopy Then
                m_CurrentRow = dseaMobileNewAssetDataSet1.eaMobileNewAsset(0)
            End If

            If m_BaseMethods.IsInsert AndAlso Not isCopy Then
                ' AddNew appends a new row through the binding source, and the underlying DataRow
                ' of the returned DataRowView is cast to the typed row.
                m_CurrentRow = CType(CType(bindingSourceeaMobileNewAsset.AddNew(), DataRowView).Row, ZenlaRix.eaMobileNewAssetDataSet.eaMobileNewAssetRow)

                ' We need to disable values from the caller form
                For Each column As String In Deklarit.Practices.CompositeUI.DataSetUtil.CopyForeignKeyValues( _
                 m_CurrentRow, foreignKeys)
                    ' Each column that CopyForeignKeyValues fills is made read-only, and its label
                    ' and editor are hidden.
                    m_BaseMethods.SetReadOnly(column, True)
                    m_BaseMethods.GetLabelControl(column).Visible = False
                    m_BaseMethods.GetControl(column).Visible = False
                Next
            End If

            SetFocusInFirstField()
        End Sub

        Private Sub SetFocusInFirstField()
            textNewAssetNo.Focus()
        End Sub

        '''
        ''' This function must have all the eaMobileNewAsset that
        ''' are used on this user control
        '''    
        Private Sub RegisterBindingSources()
            ' The Contains check keeps a repeated Initialize from adding the same key twice.
            If Not m_Controller.WorkItem.Items.Contains("eaMobileNewAsset|eaMobileNewAsset") Then
                m_Controller.WorkItem.Items.Add(bindingSourceeaMobileNewAsset, "eaMobileNewAsset|eaMobileNewAsset")
            End If

        End Sub

        Public Sub ChangeBinding() Implements IBusinessComponentUserControl.ChangeBinding
            ' The binding source and the field are pointed at the same data set so that the bound
            ' controls and this code edit the same rows.
            bindingSourceeaMobileNewAsset.DataSource = m_Controller.DataSet
            dseaMobileNewAssetDataSet1 = m_Controller.DataSet
        End Sub

        '''
        ''' Message box information 
        ''' 
        Private Sub ShowMessage(ByVal msg As String)
            MessageBox.Show(msg, m_FrameworkDescription, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Sub

        <LocalCommandHandler("Close")> _
        Public Sub Close(ByVal sender As Object, ByVal e As EventArgs)
            ' Only closes the dialog with OK when the state is valid, and does not save anything
            ' itself.
            If InValidState() Then
                Me.ParentForm.DialogResult = DialogResult.OK
            End If
        End Sub

        <LocalCommandHandler("Save")> _
        Public Sub Save(ByVal sender As Object, ByVal e As EventArgs)
            If InValidState() Then
                ' The form stays open, and Update's return value is not used here.
                m_Controller.Update(Me)
            End If
        End Sub

        <LocalCommandHandler("SaveAndClose")> _
        Public Sub SaveAndClose(ByVal sender As Object, ByVal e As EventArgs)
            If InValidState() Then
                ' The dialog closes only if Update reports success.
                If m_Controller.Update(Me) Then
                    Me.ParentForm.DialogResult = DialogResult.OK
                End If
            End If
        End Sub

        <LocalCommandHandler("SaveAndNew")> _
        Public Sub SaveAndNew(ByVal sender As Object, ByVal e As EventArgs)
            ' if data is valid
            If InValidState() Then
                If m_Controller.Update(Me) Then
                    ' Replaces the saved data set with a fresh one containing a single empty row,
                    ' then rebinds so that the controls follow the new table.
                    m_Controller.DataSet = New ZenlaRix.eaMobileNewAssetDataSet
                    DataSetUtil.AddEmptyRow(m_Controller.DataSet)

                    ChangeBinding()
                    m_CurrentRow = m_Controller.DataSet.eaMobileNewAsset(0)
                    ' Re-applies the foreign key values stored by Initialize, so the next record
                    ' keeps the caller's values. The mode is not changed here.
                    DataSetUtil.CopyForeignKeyValues(m_CurrentRow, m_ForeignKeys)

                    SetFocusInFirstField()
                End If
            End If
        End Sub

        <LocalCommandHandler("DeleteInstance")> _
        Public Sub Delete(ByVal sender As Object, ByVal e As EventArgs)
            If InValidState() Then
                ' Marks every row deleted before Update. In delete mode InValidState ignores
                ' validator errors, so a record with invalid fields can still be deleted.
                For Each row As DataRow In dseaMobileNewAssetDataSet1.eaMobileNewAsset.Rows
                    row.Delete()
                Next
                If m_Controller.Update(Me) Then
                    Me.ParentForm.DialogResult = DialogResult.OK
                End If
            End If
        End Sub

        Public Sub ResumeBindingPostUpdate() Implements IBusinessComponentUserControl.ResumeBindingPostUpdate
            ' Only acts when the table has rows and the form is in insert mode: it switches both
            ' this control and the helper to Update, then reapplies the form style.
            If dseaMobileNewAssetDataSet1.eaMobileNewAsset.Rows.Count > 0 Then
                If m_BaseMethods.IsInsert Then
                    m_Mode = DeklaritMode.Update
                    m_BaseMethods.Mode = m_Mode
                    m_BaseMethods.FormLoadStyle()
                End If
            End If
        End Sub

        ''' <summary>
        ''' Despite its name, this returns True for a valid state. That needs an Active work item, a
        ''' successful EndEditBindingSource, and either delete mode or no validator errors. Example:
        ''' in insert mode with errors, Not (True AndAlso True) gives False.
        ''' </summary>
        Private Function InValidState() As Boolean
            If m_Controller.WorkItem.Status = WorkItemStatus.Active Then
                If GenericFormClass.EndEditBindingSource(Me.bindingSourceeaMobileNewAsset, Me.m_Controller.WorkItem, Me) Then

                    Return Not (Not m_BaseMethods.IsDelete() AndAlso errorProviderValidator1.HasErrors)
                End If
            End If
            Return False
        End Function

        Private Sub SetNullItem_Click(ByVal sender As Object, ByVal e As System.EventArgs)
            ' Passes the clicked sender and the current row to the helper.
            m_BaseMethods.SetNullItemClickBase(sender, m_CurrentRow)
        End Sub

        Private Sub contextMenu1_Popup(ByVal sender As Object, ByVal e As System.EventArgs)
            m_BaseMethods.ContextMenu1PopupBase(contextMenu1, m_CurrentRow)
        End Sub

        Private Sub mouseEnter_Text(ByVal sender As Object, ByVal e As System.EventArgs)
            m_BaseMethods.MouseEnterTextBase(toolTip1, m_CurrentRow, sender)
        End Sub

        Private Sub numericEditor_Enter(ByVal sender As Object, ByVal e As System.EventArgs)
            ' The cast assumes the handler is only attached to UltraNumericEditor controls.
            ' Selecting all on entry means typing replaces the existing value.
            Dim numericEditor1 As Infragistics.Win.UltraWinEditors.UltraNumericEditor = CType(sender, Infragistics.Win.UltraWinEditors.UltraNumericEditor)
            numericEditor1.SelectAll()
        End Sub


    End Class

End Namespace
