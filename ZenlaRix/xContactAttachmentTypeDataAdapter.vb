' Loads rows of the xAttachmentType table into a typed DataSet and writes changed rows back, while
' also acting as a plain IDataAdapter. Each public operation first calls InitializeMembers to
' build a fresh DataStore and reset per-call state, then gets a connection for the current
' transaction, and finally disposes the store through Cleanup. The methods pass their work to one
' another through instance fields: the target dataset, the cursor row, Gx_mode, RcdFound26 and the
' scan reader. Because of this, the query helpers only work after that setup and before Cleanup.
' Reads build SQL text for the whole table, for one key or for a page, and then copy each reader
' row into a cursor row that is appended to the table. Update checks each changed row against the
' database and raises Updating and Updated events around each statement, all inside one
' transaction.
Option Strict Off
Imports System
Imports System.Runtime.Serialization
Imports System.Data
Imports System.Text
Imports System.Data.Common
Imports System.Reflection
Imports System.Data.SqlClient
Imports System.Globalization

Imports Deklarit.Data

Imports Microsoft.VisualBasic

Public Class xContactAttachmentTypeDataAdapter
    Implements IDataAdapter

    Implements IxContactAttachmentTypeDataAdapter

    ''' <summary>
    ''' The dataset currently being filled or saved. Each public entry method points it at the
    ''' caller's set after InitializeMembers has replaced it with an empty one.
    ''' </summary>
    Private xContactAttachmentTypeSet As xContactAttachmentTypeDataSet
    ''' <summary>
    ''' Passed to GetReadWriteConnection by every fill, count and update. When it is still Nothing,
    ''' Initialize takes it from the thread's named data slot.
    ''' </summary>
    Private daCurrentTransaction As IDbTransaction

    ''' <summary>
    ''' Cursor row. During a scan it receives each reader row's columns before it is added to the
    ''' table. During Update it is the row being saved, or a detached clone of a deleted row's
    ''' original values.
    ''' </summary>
    Private rowxAttachmentType As xContactAttachmentTypeDataSet.xAttachmentTypeRow

    ''' <summary>
    ''' Set only by GetFillParameters. Once it is non-Nothing, Fill(dataSet) loads a single record
    ''' keyed by parameter 0 instead of the whole table.
    ''' </summary>
    Private fillDataParameters() As DbParameter

    ''' <summary>
    ''' Shared column list for the scan queries. Its order fixes reader index 0 as the key and 1 as
    ''' the description in ScanLoadXattachmenttype.
    ''' </summary>
    Private ReadOnly m_SelectString26 As String = "TM1.[AttachmentTypeID], TM1.[AttachmentTypeDescription]"

    Public Event xAttachmentTypeUpdated As xAttachmentTypeUpdateEventHandler
    Public Event xAttachmentTypeUpdating As xAttachmentTypeUpdateEventHandler

    ''' <summary>
    ''' Is 1 when the latest fetch or loaded batch produced a row and 0 otherwise.
    ''' FillByAttachmentTypeID turns it into its Boolean result.
    ''' </summary>
    Private RcdFound26 As Short
    Private IsModified As Short
    Private recordCount As Integer
    Private scmdbuf As String
    Private m_WhereString As String
    Private _Gxremove As Boolean
    Private dsDefault As DataStore
    ''' <summary>
    ''' The first manager supplies message templates (inex, lock, waschg, del, nulldset). The second
    ''' supplies the table display name that is inserted into them.
    ''' </summary>
    Private resourceManager, resourceManagerTables As Resources.ResourceManager
    Private connDefault As ReadWriteConnection
    Private cmxAttachmentTypeSelect1 As ReadWriteCommand
    Private xAttachmentTypeSelect1 As IDataReader
    Private cmxAttachmentTypeSelect4 As ReadWriteCommand
    Private xAttachmentTypeSelect4 As IDataReader
    ''' <summary>
    ''' Statement kind of the current row. ReadRowXattachmenttype derives it from RowState, the
    ''' Updating event reports it, and the concurrency check is skipped when it is Insert.
    ''' </summary>
    Private Gx_mode As StatementType
    Private sMode26 As StatementType
    ''' <summary>
    ''' Description value as originally loaded. It is compared with the database value to detect
    ''' concurrent edits.
    ''' </summary>
    Private m__AttachmentTypeDescriptionOriginal As Object

    ''' <summary>
    ''' Runs at the start of each operation. It creates a new empty dataset, resets per-call fields,
    ''' and opens a new DataStore that Cleanup later disposes.
    ''' </summary>
    Private Sub InitializeMembers()
        xContactAttachmentTypeSet = New xContactAttachmentTypeDataSet

        Me.Initialize()
        dsDefault = New DataStore(New SqlServer2005Handler, "System.Data.SqlClient", Configuration.ConnectionString, DeklaritTransaction.TransactionSlotName)
    End Sub

    ''' <summary>
    ''' Setting this before calling Fill or Update hands the given transaction to
    ''' GetReadWriteConnection for that operation.
    ''' </summary>
    Public Property Transaction() As IDbTransaction Implements IxContactAttachmentTypeDataAdapter.Transaction
        Get
            Return daCurrentTransaction
        End Get
        Set(ByVal Value As IDbTransaction)
            daCurrentTransaction = Value
        End Set
    End Property

    ''' <summary>
    ''' The setter ignores its value. Mapping is always reported as Passthrough.
    ''' </summary>
    Property MissingMappingAction() As MissingMappingAction Implements IDataAdapter.MissingMappingAction, IxContactAttachmentTypeDataAdapter.MissingMappingAction
        Get
            Return MissingMappingAction.Passthrough
        End Get
        Set(ByVal Value As MissingMappingAction)
        End Set
    End Property

    Property MissingSchemaAction() As MissingSchemaAction Implements IDataAdapter.MissingSchemaAction, IxContactAttachmentTypeDataAdapter.MissingSchemaAction
        Get
            Return MissingSchemaAction.Ignore
        End Get
        Set(ByVal Value As MissingSchemaAction)
        End Set
    End Property

    ''' <summary>
    ''' A new, empty collection is returned on each call, so mappings added to it are never kept.
    ''' </summary>
    ReadOnly Property TableMappings() As ITableMappingCollection Implements IDataAdapter.TableMappings, IxContactAttachmentTypeDataAdapter.TableMappings
        Get
            Return New DataTableMappingCollection()
        End Get
    End Property

    ''' <summary>
    ''' Does not query the database. It copies the tables already in dataSet into an array and
    ''' ignores schemaType. A set with no tables gives a zero-length array because ReDim to -1 makes
    ''' an empty array.
    ''' </summary>
    Public Overridable Function FillSchema(ByVal dataSet As DataSet, ByVal schemaType As SchemaType) As DataTable() Implements IDataAdapter.FillSchema, IxContactAttachmentTypeDataAdapter.FillSchema
        Dim dt() As DataTable
        ReDim dt(dataSet.Tables.Count - 1)
        dataSet.Tables.CopyTo(dt, 0)
        Return dt
    End Function

    ''' <summary>
    ''' Reads the key from the record's AttachmentTypeID column. A DBNull there fails the CLng
    ''' conversion before any query runs.
    ''' </summary>
    Public Overridable Overloads Function Fill(ByVal dataSet As xContactAttachmentTypeDataSet, ByVal dataRecord As IDataRecord) As Integer Implements IxContactAttachmentTypeDataAdapter.Fill
        Return Me.Fill(dataSet, CLng(dataRecord.Item("AttachmentTypeID")))
    End Function

    Public Overridable Overloads Function Fill(ByVal dataSet As xContactAttachmentTypeDataSet, ByVal dataRecord As DataRow) As Integer Implements IxContactAttachmentTypeDataAdapter.Fill
        Return Me.Fill(dataSet, CLng(dataRecord.Item("AttachmentTypeID")))
    End Function

    ''' <summary>
    ''' Loads exactly one key. It throws xAttachmentTypeNotFoundException when no row matches and
    ''' otherwise returns 0, not a row count.
    ''' </summary>
    Public Overridable Overloads Function Fill(ByVal dataSet As xContactAttachmentTypeDataSet, ByVal attachmentTypeID As Long) As Integer Implements IxContactAttachmentTypeDataAdapter.Fill
        If (Not Me.FillByAttachmentTypeID(dataSet, attachmentTypeID)) Then
            Throw New xAttachmentTypeNotFoundException(String.Format(CultureInfo.InvariantCulture, resourceManager.GetString("inex"), resourceManagerTables.GetString("xAttachmentType")))
        End If
        Return 0
    End Function

    ''' <summary>
    ''' If GetFillParameters has been called, the first parameter's Value is turned to text and
    ''' parsed as a Long, and that single record is loaded. Otherwise the whole table is read.
    ''' </summary>
    Public Overridable Overloads Function Fill(ByVal dataSet As xContactAttachmentTypeDataSet) As Integer Implements IxContactAttachmentTypeDataAdapter.Fill
        If (Not Me.fillDataParameters Is Nothing) Then
            Me.Fill(dataSet, Long.Parse(Me.fillDataParameters(0).Value.ToString))
        Else
            Try
                Me.InitializeMembers()
                connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)

                xContactAttachmentTypeSet = dataSet

                ' Start row 0 with maxRows -1 picks the unbounded query branch. The load loop
                ' never meets its row limit, because rowcnt never equals -1.
                LoadChildXattachmenttype(0, -1)

                ' Marks the loaded rows Unchanged, so a later Update on the same set does not
                ' write them back.
                dataSet.AcceptChanges()
            Finally
                Me.Cleanup()
            End Try
        End If
        Return 0
    End Function

    ''' <summary>
    ''' Seeds a detached cursor row with the key so ScanByAttachmentTypeID can bind it as the query
    ''' parameter. It returns True only when at least one row was loaded. RcdFound26 is read after
    ''' Cleanup because it is a plain field that outlives the DataStore.
    ''' </summary>
    Public Overridable Function FillByAttachmentTypeID(ByVal dataSet As xContactAttachmentTypeDataSet, ByVal attachmentTypeID As Long) As Boolean Implements IxContactAttachmentTypeDataAdapter.FillByAttachmentTypeID
        InitializeMembers()
        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)

        xContactAttachmentTypeSet = dataSet

        ' The new row is not in the table yet. The scan overwrites its columns, and
        ' LoadDataXattachmenttype adds it only if a row was fetched.
        rowxAttachmentType = xContactAttachmentTypeSet.xAttachmentType.NewxAttachmentTypeRow
        rowxAttachmentType.AttachmentTypeID = attachmentTypeID

        Try
            LoadByAttachmentTypeID(0, -1)

            dataSet.AcceptChanges()
        Finally
            Me.Cleanup()
        End Try

        If (RcdFound26 = 0) Then
            Return False
        Else
            Return True
        End If
    End Function

    ''' <summary>
    ''' A typed set is filled directly. Any other DataSet receives the rows by Merge from a
    ''' temporary typed set. Both paths return 0.
    ''' </summary>
    Public Overridable Overloads Function Fill(ByVal dataSet As DataSet) As Integer Implements IxContactAttachmentTypeDataAdapter.Fill, IDataAdapter.Fill
        xContactAttachmentTypeSet = TryCast(dataSet, xContactAttachmentTypeDataSet)
        If (Not xContactAttachmentTypeSet Is Nothing) Then
            Return Fill(xContactAttachmentTypeSet)
        Else
            xContactAttachmentTypeSet = New xContactAttachmentTypeDataSet()
            Fill(xContactAttachmentTypeSet)
            dataSet.Merge(xContactAttachmentTypeSet)

            Return 0
        End If
    End Function

    ''' <summary>
    ''' startRow is a zero-based offset and maxRows is the page size. For example, startRow 20 with
    ''' maxRows 10 yields ROW_NUMBER BETWEEN 21 AND 30. Loaded rows are added to what the set
    ''' already holds.
    ''' </summary>
    Public Overridable Function FillPage(ByVal dataSet As xContactAttachmentTypeDataSet, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer Implements IxContactAttachmentTypeDataAdapter.FillPage
        InitializeMembers()
        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)

        xContactAttachmentTypeSet = dataSet

        Try
            LoadChildXattachmenttype(startRow, maxRows)

            dataSet.AcceptChanges()
        Finally
            Me.Cleanup()
        End Try
        Return 0
    End Function

    ''' <summary>
    ''' Counts all rows of the table through a separate DataStore lifetime, and does not touch any
    ''' dataset.
    ''' </summary>
    Public Overridable Function GetRecordCount() As Integer Implements IxContactAttachmentTypeDataAdapter.GetRecordCount
        Dim iRecCount As Integer
        Try
            Me.InitializeMembers()
            iRecCount = GetInternalRecordCount()
        Finally
            Me.Cleanup()
        End Try
        Return iRecCount
    End Function

    Private Function GetInternalRecordCount() As Integer
        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)
        ' The connection is fetched here because GetRecordCount only calls InitializeMembers.
        ' NOLOCK makes SQL Server read without shared locks, so uncommitted rows can be counted.
        cmxAttachmentTypeSelect1 = connDefault.GetCommand("SELECT COUNT(*) FROM [xAttachmentType] WITH (NOLOCK) ", False)

        xAttachmentTypeSelect1 = cmxAttachmentTypeSelect1.FetchData
        If (xAttachmentTypeSelect1.IsDBNull(0)) Then
            recordCount = 0
        Else
            recordCount = xAttachmentTypeSelect1.GetInt32(0)
        End If

        xAttachmentTypeSelect1.Close()
        Return recordCount
    End Function

    ''' <summary>
    ''' Lazily builds one Int64 parameter named AttachmentTypeID with the SqlClient factory and
    ''' caches it. Callers set Value on the returned array itself. From then on, Fill(dataSet) runs
    ''' in single-record mode for the life of this instance.
    ''' </summary>
    Public Overridable Function GetFillParameters() As IDataParameter() Implements IDataAdapter.GetFillParameters, IxContactAttachmentTypeDataAdapter.GetFillParameters
        If (fillDataParameters Is Nothing) Then
            Dim factory As DbProviderFactory = DbProviderFactories.GetFactory("System.Data.SqlClient")
            Dim param As DbParameter = factory.CreateParameter

            param.ParameterName = "AttachmentTypeID"
            param.DbType = DbType.Int64
            fillDataParameters = New DbParameter() {param}
        End If
        Return fillDataParameters
    End Function


    ''' <summary>
    ''' CType throws for a DataSet that is not the typed set, while Nothing reaches the null check.
    ''' All row writes share one transaction begun on connDefault, so one failing row rolls back
    ''' every earlier write in the call. Returns 0.
    ''' </summary>
    Public Overridable Overloads Function Update(ByVal dataSet As DataSet) As Integer Implements IxContactAttachmentTypeDataAdapter.Update, IDataAdapter.Update
        Me.InitializeMembers()

        xContactAttachmentTypeSet = CType(dataSet, xContactAttachmentTypeDataSet)
        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)

        If Not xContactAttachmentTypeSet Is Nothing Then
            Try
                connDefault.BeginTransaction()
                Dim rowCursor As xContactAttachmentTypeDataSet.xAttachmentTypeRow

                For Each rowCursor In xContactAttachmentTypeSet.xAttachmentType


                    Me.rowxAttachmentType = rowCursor

                    ' Rows whose state IsRowChanged does not report as changed are skipped and
                    ' cause no SQL.
                    If (Deklarit.Data.Helpers.IsRowChanged(Me.rowxAttachmentType)) Then

                        ' Must run before choosing the action. It sets Gx_mode, captures the
                        ' original description, and for deleted rows swaps the cursor to a clone,
                        ' since a deleted row's current values cannot be read.
                        Me.ReadRowXattachmenttype()

                        ' Added rows are inserted, deleted rows go to Delete, and any other
                        ' changed row is updated.
                        If (Me.rowxAttachmentType.RowState = DataRowState.Added) Then
                            Me.InsertXattachmenttype()
                        Else

                            If (_Gxremove) Then

                                Me.Delete()
                            Else
                                Me.UpdateXattachmenttype()
                            End If
                        End If

                    End If

                Next

                connDefault.Commit()
                ' AcceptChanges runs only after Commit. If any statement throws, the rollback
                ' leaves row states as they were so the same set can be saved again.
                dataSet.AcceptChanges()

            Catch exc As Exception
                connDefault.Rollback()
                Throw exc
            Finally
                Me.Cleanup()
            End Try
        Else
            ' With no typed set, no transaction is started. The store is disposed before the
            ' ArgumentException is thrown.
            Me.Cleanup()
            Throw New ArgumentException(resourceManager.GetString("nulldset"))
        End If

        Return 0
    End Function

    Private Sub LoadRowXattachmenttype()
        Me.AddRowXattachmenttype()
    End Sub

    Private Sub ReadRowXattachmenttype()
        Gx_mode = Deklarit.Utils.Mode.FromRowState(rowxAttachmentType.RowState)

        ' An Added row has no Original version, so its current description is used. The
        ' concurrency check never runs for inserts anyway.
        If (Not rowxAttachmentType.RowState = DataRowState.Added) Then
            Me.m__AttachmentTypeDescriptionOriginal = Me.rowxAttachmentType("AttachmentTypeDescription", DataRowVersion.Original)
        Else
            Me.m__AttachmentTypeDescriptionOriginal = Me.rowxAttachmentType("AttachmentTypeDescription")
        End If

        _Gxremove = rowxAttachmentType.RowState = DataRowState.Deleted

        If (_Gxremove) Then
            ' The clone carries the deleted row's original values, so later reads of
            ' AttachmentTypeID on the cursor succeed.
            Me.rowxAttachmentType = CType(Deklarit.Utils.DataSetUtil.CloneOriginalDataRow(rowxAttachmentType), xContactAttachmentTypeDataSet.xAttachmentTypeRow)
        End If
    End Sub

    ''' <summary>
    ''' Looks up the cursor's key and, when found, overwrites the cursor's columns with the stored
    ''' values and sets RcdFound26 to 1. Otherwise RcdFound26 is set to 0 and the row is left
    ''' untouched.
    ''' </summary>
    Private Sub GetByPrimaryKey()
        Dim cmxAttachmentTypeSelect As ReadWriteCommand

        Dim xAttachmentTypeSelect As IDataReader

        cmxAttachmentTypeSelect = connDefault.GetCommand("SELECT [AttachmentTypeID], [AttachmentTypeDescription] FROM [xAttachmentType] WITH (NOLOCK) WHERE [AttachmentTypeID] = @AttachmentTypeID ", False)

        ' The parameter is added only when the command has none, so a command that already carries
        ' it is not given a second copy.
        If (cmxAttachmentTypeSelect.IDbCommand.Parameters.Count = 0) Then
            cmxAttachmentTypeSelect.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@AttachmentTypeID", DbType.Int64))
        End If
        cmxAttachmentTypeSelect.SetParameter(0, Me.rowxAttachmentType("AttachmentTypeID"))

        xAttachmentTypeSelect = cmxAttachmentTypeSelect.FetchData

        If (cmxAttachmentTypeSelect.HasMoreRows) Then
            Me.RcdFound26 = 1
            Me.rowxAttachmentType("AttachmentTypeID") = dsDefault.Db.GetInt64(xAttachmentTypeSelect, 0)
            Me.rowxAttachmentType("AttachmentTypeDescription") = dsDefault.Db.GetString(xAttachmentTypeSelect, 1)

            sMode26 = Gx_mode
            Gx_mode = StatementType.Select
            Gx_mode = sMode26
        Else
            Me.RcdFound26 = 0
        End If
        xAttachmentTypeSelect.Close()
    End Sub

    ''' <summary>
    ''' Rereads the stored row with UPDLOCK, which keeps the row locked until the transaction ends.
    ''' A lock reported by the command raises the locked exception. For example, if the description
    ''' was loaded as one value and another user saved a different one, the comparison fails and the
    ''' changed exception is raised.
    ''' </summary>
    Private Sub CheckOptimisticConcurrencyXattachmenttype()
        Dim cmxAttachmentTypeChk As ReadWriteCommand

        Dim xAttachmentTypeChk As IDataReader
        If (Not (Gx_mode = StatementType.Insert)) Then
            cmxAttachmentTypeChk = connDefault.GetCommand("SELECT [AttachmentTypeID], [AttachmentTypeDescription] FROM [xAttachmentType] WITH (UPDLOCK) WHERE [AttachmentTypeID] = @AttachmentTypeID ", False)

            If (cmxAttachmentTypeChk.IDbCommand.Parameters.Count = 0) Then
                cmxAttachmentTypeChk.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@AttachmentTypeID", DbType.Int64))
            End If
            cmxAttachmentTypeChk.SetParameter(0, Me.rowxAttachmentType("AttachmentTypeID"))

            xAttachmentTypeChk = cmxAttachmentTypeChk.FetchData

            If (cmxAttachmentTypeChk.Locked) Then
                xAttachmentTypeChk.Close()
                Throw New xAttachmentTypeDataLockedException(String.Format(CultureInfo.InvariantCulture, resourceManager.GetString("lock"), resourceManagerTables.GetString("xAttachmentType")))
            End If

            ' A row that no longer exists and a row whose description differs both raise the same
            ' changed exception.
            If (Not (cmxAttachmentTypeChk.HasMoreRows AndAlso Deklarit.Utils.StringUtil.ObjectStringEquals(Me.m__AttachmentTypeDescriptionOriginal, dsDefault.Db.GetString(xAttachmentTypeChk, 1)))) Then
                xAttachmentTypeChk.Close()
                Throw New xAttachmentTypeDataChangedException(String.Format(CultureInfo.InvariantCulture, resourceManager.GetString("waschg"), resourceManagerTables.GetString("xAttachmentType")))
            End If
            xAttachmentTypeChk.Close()
        End If
    End Sub

    ''' <summary>
    ''' The Updating event fires before the parameters are read from the row, so handlers may still
    ''' change the description that gets inserted.
    ''' </summary>
    Private Sub InsertXattachmenttype()
        CheckOptimisticConcurrencyXattachmenttype()
        AfterConfirmXattachmenttype()

        ' SCOPE_IDENTITY returns the identity created by this insert within the same scope. The
        ' description parameter is sized to 50 characters.
        Dim cmxAttachmentTypeInsert As ReadWriteCommand = connDefault.GetCommand("INSERT INTO [xAttachmentType] ([AttachmentTypeDescription]) VALUES (@AttachmentTypeDescription); SELECT SCOPE_IDENTITY()", False)

        Dim xAttachmentTypeInsert As IDataReader

        If (cmxAttachmentTypeInsert.IDbCommand.Parameters.Count = 0) Then
            cmxAttachmentTypeInsert.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@AttachmentTypeDescription", DbType.String, 50))
        End If
        cmxAttachmentTypeInsert.ErrorMask = cmxAttachmentTypeInsert.ErrorMask Or ErrorMask.DuplicateKey
        cmxAttachmentTypeInsert.SetParameter(0, Me.rowxAttachmentType("AttachmentTypeDescription"))

        xAttachmentTypeInsert = cmxAttachmentTypeInsert.FetchData()
        ' SCOPE_IDENTITY comes back as a decimal. It is converted to Int64 and written back, so
        ' the caller's row holds the database-assigned key.
        Me.rowxAttachmentType.AttachmentTypeID = Convert.ToInt64(xAttachmentTypeInsert.GetDecimal(0))
        xAttachmentTypeInsert.Close()

        OnxAttachmentTypeUpdated(New xAttachmentTypeEventArgs(Me.rowxAttachmentType, StatementType.Insert))

        EndLevelXattachmenttype()
    End Sub

    ''' <summary>
    ''' Writes only the description, matched by key, after the concurrency check and the Updating
    ''' event.
    ''' </summary>
    Private Sub UpdateXattachmenttype()
        CheckOptimisticConcurrencyXattachmenttype()
        AfterConfirmXattachmenttype()

        Dim cmxAttachmentTypeUpdate As ReadWriteCommand = connDefault.GetCommand("UPDATE [xAttachmentType] SET [AttachmentTypeDescription]=@AttachmentTypeDescription  WHERE [AttachmentTypeID] = @AttachmentTypeID", False)

        If (cmxAttachmentTypeUpdate.IDbCommand.Parameters.Count = 0) Then
            cmxAttachmentTypeUpdate.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@AttachmentTypeDescription", DbType.String, 50))
            cmxAttachmentTypeUpdate.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@AttachmentTypeID", DbType.Int64))
        End If
        cmxAttachmentTypeUpdate.SetParameter(0, Me.rowxAttachmentType("AttachmentTypeDescription"))
        cmxAttachmentTypeUpdate.SetParameter(1, Me.rowxAttachmentType("AttachmentTypeID"))
        cmxAttachmentTypeUpdate.ExecuteStmt()

        OnxAttachmentTypeUpdated(New xAttachmentTypeEventArgs(Me.rowxAttachmentType, StatementType.Update))

        EndLevelXattachmenttype()
    End Sub

    ''' <summary>
    ''' The mode is set to Delete before the check, so the concurrency check runs and the Updating
    ''' event reports a delete.
    ''' </summary>
    Private Sub Delete()
        Gx_mode = StatementType.Delete

        CheckOptimisticConcurrencyXattachmenttype()
        AfterConfirmXattachmenttype()

        Dim cmxAttachmentTypeDelete As ReadWriteCommand = connDefault.GetCommand("DELETE FROM [xAttachmentType]  WHERE [AttachmentTypeID] = @AttachmentTypeID", False)

        If (cmxAttachmentTypeDelete.IDbCommand.Parameters.Count = 0) Then
            cmxAttachmentTypeDelete.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@AttachmentTypeID", DbType.Int64))
        End If
        ' When the delete fails with a foreign-key error, the referencing tables are probed so a
        ' table-specific exception can be thrown.
        cmxAttachmentTypeDelete.ErrorMask = cmxAttachmentTypeDelete.ErrorMask Or ErrorMask.ConstraintError
        cmxAttachmentTypeDelete.SetParameter(0, Me.rowxAttachmentType("AttachmentTypeID"))
        cmxAttachmentTypeDelete.ExecuteStmt()

        If cmxAttachmentTypeDelete.ForeignKeyError Then
            CheckDeleteErrorsXattachmenttype()
        End If

        OnxAttachmentTypeUpdated(New xAttachmentTypeEventArgs(Me.rowxAttachmentType, StatementType.Delete))

        ' Mode is saved, forced to Delete around EndLevelXattachmenttype, and then restored.
        rowxAttachmentType.Delete()
        sMode26 = Gx_mode
        Gx_mode = StatementType.Delete

        EndLevelXattachmenttype()
        Gx_mode = sMode26
    End Sub

    ''' <summary>
    ''' Probes eaAssetAttachment first and then xAttachment. TOP 1 is enough because only the
    ''' existence of a referencing row matters, and the first hit throws the matching invalid-delete
    ''' exception.
    ''' </summary>
    Private Sub CheckDeleteErrorsXattachmenttype()
        Dim cmxAttachmentTypeCheck As ReadWriteCommand

        Dim cmxAttachmentCheck As ReadWriteCommand

        Dim xAttachmentTypeCheck As IDataReader
        Dim xAttachmentCheck As IDataReader

        cmxAttachmentTypeCheck = connDefault.GetCommand("SELECT TOP 1 [AssetAttachmentID] FROM [eaAssetAttachment] WITH (NOLOCK) WHERE [AttachmentTypeID] = @AttachmentTypeID ", False)

        If (cmxAttachmentTypeCheck.IDbCommand.Parameters.Count = 0) Then
            cmxAttachmentTypeCheck.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@AttachmentTypeID", DbType.Int64))
        End If
        cmxAttachmentTypeCheck.SetParameter(0, Me.rowxAttachmentType("AttachmentTypeID"))
        xAttachmentTypeCheck = cmxAttachmentTypeCheck.FetchData

        If (cmxAttachmentTypeCheck.HasMoreRows) Then
            xAttachmentTypeCheck.Close()
            Throw New eaAssetAttachmentInvalidDeleteException(String.Format(resourceManager.GetString("del"), "eaAssetAttachment"))
        End If

        xAttachmentTypeCheck.Close()

        cmxAttachmentCheck = connDefault.GetCommand("SELECT TOP 1 [AttachmentID] FROM [xAttachment] WITH (NOLOCK) WHERE [AttachmentTypeID] = @AttachmentTypeID ", False)

        If (cmxAttachmentCheck.IDbCommand.Parameters.Count = 0) Then
            cmxAttachmentCheck.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@AttachmentTypeID", DbType.Int64))
        End If
        cmxAttachmentCheck.SetParameter(0, Me.rowxAttachmentType("AttachmentTypeID"))
        xAttachmentCheck = cmxAttachmentCheck.FetchData

        If (cmxAttachmentCheck.HasMoreRows) Then
            xAttachmentCheck.Close()
            Throw New xAttachmentInvalidDeleteException(String.Format(resourceManager.GetString("del"), "xAttachment"))
        End If

        xAttachmentCheck.Close()
    End Sub

    ''' <summary>
    ''' Clears the modified flag once a row's statement has finished.
    ''' </summary>
    Private Sub EndLevelXattachmenttype()
        IsModified = 0

    End Sub

    ''' <summary>
    ''' Uses the same three query shapes as ScanStartXattachmenttype but filters by the key already
    ''' stored in the cursor row.
    ''' </summary>
    Private Sub ScanByAttachmentTypeID(ByVal startRow As Integer, ByVal maxRows As Integer)

        m_WhereString = " WHERE TM1.[AttachmentTypeID] = @AttachmentTypeID"


        ' A negative maxRows returns every row. startRow 0 uses TOP maxRows, so maxRows 5 gives
        ' SELECT TOP 5 and maxRows 0 gives no rows. Any other start uses a ROW_NUMBER window
        ' ordered by key.
        If (maxRows >= 0) Then
            If startRow = 0 Then
                scmdbuf = "SELECT TOP " & maxRows.ToString & "  " & m_SelectString26 & "  FROM [xAttachmentType] TM1 WITH (NOLOCK)" + m_WhereString + " ORDER BY TM1.[AttachmentTypeID]"
            Else
                scmdbuf = " SELECT * FROM ( SELECT  " & m_SelectString26 & ", ROW_NUMBER() OVER  (  ORDER BY TM1.[AttachmentTypeID] ) AS DK_PAGENUM   FROM [xAttachmentType] TM1 WITH (NOLOCK) " + m_WhereString + " ) AS DK_PAGE WHERE DK_PAGENUM BETWEEN " & (startRow + 1).ToString & " AND " & (startRow + maxRows).ToString
            End If
        Else
            scmdbuf = "SELECT " & m_SelectString26 & " FROM [xAttachmentType] TM1 WITH (NOLOCK)" + m_WhereString + " ORDER BY TM1.[AttachmentTypeID] "
        End If

        cmxAttachmentTypeSelect4 = connDefault.GetCommand(scmdbuf, False)
        If (cmxAttachmentTypeSelect4.IDbCommand.Parameters.Count = 0) Then
            cmxAttachmentTypeSelect4.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@AttachmentTypeID", DbType.Int64))
        End If
        cmxAttachmentTypeSelect4.SetParameter(0, Me.rowxAttachmentType("AttachmentTypeID"))

        xAttachmentTypeSelect4 = cmxAttachmentTypeSelect4.FetchData

        ' RcdFound26 is reset so ScanLoadXattachmenttype can set it from whether the first fetch
        ' returned a row.
        RcdFound26 = 0
        Me.ScanLoadXattachmenttype()

        LoadDataXattachmenttype(maxRows)
    End Sub

    ''' <summary>
    ''' Builds the unfiltered query, so no parameter is bound. Its paging rules match
    ''' ScanByAttachmentTypeID.
    ''' </summary>
    Private Sub ScanStartXattachmenttype(ByVal startRow As Integer, ByVal maxRows As Integer)
        m_WhereString = ""

        If (maxRows >= 0) Then
            If startRow = 0 Then
                scmdbuf = "SELECT TOP " & maxRows.ToString & "  " & m_SelectString26 & "  FROM [xAttachmentType] TM1 WITH (NOLOCK)" + m_WhereString + " ORDER BY TM1.[AttachmentTypeID]"
            Else
                scmdbuf = " SELECT * FROM ( SELECT  " & m_SelectString26 & ", ROW_NUMBER() OVER  (  ORDER BY TM1.[AttachmentTypeID] ) AS DK_PAGENUM   FROM [xAttachmentType] TM1 WITH (NOLOCK) " + m_WhereString + " ) AS DK_PAGE WHERE DK_PAGENUM BETWEEN " & (startRow + 1).ToString & " AND " & (startRow + maxRows).ToString
            End If
        Else
            scmdbuf = "SELECT " & m_SelectString26 & " FROM [xAttachmentType] TM1 WITH (NOLOCK)" + m_WhereString + " ORDER BY TM1.[AttachmentTypeID] "
        End If

        cmxAttachmentTypeSelect4 = connDefault.GetCommand(scmdbuf, False)

        xAttachmentTypeSelect4 = cmxAttachmentTypeSelect4.FetchData

        RcdFound26 = 0
        Me.ScanLoadXattachmenttype()

        LoadDataXattachmenttype(maxRows)
    End Sub

    ''' <summary>
    ''' Advances the shared reader, records whether a row was read, and copies that row into the
    ''' fresh cursor.
    ''' </summary>
    Private Sub ScanNextXattachmenttype()
        cmxAttachmentTypeSelect4.HasMoreRows = xAttachmentTypeSelect4.Read

        RcdFound26 = 0

        Me.ScanLoadXattachmenttype()
    End Sub

    ''' <summary>
    ''' Copies columns only when a row is present. At end of data the cursor is left as is and
    ''' RcdFound26 stays 0.
    ''' </summary>
    Private Sub ScanLoadXattachmenttype()
        Gx_mode = StatementType.Select

        If (cmxAttachmentTypeSelect4.HasMoreRows) Then
            RcdFound26 = 1

            Me.rowxAttachmentType("AttachmentTypeID") = dsDefault.Db.GetInt64(xAttachmentTypeSelect4, 0)
            Me.rowxAttachmentType("AttachmentTypeDescription") = dsDefault.Db.GetString(xAttachmentTypeSelect4, 1)
        End If
    End Sub

    Private Sub ScanEndXattachmenttype()
        xAttachmentTypeSelect4.Close()
    End Sub

    Private Sub AfterConfirmXattachmenttype()
        OnxAttachmentTypeUpdating(New xAttachmentTypeEventArgs(Me.rowxAttachmentType, Gx_mode))
    End Sub

    Private Sub CreateNewRowXattachmenttype()
        Me.rowxAttachmentType = xContactAttachmentTypeSet.xAttachmentType.NewxAttachmentTypeRow
    End Sub

    ''' <summary>
    ''' Starts with a fresh cursor row. BeginLoadData and EndLoadData bracket the whole scan so the
    ''' table suspends notifications, index upkeep and constraints while rows are appended.
    ''' </summary>
    Private Sub LoadChildXattachmenttype(ByVal startRow As Integer, ByVal maxRows As Integer)
        Me.CreateNewRowXattachmenttype()

        Dim oldEnforceConstraints As Boolean = xContactAttachmentTypeSet.EnforceConstraints

        xContactAttachmentTypeSet.xAttachmentType.BeginLoadData()
        Me.ScanStartXattachmenttype(startRow, maxRows)
        xContactAttachmentTypeSet.xAttachmentType.EndLoadData()

        xContactAttachmentTypeSet.EnforceConstraints = oldEnforceConstraints
    End Sub

    ''' <summary>
    ''' Each pass appends the filled cursor, creates a new cursor and advances the reader. It stops
    ''' at end of data or when rowcnt reaches maxRows. For example, with maxRows 3 and TOP 3
    ''' returning three rows, the third pass ends the loop. The final cursor row, never filled,
    ''' stays detached.
    ''' </summary>
    Private Sub LoadDataXattachmenttype(ByVal maxRows As Integer)
        Dim rowcnt As Integer = 0

        If (Not (Me.RcdFound26 = 0)) Then
            Me.ScanLoadXattachmenttype()

            Do While (Not (Me.RcdFound26 = 0)) AndAlso (Not (rowcnt = maxRows))
                rowcnt = rowcnt + 1
                Me.LoadRowXattachmenttype()
                Me.CreateNewRowXattachmenttype()
                Me.ScanNextXattachmenttype()
            Loop
        End If

        ' Exhausting the reader leaves RcdFound26 at 0. This restores 1 when anything was loaded,
        ' which FillByAttachmentTypeID relies on for its result.
        If (rowcnt > 0) Then
            Me.RcdFound26 = 1
        End If
        Me.ScanEndXattachmenttype()

        ' Points the cursor at the table's last row, which may predate this fill when the set
        ' already held rows.
        If xContactAttachmentTypeSet.xAttachmentType.Count > 0 Then
            Me.rowxAttachmentType = xContactAttachmentTypeSet.xAttachmentType.Item(xContactAttachmentTypeSet.xAttachmentType.Count - 1)
        End If
    End Sub

    ''' <summary>
    ''' Unlike LoadChildXattachmenttype, this creates no new cursor, because the key-seeded row from
    ''' FillByAttachmentTypeID must reach the query.
    ''' </summary>
    Private Sub LoadByAttachmentTypeID(ByVal startRow As Integer, ByVal maxRows As Integer)

        Dim oldEnforceConstraints As Boolean = xContactAttachmentTypeSet.EnforceConstraints

        xContactAttachmentTypeSet.xAttachmentType.BeginLoadData()
        Me.ScanByAttachmentTypeID(startRow, maxRows)
        xContactAttachmentTypeSet.xAttachmentType.EndLoadData()

        xContactAttachmentTypeSet.EnforceConstraints = oldEnforceConstraints

        If xContactAttachmentTypeSet.xAttachmentType.Count > 0 Then
            Me.rowxAttachmentType = xContactAttachmentTypeSet.xAttachmentType.Item(xContactAttachmentTypeSet.xAttachmentType.Count - 1)
        End If
    End Sub

    ''' <summary>
    ''' Attaches the cursor row to the table, so a new cursor has to be created before the next row
    ''' is read.
    ''' </summary>
    Private Sub AddRowXattachmenttype()
        xContactAttachmentTypeSet.xAttachmentType.AddxAttachmentTypeRow(rowxAttachmentType)
    End Sub

    Private Sub OnxAttachmentTypeUpdated(ByVal e As xAttachmentTypeEventArgs)

        If Not xAttachmentTypeUpdatedEvent Is Nothing Then
            RaiseEvent xAttachmentTypeUpdated(Me, e)
        End If
    End Sub
    Private Sub OnxAttachmentTypeUpdating(ByVal e As xAttachmentTypeEventArgs)

        If Not xAttachmentTypeUpdatingEvent Is Nothing Then
            RaiseEvent xAttachmentTypeUpdating(Me, e)
        End If
    End Sub

    ''' <summary>
    ''' Disposes the DataStore made by InitializeMembers. The fill, count and update paths call it
    ''' in Finally.
    ''' </summary>
    Protected Sub Cleanup()
        dsDefault.Dispose()
    End Sub

    ''' <summary>
    ''' Resets per-call fields. If no transaction was set, it reads one from the thread's named data
    ''' slot, so code sharing a thread can pass a transaction without the property.
    ''' </summary>
    Private Sub Initialize()


        resourceManager = Deklarit.Utils.ResourceManager.Instance

        resourceManagerTables = New Resources.ResourceManager("Tables", System.Reflection.Assembly.GetExecutingAssembly)
        Me.RcdFound26 = 0

        scmdbuf = ""
        recordCount = 0
        _Gxremove = False

        Me.m__AttachmentTypeDescriptionOriginal = New Object()
        IsModified = 0
        m_WhereString = ""

        If (Transaction Is Nothing) Then
            Transaction = CType(System.Threading.Thread.GetData( _
                   System.Threading.Thread.GetNamedDataSlot(DeklaritTransaction.TransactionSlotName)), IDbTransaction)
        End If

    End Sub

    ''' <summary>
    ''' Carries the affected row and its statement kind to Updating and Updated handlers. The row is
    ''' the same object used for the SQL, so changes made during Updating reach the statement.
    ''' </summary>
    Public Class xAttachmentTypeEventArgs
        Inherits EventArgs

        Private m_statementType As StatementType
        Private m_dataRow As xContactAttachmentTypeDataSet.xAttachmentTypeRow

        Sub New(ByVal row As xContactAttachmentTypeDataSet.xAttachmentTypeRow, ByVal statementType As StatementType)
            m_dataRow = row
            m_statementType = statementType
        End Sub

        Public ReadOnly Property StatementType() As StatementType
            Get
                Return m_statementType
            End Get
        End Property

        Public Property Row() As xContactAttachmentTypeDataSet.xAttachmentTypeRow
            Get
                Return m_dataRow
            End Get
            Set(ByVal value As xContactAttachmentTypeDataSet.xAttachmentTypeRow)
                m_dataRow = value
            End Set
        End Property
    End Class

    Public Delegate Sub xAttachmentTypeUpdateEventHandler(ByVal sender As Object, _
          ByVal e As xAttachmentTypeEventArgs)

    ''' <summary>
    ''' Raised by Fill with a key when no row matches. It has the usual four constructors, including
    ''' the serialization constructor.
    ''' </summary>
    <Serializable()> Public Class xAttachmentTypeNotFoundException
        Inherits Deklarit.DataNotFoundException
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
    ''' Raised when the locking reread reports the row as locked.
    ''' </summary>
    <Serializable()> Public Class xAttachmentTypeDataLockedException
        Inherits Deklarit.DataLockedException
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
    ''' Raised when the stored row is gone or its description no longer matches the value first
    ''' loaded.
    ''' </summary>
    <Serializable()> Public Class xAttachmentTypeDataChangedException
        Inherits Deklarit.DataChangedException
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
    ''' Raised when a delete fails because an eaAssetAttachment row still refers to the type.
    ''' </summary>
    <Serializable()> Public Class eaAssetAttachmentInvalidDeleteException
        Inherits Deklarit.InvalidDeleteException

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
    ''' Raised when a delete fails because an xAttachment row still refers to the type.
    ''' </summary>
    <Serializable()> Public Class xAttachmentInvalidDeleteException
        Inherits Deklarit.InvalidDeleteException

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
End Class
