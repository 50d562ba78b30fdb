' Stand-in for the generator vendor's data runtime: the connection (ReadWriteConnection) and the
' commands (Command, ReadWriteCommand) through which the adapters run their SQL, and the error
' mask that says which database errors a command reports through flags instead of throwing.
' They run on SQLite (Mono.Data.Sqlite); each statement goes through SqlServer2005Handler.Translate.
Imports Mono.Data.Sqlite

Namespace Deklarit.Data

    ''' <summary>
    ''' Which database errors a command turns into flags (ForeignKeyError, DupKey) rather than
    ''' exceptions. The adapters name the same flags in several ways; each name is one of them.
    ''' </summary>
    <Flags()> _
    Public Enum ErrorMask
        None = 0
        ' A duplicate key sets DupKey.
        DupKey = 1
        DuplicateKey = 1
        DuplicatePrimaryKey = 1
        DuplicateKeyError = 1
        Duplicate = 1
        DuplicatesOnInsert = 1
        ERR_DUP_KEY = 1
        STMT_DUPLICATE_KEY = 1
        IgnoreDupKey = 1
        IgnoreDuplicateKey = 1
        EMDuplicatesAreErrors = 1
        DupKeyError = 1
        Dup = 1
        CheckDuplicateKey = 1
        ' A missing or still referenced foreign key sets ForeignKeyError.
        ForeignKeyError = 2
        ForeignKey = 2
        FKError = 2
        FKConstraint = 2
        ERR_FK = 2
        STMT_FK = 2
        RI = 2
        Integrity = 2
        IntegrityError = 2
        ReferentialError = 2
        DeleteErrors = 2
        IgnoreMissingConstraint = 2
        ErrForeignKey = 2
        FkReferenced = 2
        ConstraintError = 2
        CheckConstraintsKey = 2
        DataChanged = 2
        DBMS = 2
        ' Marks of a query: no row found is never an error here.
        NoDataFound = 4
        NoData = 4
        FetchNotFound = 4
        Warning_NoRowFound = 4
        SingleRow = 4
        IgnoreMissing = 4
        DeleteInexistentRecord = 4
        EMAlreadyDeletedIsError = 4
        IgnoreNotFound = 4
        NotFound = 4
        NoRowFound = 4
        KeyNotFound = 4
        EntryNotFound = 4
        WhereNotFound = 4
        ReturnNoRows = 4
        ThrowOnNoRows = 4
        IgnoreEof = 4
        Empty = 4
        IgnoreRowAlreadyExists = 4
        ExecuteReader_MoreThanOneRow = 4
        DataTruncation = 4
        MrLock = 4
        ' The identity of the inserted row is read by the statement itself.
        GetIdentity = 8
        SelectIdentity = 8
        ReturnsIdentity = 8
        ' Any other database error still throws.
        NullConstraint = 16
        ErrNull = 16
    End Enum

    ''' <summary>
    ''' A connection of a data store: its own (opened by the store, closed with it) or the one of
    ''' the caller's transaction. BeginTransaction/Commit/Rollback act only on a transaction this
    ''' connection began itself; under the caller's transaction the caller commits.
    ''' </summary>
    Public Class ReadWriteConnection
        Inherits Connection

        Friend Sub New(ByVal store As DataStore, ByVal connection As IDbConnection, ByVal outerTransaction As IDbTransaction, ByVal owned As Boolean)
            MyBase.New(store, connection, outerTransaction, owned)
        End Sub
    End Class

    Public Class Connection

        Private ReadOnly m_Store As DataStore
        Private ReadOnly m_Connection As IDbConnection
        Private ReadOnly m_Owned As Boolean
        Private m_OuterTransaction As IDbTransaction
        Private m_Transaction As IDbTransaction

        Friend Sub New(ByVal store As DataStore, ByVal connection As IDbConnection, ByVal outerTransaction As IDbTransaction, ByVal owned As Boolean)
            m_Store = store
            m_Connection = connection
            m_OuterTransaction = outerTransaction
            m_Owned = owned
        End Sub

        Public ReadOnly Property Store() As DataStore
            Get
                Return m_Store
            End Get
        End Property

        Public ReadOnly Property IDbConnection() As IDbConnection
            Get
                Return m_Connection
            End Get
        End Property

        ''' <summary>The transaction the statements run in: this connection's own, or the caller's.</summary>
        Public ReadOnly Property Transaction() As IDbTransaction
            Get
                If m_Transaction IsNot Nothing Then Return m_Transaction
                Return m_OuterTransaction
            End Get
        End Property

        ''' <summary>A new command of this connection for the statement (every caller passes False as the flag).</summary>
        Public Function GetCommand(ByVal sql As String, ByVal cached As Boolean) As ReadWriteCommand
            Return New ReadWriteCommand(Me, sql)
        End Function

        Public Sub BeginTransaction()
            If m_OuterTransaction IsNot Nothing OrElse m_Transaction IsNot Nothing Then Return
            ' Deferred, as a SQL Server transaction: it locks nothing until a statement writes
            ' (or holds rows WITH (UPDLOCK)).
            m_Transaction = m_Connection.BeginTransaction(IsolationLevel.ReadCommitted)
        End Sub

        Public Sub Commit()
            If m_Transaction Is Nothing Then Return
            m_Transaction.Commit()
            m_Transaction.Dispose()
            m_Transaction = Nothing
        End Sub

        Public Sub Rollback()
            If m_Transaction Is Nothing Then Return
            m_Transaction.Rollback()
            m_Transaction.Dispose()
            m_Transaction = Nothing
        End Sub

        ''' <summary>
        ''' Closes a connection that the store opened, rolling back a transaction left open; the
        ''' connection of the caller's transaction stays open.
        ''' </summary>
        Public Sub Close()
            If Not m_Owned Then Return
            If m_Transaction IsNot Nothing Then Rollback()
            If m_Connection.State <> ConnectionState.Closed Then m_Connection.Close()
        End Sub
    End Class

    ''' <summary>A statement of a connection, with its parameters and its error flags.</summary>
    Public Class Command

        Protected ReadOnly m_Connection As Connection
        Protected ReadOnly m_Sql As String
        Protected ReadOnly m_Command As IDbCommand
        Private m_ErrorMask As ErrorMask
        Private m_HasMoreRows As Boolean
        Private m_Locked As Boolean
        Private m_ForeignKeyError As Boolean
        Private m_DupKey As Boolean

        Friend Sub New(ByVal connection As Connection, ByVal sql As String)
            m_Connection = connection
            m_Sql = sql
            m_Command = connection.IDbConnection.CreateCommand()
            m_Command.CommandText = connection.Store.Handler.Translate(sql)
        End Sub

        Public ReadOnly Property IDbCommand() As IDbCommand
            Get
                Return m_Command
            End Get
        End Property

        Public Property ErrorMask() As ErrorMask
            Get
                Return m_ErrorMask
            End Get
            Set(ByVal value As ErrorMask)
                m_ErrorMask = value
            End Set
        End Property

        ''' <summary>True while the reader of FetchData stands on a row.</summary>
        Public Property HasMoreRows() As Boolean
            Get
                Return m_HasMoreRows
            End Get
            Set(ByVal value As Boolean)
                m_HasMoreRows = value
            End Set
        End Property

        ''' <summary>True when the rows could not be locked: another connection is writing.</summary>
        Public ReadOnly Property Locked() As Boolean
            Get
                Return m_Locked
            End Get
        End Property

        Public ReadOnly Property ForeignKeyError() As Boolean
            Get
                Return m_ForeignKeyError
            End Get
        End Property

        Public ReadOnly Property DupKey() As Boolean
            Get
                Return m_DupKey
            End Get
        End Property

        Public Sub SetParameter(ByVal index As Integer, ByVal value As Object)
            Dim parameter As IDataParameter = CType(m_Command.Parameters(index), IDataParameter)
            If value Is Nothing Then value = DBNull.Value
            parameter.Value = value
        End Sub

        ''' <summary>A date parameter: an empty date (DateTime.MinValue) is stored as NULL.</summary>
        Public Sub SetParameterDateObject(ByVal index As Integer, ByVal value As Object)
            If TypeOf value Is DateTime AndAlso CDate(value) = DateTime.MinValue Then value = DBNull.Value
            If TypeOf value Is DateTime Then value = CDate(value).Date
            SetParameter(index, value)
        End Sub

        Public Sub SetParameterDateTimeObject(ByVal index As Integer, ByVal value As Object)
            If TypeOf value Is DateTime AndAlso CDate(value) = DateTime.MinValue Then value = DBNull.Value
            SetParameter(index, value)
        End Sub

        Private Sub Prepare()
            m_Command.Transaction = m_Connection.Transaction
            m_ForeignKeyError = False
            m_DupKey = False
            m_Locked = False
            m_HasMoreRows = False
        End Sub

        ''' <summary>
        ''' Runs the statement and moves to its first row (HasMoreRows); a statement with
        ''' WITH (UPDLOCK) first takes the write lock, and Locked tells when another connection
        ''' holds it. Masked database errors set their flag and give an empty reader.
        ''' </summary>
        Public Function FetchData() As IDataReader
            Prepare()
            Dim handler As SqlServer2005Handler = m_Connection.Store.Handler
            If handler.HoldsLock(m_Sql) AndAlso m_Connection.Transaction IsNot Nothing Then
                If Not TakeWriteLock(handler.FirstTable(m_Sql)) Then
                    m_Locked = True
                    Return New ResultReader(Nothing)
                End If
            End If
            Dim reader As IDataReader
            Try
                reader = New ResultReader(m_Command.ExecuteReader())
            Catch ex As SqliteException
                If Not Masked(ex) Then Throw New Deklarit.Exception(ex.Message, ex)
                Return New ResultReader(Nothing)
            End Try
            m_HasMoreRows = reader.Read()
            Return reader
        End Function

        ''' <summary>Runs a query for a reader that the caller moves through (Read).</summary>
        Public Function ExecuteReader(ByVal behavior As CommandBehavior) As IDataReader
            Prepare()
            Try
                Return New ResultReader(m_Command.ExecuteReader(behavior))
            Catch ex As SqliteException
                Throw New Deklarit.Exception(ex.Message, ex)
            End Try
        End Function

        ''' <summary>Runs a statement that gives no rows; the result is the number of rows changed.</summary>
        Public Function ExecuteStmt() As Integer
            Prepare()
            Try
                Return m_Command.ExecuteNonQuery()
            Catch ex As SqliteException
                If Not Masked(ex) Then Throw New Deklarit.Exception(ex.Message, ex)
                Return 0
            End Try
        End Function

        ''' <summary>Sets the flag of a foreign key or duplicate key error that the mask names.</summary>
        Private Function Masked(ByVal ex As SqliteException) As Boolean
            If ex.ErrorCode <> SQLiteErrorCode.Constraint Then Return False
            Dim message As String = ex.Message.ToUpperInvariant()
            If message.Contains("FOREIGN KEY") Then
                If (m_ErrorMask And ErrorMask.ForeignKeyError) = 0 Then Return False
                m_ForeignKeyError = True
                Return True
            End If
            If message.Contains("UNIQUE") OrElse message.Contains("PRIMARY KEY") Then
                If (m_ErrorMask And ErrorMask.DupKey) = 0 Then Return False
                m_DupKey = True
                Return True
            End If
            Return False
        End Function

        ''' <summary>
        ''' SQLite locks the whole database for writing: a statement that changes nothing takes
        ''' that lock for the transaction. False when another connection holds it.
        ''' </summary>
        ''' <summary>How long a statement WITH (UPDLOCK) waits for the write lock before it reports Locked.</summary>
        Public Const LockTimeoutSeconds As Integer = 2

        Private Function TakeWriteLock(ByVal table As String) As Boolean
            If table Is Nothing Then Return True
            Using lockCommand As IDbCommand = m_Connection.IDbConnection.CreateCommand()
                lockCommand.Transaction = m_Connection.Transaction
                lockCommand.CommandText = "DELETE FROM " & table & " WHERE 0"
                lockCommand.CommandTimeout = LockTimeoutSeconds
                Try
                    lockCommand.ExecuteNonQuery()
                Catch ex As SqliteException
                    If ex.ErrorCode = SQLiteErrorCode.Busy OrElse ex.ErrorCode = SQLiteErrorCode.Locked Then Return False
                    Throw
                End Try
            End Using
            Return True
        End Function
    End Class

    Public Class ReadWriteCommand
        Inherits Command

        Friend Sub New(ByVal connection As Connection, ByVal sql As String)
            MyBase.New(connection, sql)
        End Sub
    End Class

End Namespace
