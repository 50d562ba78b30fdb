' Copies rows between the eaTransferTemp SQL Server table and a typed eaTransferTempDataSet. The
' Fill overloads load one row by ID, all rows, or a page, and Update sends each changed row as an
' INSERT, UPDATE or DELETE inside one transaction. Each public entry point calls InitializeMembers
' first, which builds a fresh DataStore and resets the shared state, then takes a connection bound
' to the current transaction, and finishes with Cleanup, which disposes that store. All loading
' and writing goes through the shared roweaTransferTemp field: scans fill a detached row from the
' reader and then add it to the table, and writes read their parameter values from it. Before an
' update or delete, the row is read again under UPDLOCK and compared with the values it had when
' loaded, and Updating and Updated events are raised around each statement.
Option Strict On

Imports Deklarit
Imports Deklarit.Utils
Imports Deklarit.Data

Imports System.Data
Imports System.Data.Common
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports System.Data.SqlDbType
Imports System.Runtime.Serialization
Imports System.Threading
Imports Deklarit.Audit

''' <summary>
''' Implements a data adapter for the eaTransferTemp table. 
''' </summary>
Public Class eaTransferTempDataAdapter
    Implements System.Data.IDataAdapter, IeaTransferTempDataAdapter


#Region " Declaration of private members "

    ''' <summary>
    ''' Target set for load and update work; each entry point replaces it with the caller's set.
    ''' </summary>
    Private eaTransferTempSet As eaTransferTempDataSet
    ''' <summary>
    ''' Passed to GetReadWriteConnection on every call; when it is Nothing, Initialize fills it from
    ''' the thread's named data slot.
    ''' </summary>
    Private daCurrentTransaction As System.Data.IDbTransaction
    ''' <summary>
    ''' The current row shared by the scan, read and write helpers; scans fill it before it is added
    ''' to the table, and writes take every parameter from it.
    ''' </summary>
    Private roweaTransferTemp As eaTransferTempDataSet.eaTransferTempRow
    ''' <summary>
    ''' Created on the first call to GetFillParameters; once it exists, Fill(dataSet) loads only the
    ''' row whose ID is its first parameter's value.
    ''' </summary>
    Private fillDataParameters() As System.Data.Common.DbParameter

    ''' <summary>
    ''' Column list shared by both scan queries; its order must match the ordinals 0 to 5 read in
    ''' ScanLoadEatransfertemp.
    ''' </summary>
    Private ReadOnly m_SelectString66 As String = "TM1.[eaTranferTempID], TM1.[eaTranferTempType], TM1.[eaTranferTempAssetNo], TM1.[eaTranferTempDate], TM1.[eaTranferTempContactID], TM1.[eaTranferTempDueDate]"

#End Region

#Region " Declaration of other public members "
    Public Event eaTransferTempUpdated As eaTransferTempUpdateEventHandler
    ''' <summary>
    ''' Updating is raised before each INSERT, UPDATE or DELETE with the row and Gx_mode; Updated is
    ''' raised after the statement runs, and for inserts that is after the new identity is stored in
    ''' the row.
    ''' </summary>
    Public Event eaTransferTempUpdating As eaTransferTempUpdateEventHandler

    ''' <summary>
    ''' Set to 1 while a reader is positioned on a row and 0 otherwise; it drives the load loop and
    ''' the Boolean result of FillByeaTranferTempID.
    ''' </summary>
    Private RcdFound66 As Short
    Private IsModified As Short
    Private recordCount As Integer
    Private scmdbuf As String
    Private m_WhereString As String
    ''' <summary>
    ''' True when the row being processed by Update was deleted, which sends it to Delete instead of
    ''' UpdateEatransfertemp.
    ''' </summary>
    Private _Gxremove As Boolean

#End Region

#Region " Declaration of private utility members "

    ''' <summary>
    ''' Recreated by every InitializeMembers and disposed by Cleanup, so each public call works with
    ''' its own store.
    ''' </summary>
    Private dsDefault As DataStore
    Private resourceManager As Resources.ResourceManager
    Private resourceManagerTables As Resources.ResourceManager

#End Region

#Region " Declaration of commands and related members "

    Private connDefault As ReadWriteConnection
    ''' <summary>
    ''' Command and reader pair for the COUNT query; the Select4 pair below carries the row scans.
    ''' </summary>
    Private cmeaTransferTempSelect1 As ReadWriteCommand
    Private eaTransferTempSelect1 As System.Data.IDataReader
    Private cmeaTransferTempSelect4 As ReadWriteCommand
    Private eaTransferTempSelect4 As System.Data.IDataReader

    ''' <summary>
    ''' Statement kind for the current row; the concurrency check skips Insert, and the Updating
    ''' event reports this value.
    ''' </summary>
    Private Gx_mode As StatementType
    Private sMode66 As StatementType

    ''' <summary>
    ''' Column values as they were when the row was loaded, captured by ReadRowEatransfertemp and
    ''' compared with the locked database row.
    ''' </summary>
    Private m__eaTranferTempTypeOriginal As System.Object
    Private m__eaTranferTempAssetNoOriginal As System.Object
    Private m__eaTranferTempDateOriginal As System.Object
    Private m__eaTranferTempContactIDOriginal As System.Object
    Private m__eaTranferTempDueDateOriginal As System.Object

#End Region

