' Reads and writes rows of the eaDepreciationClassMethod SQL Server table through a typed dataset,
' serving both the standard IDataAdapter contract and a typed adapter interface. Each public
' operation first calls InitializeMembers to build a fresh DataStore and resource managers. It
' then points the shared eaDepreciationClassMethodSet and connDefault fields at the caller's data
' and disposes the store in Cleanup when done. Fills build a paged or key-filtered SELECT and walk
' the reader one row at a time through roweaDepreciationClassMethod, adding each finished row to
' the table. Update processes changed rows inside one transaction, checks every non-insert against
' the database under an update lock, issues INSERT, UPDATE or DELETE, and raises Updating and
' Updated events around each statement. Rows, commands, readers and flags all live in instance
' fields, so calls on one instance must not overlap.
Option Strict On
Option Explicit On
Imports Deklarit.Data
Imports System.Resources

Public Class eaDepreciationClassMethodDataAdapter
    Implements IDataAdapter, IeaDepreciationClassMethodDataAdapter
    ''' <summary>
    ''' Typed dataset that the current operation reads into or saves from. InitializeMembers
    ''' replaces it with an empty set, so each public method assigns the caller's dataset only after
    ''' that call.
    ''' </summary>
    Private eaDepreciationClassMethodSet As eaDepreciationClassMethodDataSet
    ''' <summary>
    ''' Transaction passed to GetReadWriteConnection by every operation. If it is still Nothing when
    ''' Initialize runs, it is taken from the thread's named data slot, so adapters on one thread
    ''' share a transaction placed there; once set it is kept for later calls.
    ''' </summary>
    Private daCurrentTransaction As IDbTransaction
#Region "Batch Constructor"
    Public Property Transaction() As IDbTransaction
        Get
            Return daCurrentTransaction
        End Get
        Set(ByVal Value As IDbTransaction)
            daCurrentTransaction = Value
        End Set
    End Property
#End Region
#Region "Bound Data Table Fields"
    ''' <summary>
    ''' Row being filled or saved at the moment. Scans copy reader columns into it, Update points it
    ''' at each changed row in turn, and every command takes its parameter values from it.
    ''' </summary>
    Private roweaDepreciationClassMethod As eaDepreciationClassMethodDataSet.eaDepreciationClassMethodRow
