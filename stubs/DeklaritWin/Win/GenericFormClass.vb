' Stand-in for the generator vendor's edit form helper (DeKlarit.Win.Helper.GenericFormClass): the
' mode tests of a form, the look of its bound controls in that mode (read-only when deleting or
' viewing, keys fixed when changing, an auto-numbered key hidden when inserting), the lookup of a
' column's editor and label (by their Tag: the column name, and "label" + the column name), and the
' "Set Null" menu and tool tips of the editors.
Imports System.Windows.Forms

Namespace Deklarit.Win.Helper

    Public Class GenericFormClass

        Private ReadOnly m_FrameworkDescription As String
        Private ReadOnly m_FirstLevelName As String
        Private ReadOnly m_LevelName As String
        Private m_Mode As Deklarit.Practices.CompositeUI.DeklaritMode
        Private ReadOnly m_DataSet As DataSet
        Private ReadOnly m_Columns As DataColumnCollection
        Private ReadOnly m_Controls As Control.ControlCollection
        Private ReadOnly m_DataGrids As ArrayList
        Private ReadOnly m_AutoNumber As Boolean

        Public Sub New(ByVal frameworkDescription As String, ByVal firstLevelName As String, ByVal levelName As String, ByVal mode As Deklarit.Practices.CompositeUI.DeklaritMode, ByVal dataSet As DataSet, ByVal columns As DataColumnCollection, ByVal controls As Control.ControlCollection, ByVal dataGrids As ArrayList, ByVal autoNumber As Boolean)
            m_FrameworkDescription = frameworkDescription
            m_FirstLevelName = firstLevelName
            m_LevelName = levelName
            m_Mode = mode
            m_DataSet = dataSet
            m_Columns = columns
            m_Controls = controls
            m_DataGrids = dataGrids
            m_AutoNumber = autoNumber
        End Sub

        Public Property Mode() As Deklarit.Practices.CompositeUI.DeklaritMode
            Get
                Return m_Mode
            End Get
            Set(ByVal value As Deklarit.Practices.CompositeUI.DeklaritMode)
                m_Mode = value
            End Set
        End Property

        Public Function IsInsert() As Boolean
            Return m_Mode = Deklarit.Practices.CompositeUI.DeklaritMode.Insert
        End Function

        Public Function IsUpdate() As Boolean
            Return m_Mode = Deklarit.Practices.CompositeUI.DeklaritMode.Update
        End Function

        Public Function IsDelete() As Boolean
            Return m_Mode = Deklarit.Practices.CompositeUI.DeklaritMode.Delete
        End Function

        Public Function IsSelect() As Boolean
            Return m_Mode = Deklarit.Practices.CompositeUI.DeklaritMode.Select
        End Function

        ''' <summary>Sets each column's editor for the mode.</summary>
        Public Sub FormLoadStyle()
            If m_Columns Is Nothing Then Return
            Dim keys As New List(Of DataColumn)
            If m_Columns.Count > 0 AndAlso m_Columns(0).Table IsNot Nothing Then keys.AddRange(m_Columns(0).Table.PrimaryKey)
            Dim viewOnly As Boolean = IsDelete() OrElse IsSelect()
            For Each column As DataColumn In m_Columns
                Dim editor As Control = GetControl(column.ColumnName)
                If editor Is Nothing Then Continue For
                Dim hidden As Boolean = IsInsert() AndAlso m_AutoNumber AndAlso column.AutoIncrement
                editor.Visible = Not hidden
                Dim label As Control = GetLabelControl(column.ColumnName)
                If label IsNot Nothing Then label.Visible = Not hidden
                Dim fixedKey As Boolean = keys.Contains(column) AndAlso Not IsInsert()
                SetReadOnly(column.ColumnName, viewOnly OrElse fixedKey OrElse column.AutoIncrement OrElse column.ReadOnly)
            Next
            If m_DataGrids IsNot Nothing Then
                For Each grid As Object In m_DataGrids
                    Dim gridControl As Control = TryCast(grid, Control)
                    If gridControl IsNot Nothing Then SetControlReadOnly(gridControl, viewOnly)
                Next
            End If
        End Sub

        ''' <summary>Makes the editor of column read-only (or editable again).</summary>
        Public Sub SetReadOnly(ByVal columnName As String, ByVal isReadOnly As Boolean)
            Dim editor As Control = GetControl(columnName)
            If editor IsNot Nothing Then SetControlReadOnly(editor, isReadOnly)
        End Sub

        Private Shared Sub SetControlReadOnly(ByVal editor As Control, ByVal isReadOnly As Boolean)
            Dim readOnlyProperty As Reflection.PropertyInfo = FormHelperClass.FindProperty(editor, "ReadOnly")
            If readOnlyProperty IsNot Nothing AndAlso readOnlyProperty.CanWrite AndAlso readOnlyProperty.PropertyType Is GetType(Boolean) Then
                readOnlyProperty.SetValue(editor, isReadOnly, Nothing)
            Else
                editor.Enabled = Not isReadOnly
            End If
        End Sub

        ''' <summary>The editor of column: the control whose Tag is the column name.</summary>
        Public Function GetControl(ByVal columnName As String) As Control
            Return FindByTag(m_Controls, columnName)
        End Function

        ''' <summary>The label of column: the control whose Tag is "label" + the column name.</summary>
        Public Function GetLabelControl(ByVal columnName As String) As Control
            Return FindByTag(m_Controls, "label" & columnName)
        End Function

        Private Shared Function FindByTag(ByVal controls As Control.ControlCollection, ByVal tag As String) As Control
            If controls Is Nothing Then Return Nothing
            For Each candidate As Control In controls
                If candidate.Tag IsNot Nothing AndAlso String.Equals(candidate.Tag.ToString(), tag, StringComparison.OrdinalIgnoreCase) Then Return candidate
                Dim found As Control = FindByTag(candidate.Controls, tag)
                If found IsNot Nothing Then Return found
            Next
            Return Nothing
        End Function

        ''' <summary>The column that control edits (its Tag), when row has it.</summary>
        Private Shared Function ColumnOf(ByVal editor As Control, ByVal row As DataRow) As DataColumn
            If editor Is Nothing OrElse row Is Nothing OrElse editor.Tag Is Nothing Then Return Nothing
            Return row.Table.Columns(editor.Tag.ToString())
        End Function

        Private Shared Function SourceControlOf(ByVal item As Object) As Control
            Dim menuItem As MenuItem = TryCast(item, MenuItem)
            If menuItem IsNot Nothing Then
                Dim menu As ContextMenu = menuItem.GetContextMenu()
                If menu IsNot Nothing Then Return menu.SourceControl
            End If
            Return TryCast(item, Control)
        End Function

        ''' <summary>"Set Null" of the context menu: empties the column of the editor it was opened on.</summary>
        Public Sub SetNullItemClickBase(ByVal sender As Object, ByVal row As DataRow)
            Dim editor As Control = SourceControlOf(sender)
            Dim column As DataColumn = ColumnOf(editor, row)
            If column Is Nothing OrElse Not column.AllowDBNull Then Return
            row(column) = DBNull.Value
            For Each binding As Binding In editor.DataBindings
                binding.ReadValue()
            Next
        End Sub

        ''' <summary>Offers "Set Null" only on an editable editor whose column may be empty.</summary>
        Public Sub ContextMenu1PopupBase(ByVal menu As ContextMenu, ByVal row As DataRow)
            Dim column As DataColumn = ColumnOf(menu.SourceControl, row)
            Dim allowed As Boolean = column IsNot Nothing AndAlso column.AllowDBNull AndAlso Not column.ReadOnly AndAlso Not IsDelete() AndAlso Not IsSelect() AndAlso menu.SourceControl.Enabled
            For Each item As MenuItem In menu.MenuItems
                item.Enabled = allowed
            Next
        End Sub

        ''' <summary>Shows the column's caption, and its value when it has one, as the editor's tip.</summary>
        Public Sub MouseEnterTextBase(ByVal toolTip As ToolTip, ByVal row As DataRow, ByVal sender As Object)
            Dim editor As Control = TryCast(sender, Control)
            Dim column As DataColumn = ColumnOf(editor, row)
            If column Is Nothing Then Return
            Dim tip As String = column.Caption
            If row.RowState <> DataRowState.Deleted AndAlso Not row.IsNull(column) Then tip &= ": " & row(column).ToString()
            toolTip.SetToolTip(editor, tip)
        End Sub

        ''' <summary>Ends the edit of bindingSource's current record; a value the record refuses is
        ''' reported to the user and gives False.</summary>
        Public Shared Function EndEditBindingSource(ByVal bindingSource As BindingSource, ByVal workItem As Object, ByVal owner As Control) As Boolean
            Try
                bindingSource.EndEdit()
                Return True
            Catch ex As Exception When TypeOf ex Is DataException OrElse TypeOf ex Is ArgumentException OrElse TypeOf ex Is FormatException OrElse TypeOf ex Is InvalidCastException
                MessageBox.Show(owner, ex.Message, owner.Text, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Return False
            End Try
        End Function

    End Class

End Namespace