#Region " Pattern - Construction, Initialization and Destruction "

    ' Constructor
    Public Sub New()
        ' NOOP
    End Sub

    ' Initialize
    Private Sub InitializeMembers()
        eaTransferTempSet = New eaTransferTempDataSet()
        ' Initialize runs before the DataStore is built, so the thread-slot transaction is already
        ' in daCurrentTransaction when the connection is requested.
        Initialize()

        ' The slot name passed here is the same one Initialize reads the thread transaction from.
        dsDefault = New DataStore(New SqlServer2005Handler(), "System.Data.SqlClient", Configuration.ConnectionString, DeklaritTransaction.TransactionSlotName)
    End Sub

    ' Transaction
    Public Property Transaction() As IDbTransaction
        Get
            Return daCurrentTransaction
        End Get
        Set(ByVal Value As IDbTransaction)
            daCurrentTransaction = Value
        End Set
    End Property

    ' MissingMappingAction
    Public Property MissingMappingAction() As MissingMappingAction Implements IDataAdapter.MissingMappingAction
        Get
            ' The value is fixed; the setter ignores any value assigned.
            Return MissingMappingAction.Passthrough
        End Get

        Set(ByVal Value As MissingMappingAction)
            ' NOOP
        End Set
    End Property

    ' MissingSchemaAction
    Public Property MissingSchemaAction() As MissingSchemaAction Implements IDataAdapter.MissingSchemaAction
        Get
            ' The value is fixed; the setter ignores any value assigned.
            Return MissingSchemaAction.Ignore
        End Get

        Set(ByVal Value As MissingSchemaAction)
            ' NOOP
        End Set
    End Property

#End Region

#Region " Pattern - TableMappings and Fill Schema "

    ' TableMappings
    Public ReadOnly Property TableMappings() As ITableMappingCollection Implements IDataAdapter.TableMappings
        Get
            ' A new empty collection is returned on every call, so mappings added by a caller are
            ' not kept.
            Return New System.Data.Common.DataTableMappingCollection()
        End Get
    End Property

    ' FillSchema
    Public Overridable Function FillSchema(ByVal dataSet As DataSet, ByVal schemaType As SchemaType) As DataTable() Implements IDataAdapter.FillSchema
        ' No database query is made and schemaType is ignored; the set's existing tables are
        ' returned. An empty set gives bounds of -1, which is a zero-length array.
        Dim tables(dataSet.Tables.Count - 1) As DataTable
        dataSet.Tables.CopyTo(tables, 0)

        Return tables
    End Function

#End Region

#Region " Pattern - Fill Methods "

    ' Fill All By primary key ( Pattern )
    Public Overridable Function Fill(ByVal dataSet As eaTransferTempDataSet, ByVal dataRecord As IDataRecord) As Integer
        ' The key column is read by name, and the CType to Int64 fails if the value cannot be
        ' converted.
        Return Me.Fill(dataSet, CType(dataRecord.Item("eaTranferTempID"), System.Int64))
    End Function

    ' Fill All By primary key ( Pattern )
    Public Overridable Function Fill(ByVal dataSet As eaTransferTempDataSet, ByVal dataRecord As DataRow) As Integer
        Return Me.Fill(dataSet, CType(dataRecord("eaTranferTempID"), System.Int64))
    End Function

    ' Fill All By primary key ( Pattern )
    Public Overridable Function Fill(ByVal dataSet As eaTransferTempDataSet, ByVal eaTranferTempID As System.Int64) As Integer Implements IeaTransferTempDataAdapter.Fill
        ' A missing row becomes a not-found exception with a resource-formatted message; when a
        ' row is found the result is always 0, not a row count.
        If (FillByeaTranferTempID(dataSet, eaTranferTempID) = False) Then
            Throw New eaTransferTempNotFoundException(String.Format(System.Globalization.CultureInfo.InvariantCulture, resourceManager.GetString("inex"), resourceManagerTables.GetString("eaTransferTemp")))
        End If

        Return 0
    End Function

    ' Fill All
    Public Overridable Function Fill(ByVal dataSet As eaTransferTempDataSet) As Integer Implements IeaTransferTempDataAdapter.Fill
        ' After GetFillParameters has been called, this overload loads a single row by key; for
        ' example, a parameter Value of 42 becomes Fill(dataSet, 42), which throws if ID 42 is
        ' absent.
        If (Not fillDataParameters Is Nothing) Then
            Me.Fill(dataSet, System.Int64.Parse(fillDataParameters(0).Value.ToString()))
        Else
            Try
                InitializeMembers()

                connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)

                eaTransferTempSet = dataSet
                ' startRow 0 and maxRows -1 build a query with no TOP clause, so every row is
                ' loaded in ID order.
                LoadChildEatransfertemp(0, -1)
                ' Loaded rows are accepted so they become Unchanged; otherwise they would stay
                ' Added and a later Update would insert them again.
                dataSet.AcceptChanges()
            Finally
                Cleanup()
            End Try
        End If

        Return 0
    End Function

    ' Fill By unique key
    Public Overridable Function FillByeaTranferTempID(ByVal dataSet As eaTransferTempDataSet, ByVal eaTranferTempID As System.Int64) As Boolean Implements IeaTransferTempDataAdapter.FillByeaTranferTempID
        InitializeMembers()

        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)

        eaTransferTempSet = dataSet
        ' This detached row only carries the requested ID as the query parameter; the load loop
        ' fills it and then adds it to the table.
        roweaTransferTemp = eaTransferTempSet.eaTransferTemp.NeweaTransferTempRow()
        roweaTransferTemp.eaTranferTempID = eaTranferTempID

        Try
            LoadByeaTranferTempID(0, -1)
            dataSet.AcceptChanges()
        Finally
            Cleanup()
        End Try

        ' LoadDataEatransfertemp leaves RcdFound66 at 1 when at least one row was added, so this
        ' reports whether the key exists.
        If (Me.RcdFound66 = 0) Then
            Return False
        Else
            Return True
        End If

    End Function

    ' Fill (IDataAdapter)
    Public Overridable Function Fill(ByVal dataSet As System.Data.DataSet) As Integer Implements IDataAdapter.Fill, IeaTransferTempDataAdapter.Fill
        ' A typed set is filled directly; any other DataSet gets a temporary typed set that is
        ' filled and then merged into it.
        eaTransferTempSet = TryCast(dataSet, eaTransferTempDataSet)

        If Not eaTransferTempSet Is Nothing Then
            Return Fill(eaTransferTempSet)
        Else
            eaTransferTempSet = New eaTransferTempDataSet()
            Fill(eaTransferTempSet)
            dataSet.Merge(eaTransferTempSet)

            Return 0
        End If
    End Function

