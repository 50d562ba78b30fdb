Imports Deklarit.Practices.CompositeUI
Imports Infragistics.Win.UltraWinEditors
Imports Microsoft.Practices.CompositeUI

Namespace SmartParts
    ''' <summary>
    ''' The base methods that every edit form shares. A form builds one in Initialize, from its mode,
    ''' the columns of its first level and its controls, and asks it about the mode, the controls bound
    ''' to a column (an editor's Tag is its column name, its label's Tag "label" and the column name),
    ''' and for the handlers of its Set Null context menu and tooltips.
    ''' </summary>
    Public Class GenericFormClass

#Region " Private member variables "

        Private m_Mode As DeklaritMode
        Private m_Columns As DataColumnCollection
        Private m_Controls As Control.ControlCollection
        Private m_DataGrids As ArrayList
        Private m_AutoNumber As Boolean
        ''' <summary>
        ''' The columns a form locked itself (the parent's keys of a new record): FormLoadStyle keeps
        ''' them read-only whatever the mode.
        ''' </summary>
        Private m_LockedColumns As New List(Of String)

#End Region

        ''' <summary>
        ''' frameworkDescription: the form's description; firstLevelName: the name of its first level;
        ''' objectName: the component; dataSet and columns: the form's data set and the columns of its
        ''' first level; controls: the form's controls; dataGrids: the grids of its lower levels;
        ''' autoNumber: the key of a new record is numbered by the database.
        ''' </summary>
        Public Sub New(ByVal frameworkDescription As String, ByVal firstLevelName As String, ByVal objectName As String, ByVal mode As DeklaritMode, ByVal dataSet As DataSet, ByVal columns As DataColumnCollection, ByVal controls As Control.ControlCollection, ByVal dataGrids As ArrayList, ByVal autoNumber As Boolean)
            m_Mode = mode
            m_Columns = columns
            m_Controls = controls
            m_DataGrids = dataGrids
            m_AutoNumber = autoNumber
            BindValueEditors()
        End Sub

        ''' <summary>
        ''' The forms' check and date editors carry their column in Tag but no binding: each one
        ''' that has none is bound by its Value to the binding source that the form's other editors
        ''' edit the first level through.
        ''' </summary>
        Private Sub BindValueEditors()
            Dim editors As New Dictionary(Of Control, String)
            Dim source As BindingSource = Nothing
            For Each column As DataColumn In m_Columns
                Dim editor As Control = GetControl(column.ColumnName)
                If editor Is Nothing Then Continue For
                If editor.DataBindings.Count > 0 Then
                    If source Is Nothing Then source = TryCast(editor.DataBindings(0).DataSource, BindingSource)
                ElseIf TypeOf editor Is UltraCheckEditor OrElse TypeOf editor Is UltraDateTimeEditor Then
                    editors.Add(editor, column.ColumnName)
                End If
            Next
            If source Is Nothing Then Return
            For Each editor As KeyValuePair(Of Control, String) In editors
                editor.Key.DataBindings.Add(New Binding("Value", source, editor.Value))
            Next
        End Sub

#Region " Mode "

        ''' <summary>
        ''' The form's mode. Setting it does not restyle the form: call FormLoadStyle after it.
        ''' </summary>
        Public Property Mode() As DeklaritMode
            Get
                Return m_Mode
            End Get
            Set(ByVal Value As DeklaritMode)
                m_Mode = Value
            End Set
        End Property

        Public Function IsInsert() As Boolean
            Return m_Mode = DeklaritMode.Insert
        End Function

        Public Function IsUpdate() As Boolean
            Return m_Mode = DeklaritMode.Update
        End Function

        Public Function IsDelete() As Boolean
            Return m_Mode = DeklaritMode.Delete
        End Function

        ''' <summary>
        ''' The record is only shown (the View command).
        ''' </summary>
        Public Function IsSelect() As Boolean
            Return m_Mode = DeklaritMode.Select
        End Function

#End Region

#Region " Form style "

        ''' <summary>
        ''' Styles the form for its mode. In Delete and View every field is read-only; in Update the
        ''' key fields are; a numbered key is never typed; read-only columns and the fields the form
        ''' locked stay read-only. The lower levels' grids take no changes in Delete and View.
        ''' </summary>
        Public Sub FormLoadStyle()
            Dim formReadOnly As Boolean = IsDelete() OrElse IsSelect()
            Dim keyColumns As New List(Of DataColumn)
            If m_Columns.Count > 0 Then keyColumns.AddRange(m_Columns(0).Table.PrimaryKey)

            For Each column As DataColumn In m_Columns
                Dim fieldReadOnly As Boolean = formReadOnly OrElse column.ReadOnly OrElse m_LockedColumns.Contains(column.ColumnName) _
                    OrElse (m_AutoNumber AndAlso column.AutoIncrement) _
                    OrElse (IsUpdate() AndAlso keyColumns.Contains(column))
                SetControlReadOnly(GetControl(column.ColumnName), fieldReadOnly)
            Next

            For Each grid As Infragistics.Win.UltraWinGrid.UltraGrid In m_DataGrids
                Dim allow As Infragistics.Win.DefaultableBoolean = If(formReadOnly, Infragistics.Win.DefaultableBoolean.False, Infragistics.Win.DefaultableBoolean.True)
                grid.DisplayLayout.Override.AllowUpdate = allow
                grid.DisplayLayout.Override.AllowDelete = allow
                grid.DisplayLayout.Override.AllowAddNew = If(formReadOnly, Infragistics.Win.UltraWinGrid.AllowAddNew.No, Infragistics.Win.UltraWinGrid.AllowAddNew.Yes)
            Next
        End Sub

        ''' <summary>
        ''' Makes the field of column read-only (or editable again). A field locked this way stays
        ''' read-only when FormLoadStyle restyles the form.
        ''' </summary>
        Public Sub SetReadOnly(ByVal columnName As String, ByVal value As Boolean)
            If value Then
                If Not m_LockedColumns.Contains(columnName) Then m_LockedColumns.Add(columnName)
            Else
                m_LockedColumns.Remove(columnName)
            End If
            SetControlReadOnly(GetControl(columnName), value)
        End Sub

        ''' <summary>
        ''' Text and numeric editors keep showing their value read-only; other editors are disabled.
        ''' An editor's buttons (its lookups) are enabled only while it is editable.
        ''' </summary>
        Private Shared Sub SetControlReadOnly(ByVal control As Control, ByVal value As Boolean)
            If control Is Nothing Then Return
            If TypeOf control Is TextBoxEditorBase Then
                CType(control, TextBoxEditorBase).ReadOnly = value
            Else
                control.Enabled = Not value
            End If
            If TypeOf control Is EditorControlBase Then
                For Each button As EditorButton In CType(control, EditorControlBase).ButtonsRight
                    button.Enabled = Not value
                Next
            End If
        End Sub

        ''' <summary>
        ''' The editor bound to column (Nothing when the form shows none).
        ''' </summary>
        Public Function GetControl(ByVal columnName As String) As Control
            Return FindByTag(m_Controls, columnName)
        End Function

        ''' <summary>
        ''' The label of the editor bound to column (Nothing when the form shows none).
        ''' </summary>
        Public Function GetLabelControl(ByVal columnName As String) As Control
            Return FindByTag(m_Controls, "label" & columnName)
        End Function

        Private Shared Function FindByTag(ByVal controls As Control.ControlCollection, ByVal tag As String) As Control
            For Each control As Control In controls
                If TypeOf control.Tag Is String AndAlso String.Equals(CStr(control.Tag), tag, StringComparison.OrdinalIgnoreCase) Then Return control
                ' An editor's own inner controls are not searched: they carry no column.
                If Not TypeOf control Is EditorControlBase Then
                    Dim found As Control = FindByTag(control.Controls, tag)
                    If found IsNot Nothing Then Return found
                End If
            Next
            Return Nothing
        End Function

        ''' <summary>
        ''' The column of the first level that control is bound to (Nothing for none).
        ''' </summary>
        Private Function GetColumn(ByVal control As Control) As DataColumn
            If control Is Nothing OrElse Not TypeOf control.Tag Is String Then Return Nothing
            Dim columnName As String = CStr(control.Tag)
            If Not m_Columns.Contains(columnName) Then Return Nothing
            Return m_Columns(columnName)
        End Function

        ''' <summary>
        ''' The field's editor, or the editor that holds the inner control the event came from.
        ''' </summary>
        Private Shared Function GetEditor(ByVal control As Control) As Control
            While control IsNot Nothing AndAlso Not TypeOf control.Tag Is String
                control = control.Parent
            End While
            Return control
        End Function

#End Region

#Region " Context menu and tooltips "

        ''' <summary>
        ''' Set Null: clears, in row, the field that the context menu was opened on: DBNull where the
        ''' column allows it, else an empty text, False or 0.
        ''' </summary>
        Public Sub SetNullItemClickBase(ByVal sender As Object, ByVal row As DataRow)
            Dim item As MenuItem = TryCast(sender, MenuItem)
            If item Is Nothing OrElse row Is Nothing OrElse item.GetContextMenu() Is Nothing Then Return
            Dim column As DataColumn = GetColumn(GetEditor(item.GetContextMenu().SourceControl))
            If column Is Nothing Then Return
            ' Row's own column: after Save and new, row is in another data set than the form's columns.
            column = row.Table.Columns(column.ColumnName)
            If column.AllowDBNull Then
                row(column) = DBNull.Value
            ElseIf column.DataType Is GetType(String) Then
                row(column) = ""
            ElseIf column.DataType Is GetType(Boolean) Then
                row(column) = False
            Else
                row(column) = Convert.ChangeType(0, column.DataType)
            End If
        End Sub

        ''' <summary>
        ''' Before the context menu shows: its entries are enabled only on an editable field of a
        ''' record being entered or changed.
        ''' </summary>
        Public Sub ContextMenu1PopupBase(ByVal menu As ContextMenu, ByVal row As DataRow)
            Dim editor As Control = GetEditor(menu.SourceControl)
            Dim editable As Boolean = row IsNot Nothing AndAlso (IsInsert() OrElse IsUpdate()) AndAlso GetColumn(editor) IsNot Nothing
            If editable AndAlso TypeOf editor Is TextBoxEditorBase Then editable = Not CType(editor, TextBoxEditorBase).ReadOnly
            If editable Then editable = editor.Enabled
            For Each item As MenuItem In menu.MenuItems
                item.Enabled = editable
            Next
        End Sub

        ''' <summary>
        ''' The tooltip of the field the mouse entered shows its whole value in row.
        ''' </summary>
        Public Sub MouseEnterTextBase(ByVal toolTip As ToolTip, ByVal row As DataRow, ByVal sender As Object)
            Dim editor As Control = GetEditor(TryCast(sender, Control))
            Dim column As DataColumn = GetColumn(editor)
            If column Is Nothing OrElse row Is Nothing OrElse row.RowState = DataRowState.Deleted OrElse row.RowState = DataRowState.Detached Then Return
            toolTip.SetToolTip(editor, row(column.ColumnName).ToString())
        End Sub

#End Region

#Region " Binding "

        ''' <summary>
        ''' Commits what the user typed: the field being edited, whose value is not validated yet,
        ''' writes it to bindingSource (an empty field over a value that is still null writes
        ''' nothing), then the edit of bindingSource and of the other binding sources that the form
        ''' registered in workItem ends. A value the row refuses is shown to the user and gives False.
        ''' </summary>
        Public Shared Function EndEditBindingSource(ByVal bindingSource As BindingSource, ByVal workItem As WorkItem, ByVal form As Control) As Boolean
            Try
                WriteActiveValue(form, bindingSource)
                bindingSource.EndEdit()
                For Each registered As BindingSource In workItem.Items.FindByType(Of BindingSource)()
                    If registered IsNot bindingSource Then registered.EndEdit()
                Next
                Return True
            Catch ex As System.Exception
                MessageBox.Show(ex.Message, form.Text, MessageBoxButtons.OK, MessageBoxIcon.Information)
                Return False
            End Try
        End Function

        Private Shared Sub WriteActiveValue(ByVal form As Control, ByVal bindingSource As BindingSource)
            Dim active As Control = form
            While TypeOf active Is ContainerControl AndAlso CType(active, ContainerControl).ActiveControl IsNot Nothing
                active = CType(active, ContainerControl).ActiveControl
            End While
            While active IsNot Nothing AndAlso active IsNot form
                For Each binding As Binding In active.DataBindings
                    If binding.DataSource IsNot bindingSource Then Continue For
                    ' An empty field over a value that is still null was not typed in: it stays null.
                    Dim row As DataRowView = TryCast(bindingSource.Current, DataRowView)
                    If row IsNot Nothing AndAlso IsDBNull(row(binding.BindingMemberInfo.BindingField)) AndAlso "".Equals(CallByName(active, binding.PropertyName, CallType.Get)) Then Continue For
                    binding.WriteValue()
                Next
                active = active.Parent
            End While
        End Sub

#End Region

    End Class
End Namespace
