' Edits a single eaMissingStock record on a Windows Forms control, bound through
' bindingSourceeaMissingStock to the data set held by an injected eaMissingStockController.
' Initialize must run after the controller is set: it rebinds to the controller's data set,
' registers the binding source in the work item, builds the GenericFormClass helper for the mode,
' and picks or creates the current row. The Close, Save, SaveAndClose, SaveAndNew and
' DeleteInstance command handlers each gate on InValidState and hand persistence to the
' controller's Update, setting the parent dialog result to OK on success. ResumeBindingPostUpdate
' moves a saved insert into update mode, and the asset handlers copy a chosen asset's key and
' number into the current row.
Imports System.ComponentModel
Imports Deklarit.Win
Imports ZenlaRix
Imports Infragistics.Win.UltraWinEditors
Imports DeKlarit.Win.Helper
Imports Deklarit.Practices.CompositeUI
Imports Microsoft.Practices.CompositeUI.Collections
Imports Microsoft.Practices.CompositeUI
Imports Microsoft.Practices.CompositeUI.SmartParts
Imports Microsoft.Practices.ObjectBuilder
Imports NetAdvantage.Controllers

Namespace SmartParts
<SmartPart()> _
Public Class eaMissingStockFormUserControl
    Inherits System.Windows.Forms.UserControl
    Implements IBusinessComponentUserControl

#Region " Controllers"

    Private m_Controller As eaMissingStockController
    ''' <summary>
    ''' CreateNew makes the object builder create and inject a new controller; nearly every other
    ''' member dereferences m_Controller, so it must be set before Initialize.
    ''' </summary>
    <Browsable(False), CreateNew()> Public Property eaMissingStockController() As eaMissingStockController
        Get
            Return m_Controller
        End Get
        Set(ByVal Value As eaMissingStockController)
            m_Controller = Value
        End Set
    End Property

#End Region

#Region " Form Variables"

    ''' <summary>
    ''' Always the same instance as m_Controller.DataSet once ChangeBinding has run; it is replaced
    ''' whenever SaveAndNew installs a fresh data set.
    ''' </summary>
    Private dseaMissingStockDataSet1 As eaMissingStockDataSet
    Private m_BaseMethods As GenericFormClass
    Private m_FrameworkDescription As String = StringResources.eaMissingStockDescription
    ''' <summary>
    ''' Row being edited; it stays Nothing until Initialize, and the context menu, tooltip and
    ''' view-asset handlers all pass it on.
    ''' </summary>
    Private m_CurrentRow As eaMissingStockDataSet.eaMissingStockRow
    Private m_Mode As DeklaritMode
    Private m_DataGrids As New ArrayList
    Private m_FirstLevelName As String = "eaMissingStock"
    Private m_AutoNumber As Boolean = True
    ''' <summary>
    ''' Kept from Initialize so that SaveAndNew can copy the same parent key values into each new
    ''' row.
    ''' </summary>
    Private m_ForeignKeys As DataRow

#End Region

