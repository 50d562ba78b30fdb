Option Strict On
Option Explicit On 

Imports System
Imports System.Data
Imports System.Data.Common
Imports System.Configuration
Imports System.Globalization
Imports System.Resources
Imports System.Runtime.Serialization
Imports Deklarit.Data
Imports Deklarit.Utils


''' <summary>
''' Data adapter for the xErrorLogging table (one error log per row), implementing IDataAdapter.
''' Every public call builds its own DataStore in InitializeMembers and disposes it in Cleanup. The
''' instance keeps per-call state in fields (rowxErrorLogging, Gx_mode, the captured originals), so
''' one instance must not run two calls at once.
''' </summary>
Public Class xErrorLoggingDataAdapter
    Implements System.Data.IDataAdapter
    Implements IxErrorLoggingDataAdapter

#Region "class members"

    'data sets for result of select statements
    Private xErrorLoggingSet As xErrorLoggingDataSet

    'member variables
    Private daCurrentTransaction As IDbTransaction

    Private rowxErrorLogging As xErrorLoggingDataSet.xErrorLoggingRow

    'array containing parameters of fill method
    Private fillDataParameters As DbParameter()

    'command strings
    Private ReadOnly m_SelectString111 As String

    'member variables
    Private RcdFound111 As Short
    Private IsModified As Short
    Private recordCount As Integer
    Private scmdbuf As String

    Private m_WhereString As String

    'buffered record down/sys
    Private _Gxremove As Boolean


    'data store member variables
    Private dsDefault As DataStore


    ' resources
    Private resourceManager As System.Resources.ResourceManager
    Private resourceManagerTables As System.Resources.ResourceManager

    ' class wrapper member variables
    Private connDefault As ReadWriteConnection

    Private cmxErrorLoggingSelect1 As ReadWriteCommand
    Private xErrorLoggingSelect1 As IDataReader

    Private cmxErrorLoggingSelect2 As ReadWriteCommand
    Private xErrorLoggingSelect2 As IDataReader

    Private cmxErrorLoggingSelect3 As ReadWriteCommand
    Private xErrorLoggingSelect3 As IDataReader

    Private Gx_mode As System.Data.StatementType
    Private sMode111 As System.Data.StatementType

    Private m__LogDateOriginal As Object
    Private m__LogDescriptionOriginal As Object
    Private m__UserIDOriginal As Object

#End Region

#Region "constructor"
    Public Sub New()
        MyBase.New()
        ' This column order fixes the reader indexes used in ScanLoadXerrorlogging: LogId at 0
        ' through UserID at 3.
        m_SelectString111 = "TM1.[LogId], TM1.[LogDate], TM1.[LogDescription], TM1.[UserID]"

    End Sub

    Private Sub InitializeMembers()
        xErrorLoggingSet = New xErrorLoggingDataSet()
        Initialize()
        ' A new DataStore is built for every call, and Cleanup disposes it, so no connection
        ' outlives a public method.
        dsDefault = New DataStore(New SqlServer2005Handler(), "System.Data.SqlClient", Configuration.ConnectionString, DeklaritTransaction.TransactionSlotName)
    End Sub

#End Region

    Public Property Transaction() As System.Data.IDbTransaction Implements IxErrorLoggingDataAdapter.Transaction
        Get
            Return daCurrentTransaction
        End Get

        Set(ByVal Value As System.Data.IDbTransaction)
            daCurrentTransaction = Value
        End Set
    End Property


#Region "IDataAdapter interface"