#End Region
    ''' <summary>
    ''' Always reports Passthrough; values assigned through the setter are discarded.
    ''' </summary>
    Public Property MissingMappingAction() As MissingMappingAction Implements IDataAdapter.MissingMappingAction
        Get
            Return MissingMappingAction.Passthrough
        End Get
        Set(ByVal Value As MissingMappingAction)
        End Set
    End Property
    ''' <summary>
    ''' Always reports Ignore; values assigned through the setter are discarded.
    ''' </summary>
    Public Property MissingSchemaAction() As MissingSchemaAction Implements IDataAdapter.MissingSchemaAction
        Get
            Return MissingSchemaAction.Ignore
        End Get
        Set(ByVal Value As MissingSchemaAction)
        End Set
    End Property
    ''' <summary>
    ''' A new empty collection is built on every read, so mappings added to the returned object are
    ''' not kept.
    ''' </summary>
    Public ReadOnly Property TableMappings() As ITableMappingCollection Implements IDataAdapter.TableMappings
        Get
            Return New System.Data.Common.DataTableMappingCollection
        End Get
    End Property
    ''' <summary>
    ''' Returns the tables the dataset already holds, without querying the database or looking at
    ''' schemaType. An empty dataset gives a zero-length array because the declared upper bound is
    ''' then -1.
    ''' </summary>
    Public Overridable Function FillSchema(ByVal dataSet As DataSet, ByVal schemaType As SchemaType) As DataTable() Implements IDataAdapter.FillSchema
        Dim dta(dataSet.Tables.Count - 1) As DataTable
        dataSet.Tables.CopyTo(dta, 0)
        Return dta
    End Function
    ''' <summary>
    ''' Reads the key from the record's DepreciationClassMethodID column and delegates to the
    ''' key-based Fill, which throws when no row matches.
    ''' </summary>
    Public Overridable Function Fill(ByVal dataSet As eaDepreciationClassMethodDataSet, ByVal dataRecord As IDataRecord) As Integer
        Return Fill(dataSet, CLng((dataRecord("DepreciationClassMethodID"))))
    End Function
    ''' <summary>
    ''' Same as the IDataRecord overload, but takes the key from a DataRow column.
    ''' </summary>
    Public Overridable Function Fill(ByVal dataSet As eaDepreciationClassMethodDataSet, ByVal dataRecord As DataRow) As Integer
        Return Fill(dataSet, CLng((dataRecord("DepreciationClassMethodID"))))
    End Function


    ''' <summary>
    ''' Loads the single row with this key and raises the not-found exception when
    ''' FillByDepreciationClassMethodID reports no match. The message is the "inex" resource
    ''' formatted with the table's display name from the Tables resources. Returns 0 whatever was
    ''' loaded.
    ''' </summary>
    Public Overridable Function Fill(ByVal dataSet As eaDepreciationClassMethodDataSet, ByVal depreciationClassMethodID As Long) As Integer Implements IeaDepreciationClassMethodDataAdapter.Fill
        If Not FillByDepreciationClassMethodID(dataSet, depreciationClassMethodID) Then
            Throw New eaDepreciationClassMethodNotFoundException(String.Format(System.Globalization.CultureInfo.InvariantCulture, resourceManager.GetString("inex"), resourceManagerTables.GetString("eaDepreciationClassMethod")))
        End If
        Return 0
    End Function
    ''' <summary>
    ''' If GetFillParameters has created the parameter array, the first parameter's Value is parsed
    ''' as the key: a Value of 7 loads row 7 or throws not-found. Otherwise every row is loaded,
    ''' starting at row 0 with maxRows -1, which the scan treats as no limit.
    ''' </summary>
    Public Overridable Function Fill(ByVal dataSet As eaDepreciationClassMethodDataSet) As Integer Implements IeaDepreciationClassMethodDataAdapter.Fill
        If Not (fillDataParameters Is Nothing) Then
            Fill(dataSet, Long.Parse(fillDataParameters(0).Value.ToString))
        Else
            Try
                Me.InitializeMembers()
                connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)

                eaDepreciationClassMethodSet = dataSet

                LoadChildEadepreciationclassmethod(0, -1)

                ' Marks the loaded rows Unchanged, so a later Update does not try to insert them
                ' again.
                dataSet.AcceptChanges()
            Finally
                Me.Cleanup()
            End Try
        End If
        Return 0
    End Function
    ''' <summary>
    ''' Builds a detached row that holds only the key, because the key scan reads its parameter from
    ''' roweaDepreciationClassMethod. All matching rows are then loaded with no row limit. Returns
    ''' False when nothing was loaded.
    ''' </summary>
    Public Overridable Function FillByDepreciationClassMethodID(ByVal dataSet As eaDepreciationClassMethodDataSet, ByVal depreciationClassMethodID As Long) As Boolean Implements IeaDepreciationClassMethodDataAdapter.FillByDepreciationClassMethodID
        Me.InitializeMembers()
        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)
        eaDepreciationClassMethodSet = dataSet
        roweaDepreciationClassMethod = eaDepreciationClassMethodSet.eaDepreciationClassMethod.NeweaDepreciationClassMethodRow
        roweaDepreciationClassMethod.DepreciationClassMethodID = depreciationClassMethodID
        Try
            LoadByDepreciationClassMethodID(0, -1)
            dataSet.AcceptChanges()
        Finally
            Me.Cleanup()
        End Try

        ' Cleanup only disposes dsDefault, so RcdFound36 still holds the scan's result here:
        ' LoadDataEadepreciationclassmethod sets it to 1 only when at least one row was added.
        If (RcdFound36 = 0) Then
            Return False
        End If
        Return True
    End Function
    ''' <summary>
    ''' A typed dataset is filled directly. Any other DataSet gets a temporary typed set, which is
    ''' filled and then merged into it; that path returns Nothing, which as an Integer is 0.
    ''' </summary>
    Public Overridable Function Fill(ByVal dataSet As DataSet) As Integer Implements IDataAdapter.Fill, IeaDepreciationClassMethodDataAdapter.Fill
        eaDepreciationClassMethodSet = TryCast(dataSet, eaDepreciationClassMethodDataSet)
        If Not eaDepreciationClassMethodSet Is Nothing Then
            Return Fill(eaDepreciationClassMethodSet)
        Else
            eaDepreciationClassMethodSet = New eaDepreciationClassMethodDataSet
            Fill(eaDepreciationClassMethodSet)
            dataSet.Merge(eaDepreciationClassMethodSet)
        End If
        Return Nothing
    End Function
    ''' <summary>
    ''' Loads one page into the dataset. For example, startRow 20 with maxRows 10 yields rows 21 to
    ''' 30 in key order. A negative maxRows drops paging, so startRow is then ignored and all rows
    ''' load.
    ''' </summary>
    Public Overridable Function FillPage(ByVal dataSet As eaDepreciationClassMethodDataSet, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer Implements IeaDepreciationClassMethodDataAdapter.FillPage
        Me.InitializeMembers()
        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)
        eaDepreciationClassMethodSet = dataSet

        Try
            LoadChildEadepreciationclassmethod(startRow, maxRows)
            dataSet.AcceptChanges()
        Finally
            Me.Cleanup()
        End Try
        Return 0
    End Function
    ''' <summary>
    ''' Counts every row in the table, wrapping the query in InitializeMembers and Cleanup so the
    ''' store is released even if the query throws.
    ''' </summary>
    Public Overridable Function GetRecordCount() As Integer Implements IeaDepreciationClassMethodDataAdapter.GetRecordCount
        Dim retVal As Integer
        Try
            Me.InitializeMembers()
            retVal = Me.GetInternalRecordCount
        Finally
            Me.Cleanup()
        End Try
        Return retVal
    End Function
    ''' <summary>
    ''' NOLOCK lets the count include uncommitted rows from other transactions. A NULL in the first
    ''' column counts as 0, and the result is also kept in recordCount.
    ''' </summary>
    Private Function GetInternalRecordCount() As Integer
        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)
        cmeaDepreciationClassMethodSelect1 = connDefault.GetCommand("SELECT COUNT(*) FROM [eaDepreciationClassMethod] WITH (NOLOCK) ", False)
        eaDepreciationClassMethodSelect1 = cmeaDepreciationClassMethodSelect1.FetchData
        If (eaDepreciationClassMethodSelect1.IsDBNull(0)) Then
            Me.recordCount = 0
        Else
            Me.recordCount = eaDepreciationClassMethodSelect1.GetInt32(0)
        End If
        eaDepreciationClassMethodSelect1.Close()
        Return recordCount
    End Function
    ''' <summary>
    ''' The first call creates one Int64 parameter named DepreciationClassMethodID through the
    ''' SqlClient provider factory; later calls return the same array. Once it exists, the
    ''' parameterless typed Fill filters by its Value instead of loading every row.
    ''' </summary>
    Public Overridable Function GetFillParameters() As IDataParameter() Implements IDataAdapter.GetFillParameters
        If fillDataParameters Is Nothing Then
            Dim factory As System.Data.Common.DbProviderFactory = System.Data.Common.DbProviderFactories.GetFactory("System.Data.SqlClient")
            Dim parm As System.Data.Common.DbParameter = factory.CreateParameter()
            parm.ParameterName = "DepreciationClassMethodID"
            parm.DbType = DbType.Int64
            Me.fillDataParameters = New System.Data.Common.DbParameter() {parm}
        End If
        Return fillDataParameters
    End Function