#End Region

#Region " Pattern - FillPage and GetRecordCount "

    ' FillPage
    Public Overridable Function FillPage(ByVal dataSet As eaTransferTempDataSet, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer Implements IeaTransferTempDataAdapter.FillPage
        ' Example: startRow 0 and maxRows 10 give a TOP 10 query; startRow 20 and maxRows 10 give
        ' row numbers 21 to 30; a negative maxRows loads every row.
        InitializeMembers()
        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)

        eaTransferTempSet = dataSet

        Try
            LoadChildEatransfertemp(startRow, maxRows)
            dataSet.AcceptChanges()
        Finally
            Cleanup()
        End Try

        Return 0
    End Function

    ' GetRecordCount
    Public Overridable Function GetRecordCount() As Integer Implements IeaTransferTempDataAdapter.GetRecordCount
        Try
            InitializeMembers()
            ' The count is taken before the Finally block disposes the store.
            Return GetInternalRecordCount()
        Finally
            Cleanup()
        End Try
    End Function


    Private Function GetInternalRecordCount() As Integer
        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)

        ' NOLOCK reads without shared locks, so the count can include rows from transactions that
        ' have not committed yet.
        cmeaTransferTempSelect1 = connDefault.GetCommand("SELECT COUNT(*) FROM [eaTransferTemp] WITH (NOLOCK) ", False)
        eaTransferTempSelect1 = cmeaTransferTempSelect1.FetchData()

        ' A NULL result gives 0; otherwise the count is read as a 32-bit integer.
        If (eaTransferTempSelect1.IsDBNull(0)) Then
            recordCount = 0
        Else
            recordCount = eaTransferTempSelect1.GetInt32(0)
        End If

        eaTransferTempSelect1.Close()

        Return recordCount
    End Function

#End Region

#Region " Pattern - GetFillParameters and Update "

    ' GetFillParameters
    Public Overridable Function GetFillParameters() As IDataParameter() Implements IDataAdapter.GetFillParameters
        ' Built once and cached, so callers get the same array back and can set the Value of its
        ' single Int64 parameter before calling Fill(dataSet).
        If (fillDataParameters Is Nothing) Then
            Dim factory As System.Data.Common.DbProviderFactory = System.Data.Common.DbProviderFactories.GetFactory("System.Data.SqlClient")
            Dim param1 As System.Data.Common.DbParameter = factory.CreateParameter()
            param1.ParameterName = "eaTranferTempID"
            param1.DbType = System.Data.DbType.Int64
            fillDataParameters = New System.Data.Common.DbParameter() {param1}
        End If

        Return fillDataParameters
    End Function

    ' Update (IDataAdapter)
    Public Overridable Function Update(ByVal dataSet As System.Data.DataSet) As Integer Implements IDataAdapter.Update, IeaTransferTempDataAdapter.Update
        ' A set of another type fails this cast before any database work; a Nothing set reaches
        ' the ArgumentException branch below.
        Dim typedSet As eaTransferTempDataSet = CType(dataSet, eaTransferTempDataSet)

        InitializeMembers()

        eaTransferTempSet = typedSet

        Dim updeaTransferTemp As eaTransferTempDataSet.eaTransferTempRow

        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)

        If (Not eaTransferTempSet Is Nothing) Then
            Try
                ' One transaction covers every changed row, so the batch succeeds or fails as a
                ' whole.
                connDefault.BeginTransaction()

                ' Deleted rows are still listed by the table, so removals are also handled in this
                ' loop.
                For Each updeaTransferTemp In eaTransferTempSet.eaTransferTemp
                    roweaTransferTemp = updeaTransferTemp

                    If (Helpers.IsRowChanged(roweaTransferTemp)) Then
                        ' Sets Gx_mode and the original values, and for a deleted row swaps
                        ' roweaTransferTemp for a readable copy.
                        Me.ReadRowEatransfertemp()

                        ' Added rows are inserted, deleted rows are removed, and every other
                        ' changed row is updated.
                        If (roweaTransferTemp.RowState = DataRowState.Added) Then
                            InsertEatransfertemp()
                        ElseIf (_Gxremove = True) Then
                            Me.Delete()
                        Else
                            UpdateEatransfertemp()
                        End If
                    End If
                Next

                ' AcceptChanges runs after the commit. Any failure in the commit, in a SQL
                ' statement, or in an event handler rolls back the whole batch.
                connDefault.Commit()

                dataSet.AcceptChanges()
            Catch ex As Exception
                ' AcceptChanges is not reached on failure, so the rows keep their pending states
                ' after the exception is rethrown.
                connDefault.Rollback()
                Throw ex
            Finally
                Cleanup()
            End Try

        Else
            ' Cleanup is called here because this branch is outside the Try block whose Finally
            ' would dispose the store.
            Cleanup()
            Throw New ArgumentException(resourceManager.GetString("nulldset"))
        End If

        Return 0
    End Function

#End Region

#Region " Pattern - Other Public Methods "

#Region " Pattern - LoadRow "

    ' LoadRow
    Private Sub LoadRowEatransfertemp()
        ' Attaches the row filled by the scan to the table.
        Me.AddRowEatransfertemp()
    End Sub

