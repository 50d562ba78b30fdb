' Stand-in for the generator vendor's list controller (Deklarit.Practices.CompositeUI.Controllers.
' WorkWithControllerBase): the list's commands on its current row open the component's edit form
' (TWorkItem) in a mode: a new record (with the row's keys when the list is filtered), the row's
' record to change, delete or view (loaded by the subclass's Fill from the row's values), or a copy
' of it as a new record.
Imports Microsoft.Practices.CompositeUI
Imports Deklarit.Practices.CompositeUI.WorkItems

Namespace Deklarit.Practices.CompositeUI.Controllers

    Public MustInherit Class WorkWithControllerBase(Of TWorkItem As {FormWorkItemBase, New}, TDataSet As {DataSet, New})
        Inherits Controller

        Private m_CurrentRow As DataRow

        ''' <summary>The list's active row.</summary>
        Public Property CurrentRow() As DataRow
            Get
                Return m_CurrentRow
            End Get
            Set(ByVal value As DataRow)
                m_CurrentRow = value
            End Set
        End Property

        ''' <summary>Loads into dataSet the record whose key values row holds (by column name).</summary>
        Public MustOverride Sub Fill(ByVal dataSet As DataSet, ByVal row As IDictionary(Of String, Object))

        ''' <summary>A new record; foreignKeys: the row the list is filtered by (or Nothing).</summary>
        Public Sub Insert(ByVal foreignKeys As DataRow)
            OpenForm(DeklaritMode.Insert, Nothing, foreignKeys, False)
        End Sub

        Public Sub Update(ByVal row As DataRow)
            OpenForm(DeklaritMode.Update, ValuesOf(row), row, False)
        End Sub

        Public Sub Delete(ByVal row As DataRow)
            OpenForm(DeklaritMode.Delete, ValuesOf(row), row, False)
        End Sub

        Public Sub View(ByVal row As DataRow)
            OpenForm(DeklaritMode.Select, ValuesOf(row), row, False)
        End Sub

        ''' <summary>A new record with the values of row's record (but a new key when numbered).</summary>
        Public Sub Copy(ByVal row As DataRow)
            OpenForm(DeklaritMode.Insert, ValuesOf(row), Nothing, True)
        End Sub

        ''' <summary>Opens the record with the key values primaryKey in mode (a request to open a
        ''' component: no key is needed for a new record).</summary>
        Public Sub Show(ByVal mode As DeklaritMode, ByVal primaryKey As IDictionary(Of String, Object))
            OpenForm(mode, If(mode = DeklaritMode.Insert, Nothing, primaryKey), Nothing, False)
        End Sub

        Private Sub OpenForm(ByVal mode As DeklaritMode, ByVal key As IDictionary(Of String, Object), ByVal foreignKeys As DataRow, ByVal isCopy As Boolean)
            Dim formWorkItem As TWorkItem = WorkItem.Items.AddNew(Of TWorkItem)()
            Try
                If isCopy Then
                    Dim source As New TDataSet()
                    Fill(source, key)
                    CopyRootRecord(source, formWorkItem.DataSet)
                ElseIf key IsNot Nothing Then
                    Fill(formWorkItem.DataSet, key)
                End If
                formWorkItem.RootForm.Show(mode, foreignKeys, isCopy)
            Finally
                formWorkItem.Terminate()
                WorkItem.Activate()
            End Try
        End Sub

        ''' <summary>The values of row by column name (Nothing for no row).</summary>
        Private Shared Function ValuesOf(ByVal row As DataRow) As IDictionary(Of String, Object)
            If row Is Nothing Then Return Nothing
            Dim values As New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase)
            For Each column As DataColumn In row.Table.Columns
                values(column.ColumnName) = row(column)
            Next
            Return values
        End Function

        ''' <summary>Adds to target's root table, as new, the first record of source's root table
        ''' (its numbered columns take new numbers).</summary>
        Private Shared Sub CopyRootRecord(ByVal source As DataSet, ByVal target As DataSet)
            Dim sourceTable As DataTable = DataSetUtil.GetRootTable(source)
            Dim targetTable As DataTable = DataSetUtil.GetRootTable(target)
            If sourceTable Is Nothing OrElse targetTable Is Nothing OrElse sourceTable.Rows.Count = 0 Then Return
            Dim original As DataRow = sourceTable.Rows(0)
            Dim copy As DataRow = targetTable.NewRow()
            For Each column As DataColumn In targetTable.Columns
                If column.AutoIncrement OrElse column.ReadOnly OrElse column.Expression.Length > 0 Then Continue For
                If sourceTable.Columns.Contains(column.ColumnName) Then copy(column) = original(column.ColumnName)
            Next
            targetTable.Rows.Add(copy)
        End Sub

    End Class

End Namespace