#Region " Designer Code"

    Public Sub New()
        MyBase.New()
        InitializeComponent()
        Localize()
        Call SetSize()
    End Sub

    Private Sub Localize()
        Me.label1AssetID.Text = StringResources.eaMissingStockAssetIDDescription
        Me.label1AssetNo.Text = StringResources.eaMissingStockAssetNoDescription
        Me.label1MissingStockLocationID.Text = StringResources.eaMissingStockMissingStockLocationIDDescription
    End Sub

    Private Sub SetSize()
    End Sub

    Public Property Mode() As DeklaritMode Implements IBusinessComponentUserControl.Mode
        Get
            Return m_Mode
        End Get
        Set(ByVal Value As DeklaritMode)
            m_Mode = Value
        End Set
    End Property

    <BuilderStrategies.OnBuiltUp()> _
    Public Sub RegisterUserControls() Implements IBusinessComponentUserControl.RegisterUserControls
    End Sub

    Private Sub eaMissingStockFormUserControl_Load(ByVal sender As Object, ByVal e As EventArgs)
        Me.Text = StringResources.eaMissingStockDescription
        Me.errorProvider1.ContainerControl = Me
    End Sub

    ''' <summary>
    ''' ChangeBinding must run before the helper is built, because dseaMissingStockDataSet1 and its
    ''' columns come from the controller only there.
    ''' </summary>
    Public Sub Initialize(ByVal mode As DeklaritMode, ByVal foreignKeys As DataRow, ByVal isCopy As Boolean) Implements IBusinessComponentUserControl.Initialize
        ChangeBinding()
        m_ForeignKeys = foreignKeys
        RegisterBindingSources()
        m_Mode = mode
        m_BaseMethods = New GenericFormClass(m_FrameworkDescription, _
                                                 m_FirstLevelName, _
                                                 "eaMissingStock", _
                                                 m_Mode, _
                                                 dseaMissingStockDataSet1, _
                                                 dseaMissingStockDataSet1.eaMissingStock.Columns, _
                                                 Me.Controls, _
                                                 m_DataGrids, _
                                                 m_AutoNumber)

        m_BaseMethods.FormLoadStyle()
        ' Update, delete, select and copy all edit the first row already loaded in the
        ' controller's data set, so that table needs at least one row or index 0 throws.
        If m_BaseMethods.IsUpdate OrElse m_BaseMethods.IsDelete OrElse m_BaseMethods.IsSelect OrElse isCopy Then
            m_CurrentRow = Me.dseaMissingStockDataSet1.eaMissingStock(0)
        End If

        ' For a plain insert, AddNew appends a row through the binding source; every field filled
        ' from foreignKeys is made read-only and hidden along with its label, so the parent link
        ' cannot be edited.
        If m_BaseMethods.IsInsert AndAlso Not isCopy Then
            m_CurrentRow = CType(CType(bindingSourceeaMissingStock.AddNew, DataRowView).Row, eaMissingStockDataSet.eaMissingStockRow)
            Dim listFields As IEnumerable(Of String) = DataSetUtil.CopyForeignKeyValues(m_CurrentRow, foreignKeys)
            For Each field As String In listFields
                m_BaseMethods.SetReadOnly(field, True)
                m_BaseMethods.GetLabelControl(field).Visible = False
                m_BaseMethods.GetControl(field).Visible = False
            Next
        End If

        Me.SetFocusInFirstField()
    End Sub

    Private Sub SetFocusInFirstField()
        Me.textAssetID.Focus()
    End Sub

    ''' <summary>
    ''' The contains check keeps a repeated Initialize in the same work item from adding the binding
    ''' source under this key twice.
    ''' </summary>
    Private Sub RegisterBindingSources()
        If Not Me.m_Controller.WorkItem.Items.Contains("eaMissingStock|eaMissingStock") Then _
        Me.m_Controller.WorkItem.Items.Add(Me.bindingSourceeaMissingStock, "eaMissingStock|eaMissingStock")
    End Sub

    ''' <summary>
    ''' Must be re-run whenever the controller's DataSet is replaced, as SaveAndNew does, or the
    ''' controls keep showing the old data set.
    ''' </summary>
    Public Sub ChangeBinding() Implements IBusinessComponentUserControl.ChangeBinding
        bindingSourceeaMissingStock.DataSource = m_Controller.DataSet
        dseaMissingStockDataSet1 = m_Controller.DataSet
    End Sub

    ''' <summary>
    ''' Close saves nothing; it only commits the pending edit and validates before returning OK.
    ''' </summary>
    <LocalCommandHandler("Close")> Public Sub Close(ByVal sender As Object, ByVal e As EventArgs)
        If InValidState() Then
            Me.ParentForm.DialogResult = DialogResult.OK
        End If
    End Sub
    <LocalCommandHandler("Save")> Public Sub Save(ByVal sender As Object, ByVal e As EventArgs)
        If InValidState() Then
            Me.m_Controller.Update(Me)
        End If
    End Sub
    <LocalCommandHandler("SaveAndClose")> Public Sub SaveAndClose(ByVal sender As Object, ByVal e As EventArgs)
        If InValidState() Then
            If Me.m_Controller.Update(Me) Then
                Me.ParentForm.DialogResult = DialogResult.OK
            End If
        End If
    End Sub

    ''' <summary>
    ''' After a successful save, a new data set with one empty row replaces the old one; the form
    ''' rebinds and the new row gets the original foreign keys, ready for the next entry.
    ''' </summary>
    <LocalCommandHandler("SaveAndNew")> Public Sub SaveAndNew(ByVal sender As Object, ByVal e As EventArgs)
        If InValidState() Then
            If Me.m_Controller.Update(Me) Then
                Me.m_Controller.DataSet = New eaMissingStockDataSet()
                DataSetUtil.AddEmptyRow(m_Controller.DataSet)
                Me.ChangeBinding()
                m_CurrentRow = Me.m_Controller.DataSet.eaMissingStock(0)
                DataSetUtil.CopyForeignKeyValues(m_CurrentRow, m_ForeignKeys)
                Me.SetFocusInFirstField()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Rows are only marked deleted in memory here; the controller's Update carries the deletion
    ''' out.
    ''' </summary>
    <LocalCommandHandler("DeleteInstance")> Public Sub Delete(ByVal sender As Object, ByVal e As EventArgs)
        If InValidState() Then
            For Each row As DataRow In Me.dseaMissingStockDataSet1.eaMissingStock.Rows
                row.Delete()
            Next
            If m_Controller.Update(Me) Then
                Me.ParentForm.DialogResult = DialogResult.OK
            End If
        End If
    End Sub

    ''' <summary>
    ''' A successful insert leaves the row count above zero, which is what triggers the switch to
    ''' update mode below.
    ''' </summary>
    Public Sub ResumeBindingPostUpdate() Implements IBusinessComponentUserControl.ResumeBindingPostUpdate
        If Me.dseaMissingStockDataSet1.eaMissingStock.Rows.Count > 0 Then
            ' After a successful insert, the form switches to Update mode so the saved row is not
            ' treated as a new insert again.
            If m_BaseMethods.IsInsert Then
                m_Mode = DeklaritMode.Update
                m_BaseMethods.Mode = m_Mode
                m_BaseMethods.FormLoadStyle()
            End If
        End If
    End Sub

    ''' <summary>
    ''' True only if the work item is active and EndEditBindingSource commits the pending edit.
    ''' Validator errors then block every mode except delete; for example, an update with one field
    ''' error returns False, so Save does nothing.
    ''' </summary>
    Private Function InValidState() As Boolean
        If m_Controller.WorkItem.Status = WorkItemStatus.Active Then
            If GenericFormClass.EndEditBindingSource(Me.bindingSourceeaMissingStock, _
                                                     m_Controller.WorkItem, Me) Then
                Return (Not m_BaseMethods.IsDelete AndAlso Not errorProviderValidator1.HasErrors) OrElse m_BaseMethods.IsDelete
            Else
                Return False
            End If
        Else
            Return False
        End If
    End Function

    Private Sub ShowMessage(ByVal msg As String)
        MessageBox.Show(msg, m_FrameworkDescription, MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

#End Region

#Region " Context Menu Native Methods"
    ''' <summary>
    ''' Delegates to the helper with the current row, which is still Nothing if Initialize has not
    ''' run.
    ''' </summary>
    Private Sub SetNullItem_Click(ByVal sender As Object, ByVal e As System.EventArgs)

        m_BaseMethods.SetNullItemClickBase(sender, m_CurrentRow)

    End Sub

    Private Sub contextMenu1_Popup(ByVal sender As Object, ByVal e As System.EventArgs)

        m_BaseMethods.ContextMenu1PopupBase(contextMenu1, m_CurrentRow)

    End Sub


    Private Sub mouseEnter_Text(ByVal sender As System.Object, ByVal e As System.EventArgs)

        m_BaseMethods.MouseEnterTextBase(toolTip1, m_CurrentRow, sender)
    End Sub
    ''' <summary>
    ''' Selecting all on entry makes typing replace the whole number rather than insert into it.
    ''' </summary>
    Private Sub numericEditor_Enter(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim numericeditor As UltraNumericEditor = CType(sender, UltraNumericEditor)
        numericeditor.SelectAll()

    End Sub

#End Region

#Region " FileBox NativeMethods"

#Region " FileBox PK Assigments "

    ''' <summary>
    ''' An empty filter and no foreign keys are passed, so the prompt is not narrowed by this
    ''' record's values.
    ''' </summary>
    Private Sub CallPrompteaAssetAssetID(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinEditors.EditorButtonEventArgs)

        Dim filterExpression As String = ""

        Dim foreignkeys As DataRow = Nothing

        Dim result As DataRow = eaMissingStockController.SelecteaAssetAssetID(filterExpression, foreignkeys)

        UpdateValueseaAssetAssetID(result)
    End Sub

    ''' <summary>
    ''' Opens the asset linked to the current row; whatever row it returns is written back just as a
    ''' prompt selection is.
    ''' </summary>
    Private Sub CallVieweaAssetAssetID(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim result As DataRow = m_Controller.ShoweaAssetAssetID(m_CurrentRow)

        UpdateValueseaAssetAssetID(result)
    End Sub
    ''' <summary>
    ''' A Nothing result leaves the row unchanged. Otherwise AssetID and AssetNo are written
    ''' straight into the underlying row, and ResetCurrentItem makes the bound controls show the new
    ''' values.
    ''' </summary>
    Private Sub UpdateValueseaAssetAssetID(ByVal result As DataRow)

        If Not (result Is Nothing) Then
            CType(bindingSourceeaMissingStock.Current, DataRowView).Row("AssetID") = result("AssetID")

            CType(bindingSourceeaMissingStock.Current, DataRowView).Row("AssetNo") = result("AssetNo")

            bindingSourceeaMissingStock.ResetCurrentItem()
        End If
    End Sub

#End Region

#End Region

End Class
End Namespace