#End Region


    Private Sub ReadRowEatransfertemp()
        ' Derives Gx_mode from the row state, so Added maps to an insert and the concurrency check
        ' is skipped.
        Gx_mode = Utils.Mode.FromRowState(roweaTransferTemp.RowState)

        If (Not roweaTransferTemp.RowState = DataRowState.Deleted) Then
            ' Milliseconds are cleared from the date and the time part from the due date before
            ' writing; deleted rows are skipped because their current values cannot be read.
            roweaTransferTemp("eaTranferTempDate") = DateTimeUtil.ResetMillisecondsObject(roweaTransferTemp("eaTranferTempDate"))
            roweaTransferTemp("eaTranferTempDueDate") = DateTimeUtil.ResetTimeObject(roweaTransferTemp("eaTranferTempDueDate"))
        End If

        If (Not roweaTransferTemp.RowState = DataRowState.Added) Then
            ' For rows already in the database, the Original version holds the values as they were
            ' loaded, which lets the lock check detect edits made by others since then.
            m__eaTranferTempTypeOriginal = roweaTransferTemp("eaTranferTempType", DataRowVersion.Original)
            m__eaTranferTempAssetNoOriginal = roweaTransferTemp("eaTranferTempAssetNo", DataRowVersion.Original)
            m__eaTranferTempDateOriginal = roweaTransferTemp("eaTranferTempDate", DataRowVersion.Original)
            m__eaTranferTempContactIDOriginal = roweaTransferTemp("eaTranferTempContactID", DataRowVersion.Original)
            m__eaTranferTempDueDateOriginal = roweaTransferTemp("eaTranferTempDueDate", DataRowVersion.Original)
        Else
            ' Added rows have no Original version, so their current values are captured instead.
            m__eaTranferTempTypeOriginal = roweaTransferTemp("eaTranferTempType")
            m__eaTranferTempAssetNoOriginal = roweaTransferTemp("eaTranferTempAssetNo")
            m__eaTranferTempDateOriginal = roweaTransferTemp("eaTranferTempDate")
            m__eaTranferTempContactIDOriginal = roweaTransferTemp("eaTranferTempContactID")
            m__eaTranferTempDueDateOriginal = roweaTransferTemp("eaTranferTempDueDate")
        End If

        _Gxremove = (roweaTransferTemp.RowState = DataRowState.Deleted)
        If (_Gxremove = True) Then
            ' Later field reads in Delete use this copy from CloneOriginalDataRow instead of the
            ' deleted row.
            roweaTransferTemp = DirectCast(DataSetUtil.CloneOriginalDataRow(roweaTransferTemp), eaTransferTempDataSet.eaTransferTempRow)
        End If
    End Sub

    ''' <summary>
    ''' Reads the table row whose ID matches roweaTransferTemp's ID into that row, and sets
    ''' RcdFound66 to 1 if it was found or 0 if not.
    ''' </summary>
    Private Sub GetByPrimaryKey()
        Dim lcmdeaTransferTempFetch As Deklarit.Data.ReadWriteCommand = connDefault.GetCommand("SELECT [eaTranferTempID], [eaTranferTempType], [eaTranferTempAssetNo], [eaTranferTempDate], [eaTranferTempContactID], [eaTranferTempDueDate] FROM [eaTransferTemp] WITH (NOLOCK) WHERE [eaTranferTempID] = @eaTranferTempID ", False)
        Dim lDrFill As System.Data.IDataReader

        ' Parameters are only added to a command that has none, so a command handed back with its
        ' parameters already present does not get a second set.
        If (lcmdeaTransferTempFetch.IDbCommand.Parameters.Count = 0) Then
            lcmdeaTransferTempFetch.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@eaTranferTempID", DbType.Int64))
        End If

        lcmdeaTransferTempFetch.SetParameter(0, roweaTransferTemp("eaTranferTempID"))

        lDrFill = lcmdeaTransferTempFetch.FetchData()
        If (lcmdeaTransferTempFetch.HasMoreRows) Then
            RcdFound66 = 1
            roweaTransferTemp("eaTranferTempID") = dsDefault.Db.GetInt64(lDrFill, 0)
            roweaTransferTemp("eaTranferTempType") = dsDefault.Db.GetInt32(lDrFill, 1)
            roweaTransferTemp("eaTranferTempAssetNo") = dsDefault.Db.GetString(lDrFill, 2)
            roweaTransferTemp("eaTranferTempDate") = dsDefault.Db.GetDateTime(lDrFill, 3)
            roweaTransferTemp("eaTranferTempContactID") = dsDefault.Db.GetInt32(lDrFill, 4)
            roweaTransferTemp("eaTranferTempDueDate") = dsDefault.Db.GetDateTime(lDrFill, 5)

            sMode66 = Gx_mode
            Gx_mode = StatementType.Select
            Gx_mode = sMode66
        Else
            RcdFound66 = 0
        End If
        lDrFill.Close()
    End Sub

    ''' <summary>
    ''' Re-reads the row with UPDLOCK inside the open transaction so no other writer can change it
    ''' before commit, then checks that it still matches the values captured at load time.
    ''' </summary>
    Private Sub CheckOptimisticConcurrencyEatransfertemp()

        If (Not Gx_mode = StatementType.Insert) Then

            Dim lcmdeaTransferTempLock As Deklarit.Data.ReadWriteCommand = connDefault.GetCommand("SELECT [eaTranferTempID], [eaTranferTempType], [eaTranferTempAssetNo], [eaTranferTempDate], [eaTranferTempContactID], [eaTranferTempDueDate] FROM [eaTransferTemp] WITH (UPDLOCK) WHERE [eaTranferTempID] = @eaTranferTempID ", False)

            If (lcmdeaTransferTempLock.IDbCommand.Parameters.Count = 0) Then
                lcmdeaTransferTempLock.IDbCommand.Parameters.Add(Me.dsDefault.GetDbParameter("@eaTranferTempID", DbType.Int64))
            End If

            lcmdeaTransferTempLock.SetParameter(0, roweaTransferTemp("eaTranferTempID"))

            Dim drLock As System.Data.IDataReader = lcmdeaTransferTempLock.FetchData()

            ' Example: a row loaded with Type 3 whose database value is now 4 fails the Equals
            ' test and raises the changed exception; a row deleted by someone else gives no data
            ' row and fails in the same way.
            If (Not lcmdeaTransferTempLock.Locked AndAlso _
                        (Not lcmdeaTransferTempLock.HasMoreRows OrElse _
                            Not (m__eaTranferTempTypeOriginal.Equals(dsDefault.Db.GetInt32(drLock, 1)) AndAlso _
                                 StringUtil.ObjectStringEquals(m__eaTranferTempAssetNoOriginal, dsDefault.Db.GetString(drLock, 2)) AndAlso _
                                 DateTimeUtil.ObjectDateTimeEquals(m__eaTranferTempDateOriginal, dsDefault.Db.GetDateTime(drLock, 3)) AndAlso _
                                 m__eaTranferTempContactIDOriginal.Equals(dsDefault.Db.GetInt32(drLock, 4)) AndAlso _
                                 DateTimeUtil.ObjectDateEquals(m__eaTranferTempDueDateOriginal, dsDefault.Db.GetDateTime(drLock, 5)))
                    )) Then
                drLock.Close()
                Throw New eaTransferTempDataChangedException(String.Format(System.Globalization.CultureInfo.InvariantCulture, resourceManager.GetString("waschg"), resourceManagerTables.GetString("eaTransferTemp")))
            End If

            ' A lock reported by the command is raised as a separate exception; the reader is
            ' closed on every exit path.
            If (lcmdeaTransferTempLock.Locked) Then
                drLock.Close()
                Throw New eaTransferTempDataLockedException(String.Format(System.Globalization.CultureInfo.InvariantCulture, resourceManager.GetString("lock"), resourceManagerTables.GetString("eaTransferTemp")))
            Else
                drLock.Close()
            End If

        End If
    End Sub

    ''' <summary>
    ''' The concurrency call returns at once because Gx_mode is Insert; the Updating event fires
    ''' before the INSERT, which leaves out the ID so the database assigns it.
    ''' </summary>
    Private Sub InsertEatransfertemp()
        CheckOptimisticConcurrencyEatransfertemp()

        AfterConfirmEatransfertemp()

        Dim lcmdeaTransferTempInsert As Deklarit.Data.ReadWriteCommand = connDefault.GetCommand("INSERT INTO [eaTransferTemp] ([eaTranferTempType], [eaTranferTempAssetNo], [eaTranferTempDate], [eaTranferTempContactID], [eaTranferTempDueDate]) VALUES (@eaTranferTempType, @eaTranferTempAssetNo, @eaTranferTempDate, @eaTranferTempContactID, @eaTranferTempDueDate); SELECT SCOPE_IDENTITY()", False)

        If (lcmdeaTransferTempInsert.IDbCommand.Parameters.Count = 0) Then
            lcmdeaTransferTempInsert.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@eaTranferTempType", DbType.Int32))
            lcmdeaTransferTempInsert.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@eaTranferTempAssetNo", DbType.String, 50))
            lcmdeaTransferTempInsert.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@eaTranferTempDate", DbType.DateTime))
            lcmdeaTransferTempInsert.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@eaTranferTempContactID", DbType.Int32))
            lcmdeaTransferTempInsert.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@eaTranferTempDueDate", DbType.Date))
        End If

        ' With this mask a duplicate key does not throw inside FetchData but sets DupKey, which is
        ' then turned into a ConstraintException naming the table.
        lcmdeaTransferTempInsert.ErrorMask = lcmdeaTransferTempInsert.ErrorMask Or Deklarit.Data.ErrorMask.IgnoreDuplicateKey
        lcmdeaTransferTempInsert.SetParameter(0, roweaTransferTemp("eaTranferTempType"))
        lcmdeaTransferTempInsert.SetParameter(1, roweaTransferTemp("eaTranferTempAssetNo"))
        lcmdeaTransferTempInsert.SetParameterDateTimeObject(2, roweaTransferTemp("eaTranferTempDate"))
        lcmdeaTransferTempInsert.SetParameter(3, roweaTransferTemp("eaTranferTempContactID"))
        lcmdeaTransferTempInsert.SetParameterDateObject(4, roweaTransferTemp("eaTranferTempDueDate"))

        Dim drFill As System.Data.IDataReader = lcmdeaTransferTempInsert.FetchData()
        If lcmdeaTransferTempInsert.DupKey Then
            drFill.Close()
            Throw New System.Data.ConstraintException(String.Format(System.Globalization.CultureInfo.InvariantCulture, "Duplicate key in {0}", resourceManagerTables.GetString("eaTransferTemp")))
        End If
        ' SCOPE_IDENTITY comes back as a decimal; for example, 1001 becomes the Int64 1001 and is
        ' written to the row before the Updated event.
        roweaTransferTemp.eaTranferTempID = System.Convert.ToInt64(drFill.GetDecimal(0))
        drFill.Close()


        OneaTransferTempUpdated(New eaTransferTempEventArgs(roweaTransferTemp, StatementType.Insert))


        EndLevelEatransfertemp()
    End Sub

    ''' <summary>
    ''' Writes all five non-key columns from the row's current values, keyed by ID, after the lock
    ''' check has confirmed the database row still matches what was loaded.
    ''' </summary>
    Private Sub UpdateEatransfertemp()
        CheckOptimisticConcurrencyEatransfertemp()
        AfterConfirmEatransfertemp()

        Dim lcmdeaTransferTempUpdate As Deklarit.Data.ReadWriteCommand = connDefault.GetCommand("UPDATE [eaTransferTemp] SET [eaTranferTempType]=@eaTranferTempType, [eaTranferTempAssetNo]=@eaTranferTempAssetNo, [eaTranferTempDate]=@eaTranferTempDate, [eaTranferTempContactID]=@eaTranferTempContactID, [eaTranferTempDueDate]=@eaTranferTempDueDate  WHERE [eaTranferTempID] = @eaTranferTempID", False)

        If (lcmdeaTransferTempUpdate.IDbCommand.Parameters.Count = 0) Then
            lcmdeaTransferTempUpdate.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@eaTranferTempType", DbType.Int32))
            lcmdeaTransferTempUpdate.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@eaTranferTempAssetNo", DbType.String, 50))
            lcmdeaTransferTempUpdate.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@eaTranferTempDate", DbType.DateTime))
            lcmdeaTransferTempUpdate.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@eaTranferTempContactID", DbType.Int32))
            lcmdeaTransferTempUpdate.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@eaTranferTempDueDate", DbType.Date))
            lcmdeaTransferTempUpdate.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@eaTranferTempID", DbType.Int64))
        End If

        lcmdeaTransferTempUpdate.SetParameter(0, roweaTransferTemp("eaTranferTempType"))
        lcmdeaTransferTempUpdate.SetParameter(1, roweaTransferTemp("eaTranferTempAssetNo"))
        lcmdeaTransferTempUpdate.SetParameterDateTimeObject(2, roweaTransferTemp("eaTranferTempDate"))
        lcmdeaTransferTempUpdate.SetParameter(3, roweaTransferTemp("eaTranferTempContactID"))
        lcmdeaTransferTempUpdate.SetParameterDateObject(4, roweaTransferTemp("eaTranferTempDueDate"))
        lcmdeaTransferTempUpdate.SetParameter(5, roweaTransferTemp("eaTranferTempID"))

        lcmdeaTransferTempUpdate.ExecuteStmt()

        OneaTransferTempUpdated(New eaTransferTempEventArgs(roweaTransferTemp, StatementType.Update))

        EndLevelEatransfertemp()
    End Sub

    Private Sub Delete()
        ' Setting Delete here makes the concurrency check run and makes the Updating event report
        ' a delete.
        Gx_mode = StatementType.Delete

        CheckOptimisticConcurrencyEatransfertemp()
        AfterConfirmEatransfertemp()

        Dim lcmdeaTransferTempDelete As Deklarit.Data.ReadWriteCommand = connDefault.GetCommand("DELETE FROM [eaTransferTemp]  WHERE [eaTranferTempID] = @eaTranferTempID", False)

        If (lcmdeaTransferTempDelete.IDbCommand.Parameters.Count = 0) Then
            lcmdeaTransferTempDelete.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@eaTranferTempID", DbType.Int64))
        End If

        ' A DELETE that removes nothing is not treated as an error; a row that has gone missing
        ' has already been caught by the lock check.
        lcmdeaTransferTempDelete.ErrorMask = lcmdeaTransferTempDelete.ErrorMask Or Deklarit.Data.ErrorMask.IgnoreMissing
        lcmdeaTransferTempDelete.SetParameter(0, roweaTransferTemp("eaTranferTempID"))
        lcmdeaTransferTempDelete.ExecuteStmt()

        OneaTransferTempUpdated(New eaTransferTempEventArgs(roweaTransferTemp, StatementType.Delete))

        ' Marks the row copy as deleted only after the Updated event has read its values.
        roweaTransferTemp.Delete()

        sMode66 = Gx_mode
        Gx_mode = StatementType.Delete
        EndLevelEatransfertemp()
        Gx_mode = sMode66
    End Sub

    Private Sub EndLevelEatransfertemp()
        IsModified = 0
    End Sub


    ''' <summary>
    ''' Builds the scan for a single ID, taken from roweaTransferTemp, and then hands the open
    ''' reader to the load loop.
    ''' </summary>
    Private Sub ScanByeaTranferTempID(ByVal startRow As Integer, ByVal maxRows As Integer)
        m_WhereString = " WHERE TM1.[eaTranferTempID] = @eaTranferTempID"

        ' A non-negative maxRows limits the result: TOP n when starting at row 0, or otherwise a
        ' ROW_NUMBER window from startRow + 1 to startRow + maxRows.
        If maxRows >= 0 Then
            If (startRow = 0) Then
                scmdbuf = "SELECT TOP " & maxRows.ToString() & "  " & m_SelectString66 & "  FROM [eaTransferTemp] TM1 WITH (NOLOCK)" & m_WhereString & " ORDER BY TM1.[eaTranferTempID]"
            Else
                ' Example: startRow 5 and maxRows 5 select DK_PAGENUM 6 to 10; the extra
                ' DK_PAGENUM column comes after the six columns that are read.
                scmdbuf = " SELECT * FROM ( SELECT  " & m_SelectString66 & ", ROW_NUMBER() OVER  (  ORDER BY TM1.[eaTranferTempID] ) AS DK_PAGENUM   FROM [eaTransferTemp] TM1 WITH (NOLOCK) " & m_WhereString & " ) AS DK_PAGE WHERE DK_PAGENUM BETWEEN " & (startRow + 1).ToString() & " AND " & (startRow + maxRows).ToString()
            End If
        Else
            scmdbuf = "SELECT " & m_SelectString66 & " FROM [eaTransferTemp] TM1 WITH (NOLOCK)" & m_WhereString & " ORDER BY TM1.[eaTranferTempID] "
        End If

        cmeaTransferTempSelect4 = connDefault.GetCommand(scmdbuf, False)

        If (cmeaTransferTempSelect4.IDbCommand.Parameters.Count = 0) Then
            cmeaTransferTempSelect4.IDbCommand.Parameters.Add(Me.dsDefault.GetDbParameter("@eaTranferTempID", DbType.Int64))
        End If
        cmeaTransferTempSelect4.SetParameter(0, roweaTransferTemp("eaTranferTempID"))
        eaTransferTempSelect4 = cmeaTransferTempSelect4.FetchData()

        ' Reset first so that ScanLoadEatransfertemp sets it to 1 only when the reader has a first
        ' row.
        Me.RcdFound66 = 0
        ScanLoadEatransfertemp()
        Me.LoadDataEatransfertemp(maxRows)
    End Sub

    Private Sub ScanStartEatransfertemp(ByVal startRow As Integer, ByVal maxRows As Integer)
        ' An empty WHERE clause lets the same query shapes return every row.
        m_WhereString = ""

        If maxRows >= 0 Then
            If (startRow = 0) Then
                scmdbuf = "SELECT TOP " & maxRows.ToString() & "  " & m_SelectString66 & "  FROM [eaTransferTemp] TM1 WITH (NOLOCK)" & m_WhereString & " ORDER BY TM1.[eaTranferTempID]"
            Else
                scmdbuf = " SELECT * FROM ( SELECT  " & m_SelectString66 & ", ROW_NUMBER() OVER  (  ORDER BY TM1.[eaTranferTempID] ) AS DK_PAGENUM   FROM [eaTransferTemp] TM1 WITH (NOLOCK) " & m_WhereString & " ) AS DK_PAGE WHERE DK_PAGENUM BETWEEN " & (startRow + 1).ToString() & " AND " & (startRow + maxRows).ToString()
            End If
        Else
            scmdbuf = "SELECT " & m_SelectString66 & " FROM [eaTransferTemp] TM1 WITH (NOLOCK)" & m_WhereString & " ORDER BY TM1.[eaTranferTempID] "
        End If

        cmeaTransferTempSelect4 = connDefault.GetCommand(scmdbuf, False)
        eaTransferTempSelect4 = cmeaTransferTempSelect4.FetchData()

        Me.RcdFound66 = 0
        ScanLoadEatransfertemp()
        Me.LoadDataEatransfertemp(maxRows)
    End Sub

    Private Sub ScanNextEatransfertemp()
        ' The result of Read is stored in HasMoreRows, so ScanLoadEatransfertemp and the load loop
        ' stop at the end of the results.
        cmeaTransferTempSelect4.HasMoreRows = eaTransferTempSelect4.Read()

        Me.RcdFound66 = 0
        ScanLoadEatransfertemp()
    End Sub

    ''' <summary>
    ''' Copies the reader's current row into roweaTransferTemp by ordinal; when there are no more
    ''' rows, the row is left as it is.
    ''' </summary>
    Private Sub ScanLoadEatransfertemp()
        Gx_mode = StatementType.Select

        If (cmeaTransferTempSelect4.HasMoreRows) Then
            RcdFound66 = 1
            roweaTransferTemp("eaTranferTempID") = dsDefault.Db.GetInt64(eaTransferTempSelect4, 0)
            roweaTransferTemp("eaTranferTempType") = dsDefault.Db.GetInt32(eaTransferTempSelect4, 1)
            roweaTransferTemp("eaTranferTempAssetNo") = dsDefault.Db.GetString(eaTransferTempSelect4, 2)
            roweaTransferTemp("eaTranferTempDate") = dsDefault.Db.GetDateTime(eaTransferTempSelect4, 3)
            roweaTransferTemp("eaTranferTempContactID") = dsDefault.Db.GetInt32(eaTransferTempSelect4, 4)
            roweaTransferTemp("eaTranferTempDueDate") = dsDefault.Db.GetDateTime(eaTransferTempSelect4, 5)

        End If
    End Sub

    Private Sub ScanEndEatransfertemp()
        eaTransferTempSelect4.Close()
    End Sub

    Private Sub AfterConfirmEatransfertemp()
        ' Handlers receive the row before its statement runs; an exception thrown here stops that
        ' row's statement from running.
        OneaTransferTempUpdating(New eaTransferTempEventArgs(roweaTransferTemp, Gx_mode))
    End Sub

    Private Sub CreateNewRowEatransfertemp()
        roweaTransferTemp = eaTransferTempSet.eaTransferTemp.NeweaTransferTempRow()
    End Sub


    ' Master Load Data
    Private Sub LoadChildEatransfertemp(ByVal startRow As Integer, ByVal maxRows As Integer)
        ' The first target row must exist before the scan starts, because ScanLoadEatransfertemp
        ' writes into it directly.
        CreateNewRowEatransfertemp()
        ' BeginLoadData suspends constraint checks and index upkeep during the load, and
        ' EndLoadData turns them back on, which can throw if the loaded rows break a constraint;
        ' the EnforceConstraints setting is restored afterwards.
        Dim prevState As Boolean = eaTransferTempSet.EnforceConstraints

        eaTransferTempSet.eaTransferTemp.BeginLoadData()
        ScanStartEatransfertemp(startRow, maxRows)
        eaTransferTempSet.eaTransferTemp.EndLoadData()

        eaTransferTempSet.EnforceConstraints = prevState
    End Sub

    ''' <summary>
    ''' Adds rows until the reader runs out or loopCount reaches maxRows. With maxRows -1 the count
    ''' never matches, so all rows load; with maxRows 2 and five rows, two are added and the loop
    ''' stops.
    ''' </summary>
    Private Sub LoadDataEatransfertemp(ByVal maxRows As Integer)
        Dim loopCount As Integer = 0

        If (RcdFound66 <> 0) Then
            ScanLoadEatransfertemp()

            Do While (RcdFound66 <> 0) AndAlso (loopCount <> maxRows)
                loopCount += 1

                LoadRowEatransfertemp()
                CreateNewRowEatransfertemp()
                ScanNextEatransfertemp()
            Loop
        End If

        ' The loop ends with RcdFound66 at 0 after reading past the last row, so it is set back to
        ' 1 when anything was loaded.
        If (loopCount > 0) Then
            RcdFound66 = 1
        End If

        ScanEndEatransfertemp()

        If (eaTransferTempSet.eaTransferTemp.Count > 0) Then
            ' Points roweaTransferTemp at the last added row instead of the detached row created
            ' after it; an empty table leaves the field unchanged.
            roweaTransferTemp = eaTransferTempSet.eaTransferTemp(eaTransferTempSet.eaTransferTemp.Count - 1)
        End If
    End Sub

    ''' <summary>
    ''' No new row is created here because FillByeaTranferTempID has already prepared one carrying
    ''' the ID.
    ''' </summary>
    Private Sub LoadByeaTranferTempID(ByVal startRow As Integer, ByVal maxRows As Integer)
        Dim prevState As Boolean = eaTransferTempSet.EnforceConstraints

        eaTransferTempSet.eaTransferTemp.BeginLoadData()
        ScanByeaTranferTempID(startRow, maxRows)
        eaTransferTempSet.eaTransferTemp.EndLoadData()

        eaTransferTempSet.EnforceConstraints = prevState

        If (eaTransferTempSet.eaTransferTemp.Count > 0) Then
            roweaTransferTemp = eaTransferTempSet.eaTransferTemp(eaTransferTempSet.eaTransferTemp.Count - 1)
        End If
    End Sub

    Private Sub AddRowEatransfertemp()
        eaTransferTempSet.eaTransferTemp.AddeaTransferTempRow(roweaTransferTemp)
    End Sub


    ' Delegates
    Public Delegate Sub eaTransferTempUpdateEventHandler(ByVal sender As Object, ByVal e As eaTransferTempEventArgs)

    Private Sub OneaTransferTempUpdated(ByVal e As eaTransferTempEventArgs)
        RaiseEvent eaTransferTempUpdated(Me, e)
    End Sub

    Private Sub OneaTransferTempUpdating(ByVal e As eaTransferTempEventArgs)
        RaiseEvent eaTransferTempUpdating(Me, e)
    End Sub

    Protected Sub Cleanup()
        ' Disposes the store built by InitializeMembers; the transaction reference in
        ' daCurrentTransaction is kept for later calls.
        dsDefault.Dispose()
    End Sub

    ''' <summary>
    ''' Resets the per-call state at the start of each public operation.
    ''' </summary>
    Private Sub Initialize()
        resourceManager = Deklarit.Utils.ResourceManager.Instance
        resourceManagerTables = New Resources.ResourceManager("Tables", System.Reflection.Assembly.GetExecutingAssembly())

        RcdFound66 = 0
        scmdbuf = ""
        recordCount = 0
        _Gxremove = False

        ' Placeholders only; ReadRowEatransfertemp replaces them before any concurrency
        ' comparison.
        m__eaTranferTempTypeOriginal = New System.Object()
        m__eaTranferTempAssetNoOriginal = New System.Object()
        m__eaTranferTempDateOriginal = New System.Object()
        m__eaTranferTempContactIDOriginal = New System.Object()
        m__eaTranferTempDueDateOriginal = New System.Object()

        IsModified = 0
        m_WhereString = ""

        ' Take the transaction stored for the current thread
        If (Me.Transaction Is Nothing) Then
            ' Once taken from the thread slot, the transaction stays on this instance and is used
            ' by later calls as well.
            Me.Transaction = CType(Thread.GetData(Thread.GetNamedDataSlot(DeklaritTransaction.TransactionSlotName)), System.Data.IDbTransaction)
        End If
    End Sub