#Region "Member Fields and Properties"
    Private fillDataParameters As System.Data.Common.DbParameter()
    ''' <summary>
    ''' Column list shared by all scan queries. The order matters: ScanLoadEadepreciationclassmethod
    ''' reads ordinal 0 as the ID and ordinal 1 as the description.
    ''' </summary>
    Private ReadOnly m_SelectString36 As String = "TM1.[DepreciationClassMethodID], TM1.[DepreciationClassMethodDescription]"
    ''' <summary>
    ''' Raised after each INSERT, UPDATE or DELETE, with the affected row and statement type.
    ''' Handlers run inside Update's transaction, so an exception thrown from one rolls back the
    ''' whole batch.
    ''' </summary>
    Public Event eaDepreciationClassMethodUpdated As eaDepreciationClassMethodUpdateEventHandler
    ''' <summary>
    ''' Raised before each statement runs, carrying the row and Gx_mode; an exception from a handler
    ''' stops the save and rolls it back.
    ''' </summary>
    Public Event eaDepreciationClassMethodUpdating As eaDepreciationClassMethodUpdateEventHandler
    ''' <summary>
    ''' 1 when the current scan position or key lookup produced a row, 0 otherwise;
    ''' FillByDepreciationClassMethodID turns it into its True/False result.
    ''' </summary>
    Private RcdFound36 As Short
    Private IsModified As Short
    Private recordCount As Integer
    ''' <summary>
    ''' SQL text assembled by the scan methods before a command is requested for it.
    ''' </summary>
    Private scmdbuf As String
    Private m_WhereString As String
    ''' <summary>
    ''' True while the row being saved is a deletion; ReadRowEadepreciationclassmethod sets it
    ''' before the row field is swapped for a clone.
    ''' </summary>
    Private _Gxremove As Boolean
    ''' <summary>
    ''' Owns the connection. InitializeMembers creates it for every public operation and Cleanup
    ''' disposes it, so no connection outlives a call.
    ''' </summary>
    Private dsDefault As Deklarit.Data.DataStore
    Private resourceManager As ResourceManager
    Private resourceManagerTables As ResourceManager
    Private connDefault As ReadWriteConnection
    ''' <summary>
    ''' Command and reader used only for the row count.
    ''' </summary>
    Private cmeaDepreciationClassMethodSelect1 As ReadWriteCommand
    Private eaDepreciationClassMethodSelect1 As IDataReader
    ''' <summary>
    ''' Command and reader shared by the scan methods: ScanStart or ScanBy opens them, ScanNext and
    ''' ScanLoad read from them, and ScanEnd closes the reader. A scan must therefore end before
    ''' another one starts.
    ''' </summary>
    Private cmeaDepreciationClassMethodSelect4 As ReadWriteCommand
    Private eaDepreciationClassMethodSelect4 As IDataReader
    ''' <summary>
    ''' Gx_mode is the statement type for the current row: inserts skip the concurrency check, and
    ''' the Updating event reports it. sMode36 holds a saved copy while Gx_mode is changed
    ''' temporarily.
    ''' </summary>
    Private Gx_mode, sMode36 As StatementType
#End Region

#Region "Class Constructors"
    ''' <summary>
    ''' Order matters: the dataset is reset first, Initialize then loads resources, resets counters
    ''' and picks up a thread's transaction, and only then is the DataStore built. The store gets
    ''' the SQL Server 2005 handler, the SqlClient provider, the configured connection string and
    ''' the transaction slot name.
    ''' </summary>
    Private Sub InitializeMembers()
        eaDepreciationClassMethodSet = New eaDepreciationClassMethodDataSet()
        Me.Initialize()
        dsDefault = New Deklarit.Data.DataStore(New SqlServer2005Handler(), "System.Data.SqlClient", Configuration.ConnectionString, DeklaritTransaction.TransactionSlotName)
    End Sub
#End Region

#Region "Customer origanized region"
#Region "Bound Data Table Fields"
    ''' <summary>
    ''' Description as it was when the row was read from the database.
    ''' ReadRowEadepreciationclassmethod captures it and the concurrency check compares it with the
    ''' stored value.
    ''' </summary>
    Dim m__DepreciationClassMethodDescriptionOriginal As Object
#End Region
#Region "Declarations"
#End Region
#End Region

