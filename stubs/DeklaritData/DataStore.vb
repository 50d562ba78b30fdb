' Stand-in for the generator vendor's data runtime: the data store that the adapters, readers and
' facades open per call (DataStore), the SQL Server dialect handler they hand it
' (SqlServer2005Handler) and the typed column readers (DataStore.Db). SQL Server can't be had:
' the store opens SQLite databases through Mono.Data.Sqlite, and the handler adapts the adapters'
' SQL at run time to what SQLite lacks.
Imports System.Text
Imports System.Text.RegularExpressions
Imports Mono.Data.Sqlite

Namespace Deklarit.Data

    ''' <summary>
    ''' One store per adapter call: it hands out connections (a new one, or the one of the
    ''' caller's transaction) and closes those it opened when disposed.
    ''' </summary>
    Public Class DataStore
        Implements IDisposable

        Private ReadOnly m_Handler As SqlServer2005Handler
        Private ReadOnly m_ConnectionString As String
        Private ReadOnly m_TransactionSlotName As String
        Private ReadOnly m_Opened As New List(Of ReadWriteConnection)
        Private Shared ReadOnly m_Db As New DbValues()

        Public Sub New(ByVal handler As SqlServer2005Handler, ByVal providerName As String, ByVal connectionString As String, ByVal transactionSlotName As String)
            If String.IsNullOrEmpty(connectionString) Then
                Throw New System.Configuration.ConfigurationErrorsException("No connection string is configured for the data store.")
            End If
            m_Handler = handler
            m_ConnectionString = connectionString
            m_TransactionSlotName = transactionSlotName
        End Sub

        Public ReadOnly Property Handler() As SqlServer2005Handler
            Get
                Return m_Handler
            End Get
        End Property

        ''' <summary>Typed readers of a column: each gives DBNull.Value for a NULL.</summary>
        Public ReadOnly Property Db() As DbValues
            Get
                Return m_Db
            End Get
        End Property

        ''' <summary>
        ''' The transaction's own connection when one is given (it stays open after the call);
        ''' else a new connection, closed when the store is disposed.
        ''' </summary>
        Public Function GetReadWriteConnection(ByVal transaction As IDbTransaction) As ReadWriteConnection
            If transaction IsNot Nothing AndAlso transaction.Connection IsNot Nothing Then
                Return New ReadWriteConnection(Me, transaction.Connection, transaction, False)
            End If
            Dim connection As IDbConnection = OpenConnection(m_ConnectionString)
            Dim result As New ReadWriteConnection(Me, connection, Nothing, True)
            m_Opened.Add(result)
            Return result
        End Function

        ''' <summary>
        ''' Opens a SQLite connection with foreign keys enforced (SQLite checks them only when
        ''' asked, per connection).
        ''' </summary>
        Public Shared Function OpenConnection(ByVal connectionString As String) As IDbConnection
            Dim connection As New SqliteConnection(connectionString)
            connection.Open()
            Using pragma As IDbCommand = connection.CreateCommand()
                pragma.CommandText = "PRAGMA foreign_keys = ON"
                pragma.ExecuteNonQuery()
            End Using
            Return connection
        End Function

        Public Function GetDbParameter(ByVal name As String, ByVal type As DbType) As System.Data.Common.DbParameter
            Dim parameter As New SqliteParameter(name, type)
            Return parameter
        End Function

        Public Function GetDbParameter(ByVal name As String, ByVal type As DbType, ByVal size As Integer) As System.Data.Common.DbParameter
            Dim parameter As New SqliteParameter(name, type)
            parameter.Size = size
            Return parameter
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
            For Each connection As ReadWriteConnection In m_Opened
                connection.Close()
            Next
            m_Opened.Clear()
        End Sub
    End Class

    ''' <summary>
    ''' Reads a column of the current row as the type the adapters store in their DataSets;
    ''' a NULL gives DBNull.Value, so that it compares equal to a row's original NULL.
    ''' </summary>
    Public Class DbValues

        Private Shared Function Value(ByVal reader As IDataRecord, ByVal index As Integer) As Object
            If reader.IsDBNull(index) Then Return DBNull.Value
            Return reader.GetValue(index)
        End Function

        Public Function GetString(ByVal reader As IDataRecord, ByVal index As Integer) As Object
            Dim v As Object = Value(reader, index)
            If v Is DBNull.Value Then Return v
            Return Convert.ToString(v, Globalization.CultureInfo.InvariantCulture)
        End Function

        Public Function GetInt64(ByVal reader As IDataRecord, ByVal index As Integer) As Object
            Dim v As Object = Value(reader, index)
            If v Is DBNull.Value Then Return v
            Return Convert.ToInt64(v, Globalization.CultureInfo.InvariantCulture)
        End Function

        Public Function GetInt32(ByVal reader As IDataRecord, ByVal index As Integer) As Object
            Dim v As Object = Value(reader, index)
            If v Is DBNull.Value Then Return v
            Return Convert.ToInt32(v, Globalization.CultureInfo.InvariantCulture)
        End Function

        Public Function GetBoolean(ByVal reader As IDataRecord, ByVal index As Integer) As Object
            Dim v As Object = Value(reader, index)
            If v Is DBNull.Value Then Return v
            Return Convert.ToBoolean(v, Globalization.CultureInfo.InvariantCulture)
        End Function

        Public Function GetDecimal(ByVal reader As IDataRecord, ByVal index As Integer) As Object
            Dim v As Object = Value(reader, index)
            If v Is DBNull.Value Then Return v
            Return Convert.ToDecimal(v, Globalization.CultureInfo.InvariantCulture)
        End Function

        Public Function GetDateTime(ByVal reader As IDataRecord, ByVal index As Integer) As Object
            Dim v As Object = Value(reader, index)
            If v Is DBNull.Value Then Return v
            Return ResultReader.ToDateTime(v)
        End Function

        Public Function GetBinary(ByVal reader As IDataRecord, ByVal index As Integer) As Object
            Dim v As Object = Value(reader, index)
            If v Is DBNull.Value OrElse TypeOf v Is Byte() Then Return v
            Return Encoding.UTF8.GetBytes(Convert.ToString(v, Globalization.CultureInfo.InvariantCulture))
        End Function

        ' The forms with isNull give the column's value as its type (the type's empty value for a
        ' NULL) and tell in isNull whether it was NULL.

        Public Function GetString(ByVal reader As IDataRecord, ByVal index As Integer, ByRef isNull As Boolean) As String
            isNull = reader.IsDBNull(index)
            If isNull Then Return ""
            Return CStr(GetString(reader, index))
        End Function

        Public Function GetInt64(ByVal reader As IDataRecord, ByVal index As Integer, ByRef isNull As Boolean) As Long
            isNull = reader.IsDBNull(index)
            If isNull Then Return 0
            Return CLng(GetInt64(reader, index))
        End Function

        Public Function GetInt32(ByVal reader As IDataRecord, ByVal index As Integer, ByRef isNull As Boolean) As Integer
            isNull = reader.IsDBNull(index)
            If isNull Then Return 0
            Return CInt(GetInt32(reader, index))
        End Function

        Public Function GetBoolean(ByVal reader As IDataRecord, ByVal index As Integer, ByRef isNull As Boolean) As Boolean
            isNull = reader.IsDBNull(index)
            If isNull Then Return False
            Return CBool(GetBoolean(reader, index))
        End Function

        Public Function GetDecimal(ByVal reader As IDataRecord, ByVal index As Integer, ByRef isNull As Boolean) As Decimal
            isNull = reader.IsDBNull(index)
            If isNull Then Return 0D
            Return CDec(GetDecimal(reader, index))
        End Function

        Public Function GetDateTime(ByVal reader As IDataRecord, ByVal index As Integer, ByRef isNull As Boolean) As DateTime
            isNull = reader.IsDBNull(index)
            If isNull Then Return DateTime.MinValue
            Return CDate(GetDateTime(reader, index))
        End Function
    End Class

    ''' <summary>
    ''' The SQL Server dialect of the adapters' statements. Translate rewrites a statement for
    ''' SQLite: table hints WITH (NOLOCK)/(UPDLOCK) go (SQLite locks the whole database),
    ''' TOP n becomes LIMIT n at the end of its SELECT, SCOPE_IDENTITY() and @@IDENTITY become
    ''' last_insert_rowid(), ISNULL becomes IFNULL, GETDATE() the current time, CONVERT(type, x)
    ''' a CAST, and + next to a string literal the || that joins strings.
    ''' </summary>
    Public Class SqlServer2005Handler

        Private Shared ReadOnly HintPattern As New Regex("\s+WITH\s*\(\s*(NOLOCK|UPDLOCK|ROWLOCK|READPAST|HOLDLOCK)(\s*,\s*(NOLOCK|UPDLOCK|ROWLOCK|READPAST|HOLDLOCK))*\s*\)", RegexOptions.IgnoreCase)
        Private Shared ReadOnly UpdLockPattern As New Regex("WITH\s*\(\s*[^)]*UPDLOCK", RegexOptions.IgnoreCase)
        Private Shared ReadOnly TopPattern As New Regex("\bTOP\s*\(?\s*(\d+)\s*\)?\s", RegexOptions.IgnoreCase)
        Private Shared ReadOnly ConvertPattern As New Regex("\bCONVERT\s*\(\s*([A-Za-z]+(\s*\(\s*[0-9, ]+\))?)\s*,", RegexOptions.IgnoreCase)

        ''' <summary>True when the statement asks to hold the rows it reads (WITH (UPDLOCK)).</summary>
        Public Function HoldsLock(ByVal sql As String) As Boolean
            Return UpdLockPattern.IsMatch(sql)
        End Function

        ''' <summary>The table a statement reads first (after FROM), for taking its write lock.</summary>
        Public Function FirstTable(ByVal sql As String) As String
            Dim m As Match = Regex.Match(sql, "\bFROM\s+(\[[^\]]+\]|[A-Za-z_][A-Za-z0-9_]*)", RegexOptions.IgnoreCase)
            If m.Success Then Return m.Groups(1).Value
            Return Nothing
        End Function

        Public Function Translate(ByVal sql As String) As String
            Dim text As String = HintPattern.Replace(sql, "")
            text = Regex.Replace(text, "\bSCOPE_IDENTITY\s*\(\s*\)|@@IDENTITY\b", "last_insert_rowid()", RegexOptions.IgnoreCase)
            text = Regex.Replace(text, "\bISNULL\s*\(", "IFNULL(", RegexOptions.IgnoreCase)
            text = Regex.Replace(text, "\bGETDATE\s*\(\s*\)", "datetime('now', 'localtime')", RegexOptions.IgnoreCase)
            text = TranslateConvert(text)
            text = JoinStrings(text)
            text = TopToLimit(text)
            Return text
        End Function

        ''' <summary>CONVERT(type, expr) becomes CAST(expr AS type).</summary>
        Private Shared Function TranslateConvert(ByVal text As String) As String
            Dim m As Match = ConvertPattern.Match(text)
            While m.Success
                Dim start As Integer = m.Index + m.Length
                Dim depth As Integer = 0
                Dim i As Integer = start
                While i < text.Length
                    Dim c As Char = text(i)
                    If c = "("c Then depth += 1
                    If c = ")"c Then
                        If depth = 0 Then Exit While
                        depth -= 1
                    End If
                    If c = ","c AndAlso depth = 0 Then Exit While
                    i += 1
                End While
                Dim expr As String = text.Substring(start, i - start)
                Dim closing As Integer = i
                If closing < text.Length AndAlso text(closing) = ","c Then
                    ' A style argument: dropped, SQLite has none.
                    closing = text.IndexOf(")"c, closing)
                End If
                text = text.Substring(0, m.Index) & "CAST(" & expr.Trim() & " AS " & m.Groups(1).Value & ")" & text.Substring(closing + 1)
                m = ConvertPattern.Match(text)
            End While
            Return text
        End Function

        ''' <summary>A + beside a string literal joins strings: SQLite's operator is ||.</summary>
        Private Shared Function JoinStrings(ByVal text As String) As String
            Dim result As New StringBuilder(text.Length)
            Dim inLiteral As Boolean = False
            For i As Integer = 0 To text.Length - 1
                Dim c As Char = text(i)
                If c = "'"c Then inLiteral = Not inLiteral
                If c = "+"c AndAlso Not inLiteral AndAlso (NeighbourIsQuote(text, i, -1) OrElse NeighbourIsQuote(text, i, 1)) Then
                    result.Append("||")
                Else
                    result.Append(c)
                End If
            Next
            Return result.ToString()
        End Function

        Private Shared Function NeighbourIsQuote(ByVal text As String, ByVal index As Integer, ByVal direction As Integer) As Boolean
            Dim i As Integer = index + direction
            While i >= 0 AndAlso i < text.Length AndAlso Char.IsWhiteSpace(text(i))
                i += direction
            End While
            Return i >= 0 AndAlso i < text.Length AndAlso text(i) = "'"c
        End Function

        ''' <summary>
        ''' SELECT TOP n ... becomes SELECT ... LIMIT n, the LIMIT closing the same SELECT: before
        ''' the parenthesis that ends its subquery, or at the end of the statement.
        ''' </summary>
        Private Shared Function TopToLimit(ByVal text As String) As String
            Dim m As Match = TopPattern.Match(text)
            While m.Success
                Dim depth As Integer = 0
                Dim i As Integer = m.Index + m.Length
                Dim inLiteral As Boolean = False
                While i < text.Length
                    Dim c As Char = text(i)
                    If c = "'"c Then inLiteral = Not inLiteral
                    If Not inLiteral Then
                        If c = "("c Then depth += 1
                        If c = ")"c Then
                            If depth = 0 Then Exit While
                            depth -= 1
                        End If
                        If c = ";"c AndAlso depth = 0 Then Exit While
                    End If
                    i += 1
                End While
                Dim body As String = text.Substring(m.Index + m.Length, i - m.Index - m.Length).TrimEnd()
                text = text.Substring(0, m.Index) & body & " LIMIT " & m.Groups(1).Value & " " & text.Substring(i)
                m = TopPattern.Match(text)
            End While
            Return text
        End Function
    End Class

End Namespace