#Region "properties"

    ''' <summary>
    ''' Always Passthrough, and the setter discards its value.
    ''' </summary>
    Public Property MissingMappingAction() As System.Data.MissingMappingAction Implements IDataAdapter.MissingMappingAction, IxErrorLoggingDataAdapter.MissingMappingAction
        Get
            Return System.Data.MissingMappingAction.Passthrough
        End Get
        Set(ByVal Value As System.Data.MissingMappingAction)

        End Set
    End Property

    ''' <summary>
    ''' Always Ignore, and the setter discards its value.
    ''' </summary>
    Public Property MissingSchemaAction() As System.Data.MissingSchemaAction Implements IDataAdapter.MissingSchemaAction, IxErrorLoggingDataAdapter.MissingSchemaAction
        Get
            Return System.Data.MissingSchemaAction.Ignore
        End Get
        Set(ByVal Value As System.Data.MissingSchemaAction)

        End Set
    End Property

    ''' <summary>
    ''' A new empty collection is returned on every call, so mappings added to it are not kept.
    ''' </summary>
    Public ReadOnly Property TableMappings() As System.Data.ITableMappingCollection Implements IDataAdapter.TableMappings, IxErrorLoggingDataAdapter.TableMappings
        Get
            Return New DataTableMappingCollection()
        End Get
    End Property

#End Region

#Region "API"

    ''' <summary>
    ''' Returns the tables already in the dataset. schemaType isn't used and nothing is read from
    ''' the database.
    ''' </summary>
    Public Overridable Function FillSchema(ByVal dataSet As DataSet, ByVal schemaType As System.Data.SchemaType) As System.Data.DataTable() Implements System.Data.IDataAdapter.FillSchema, IxErrorLoggingDataAdapter.FillSchema

        Dim tables(dataSet.Tables.Count - 1) As System.Data.DataTable

        dataSet.Tables.CopyTo(tables, 0)

        Return tables

    End Function

#Region "Fill"

    ''' <summary>
    ''' LogId must be present and convertible to Int64. DBNull makes the conversion throw
    ''' InvalidCastException.
    ''' </summary>
    Public Overridable Function Fill(ByVal dataSet As xErrorLoggingDataSet, ByVal dataRecord As System.Data.IDataRecord) As Integer Implements IxErrorLoggingDataAdapter.Fill


        Return Fill(dataSet, CLng(dataRecord("LogId")))


    End Function

    ''' <summary>
    ''' LogId must be present and convertible to Int64. DBNull makes the conversion throw
    ''' InvalidCastException.
    ''' </summary>
    Public Overridable Function Fill(ByVal dataSet As xErrorLoggingDataSet, ByVal dataRecord As System.Data.DataRow) As Integer Implements IxErrorLoggingDataAdapter.Fill


        Return Fill(dataSet, CLng(dataRecord("LogId")))


    End Function

    Public Overridable Function Fill(ByVal dataSet As xErrorLoggingDataSet, ByVal logId As Int64) As Integer Implements IxErrorLoggingDataAdapter.Fill


        If Not FillByLogId(dataSet, logId) Then
            ' When nothing is found, this overload throws. FillByLogId returns False instead.
            Throw New xErrorLoggingNotFoundException(String.Format(CultureInfo.InvariantCulture, resourceManager.GetString("inex"), New String() {resourceManagerTables.GetString("xErrorLogging")}))
        End If

        ' Always returns 0, not the number of rows loaded. The other Fill methods do the same.
        Return 0

    End Function


    Public Overridable Function Fill(ByVal dataSet As xErrorLoggingDataSet) As Integer Implements IxErrorLoggingDataAdapter.Fill


        ' Once GetFillParameters has been called, this overload always loads the single row whose
        ' key is in the parameters' Value, and it throws xErrorLoggingNotFoundException when there
        ' is none.
        If (Not (fillDataParameters) Is Nothing) Then
            Return Fill(dataSet, Int64.Parse(fillDataParameters(0).Value.ToString()))
        End If

        Try

            InitializeMembers()

            connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)
            xErrorLoggingSet = dataSet

            LoadChildXerrorlogging(0, -1)

            dataSet.AcceptChanges()
        Finally
            Cleanup()
        End Try

        Return 0

    End Function

    ''' <summary>
    ''' Returns Boolean, where Fill with the same arguments returns Integer: False when no row has
    ''' this key.
    ''' </summary>
    Public Overridable Function FillByLogId(ByVal dataSet As xErrorLoggingDataSet, ByVal logId As Int64) As Boolean Implements IxErrorLoggingDataAdapter.FillByLogId


        InitializeMembers()

        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)
        xErrorLoggingSet = dataSet

        ' The unattached row carries the key that ScanByLogId binds as its parameter. The first
        ' result record then overwrites it and it is added to the table.
        rowxErrorLogging = xErrorLoggingSet.xErrorLogging.NewxErrorLoggingRow
        rowxErrorLogging.LogId = logId

        Try
            LoadByLogId(0, -1)

            dataSet.AcceptChanges()
        Finally
            Cleanup()
        End Try

        If (RcdFound111 = 0) Then
            Return False
        End If

        Return True

    End Function

    Public Overridable Function FillByUserID(ByVal dataSet As xErrorLoggingDataSet, ByVal userID As Int64) As Integer Implements IxErrorLoggingDataAdapter.FillByUserID


        InitializeMembers()

        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)
        xErrorLoggingSet = dataSet

        ' The unattached row carries the UserID that ScanByUserID binds. It becomes the first loaded
        ' row.
        rowxErrorLogging = xErrorLoggingSet.xErrorLogging.NewxErrorLoggingRow
        rowxErrorLogging.UserID = userID

        Try
            LoadByUserID(0, -1)

            dataSet.AcceptChanges()
        Finally
            Cleanup()
        End Try

        Return 0

    End Function

    Public Overridable Function FillPageByUserID(ByVal dataSet As xErrorLoggingDataSet, ByVal userID As Int64, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer Implements IxErrorLoggingDataAdapter.FillPageByUserID


        InitializeMembers()

        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)
        xErrorLoggingSet = dataSet

        rowxErrorLogging = xErrorLoggingSet.xErrorLogging.NewxErrorLoggingRow
        rowxErrorLogging.UserID = userID

        Try
            LoadByUserID(startRow, maxRows)

            dataSet.AcceptChanges()
        Finally
            Cleanup()
        End Try

        Return 0

    End Function

    Public Overridable Function GetRecordCountByUserID(ByVal userID As Int64) As Integer Implements IxErrorLoggingDataAdapter.GetRecordCountByUserID


        Try

            InitializeMembers()
            GetRecordCountByUserID = GetInternalRecordCountByUserID(userID)
        Finally
            Cleanup()
        End Try

    End Function


    Private Function GetInternalRecordCountByUserID(ByVal userID As Int64) As Integer


        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)

        ' NOLOCK reads uncommitted data, so the count can include rows of transactions that are not
        ' yet committed or are later rolled back. COUNT(*) yields an int, read with GetInt32.
        cmxErrorLoggingSelect1 = connDefault.GetCommand("SELECT COUNT(*) FROM [xErrorLogging] WITH (NOLOCK) " & "WHERE [UserID] = @UserID ", False)
        If cmxErrorLoggingSelect1.IDbCommand.Parameters.Count = 0 Then
            cmxErrorLoggingSelect1.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@UserID", System.Data.DbType.Int64))
        End If
        cmxErrorLoggingSelect1.SetParameter(0, userID)

        xErrorLoggingSelect1 = cmxErrorLoggingSelect1.FetchData()

        If xErrorLoggingSelect1.IsDBNull(0) Then
            recordCount = 0
        Else
            recordCount = xErrorLoggingSelect1.GetInt32(0)
        End If

        xErrorLoggingSelect1.Close()

        Return recordCount

    End Function

    ''' <summary>
    ''' The IDataAdapter entry point. A DataSet of another type is filled through a new
    ''' xErrorLoggingDataSet that is then merged into it.
    ''' </summary>
    Public Overridable Function Fill(ByVal dataSet As System.Data.DataSet) As Integer Implements System.Data.IDataAdapter.Fill, IxErrorLoggingDataAdapter.Fill

        xErrorLoggingSet = TryCast(dataSet, xErrorLoggingDataSet)

        If Not xErrorLoggingSet Is Nothing Then
            Return Fill(xErrorLoggingSet)
        Else
            xErrorLoggingSet = New xErrorLoggingDataSet()
            Fill(xErrorLoggingSet)
            dataSet.Merge(xErrorLoggingSet)
            Return 0
        End If

    End Function

    Public Overridable Function FillPage(ByVal dataSet As xErrorLoggingDataSet, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer Implements IxErrorLoggingDataAdapter.FillPage

        InitializeMembers()

        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)
        xErrorLoggingSet = dataSet
        Try
            LoadChildXerrorlogging(startRow, maxRows)

            dataSet.AcceptChanges()
        Finally
            Cleanup()
        End Try

        Return 0

    End Function

    Public Overridable Function GetRecordCount() As Integer Implements IxErrorLoggingDataAdapter.GetRecordCount


        Try

            InitializeMembers()
            GetRecordCount = GetInternalRecordCount()
        Finally
            Cleanup()
        End Try

    End Function


    Private Function GetInternalRecordCount() As Integer


        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)

        cmxErrorLoggingSelect2 = connDefault.GetCommand("SELECT COUNT(*) FROM [xErrorLogging] WITH (NOLOCK) ", False)

        xErrorLoggingSelect2 = cmxErrorLoggingSelect2.FetchData()

        If xErrorLoggingSelect2.IsDBNull(0) Then
            recordCount = 0
        Else
            recordCount = xErrorLoggingSelect2.GetInt32(0)
        End If

        xErrorLoggingSelect2.Close()

        Return recordCount

    End Function
#End Region

    ''' <summary>
    ''' The array is created once per adapter and kept. Fill reads this same array, so setting Value
    ''' on its item switches Fill(xErrorLoggingDataSet) to loading one row.
    ''' </summary>
    Public Overridable Function GetFillParameters() As System.Data.IDataParameter() Implements IDataAdapter.GetFillParameters, IxErrorLoggingDataAdapter.GetFillParameters


        If (fillDataParameters Is Nothing) Then

            Dim bFact As DbProviderFactory = DbProviderFactories.GetFactory("System.Data.SqlClient")
            Dim param1 As DbParameter = bFact.CreateParameter()
            param1.ParameterName = "LogId"
            param1.DbType = DbType.Int64

            fillDataParameters = New DbParameter() {param1}

        End If

        Return fillDataParameters

    End Function

#Region "Update"

    ''' <summary>
    ''' Saves every changed row in one transaction, in table order. Added rows are inserted, Deleted
    ''' rows are removed and the other changed rows are updated. An exception from any row, check or
    ''' event handler rolls back all rows of the batch and is thrown again. A dataset of another
    ''' type makes CType throw InvalidCastException, and Nothing leads to ArgumentException.
    ''' </summary>
    Public Overridable Function Update(ByVal dataSet As System.Data.DataSet) As Integer Implements System.Data.IDataAdapter.Update, IxErrorLoggingDataAdapter.Update

        InitializeMembers()

        xErrorLoggingSet = CType(dataSet, xErrorLoggingDataSet)

        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)

        If Not xErrorLoggingSet Is Nothing Then

            Try
                connDefault.BeginTransaction()

                For Each level0Row As xErrorLoggingDataSet.xErrorLoggingRow In xErrorLoggingSet.xErrorLogging
                    rowxErrorLogging = CType(level0Row, xErrorLoggingDataSet.xErrorLoggingRow)
                    If Helpers.IsRowChanged(rowxErrorLogging) Then
                        ReadRowXerrorlogging()
                        ' ReadRowXerrorlogging must run first: it sets Gx_mode, _Gxremove and the
                        ' captured originals that the write methods rely on.
                        If rowxErrorLogging.RowState = DataRowState.Added Then
                            InsertXerrorlogging()
                        Else
                            If _Gxremove Then
                                Delete()
                            Else

                                UpdateXerrorlogging()
                            End If
                        End If
                    End If
                Next ' level0Row


                ' An exception skips this line, so a failed batch leaves all pending changes in the
                ' dataset and they can be submitted again.
                connDefault.Commit()


                dataSet.AcceptChanges()
            Catch ex As Exception
                connDefault.Rollback()
                Throw ex
            Finally
                Cleanup()
            End Try
        Else
            Cleanup()
            Throw New ArgumentException(resourceManager.GetString("nulldset"))
        End If

        Return 0

    End Function

    Private Sub LoadRowXerrorlogging()

        AddRowXerrorlogging()

    End Sub

    Private Sub ReadRowXerrorlogging()


        ' Gx_mode decides whether the concurrency check runs and which statement type the Updating
        ' event reports.
        Gx_mode = Mode.FromRowState(rowxErrorLogging.RowState)

        ' Correct fractional seconds bug for all smalldatetime and datetime fields. Deleted rows are
        ' skipped because their current version cannot be read.
        If Not (rowxErrorLogging.RowState = DataRowState.Deleted) Then
            rowxErrorLogging("LogDate") = DateTimeUtil.ResetMillisecondsObject(rowxErrorLogging("LogDate"))
        End If

        ' Reading the Original version of an Added row throws, so current values are captured for
        ' inserts. For Modified and Deleted rows, Original holds what was loaded, and
        ' CheckOptimisticConcurrencyXerrorlogging compares that with the database.
        If Not (rowxErrorLogging.RowState = DataRowState.Added) Then
            m__LogDateOriginal = rowxErrorLogging("LogDate", DataRowVersion.Original)
            m__LogDescriptionOriginal = rowxErrorLogging("LogDescription", DataRowVersion.Original)
            m__UserIDOriginal = rowxErrorLogging("UserID", DataRowVersion.Original)
        Else
            m__LogDateOriginal = rowxErrorLogging("LogDate")
            m__LogDescriptionOriginal = rowxErrorLogging("LogDescription")
            m__UserIDOriginal = rowxErrorLogging("UserID")
        End If

        ' This flag alone makes Update choose Delete for the row.
        _Gxremove = rowxErrorLogging.RowState = DataRowState.Deleted


        ' Current values of a deleted row can't be read. From here on the clone built from its
        ' original values stands in for it, so Delete can read the key and event handlers get a
        ' readable row.
        If _Gxremove Then
            rowxErrorLogging = CType(DataSetUtil.CloneOriginalDataRow(rowxErrorLogging), xErrorLoggingDataSet.xErrorLoggingRow)
        End If


    End Sub

    ''' <summary>
    ''' Runs only after an INSERT or UPDATE reported a foreign key error. It looks up the references
    ''' in a fixed order, xUsers, and throws the exception for the first one that is missing. When
    ''' all exist it throws ForeignKeyNotFoundException with the refinterror message, so this method
    ''' never returns normally.
    ''' </summary>
    Private Sub CheckIntegrityErrorsXerrorlogging()

        Dim cmxErrorLoggingSelect4 As ReadWriteCommand
        Dim xErrorLoggingSelect4 As IDataReader


        cmxErrorLoggingSelect4 = connDefault.GetCommand("SELECT [UserID] " & "FROM [xUsers] WITH (NOLOCK) " & "WHERE [UserID] = @UserID ", False)
        If cmxErrorLoggingSelect4.IDbCommand.Parameters.Count = 0 Then
            cmxErrorLoggingSelect4.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@UserID", System.Data.DbType.Int64))
        End If
        ' The parameter takes the value from the row being saved, not from the stored row.
        cmxErrorLoggingSelect4.SetParameter(0, rowxErrorLogging("UserID"))

        xErrorLoggingSelect4 = cmxErrorLoggingSelect4.FetchData()

        If Not cmxErrorLoggingSelect4.HasMoreRows Then
            xErrorLoggingSelect4.Close()
            Throw New xUsersForeignKeyNotFoundException(String.Format(CultureInfo.InvariantCulture, resourceManager.GetString("inex"), New String() {resourceManagerTables.GetString("xUsers")}))
        End If

        xErrorLoggingSelect4.Close()


        Throw New ForeignKeyNotFoundException(resourceManager.GetString("refinterror"))

    End Sub

    Private Sub CheckOptimisticConcurrencyXerrorlogging()

        Dim cmxErrorLoggingSelect5 As ReadWriteCommand
        Dim xErrorLoggingSelect5 As IDataReader


        ' There is no stored row to compare for an insert, so the check does work only when Gx_mode
        ' isn't Insert.
        If Gx_mode <> StatementType.Insert Then

            ' UPDLOCK holds an update lock on the row until the transaction opened in Update ends.
            ' Another transaction therefore can't change the row between this comparison and the
            ' UPDATE or DELETE that follows.
            cmxErrorLoggingSelect5 = connDefault.GetCommand("SELECT [LogId], [LogDate], [LogDescription], [UserID] " & "FROM [xErrorLogging] WITH (UPDLOCK) " & "WHERE [LogId] = @LogId ", False)
            If cmxErrorLoggingSelect5.IDbCommand.Parameters.Count = 0 Then
                cmxErrorLoggingSelect5.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@LogId", System.Data.DbType.Int64))
            End If
            cmxErrorLoggingSelect5.SetParameter(0, rowxErrorLogging("LogId"))

            xErrorLoggingSelect5 = cmxErrorLoggingSelect5.FetchData()

            ' When the row can't be read under the lock, the save fails with
            ' xErrorLoggingDataLockedException and Update rolls back the whole batch.
            If (cmxErrorLoggingSelect5.Locked()) Then
                xErrorLoggingSelect5.Close()
                Throw New xErrorLoggingDataLockedException(String.Format(CultureInfo.InvariantCulture, resourceManager.GetString("lock"), New String() {resourceManagerTables.GetString("xErrorLogging")}))
            End If

            ' Each column read back under UPDLOCK is compared with the value captured in
            ' ReadRowXerrorlogging. A row that no longer exists also counts as changed; OrElse stops
            ' before any column is read from a reader that has no current row.
            If Not cmxErrorLoggingSelect5.HasMoreRows _
                OrElse Not DateTimeUtil.ObjectDateTimeEquals(m__LogDateOriginal, dsDefault.Db.GetDateTime(xErrorLoggingSelect5, 1)) _
                OrElse Not StringUtil.ObjectStringEquals(m__LogDescriptionOriginal, dsDefault.Db.GetString(xErrorLoggingSelect5, 2)) _
                OrElse Not (m__UserIDOriginal).Equals(dsDefault.Db.GetInt64(xErrorLoggingSelect5, 3)) Then
                xErrorLoggingSelect5.Close()
                Throw New xErrorLoggingDataChangedException(String.Format(CultureInfo.InvariantCulture, resourceManager.GetString("waschg"), New String() {resourceManagerTables.GetString("xErrorLogging")}))
            End If

            xErrorLoggingSelect5.Close()

        End If

    End Sub

    Private Sub InsertXerrorlogging()

        Dim insertstmt As ReadWriteCommand


        CheckOptimisticConcurrencyXerrorlogging()

        AfterConfirmXerrorlogging()

        ' LogId is left out of the column list because the server assigns it. The trailing SELECT
        ' SCOPE_IDENTITY() returns it in the same batch.
        insertstmt = connDefault.GetCommand("INSERT INTO [xErrorLogging] " & "([LogDate], [LogDescription], [UserID]) " & "VALUES " & "(@LogDate, @LogDescription, @UserID); SELECT SCOPE_IDENTITY()", False)
        ' Parameters are added only when the command has none. SetParameter indexes follow this Add
        ' order.
        If insertstmt.IDbCommand.Parameters.Count = 0 Then
            insertstmt.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@LogDate", System.Data.DbType.DateTime))
            insertstmt.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@LogDescription", System.Data.DbType.String, 250))
            insertstmt.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@UserID", System.Data.DbType.Int64))
        End If
        ' Foreign key and duplicate key failures of this statement are then read from
        ' ForeignKeyError and DupKey below.
        insertstmt.ErrorMask = insertstmt.ErrorMask Or ErrorMask.FkReferenced Or ErrorMask.Dup
        insertstmt.SetParameterDateTimeObject(0, rowxErrorLogging("LogDate"))
        insertstmt.SetParameter(1, rowxErrorLogging("LogDescription"))
        insertstmt.SetParameter(2, rowxErrorLogging("UserID"))

        Dim maxidReader As IDataReader


        maxidReader = insertstmt.FetchData()

        If Not insertstmt.ForeignKeyError AndAlso Not insertstmt.DupKey Then
            ' SCOPE_IDENTITY() returns a numeric value, so it is read as Decimal and converted. For
            ' inserts, rowxErrorLogging is the row in the caller's dataset, so the caller sees the
            ' new key after Update.
            rowxErrorLogging.LogId = Convert.ToInt64(maxidReader.GetDecimal(0))
            maxidReader.Close()
        Else
            maxidReader.Close()
        End If


        ' CheckIntegrityErrorsXerrorlogging always throws, so an insert with a foreign key failure
        ' never reaches the Updated event.
        If insertstmt.ForeignKeyError Then
            CheckIntegrityErrorsXerrorlogging()
        End If

        If insertstmt.DupKey Then
            Throw New ConstraintException(String.Format(CultureInfo.InvariantCulture, "Duplicate key in {0}", resourceManagerTables.GetString("xErrorLogging")))
        End If

        OnxErrorLoggingUpdated(New xErrorLoggingEventArgs(rowxErrorLogging, StatementType.Insert))

        EndLevelXerrorlogging()

    End Sub

    Private Sub UpdateXerrorlogging()

        Dim updatestmt As ReadWriteCommand


        CheckOptimisticConcurrencyXerrorlogging()

        AfterConfirmXerrorlogging()

        updatestmt = connDefault.GetCommand("UPDATE [xErrorLogging] " & "SET [LogDate]=@LogDate, [LogDescription]=@LogDescription, [UserID]=@UserID " & " WHERE [LogId] = @LogId", False)
        If updatestmt.IDbCommand.Parameters.Count = 0 Then
            updatestmt.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@LogDate", System.Data.DbType.DateTime))
            updatestmt.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@LogDescription", System.Data.DbType.String, 250))
            updatestmt.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@UserID", System.Data.DbType.Int64))
            ' The key is added last to match the WHERE clause.
            updatestmt.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@LogId", System.Data.DbType.Int64))
        End If
        updatestmt.ErrorMask = updatestmt.ErrorMask Or ErrorMask.FkReferenced

        updatestmt.SetParameterDateTimeObject(0, rowxErrorLogging("LogDate"))
        updatestmt.SetParameter(1, rowxErrorLogging("LogDescription"))
        updatestmt.SetParameter(2, rowxErrorLogging("UserID"))
        updatestmt.SetParameter(3, rowxErrorLogging("LogId"))
        updatestmt.ExecuteStmt()


        If updatestmt.ForeignKeyError Then
            CheckIntegrityErrorsXerrorlogging()
        End If

        ' Raised only after the UPDATE and any foreign key checks have passed.
        OnxErrorLoggingUpdated(New xErrorLoggingEventArgs(rowxErrorLogging, StatementType.Update))

        EndLevelXerrorlogging()

    End Sub

    Private Sub Delete()


        ' Delete mode makes the concurrency check run, since it skips only Insert, and lets Updating
        ' handlers see StatementType.Delete.
        Gx_mode = StatementType.Delete
        CheckOptimisticConcurrencyXerrorlogging()

        AfterConfirmXerrorlogging()

        Dim delstmt As ReadWriteCommand


        delstmt = connDefault.GetCommand("DELETE FROM [xErrorLogging]  WHERE [LogId] = @LogId", False)
        If delstmt.IDbCommand.Parameters.Count = 0 Then
            delstmt.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@LogId", System.Data.DbType.Int64))
        End If
        delstmt.SetParameter(0, rowxErrorLogging("LogId"))
        delstmt.ExecuteStmt()

        ' For deletes, handlers receive the clone holding the original values.
        OnxErrorLoggingUpdated(New xErrorLoggingEventArgs(rowxErrorLogging, StatementType.Delete))
        ' This marks the clone from ReadRowXerrorlogging, not the row in the caller's dataset.
        rowxErrorLogging.Delete()


        sMode111 = Gx_mode
        Gx_mode = StatementType.Delete
        EndLevelXerrorlogging()

        Gx_mode = sMode111


    End Sub

    Private Sub EndLevelXerrorlogging()
        ' Resets IsModified after each row is written.
        IsModified = 0
    End Sub

    Private Sub ScanByLogId(ByVal startRow As Integer, ByVal maxRows As Integer)


        m_WhereString = " WHERE TM1.[LogId] = @LogId"

        ' Paging rule shared by every Scan method. A negative maxRows reads all matching rows. With
        ' startRow 0, TOP maxRows is used. Otherwise ROW_NUMBER, which counts from 1, selects the
        ' window, so startRow is a 0-based offset: startRow 20 and maxRows 10 give rows 21 to 30.
        ' All three forms order by the key, so pages stay stable for a given set of rows.
        If Not maxRows < 0 Then
            If startRow = 0 Then
                scmdbuf = "SELECT TOP " & maxRows.ToString & "  " & m_SelectString111 & "  FROM [xErrorLogging] TM1 WITH (NOLOCK)" & m_WhereString & " ORDER BY TM1.[LogId]"
            Else
                scmdbuf = " SELECT * FROM ( SELECT  " & m_SelectString111 & ", ROW_NUMBER() OVER  (  ORDER BY TM1.[LogId] ) AS DK_PAGENUM " & "  FROM [xErrorLogging] TM1 WITH (NOLOCK) " & m_WhereString & " ) AS DK_PAGE WHERE DK_PAGENUM BETWEEN " & (startRow + 1).ToString() & " AND " & (startRow + maxRows).ToString()
            End If

        Else
            scmdbuf = "SELECT " & m_SelectString111 & " FROM [xErrorLogging] TM1 WITH (NOLOCK)" & m_WhereString & " ORDER BY TM1.[LogId] "
        End If

        cmxErrorLoggingSelect3 = connDefault.GetCommand(scmdbuf, False)
        If cmxErrorLoggingSelect3.IDbCommand.Parameters.Count = 0 Then
            cmxErrorLoggingSelect3.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@LogId", System.Data.DbType.Int64))
        End If
        cmxErrorLoggingSelect3.SetParameter(0, rowxErrorLogging("LogId"))

        xErrorLoggingSelect3 = cmxErrorLoggingSelect3.FetchData()


        RcdFound111 = 0

        ScanLoadXerrorlogging()

        LoadDataXerrorlogging(maxRows)

    End Sub

    Private Sub ScanByUserID(ByVal startRow As Integer, ByVal maxRows As Integer)


        m_WhereString = " WHERE TM1.[UserID] = @UserID"

        If Not maxRows < 0 Then
            If startRow = 0 Then
                scmdbuf = "SELECT TOP " & maxRows.ToString & "  " & m_SelectString111 & "  FROM [xErrorLogging] TM1 WITH (NOLOCK)" & m_WhereString & " ORDER BY TM1.[LogId]"
            Else
                scmdbuf = " SELECT * FROM ( SELECT  " & m_SelectString111 & ", ROW_NUMBER() OVER  (  ORDER BY TM1.[LogId] ) AS DK_PAGENUM " & "  FROM [xErrorLogging] TM1 WITH (NOLOCK) " & m_WhereString & " ) AS DK_PAGE WHERE DK_PAGENUM BETWEEN " & (startRow + 1).ToString() & " AND " & (startRow + maxRows).ToString()
            End If

        Else
            scmdbuf = "SELECT " & m_SelectString111 & " FROM [xErrorLogging] TM1 WITH (NOLOCK)" & m_WhereString & " ORDER BY TM1.[LogId] "
        End If

        cmxErrorLoggingSelect3 = connDefault.GetCommand(scmdbuf, False)
        If cmxErrorLoggingSelect3.IDbCommand.Parameters.Count = 0 Then
            cmxErrorLoggingSelect3.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@UserID", System.Data.DbType.Int64))
        End If
        cmxErrorLoggingSelect3.SetParameter(0, rowxErrorLogging("UserID"))

        xErrorLoggingSelect3 = cmxErrorLoggingSelect3.FetchData()


        RcdFound111 = 0

        ScanLoadXerrorlogging()

        LoadDataXerrorlogging(maxRows)

    End Sub

    Private Sub ScanStartXerrorlogging(ByVal startRow As Integer, ByVal maxRows As Integer)


        m_WhereString = ""

        ' Same paging rule as ScanByLogId. With no WHERE clause, every row is a candidate.
        If Not maxRows < 0 Then
            If startRow = 0 Then
                scmdbuf = "SELECT TOP " & maxRows.ToString & "  " & m_SelectString111 & "  FROM [xErrorLogging] TM1 WITH (NOLOCK)" & m_WhereString & " ORDER BY TM1.[LogId]"
            Else
                scmdbuf = " SELECT * FROM ( SELECT  " & m_SelectString111 & ", ROW_NUMBER() OVER  (  ORDER BY TM1.[LogId] ) AS DK_PAGENUM " & "  FROM [xErrorLogging] TM1 WITH (NOLOCK) " & m_WhereString & " ) AS DK_PAGE WHERE DK_PAGENUM BETWEEN " & (startRow + 1).ToString() & " AND " & (startRow + maxRows).ToString()
            End If

        Else
            scmdbuf = "SELECT " & m_SelectString111 & " FROM [xErrorLogging] TM1 WITH (NOLOCK)" & m_WhereString & " ORDER BY TM1.[LogId] "
        End If

        cmxErrorLoggingSelect3 = connDefault.GetCommand(scmdbuf, False)

        xErrorLoggingSelect3 = cmxErrorLoggingSelect3.FetchData()


        RcdFound111 = 0

        ScanLoadXerrorlogging()

        LoadDataXerrorlogging(maxRows)

    End Sub

    Private Sub ScanNextXerrorlogging()

        ' HasMoreRows follows Read, so ScanLoadXerrorlogging sees the end of the reader.
        cmxErrorLoggingSelect3.HasMoreRows = xErrorLoggingSelect3.Read()


        RcdFound111 = 0

        ScanLoadXerrorlogging()

    End Sub

    Private Sub ScanLoadXerrorlogging()
        ' Rows are loaded in Select mode. Update sets the mode again per row through
        ' ReadRowXerrorlogging.
        Gx_mode = StatementType.Select
        If cmxErrorLoggingSelect3.HasMoreRows Then
            RcdFound111 = 1

            ' The reader indexes follow m_SelectString111.
            rowxErrorLogging("LogId") = dsDefault.Db.GetInt64(xErrorLoggingSelect3, 0)
            rowxErrorLogging("LogDate") = dsDefault.Db.GetDateTime(xErrorLoggingSelect3, 1)
            rowxErrorLogging("LogDescription") = dsDefault.Db.GetString(xErrorLoggingSelect3, 2)
            rowxErrorLogging("UserID") = dsDefault.Db.GetInt64(xErrorLoggingSelect3, 3)
        End If

    End Sub

    Private Sub ScanEndXerrorlogging()

        xErrorLoggingSelect3.Close()

    End Sub

    ''' <summary>
    ''' Raised after the concurrency check and before the SQL runs. A handler that throws stops the
    ''' write, and Update rolls back the batch.
    ''' </summary>
    Private Sub AfterConfirmXerrorlogging()
        OnxErrorLoggingUpdating(New xErrorLoggingEventArgs(rowxErrorLogging, Gx_mode))
    End Sub

#End Region

#End Region

#End Region

    Private Sub CreateNewRowXerrorlogging()


        rowxErrorLogging = xErrorLoggingSet.xErrorLogging.NewxErrorLoggingRow()

    End Sub

    Private Sub LoadChildXerrorlogging(ByVal startRow As Integer, ByVal maxRows As Integer)

        CreateNewRowXerrorlogging()

        'disable dataset constraints
        Dim enforce As Boolean = xErrorLoggingSet.EnforceConstraints

        'load data
        xErrorLoggingSet.xErrorLogging.BeginLoadData()
        ' BeginLoadData suspends notifications, index upkeep and constraints while rows are added.
        ' EndLoadData checks them again and can throw ConstraintException. EnforceConstraints is put
        ' back to its value from before the load.
        ScanStartXerrorlogging(startRow, maxRows)
        xErrorLoggingSet.xErrorLogging.EndLoadData()

        'restore constraints
        xErrorLoggingSet.EnforceConstraints = enforce

    End Sub

    Private Sub LoadDataXerrorlogging(ByVal maxRows As Integer)


        'check if result set is empty
        Dim resultSetEmpty As Integer
        resultSetEmpty = 0

        If Not RcdFound111 = 0 Then
            ' The Scan method already loaded the first record into this row. Loading it again reads
            ' the same reader position into the same row.
            ScanLoadXerrorlogging()
            ' The loop stops at the end of the reader or once the count reaches maxRows. With
            ' maxRows -1 the count never equals it, so every row is read.
            Do While ((Not (RcdFound111 = 0)) AndAlso Not (resultSetEmpty = maxRows))
                resultSetEmpty = resultSetEmpty + 1
                ' The filled row is added, and then a fresh unattached row takes the next record.
                LoadRowXerrorlogging()

                CreateNewRowXerrorlogging()
                ScanNextXerrorlogging()
            Loop
        End If


        'try to restore current row

        If resultSetEmpty > 0 Then
            ' RcdFound111 ends at 1 when at least one row was added and at 0 otherwise. FillByLogId
            ' returns its result from this value.
            RcdFound111 = 1
        End If

        ScanEndXerrorlogging()

        If xErrorLoggingSet.xErrorLogging.Count > 0 Then
            rowxErrorLogging = xErrorLoggingSet.xErrorLogging(xErrorLoggingSet.xErrorLogging.Count - 1)
        End If

    End Sub

    Private Sub LoadByLogId(ByVal startRow As Integer, ByVal maxRows As Integer)

        'disable dataset constraints
        Dim enforce As Boolean = xErrorLoggingSet.EnforceConstraints

        'load data
        xErrorLoggingSet.xErrorLogging.BeginLoadData()
        ScanByLogId(startRow, maxRows)
        xErrorLoggingSet.xErrorLogging.EndLoadData()

        'restore constraints
        xErrorLoggingSet.EnforceConstraints = enforce


        'try to restore current row
        If xErrorLoggingSet.xErrorLogging.Count > 0 Then
            rowxErrorLogging = xErrorLoggingSet.xErrorLogging(xErrorLoggingSet.xErrorLogging.Count - 1)
        End If

    End Sub

    Private Sub LoadByUserID(ByVal startRow As Integer, ByVal maxRows As Integer)

        'disable dataset constraints
        Dim enforce As Boolean = xErrorLoggingSet.EnforceConstraints

        'load data
        xErrorLoggingSet.xErrorLogging.BeginLoadData()
        ScanByUserID(startRow, maxRows)
        xErrorLoggingSet.xErrorLogging.EndLoadData()

        'restore constraints
        xErrorLoggingSet.EnforceConstraints = enforce


        'try to restore current row
        If xErrorLoggingSet.xErrorLogging.Count > 0 Then
            rowxErrorLogging = xErrorLoggingSet.xErrorLogging(xErrorLoggingSet.xErrorLogging.Count - 1)
        End If

    End Sub

    Private Sub AddRowXerrorlogging()

        xErrorLoggingSet.xErrorLogging.AddxErrorLoggingRow(rowxErrorLogging)

    End Sub

#Region "Events"

    'Delegates for the update event
    Public Delegate Sub xErrorLoggingUpdateEventHandler(ByVal sender As Object, ByVal e As xErrorLoggingEventArgs)

    ''' <summary>
    ''' An event on the xErrorLogging table
    ''' </summary>
    Public Event xErrorLoggingUpdated As xErrorLoggingUpdateEventHandler

    ''' <summary>
    ''' Raised only when at least one handler is attached.
    ''' </summary>
    Private Sub OnxErrorLoggingUpdated(ByVal e As xErrorLoggingEventArgs)

        If Not xErrorLoggingUpdatedEvent Is Nothing Then
            RaiseEvent xErrorLoggingUpdated(Me, e)
        End If

    End Sub

    ''' <summary>
    ''' An event on the xErrorLogging table
    ''' </summary>
    Public Event xErrorLoggingUpdating As xErrorLoggingUpdateEventHandler

    Private Sub OnxErrorLoggingUpdating(ByVal e As xErrorLoggingEventArgs)
        If Not xErrorLoggingUpdatingEvent Is Nothing Then
            RaiseEvent xErrorLoggingUpdating(Me, e)
        End If

    End Sub


