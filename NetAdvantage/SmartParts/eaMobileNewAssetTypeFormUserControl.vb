' A Windows Forms user control edits one row of the eaMobileNewAssetType table held in the
' controller's data set, in insert, update, delete or select mode. Initialize must run after the
' controller is injected. It binds to the controller's data set and registers the binding source
' in the work item. It then builds a GenericFormClass helper that styles controls by mode, and
' picks or creates the current row. The Close, Save, SaveAndClose, SaveAndNew and DeleteInstance
' command handlers all check InValidState first, and most set the parent form's dialog result to
' OK on success. The context menu, tooltip and lookup handlers share m_CurrentRow and
' m_BaseMethods.
Imports System.Windows.Forms
Imports System.Drawing
Imports Microsoft.Practices.CompositeUI
Imports Deklarit.Practices.CompositeUI
Imports Deklarit.Practices.CompositeUI.BuilderStrategies
Imports Deklarit.Practices.CompositeUI.SmartParts
Imports Deklarit.Win
Imports DeklaritLibrary
Imports DeKlarit.Resources
Imports DeklaritLibraryInterface
Imports NetAdvantage.Controllers


Namespace SmartParts

    <Global.Microsoft.Practices.CompositeUI.SmartParts.SmartPart()> _
    Partial Public Class eaMobileNewAssetTypeFormUserControl
        Inherits System.Windows.Forms.UserControl
        Implements IBusinessComponentUserControl

#Region "Private Variables"
        ''' <summary>
        ''' Injected by the object builder through the property below; Initialize,
        ''' RegisterBindingSources, ChangeBinding and InValidState dereference it, so it must be set
        ''' before they run.
        ''' </summary>
        Dim m_Controller As eaMobileNewAssetTypeController
        ''' <summary>
        ''' Points to the same object as m_Controller.DataSet once ChangeBinding has run, and is
        ''' repointed when SaveAndNew swaps in a fresh data set.
        ''' </summary>
        Dim dseaMobileNewAssetTypeDataSet1 As ZenlaRix.eaMobileNewAssetTypeDataSet
        Dim m_BaseMethods As GenericFormClass
        Dim m_FrameworkDescription As String = StringResources.eaMobileNewAssetTypeDescription
        ''' <summary>
        ''' Row being edited, set in Initialize and SaveAndNew; it is Nothing until Initialize runs,
        ''' yet the helper handlers receive it.
        ''' </summary>
        Dim m_CurrentRow As ZenlaRix.eaMobileNewAssetTypeDataSet.eaMobileNewAssetTypeRow
        Dim m_Mode As DeklaritMode

        ''' <summary>
        ''' Handed to GenericFormClass; nothing here adds to it, so the helper gets an empty grid
        ''' list.
        ''' </summary>
        Dim m_DataGrids As New ArrayList
        Dim m_FirstLevelName As String = "eaMobileNewAssetType"
        Dim m_AutoNumber As Boolean = True

        ''' <summary>
        ''' Foreign key values from the caller, kept so SaveAndNew can copy them into each new row.
        ''' </summary>
        Dim m_ForeignKeys As DataRow
#End Region

#Region "Class Constructor"
        Public Sub New()
            MyBase.New()
            InitializeComponent()
            ' Runs after InitializeComponent because the labels it captions must already exist.
            Localize()
            SetSize()
        End Sub

        Private Sub Localize()
            label1NewAssetTypeBarcode.Text = StringResources.eaMobileNewAssetTypeNewAssetTypeBarcodeDescription
            label1NewAssetTypeDescription.Text = StringResources.eaMobileNewAssetTypeNewAssetTypeDescriptionDescription
            label1NewCODuration.Text = StringResources.eaMobileNewAssetTypeNewCODurationDescription
            label1AssetCategoryID.Text = StringResources.eaMobileNewAssetTypeAssetCategoryIDDescription
        End Sub

        Private Sub SetSize()

        End Sub
#End Region

#Region "Public Properties"
        <Microsoft.Practices.ObjectBuilder.CreateNew()> _
         <System.ComponentModel.Browsable(False)> Public Property eaMobileNewAssetTypeController() As eaMobileNewAssetTypeController
            Get
                Return m_Controller
            End Get
            Set(ByVal Value As NetAdvantage.Controllers.eaMobileNewAssetTypeController)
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
#End Region

