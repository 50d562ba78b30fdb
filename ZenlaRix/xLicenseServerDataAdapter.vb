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
''' Data adapter for the xLicenseServer table (one licence server per row), implementing
''' IDataAdapter. Every public call builds its own DataStore in InitializeMembers and disposes it in
''' Cleanup. The instance keeps per-call state in fields (rowxLicenseServer, Gx_mode, the captured
''' originals), so one instance must not run two calls at once.
''' </summary>
Public Class xLicenseServerDataAdapter
    Implements System.Data.IDataAdapter
    Implements IxLicenseServerDataAdapter

#Region "class members"

    'data sets for result of select statements
    Private xLicenseServerSet As xLicenseServerDataSet

    'member variables
    Private daCurrentTransaction As IDbTransaction

    Private rowxLicenseServer As xLicenseServerDataSet.xLicenseServerRow

    'array containing parameters of fill method
    Private fillDataParameters As DbParameter()

    'command strings
    Private ReadOnly m_SelectString113 As String

    'member variables
    Private RcdFound113 As Short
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

    Private cmxLicenseServerSelect1 As ReadWriteCommand
    Private xLicenseServerSelect1 As IDataReader

    Private cmxLicenseServerSelect2 As ReadWriteCommand
    Private xLicenseServerSelect2 As IDataReader

    Private Gx_mode As System.Data.StatementType
    Private sMode113 As System.Data.StatementType

    Private m__LicenseServerValueOriginal As Object
    Private m__LicenseServerDateOriginal As Object

#End Region

#Region "constructor"
    Public Sub New()
        MyBase.New()
        ' This column order fixes the reader indexes used in ScanLoadXlicenseserver:
        ' LicenseServerKey at 0 through LicenseServerDate at 2.
        m_SelectString113 = "TM1.[LicenseServerKey], TM1.[LicenseServerValue], TM1.[LicenseServerDate]"

    End Sub

    Private Sub InitializeMembers()
        xLicenseServerSet = New xLicenseServerDataSet()
        Initialize()
        ' A new DataStore is built for every call, and Cleanup disposes it, so no connection
        ' outlives a public method.
        dsDefault = New DataStore(New SqlServer2005Handler(), "System.Data.SqlClient", Configuration.ConnectionString, DeklaritTransaction.TransactionSlotName)
    End Sub

#End Region

    Public Property Transaction() As System.Data.IDbTransaction Implements IxLicenseServerDataAdapter.Transaction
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
    Public Property MissingMappingAction() As System.Data.MissingMappingAction Implements IDataAdapter.MissingMappingAction, IxLicenseServerDataAdapter.MissingMappingAction
        Get
            Return System.Data.MissingMappingAction.Passthrough
        End Get
        Set(ByVal Value As System.Data.MissingMappingAction)

        End Set
    End Property

    ''' <summary>
    ''' Always Ignore, and the setter discards its value.
    ''' </summary>
    Public Property MissingSchemaAction() As System.Data.MissingSchemaAction Implements IDataAdapter.MissingSchemaAction, IxLicenseServerDataAdapter.MissingSchemaAction
        Get
            Return System.Data.MissingSchemaAction.Ignore
        End Get
        Set(ByVal Value As System.Data.MissingSchemaAction)

        End Set
    End Property

    ''' <summary>
    ''' A new empty collection is returned on every call, so mappings added to it are not kept.
    ''' </summary>
    Public ReadOnly Property TableMappings() As System.Data.ITableMappingCollection Implements IDataAdapter.TableMappings, IxLicenseServerDataAdapter.TableMappings
        Get
            Dim mappings As New DataTableMappingCollection()


            Return mappings
        End Get
    End Property

#End Region

#Region "API"

    ''' <summary>
    ''' Returns the tables already in the dataset. schemaType isn't used and nothing is read from
    ''' the database.
    ''' </summary>
    Public Overridable Function FillSchema(ByVal dataSet As DataSet, ByVal schemaType As System.Data.SchemaType) As System.Data.DataTable() Implements System.Data.IDataAdapter.FillSchema, IxLicenseServerDataAdapter.FillSchema

        Dim tables(dataSet.Tables.Count - 1) As System.Data.DataTable

        dataSet.Tables.CopyTo(tables, 0)

        Return tables

    End Function

#Region "Fill"

    ''' <summary>
    ''' LicenseServerKey must be present. DBNull makes the conversion throw InvalidCastException.
    ''' </summary>
    Public Overridable Function Fill(ByVal dataSet As xLicenseServerDataSet, ByVal dataRecord As System.Data.IDataRecord) As Integer Implements IxLicenseServerDataAdapter.Fill


        Return Fill(dataSet, CStr(dataRecord("LicenseServerKey")))


    End Function

    ''' <summary>
    ''' LicenseServerKey must be present. DBNull makes the conversion throw InvalidCastException.
    ''' </summary>
    Public Overridable Function Fill(ByVal dataSet As xLicenseServerDataSet, ByVal dataRecord As System.Data.DataRow) As Integer Implements IxLicenseServerDataAdapter.Fill


        Return Fill(dataSet, CStr(dataRecord("LicenseServerKey")))


    End Function

    Public Overridable Function Fill(ByVal dataSet As xLicenseServerDataSet, ByVal licenseServerKey As String) As Integer Implements IxLicenseServerDataAdapter.Fill


        If Not FillByLicenseServerKey(dataSet, licenseServerKey) Then
            ' When nothing is found, this overload throws. FillByLicenseServerKey returns False
            ' instead.
            Throw New xLicenseServerNotFoundException(String.Format(CultureInfo.InvariantCulture, resourceManager.GetString("inex"), New String() {resourceManagerTables.GetString("xLicenseServer")}))
        End If

        ' Always returns 0, not the number of rows loaded. The other Fill methods do the same.
        Return 0

    End Function


    Public Overridable Function Fill(ByVal dataSet As xLicenseServerDataSet) As Integer Implements IxLicenseServerDataAdapter.Fill


        ' Once GetFillParameters has been called, this overload always loads the single row whose
        ' key is in the parameters' Value, and it throws xLicenseServerNotFoundException when there
        ' is none.
        If (Not (fillDataParameters) Is Nothing) Then
            Return Fill(dataSet, fillDataParameters(0).Value.ToString())
        End If

        Try

            InitializeMembers()

            connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)
            xLicenseServerSet = dataSet

            LoadChildXlicenseserver(0, -1)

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
    Public Overridable Function FillByLicenseServerKey(ByVal dataSet As xLicenseServerDataSet, ByVal licenseServerKey As String) As Boolean Implements IxLicenseServerDataAdapter.FillByLicenseServerKey


        InitializeMembers()

        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)
        xLicenseServerSet = dataSet

        ' The unattached row carries the key that ScanByLicenseServerKey binds as its parameter. The
        ' first result record then overwrites it and it is added to the table.
        rowxLicenseServer = xLicenseServerSet.xLicenseServer.NewxLicenseServerRow
        rowxLicenseServer.LicenseServerKey = licenseServerKey

        Try
            LoadByLicenseServerKey(0, -1)

            dataSet.AcceptChanges()
        Finally
            Cleanup()
        End Try

        If (RcdFound113 = 0) Then
            Return False
        End If

        Return True

    End Function

    ''' <summary>
    ''' The IDataAdapter entry point. A DataSet of another type is filled through a new
    ''' xLicenseServerDataSet that is then merged into it.
    ''' </summary>
    Public Overridable Function Fill(ByVal dataSet As System.Data.DataSet) As Integer Implements System.Data.IDataAdapter.Fill, IxLicenseServerDataAdapter.Fill

        xLicenseServerSet = TryCast(dataSet, xLicenseServerDataSet)

        If Not xLicenseServerSet Is Nothing Then
            Return Fill(xLicenseServerSet)
        Else
            xLicenseServerSet = New xLicenseServerDataSet()
            Fill(xLicenseServerSet)
            dataSet.Merge(xLicenseServerSet)
            Return 0
        End If

    End Function

    Public Overridable Function FillPage(ByVal dataSet As xLicenseServerDataSet, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer Implements IxLicenseServerDataAdapter.FillPage

        InitializeMembers()

        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)
        xLicenseServerSet = dataSet
        Try
            LoadChildXlicenseserver(startRow, maxRows)

            dataSet.AcceptChanges()
        Finally
            Cleanup()
        End Try

        Return 0

    End Function

    Public Overridable Function GetRecordCount() As Integer Implements IxLicenseServerDataAdapter.GetRecordCount


        Try

            InitializeMembers()
            GetRecordCount = GetInternalRecordCount()
        Finally
            Cleanup()
        End Try

    End Function


    Private Function GetInternalRecordCount() As Integer


        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)

        cmxLicenseServerSelect1 = connDefault.GetCommand("SELECT COUNT(*) FROM [xLicenseServer] WITH (NOLOCK) ", False)

        xLicenseServerSelect1 = cmxLicenseServerSelect1.FetchData()

        If xLicenseServerSelect1.IsDBNull(0) Then
            recordCount = 0
        Else
            recordCount = xLicenseServerSelect1.GetInt32(0)
        End If

        xLicenseServerSelect1.Close()

        Return recordCount

    End Function
#End Region

    ''' <summary>
    ''' The array is created once per adapter and kept. Fill reads this same array, so setting Value
    ''' on its item switches Fill(xLicenseServerDataSet) to loading one row.
    ''' </summary>
    Public Overridable Function GetFillParameters() As System.Data.IDataParameter() Implements IDataAdapter.GetFillParameters, IxLicenseServerDataAdapter.GetFillParameters


        If (fillDataParameters Is Nothing) Then

            Dim bFact As DbProviderFactory = DbProviderFactories.GetFactory("System.Data.SqlClient")
            Dim param1 As DbParameter = bFact.CreateParameter()
            param1.ParameterName = "LicenseServerKey"
            param1.DbType = DbType.String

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
    Public Overridable Function Update(ByVal dataSet As System.Data.DataSet) As Integer Implements System.Data.IDataAdapter.Update, IxLicenseServerDataAdapter.Update

        InitializeMembers()

        xLicenseServerSet = CType(dataSet, xLicenseServerDataSet)

        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)

        If Not xLicenseServerSet Is Nothing Then

            Try
                connDefault.BeginTransaction()

                For Each level0Row As xLicenseServerDataSet.xLicenseServerRow In xLicenseServerSet.xLicenseServer
                    rowxLicenseServer = CType(level0Row, xLicenseServerDataSet.xLicenseServerRow)
                    If Helpers.IsRowChanged(rowxLicenseServer) Then
                        ReadRowXlicenseserver()
                        ' ReadRowXlicenseserver must run first: it sets Gx_mode, _Gxremove and the
                        ' captured originals that the write methods rely on.
                        If rowxLicenseServer.RowState = DataRowState.Added Then
                            InsertXlicenseserver()
                        Else
                            If _Gxremove Then
                                Delete()
                            Else

                                UpdateXlicenseserver()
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

    Private Sub LoadRowXlicenseserver()

        AddRowXlicenseserver()

    End Sub

    Private Sub ReadRowXlicenseserver()


        ' Gx_mode decides whether the concurrency check runs and which statement type the Updating
        ' event reports.
        Gx_mode = Mode.FromRowState(rowxLicenseServer.RowState)

        ' Correct fractional seconds bug for all smalldatetime and datetime fields. Deleted rows are
        ' skipped because their current version cannot be read.
        If Not (rowxLicenseServer.RowState = DataRowState.Deleted) Then
            rowxLicenseServer("LicenseServerDate") = DateTimeUtil.ResetMillisecondsObject(rowxLicenseServer("LicenseServerDate"))
        End If

        ' Reading the Original version of an Added row throws, so current values are captured for
        ' inserts. For Modified and Deleted rows, Original holds what was loaded, and
        ' CheckOptimisticConcurrencyXlicenseserver compares that with the database.
        If Not (rowxLicenseServer.RowState = DataRowState.Added) Then
            m__LicenseServerValueOriginal = rowxLicenseServer("LicenseServerValue", DataRowVersion.Original)
            m__LicenseServerDateOriginal = rowxLicenseServer("LicenseServerDate", DataRowVersion.Original)
        Else
            m__LicenseServerValueOriginal = rowxLicenseServer("LicenseServerValue")
            m__LicenseServerDateOriginal = rowxLicenseServer("LicenseServerDate")
        End If

        ' This flag alone makes Update choose Delete for the row.
        _Gxremove = rowxLicenseServer.RowState = DataRowState.Deleted


        ' Current values of a deleted row can't be read. From here on the clone built from its
        ' original values stands in for it, so Delete can read the key and event handlers get a
        ' readable row.
        If _Gxremove Then
            rowxLicenseServer = CType(DataSetUtil.CloneOriginalDataRow(rowxLicenseServer), xLicenseServerDataSet.xLicenseServerRow)
        End If


    End Sub

    Private Sub CheckOptimisticConcurrencyXlicenseserver()

        Dim cmxLicenseServerSelect3 As ReadWriteCommand
        Dim xLicenseServerSelect3 As IDataReader


        ' There is no stored row to compare for an insert, so the check does work only when Gx_mode
        ' isn't Insert.
        If Gx_mode <> StatementType.Insert Then

            ' UPDLOCK holds an update lock on the row until the transaction opened in Update ends.
            ' Another transaction therefore can't change the row between this comparison and the
            ' UPDATE or DELETE that follows.
            cmxLicenseServerSelect3 = connDefault.GetCommand("SELECT [LicenseServerKey], [LicenseServerValue], [LicenseServerDate] " & "FROM [xLicenseServer] WITH (UPDLOCK) " & "WHERE [LicenseServerKey] = @LicenseServerKey ", False)
            If cmxLicenseServerSelect3.IDbCommand.Parameters.Count = 0 Then
                cmxLicenseServerSelect3.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@LicenseServerKey", System.Data.DbType.String, 50))
            End If
            cmxLicenseServerSelect3.SetParameter(0, rowxLicenseServer("LicenseServerKey"))

            xLicenseServerSelect3 = cmxLicenseServerSelect3.FetchData()

            ' When the row can't be read under the lock, the save fails with
            ' xLicenseServerDataLockedException and Update rolls back the whole batch.
            If (cmxLicenseServerSelect3.Locked()) Then
                xLicenseServerSelect3.Close()
                Throw New xLicenseServerDataLockedException(String.Format(CultureInfo.InvariantCulture, resourceManager.GetString("lock"), New String() {resourceManagerTables.GetString("xLicenseServer")}))
            End If

            ' Each column read back under UPDLOCK is compared with the value captured in
            ' ReadRowXlicenseserver. A row that no longer exists also counts as changed; OrElse
            ' stops before any column is read from a reader that has no current row.
            If Not cmxLicenseServerSelect3.HasMoreRows _
                OrElse Not StringUtil.ObjectStringEquals(m__LicenseServerValueOriginal, dsDefault.Db.GetString(xLicenseServerSelect3, 1)) _
                OrElse Not DateTimeUtil.ObjectDateTimeEquals(m__LicenseServerDateOriginal, dsDefault.Db.GetDateTime(xLicenseServerSelect3, 2)) Then
                xLicenseServerSelect3.Close()
                Throw New xLicenseServerDataChangedException(String.Format(CultureInfo.InvariantCulture, resourceManager.GetString("waschg"), New String() {resourceManagerTables.GetString("xLicenseServer")}))
            End If

            xLicenseServerSelect3.Close()

        End If

    End Sub

    Private Sub InsertXlicenseserver()

        Dim insertstmt As ReadWriteCommand


        CheckOptimisticConcurrencyXlicenseserver()

        AfterConfirmXlicenseserver()

        ' The key is part of the row, so it is written with the other columns. A key that is already
        ' taken is a database error, which is thrown.
        insertstmt = connDefault.GetCommand("INSERT INTO [xLicenseServer] " & "([LicenseServerKey], [LicenseServerValue], [LicenseServerDate]) " & "VALUES " & "(@LicenseServerKey, @LicenseServerValue, @LicenseServerDate)", False)
        ' Parameters are added only when the command has none. SetParameter indexes follow this Add
        ' order.
        If insertstmt.IDbCommand.Parameters.Count = 0 Then
            insertstmt.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@LicenseServerKey", System.Data.DbType.String, 50))
            insertstmt.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@LicenseServerValue", System.Data.DbType.String, 250))
            insertstmt.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@LicenseServerDate", System.Data.DbType.DateTime))
        End If
        insertstmt.SetParameter(0, rowxLicenseServer("LicenseServerKey"))
        insertstmt.SetParameter(1, rowxLicenseServer("LicenseServerValue"))
        insertstmt.SetParameterDateTimeObject(2, rowxLicenseServer("LicenseServerDate"))

        insertstmt.ExecuteStmt()

        OnxLicenseServerUpdated(New xLicenseServerEventArgs(rowxLicenseServer, StatementType.Insert))

        EndLevelXlicenseserver()

    End Sub

    Private Sub UpdateXlicenseserver()

        Dim updatestmt As ReadWriteCommand


        CheckOptimisticConcurrencyXlicenseserver()

        AfterConfirmXlicenseserver()

        updatestmt = connDefault.GetCommand("UPDATE [xLicenseServer] " & "SET [LicenseServerValue]=@LicenseServerValue, [LicenseServerDate]=@LicenseServerDate " & " WHERE [LicenseServerKey] = @LicenseServerKey", False)
        If updatestmt.IDbCommand.Parameters.Count = 0 Then
            updatestmt.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@LicenseServerValue", System.Data.DbType.String, 250))
            updatestmt.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@LicenseServerDate", System.Data.DbType.DateTime))
            ' The key is added last to match the WHERE clause.
            updatestmt.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@LicenseServerKey", System.Data.DbType.String, 50))
        End If

        updatestmt.SetParameter(0, rowxLicenseServer("LicenseServerValue"))
        updatestmt.SetParameterDateTimeObject(1, rowxLicenseServer("LicenseServerDate"))
        updatestmt.SetParameter(2, rowxLicenseServer("LicenseServerKey"))
        updatestmt.ExecuteStmt()

        OnxLicenseServerUpdated(New xLicenseServerEventArgs(rowxLicenseServer, StatementType.Update))

        EndLevelXlicenseserver()

    End Sub

    Private Sub Delete()


        ' Delete mode makes the concurrency check run, since it skips only Insert, and lets Updating
        ' handlers see StatementType.Delete.
        Gx_mode = StatementType.Delete
        CheckOptimisticConcurrencyXlicenseserver()

        AfterConfirmXlicenseserver()

        Dim delstmt As ReadWriteCommand


        delstmt = connDefault.GetCommand("DELETE FROM [xLicenseServer]  WHERE [LicenseServerKey] = @LicenseServerKey", False)
        If delstmt.IDbCommand.Parameters.Count = 0 Then
            delstmt.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@LicenseServerKey", System.Data.DbType.String, 50))
        End If
        delstmt.SetParameter(0, rowxLicenseServer("LicenseServerKey"))
        delstmt.ExecuteStmt()

        ' For deletes, handlers receive the clone holding the original values.
        OnxLicenseServerUpdated(New xLicenseServerEventArgs(rowxLicenseServer, StatementType.Delete))
        ' This marks the clone from ReadRowXlicenseserver, not the row in the caller's dataset.
        rowxLicenseServer.Delete()


        sMode113 = Gx_mode
        Gx_mode = StatementType.Delete
        EndLevelXlicenseserver()

        Gx_mode = sMode113


    End Sub

    Private Sub EndLevelXlicenseserver()
        ' Resets IsModified after each row is written.
        IsModified = 0
    End Sub

    Private Sub ScanByLicenseServerKey(ByVal startRow As Integer, ByVal maxRows As Integer)


        m_WhereString = " WHERE TM1.[LicenseServerKey] = @LicenseServerKey"

        ' Paging rule shared by every Scan method. A negative maxRows reads all matching rows. With
        ' startRow 0, TOP maxRows is used. Otherwise ROW_NUMBER, which counts from 1, selects the
        ' window, so startRow is a 0-based offset: startRow 20 and maxRows 10 give rows 21 to 30.
        ' All three forms order by the key, so pages stay stable for a given set of rows.
        If Not maxRows < 0 Then
            If startRow = 0 Then
                scmdbuf = "SELECT TOP " & maxRows.ToString & "  " & m_SelectString113 & "  FROM [xLicenseServer] TM1 WITH (NOLOCK)" & m_WhereString & " ORDER BY TM1.[LicenseServerKey]"
            Else
                scmdbuf = " SELECT * FROM ( SELECT  " & m_SelectString113 & ", ROW_NUMBER() OVER  (  ORDER BY TM1.[LicenseServerKey] ) AS DK_PAGENUM " & "  FROM [xLicenseServer] TM1 WITH (NOLOCK) " & m_WhereString & " ) AS DK_PAGE WHERE DK_PAGENUM BETWEEN " & (startRow + 1).ToString() & " AND " & (startRow + maxRows).ToString()
            End If

        Else
            scmdbuf = "SELECT " & m_SelectString113 & " FROM [xLicenseServer] TM1 WITH (NOLOCK)" & m_WhereString & " ORDER BY TM1.[LicenseServerKey] "
        End If

        cmxLicenseServerSelect2 = connDefault.GetCommand(scmdbuf, False)
        If cmxLicenseServerSelect2.IDbCommand.Parameters.Count = 0 Then
            cmxLicenseServerSelect2.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@LicenseServerKey", System.Data.DbType.String, 50))
        End If
        cmxLicenseServerSelect2.SetParameter(0, rowxLicenseServer("LicenseServerKey"))

        xLicenseServerSelect2 = cmxLicenseServerSelect2.FetchData()


        RcdFound113 = 0

        ScanLoadXlicenseserver()

        LoadDataXlicenseserver(maxRows)

    End Sub

    Private Sub ScanStartXlicenseserver(ByVal startRow As Integer, ByVal maxRows As Integer)


        m_WhereString = ""

        ' Same paging rule as ScanByLicenseServerKey. With no WHERE clause, every row is a
        ' candidate.
        If Not maxRows < 0 Then
            If startRow = 0 Then
                scmdbuf = "SELECT TOP " & maxRows.ToString & "  " & m_SelectString113 & "  FROM [xLicenseServer] TM1 WITH (NOLOCK)" & m_WhereString & " ORDER BY TM1.[LicenseServerKey]"
            Else
                scmdbuf = " SELECT * FROM ( SELECT  " & m_SelectString113 & ", ROW_NUMBER() OVER  (  ORDER BY TM1.[LicenseServerKey] ) AS DK_PAGENUM " & "  FROM [xLicenseServer] TM1 WITH (NOLOCK) " & m_WhereString & " ) AS DK_PAGE WHERE DK_PAGENUM BETWEEN " & (startRow + 1).ToString() & " AND " & (startRow + maxRows).ToString()
            End If

        Else
            scmdbuf = "SELECT " & m_SelectString113 & " FROM [xLicenseServer] TM1 WITH (NOLOCK)" & m_WhereString & " ORDER BY TM1.[LicenseServerKey] "
        End If

        cmxLicenseServerSelect2 = connDefault.GetCommand(scmdbuf, False)

        xLicenseServerSelect2 = cmxLicenseServerSelect2.FetchData()


        RcdFound113 = 0

        ScanLoadXlicenseserver()

        LoadDataXlicenseserver(maxRows)

    End Sub

    Private Sub ScanNextXlicenseserver()

        ' HasMoreRows follows Read, so ScanLoadXlicenseserver sees the end of the reader.
        cmxLicenseServerSelect2.HasMoreRows = xLicenseServerSelect2.Read()


        RcdFound113 = 0

        ScanLoadXlicenseserver()

    End Sub

    Private Sub ScanLoadXlicenseserver()
        ' Rows are loaded in Select mode. Update sets the mode again per row through
        ' ReadRowXlicenseserver.
        Gx_mode = StatementType.Select
        If cmxLicenseServerSelect2.HasMoreRows Then
            RcdFound113 = 1

            ' The reader indexes follow m_SelectString113.
            rowxLicenseServer("LicenseServerKey") = dsDefault.Db.GetString(xLicenseServerSelect2, 0)
            rowxLicenseServer("LicenseServerValue") = dsDefault.Db.GetString(xLicenseServerSelect2, 1)
            rowxLicenseServer("LicenseServerDate") = dsDefault.Db.GetDateTime(xLicenseServerSelect2, 2)
        End If

    End Sub

    Private Sub ScanEndXlicenseserver()

        xLicenseServerSelect2.Close()

    End Sub

    ''' <summary>
    ''' Raised after the concurrency check and before the SQL runs. A handler that throws stops the
    ''' write, and Update rolls back the batch.
    ''' </summary>
    Private Sub AfterConfirmXlicenseserver()
        OnxLicenseServerUpdating(New xLicenseServerEventArgs(rowxLicenseServer, Gx_mode))
    End Sub

#End Region

#End Region

#End Region

    Private Sub CreateNewRowXlicenseserver()


        rowxLicenseServer = xLicenseServerSet.xLicenseServer.NewxLicenseServerRow()

    End Sub

    Private Sub LoadChildXlicenseserver(ByVal startRow As Integer, ByVal maxRows As Integer)

        CreateNewRowXlicenseserver()

        'disable dataset constraints
        Dim enforce As Boolean = xLicenseServerSet.EnforceConstraints

        'load data
        xLicenseServerSet.xLicenseServer.BeginLoadData()
        ' BeginLoadData suspends notifications, index upkeep and constraints while rows are added.
        ' EndLoadData checks them again and can throw ConstraintException. EnforceConstraints is put
        ' back to its value from before the load.
        ScanStartXlicenseserver(startRow, maxRows)
        xLicenseServerSet.xLicenseServer.EndLoadData()

        'restore constraints
        xLicenseServerSet.EnforceConstraints = enforce

    End Sub

    Private Sub LoadDataXlicenseserver(ByVal maxRows As Integer)


        'check if result set is empty
        Dim resultSetEmpty As Integer
        resultSetEmpty = 0

        If Not RcdFound113 = 0 Then
            ' The Scan method already loaded the first record into this row. Loading it again reads
            ' the same reader position into the same row.
            ScanLoadXlicenseserver()
            ' The loop stops at the end of the reader or once the count reaches maxRows. With
            ' maxRows -1 the count never equals it, so every row is read.
            Do While ((Not (RcdFound113 = 0)) AndAlso Not (resultSetEmpty = maxRows))
                resultSetEmpty = resultSetEmpty + 1
                ' The filled row is added, and then a fresh unattached row takes the next record.
                LoadRowXlicenseserver()

                CreateNewRowXlicenseserver()
                ScanNextXlicenseserver()
            Loop
        End If


        'try to restore current row

        If resultSetEmpty > 0 Then
            ' RcdFound113 ends at 1 when at least one row was added and at 0 otherwise.
            ' FillByLicenseServerKey returns its result from this value.
            RcdFound113 = 1
        End If

        ScanEndXlicenseserver()

        If xLicenseServerSet.xLicenseServer.Count > 0 Then
            rowxLicenseServer = xLicenseServerSet.xLicenseServer(xLicenseServerSet.xLicenseServer.Count - 1)
        End If

    End Sub

    Private Sub LoadByLicenseServerKey(ByVal startRow As Integer, ByVal maxRows As Integer)

        'disable dataset constraints
        Dim enforce As Boolean = xLicenseServerSet.EnforceConstraints

        'load data
        xLicenseServerSet.xLicenseServer.BeginLoadData()
        ScanByLicenseServerKey(startRow, maxRows)
        xLicenseServerSet.xLicenseServer.EndLoadData()

        'restore constraints
        xLicenseServerSet.EnforceConstraints = enforce


        'try to restore current row
        If xLicenseServerSet.xLicenseServer.Count > 0 Then
            rowxLicenseServer = xLicenseServerSet.xLicenseServer(xLicenseServerSet.xLicenseServer.Count - 1)
        End If

    End Sub

    Private Sub AddRowXlicenseserver()

        xLicenseServerSet.xLicenseServer.AddxLicenseServerRow(rowxLicenseServer)

    End Sub

#Region "Events"

    'Delegates for the update event
    Public Delegate Sub xLicenseServerUpdateEventHandler(ByVal sender As Object, ByVal e As xLicenseServerEventArgs)

    ''' <summary>
    ''' An event on the xLicenseServer table
    ''' </summary>
    Public Event xLicenseServerUpdated As xLicenseServerUpdateEventHandler

    ''' <summary>
    ''' Raised only when at least one handler is attached.
    ''' </summary>
    Private Sub OnxLicenseServerUpdated(ByVal e As xLicenseServerEventArgs)

        If Not xLicenseServerUpdatedEvent Is Nothing Then
            RaiseEvent xLicenseServerUpdated(Me, e)
        End If

    End Sub

    ''' <summary>
    ''' An event on the xLicenseServer table
    ''' </summary>
    Public Event xLicenseServerUpdating As xLicenseServerUpdateEventHandler

    Private Sub OnxLicenseServerUpdating(ByVal e As xLicenseServerEventArgs)
        If Not xLicenseServerUpdatingEvent Is Nothing Then
            RaiseEvent xLicenseServerUpdating(Me, e)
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
        RcdFound113 = 0
        scmdbuf = ""
        recordCount = 0
        _Gxremove = False
        ' Fresh objects serve as placeholders. ReadRowXlicenseserver overwrites them before any
        ' comparison runs.
        m__LicenseServerValueOriginal = New Object()
        m__LicenseServerDateOriginal = New Object()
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
    ''' Event data for xLicenseServerUpdating and xLicenseServerUpdated: the row being written and
    ''' the statement type. For deletes the row is the clone of the original values.
    ''' </summary>
    Public Class xLicenseServerEventArgs
        Inherits System.EventArgs

        Private m_statementType As System.Data.StatementType

        Private m_dataRow As xLicenseServerDataSet.xLicenseServerRow

        Public Sub New(ByVal row As xLicenseServerDataSet.xLicenseServerRow, ByVal statementType As System.Data.StatementType)
            MyBase.New()
            m_dataRow = row
            m_statementType = statementType
        End Sub

        Public ReadOnly Property StatementType() As System.Data.StatementType
            Get
                Return m_statementType
            End Get
        End Property

        Public Property Row() As xLicenseServerDataSet.xLicenseServerRow
            Get
                Return m_dataRow
            End Get
            Set(ByVal Value As xLicenseServerDataSet.xLicenseServerRow)
                m_dataRow = Value
            End Set
        End Property

    End Class

    <Serializable()> _
    Public Class xLicenseServerNotFoundException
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
    Public Class xLicenseServerDataLockedException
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
    Public Class xLicenseServerDataChangedException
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