#End Region

    Protected Sub Cleanup()
        ' Disposes the DataStore made by InitializeMembers. Every public Fill, count and Update
        ' pairs the two.
        dsDefault.Dispose()
    End Sub

    Private Sub Initialize()
        resourceManager = Deklarit.Utils.ResourceManager.Instance
        resourceManagerTables = New System.Resources.ResourceManager("Tables", System.Reflection.Assembly.GetExecutingAssembly())
        RcdFound111 = 0
        scmdbuf = ""
        recordCount = 0
        _Gxremove = False
        ' Fresh objects serve as placeholders. ReadRowXerrorlogging overwrites them before any
        ' comparison runs.
        m__LogDateOriginal = New Object()
        m__LogDescriptionOriginal = New Object()
        m__UserIDOriginal = New Object()
        IsModified = 0
        m_WhereString = ""
        ' An explicitly set Transaction is kept. Otherwise the transaction stored in the calling
        ' thread's named data slot is used, so the adapter joins one opened on the same thread. Once
        ' picked up, it stays set for later calls on this instance.
        If Transaction Is Nothing Then
            Transaction = CType(System.Threading.Thread.GetData(System.Threading.Thread.GetNamedDataSlot(DeklaritTransaction.TransactionSlotName)), System.Data.IDbTransaction)
        End If
    End Sub

    ''' <summary>
    ''' Event data for xErrorLoggingUpdating and xErrorLoggingUpdated: the row being written and the
    ''' statement type. For deletes the row is the clone of the original values.
    ''' </summary>
    Public Class xErrorLoggingEventArgs
        Inherits System.EventArgs

        Private m_statementType As System.Data.StatementType

        Private m_dataRow As xErrorLoggingDataSet.xErrorLoggingRow

        Public Sub New(ByVal row As xErrorLoggingDataSet.xErrorLoggingRow, ByVal statementType As System.Data.StatementType)
            MyBase.New()
            m_dataRow = row
            m_statementType = statementType
        End Sub

        Public ReadOnly Property StatementType() As System.Data.StatementType
            Get
                Return m_statementType
            End Get
        End Property

        Public Property Row() As xErrorLoggingDataSet.xErrorLoggingRow
            Get
                Return m_dataRow
            End Get
            Set(ByVal Value As xErrorLoggingDataSet.xErrorLoggingRow)
                m_dataRow = Value
            End Set
        End Property

    End Class

    <Serializable()> _
    Public Class xErrorLoggingNotFoundException
        Inherits Deklarit.DataNotFoundException

#Region "Constructors"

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

#End Region
    End Class

    <Serializable()> _
    Public Class xUsersForeignKeyNotFoundException
        Inherits Deklarit.ForeignKeyNotFoundException

#Region "Constructors"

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

#End Region
    End Class

    <Serializable()> _
    Public Class ForeignKeyNotFoundException
        Inherits Deklarit.ForeignKeyNotFoundException

#Region "Constructors"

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

#End Region
    End Class

    <Serializable()> _
    Public Class xErrorLoggingDataLockedException
        Inherits Deklarit.DataLockedException

#Region "Constructors"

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

#End Region
    End Class

    <Serializable()> _
    Public Class xErrorLoggingDataChangedException
        Inherits Deklarit.DataChangedException

#Region "Constructors"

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

#End Region
    End Class

End Class
