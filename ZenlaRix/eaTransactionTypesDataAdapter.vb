' Reads and writes the eaTransactionTypes SQL Server table for a typed dataset, and serves as that
' dataset's IDataAdapter. The Fill variants build a SELECT for all rows, for one ID, or for a page
' (using TOP or ROW_NUMBER). The scan helpers then copy each reader row into a dataset row through
' the shared roweaTransactionTypes field and the RcdFound41 flag. Update walks the changed rows
' inside one database transaction and checks each non-insert row against its original values under
' an update lock. It then runs INSERT, UPDATE or DELETE, raising Updating before and Updated after
' each statement. Every public entry point first calls InitializeMembers to reset this shared
' state and create a DataStore, and disposes that store through Cleanup when it is done.
Imports Microsoft.Practices.EnterpriseLibrary.Common
Imports System.Collections.Generic
Imports System.Configuration
Imports System.Data
Imports System.Data.Common
Imports System.Globalization
Imports System.Resources
Imports System.Runtime.Serialization
Imports System.Text
Imports Deklarit
Imports Deklarit.Utils
Imports Deklarit.Data
Imports System.Security.Principal
Imports Deklarit.Security

Imports Microsoft.Practices.EnterpriseLibrary.PolicyInjection

''' <summary>
''' Keeps per-call state in instance fields that every public entry point overwrites, so one
''' instance handles one Fill or Update at a time.
''' </summary>
Public Class eaTransactionTypesDataAdapter
	Implements IDataAdapter, IeaTransactionTypesDataAdapter

    '! Dataset
    Private eaTransactionTypesSet As eaTransactionTypesDataSet
    '! Transaction
    Private daCurrentTransaction As IDbTransaction
    '! Basic Data Row
    Private roweaTransactionTypes As eaTransactionTypesDataSet.eaTransactionTypesRow

    ''' <summary>
    ''' Stays Nothing until GetFillParameters is called; once it is set, Fill(dataSet) loads by the
    ''' ID in its single parameter instead of loading every row.
    ''' </summary>
    Private fillDataParameters As DbParameter()

    ''' <summary>
    ''' Column list in the order ID, description, number, which matches the reader ordinals 0, 1 and
    ''' 2 used by ScanLoadEatransactiontypes.
    ''' </summary>
    Private ReadOnly m_SelectString41 As String = "TM1.[TransactionTypeID], TM1.[TransactionTypeDescription], TM1.[TransactionTypeNo]"
	
	
	''' <summary>
	''' Raised after each INSERT, UPDATE or DELETE has run, while the surrounding transaction is
	''' still open.
	''' </summary>
	Public Event eaTransactionTypesUpdated As eaTransactionTypesUpdateEventHandler
	''' <summary>
	''' Raised after the concurrency check and before the statement runs; an exception from a
	''' handler reaches Update's catch block and rolls the whole batch back.
	''' </summary>
	Public Event eaTransactionTypesUpdating As eaTransactionTypesUpdateEventHandler
	

	''' <summary>
	''' Set to 1 when a reader row was found or loaded and to 0 otherwise; FillByTransactionTypeID
	''' turns it into its Boolean result.
	''' </summary>
	Private RcdFound41 As Short
    Private IsModified As Short
	Private recordCount As Integer
	Private scmdbuf As String

    Private m_WhereString As String
    Private _Gxremove As Boolean
    Private dsDefault As DataStore
    Private resourceManager As System.Resources.ResourceManager
    Private resourceManagerTables As System.Resources.ResourceManager
    Private connDefault As ReadWriteConnection
    Private cmeaTransactionTypesSelect1 As ReadWriteCommand
    Private eaTransactionTypesSelect1 As IDataReader
	Private cmeaTransactionTypesSelect4 As ReadWriteCommand
	Private eaTransactionTypesSelect4 As IDataReader
	''' <summary>
	''' Statement type of the current operation, taken from the row state in
	''' ReadRowEatransactiontypes and passed to the Updating event; sMode41 is used to save and
	''' restore it.
	''' </summary>
	Private Gx_mode As StatementType
	Private sMode41 As StatementType

    ''' <summary>
    ''' Column values as they were when loaded (or the current values for added rows), compared with
    ''' the database values in the concurrency check.
    ''' </summary>
    Private m__TransactionTypeDescriptionOriginal As Object
    Private m__TransactionTypeNoOriginal As Object


    ''' <summary>
    ''' Runs at the start of every public operation: it replaces the dataset with an empty one
    ''' (callers then assign their own) and creates a new DataStore from the configured connection
    ''' string. Cleanup disposes that store.
    ''' </summary>
    Private Sub InitializeMembers()

        eaTransactionTypesSet = New eaTransactionTypesDataSet()
        Initialize()
        dsDefault = New DataStore(New SqlServer2005Handler(), "System.Data.SqlClient", Configuration.ConnectionString, DeklaritTransaction.TransactionSlotName)
    End Sub

    ''' <summary>
    ''' When this is left Nothing, Initialize fills it from the thread's named transaction slot, so
    ''' a fill or update can join an ambient transaction.
    ''' </summary>
    Public Property Transaction() As System.Data.IDbTransaction
        Get
            Return daCurrentTransaction
        End Get
        Set(ByVal Value As System.Data.IDbTransaction)
            daCurrentTransaction = Value
        End Set
    End Property

    ''' <summary>
    ''' The getter always reports Passthrough, and assigned values are not stored.
    ''' </summary>
    Public Property MissingMappingAction() As System.Data.MissingMappingAction Implements IDataAdapter.MissingMappingAction
        Get
            Return System.Data.MissingMappingAction.Passthrough
        End Get
        Set(ByVal Value As System.Data.MissingMappingAction)

        End Set
    End Property

    ''' <summary>
    ''' The getter always reports Ignore, and assigned values are not stored.
    ''' </summary>
    Public Property MissingSchemaAction() As System.Data.MissingSchemaAction Implements IDataAdapter.MissingSchemaAction
        Get
            Return System.Data.MissingSchemaAction.Ignore
        End Get
        Set(ByVal Value As System.Data.MissingSchemaAction)

        End Set
    End Property

    ''' <summary>
    ''' Returns a new, empty collection on every read, so mappings added to it are not kept.
    ''' </summary>
    Public ReadOnly Property TableMappings() As ITableMappingCollection Implements IDataAdapter.TableMappings
        Get
            Return New DataTableMappingCollection()
        End Get
    End Property

    ''' <summary>
    ''' Reads no schema from the database and ignores schemaType; it returns a copy of the dataset's
    ''' existing table array. With zero tables the upper bound is -1, which gives an empty array.
    ''' </summary>
    Public Overridable Function FillSchema(ByVal dataSet As DataSet, ByVal schemaType As SchemaType) As DataTable() Implements IDataAdapter.FillSchema
        Dim schemas() As DataTable
        schemas = New DataTable(dataSet.Tables.Count - 1) {}
        dataSet.Tables.CopyTo(schemas, 0)
        Return schemas
    End Function

    ''' <summary>
    ''' Reads TransactionTypeID from the record, converts it to Int64, and delegates to the throwing
    ''' by-ID Fill.
    ''' </summary>
    Overridable Function Fill(ByVal dataSet As eaTransactionTypesDataSet, ByVal dataRecord As IDataRecord) As Integer
        Return Fill(dataSet, CType(dataRecord("TransactionTypeID"), Int64))
    End Function

    Overridable Function Fill(ByVal dataSet As eaTransactionTypesDataSet, ByVal dataRecord As DataRow) As Integer
        Return Fill(dataSet, CType(dataRecord("TransactionTypeID"), Int64))
    End Function

    ''' <summary>
    ''' Works like FillByTransactionTypeID but throws a not-found exception instead of returning
    ''' False. The message is built from the "inex" resource text and the table's display name.
    ''' </summary>
    Overridable Function Fill(ByVal dataSet As eaTransactionTypesDataSet, ByVal transactionTypeID As Int64) As Integer Implements IeaTransactionTypesDataAdapter.Fill
        If Not FillByTransactionTypeID(dataSet, transactionTypeID) Then
            Throw New eaTransactionTypesNotFoundException(String.Format(CultureInfo.InvariantCulture, resourceManager.GetString("inex"), resourceManagerTables.GetString("eaTransactionTypes")))
        End If

        Return 0
    End Function

    ''' <summary>
    ''' If GetFillParameters created the parameter, its Value is parsed as a Long and a single-row
    ''' fill is done. Otherwise all rows are loaded with maxRows -1, which means no limit.
    ''' </summary>
    Overridable Function Fill(ByVal dataSet As eaTransactionTypesDataSet) As Integer Implements IeaTransactionTypesDataAdapter.Fill
        If fillDataParameters IsNot Nothing Then
            Fill(dataSet, Long.Parse(fillDataParameters(0).Value.ToString))
        Else
            Try
                InitializeMembers()
                connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)
                eaTransactionTypesSet = dataSet
                LoadChildEatransactiontypes(0, -1)
                ' AcceptChanges marks the loaded rows Unchanged, so a later Update does not write
                ' them back as inserts.
                dataSet.AcceptChanges()
            Finally
                Cleanup()
            End Try
        End If

        Return 0
    End Function

    ''' <summary>
    ''' The new row is never added to the table; it only carries the ID that ScanByTransactionTypeID
    ''' binds as the query parameter. Returns True when at least one matching row was loaded.
    ''' </summary>
    Overridable Function FillByTransactionTypeID(ByVal dataSet As eaTransactionTypesDataSet, ByVal transactionTypeID As Int64) As Boolean Implements IeaTransactionTypesDataAdapter.FillByTransactionTypeID

        InitializeMembers()
        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)
        eaTransactionTypesSet = dataSet

        roweaTransactionTypes = eaTransactionTypesSet.eaTransactionTypes.NeweaTransactionTypesRow
        roweaTransactionTypes.TransactionTypeID = transactionTypeID

        Try
            LoadByTransactionTypeID(0, -1)
            dataSet.AcceptChanges()
        Finally
            Cleanup()
        End Try

        If RcdFound41 = 0 Then
            Return False
        Else
            Return True
        End If
    End Function

    ''' <summary>
    ''' A typed dataset is filled directly. Any other DataSet gets a temporary typed set, which is
    ''' filled and then merged into the given dataset.
    ''' </summary>
    Overridable Function Fill(ByVal dataSet As DataSet) As Integer Implements IDataAdapter.Fill, IeaTransactionTypesDataAdapter.Fill
        eaTransactionTypesSet = TryCast(dataSet, eaTransactionTypesDataSet)
        If eaTransactionTypesSet IsNot Nothing Then
            Return Fill(eaTransactionTypesSet)
        Else
            eaTransactionTypesSet = New eaTransactionTypesDataSet()
            Fill(eaTransactionTypesSet)
            dataSet.Merge(eaTransactionTypesSet)
            Return 0
        End If
    End Function

    ''' <summary>
    ''' Loads one page of rows ordered by ID. For example, startRow 20 and maxRows 10 fetch row
    ''' numbers 21 to 30. startRow 0 uses SELECT TOP instead, and a negative maxRows loads every
    ''' row.
    ''' </summary>
    Overridable Function FillPage(ByVal dataSet As eaTransactionTypesDataSet, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer Implements IeaTransactionTypesDataAdapter.FillPage

        InitializeMembers()
        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)
        eaTransactionTypesSet = dataSet

        Try

            LoadChildEatransactiontypes(startRow, maxRows)
            dataSet.AcceptChanges()
        Finally
            Cleanup()
        End Try

        Return 0
    End Function

    ''' <summary>
    ''' InitializeMembers must run first so that the DataStore exists, and Cleanup in Finally
    ''' disposes it even when the query fails.
    ''' </summary>
    Overridable Function GetRecordCount() As Integer Implements IeaTransactionTypesDataAdapter.GetRecordCount

        Try
            InitializeMembers()
            Return GetInternalRecordCount()
        Finally
            Cleanup()
        End Try
    End Function

    ''' <summary>
    ''' Counts every row with NOLOCK, so uncommitted rows from other transactions may be included. A
    ''' NULL result is treated as 0.
    ''' </summary>
    Private Function GetInternalRecordCount() As Integer

        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)
        cmeaTransactionTypesSelect1 = connDefault.GetCommand("SELECT COUNT(*) FROM [eaTransactionTypes] WITH (NOLOCK) " _
, False)
        eaTransactionTypesSelect1 = cmeaTransactionTypesSelect1.FetchData()

        If eaTransactionTypesSelect1.IsDBNull(0) Then
            recordCount = 0
        Else
            recordCount = eaTransactionTypesSelect1.GetInt32(0)
        End If

        eaTransactionTypesSelect1.Close()

        Return recordCount

    End Function

    ''' <summary>
    ''' Creates the single Int64 TransactionTypeID parameter once and caches it. The caller sets its
    ''' Value, and the next Fill(dataSet) call then loads by that ID.
    ''' </summary>
    Overridable Function GetFillParameters() As IDataParameter() Implements IDataAdapter.GetFillParameters
        If fillDataParameters Is Nothing Then
            Dim fact As DbProviderFactory = DbProviderFactories.GetFactory("System.Data.SqlClient")
            Dim param As DbParameter
            param = fact.CreateParameter()
            param.ParameterName = "TransactionTypeID"
            param.DbType = DbType.Int64
            fillDataParameters = New DbParameter() {param}
        End If
        Return fillDataParameters
    End Function

    ''' <summary>
    ''' Writes all changed rows in one database transaction. Commit and AcceptChanges happen only
    ''' after every row succeeds; any exception rolls back all statements and is rethrown, and
    ''' Cleanup always disposes the store.
    ''' </summary>
    Public Overridable Function Update(ByVal dataSet As DataSet) As Integer Implements IDataAdapter.Update, IeaTransactionTypesDataAdapter.Update

        Dim typedSet As eaTransactionTypesDataSet = CType(dataSet, eaTransactionTypesDataSet)
        InitializeMembers()
        eaTransactionTypesSet = typedSet
        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)

        If Not eaTransactionTypesSet Is Nothing Then
            Try
                connDefault.BeginTransaction()

                ' The loop variable shadows the field, so it is copied into
                ' Me.roweaTransactionTypes, which is the row the helper methods work on.
                For Each roweaTransactionTypes As eaTransactionTypesDataSet.eaTransactionTypesRow In eaTransactionTypesSet.eaTransactionTypes
                    Me.roweaTransactionTypes = roweaTransactionTypes

                    If Helpers.IsRowChanged(Me.roweaTransactionTypes) Then
                        ReadRowEatransactiontypes()
                        ' Added rows become INSERTs. Other changed rows become DELETEs when
                        ' ReadRowEatransactiontypes flagged them as removed, and UPDATEs
                        ' otherwise.
                        If Me.roweaTransactionTypes.RowState = DataRowState.Added Then
                            InsertEatransactiontypes()
                        Else
                            If _Gxremove Then
                                Delete()
                            Else
                                UpdateEatransactiontypes()
                            End If

                        End If
                    End If

                Next
                connDefault.Commit()
                dataSet.AcceptChanges()
            Catch e As Exception
                connDefault.Rollback()
                Throw e
            Finally
                Cleanup()
            End Try
        Else
            Cleanup()
            Throw New ArgumentException(resourceManager.GetString("nulldset"))
        End If


        Return 0
    End Function

    Private Sub LoadRowEatransactiontypes()
        AddRowEatransactiontypes()
    End Sub

    ''' <summary>
    ''' Captures the values the concurrency check compares against: the Original version for
    ''' modified and deleted rows, and the current values for added rows, which have no original.
    ''' </summary>
    Private Sub ReadRowEatransactiontypes()
        Gx_mode = Mode.FromRowState(roweaTransactionTypes.RowState)

        If Not (roweaTransactionTypes.RowState = DataRowState.Added) Then
            m__TransactionTypeDescriptionOriginal = roweaTransactionTypes("TransactionTypeDescription", DataRowVersion.Original)
            m__TransactionTypeNoOriginal = roweaTransactionTypes("TransactionTypeNo", DataRowVersion.Original)
        Else
            m__TransactionTypeDescriptionOriginal = roweaTransactionTypes("TransactionTypeDescription")
            m__TransactionTypeNoOriginal = roweaTransactionTypes("TransactionTypeNo")
        End If

        _Gxremove = (roweaTransactionTypes.RowState = DataRowState.Deleted)
        ' The columns of a deleted row cannot be read in their current version, so the row is
        ' replaced by a clone of its original values. The clone supplies the ID for the DELETE and
        ' the event arguments.
        If _Gxremove Then
            roweaTransactionTypes = CType(DataSetUtil.CloneOriginalDataRow(roweaTransactionTypes), eaTransactionTypesDataSet.eaTransactionTypesRow)
        End If
    End Sub

    ''' <summary>
    ''' Reads the row whose ID matches the current row into that row and sets RcdFound41 to 1, or to
    ''' 0 when no row matches.
    ''' </summary>
    Private Sub GetByPrimaryKey()
        Dim cmd As ReadWriteCommand = _
            connDefault.GetCommand("SELECT [TransactionTypeID], [TransactionTypeDescription], [TransactionTypeNo] FROM [eaTransactionTypes] WITH (NOLOCK) WHERE [TransactionTypeID] = @TransactionTypeID ", False)
        ' Parameters are added only when the command has none; this suggests GetCommand can hand
        ' back a command that already holds them, whose values are then just reset.
        If cmd.IDbCommand.Parameters.Count = 0 Then
            cmd.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@TransactionTypeID", DbType.Int64))
        End If
        cmd.SetParameter(0, roweaTransactionTypes("TransactionTypeID"))
        Dim datareader As IDataReader = cmd.FetchData()

        If (cmd.HasMoreRows) Then
            RcdFound41 = 1
            roweaTransactionTypes("TransactionTypeID") = dsDefault.Db.GetInt64(datareader, 0)
            roweaTransactionTypes("TransactionTypeDescription") = dsDefault.Db.GetString(datareader, 1)
            roweaTransactionTypes("TransactionTypeNo") = dsDefault.Db.GetString(datareader, 2)
            ' Saves and restores Gx_mode around the temporary switch to Select, so the mode is the
            ' same afterwards.
            sMode41 = Gx_mode
            Gx_mode = StatementType.Select
            Gx_mode = sMode41
        Else
            RcdFound41 = 0
        End If
        datareader.Close()
    End Sub
    ''' <summary>
    ''' Compares the stored row with the values this adapter loaded. UPDLOCK keeps the row locked
    ''' until the transaction ends, so it cannot change between this check and the write.
    ''' </summary>
    Private Sub CheckOptimisticConcurrencyEatransactiontypes()
        ' Overwriting logic
        If Gx_mode <> StatementType.Insert Then
            Dim cmd As ReadWriteCommand = _
                connDefault.GetCommand("SELECT [TransactionTypeID], [TransactionTypeDescription], [TransactionTypeNo] FROM [eaTransactionTypes] WITH (UPDLOCK) WHERE [TransactionTypeID] = @TransactionTypeID ", False)
            If cmd.IDbCommand.Parameters.Count = 0 Then
                cmd.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@TransactionTypeID", DbType.Int64))
            End If
            cmd.SetParameter(0, roweaTransactionTypes("TransactionTypeID"))
            Dim datareader As IDataReader = cmd.FetchData()

            If cmd.Locked Then
                datareader.Close()
                Throw New eaTransactionTypesDataLockedException(String.Format(CultureInfo.InvariantCulture, resourceManager.GetString("lock"), resourceManagerTables.GetString("eaTransactionTypes")))
            End If

            ' Throws when the row no longer exists or either column differs from its captured
            ' original. For example, a description loaded as "Sale" and since changed by someone
            ' else to "Sales" fails here before anything is written.
            If Not (cmd.HasMoreRows) OrElse _
StringUtil.ObjectStringEquals(m__TransactionTypeDescriptionOriginal, dsDefault.Db.GetString(datareader, 1)) = False OrElse _
StringUtil.ObjectStringEquals(m__TransactionTypeNoOriginal, dsDefault.Db.GetString(datareader, 2)) = False _
            Then
                datareader.Close()
                Throw New eaTransactionTypesDataChangedException(String.Format(CultureInfo.InvariantCulture, resourceManager.GetString("waschg"), resourceManagerTables.GetString("eaTransactionTypes")))
            End If
            datareader.Close()
        End If
        ' End Overwriting Logic
    End Sub
    ''' <summary>
    ''' The concurrency check returns at once for inserts, because Gx_mode is Insert; it is still
    ''' called so that every write follows the same sequence.
    ''' </summary>
    Private Sub InsertEatransactiontypes()

        CheckOptimisticConcurrencyEatransactiontypes()
        AfterConfirmEatransactiontypes()

        Const statementString As String = "INSERT INTO [eaTransactionTypes] ([TransactionTypeDescription], [TransactionTypeNo]) VALUES (@TransactionTypeDescription, @TransactionTypeNo); SELECT SCOPE_IDENTITY()"

        Dim cmd As ReadWriteCommand = connDefault.GetCommand(statementString, False)
        If cmd.IDbCommand.Parameters.Count = 0 Then
            cmd.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@TransactionTypeDescription", DbType.String, 50))
            cmd.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@TransactionTypeNo", DbType.String, 50))
        End If

        ' Adds the null-error flag to the command's error mask for the insert.
        cmd.ErrorMask = cmd.ErrorMask Or ErrorMask.ErrNull
        cmd.SetParameter(0, roweaTransactionTypes("TransactionTypeDescription"))
        cmd.SetParameter(1, roweaTransactionTypes("TransactionTypeNo"))

        ' The identity is read back in the same batch with SCOPE_IDENTITY, which returns a
        ' decimal. That is why GetDecimal and CLng are used, and the new key (for example 42) is
        ' written into the row before AcceptChanges.
        Dim identity As System.Data.IDataReader = cmd.FetchData

        roweaTransactionTypes.TransactionTypeID = CLng(identity.GetDecimal(0))
        identity.Close()

        OneaTransactionTypesUpdated(New eaTransactionTypesEventArgs(roweaTransactionTypes, StatementType.Insert))
        EndLevelEatransactiontypes()
    End Sub


    ''' <summary>
    ''' The UPDATE is keyed only by ID. Protection against lost changes comes from the UPDLOCK check
    ''' that runs before it.
    ''' </summary>
    Private Sub UpdateEatransactiontypes()
        CheckOptimisticConcurrencyEatransactiontypes()
        AfterConfirmEatransactiontypes()

        Const statementString As String = "UPDATE [eaTransactionTypes] SET [TransactionTypeDescription]=@TransactionTypeDescription, [TransactionTypeNo]=@TransactionTypeNo  WHERE [TransactionTypeID] = @TransactionTypeID"
        Dim cmd As ReadWriteCommand = connDefault.GetCommand(statementString, False)

        If cmd.IDbCommand.Parameters.Count = 0 Then
            cmd.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@TransactionTypeDescription", DbType.String, 50))
            cmd.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@TransactionTypeNo", DbType.String, 50))
            cmd.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@TransactionTypeID", DbType.Int64))
        End If
        cmd.SetParameter(0, roweaTransactionTypes("TransactionTypeDescription"))
        cmd.SetParameter(1, roweaTransactionTypes("TransactionTypeNo"))
        cmd.SetParameter(2, roweaTransactionTypes("TransactionTypeID"))
        cmd.ExecuteStmt()

        OneaTransactionTypesUpdated(New eaTransactionTypesEventArgs(roweaTransactionTypes, StatementType.Update))
        EndLevelEatransactiontypes()
    End Sub

    ''' <summary>
    ''' Gx_mode is set to Delete explicitly, so the concurrency check runs and the Updating event
    ''' reports a delete.
    ''' </summary>
    Private Sub Delete()


        Gx_mode = StatementType.Delete
        CheckOptimisticConcurrencyEatransactiontypes()
        AfterConfirmEatransactiontypes()

        Const statementString As String = "DELETE FROM [eaTransactionTypes]  WHERE [TransactionTypeID] = @TransactionTypeID"
        Dim cmd As ReadWriteCommand = connDefault.GetCommand(statementString, False)
        If cmd.IDbCommand.Parameters.Count = 0 Then
            cmd.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@TransactionTypeID", DbType.Int64))
        End If
        ' With ErrForeignKey in the mask, a foreign-key violation is reported through
        ' ForeignKeyError after execution, which is checked below.
        cmd.ErrorMask = cmd.ErrorMask Or ErrorMask.ErrForeignKey
        cmd.SetParameter(0, roweaTransactionTypes("TransactionTypeID"))

        cmd.ExecuteStmt()

        If cmd.ForeignKeyError Then
            CheckDeleteErrorsEatransactiontypes()
        End If

        OneaTransactionTypesUpdated(New eaTransactionTypesEventArgs(roweaTransactionTypes, StatementType.Delete))
        ' Deletes the row held in the field; for deleted rows this is the clone made in
        ' ReadRowEatransactiontypes.
        roweaTransactionTypes.Delete()
        sMode41 = Gx_mode
        Gx_mode = StatementType.Delete
        EndLevelEatransactiontypes()
        Gx_mode = sMode41
    End Sub

    ''' <summary>
    ''' Looks for any eaTransaction row that still refers to this type. If one exists, it throws an
    ''' invalid-delete exception naming eaTransaction, which rolls back the batch.
    ''' </summary>
    Private Sub CheckDeleteErrorsEatransactiontypes()
        Dim cmd As ReadWriteCommand = _
            connDefault.GetCommand("SELECT TOP 1 [TransactionID] FROM [eaTransaction] WITH (NOLOCK) WHERE [TransactionTypeID] = @TransactionTypeID ", False)
        If cmd.IDbCommand.Parameters.Count = 0 Then
            cmd.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@TransactionTypeID", DbType.Int64))
        End If
        cmd.SetParameter(0, roweaTransactionTypes("TransactionTypeID"))

        Dim datareader As IDataReader = cmd.FetchData()
        If (cmd.HasMoreRows) Then
            datareader.Close()
            Throw New eaTransactionInvalidDeleteException(String.Format(resourceManager.GetString("del"), "eaTransaction"))
        End If
        datareader.Close()
    End Sub
    Private Sub EndLevelEatransactiontypes()
        IsModified = 0
    End Sub

    ''' <summary>
    ''' Same paging rules as ScanStartEatransactiontypes, filtered to the ID in the current row.
    ''' Only integers are concatenated into the SQL; the ID is bound as a parameter.
    ''' </summary>
    Private Sub ScanByTransactionTypeID(ByVal startRow As Integer, ByVal maxRows As Integer)

        m_WhereString = " WHERE TM1.[TransactionTypeID] = @TransactionTypeID"

        If maxRows >= 0 Then
            If startRow = 0 Then
                scmdbuf = "SELECT TOP " + maxRows.ToString + "  " + _
                    m_SelectString41 + "  FROM [eaTransactionTypes] TM1 WITH (NOLOCK)" + m_WhereString + " ORDER BY TM1.[TransactionTypeID]"
            Else
                ' ROW_NUMBER counts from 1, so startRow 20 and maxRows 10 select DK_PAGENUM
                ' between 21 and 30.
                scmdbuf = " SELECT * FROM ( SELECT  " +   m_SelectString41 + ", ROW_NUMBER() OVER  (  ORDER BY TM1.[TransactionTypeID] ) AS DK_PAGENUM" +  _
                   "   FROM [eaTransactionTypes] TM1 WITH (NOLOCK) " + m_WhereString + " ) AS DK_PAGE WHERE DK_PAGENUM BETWEEN " + (startRow + 1).ToString + " AND " + (startRow + maxRows).ToString
            End If
        Else
            scmdbuf = "SELECT " + m_SelectString41 + " FROM [eaTransactionTypes] TM1 WITH (NOLOCK)" + m_WhereString + " ORDER BY TM1.[TransactionTypeID] "
        End If
        cmeaTransactionTypesSelect4 = connDefault.GetCommand(scmdbuf, False)
        If cmeaTransactionTypesSelect4.IDbCommand.Parameters.Count = 0 Then
            cmeaTransactionTypesSelect4.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@TransactionTypeID", DbType.Int64))
        End If
        cmeaTransactionTypesSelect4.SetParameter(0, roweaTransactionTypes("TransactionTypeID"))

        eaTransactionTypesSelect4 = cmeaTransactionTypesSelect4.FetchData

        RcdFound41 = 0

        ' Copies the first reader row into the current row before LoadDataEatransactiontypes adds
        ' it to the table.
        ScanLoadEatransactiontypes()
        LoadDataEatransactiontypes(maxRows)
    End Sub

    ''' <summary>
    ''' Builds the unfiltered query. A negative maxRows means all rows, startRow 0 uses TOP maxRows,
    ''' and any other start uses a ROW_NUMBER window. Rows are always ordered by ID.
    ''' </summary>
    Private Sub ScanStartEatransactiontypes(ByVal startRow As Integer, ByVal maxRows As Integer)

        m_WhereString = ""

        If maxRows >= 0 Then
            If startRow = 0 Then
                scmdbuf = "SELECT TOP " + maxRows.ToString + "  " + _
                    m_SelectString41 + "  FROM [eaTransactionTypes] TM1 WITH (NOLOCK)" + m_WhereString + " ORDER BY TM1.[TransactionTypeID]"
            Else
                scmdbuf = " SELECT * FROM ( SELECT  " + m_SelectString41 + ", ROW_NUMBER() OVER  (  ORDER BY TM1.[TransactionTypeID] ) AS DK_PAGENUM" + _
                   "   FROM [eaTransactionTypes] TM1 WITH (NOLOCK) " + m_WhereString + " ) AS DK_PAGE WHERE DK_PAGENUM BETWEEN " + (startRow + 1).ToString + " AND " + (startRow + maxRows).ToString
            End If
        Else
            scmdbuf = "SELECT " + m_SelectString41 + " FROM [eaTransactionTypes] TM1 WITH (NOLOCK)" + m_WhereString + " ORDER BY TM1.[TransactionTypeID] "
        End If

        cmeaTransactionTypesSelect4 = connDefault.GetCommand(scmdbuf, False)
        eaTransactionTypesSelect4 = cmeaTransactionTypesSelect4.FetchData

        RcdFound41 = 0

        ScanLoadEatransactiontypes()
        LoadDataEatransactiontypes(maxRows)
    End Sub

    ''' <summary>
    ''' Advances the reader and stores the result in HasMoreRows, which ScanLoadEatransactiontypes
    ''' checks before copying columns.
    ''' </summary>
    Private Sub ScanNextEatransactiontypes()

        cmeaTransactionTypesSelect4.HasMoreRows = eaTransactionTypesSelect4.Read

        RcdFound41 = 0

        ScanLoadEatransactiontypes()
    End Sub

    ''' <summary>
    ''' Relies on FetchData or ScanNextEatransactiontypes having already positioned the reader and
    ''' set HasMoreRows. RcdFound41 is left unchanged when there is no row, and callers reset it to
    ''' 0 beforehand.
    ''' </summary>
    Private Sub ScanLoadEatransactiontypes()
        Gx_mode = StatementType.Select

        If (cmeaTransactionTypesSelect4.HasMoreRows) Then
            RcdFound41 = 1

            roweaTransactionTypes("TransactionTypeID") = dsDefault.Db.GetInt64(eaTransactionTypesSelect4, 0)
            roweaTransactionTypes("TransactionTypeDescription") = dsDefault.Db.GetString(eaTransactionTypesSelect4, 1)
            roweaTransactionTypes("TransactionTypeNo") = dsDefault.Db.GetString(eaTransactionTypesSelect4, 2)
        End If
    End Sub

    Private Sub ScanEndEatransactiontypes()
        eaTransactionTypesSelect4.Close()
    End Sub

    Private Sub AfterConfirmEatransactiontypes()
        OneaTransactionTypesUpdating(New eaTransactionTypesEventArgs(roweaTransactionTypes, Gx_mode))
    End Sub

    Private Sub CreateNewRowEatransactiontypes()
        roweaTransactionTypes = eaTransactionTypesSet.eaTransactionTypes.NeweaTransactionTypesRow
    End Sub

    ''' <summary>
    ''' Starts with a fresh detached row for the scan to fill. EnforceConstraints is saved and
    ''' restored around BeginLoadData and EndLoadData, which suspend constraints while the rows are
    ''' added.
    ''' </summary>
    Private Sub LoadChildEatransactiontypes(ByVal startRow As Integer, ByVal maxRows As Integer)

        CreateNewRowEatransactiontypes()

        Dim currentEnforceConstraints As Boolean = eaTransactionTypesSet.EnforceConstraints
        eaTransactionTypesSet.eaTransactionTypes.BeginLoadData()

        ScanStartEatransactiontypes(startRow, maxRows)
        eaTransactionTypesSet.eaTransactionTypes.EndLoadData()
        eaTransactionTypesSet.EnforceConstraints = currentEnforceConstraints

    End Sub

    ''' <summary>
    ''' Adds scanned rows until the reader runs out or maxRows rows have been added. Because the
    ''' counter starts at 0 and only goes up, maxRows -1 never matches and every row is loaded.
    ''' </summary>
    Private Sub LoadDataEatransactiontypes(ByVal maxRows As Integer)
        Dim countRowsScan As Integer = 0

        If Not (RcdFound41 = 0) Then

            ScanLoadEatransactiontypes()

            Do While (Not (RcdFound41 = 0) AndAlso Not (countRowsScan = maxRows))
                countRowsScan += 1
                LoadRowEatransactiontypes()

                ' A fresh row is created for each next record. The last one, created after the
                ' final read, is never added to the table.
                CreateNewRowEatransactiontypes()
                ScanNextEatransactiontypes()
            Loop
        End If


        ' The final ScanNextEatransactiontypes leaves RcdFound41 at 0, so it is set back to 1
        ' whenever at least one row was added.
        If countRowsScan > 0 Then
            RcdFound41 = 1
        End If

        ScanEndEatransactiontypes()
        ' Points the current row at the last row added, so that callers reading the field see a
        ' row that belongs to the table.
        If eaTransactionTypesSet.eaTransactionTypes.Count > 0 Then
            roweaTransactionTypes = eaTransactionTypesSet.eaTransactionTypes(eaTransactionTypesSet.eaTransactionTypes.Count - 1)
        End If
    End Sub


    ''' <summary>
    ''' Uses the same save-and-restore of EnforceConstraints and the same bulk-load bracketing as
    ''' LoadChildEatransactiontypes, for the single-ID query.
    ''' </summary>
    Private Sub LoadByTransactionTypeID(ByVal startRow As Integer, ByVal maxRows As Integer)

        Dim currentEnforceConstraints As Boolean = eaTransactionTypesSet.EnforceConstraints
        eaTransactionTypesSet.eaTransactionTypes.BeginLoadData()

        ScanByTransactionTypeID(startRow, maxRows)
        eaTransactionTypesSet.eaTransactionTypes.EndLoadData()
        eaTransactionTypesSet.EnforceConstraints = currentEnforceConstraints

        If eaTransactionTypesSet.eaTransactionTypes.Count > 0 Then
            roweaTransactionTypes = eaTransactionTypesSet.eaTransactionTypes(eaTransactionTypesSet.eaTransactionTypes.Count - 1)
        End If
    End Sub

    Private Sub AddRowEatransactiontypes()
        eaTransactionTypesSet.eaTransactionTypes.AddeaTransactionTypesRow(roweaTransactionTypes)
    End Sub

    Private Sub OneaTransactionTypesUpdated(ByVal e As eaTransactionTypesEventArgs)
        RaiseEvent eaTransactionTypesUpdated(Me, e)
    End Sub

    Private Sub OneaTransactionTypesUpdating(ByVal e As eaTransactionTypesEventArgs)
        RaiseEvent eaTransactionTypesUpdating(Me, e)
    End Sub

    ''' <summary>
    ''' Disposes the DataStore created by InitializeMembers; each public operation calls this in a
    ''' Finally block or before throwing.
    ''' </summary>
    Protected Sub Cleanup()
        dsDefault.Dispose()
    End Sub

    ''' <summary>
    ''' Resets the flags and buffers that earlier calls may have left behind. The original-value
    ''' fields start as fresh Object instances until ReadRowEatransactiontypes sets them.
    ''' </summary>
    Private Sub Initialize()
        resourceManager = Deklarit.Utils.ResourceManager.Instance
        resourceManagerTables = New System.Resources.ResourceManager("Tables", System.Reflection.Assembly.GetExecutingAssembly)
        RcdFound41 = 0
        scmdbuf = ""
        recordCount = 0

        _Gxremove = False
        m__TransactionTypeDescriptionOriginal = New Object()
        m__TransactionTypeNoOriginal = New Object()

        IsModified = 0
        m_WhereString = ""

        If (Transaction Is Nothing) Then
            Transaction = CType(System.Threading.Thread.GetData(System.Threading.Thread.GetNamedDataSlot(DeklaritTransaction.TransactionSlotName)), IDbTransaction)
        End If
    End Sub

#Region " EventArg classes "

	''' <summary>
	''' Carries the affected row and the statement type (Insert, Update or Delete) to the Updating
	''' and Updated handlers. Handlers may replace the row through the settable Row property.
	''' </summary>
	Public Class eaTransactionTypesEventArgs
		Inherits EventArgs
		Public Sub New(ByVal row As eaTransactionTypesDataSet.eaTransactionTypesRow, ByVal statementType As System.Data.StatementType)
			Me.m_dataRow = row
			Me.m_statementType = statementType
		End Sub
		Private m_statementType As System.Data.StatementType
		Public ReadOnly Property StatementType() As System.Data.StatementType
			Get
				Return m_statementType
			End Get			
		End Property

		Private m_dataRow As eaTransactionTypesDataSet.eaTransactionTypesRow
		Public Property Row() As eaTransactionTypesDataSet.eaTransactionTypesRow
			Get
				Return m_dataRow
			End Get
			Set(ByVal value As eaTransactionTypesDataSet.eaTransactionTypesRow)
				m_dataRow = value
			End Set
		End Property
	End Class

#End Region

#Region " eaTransactionTypesNotFoundException "

	''' <summary>
	''' Thrown by the by-ID Fill when no row has the requested ID; the protected constructor
	''' supports deserialization of this Serializable type.
	''' </summary>
	<Serializable()> _
		Public Class eaTransactionTypesNotFoundException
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

		Protected Sub New(ByVal info As SerializationInfo, ByVal context As StreamingContext)
			MyBase.New(info, context)
		End Sub
	End Class

#End Region

#Region " eaTransactionTypesDataLockedException "

	''' <summary>
	''' Thrown when the UPDLOCK read in the concurrency check reports that the row is locked.
	''' </summary>
	<Serializable()> _
	Public Class eaTransactionTypesDataLockedException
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

#End Region

#Region " eaTransactionTypesDataChangedException "

	''' <summary>
	''' Thrown when the stored row is missing or its description or number no longer matches the
	''' originally loaded value.
	''' </summary>
	<Serializable()> _
	Public Class eaTransactionTypesDataChangedException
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

#Region " eaTransactionInvalidDeleteException "

	''' <summary>
	''' Thrown when a delete is refused because an eaTransaction row still references the
	''' transaction type.
	''' </summary>
	<Serializable()> _
	Public Class eaTransactionInvalidDeleteException
		Inherits InvalidDeleteException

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

	''' <summary>
	''' Signature shared by the Updating and Updated events, which receive this adapter as sender.
	''' </summary>
	Public Delegate Sub eaTransactionTypesUpdateEventHandler(ByVal sender As Object, ByVal e As eaTransactionTypesEventArgs)

End Class
