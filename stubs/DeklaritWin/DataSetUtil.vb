' Stand-in for the generator vendor's data set helpers (Deklarit.Practices.CompositeUI.DataSetUtil):
' the root table of a typed data set, an empty new row in it (whose required columns wait for their
' values until the record is saved), and the copy of a parent record's key values into a new child row.
Namespace Deklarit.Practices.CompositeUI

    Public NotInheritable Class DataSetUtil

        Private Sub New()
        End Sub

        ''' <summary>The first table that is no child of another table's relation (the level the
        ''' data set is named after).</summary>
        Public Shared Function GetRootTable(ByVal dataSet As DataSet) As DataTable
            For Each table As DataTable In dataSet.Tables
                If table.ParentRelations.Count = 0 Then Return table
            Next
            If dataSet.Tables.Count > 0 Then Return dataSet.Tables(0)
            Return Nothing
        End Function

        ''' <summary>Marks a root column that AddEmptyRow lets wait for its value.</summary>
        Private Const AwaitsValueKey As String = "DataSetUtil.AwaitsValue"

        ''' <summary>
        ''' Adds a new row, with the columns' default values, to the root table: the next record that a
        ''' form binds. As in the row that a form's binding source adds for a new record, the columns
        ''' that don't allow nulls and have no default stay empty: they allow nulls while the row
        ''' waits for their values, until RequireAwaitedValues.
        ''' </summary>
        Public Shared Function AddEmptyRow(ByVal dataSet As DataSet) As DataRow
            Dim table As DataTable = GetRootTable(dataSet)
            Dim row As DataRow = table.NewRow()
            For Each column As DataColumn In table.Columns
                If Not column.AllowDBNull AndAlso row.IsNull(column) Then
                    column.AllowDBNull = True
                    column.ExtendedProperties(AwaitsValueKey) = True
                End If
            Next
            table.Rows.Add(row)
            Return row
        End Function

        ''' <summary>
        ''' Makes the root columns that AddEmptyRow let wait for their values refuse nulls again, before
        ''' the record is saved: while a row leaves one of them empty, this throws the column's error
        ''' (it has null values) and the column keeps waiting.
        ''' </summary>
        Public Shared Sub RequireAwaitedValues(ByVal dataSet As DataSet)
            For Each column As DataColumn In GetRootTable(dataSet).Columns
                If column.ExtendedProperties.Contains(AwaitsValueKey) Then
                    column.AllowDBNull = False
                    column.ExtendedProperties.Remove(AwaitsValueKey)
                End If
            Next
        End Sub

        ''' <summary>
        ''' Copies into row the key values of foreignKeys (the parent record: the columns of its
        ''' table's primary key, or all its columns when it has none) that row has a column for, and
        ''' returns the names of the columns copied. Nothing to copy from gives an empty list.
        ''' </summary>
        Public Shared Function CopyForeignKeyValues(ByVal row As DataRow, ByVal foreignKeys As DataRow) As List(Of String)
            Dim copied As New List(Of String)
            If row Is Nothing OrElse foreignKeys Is Nothing Then Return copied
            If foreignKeys.RowState = DataRowState.Deleted OrElse foreignKeys.RowState = DataRowState.Detached Then Return copied
            If foreignKeys.Table Is row.Table Then Return copied

            Dim sourceColumns As DataColumn() = foreignKeys.Table.PrimaryKey
            If sourceColumns Is Nothing OrElse sourceColumns.Length = 0 Then
                sourceColumns = New DataColumn(foreignKeys.Table.Columns.Count - 1) {}
                foreignKeys.Table.Columns.CopyTo(sourceColumns, 0)
            End If

            For Each source As DataColumn In sourceColumns
                Dim target As DataColumn = row.Table.Columns(source.ColumnName)
                If target Is Nothing OrElse target.AutoIncrement OrElse target.ReadOnly Then Continue For
                Dim value As Object = foreignKeys(source)
                If value Is Nothing OrElse value Is DBNull.Value Then Continue For
                row(target) = value
                copied.Add(target.ColumnName)
            Next
            Return copied
        End Function

    End Class

End Namespace
