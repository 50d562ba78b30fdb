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
''' Data adapter for the xStatus table (one status per row), implementing IDataAdapter. Every public
''' call builds its own DataStore in InitializeMembers and disposes it in Cleanup. The instance
''' keeps per-call state in fields (rowxStatus, Gx_mode, the captured originals), so one instance
''' must not run two calls at once.
''' </summary>
Public Class xStatusDataAdapter
    Implements System.Data.IDataAdapter
    Implements IxStatusDataAdapter

#Region "class members"

    'data sets for result of select statements
    Private xStatusSet As xStatusDataSet

    'member variables
    Private daCurrentTransaction As IDbTransaction

    Private rowxStatus As xStatusDataSet.xStatusRow

    'array containing parameters of fill method
    Private fillDataParameters As DbParameter()

    'command strings
    Private ReadOnly m_SelectString117 As String

    'member variables
    Private RcdFound117 As Short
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

    Private cmxStatusSelect1 As ReadWriteCommand
    Private xStatusSelect1 As IDataReader

    Private cmxStatusSelect2 As ReadWriteCommand
    Private xStatusSelect2 As IDataReader

    Private Gx_mode As System.Data.StatementType
    Private sMode117 As System.Data.StatementType

    Private m__StatusNameOriginal As Object

#End Region

#Region "constructor"
    Public Sub New()
        MyBase.New()
        ' This column order fixes the reader indexes used in ScanLoadXstatus: StatusID at 0 through
        ' StatusName at 1.
        m_SelectString117 = "TM1.[StatusID], TM1.[StatusName]"

    End Sub

    Private Sub InitializeMembers()
        xStatusSet = New xStatusDataSet()
        Initialize()
        ' A new DataStore is built for every call, and Cleanup disposes it, so no connection
        ' outlives a public method.
        dsDefault = New DataStore(New SqlServer2005Handler(), "System.Data.SqlClient", Configuration.ConnectionString, DeklaritTransaction.TransactionSlotName)
    End Sub

#End Region

    Public Property Transaction() As System.Data.IDbTransaction Implements IxStatusDataAdapter.Transaction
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
    Public Property MissingMappingAction() As System.Data.MissingMappingAction Implements IDataAdapter.MissingMappingAction, IxStatusDataAdapter.MissingMappingAction
        Get
            Return System.Data.MissingMappingAction.Passthrough
        End Get
        Set(ByVal Value As System.Data.MissingMappingAction)

        End Set
    End Property

    ''' <summary>
    ''' Always Ignore, and the setter discards its value.
    ''' </summary>
    Public Property MissingSchemaAction() As System.Data.MissingSchemaAction Implements IDataAdapter.MissingSchemaAction, IxStatusDataAdapter.MissingSchemaAction
        Get
            Return System.Data.MissingSchemaAction.Ignore
        End Get
        Set(ByVal Value As System.Data.MissingSchemaAction)

        End Set
    End Property

    ''' <summary>
    ''' A new empty collection is returned on every call, so mappings added to it are not kept.
    ''' </summary>
    Public ReadOnly Property TableMappings() As System.Data.ITableMappingCollection Implements IDataAdapter.TableMappings, IxStatusDataAdapter.TableMappings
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
    Public Overridable Function FillSchema(ByVal dataSet As DataSet, ByVal schemaType As System.Data.SchemaType) As System.Data.DataTable() Implements System.Data.IDataAdapter.FillSchema, IxStatusDataAdapter.FillSchema

        Dim tables(dataSet.Tables.Count - 1) As System.Data.DataTable

        dataSet.Tables.CopyTo(tables, 0)

        Return tables

    End Function

#Region "Fill"

    ''' <summary>
    ''' StatusID must be present and convertible to Int64. DBNull makes the conversion throw
    ''' InvalidCastException.
    ''' </summary>
    Public Overridable Function Fill(ByVal dataSet As xStatusDataSet, ByVal dataRecord As System.Data.IDataRecord) As Integer Implements IxStatusDataAdapter.Fill


        Return Fill(dataSet, CLng(dataRecord("StatusID")))


    End Function

    ''' <summary>
    ''' StatusID must be present and convertible to Int64. DBNull makes the conversion throw
    ''' InvalidCastException.
    ''' </summary>
    Public Overridable Function Fill(ByVal dataSet As xStatusDataSet, ByVal dataRecord As System.Data.DataRow) As Integer Implements IxStatusDataAdapter.Fill


        Return Fill(dataSet, CLng(dataRecord("StatusID")))


    End Function

    Public Overridable Function Fill(ByVal dataSet As xStatusDataSet, ByVal statusID As Int64) As Integer Implements IxStatusDataAdapter.Fill


        If Not FillByStatusID(dataSet, statusID) Then
            ' When nothing is found, this overload throws. FillByStatusID returns False instead.
            Throw New xStatusNotFoundException(String.Format(CultureInfo.InvariantCulture, resourceManager.GetString("inex"), New String() {resourceManagerTables.GetString("xStatus")}))
        End If

        ' Always returns 0, not the number of rows loaded. The other Fill methods do the same.
        Return 0

    End Function


    Public Overridable Function Fill(ByVal dataSet As xStatusDataSet) As Integer Implements IxStatusDataAdapter.Fill


        ' Once GetFillParameters has been called, this overload always loads the single row whose
        ' key is in the parameters' Value, and it throws xStatusNotFoundException when there is
        ' none.
        If (Not (fillDataParameters) Is Nothing) Then
            Return Fill(dataSet, Int64.Parse(fillDataParameters(0).Value.ToString()))
        End If

        Try

            InitializeMembers()

            connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)
            xStatusSet = dataSet

            LoadChildXstatus(0, -1)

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
    Public Overridable Function FillByStatusID(ByVal dataSet As xStatusDataSet, ByVal statusID As Int64) As Boolean Implements IxStatusDataAdapter.FillByStatusID


        InitializeMembers()

        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)
        xStatusSet = dataSet

        ' The unattached row carries the key that ScanByStatusID binds as its parameter. The first
        ' result record then overwrites it and it is added to the table.
        rowxStatus = xStatusSet.xStatus.NewxStatusRow
        rowxStatus.StatusID = statusID

        Try
            LoadByStatusID(0, -1)

            dataSet.AcceptChanges()
        Finally
            Cleanup()
        End Try

        If (RcdFound117 = 0) Then
            Return False
        End If

        Return True

    End Function

    ''' <summary>
    ''' The IDataAdapter entry point. A DataSet of another type is filled through a new
    ''' xStatusDataSet that is then merged into it.
    ''' </summary>
    Public Overridable Function Fill(ByVal dataSet As System.Data.DataSet) As Integer Implements System.Data.IDataAdapter.Fill, IxStatusDataAdapter.Fill

        xStatusSet = TryCast(dataSet, xStatusDataSet)

        If Not xStatusSet Is Nothing Then
            Return Fill(xStatusSet)
        Else
            xStatusSet = New xStatusDataSet()
            Fill(xStatusSet)
            dataSet.Merge(xStatusSet)
            Return 0
        End If

    End Function

    Public Overridable Function FillPage(ByVal dataSet As xStatusDataSet, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer Implements IxStatusDataAdapter.FillPage

        InitializeMembers()

        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)
        xStatusSet = dataSet
        Try
            LoadChildXstatus(startRow, maxRows)

            dataSet.AcceptChanges()
        Finally
            Cleanup()
        End Try

        Return 0

    End Function

    Public Overridable Function GetRecordCount() As Integer Implements IxStatusDataAdapter.GetRecordCount


        Try

            InitializeMembers()
            GetRecordCount = GetInternalRecordCount()
        Finally
            Cleanup()
        End Try

    End Function


    Private Function GetInternalRecordCount() As Integer


        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)

        cmxStatusSelect1 = connDefault.GetCommand("SELECT COUNT(*) FROM [xStatus] WITH (NOLOCK) ", False)

        xStatusSelect1 = cmxStatusSelect1.FetchData()

        If xStatusSelect1.IsDBNull(0) Then
            recordCount = 0
        Else
            recordCount = xStatusSelect1.GetInt32(0)
        End If

        xStatusSelect1.Close()

        Return recordCount

    End Function
#End Region

    ''' <summary>
    ''' The array is created once per adapter and kept. Fill reads this same array, so setting Value
    ''' on its item switches Fill(xStatusDataSet) to loading one row.
    ''' </summary>
    Public Overridable Function GetFillParameters() As System.Data.IDataParameter() Implements IDataAdapter.GetFillParameters, IxStatusDataAdapter.GetFillParameters


        If (fillDataParameters Is Nothing) Then

            Dim bFact As DbProviderFactory = DbProviderFactories.GetFactory("System.Data.SqlClient")
            Dim param1 As DbParameter = bFact.CreateParameter()
            param1.ParameterName = "StatusID"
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
    Public Overridable Function Update(ByVal dataSet As System.Data.DataSet) As Integer Implements System.Data.IDataAdapter.Update, IxStatusDataAdapter.Update

        InitializeMembers()

        xStatusSet = CType(dataSet, xStatusDataSet)

        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)

        If Not xStatusSet Is Nothing Then

            Try
                connDefault.BeginTransaction()

                For Each level0Row As xStatusDataSet.xStatusRow In xStatusSet.xStatus
                    rowxStatus = CType(level0Row, xStatusDataSet.xStatusRow)
                    If Helpers.IsRowChanged(rowxStatus) Then
                        ReadRowXstatus()
                        ' ReadRowXstatus must run first: it sets Gx_mode, _Gxremove and the captured
                        ' originals that the write methods rely on.
                        If rowxStatus.RowState = DataRowState.Added Then
                            InsertXstatus()
                        Else
                            If _Gxremove Then
                                Delete()
                            Else

                                UpdateXstatus()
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

    Private Sub LoadRowXstatus()

        AddRowXstatus()

    End Sub

    Private Sub ReadRowXstatus()


        ' Gx_mode decides whether the concurrency check runs and which statement type the Updating
        ' event reports.
        Gx_mode = Mode.FromRowState(rowxStatus.RowState)

        ' Reading the Original version of an Added row throws, so current values are captured for
        ' inserts. For Modified and Deleted rows, Original holds what was loaded, and
        ' CheckOptimisticConcurrencyXstatus compares that with the database.
        If Not (rowxStatus.RowState = DataRowState.Added) Then
            m__StatusNameOriginal = rowxStatus("StatusName", DataRowVersion.Original)
        Else
            m__StatusNameOriginal = rowxStatus("StatusName")
        End If

        ' This flag alone makes Update choose Delete for the row.
        _Gxremove = rowxStatus.RowState = DataRowState.Deleted


        ' Current values of a deleted row can't be read. From here on the clone built from its
        ' original values stands in for it, so Delete can read the key and event handlers get a
        ' readable row.
        If _Gxremove Then
            rowxStatus = CType(DataSetUtil.CloneOriginalDataRow(rowxStatus), xStatusDataSet.xStatusRow)
        End If


    End Sub

    Private Sub CheckOptimisticConcurrencyXstatus()

        Dim cmxStatusSelect3 As ReadWriteCommand
        Dim xStatusSelect3 As IDataReader


        ' There is no stored row to compare for an insert, so the check does work only when Gx_mode
        ' isn't Insert.
        If Gx_mode <> StatementType.Insert Then

            ' UPDLOCK holds an update lock on the row until the transaction opened in Update ends.
            ' Another transaction therefore can't change the row between this comparison and the
            ' UPDATE or DELETE that follows.
            cmxStatusSelect3 = connDefault.GetCommand("SELECT [StatusID], [StatusName] " & "FROM [xStatus] WITH (UPDLOCK) " & "WHERE [StatusID] = @StatusID ", False)
            If cmxStatusSelect3.IDbCommand.Parameters.Count = 0 Then
                cmxStatusSelect3.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@StatusID", System.Data.DbType.Int64))
            End If
            cmxStatusSelect3.SetParameter(0, rowxStatus("StatusID"))

            xStatusSelect3 = cmxStatusSelect3.FetchData()

            ' When the row can't be read under the lock, the save fails with
            ' xStatusDataLockedException and Update rolls back the whole batch.
            If (cmxStatusSelect3.Locked()) Then
                xStatusSelect3.Close()
                Throw New xStatusDataLockedException(String.Format(CultureInfo.InvariantCulture, resourceManager.GetString("lock"), New String() {resourceManagerTables.GetString("xStatus")}))
            End If

            ' Each column read back under UPDLOCK is compared with the value captured in
            ' ReadRowXstatus. A row that no longer exists also counts as changed; OrElse stops
            ' before any column is read from a reader that has no current row.
            If Not cmxStatusSelect3.HasMoreRows _
                OrElse Not StringUtil.ObjectStringEquals(m__StatusNameOriginal, dsDefault.Db.GetString(xStatusSelect3, 1)) Then
                xStatusSelect3.Close()
                Throw New xStatusDataChangedException(String.Format(CultureInfo.InvariantCulture, resourceManager.GetString("waschg"), New String() {resourceManagerTables.GetString("xStatus")}))
            End If

            xStatusSelect3.Close()

        End If

    End Sub

    Private Sub InsertXstatus()

        Dim insertstmt As ReadWriteCommand


        CheckOptimisticConcurrencyXstatus()

        AfterConfirmXstatus()

        ' StatusID is left out of the column list because the server assigns it. The trailing SELECT
        ' SCOPE_IDENTITY() returns it in the same batch.
        insertstmt = connDefault.GetCommand("INSERT INTO [xStatus] " & "([StatusName]) " & "VALUES " & "(@StatusName); SELECT SCOPE_IDENTITY()", False)
        ' Parameters are added only when the command has none. SetParameter indexes follow this Add
        ' order.
        If insertstmt.IDbCommand.Parameters.Count = 0 Then
            insertstmt.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@StatusName", System.Data.DbType.String, 50))
        End If
        insertstmt.ErrorMask = insertstmt.ErrorMask Or ErrorMask.DuplicateKey
        insertstmt.SetParameter(0, rowxStatus("StatusName"))

        Dim maxidReader As IDataReader


        maxidReader = insertstmt.FetchData()

        If Not insertstmt.DupKey Then
            ' SCOPE_IDENTITY() returns a numeric value, so it is read as Decimal and converted. For
            ' inserts, rowxStatus is the row in the caller's dataset, so the caller sees the new key
            ' after Update.
            rowxStatus.StatusID = Convert.ToInt64(maxidReader.GetDecimal(0))
            maxidReader.Close()
        End If

        If insertstmt.DupKey Then
            maxidReader.Close()
            Throw New ConstraintException(String.Format(CultureInfo.InvariantCulture, "Duplicate key in {0}", resourceManagerTables.GetString("xStatus")))
        End If

        OnxStatusUpdated(New xStatusEventArgs(rowxStatus, StatementType.Insert))

        EndLevelXstatus()

    End Sub

    Private Sub UpdateXstatus()

        Dim updatestmt As ReadWriteCommand


        CheckOptimisticConcurrencyXstatus()

        AfterConfirmXstatus()

        updatestmt = connDefault.GetCommand("UPDATE [xStatus] " & "SET [StatusName]=@StatusName " & " WHERE [StatusID] = @StatusID", False)
        If updatestmt.IDbCommand.Parameters.Count = 0 Then
            updatestmt.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@StatusName", System.Data.DbType.String, 50))
            ' The key is added last to match the WHERE clause.
            updatestmt.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@StatusID", System.Data.DbType.Int64))
        End If

        updatestmt.SetParameter(0, rowxStatus("StatusName"))
        updatestmt.SetParameter(1, rowxStatus("StatusID"))
        updatestmt.ExecuteStmt()

        OnxStatusUpdated(New xStatusEventArgs(rowxStatus, StatementType.Update))

        EndLevelXstatus()

    End Sub

    Private Sub Delete()


        ' Delete mode makes the concurrency check run, since it skips only Insert, and lets Updating
        ' handlers see StatementType.Delete.
        Gx_mode = StatementType.Delete
        CheckOptimisticConcurrencyXstatus()

        AfterConfirmXstatus()

        Dim delstmt As ReadWriteCommand


        delstmt = connDefault.GetCommand("DELETE FROM [xStatus]  WHERE [StatusID] = @StatusID", False)
        If delstmt.IDbCommand.Parameters.Count = 0 Then
            delstmt.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@StatusID", System.Data.DbType.Int64))
        End If
        delstmt.SetParameter(0, rowxStatus("StatusID"))
        delstmt.ExecuteStmt()

        ' For deletes, handlers receive the clone holding the original values.
        OnxStatusUpdated(New xStatusEventArgs(rowxStatus, StatementType.Delete))
        ' This marks the clone from ReadRowXstatus, not the row in the caller's dataset.
        rowxStatus.Delete()


        sMode117 = Gx_mode
        Gx_mode = StatementType.Delete
        EndLevelXstatus()

        Gx_mode = sMode117


    End Sub

    Private Sub EndLevelXstatus()
        ' Resets IsModified after each row is written.
        IsModified = 0
    End Sub

    Private Sub ScanByStatusID(ByVal startRow As Integer, ByVal maxRows As Integer)


        m_WhereString = " WHERE TM1.[StatusID] = @StatusID"

        ' Paging rule shared by every Scan method. A negative maxRows reads all matching rows. With
        ' startRow 0, TOP maxRows is used. Otherwise ROW_NUMBER, which counts from 1, selects the
        ' window, so startRow is a 0-based offset: startRow 20 and maxRows 10 give rows 21 to 30.
        ' All three forms order by the key, so pages stay stable for a given set of rows.
        If Not maxRows < 0 Then
            If startRow = 0 Then
                scmdbuf = "SELECT TOP " & maxRows.ToString & "  " & m_SelectString117 & "  FROM [xStatus] TM1 WITH (NOLOCK)" & m_WhereString & " ORDER BY TM1.[StatusID]"
            Else
                scmdbuf = " SELECT * FROM ( SELECT  " & m_SelectString117 & ", ROW_NUMBER() OVER  (  ORDER BY TM1.[StatusID] ) AS DK_PAGENUM " & "  FROM [xStatus] TM1 WITH (NOLOCK) " & m_WhereString & " ) AS DK_PAGE WHERE DK_PAGENUM BETWEEN " & (startRow + 1).ToString() & " AND " & (startRow + maxRows).ToString()
            End If

        Else
            scmdbuf = "SELECT " & m_SelectString117 & " FROM [xStatus] TM1 WITH (NOLOCK)" & m_WhereString & " ORDER BY TM1.[StatusID] "
        End If

        cmxStatusSelect2 = connDefault.GetCommand(scmdbuf, False)
        If cmxStatusSelect2.IDbCommand.Parameters.Count = 0 Then
            cmxStatusSelect2.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@StatusID", System.Data.DbType.Int64))
        End If
        cmxStatusSelect2.SetParameter(0, rowxStatus("StatusID"))

        xStatusSelect2 = cmxStatusSelect2.FetchData()


        RcdFound117 = 0

        ScanLoadXstatus()

        LoadDataXstatus(maxRows)

    End Sub

    Private Sub ScanStartXstatus(ByVal startRow As Integer, ByVal maxRows As Integer)


        m_WhereString = ""

        ' Same paging rule as ScanByStatusID. With no WHERE clause, every row is a candidate.
        If Not maxRows < 0 Then
            If startRow = 0 Then
                scmdbuf = "SELECT TOP " & maxRows.ToString & "  " & m_SelectString117 & "  FROM [xStatus] TM1 WITH (NOLOCK)" & m_WhereString & " ORDER BY TM1.[StatusID]"
            Else
                scmdbuf = " SELECT * FROM ( SELECT  " & m_SelectString117 & ", ROW_NUMBER() OVER  (  ORDER BY TM1.[StatusID] ) AS DK_PAGENUM " & "  FROM [xStatus] TM1 WITH (NOLOCK) " & m_WhereString & " ) AS DK_PAGE WHERE DK_PAGENUM BETWEEN " & (startRow + 1).ToString() & " AND " & (startRow + maxRows).ToString()
            End If

        Else
            scmdbuf = "SELECT " & m_SelectString117 & " FROM [xStatus] TM1 WITH (NOLOCK)" & m_WhereString & " ORDER BY TM1.[StatusID] "
        End If

        cmxStatusSelect2 = connDefault.GetCommand(scmdbuf, False)

        xStatusSelect2 = cmxStatusSelect2.FetchData()


        RcdFound117 = 0

        ScanLoadXstatus()

        LoadDataXstatus(maxRows)

    End Sub

    Private Sub ScanNextXstatus()

        ' HasMoreRows follows Read, so ScanLoadXstatus sees the end of the reader.
        cmxStatusSelect2.HasMoreRows = xStatusSelect2.Read()


        RcdFound117 = 0

        ScanLoadXstatus()

    End Sub

    Private Sub ScanLoadXstatus()
        ' Rows are loaded in Select mode. Update sets the mode again per row through ReadRowXstatus.
        Gx_mode = StatementType.Select
        If cmxStatusSelect2.HasMoreRows Then
            RcdFound117 = 1

            ' The reader indexes follow m_SelectString117.
            rowxStatus("StatusID") = dsDefault.Db.GetInt64(xStatusSelect2, 0)
            rowxStatus("StatusName") = dsDefault.Db.GetString(xStatusSelect2, 1)
        End If

    End Sub

    Private Sub ScanEndXstatus()

        xStatusSelect2.Close()

    End Sub

    ''' <summary>
    ''' Raised after the concurrency check and before the SQL runs. A handler that throws stops the
    ''' write, and Update rolls back the batch.
    ''' </summary>
    Private Sub AfterConfirmXstatus()
        OnxStatusUpdating(New xStatusEventArgs(rowxStatus, Gx_mode))
    End Sub

#End Region

#End Region

#End Region

    Private Sub CreateNewRowXstatus()


        rowxStatus = xStatusSet.xStatus.NewxStatusRow()

    End Sub

    Private Sub LoadChildXstatus(ByVal startRow As Integer, ByVal maxRows As Integer)

        CreateNewRowXstatus()

        'disable dataset constraints
        Dim enforce As Boolean = xStatusSet.EnforceConstraints

        'load data
        xStatusSet.xStatus.BeginLoadData()
        ' BeginLoadData suspends notifications, index upkeep and constraints while rows are added.
        ' EndLoadData checks them again and can throw ConstraintException. EnforceConstraints is put
        ' back to its value from before the load.
        ScanStartXstatus(startRow, maxRows)
        xStatusSet.xStatus.EndLoadData()

        'restore constraints
        xStatusSet.EnforceConstraints = enforce

    End Sub

    Private Sub LoadDataXstatus(ByVal maxRows As Integer)


        'check if result set is empty
        Dim resultSetEmpty As Integer
        resultSetEmpty = 0

        If Not RcdFound117 = 0 Then
            ' The Scan method already loaded the first record into this row. Loading it again reads
            ' the same reader position into the same row.
            ScanLoadXstatus()
            ' The loop stops at the end of the reader or once the count reaches maxRows. With
            ' maxRows -1 the count never equals it, so every row is read.
            Do While ((Not (RcdFound117 = 0)) AndAlso Not (resultSetEmpty = maxRows))
                resultSetEmpty = resultSetEmpty + 1
                ' The filled row is added, and then a fresh unattached row takes the next record.
                LoadRowXstatus()

                CreateNewRowXstatus()
                ScanNextXstatus()
            Loop
        End If


        'try to restore current row

        If resultSetEmpty > 0 Then
            ' RcdFound117 ends at 1 when at least one row was added and at 0 otherwise.
            ' FillByStatusID returns its result from this value.
            RcdFound117 = 1
        End If

        ScanEndXstatus()

        If xStatusSet.xStatus.Count > 0 Then
            rowxStatus = xStatusSet.xStatus(xStatusSet.xStatus.Count - 1)
        End If

    End Sub

    Private Sub LoadByStatusID(ByVal startRow As Integer, ByVal maxRows As Integer)

        'disable dataset constraints
        Dim enforce As Boolean = xStatusSet.EnforceConstraints

        'load data
        xStatusSet.xStatus.BeginLoadData()
        ScanByStatusID(startRow, maxRows)
        xStatusSet.xStatus.EndLoadData()

        'restore constraints
        xStatusSet.EnforceConstraints = enforce


        'try to restore current row
        If xStatusSet.xStatus.Count > 0 Then
            rowxStatus = xStatusSet.xStatus(xStatusSet.xStatus.Count - 1)
        End If

    End Sub

    Private Sub AddRowXstatus()

        xStatusSet.xStatus.AddxStatusRow(rowxStatus)

    End Sub

#Region "Events"

    'Delegates for the update event
    Public Delegate Sub xStatusUpdateEventHandler(ByVal sender As Object, ByVal e As xStatusEventArgs)

    ''' <summary>
    ''' An event on the xStatus table
    ''' </summary>
    Public Event xStatusUpdated As xStatusUpdateEventHandler

    ''' <summary>
    ''' Raised only when at least one handler is attached.
    ''' </summary>
    Private Sub OnxStatusUpdated(ByVal e As xStatusEventArgs)

        If Not xStatusUpdatedEvent Is Nothing Then
            RaiseEvent xStatusUpdated(Me, e)
        End If

    End Sub

    ''' <summary>
    ''' An event on the xStatus table
    ''' </summary>
    Public Event xStatusUpdating As xStatusUpdateEventHandler

    Private Sub OnxStatusUpdating(ByVal e As xStatusEventArgs)
        If Not xStatusUpdatingEvent Is Nothing Then
            RaiseEvent xStatusUpdating(Me, e)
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
        RcdFound117 = 0
        scmdbuf = ""
        recordCount = 0
        _Gxremove = False
        ' Fresh objects serve as placeholders. ReadRowXstatus overwrites them before any comparison
        ' runs.
        m__StatusNameOriginal = New Object()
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
    ''' Event data for xStatusUpdating and xStatusUpdated: the row being written and the statement
    ''' type. For deletes the row is the clone of the original values.
    ''' </summary>
    Public Class xStatusEventArgs
        Inherits System.EventArgs

        Private m_statementType As System.Data.StatementType

        Private m_dataRow As xStatusDataSet.xStatusRow

        Public Sub New(ByVal row As xStatusDataSet.xStatusRow, ByVal statementType As System.Data.StatementType)
            MyBase.New()
            m_dataRow = row
            m_statementType = statementType
        End Sub

        Public ReadOnly Property StatementType() As System.Data.StatementType
            Get
                Return m_statementType
            End Get
        End Property

        Public Property Row() As xStatusDataSet.xStatusRow
            Get
                Return m_dataRow
            End Get
            Set(ByVal Value As xStatusDataSet.xStatusRow)
                m_dataRow = Value
            End Set
        End Property

    End Class

    <Serializable()> _
    Public Class xStatusNotFoundException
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
    Public Class xStatusDataLockedException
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
    Public Class xStatusDataChangedException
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