#Region "Public Methods"
        <OnBuiltUp()> Public Sub RegisterUserControls() Implements IBusinessComponentUserControl.RegisterUserControls

        End Sub

        Private Sub eaMobileNewAssetTypeFormUserControl_Load(ByVal sender As Object, ByVal e As System.EventArgs)
            Me.Text = StringResources.eaMobileNewAssetTypeDescription
            errorProvider1.ContainerControl = Me
        End Sub

        Public Sub Initialize(ByVal mode As Deklarit.Practices.CompositeUI.DeklaritMode, ByVal foreignKeys As DataRow, ByVal isCopy As Boolean) Implements IBusinessComponentUserControl.Initialize
            ChangeBinding()
            Me.m_ForeignKeys = foreignKeys
            RegisterBindingSources()
            Me.m_Mode = mode
            ' The helper receives the mode, data set, columns and control tree; FormLoadStyle then
            ' applies that mode's look to the controls.
            m_BaseMethods = New GenericFormClass(Me.m_FrameworkDescription, Me.m_FirstLevelName, "eaMobileNewAssetType", Me.m_Mode, Me.dseaMobileNewAssetTypeDataSet1, dseaMobileNewAssetTypeDataSet1.eaMobileNewAssetType.Columns, Me.Controls, Me.m_DataGrids, Me.m_AutoNumber)
            m_BaseMethods.FormLoadStyle()

            ' In these modes the data set is expected to be preloaded, so row 0 is the row edited;
            ' an empty table would throw here.
            If m_BaseMethods.IsUpdate OrElse m_BaseMethods.IsDelete() OrElse m_BaseMethods.IsSelect() OrElse isCopy Then
                Me.m_CurrentRow = Me.dseaMobileNewAssetTypeDataSet1.eaMobileNewAssetType(0)
            End If

            ' For a fresh insert, AddNew on the binding source both creates the row and makes it
            ' the binding's current item.
            If m_BaseMethods.IsInsert AndAlso Not isCopy Then
                'primer registro
                m_CurrentRow = DirectCast(bindingSourceeaMobileNewAssetType.AddNew, DataRowView).Row
                'copiar la fk
                For Each key As String In DataSetUtil.CopyForeignKeyValues(m_CurrentRow, foreignKeys)
                    ' Each column whose value came from the parent is fixed, so its editor becomes
                    ' read-only and both label and editor are hidden.
                    m_BaseMethods.SetReadOnly(key, True)
                    m_BaseMethods.GetLabelControl(key).Visible = False
                    m_BaseMethods.GetControl(key).Visible = False
                Next
            End If

            SetFocusInFirstField()

        End Sub

        Private Sub SetFocusInFirstField()
            textNewAssetTypeBarcode.Focus()
        End Sub

        Private Sub RegisterBindingSources()
            ' The Contains check stops a second Initialize call from adding a duplicate work item
            ' entry under this key.
            If Not m_Controller.WorkItem.Items.Contains("eaMobileNewAssetType|eaMobileNewAssetType") Then
                m_Controller.WorkItem.Items.Add(Me.bindingSourceeaMobileNewAssetType, "eaMobileNewAssetType|eaMobileNewAssetType")
            End If
        End Sub

        Public Sub ChangeBinding() Implements IBusinessComponentUserControl.ChangeBinding
            ' Both the binding source and the local field are pointed at the controller's current
            ' data set; SaveAndNew relies on this to rebind after replacing it.
            bindingSourceeaMobileNewAssetType.DataSource = m_Controller.DataSet
            Me.dseaMobileNewAssetTypeDataSet1 = Me.m_Controller.DataSet

        End Sub

        <LocalCommandHandler("Close")> _
        Public Sub Close(ByVal sender As Object, ByVal e As System.EventArgs)
            ' Close saves nothing itself; it only ends pending edits and validates before
            ' returning OK to the hosting dialog.
            If InValidState() Then
                Me.ParentForm.DialogResult = Windows.Forms.DialogResult.OK
            End If
        End Sub

        <LocalCommandHandler("Save")> _
        Public Sub Save(ByVal sender As Object, ByVal e As System.EventArgs)
            If InValidState() Then
                m_Controller.Update(Me)
            End If
        End Sub

        <LocalCommandHandler("SaveAndClose")> _
        Public Sub SaveAndClose(ByVal sender As Object, ByVal e As System.EventArgs)
            ' AndAlso means Update runs only when validation passes, and the dialog closes only
            ' when Update returns True.
            If InValidState() AndAlso m_Controller.Update(Me) Then
                Me.ParentForm.DialogResult = Windows.Forms.DialogResult.OK
            End If
        End Sub

        <LocalCommandHandler("SaveAndNew")> _
        Public Sub SaveAndNew(ByVal sender As Object, ByVal e As System.EventArgs)
            If InValidState() AndAlso m_Controller.Update(Me) Then
                ' A new data set with one blank row replaces the saved one. Rebinding, taking row
                ' 0 and recopying the foreign keys prepare the form for the next entry without
                ' closing it.
                m_Controller.DataSet = New ZenlaRix.eaMobileNewAssetTypeDataSet
                DataSetUtil.AddEmptyRow(m_Controller.DataSet)
                ChangeBinding()
                m_CurrentRow = m_Controller.DataSet.eaMobileNewAssetType(0)
                DataSetUtil.CopyForeignKeyValues(m_CurrentRow, m_ForeignKeys)
                SetFocusInFirstField()
            End If
        End Sub

        <LocalCommandHandler("DeleteInstance")> _
         Public Sub [Delete](ByVal sender As Object, ByVal e As System.EventArgs)
            If InValidState() Then
                ' Every row in the table is marked deleted, not only the current one; Update then
                ' sends the deletions and the dialog closes on success.
                For Each row As DataRow In dseaMobileNewAssetTypeDataSet1.eaMobileNewAssetType.Rows
                    row.Delete()
                Next
                If m_Controller.Update(Me) Then
                    Me.ParentForm.DialogResult = Windows.Forms.DialogResult.OK
                End If
            End If
        End Sub


        Public Sub ResumeBindingPostUpdate() Implements IBusinessComponentUserControl.ResumeBindingPostUpdate
            ' When rows exist and the form is in insert mode, it switches to Update so a later
            ' save updates the row instead of inserting it again; FormLoadStyle restyles the
            ' controls for the new mode.
            If Me.dseaMobileNewAssetTypeDataSet1.eaMobileNewAssetType.Rows.Count > 0 Then
                If m_BaseMethods.IsInsert() Then
                    m_Mode = DeklaritMode.Update
                    m_BaseMethods.Mode = m_Mode
                    m_BaseMethods.FormLoadStyle()
                End If
            End If
        End Sub


        Private Function InValidState() As Boolean
            ' Returns False when the work item is not active or pending edits cannot be ended.
            ' Otherwise, delete mode passes whatever the validator holds, while other modes need
            ' errorProviderValidator1 to report no errors. For example, a delete with an invalid
            ' barcode still returns True.
            If Me.m_Controller.WorkItem.Status = WorkItemStatus.Active AndAlso GenericFormClass.EndEditBindingSource(Me.bindingSourceeaMobileNewAssetType, Me.m_Controller.WorkItem, Me) Then
                Return (m_BaseMethods.IsDelete() OrElse Not errorProviderValidator1.HasErrors)
            Else
                Return False
            End If
        End Function

        ' this method allows us to change a framework message
        ' without having to recompile other objects
        Private Sub ShowMessage(ByVal msg As String)
            ' The framework description serves as the caption.
            MessageBox.Show(msg, m_FrameworkDescription, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Sub

#End Region

#Region " Internal Use Methods "

        Private Sub SetNullItem_Click(ByVal sender As Object, ByVal e As System.EventArgs)
            Me.m_BaseMethods.SetNullItemClickBase(sender, m_CurrentRow)
        End Sub

        Private Sub contextMenu1_Popup(ByVal sender As Object, ByVal e As System.EventArgs)
            m_BaseMethods.ContextMenu1PopupBase(Me.contextMenu1, m_CurrentRow)
        End Sub

        Private Sub mouseEnter_Text(ByVal sender As Object, ByVal e As System.EventArgs)
            m_BaseMethods.MouseEnterTextBase(toolTip1, m_CurrentRow, sender)
        End Sub

        Private Sub numericEditor_Enter(ByVal sender As Object, ByVal e As System.EventArgs)

            ' The handler assumes its sender is an UltraNumericEditor; selecting all on entry lets
            ' typing replace the whole value.
            Dim thisNumericEditor As Infragistics.Win.UltraWinEditors.UltraNumericEditor = sender
            thisNumericEditor.SelectAll()

        End Sub


#End Region

#Region " Generated Prompt Methods "
        Private Sub CallPrompteaAssetCategoryAssetCategoryID(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinEditors.EditorButtonEventArgs)
            Dim parentRow As DataRow = Nothing
            ' The prompt button passes an empty filter and no parent row to the controller's
            ' selection, then applies whatever row comes back.
            Dim filter As String = ""
            Dim result As DataRow = eaMobileNewAssetTypeController.SelecteaAssetCategoryAssetCategoryID(filter, parentRow)
            UpdateValueseaAssetCategoryAssetCategoryID(result)
        End Sub

        Private Sub CallVieweaAssetCategoryAssetCategoryID(ByVal sender As Object, ByVal e As System.EventArgs)
            ' The view button hands the current row to the controller and applies any returned row
            ' the same way as the prompt.
            Dim result As DataRow = m_Controller.ShoweaAssetCategoryAssetCategoryID(m_CurrentRow)
            UpdateValueseaAssetCategoryAssetCategoryID(result)
        End Sub

        Private Sub UpdateValueseaAssetCategoryAssetCategoryID(ByVal result As DataRow)
            ' A Nothing result leaves the field unchanged; otherwise AssetCategoryID is written
            ' into the binding's current row, and ResetCurrentItem refreshes the bound editor so
            ' it shows the new value.
            If Not result Is Nothing Then
                CType(bindingSourceeaMobileNewAssetType.Current, DataRowView).Row.Item("AssetCategoryID") = result.Item("AssetCategoryID")
                bindingSourceeaMobileNewAssetType.ResetCurrentItem()
            End If
        End Sub

#End Region

    End Class
End Namespace