#Region "Update/Delete Validation, ... Rules, ... Rules Processing Methods"
    ''' <summary>
    ''' Saves every changed row in one transaction. Added rows are inserted, Deleted rows are
    ''' deleted, other changed rows are updated, and unchanged rows are skipped. If any step fails,
    ''' everything is rolled back and the exception rethrown, and the dataset's pending changes are
    ''' left unaccepted.
    ''' </summary>
    Public Overridable Function Update(ByVal dataSet As DataSet) As Integer Implements IDataAdapter.Update, IeaDepreciationClassMethodDataAdapter.Update
        Dim eaDepreciationClassMethodRow As eaDepreciationClassMethodDataSet.eaDepreciationClassMethodRow
        Dim ex As Exception
        Me.InitializeMembers()
        ' CType throws InvalidCastException for a DataSet of another type, so only a Nothing
        ' argument reaches the ArgumentException branch.
        eaDepreciationClassMethodSet = CType(dataSet, eaDepreciationClassMethodDataSet)
        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)

        If Not eaDepreciationClassMethodSet Is Nothing Then
            Try
                connDefault.BeginTransaction()

                For Each eaDepreciationClassMethodRow In eaDepreciationClassMethodSet.eaDepreciationClassMethod
                    roweaDepreciationClassMethod = eaDepreciationClassMethodRow
                    ' Rows the helper does not report as changed are skipped without any database
                    ' call.
                    If Deklarit.Data.Helpers.IsRowChanged(roweaDepreciationClassMethod) Then

                        Call ReadRowEadepreciationclassmethod()
                        If roweaDepreciationClassMethod.RowState = DataRowState.Added Then
                            Call InsertEadepreciationclassmethod()
                        Else
                            ' Uses the flag rather than the row's state, because a deleted row has
                            ' just been replaced by a detached clone.
                            If _Gxremove Then
                                Call Delete()
                            Else
                                Call UpdateEadepreciationclassmethod()
                            End If
                        End If
                    End If
                Next

                ' Commit comes before AcceptChanges, so a failed commit leaves the rows with their
                ' pending states for a retry.
                connDefault.Commit()
                dataSet.AcceptChanges()
            Catch ex
                connDefault.Rollback()
                Throw ex
            Finally
                Me.Cleanup()
            End Try
        Else
            Me.Cleanup()
            ' Cleanup runs here directly because the Try block was never entered.
            Throw New System.ArgumentException(resourceManager.GetString("nulldset"))
        End If
        ' Nothing converts to 0 for an Integer return.
        Return Nothing
    End Function
    ''' <summary>
    ''' Adds the row the scan has just filled to the table; a new row must be created before the
    ''' next read.
    ''' </summary>
    Private Sub LoadRowEadepreciationclassmethod()
        AddRowEadepreciationclassmethod()
    End Sub
    ''' <summary>
    ''' Sets Gx_mode from the row state and captures the description for the concurrency check.
    ''' Modified and deleted rows use their Original version; an Added row has none, so its current
    ''' value is used. A deleted row cannot be read in its current version, so it is replaced by a
    ''' clone carrying its original values, which supplies the key for the DELETE.
    ''' </summary>
    Private Sub ReadRowEadepreciationclassmethod()
        Gx_mode = Deklarit.Utils.Mode.FromRowState(roweaDepreciationClassMethod.RowState)
        If Not (roweaDepreciationClassMethod.RowState = DataRowState.Added) Then
            m__DepreciationClassMethodDescriptionOriginal = roweaDepreciationClassMethod("DepreciationClassMethodDescription", DataRowVersion.Original)
        Else
            m__DepreciationClassMethodDescriptionOriginal = roweaDepreciationClassMethod("DepreciationClassMethodDescription")
        End If
        _Gxremove = roweaDepreciationClassMethod.RowState = DataRowState.Deleted
        If _Gxremove Then
            roweaDepreciationClassMethod = CType(Deklarit.Utils.DataSetUtil.CloneOriginalDataRow(roweaDepreciationClassMethod), eaDepreciationClassMethodDataSet.eaDepreciationClassMethodRow)
        End If
    End Sub
    ''' <summary>
    ''' Looks up the current row's key with NOLOCK and, if found, overwrites the row's ID and
    ''' description with the stored values; RcdFound36 records whether a row was found.
    ''' </summary>
    Private Sub GetByPrimaryKey()
        Dim cmGetByPrimaryKey As ReadWriteCommand = connDefault.GetCommand("SELECT [DepreciationClassMethodID], [DepreciationClassMethodDescription] FROM [eaDepreciationClassMethod] WITH (NOLOCK) WHERE [DepreciationClassMethodID] = @DepreciationClassMethodID ", False)
        ' The parameter is added only when the command has none yet, so a command handed back
        ' again by the connection does not receive a duplicate.
        If (cmGetByPrimaryKey.IDbCommand.Parameters.Count = 0) Then cmGetByPrimaryKey.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@DepreciationClassMethodID", DbType.Int64))

        cmGetByPrimaryKey.SetParameter(0, roweaDepreciationClassMethod("DepreciationClassMethodID"))
        Dim eaDepreciationClassMethodGetByPrimaryKeyReader As IDataReader = cmGetByPrimaryKey.FetchData()
        If cmGetByPrimaryKey.HasMoreRows Then
            RcdFound36 = 1
            roweaDepreciationClassMethod("DepreciationClassMethodID") = dsDefault.Db.GetInt64(eaDepreciationClassMethodGetByPrimaryKeyReader, 0)
            roweaDepreciationClassMethod("DepreciationClassMethodDescription") = dsDefault.Db.GetString(eaDepreciationClassMethodGetByPrimaryKeyReader, 1)
            sMode36 = Gx_mode
            Gx_mode = StatementType.Select
            Gx_mode = sMode36
        Else
            RcdFound36 = 0
        End If
        eaDepreciationClassMethodGetByPrimaryKeyReader.Close()

    End Sub
    ''' <summary>
    ''' Skipped for inserts. Otherwise it re-reads the row under UPDLOCK inside the save
    ''' transaction, so the row stays locked until commit or rollback and the following UPDATE or
    ''' DELETE works on the value that was checked.
    ''' </summary>
    Private Sub CheckOptimisticConcurrencyEadepreciationclassmethod()
        If Not (Gx_mode = StatementType.Insert) Then
            Dim cmCheckOptimisticConcurrency As ReadWriteCommand = connDefault.GetCommand("SELECT [DepreciationClassMethodID], [DepreciationClassMethodDescription] FROM [eaDepreciationClassMethod] WITH (UPDLOCK) WHERE [DepreciationClassMethodID] = @DepreciationClassMethodID ", False)
            If (cmCheckOptimisticConcurrency.IDbCommand.Parameters.Count = 0) Then cmCheckOptimisticConcurrency.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@DepreciationClassMethodID", DbType.Int64))
            cmCheckOptimisticConcurrency.SetParameter(0, roweaDepreciationClassMethod("DepreciationClassMethodID"))
            Dim eaDepreciationClassMethodCheckOptimisticConcurrencyReader As IDataReader = cmCheckOptimisticConcurrency.FetchData()
            ' The command reports that another transaction holds the row; the reader is closed
            ' before the locked exception is thrown.
            If cmCheckOptimisticConcurrency.Locked Then
                eaDepreciationClassMethodCheckOptimisticConcurrencyReader.Close()
                Throw New eaDepreciationClassMethodDataLockedException(String.Format(System.Globalization.CultureInfo.InvariantCulture, resourceManager.GetString("lock"), resourceManagerTables.GetString("eaDepreciationClassMethod")))
            End If
            ' Fails when the row no longer exists or its stored description differs from the
            ' captured original. For example, if the row was loaded as "A" and someone else saved
            ' "B", this save throws the data-changed exception instead of overwriting "B".
            If Not (cmCheckOptimisticConcurrency.HasMoreRows) OrElse Not (Deklarit.Utils.StringUtil.ObjectStringEquals(m__DepreciationClassMethodDescriptionOriginal, dsDefault.Db.GetString(eaDepreciationClassMethodCheckOptimisticConcurrencyReader, 1))) Then
                eaDepreciationClassMethodCheckOptimisticConcurrencyReader.Close()
                Throw New eaDepreciationClassMethodDataChangedException(String.Format(System.Globalization.CultureInfo.InvariantCulture, resourceManager.GetString("waschg"), resourceManagerTables.GetString("eaDepreciationClassMethod")))
            End If
            eaDepreciationClassMethodCheckOptimisticConcurrencyReader.Close()
        End If
    End Sub

    ''' <summary>
    ''' Inserts only the description; the ID comes from the table's identity and is written back
    ''' into the row, so after AcceptChanges the dataset carries the database key.
    ''' </summary>
    Private Sub InsertEadepreciationclassmethod()
        Dim cmInsert As ReadWriteCommand
        Dim eaDepreciationClassMethodInsertReader As IDataReader
        ' Gx_mode is Insert here, so this call returns without querying.
        CheckOptimisticConcurrencyEadepreciationclassmethod()
        AfterConfirmEadepreciationclassmethod()
        ' SCOPE_IDENTITY returns the identity created by this statement's scope, so identities
        ' generated by triggers in other tables do not leak in.
        cmInsert = connDefault.GetCommand("INSERT INTO [eaDepreciationClassMethod] ([DepreciationClassMethodDescription]) VALUES (@DepreciationClassMethodDescription); SELECT SCOPE_IDENTITY()", False)

        If (cmInsert.IDbCommand.Parameters.Count = 0) Then cmInsert.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@DepreciationClassMethodDescription", DbType.String, 50))
        cmInsert.ErrorMask = cmInsert.ErrorMask Or ErrorMask.GetIdentity
        cmInsert.SetParameter(0, roweaDepreciationClassMethod("DepreciationClassMethodDescription"))
        eaDepreciationClassMethodInsertReader = cmInsert.FetchData

        ' SCOPE_IDENTITY is typed numeric, so the reader yields a Decimal that is converted to
        ' Int64; if the database assigned 42, the row's ID becomes 42.
        roweaDepreciationClassMethod.DepreciationClassMethodID = Convert.ToInt64(eaDepreciationClassMethodInsertReader.GetDecimal(0))
        eaDepreciationClassMethodInsertReader.Close()
        OneaDepreciationClassMethodUpdated(New eaDepreciationClassMethodEventArgs(roweaDepreciationClassMethod, StatementType.Insert))
        EndLevelEadepreciationclassmethod()
    End Sub
    ''' <summary>
    ''' Writes the description for the row's key after the concurrency check has locked the row and
    ''' confirmed it is unchanged since it was read.
    ''' </summary>
    Private Sub UpdateEadepreciationclassmethod()
        Dim cmUpdate As ReadWriteCommand
        CheckOptimisticConcurrencyEadepreciationclassmethod()
        AfterConfirmEadepreciationclassmethod()
        cmUpdate = connDefault.GetCommand("UPDATE [eaDepreciationClassMethod] SET [DepreciationClassMethodDescription]=@DepreciationClassMethodDescription  WHERE [DepreciationClassMethodID] = @DepreciationClassMethodID", False)
        If (cmUpdate.IDbCommand.Parameters.Count = 0) Then
            cmUpdate.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@DepreciationClassMethodDescription", DbType.String, 50))
            cmUpdate.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@DepreciationClassMethodID", DbType.Int64))
        End If
        cmUpdate.SetParameter(0, roweaDepreciationClassMethod("DepreciationClassMethodDescription"))
        cmUpdate.SetParameter(1, roweaDepreciationClassMethod("DepreciationClassMethodID"))
        cmUpdate.ExecuteStmt()
        OneaDepreciationClassMethodUpdated(New eaDepreciationClassMethodEventArgs(roweaDepreciationClassMethod, StatementType.Update))
        EndLevelEadepreciationclassmethod()
    End Sub
    ''' <summary>
    ''' Deletes the row's key after the concurrency check. A foreign-key failure is turned into an
    ''' invalid-delete exception when a referencing eaDepreciationClass row exists, and the row is
    ''' then deleted in the dataset.
    ''' </summary>
    Private Sub Delete()
        Dim cmDelete As ReadWriteCommand
        ' Forced to Delete so the concurrency check runs and the Updating event reports a
        ' deletion.
        Gx_mode = StatementType.Delete
        CheckOptimisticConcurrencyEadepreciationclassmethod()
        AfterConfirmEadepreciationclassmethod()
        cmDelete = connDefault.GetCommand("DELETE FROM [eaDepreciationClassMethod]  WHERE [DepreciationClassMethodID] = @DepreciationClassMethodID", False)

        If (cmDelete.IDbCommand.Parameters.Count = 0) Then cmDelete.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@DepreciationClassMethodID", DbType.Int64))
        ' With this flag set, the code reads ForeignKeyError after executing instead of relying on
        ' the statement to throw.
        cmDelete.ErrorMask = cmDelete.ErrorMask Or ErrorMask.FKError
        cmDelete.SetParameter(0, roweaDepreciationClassMethod("DepreciationClassMethodID"))
        cmDelete.ExecuteStmt()
        ' If no referencing eaDepreciationClass row is found, execution continues and the Updated
        ' event is still raised.
        If (cmDelete.ForeignKeyError) Then
            CheckDeleteErrorsEadepreciationclassmethod()
        End If
        OneaDepreciationClassMethodUpdated(New eaDepreciationClassMethodEventArgs(roweaDepreciationClassMethod, StatementType.Delete))
        roweaDepreciationClassMethod.Delete()
        sMode36 = Gx_mode
        Gx_mode = StatementType.Delete
        EndLevelEadepreciationclassmethod()
        Gx_mode = sMode36
    End Sub
    ''' <summary>
    ''' Looks for one eaDepreciationClass row still pointing at this method and throws the
    ''' invalid-delete exception, formatted from the "del" resource, if one exists.
    ''' </summary>
    Private Sub CheckDeleteErrorsEadepreciationclassmethod()
        Dim cmCheckConstraints As ReadWriteCommand = connDefault.GetCommand("SELECT TOP 1 [DepreciationClassID] FROM [eaDepreciationClass] WITH (NOLOCK) WHERE [DepreciationClassMethodID] = @DepreciationClassMethodID ", False)
        If (cmCheckConstraints.IDbCommand.Parameters.Count = 0) Then cmCheckConstraints.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@DepreciationClassMethodID", DbType.Int64))

        cmCheckConstraints.SetParameter(0, roweaDepreciationClassMethod("DepreciationClassMethodID"))
        Dim eaDepreciationClassMethodCheckConstraintsReader As IDataReader = cmCheckConstraints.FetchData()

        If cmCheckConstraints.HasMoreRows Then
            eaDepreciationClassMethodCheckConstraintsReader.Close()
            Throw New eaDepreciationClassInvalidDeleteException(String.Format(resourceManager.GetString("del"), "eaDepreciationClass"))
        End If

        eaDepreciationClassMethodCheckConstraintsReader.Close()
    End Sub
    ''' <summary>
    ''' Resets IsModified after each row is saved.
    ''' </summary>
    Private Sub EndLevelEadepreciationclassmethod()
        IsModified = 0
    End Sub
    ''' <summary>
    ''' Builds one of three key-filtered queries. With maxRows 10 and startRow 0 it is TOP 10; with
    ''' startRow 20 it numbers rows by key and keeps numbers 21 to 30; with a negative maxRows it is
    ''' unpaged. It then opens the reader and copies the first row.
    ''' </summary>
    Private Sub ScanByDepreciationClassMethodID(ByVal startRow As Integer, ByVal maxRows As Integer)
        m_WhereString = " WHERE TM1.[DepreciationClassMethodID] = @DepreciationClassMethodID"
        If (maxRows >= 0) Then
            If (startRow = 0) Then
                scmdbuf = "SELECT TOP " & maxRows.ToString & "  " & m_SelectString36 + "  FROM [eaDepreciationClassMethod] TM1 WITH (NOLOCK)" & m_WhereString + " ORDER BY TM1.[DepreciationClassMethodID]"
            Else
                scmdbuf = " SELECT * FROM ( SELECT  " & m_SelectString36 + ", ROW_NUMBER() OVER  (  ORDER BY TM1.[DepreciationClassMethodID] ) AS DK_PAGENUM   FROM [eaDepreciationClassMethod] TM1 WITH (NOLOCK) " & m_WhereString + " ) AS DK_PAGE" & " WHERE DK_PAGENUM BETWEEN " & (startRow + 1).ToString & " AND " & (startRow + maxRows).ToString
            End If
        Else
            scmdbuf = "SELECT " & m_SelectString36 & " FROM [eaDepreciationClassMethod] TM1 WITH (NOLOCK)" & m_WhereString + " ORDER BY TM1.[DepreciationClassMethodID] "
        End If

        cmeaDepreciationClassMethodSelect4 = connDefault.GetCommand(scmdbuf, False)
        If (cmeaDepreciationClassMethodSelect4.IDbCommand.Parameters.Count = 0) Then cmeaDepreciationClassMethodSelect4.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@DepreciationClassMethodID", DbType.Int64))
        ' The key comes from roweaDepreciationClassMethod, which the caller must have set
        ' beforehand.
        cmeaDepreciationClassMethodSelect4.SetParameter(0, roweaDepreciationClassMethod("DepreciationClassMethodID"))

        eaDepreciationClassMethodSelect4 = cmeaDepreciationClassMethodSelect4.FetchData()
        ' Cleared so that ScanLoad alone decides, from HasMoreRows, whether the first position
        ' holds a row.
        RcdFound36 = 0
        ScanLoadEadepreciationclassmethod()

        LoadDataEadepreciationclassmethod(maxRows)
    End Sub
    ''' <summary>
    ''' Same query shapes and flow as the key scan, without the WHERE clause, so the whole table is
    ''' read in key order.
    ''' </summary>
    Private Sub ScanStartEadepreciationclassmethod(ByVal startRow As Integer, ByVal maxRows As Integer)
        m_WhereString = ""
        If (maxRows >= 0) Then
            If (startRow = 0) Then
                scmdbuf = "SELECT TOP " & maxRows.ToString & "  " & m_SelectString36 + "  FROM [eaDepreciationClassMethod] TM1 WITH (NOLOCK)" & m_WhereString + " ORDER BY TM1.[DepreciationClassMethodID]"
            Else
                scmdbuf = " SELECT * FROM ( SELECT  " & m_SelectString36 + ", ROW_NUMBER() OVER  (  ORDER BY TM1.[DepreciationClassMethodID] ) AS DK_PAGENUM   FROM [eaDepreciationClassMethod] TM1 WITH (NOLOCK) " & m_WhereString + " ) AS DK_PAGE" & " WHERE DK_PAGENUM BETWEEN " & (startRow + 1).ToString & " AND " & (startRow + maxRows).ToString
            End If
        Else
            scmdbuf = "SELECT " & m_SelectString36 & " FROM [eaDepreciationClassMethod] TM1 WITH (NOLOCK)" & m_WhereString + " ORDER BY TM1.[DepreciationClassMethodID] "
        End If

        cmeaDepreciationClassMethodSelect4 = connDefault.GetCommand(scmdbuf, False)
        eaDepreciationClassMethodSelect4 = cmeaDepreciationClassMethodSelect4.FetchData()
        RcdFound36 = 0
        ScanLoadEadepreciationclassmethod()
        LoadDataEadepreciationclassmethod(maxRows)

    End Sub
    ''' <summary>
    ''' Advances the reader, stores whether a row arrived in HasMoreRows, and copies that row into
    ''' the current row.
    ''' </summary>
    Private Sub ScanNextEadepreciationclassmethod()
        cmeaDepreciationClassMethodSelect4.HasMoreRows = eaDepreciationClassMethodSelect4.Read()
        RcdFound36 = 0
        ScanLoadEadepreciationclassmethod()
    End Sub
    ''' <summary>
    ''' Copies reader columns 0 and 1 into the current row and sets RcdFound36 to 1 when a row is
    ''' present; if not, the row is left as it was and the flag stays 0.
    ''' </summary>
    Private Sub ScanLoadEadepreciationclassmethod()
        Gx_mode = StatementType.Select
        If cmeaDepreciationClassMethodSelect4.HasMoreRows Then
            RcdFound36 = 1
            roweaDepreciationClassMethod("DepreciationClassMethodID") = dsDefault.Db.GetInt64(eaDepreciationClassMethodSelect4, 0)
            roweaDepreciationClassMethod("DepreciationClassMethodDescription") = dsDefault.Db.GetString(eaDepreciationClassMethodSelect4, 1)
        End If
    End Sub
    ''' <summary>
    ''' Closes the scan reader; every load path reaches this after its loop.
    ''' </summary>
    Private Sub ScanEndEadepreciationclassmethod()
        eaDepreciationClassMethodSelect4.Close()
    End Sub

    ''' <summary>
    ''' Raises the Updating event with the current row and Gx_mode just before the statement is
    ''' built.
    ''' </summary>
    Private Sub AfterConfirmEadepreciationclassmethod()
        OneaDepreciationClassMethodUpdating(New eaDepreciationClassMethodEventArgs(roweaDepreciationClassMethod, Gx_mode))
    End Sub
    ''' <summary>
    ''' Creates a detached row that the next read will fill; nothing is added to the table until
    ''' AddRow is called.
    ''' </summary>
    Private Sub CreateNewRowEadepreciationclassmethod()
        roweaDepreciationClassMethod = eaDepreciationClassMethodSet.eaDepreciationClassMethod.NeweaDepreciationClassMethodRow
    End Sub
    ''' <summary>
    ''' Prepares an empty current row and loads the requested page of the whole table between
    ''' BeginLoadData and EndLoadData.
    ''' </summary>
    Private Sub LoadChildEadepreciationclassmethod(ByVal startRow As Integer, ByVal maxRows As Integer)
        CreateNewRowEadepreciationclassmethod()
        Dim enforceVal As Boolean
        enforceVal = eaDepreciationClassMethodSet.EnforceConstraints
        ' BeginLoadData suspends notifications, index upkeep and constraints while rows are added;
        ' EndLoadData re-applies them and can throw if the loaded rows break a constraint. The
        ' saved EnforceConstraints value is restored afterwards.
        eaDepreciationClassMethodSet.eaDepreciationClassMethod.BeginLoadData()
        ScanStartEadepreciationclassmethod(startRow, maxRows)
        eaDepreciationClassMethodSet.eaDepreciationClassMethod.EndLoadData()
        eaDepreciationClassMethodSet.EnforceConstraints = enforceVal
    End Sub
    ''' <summary>
    ''' Loads rows from the open scan into the table until the reader runs out or loadCount reaches
    ''' maxRows, then closes the reader and points the current row at the last table row.
    ''' </summary>
    Private Sub LoadDataEadepreciationclassmethod(ByVal maxRows As Integer)
        Dim loadCount As Integer = 0
        If Not RcdFound36 = 0 Then
            ' Copies the current reader row again; the values are the same ones the scan start
            ' already wrote.
            ScanLoadEadepreciationclassmethod()
            ' A negative maxRows never equals loadCount, so all rows load; with maxRows 10 the
            ' loop stops after the tenth row. Each pass adds the row, creates a fresh one and
            ' advances the reader.
            Do While (RcdFound36 <> 0) AndAlso (Not (loadCount = maxRows))
                loadCount += 1
                LoadRowEadepreciationclassmethod()
                CreateNewRowEadepreciationclassmethod()
                ScanNextEadepreciationclassmethod()
            Loop
        End If
        ' After the loop the flag reflects the last read, which is 0 when the reader ran out, so
        ' it is set back to 1 when anything was loaded.
        If loadCount > 0 Then
            RcdFound36 = 1
        End If
        ScanEndEadepreciationclassmethod()

        ' Leaves the current row on the table's last row, which may be a row that was present
        ' before this load.
        If eaDepreciationClassMethodSet.eaDepreciationClassMethod.Count > 0 Then
            roweaDepreciationClassMethod = eaDepreciationClassMethodSet.eaDepreciationClassMethod(eaDepreciationClassMethodSet.eaDepreciationClassMethod.Count - 1)
        End If

    End Sub


    ''' <summary>
    ''' Runs the key scan between BeginLoadData and EndLoadData, restoring EnforceConstraints
    ''' afterwards, and then points the current row at the table's last row if there is one.
    ''' </summary>
    Private Sub LoadByDepreciationClassMethodID(ByVal startRow As Integer, ByVal maxRows As Integer)
        Dim enforceVal As Boolean
        enforceVal = eaDepreciationClassMethodSet.EnforceConstraints
        eaDepreciationClassMethodSet.eaDepreciationClassMethod.BeginLoadData()
        ScanByDepreciationClassMethodID(startRow, maxRows)
        eaDepreciationClassMethodSet.eaDepreciationClassMethod.EndLoadData()
        eaDepreciationClassMethodSet.EnforceConstraints = enforceVal
        If eaDepreciationClassMethodSet.eaDepreciationClassMethod.Count > 0 Then
            roweaDepreciationClassMethod = eaDepreciationClassMethodSet.eaDepreciationClassMethod(eaDepreciationClassMethodSet.eaDepreciationClassMethod.Count - 1)
        End If
    End Sub


    ''' <summary>
    ''' Appends the current row to the typed table.
    ''' </summary>
    Private Sub AddRowEadepreciationclassmethod()
        eaDepreciationClassMethodSet.eaDepreciationClassMethod.AddeaDepreciationClassMethodRow(roweaDepreciationClassMethod)
    End Sub

    ''' <summary>
    ''' Raises Updated only when at least one handler is attached.
    ''' </summary>
    Private Sub OneaDepreciationClassMethodUpdated(ByVal e As eaDepreciationClassMethodEventArgs)
        If Not eaDepreciationClassMethodUpdatedEvent Is Nothing Then
            RaiseEvent eaDepreciationClassMethodUpdated(Me, e)
        End If
    End Sub
    ''' <summary>
    ''' Raises Updating only when at least one handler is attached.
    ''' </summary>
    Private Sub OneaDepreciationClassMethodUpdating(ByVal e As eaDepreciationClassMethodEventArgs)
        If Not eaDepreciationClassMethodUpdatingEvent Is Nothing Then
            RaiseEvent eaDepreciationClassMethodUpdating(Me, e)
        End If
    End Sub