#End Region

#Region " Pattern - EventArgs "

    ''' <summary>
    ''' Passed to the Updating and Updated handlers with the affected row and its statement kind;
    ''' handlers can replace Row.
    ''' </summary>
    Public Class eaTransferTempEventArgs
        Inherits System.EventArgs

        Private m_statementType As StatementType
        Private m_dataRow As eaTransferTempDataSet.eaTransferTempRow

        Public Sub New(ByVal row As eaTransferTempDataSet.eaTransferTempRow, ByVal statementType As StatementType)
            m_dataRow = row
            m_statementType = statementType
        End Sub

        Public ReadOnly Property StatementType() As StatementType
            Get
                Return m_statementType
            End Get
        End Property

        Public Property Row() As eaTransferTempDataSet.eaTransferTempRow
            Get
                Return m_dataRow
            End Get
            Set(ByVal Value As eaTransferTempDataSet.eaTransferTempRow)
                m_dataRow = Value
            End Set
        End Property
    End Class

#End Region

#Region " Pattern - Exceptions "

    ''' <summary>
    ''' Raised by the key-based Fill when no row has the requested ID.
    ''' </summary>
    <Serializable()> _
    Public Class eaTransferTempNotFoundException
        Inherits DataNotFoundException

        Public Sub New()
            MyBase.New()
        End Sub

        Public Sub New(ByVal message As String)
            MyBase.New(message)
        End Sub

        Public Sub New(ByVal message As String, ByVal inner As Exception)
            MyBase.New(message, inner)
        End Sub

        ''' <summary>
        ''' The standard constructor used when the exception is deserialized.
        ''' </summary>
        Protected Sub New(ByVal info As SerializationInfo, ByVal context As StreamingContext)
            MyBase.New(info, context)
        End Sub

    End Class

    ''' <summary>
    ''' Raised by the concurrency check when the lock command reports the row as locked.
    ''' </summary>
    <Serializable()> _
    Public Class eaTransferTempDataLockedException
        Inherits DataLockedException

        Public Sub New()
            MyBase.New()
        End Sub

        Public Sub New(ByVal message As String)
            MyBase.New(message)
        End Sub

        Public Sub New(ByVal message As String, ByVal inner As Exception)
            MyBase.New(message, inner)
        End Sub

        Protected Sub New(ByVal info As SerializationInfo, ByVal context As StreamingContext)
            MyBase.New(info, context)
        End Sub

    End Class

    ''' <summary>
    ''' Raised by the concurrency check when the row is missing or any column differs from its
    ''' loaded value.
    ''' </summary>
    <Serializable()> _
    Public Class eaTransferTempDataChangedException
        Inherits DataChangedException

        Public Sub New()
            MyBase.New()
        End Sub

        Public Sub New(ByVal message As String)
            MyBase.New(message)
        End Sub

        Public Sub New(ByVal message As String, ByVal inner As Exception)
            MyBase.New(message, inner)
        End Sub

        Protected Sub New(ByVal info As SerializationInfo, ByVal context As StreamingContext)
            MyBase.New(info, context)
        End Sub

    End Class

#End Region

End Class
