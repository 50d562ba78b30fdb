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
''' Data adapter for the xLicenses table (one licence per row), implementing IDataAdapter. Every
''' public call builds its own DataStore in InitializeMembers and disposes it in Cleanup. The
''' instance keeps per-call state in fields (rowxLicenses, Gx_mode, the captured originals), so one
''' instance must not run two calls at once.
''' </summary>
Public Class xLicensesDataAdapter
    Implements System.Data.IDataAdapter
    Implements IxLicensesDataAdapter

#Region "class members"

    'data sets for result of select statements
    Private xLicensesSet As xLicensesDataSet

    'member variables
    Private daCurrentTransaction As IDbTransaction

    Private rowxLicenses As xLicensesDataSet.xLicensesRow

    'array containing parameters of fill method
    Private fillDataParameters As DbParameter()

    'command strings
    Private ReadOnly m_SelectString112 As String

    'member variables
    Private RcdFound112 As Short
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

    Private cmxLicensesSelect1 As ReadWriteCommand
    Private xLicensesSelect1 As IDataReader

    Private cmxLicensesSelect2 As ReadWriteCommand
    Private xLicensesSelect2 As IDataReader

    Private Gx_mode As System.Data.StatementType
    Private sMode112 As System.Data.StatementType

    Private m__LicenseValueOriginal As Object
    Private m__LicenseDateOriginal As Object

#End Region

#Region "constructor"
    Public Sub New()
        MyBase.New()
        ' This column order fixes the reader indexes used in ScanLoadXlicenses: LicenseKey at 0
        ' through LicenseDate at 2.
        m_SelectString112 = "TM1.[LicenseKey], TM1.[LicenseValue], TM1.[LicenseDate]"

    End Sub

    Private Sub InitializeMembers()
        xLicensesSet = New xLicensesDataSet()
        Initialize()
        ' A new DataStore is built for every call, and Cleanup disposes it, so no connection
        ' outlives a public method.
        dsDefault = New DataStore(New SqlServer2005Handler(), "System.Data.SqlClient", Configuration.ConnectionString, DeklaritTransaction.TransactionSlotName)
    End Sub

#End Region

    Public Property Transaction() As System.Data.IDbTransaction Implements IxLicensesDataAdapter.Transaction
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
    Public Property MissingMappingAction() As System.Data.MissingMappingAction Implements IDataAdapter.MissingMappingAction, IxLicensesDataAdapter.MissingMappingAction
        Get
            Return System.Data.MissingMappingAction.Passthrough
        End Get
        Set(ByVal Value As System.Data.MissingMappingAction)

        End Set
    End Property

    ''' <summary>
    ''' Always Ignore, and the setter discards its value.
    ''' </summary>
    Public Property MissingSchemaAction() As System.Data.MissingSchemaAction Implements IDataAdapter.MissingSchemaAction, IxLicensesDataAdapter.MissingSchemaAction
        Get
            Return System.Data.MissingSchemaAction.Ignore
        End Get
        Set(ByVal Value As System.Data.MissingSchemaAction)

        End Set
    End Property

    ''' <summary>
    ''' A new empty collection is returned on every call, so mappings added to it are not kept.
    ''' </summary>
    Public ReadOnly Property TableMappings() As System.Data.ITableMappingCollection Implements IDataAdapter.TableMappings, IxLicensesDataAdapter.TableMappings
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
    Public Overridable Function FillSchema(ByVal dataSet As DataSet, ByVal schemaType As System.Data.SchemaType) As System.Data.DataTable() Implements System.Data.IDataAdapter.FillSchema, IxLicensesDataAdapter.FillSchema

        Dim tables(dataSet.Tables.Count - 1) As System.Data.DataTable

        dataSet.Tables.CopyTo(tables, 0)

        Return tables

    End Function

#Region "Fill"

    ''' <summary>
    ''' LicenseKey must be present. DBNull makes the conversion throw InvalidCastException.
    ''' </summary>
    Public Overridable Function Fill(ByVal dataSet As xLicensesDataSet, ByVal dataRecord As System.Data.IDataRecord) As Integer Implements IxLicensesDataAdapter.Fill


        Return Fill(dataSet, CStr(dataRecord("LicenseKey")))


    End Function

    ''' <summary>
    ''' LicenseKey must be present. DBNull makes the conversion throw InvalidCastException.
    ''' </summary>
    Public Overridable Function Fill(ByVal dataSet As xLicensesDataSet, ByVal dataRecord As System.Data.DataRow) As Integer Implements IxLicensesDataAdapter.Fill


        Return Fill(dataSet, CStr(dataRecord("LicenseKey")))


    End Function

    Public Overridable Function Fill(ByVal dataSet As xLicensesDataSet, ByVal licenseKey As String) As Integer Implements IxLicensesDataAdapter.Fill


        If Not FillByLicenseKey(dataSet, licenseKey) Then
            ' When nothing is found, this overload throws. FillByLicenseKey returns False instead.
            Throw New xLicensesNotFoundException(String.Format(CultureInfo.InvariantCulture, resourceManager.GetString("inex"), New String() {resourceManagerTables.GetString("xLicenses")}))
        End If

        ' Always returns 0, not the number of rows loaded. The other Fill methods do the same.
        Return 0

    End Function


    Public Overridable Function Fill(ByVal dataSet As xLicensesDataSet) As Integer Implements IxLicensesDataAdapter.Fill


        ' Once GetFillParameters has been called, this overload always loads the single row whose
        ' key is in the parameters' Value, and it throws xLicensesNotFoundException when there is
        ' none.
        If (Not (fillDataParameters) Is Nothing) Then
            Return Fill(dataSet, fillDataParameters(0).Value.ToString())
        End If

        Try

            InitializeMembers()

            connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)
            xLicensesSet = dataSet

            LoadChildXlicenses(0, -1)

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
    Public Overridable Function FillByLicenseKey(ByVal dataSet As xLicensesDataSet, ByVal licenseKey As String) As Boolean Implements IxLicensesDataAdapter.FillByLicenseKey


        InitializeMembers()

        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)
        xLicensesSet = dataSet

        ' The unattached row carries the key that ScanByLicenseKey binds as its parameter. The first
        ' result record then overwrites it and it is added to the table.
        rowxLicenses = xLicensesSet.xLicenses.NewxLicensesRow
        rowxLicenses.LicenseKey = licenseKey

        Try
            LoadByLicenseKey(0, -1)

            dataSet.AcceptChanges()
        Finally
            Cleanup()
        End Try

        If (RcdFound112 = 0) Then
            Return False
        End If

        Return True

    End Function

    ''' <summary>
    ''' The IDataAdapter entry point. A DataSet of another type is filled through a new
    ''' xLicensesDataSet that is then merged into it.
    ''' </summary>
    Public Overridable Function Fill(ByVal dataSet As System.Data.DataSet) As Integer Implements System.Data.IDataAdapter.Fill, IxLicensesDataAdapter.Fill

        xLicensesSet = TryCast(dataSet, xLicensesDataSet)

        If Not xLicensesSet Is Nothing Then
            Return Fill(xLicensesSet)
        Else
            xLicensesSet = New xLicensesDataSet()
            Fill(xLicensesSet)
            dataSet.Merge(xLicensesSet)
            Return 0
        End If

    End Function

    Public Overridable Function FillPage(ByVal dataSet As xLicensesDataSet, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer Implements IxLicensesDataAdapter.FillPage

        InitializeMembers()

        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)
        xLicensesSet = dataSet
        Try
            LoadChildXlicenses(startRow, maxRows)

            dataSet.AcceptChanges()
        Finally
            Cleanup()
        End Try

        Return 0

    End Function

    Public Overridable Function GetRecordCount() As Integer Implements IxLicensesDataAdapter.GetRecordCount


        Try

            InitializeMembers()
            GetRecordCount = GetInternalRecordCount()
        Finally
            Cleanup()
        End Try

    End Function


    Private Function GetInternalRecordCount() As Integer


        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)

        cmxLicensesSelect1 = connDefault.GetCommand("SELECT COUNT(*) FROM [xLicenses] WITH (NOLOCK) ", False)

        xLicensesSelect1 = cmxLicensesSelect1.FetchData()

        If xLicensesSelect1.IsDBNull(0) Then
            recordCount = 0
        Else
            recordCount = xLicensesSelect1.GetInt32(0)
        End If

        xLicensesSelect1.Close()

        Return recordCount

    End Function
#End Region

    ''' <summary>
    ''' The array is created once per adapter and kept. Fill reads this same array, so setting Value
    ''' on its item switches Fill(xLicensesDataSet) to loading one row.
    ''' </summary>
    Public Overridable Function GetFillParameters() As System.Data.IDataParameter() Implements IDataAdapter.GetFillParameters, IxLicensesDataAdapter.GetFillParameters


        If (fillDataParameters Is Nothing) Then

            Dim bFact As DbProviderFactory = DbProviderFactories.GetFactory("System.Data.SqlClient")
            Dim param1 As DbParameter = bFact.CreateParameter()
            param1.ParameterName = "LicenseKey"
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
    Public Overridable Function Update(ByVal dataSet As System.Data.DataSet) As Integer Implements System.Data.IDataAdapter.Update, IxLicensesDataAdapter.Update

        InitializeMembers()

        xLicensesSet = CType(dataSet, xLicensesDataSet)

        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)

        If Not xLicensesSet Is Nothing Then

            Try
                connDefault.BeginTransaction()

                For Each level0Row As xLicensesDataSet.xLicensesRow In xLicensesSet.xLicenses
                    rowxLicenses = CType(level0Row, xLicensesDataSet.xLicensesRow)
                    If Helpers.IsRowChanged(rowxLicenses) Then
                        ReadRowXlicenses()
                        ' ReadRowXlicenses must run first: it sets Gx_mode, _Gxremove and the
                        ' captured originals that the write methods rely on.
                        If rowxLicenses.RowState = DataRowState.Added Then
                            InsertXlicenses()
                        Else
                            If _Gxremove Then
                                Delete()
                            Else

                                UpdateXlicenses()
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

    Private Sub LoadRowXlicenses()

        AddRowXlicenses()

    End Sub

    Private Sub ReadRowXlicenses()


        ' Gx_mode decides whether the concurrency check runs and which statement type the Updating
        ' event reports.
        Gx_mode = Mode.FromRowState(rowxLicenses.RowState)

        ' Correct fractional seconds bug for all smalldatetime and datetime fields. Deleted rows are
        ' skipped because their current version cannot be read.
        If Not (rowxLicenses.RowState = DataRowState.Deleted) Then
            rowxLicenses("LicenseDate") = DateTimeUtil.ResetMillisecondsObject(rowxLicenses("LicenseDate"))
        End If

        ' Reading the Original version of an Added row throws, so current values are captured for
        ' inserts. For Modified and Deleted rows, Original holds what was loaded, and
        ' CheckOptimisticConcurrencyXlicenses compares that with the database.
        If Not (rowxLicenses.RowState = DataRowState.Added) Then
            m__LicenseValueOriginal = rowxLicenses("LicenseValue", DataRowVersion.Original)
            m__LicenseDateOriginal = rowxLicenses("LicenseDate", DataRowVersion.Original)
        Else
            m__LicenseValueOriginal = rowxLicenses("LicenseValue")
            m__LicenseDateOriginal = rowxLicenses("LicenseDate")
        End If

        ' This flag alone makes Update choose Delete for the row.
        _Gxremove = rowxLicenses.RowState = DataRowState.Deleted


        ' Current values of a deleted row can't be read. From here on the clone built from its
        ' original values stands in for it, so Delete can read the key and event handlers get a
        ' readable row.
        If _Gxremove Then
            rowxLicenses = CType(DataSetUtil.CloneOriginalDataRow(rowxLicenses), xLicensesDataSet.xLicensesRow)
        End If


    End Sub

    Private Sub CheckOptimisticConcurrencyXlicenses()

        Dim cmxLicensesSelect3 As ReadWriteCommand
        Dim xLicensesSelect3 As IDataReader


        ' There is no stored row to compare for an insert, so the check does work only when Gx_mode
        ' isn't Insert.
        If Gx_mode <> StatementType.Insert Then

            ' UPDLOCK holds an update lock on the row until the transaction opened in Update ends.
            ' Another transaction therefore can't change the row between this comparison and the
            ' UPDATE or DELETE that follows.
            cmxLicensesSelect3 = connDefault.GetCommand("SELECT [LicenseKey], [LicenseValue], [LicenseDate] " & "FROM [xLicenses] WITH (UPDLOCK) " & "WHERE [LicenseKey] = @LicenseKey ", False)
            If cmxLicensesSelect3.IDbCommand.Parameters.Count = 0 Then
                cmxLicensesSelect3.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@LicenseKey", System.Data.DbType.String, 50))
            End If
            cmxLicensesSelect3.SetParameter(0, rowxLicenses("LicenseKey"))

            xLicensesSelect3 = cmxLicensesSelect3.FetchData()

            ' When the row can't be read under the lock, the save fails with
            ' xLicensesDataLockedException and Update rolls back the whole batch.
            If (cmxLicensesSelect3.Locked()) Then
                xLicensesSelect3.Close()
                Throw New xLicensesDataLockedException(String.Format(CultureInfo.InvariantCulture, resourceManager.GetString("lock"), New String() {resourceManagerTables.GetString("xLicenses")}))
            End If

            ' Each column read back under UPDLOCK is compared with the value captured in
            ' ReadRowXlicenses. A row that no longer exists also counts as changed; OrElse stops
            ' before any column is read from a reader that has no current row.
            If Not cmxLicensesSelect3.HasMoreRows _
                OrElse Not StringUtil.ObjectStringEquals(m__LicenseValueOriginal, dsDefault.Db.GetString(xLicensesSelect3, 1)) _
                OrElse Not DateTimeUtil.ObjectDateTimeEquals(m__LicenseDateOriginal, dsDefault.Db.GetDateTime(xLicensesSelect3, 2)) Then
                xLicensesSelect3.Close()
                Throw New xLicensesDataChangedException(String.Format(CultureInfo.InvariantCulture, resourceManager.GetString("waschg"), New String() {resourceManagerTables.GetString("xLicenses")}))
            End If

            xLicensesSelect3.Close()

        End If

    End Sub

    Private Sub InsertXlicenses()

        Dim insertstmt As ReadWriteCommand


        CheckOptimisticConcurrencyXlicenses()

        AfterConfirmXlicenses()

        ' The key is part of the row, so it is written with the other columns. A key that is already
        ' taken is a database error, which is thrown.
        insertstmt = connDefault.GetCommand("INSERT INTO [xLicenses] " & "([LicenseKey], [LicenseValue], [LicenseDate]) " & "VALUES " & "(@LicenseKey, @LicenseValue, @LicenseDate)", False)
        ' Parameters are added only when the command has none. SetParameter indexes follow this Add
        ' order.
        If insertstmt.IDbCommand.Parameters.Count = 0 Then
            insertstmt.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@LicenseKey", System.Data.DbType.String, 50))
            insertstmt.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@LicenseValue", System.Data.DbType.String, 250))
            insertstmt.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@LicenseDate", System.Data.DbType.DateTime))
        End If
        insertstmt.SetParameter(0, rowxLicenses("LicenseKey"))
        insertstmt.SetParameter(1, rowxLicenses("LicenseValue"))
        insertstmt.SetParameterDateTimeObject(2, rowxLicenses("LicenseDate"))

        insertstmt.ExecuteStmt()

        OnxLicensesUpdated(New xLicensesEventArgs(rowxLicenses, StatementType.Insert))

        EndLevelXlicenses()

    End Sub

    Private Sub UpdateXlicenses()

        Dim updatestmt As ReadWriteCommand


        CheckOptimisticConcurrencyXlicenses()

        AfterConfirmXlicenses()

        updatestmt = connDefault.GetCommand("UPDATE [xLicenses] " & "SET [LicenseValue]=@LicenseValue, [LicenseDate]=@LicenseDate " & " WHERE [LicenseKey] = @LicenseKey", False)
        If updatestmt.IDbCommand.Parameters.Count = 0 Then
            updatestmt.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@LicenseValue", System.Data.DbType.String, 250))
            updatestmt.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@LicenseDate", System.Data.DbType.DateTime))
            ' The key is added last to match the WHERE clause.
            updatestmt.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@LicenseKey", System.Data.DbType.String, 50))
        End If

        updatestmt.SetParameter(0, rowxLicenses("LicenseValue"))
        updatestmt.SetParameterDateTimeObject(1, rowxLicenses("LicenseDate"))
        updatestmt.SetParameter(2, rowxLicenses("LicenseKey"))
        updatestmt.ExecuteStmt()

        OnxLicensesUpdated(New xLicensesEventArgs(rowxLicenses, StatementType.Update))

        EndLevelXlicenses()

    End Sub

    Private Sub Delete()


        ' Delete mode makes the concurrency check run, since it skips only Insert, and lets Updating
        ' handlers see StatementType.Delete.
        Gx_mode = StatementType.Delete
        CheckOptimisticConcurrencyXlicenses()

        AfterConfirmXlicenses()

        Dim delstmt As ReadWriteCommand


        delstmt = connDefault.GetCommand("DELETE FROM [xLicenses]  WHERE [LicenseKey] = @LicenseKey", False)
        If delstmt.IDbCommand.Parameters.Count = 0 Then
            delstmt.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@LicenseKey", System.Data.DbType.String, 50))
        End If
        delstmt.SetParameter(0, rowxLicenses("LicenseKey"))
        delstmt.ExecuteStmt()

        ' For deletes, handlers receive the clone holding the original values.
        OnxLicensesUpdated(New xLicensesEventArgs(rowxLicenses, StatementType.Delete))
        ' This marks the clone from ReadRowXlicenses, not the row in the caller's dataset.
        rowxLicenses.Delete()


        sMode112 = Gx_mode
        Gx_mode = StatementType.Delete
        EndLevelXlicenses()

        Gx_mode = sMode112


    End Sub

    Private Sub EndLevelXlicenses()
        ' Resets IsModified after each row is written.
        IsModified = 0
    End Sub

    Private Sub ScanByLicenseKey(ByVal startRow As Integer, ByVal maxRows As Integer)


        m_WhereString = " WHERE TM1.[LicenseKey] = @LicenseKey"

        ' Paging rule shared by every Scan method. A negative maxRows reads all matching rows. With
        ' startRow 0, TOP maxRows is used. Otherwise ROW_NUMBER, which counts from 1, selects the
        ' window, so startRow is a 0-based offset: startRow 20 and maxRows 10 give rows 21 to 30.
        ' All three forms order by the key, so pages stay stable for a given set of rows.
        If Not maxRows < 0 Then
            If startRow = 0 Then
                scmdbuf = "SELECT TOP " & maxRows.ToString & "  " & m_SelectString112 & "  FROM [xLicenses] TM1 WITH (NOLOCK)" & m_WhereString & " ORDER BY TM1.[LicenseKey]"
            Else
                scmdbuf = " SELECT * FROM ( SELECT  " & m_SelectString112 & ", ROW_NUMBER() OVER  (  ORDER BY TM1.[LicenseKey] ) AS DK_PAGENUM " & "  FROM [xLicenses] TM1 WITH (NOLOCK) " & m_WhereString & " ) AS DK_PAGE WHERE DK_PAGENUM BETWEEN " & (startRow + 1).ToString() & " AND " & (startRow + maxRows).ToString()
            End If

        Else
            scmdbuf = "SELECT " & m_SelectString112 & " FROM [xLicenses] TM1 WITH (NOLOCK)" & m_WhereString & " ORDER BY TM1.[LicenseKey] "
        End If

        cmxLicensesSelect2 = connDefault.GetCommand(scmdbuf, False)
        If cmxLicensesSelect2.IDbCommand.Parameters.Count = 0 Then
            cmxLicensesSelect2.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@LicenseKey", System.Data.DbType.String, 50))
        End If
        cmxLicensesSelect2.SetParameter(0, rowxLicenses("LicenseKey"))

        xLicensesSelect2 = cmxLicensesSelect2.FetchData()


        RcdFound112 = 0

        ScanLoadXlicenses()

        LoadDataXlicenses(maxRows)

    End Sub

    Private Sub ScanStartXlicenses(ByVal startRow As Integer, ByVal maxRows As Integer)


        m_WhereString = ""

        ' Same paging rule as ScanByLicenseKey. With no WHERE clause, every row is a candidate.
        If Not maxRows < 0 Then
            If startRow = 0 Then
                scmdbuf = "SELECT TOP " & maxRows.ToString & "  " & m_SelectString112 & "  FROM [xLicenses] TM1 WITH (NOLOCK)" & m_WhereString & " ORDER BY TM1.[LicenseKey]"
            Else
                scmdbuf = " SELECT * FROM ( SELECT  " & m_SelectString112 & ", ROW_NUMBER() OVER  (  ORDER BY TM1.[LicenseKey] ) AS DK_PAGENUM " & "  FROM [xLicenses] TM1 WITH (NOLOCK) " & m_WhereString & " ) AS DK_PAGE WHERE DK_PAGENUM BETWEEN " & (startRow + 1).ToString() & " AND " & (startRow + maxRows).ToString()
            End If

        Else
            scmdbuf = "SELECT " & m_SelectString112 & " FROM [xLicenses] TM1 WITH (NOLOCK)" & m_WhereString & " ORDER BY TM1.[LicenseKey] "
        End If

        cmxLicensesSelect2 = connDefault.GetCommand(scmdbuf, False)

        xLicensesSelect2 = cmxLicensesSelect2.FetchData()


        RcdFound112 = 0

        ScanLoadXlicenses()

        LoadDataXlicenses(maxRows)

    End Sub

    Private Sub ScanNextXlicenses()

        ' HasMoreRows follows Read, so ScanLoadXlicenses sees the end of the reader.
        cmxLicensesSelect2.HasMoreRows = xLicensesSelect2.Read()


        RcdFound112 = 0

        ScanLoadXlicenses()

    End Sub

    Private Sub ScanLoadXlicenses()
        ' Rows are loaded in Select mode. Update sets the mode again per row through
        ' ReadRowXlicenses.
        Gx_mode = StatementType.Select
        If cmxLicensesSelect2.HasMoreRows Then
            RcdFound112 = 1

            ' The reader indexes follow m_SelectString112.
            rowxLicenses("LicenseKey") = dsDefault.Db.GetString(xLicensesSelect2, 0)
            rowxLicenses("LicenseValue") = dsDefault.Db.GetString(xLicensesSelect2, 1)
            rowxLicenses("LicenseDate") = dsDefault.Db.GetDateTime(xLicensesSelect2, 2)
        End If

    End Sub

    Private Sub ScanEndXlicenses()

        xLicensesSelect2.Close()

    End Sub

    ''' <summary>
    ''' Raised after the concurrency check and before the SQL runs. A handler that throws stops the
    ''' write, and Update rolls back the batch.
    ''' </summary>
    Private Sub AfterConfirmXlicenses()
        OnxLicensesUpdating(New xLicensesEventArgs(rowxLicenses, Gx_mode))
    End Sub

#End Region

#End Region

#End Region

    Private Sub CreateNewRowXlicenses()


        rowxLicenses = xLicensesSet.xLicenses.NewxLicensesRow()

    End Sub

    Private Sub LoadChildXlicenses(ByVal startRow As Integer, ByVal maxRows As Integer)

        CreateNewRowXlicenses()

        'disable dataset constraints
        Dim enforce As Boolean = xLicensesSet.EnforceConstraints

        'load data
        xLicensesSet.xLicenses.BeginLoadData()
        ' BeginLoadData suspends notifications, index upkeep and constraints while rows are added.
        ' EndLoadData checks them again and can throw ConstraintException. EnforceConstraints is put
        ' back to its value from before the load.
        ScanStartXlicenses(startRow, maxRows)
        xLicensesSet.xLicenses.EndLoadData()

        'restore constraints
        xLicensesSet.EnforceConstraints = enforce

    End Sub

    Private Sub LoadDataXlicenses(ByVal maxRows As Integer)


        'check if result set is empty
        Dim resultSetEmpty As Integer
        resultSetEmpty = 0

        If Not RcdFound112 = 0 Then
            ' The Scan method already loaded the first record into this row. Loading it again reads
            ' the same reader position into the same row.
            ScanLoadXlicenses()
            ' The loop stops at the end of the reader or once the count reaches maxRows. With
            ' maxRows -1 the count never equals it, so every row is read.
            Do While ((Not (RcdFound112 = 0)) AndAlso Not (resultSetEmpty = maxRows))
                resultSetEmpty = resultSetEmpty + 1
                ' The filled row is added, and then a fresh unattached row takes the next record.
                LoadRowXlicenses()

                CreateNewRowXlicenses()
                ScanNextXlicenses()
            Loop
        End If


        'try to restore current row

        If resultSetEmpty > 0 Then
            ' RcdFound112 ends at 1 when at least one row was added and at 0 otherwise.
            ' FillByLicenseKey returns its result from this value.
            RcdFound112 = 1
        End If

        ScanEndXlicenses()

        If xLicensesSet.xLicenses.Count > 0 Then
            rowxLicenses = xLicensesSet.xLicenses(xLicensesSet.xLicenses.Count - 1)
        End If

    End Sub

    Private Sub LoadByLicenseKey(ByVal startRow As Integer, ByVal maxRows As Integer)

        'disable dataset constraints
        Dim enforce As Boolean = xLicensesSet.EnforceConstraints

        'load data
        xLicensesSet.xLicenses.BeginLoadData()
        ScanByLicenseKey(startRow, maxRows)
        xLicensesSet.xLicenses.EndLoadData()

        'restore constraints
        xLicensesSet.EnforceConstraints = enforce


        'try to restore current row
        If xLicensesSet.xLicenses.Count > 0 Then
            rowxLicenses = xLicensesSet.xLicenses(xLicensesSet.xLicenses.Count - 1)
        End If

    End Sub

    Private Sub AddRowXlicenses()

        xLicensesSet.xLicenses.AddxLicensesRow(rowxLicenses)

    End Sub

#Region "Events"

    'Delegates for the update event
    Public Delegate Sub xLicensesUpdateEventHandler(ByVal sender As Object, ByVal e As xLicensesEventArgs)

    ''' <summary>
    ''' An event on the xLicenses table
    ''' </summary>
    Public Event xLicensesUpdated As xLicensesUpdateEventHandler

    ''' <summary>
    ''' Raised only when at least one handler is attached.
    ''' </summary>
    Private Sub OnxLicensesUpdated(ByVal e As xLicensesEventArgs)

        If Not xLicensesUpdatedEvent Is Nothing Then
            RaiseEvent xLicensesUpdated(Me, e)
        End If

    End Sub

    ''' <summary>
    ''' An event on the xLicenses table
    ''' </summary>
    Public Event xLicensesUpdating As xLicensesUpdateEventHandler

    Private Sub OnxLicensesUpdating(ByVal e As xLicensesEventArgs)
        If Not xLicensesUpdatingEvent Is Nothing Then
            RaiseEvent xLicensesUpdating(Me, e)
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
        RcdFound112 = 0
        scmdbuf = ""
        recordCount = 0
        _Gxremove = False
        ' Fresh objects serve as placeholders. ReadRowXlicenses overwrites them before any
        ' comparison runs.
        m__LicenseValueOriginal = New Object()
        m__LicenseDateOriginal = New Object()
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
    ''' Event data for xLicensesUpdating and xLicensesUpdated: the row being written and the
    ''' statement type. For deletes the row is the clone of the original values.
    ''' </summary>
    Public Class xLicensesEventArgs
        Inherits System.EventArgs

        Private m_statementType As System.Data.StatementType

        Private m_dataRow As xLicensesDataSet.xLicensesRow

        Public Sub New(ByVal row As xLicensesDataSet.xLicensesRow, ByVal statementType As System.Data.StatementType)
            MyBase.New()
            m_dataRow = row
            m_statementType = statementType
        End Sub

        Public ReadOnly Property StatementType() As System.Data.StatementType
            Get
                Return m_statementType
            End Get
        End Property

        Public Property Row() As xLicensesDataSet.xLicensesRow
            Get
                Return m_dataRow
            End Get
            Set(ByVal Value As xLicensesDataSet.xLicensesRow)
                m_dataRow = Value
            End Set
        End Property

    End Class

    <Serializable()> _
    Public Class xLicensesNotFoundException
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
    Public Class xLicensesDataLockedException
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
    Public Class xLicensesDataChangedException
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