#End Region
#Region "Utility Methods"
    ''' <summary>
    ''' Disposes the DataStore built by InitializeMembers; every public operation calls this when it
    ''' finishes.
    ''' </summary>
    Protected Sub Cleanup()
        dsDefault.Dispose()
    End Sub
    ''' <summary>
    ''' Resets per-operation state: resource managers, counters, the SQL buffer, the delete flag and
    ''' the captured original description.
    ''' </summary>
    Private Sub Initialize()
        resourceManager = Deklarit.Utils.ResourceManager.Instance
        resourceManagerTables = New System.Resources.ResourceManager("Tables", System.Reflection.Assembly.GetExecutingAssembly())
        RcdFound36 = 0
        scmdbuf = ""
        recordCount = 0
        _Gxremove = False
        m__DepreciationClassMethodDescriptionOriginal = New Object()
        IsModified = 0
        m_WhereString = ""
        If (Me.Transaction Is Nothing) Then
            ' Takes the transaction stored in the thread's named data slot, so a transaction
            ' placed there is used without being passed in explicitly.
            Me.Transaction = CType(System.Threading.Thread.GetData(System.Threading.Thread.GetNamedDataSlot(DeklaritTransaction.TransactionSlotName)), IDbTransaction)
        End If
    End Sub
#End Region
#Region "EventArgs and Delegate"
    ''' <summary>
    ''' Event data carrying the row being saved and the statement type, Insert, Update or Delete,
    ''' that applies to it.
    ''' </summary>
    Public Class eaDepreciationClassMethodEventArgs
        Inherits EventArgs
        Public Sub New(ByVal row As eaDepreciationClassMethodDataSet.eaDepreciationClassMethodRow, ByVal statementType As StatementType)
            m_dataRow = row
            m_statementType = statementType
        End Sub
        Dim m_statementType As StatementType
        Public ReadOnly Property StatementType() As StatementType
            Get
                Return m_statementType
            End Get
        End Property
        Dim m_dataRow As eaDepreciationClassMethodDataSet.eaDepreciationClassMethodRow
        Public Property Row() As eaDepreciationClassMethodDataSet.eaDepreciationClassMethodRow
            Get
                Return m_dataRow
            End Get
            Set(ByVal Value As eaDepreciationClassMethodDataSet.eaDepreciationClassMethodRow)
                m_dataRow = Value
            End Set
        End Property
    End Class
    ''' <summary>
    ''' Thrown by the key-based Fill when no row has the requested key.
    ''' </summary>
    <Serializable()> _
    Public Class eaDepreciationClassMethodNotFoundException
        Inherits Deklarit.DataNotFoundException

        '''-------------------------------------------------------------------------
        '''Generated Exception Constructor
        '''-------------------------------------------------------------------------
        Public Sub New()
            MyBase.New()
        End Sub

        '''-------------------------------------------------------------------------
        '''Generated Exception Constructor
        '''-------------------------------------------------------------------------
        Public Sub New(ByVal message As String)
            MyBase.New(message)
        End Sub

        '''-------------------------------------------------------------------------
        '''Generated Exception Constructor
        '''-------------------------------------------------------------------------
        Public Sub New(ByVal message As String, ByVal inner As System.Exception)
            MyBase.New(message, inner)
        End Sub

        '''-------------------------------------------------------------------------
        '''Generated Exception Constructor
        '''-------------------------------------------------------------------------
        Protected Sub New(ByVal info As System.Runtime.Serialization.SerializationInfo, ByVal context As System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
        End Sub

    End Class

    ''' <summary>
    ''' Thrown by the concurrency check when the row is held by another transaction.
    ''' </summary>
    <Serializable()> _
    Public Class eaDepreciationClassMethodDataLockedException
        Inherits Deklarit.DataLockedException

        '''-------------------------------------------------------------------------
        '''Generated Exception Constructor
        '''-------------------------------------------------------------------------
        Public Sub New()
            MyBase.New()
        End Sub

        '''-------------------------------------------------------------------------
        '''Generated Exception Constructor
        '''-------------------------------------------------------------------------
        Public Sub New(ByVal message As String)
            MyBase.New(message)
        End Sub

        '''-------------------------------------------------------------------------
        '''Generated Exception Constructor
        '''-------------------------------------------------------------------------
        Public Sub New(ByVal message As String, ByVal inner As System.Exception)
            MyBase.New(message, inner)
        End Sub

        '''-------------------------------------------------------------------------
        '''Generated Exception Constructor
        '''-------------------------------------------------------------------------
        Protected Sub New(ByVal info As System.Runtime.Serialization.SerializationInfo, ByVal context As System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
        End Sub

    End Class

    ''' <summary>
    ''' Thrown by the concurrency check when the row is missing or its description no longer matches
    ''' the value originally read.
    ''' </summary>
    <Serializable()> _
    Public Class eaDepreciationClassMethodDataChangedException
        Inherits Deklarit.DataChangedException

        '''-------------------------------------------------------------------------
        '''Generated Exception Constructor
        '''-------------------------------------------------------------------------
        Public Sub New()
            MyBase.New()
        End Sub

        '''-------------------------------------------------------------------------
        '''Generated Exception Constructor
        '''-------------------------------------------------------------------------
        Public Sub New(ByVal message As String)
            MyBase.New(message)
        End Sub

        '''-------------------------------------------------------------------------
        '''Generated Exception Constructor
        '''-------------------------------------------------------------------------
        Public Sub New(ByVal message As String, ByVal inner As System.Exception)
            MyBase.New(message, inner)
        End Sub

        '''-------------------------------------------------------------------------
        '''Generated Exception Constructor
        '''-------------------------------------------------------------------------
        Protected Sub New(ByVal info As System.Runtime.Serialization.SerializationInfo, ByVal context As System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
        End Sub

    End Class

    ''' <summary>
    ''' Thrown when a delete fails because an eaDepreciationClass row still refers to the method.
    ''' </summary>
    <Serializable()> _
    Public Class eaDepreciationClassInvalidDeleteException
        Inherits Deklarit.InvalidDeleteException

        '''-------------------------------------------------------------------------
        '''Generated Exception Constructor
        '''-------------------------------------------------------------------------
        Public Sub New()
            MyBase.New()
        End Sub

        '''-------------------------------------------------------------------------
        '''Generated Exception Constructor
        '''-------------------------------------------------------------------------
        Public Sub New(ByVal message As String)
            MyBase.New(message)
        End Sub

        '''-------------------------------------------------------------------------
        '''Generated Exception Constructor
        '''-------------------------------------------------------------------------
        Public Sub New(ByVal message As String, ByVal inner As System.Exception)
            MyBase.New(message, inner)
        End Sub

        '''-------------------------------------------------------------------------
        '''Generated Exception Constructor
        '''-------------------------------------------------------------------------
        Protected Sub New(ByVal info As System.Runtime.Serialization.SerializationInfo, ByVal context As System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
        End Sub

    End Class

    ''' <summary>
    ''' Signature shared by the Updating and Updated events.
    ''' </summary>
    Public Delegate Sub eaDepreciationClassMethodUpdateEventHandler(ByVal sender As Object, ByVal e As eaDepreciationClassMethodEventArgs)
#End Region
End Class
