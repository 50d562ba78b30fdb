' Stand-in for the generator vendor's data runtime: its helpers (Deklarit.Utils: the message
' resources, string, date and DataSet helpers, the statement mode of a row; Deklarit.Data:
' Helpers, QueryHelper), written from what the adapters, readers and facades call.

Namespace Deklarit.Utils

    ''' <summary>
    ''' The runtime's messages, looked up by key; {0} takes the display name of a table.
    ''' </summary>
    Public Class ResourceManager
        Inherits System.Resources.ResourceManager

        Private Shared ReadOnly m_Instance As New ResourceManager()
        Private ReadOnly m_Messages As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)

        Private Sub New()
            m_Messages("inex") = "{0} does not exist."
            m_Messages("waschg") = "{0} was changed by another user. Load it again and repeat the change."
            m_Messages("lock") = "{0} is being changed by another user. Try again later."
            m_Messages("del") = "It cannot be deleted: rows of {0} refer to it."
            m_Messages("refinterror") = "A row that this one refers to does not exist."
            m_Messages("nulldset") = "The DataSet to update cannot be Nothing."
        End Sub

        Public Shared ReadOnly Property Instance() As ResourceManager
            Get
                Return m_Instance
            End Get
        End Property

        Public Overrides Function GetString(ByVal name As String) As String
            Return GetString(name, Nothing)
        End Function

        Public Overrides Function GetString(ByVal name As String, ByVal culture As Globalization.CultureInfo) As String
            Dim message As String = Nothing
            If name IsNot Nothing AndAlso m_Messages.TryGetValue(name, message) Then Return message
            Return Nothing
        End Function
    End Class

    ''' <summary>String helpers of the generated code; strings compare as SQL Server does, without trailing blanks.</summary>
    Public NotInheritable Class StringUtil

        Private Sub New()
        End Sub

        Public Shared Function ObjectStringEquals(ByVal first As Object, ByVal second As Object) As Boolean
            Dim firstNull As Boolean = first Is Nothing OrElse first Is DBNull.Value
            Dim secondNull As Boolean = second Is Nothing OrElse second Is DBNull.Value
            If firstNull OrElse secondNull Then Return firstNull AndAlso secondNull
            Return String.Equals(CStr(first).TrimEnd(" "c), CStr(second).TrimEnd(" "c), StringComparison.Ordinal)
        End Function

        Public Shared Function RTrim(ByVal value As String) As String
            If value Is Nothing Then Return ""
            Return value.TrimEnd(" "c)
        End Function

        Public Shared Function PadRight(ByVal value As String, ByVal length As Integer, ByVal pad As String) As String
            If value Is Nothing Then value = ""
            If value.Length >= length OrElse String.IsNullOrEmpty(pad) Then Return value
            Return value.PadRight(length, pad(0))
        End Function
    End Class

    ''' <summary>Date helpers: dates compare by day, date-times to the second (as the database keeps them).</summary>
    Public NotInheritable Class DateTimeUtil

        Private Sub New()
        End Sub

        Private Shared Function IsEmpty(ByVal value As Object) As Boolean
            Return value Is Nothing OrElse value Is DBNull.Value
        End Function

        Public Shared Function ObjectDateEquals(ByVal first As Object, ByVal second As Object) As Boolean
            If IsEmpty(first) OrElse IsEmpty(second) Then Return IsEmpty(first) AndAlso IsEmpty(second)
            Return CDate(first).Date = CDate(second).Date
        End Function

        Public Shared Function ObjectDateTimeEquals(ByVal first As Object, ByVal second As Object) As Boolean
            If IsEmpty(first) OrElse IsEmpty(second) Then Return IsEmpty(first) AndAlso IsEmpty(second)
            Return ResetMilliseconds(CDate(first)) = ResetMilliseconds(CDate(second))
        End Function

        Private Shared Function ResetMilliseconds(ByVal value As DateTime) As DateTime
            Return New DateTime(value.Ticks - value.Ticks Mod TimeSpan.TicksPerSecond, value.Kind)
        End Function

        ''' <summary>The date without its time; Nothing and DBNull stay as they are.</summary>
        Public Shared Function ResetTimeObject(ByVal value As Object) As Object
            If IsEmpty(value) Then Return value
            Return CDate(value).Date
        End Function

        Public Shared Function ResetMillisecondsObject(ByVal value As Object) As Object
            If IsEmpty(value) Then Return value
            Return ResetMilliseconds(CDate(value))
        End Function
    End Class

    ''' <summary>Byte arrays (pictures, attachments) compared by content.</summary>
    Public NotInheritable Class BlobUtil

        Private Sub New()
        End Sub

        Public Shared Function IsEqual(ByVal first As Object, ByVal second As Object) As Boolean
            Dim firstNull As Boolean = first Is Nothing OrElse first Is DBNull.Value
            Dim secondNull As Boolean = second Is Nothing OrElse second Is DBNull.Value
            If firstNull OrElse secondNull Then Return firstNull AndAlso secondNull
            Dim a As Byte() = TryCast(first, Byte())
            Dim b As Byte() = TryCast(second, Byte())
            If a Is Nothing OrElse b Is Nothing Then Return first.Equals(second)
            If a.Length <> b.Length Then Return False
            For i As Integer = 0 To a.Length - 1
                If a(i) <> b(i) Then Return False
            Next
            Return True
        End Function
    End Class

    Public NotInheritable Class DataSetUtil

        Private Sub New()
        End Sub

        ''' <summary>
        ''' A copy of the row as it was read (its original values), unchanged, in a copy of its
        ''' table: the adapters work on it when the row itself is deleted, and may delete it.
        ''' </summary>
        Public Shared Function CloneOriginalDataRow(ByVal row As DataRow) As DataRow
            Dim table As DataTable = row.Table.Clone()
            Dim values(row.Table.Columns.Count - 1) As Object
            Dim version As DataRowVersion = DataRowVersion.Original
            If Not row.HasVersion(version) Then version = DataRowVersion.Current
            For Each column As DataColumn In row.Table.Columns
                If column.Expression.Length = 0 Then values(column.Ordinal) = row(column, version)
            Next
            table.BeginLoadData()
            Dim copy As DataRow = table.LoadDataRow(values, True)
            table.EndLoadData()
            Return copy
        End Function
    End Class

    ''' <summary>The statement that saving a row of a given state needs.</summary>
    Public NotInheritable Class Mode

        Private Sub New()
        End Sub

        Public Shared Function FromRowState(ByVal state As DataRowState) As StatementType
            Select Case state
                Case DataRowState.Added
                    Return StatementType.Insert
                Case DataRowState.Modified
                    Return StatementType.Update
                Case DataRowState.Deleted
                    Return StatementType.Delete
                Case Else
                    Return StatementType.Select
            End Select
        End Function
    End Class

End Namespace

Namespace Deklarit.Data

    Public NotInheritable Class Helpers

        Private Sub New()
        End Sub

        ''' <summary>True for a row that is added, modified or deleted: one that saving must write.</summary>
        Public Shared Function IsRowChanged(ByVal row As DataRow) As Boolean
            Return row.RowState = DataRowState.Added OrElse row.RowState = DataRowState.Modified OrElse row.RowState = DataRowState.Deleted
        End Function
    End Class

    ''' <summary>A data provider's free filter (its Filter property) joined to its own conditions.</summary>
    Public NotInheritable Class QueryHelper

        Private Sub New()
        End Sub

        ''' <summary>"(filter) AND ", to stand before the provider's own conditions; "" without a filter.</summary>
        Public Shared Function AddFilterString(ByVal filter As String) As String
            If filter Is Nothing OrElse filter.Trim().Length = 0 Then Return ""
            Return "(" & filter & ") AND "
        End Function

        ''' <summary>" WHERE (filter)", for a provider with no conditions of its own; "" without a filter.</summary>
        Public Shared Function GetFilterString(ByVal filter As String) As String
            If filter Is Nothing OrElse filter.Trim().Length = 0 Then Return ""
            Return " WHERE (" & filter & ")"
        End Function
    End Class

End Namespace
