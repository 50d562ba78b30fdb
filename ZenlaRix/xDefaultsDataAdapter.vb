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
''' Data adapter for the xDefaults table (one default per row), implementing IDataAdapter. Every
''' public call builds its own DataStore in InitializeMembers and disposes it in Cleanup. The
''' instance keeps per-call state in fields (rowxDefaults, Gx_mode, the captured originals), so one
''' instance must not run two calls at once.
''' </summary>
Public Class xDefaultsDataAdapter
    Implements System.Data.IDataAdapter
    Implements IxDefaultsDataAdapter

#Region "class members"

    'data sets for result of select statements
    Private xDefaultsSet As xDefaultsDataSet

    'member variables
    Private daCurrentTransaction As IDbTransaction

    Private rowxDefaults As xDefaultsDataSet.xDefaultsRow

    'array containing parameters of fill method
    Private fillDataParameters As DbParameter()

    'command strings
    Private ReadOnly m_SelectString107 As String

    'member variables
    Private RcdFound107 As Short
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

    Private cmxDefaultsSelect1 As ReadWriteCommand
    Private xDefaultsSelect1 As IDataReader

    Private cmxDefaultsSelect2 As ReadWriteCommand
    Private xDefaultsSelect2 As IDataReader

    Private Gx_mode As System.Data.StatementType
    Private sMode107 As System.Data.StatementType

    Private m__DefaultKeyOriginal As Object
    Private m__DefaultValueOriginal As Object

#End Region

#Region "constructor"
    Public Sub New()
        MyBase.New()
        ' This column order fixes the reader indexes used in ScanLoadXdefaults: DefaultID at 0
        ' through DefaultValue at 2.
        m_SelectString107 = "TM1.[DefaultID], TM1.[DefaultKey], TM1.[DefaultValue]"

    End Sub

    Private Sub InitializeMembers()
        xDefaultsSet = New xDefaultsDataSet()
        Initialize()
        ' A new DataStore is built for every call, and Cleanup disposes it, so no connection
        ' outlives a public method.
        dsDefault = New DataStore(New SqlServer2005Handler(), "System.Data.SqlClient", Configuration.ConnectionString, DeklaritTransaction.TransactionSlotName)
    End Sub

#End Region

    Public Property Transaction() As System.Data.IDbTransaction Implements IxDefaultsDataAdapter.Transaction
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
    Public Property MissingMappingAction() As System.Data.MissingMappingAction Implements IDataAdapter.MissingMappingAction, IxDefaultsDataAdapter.MissingMappingAction
        Get
            Return System.Data.MissingMappingAction.Passthrough
        End Get
        Set(ByVal Value As System.Data.MissingMappingAction)

        End Set
    End Property

    ''' <summary>
    ''' Always Ignore, and the setter discards its value.
    ''' </summary>
    Public Property MissingSchemaAction() As System.Data.MissingSchemaAction Implements IDataAdapter.MissingSchemaAction, IxDefaultsDataAdapter.MissingSchemaAction
        Get
            Return System.Data.MissingSchemaAction.Ignore
        End Get
        Set(ByVal Value As System.Data.MissingSchemaAction)

        End Set
    End Property

    ''' <summary>
    ''' A new empty collection is returned on every call, so mappings added to it are not kept.
    ''' </summary>
    Public ReadOnly Property TableMappings() As System.Data.ITableMappingCollection Implements IDataAdapter.TableMappings, IxDefaultsDataAdapter.TableMappings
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
    Public Overridable Function FillSchema(ByVal dataSet As DataSet, ByVal schemaType As System.Data.SchemaType) As System.Data.DataTable() Implements System.Data.IDataAdapter.FillSchema, IxDefaultsDataAdapter.FillSchema

        Dim tables(dataSet.Tables.Count - 1) As System.Data.DataTable

        dataSet.Tables.CopyTo(tables, 0)

        Return tables

    End Function

#Region "Fill"

    ''' <summary>
    ''' DefaultID must be present and convertible to Int64. DBNull makes the conversion throw
    ''' InvalidCastException.
    ''' </summary>
    Public Overridable Function Fill(ByVal dataSet As xDefaultsDataSet, ByVal dataRecord As System.Data.IDataRecord) As Integer Implements IxDefaultsDataAdapter.Fill


        Return Fill(dataSet, CLng(dataRecord("DefaultID")))


    End Function

    ''' <summary>
    ''' DefaultID must be present and convertible to Int64. DBNull makes the conversion throw
    ''' InvalidCastException.
    ''' </summary>
    Public Overridable Function Fill(ByVal dataSet As xDefaultsDataSet, ByVal dataRecord As System.Data.DataRow) As Integer Implements IxDefaultsDataAdapter.Fill


        Return Fill(dataSet, CLng(dataRecord("DefaultID")))


    End Function

    Public Overridable Function Fill(ByVal dataSet As xDefaultsDataSet, ByVal defaultID As Int64) As Integer Implements IxDefaultsDataAdapter.Fill


        If Not FillByDefaultID(dataSet, defaultID) Then
            ' When nothing is found, this overload throws. FillByDefaultID returns False instead.
            Throw New xDefaultsNotFoundException(String.Format(CultureInfo.InvariantCulture, resourceManager.GetString("inex"), New String() {resourceManagerTables.GetString("xDefaults")}))
        End If

        ' Always returns 0, not the number of rows loaded. The other Fill methods do the same.
        Return 0

    End Function


    Public Overridable Function Fill(ByVal dataSet As xDefaultsDataSet) As Integer Implements IxDefaultsDataAdapter.Fill


        ' Once GetFillParameters has been called, this overload always loads the single row whose
        ' key is in the parameters' Value, and it throws xDefaultsNotFoundException when there is
        ' none.
        If (Not (fillDataParameters) Is Nothing) Then
            Return Fill(dataSet, Int64.Parse(fillDataParameters(0).Value.ToString()))
        End If

        Try

            InitializeMembers()

            connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)
            xDefaultsSet = dataSet

            LoadChildXdefaults(0, -1)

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
    Public Overridable Function FillByDefaultID(ByVal dataSet As xDefaultsDataSet, ByVal defaultID As Int64) As Boolean Implements IxDefaultsDataAdapter.FillByDefaultID


        InitializeMembers()

        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)
        xDefaultsSet = dataSet

        ' The unattached row carries the key that ScanByDefaultID binds as its parameter. The first
        ' result record then overwrites it and it is added to the table.
        rowxDefaults = xDefaultsSet.xDefaults.NewxDefaultsRow
        rowxDefaults.DefaultID = defaultID

        Try
            LoadByDefaultID(0, -1)

            dataSet.AcceptChanges()
        Finally
            Cleanup()
        End Try

        If (RcdFound107 = 0) Then
            Return False
        End If

        Return True

    End Function

    ''' <summary>
    ''' The IDataAdapter entry point. A DataSet of another type is filled through a new
    ''' xDefaultsDataSet that is then merged into it.
    ''' </summary>
    Public Overridable Function Fill(ByVal dataSet As System.Data.DataSet) As Integer Implements System.Data.IDataAdapter.Fill, IxDefaultsDataAdapter.Fill

        xDefaultsSet = TryCast(dataSet, xDefaultsDataSet)

        If Not xDefaultsSet Is Nothing Then
            Return Fill(xDefaultsSet)
        Else
            xDefaultsSet = New xDefaultsDataSet()
            Fill(xDefaultsSet)
            dataSet.Merge(xDefaultsSet)
            Return 0
        End If

    End Function

    Public Overridable Function FillPage(ByVal dataSet As xDefaultsDataSet, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer Implements IxDefaultsDataAdapter.FillPage

        InitializeMembers()

        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)
        xDefaultsSet = dataSet
        Try
            LoadChildXdefaults(startRow, maxRows)

            dataSet.AcceptChanges()
        Finally
            Cleanup()
        End Try

        Return 0

    End Function

    Public Overridable Function GetRecordCount() As Integer Implements IxDefaultsDataAdapter.GetRecordCount


        Try

            InitializeMembers()
            GetRecordCount = GetInternalRecordCount()
        Finally
            Cleanup()
        End Try

    End Function


    Private Function GetInternalRecordCount() As Integer


        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)

        cmxDefaultsSelect1 = connDefault.GetCommand("SELECT COUNT(*) FROM [xDefaults] WITH (NOLOCK) ", False)

        xDefaultsSelect1 = cmxDefaultsSelect1.FetchData()

        If xDefaultsSelect1.IsDBNull(0) Then
            recordCount = 0
        Else
            recordCount = xDefaultsSelect1.GetInt32(0)
        End If

        xDefaultsSelect1.Close()

        Return recordCount

    End Function
#End Region

    ''' <summary>
    ''' The array is created once per adapter and kept. Fill reads this same array, so setting Value
    ''' on its item switches Fill(xDefaultsDataSet) to loading one row.
    ''' </summary>
    Public Overridable Function GetFillParameters() As System.Data.IDataParameter() Implements IDataAdapter.GetFillParameters, IxDefaultsDataAdapter.GetFillParameters


        If (fillDataParameters Is Nothing) Then

            Dim bFact As DbProviderFactory = DbProviderFactories.GetFactory("System.Data.SqlClient")
            Dim param1 As DbParameter = bFact.CreateParameter()
            param1.ParameterName = "DefaultID"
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
    Public Overridable Function Update(ByVal dataSet As System.Data.DataSet) As Integer Implements System.Data.IDataAdapter.Update, IxDefaultsDataAdapter.Update

        InitializeMembers()

        xDefaultsSet = CType(dataSet, xDefaultsDataSet)

        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)

        If Not xDefaultsSet Is Nothing Then

            Try
                connDefault.BeginTransaction()

                For Each level0Row As xDefaultsDataSet.xDefaultsRow In xDefaultsSet.xDefaults
                    rowxDefaults = CType(level0Row, xDefaultsDataSet.xDefaultsRow)
                    If Helpers.IsRowChanged(rowxDefaults) Then
                        ReadRowXdefaults()
                        ' ReadRowXdefaults must run first: it sets Gx_mode, _Gxremove and the
                        ' captured originals that the write methods rely on.
                        If rowxDefaults.RowState = DataRowState.Added Then
                            InsertXdefaults()
                        Else
                            If _Gxremove Then
                                Delete()
                            Else

                                UpdateXdefaults()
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

    Private Sub LoadRowXdefaults()

        AddRowXdefaults()

    End Sub

    Private Sub ReadRowXdefaults()


        ' Gx_mode decides whether the concurrency check runs and which statement type the Updating
        ' event reports.
        Gx_mode = Mode.FromRowState(rowxDefaults.RowState)

        ' Reading the Original version of an Added row throws, so current values are captured for
        ' inserts. For Modified and Deleted rows, Original holds what was loaded, and
        ' CheckOptimisticConcurrencyXdefaults compares that with the database.
        If Not (rowxDefaults.RowState = DataRowState.Added) Then
            m__DefaultKeyOriginal = rowxDefaults("DefaultKey", DataRowVersion.Original)
            m__DefaultValueOriginal = rowxDefaults("DefaultValue", DataRowVersion.Original)
        Else
            m__DefaultKeyOriginal = rowxDefaults("DefaultKey")
            m__DefaultValueOriginal = rowxDefaults("DefaultValue")
        End If

        ' This flag alone makes Update choose Delete for the row.
        _Gxremove = rowxDefaults.RowState = DataRowState.Deleted


        ' Current values of a deleted row can't be read. From here on the clone built from its
        ' original values stands in for it, so Delete can read the key and event handlers get a
        ' readable row.
        If _Gxremove Then
            rowxDefaults = CType(DataSetUtil.CloneOriginalDataRow(rowxDefaults), xDefaultsDataSet.xDefaultsRow)
        End If


    End Sub

    Private Sub CheckOptimisticConcurrencyXdefaults()

        Dim cmxDefaultsSelect3 As ReadWriteCommand
        Dim xDefaultsSelect3 As IDataReader


        ' There is no stored row to compare for an insert, so the check does work only when Gx_mode
        ' isn't Insert.
        If Gx_mode <> StatementType.Insert Then

            ' UPDLOCK holds an update lock on the row until the transaction opened in Update ends.
            ' Another transaction therefore can't change the row between this comparison and the
            ' UPDATE or DELETE that follows.
            cmxDefaultsSelect3 = connDefault.GetCommand("SELECT [DefaultID], [DefaultKey], [DefaultValue] " & "FROM [xDefaults] WITH (UPDLOCK) " & "WHERE [DefaultID] = @DefaultID ", False)
            If cmxDefaultsSelect3.IDbCommand.Parameters.Count = 0 Then
                cmxDefaultsSelect3.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@DefaultID", System.Data.DbType.Int64))
            End If
            cmxDefaultsSelect3.SetParameter(0, rowxDefaults("DefaultID"))

            xDefaultsSelect3 = cmxDefaultsSelect3.FetchData()

            ' When the row can't be read under the lock, the save fails with
            ' xDefaultsDataLockedException and Update rolls back the whole batch.
            If (cmxDefaultsSelect3.Locked()) Then
                xDefaultsSelect3.Close()
                Throw New xDefaultsDataLockedException(String.Format(CultureInfo.InvariantCulture, resourceManager.GetString("lock"), New String() {resourceManagerTables.GetString("xDefaults")}))
            End If

            ' Each column read back under UPDLOCK is compared with the value captured in
            ' ReadRowXdefaults. A row that no longer exists also counts as changed; OrElse stops
            ' before any column is read from a reader that has no current row.
            If Not cmxDefaultsSelect3.HasMoreRows _
                OrElse Not StringUtil.ObjectStringEquals(m__DefaultKeyOriginal, dsDefault.Db.GetString(xDefaultsSelect3, 1)) _
                OrElse Not StringUtil.ObjectStringEquals(m__DefaultValueOriginal, dsDefault.Db.GetString(xDefaultsSelect3, 2)) Then
                xDefaultsSelect3.Close()
                Throw New xDefaultsDataChangedException(String.Format(CultureInfo.InvariantCulture, resourceManager.GetString("waschg"), New String() {resourceManagerTables.GetString("xDefaults")}))
            End If

            xDefaultsSelect3.Close()

        End If

    End Sub

    Private Sub InsertXdefaults()

        Dim insertstmt As ReadWriteCommand


        CheckOptimisticConcurrencyXdefaults()

        AfterConfirmXdefaults()

        ' DefaultID is left out of the column list because the server assigns it. The trailing
        ' SELECT SCOPE_IDENTITY() returns it in the same batch.
        insertstmt = connDefault.GetCommand("INSERT INTO [xDefaults] " & "([DefaultKey], [DefaultValue]) " & "VALUES " & "(@DefaultKey, @DefaultValue); SELECT SCOPE_IDENTITY()", False)
        ' Parameters are added only when the command has none. SetParameter indexes follow this Add
        ' order.
        If insertstmt.IDbCommand.Parameters.Count = 0 Then
            insertstmt.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@DefaultKey", System.Data.DbType.String, 50))
            insertstmt.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@DefaultValue", System.Data.DbType.String, 250))
        End If
        insertstmt.ErrorMask = insertstmt.ErrorMask Or ErrorMask.DuplicateKey
        insertstmt.SetParameter(0, rowxDefaults("DefaultKey"))
        insertstmt.SetParameter(1, rowxDefaults("DefaultValue"))

        Dim maxidReader As IDataReader


        maxidReader = insertstmt.FetchData()

        If Not insertstmt.DupKey Then
            ' SCOPE_IDENTITY() returns a numeric value, so it is read as Decimal and converted. For
            ' inserts, rowxDefaults is the row in the caller's dataset, so the caller sees the new
            ' key after Update.
            rowxDefaults.DefaultID = Convert.ToInt64(maxidReader.GetDecimal(0))
            maxidReader.Close()
        End If

        If insertstmt.DupKey Then
            maxidReader.Close()
            Throw New ConstraintException(String.Format(CultureInfo.InvariantCulture, "Duplicate key in {0}", resourceManagerTables.GetString("xDefaults")))
        End If

        OnxDefaultsUpdated(New xDefaultsEventArgs(rowxDefaults, StatementType.Insert))

        EndLevelXdefaults()

    End Sub

    Private Sub UpdateXdefaults()

        Dim updatestmt As ReadWriteCommand


        CheckOptimisticConcurrencyXdefaults()

        AfterConfirmXdefaults()

        updatestmt = connDefault.GetCommand("UPDATE [xDefaults] " & "SET [DefaultKey]=@DefaultKey, [DefaultValue]=@DefaultValue " & " WHERE [DefaultID] = @DefaultID", False)
        If updatestmt.IDbCommand.Parameters.Count = 0 Then
            updatestmt.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@DefaultKey", System.Data.DbType.String, 50))
            updatestmt.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@DefaultValue", System.Data.DbType.String, 250))
            ' The key is added last to match the WHERE clause.
            updatestmt.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@DefaultID", System.Data.DbType.Int64))
        End If

        updatestmt.SetParameter(0, rowxDefaults("DefaultKey"))
        updatestmt.SetParameter(1, rowxDefaults("DefaultValue"))
        updatestmt.SetParameter(2, rowxDefaults("DefaultID"))
        updatestmt.ExecuteStmt()

        OnxDefaultsUpdated(New xDefaultsEventArgs(rowxDefaults, StatementType.Update))

        EndLevelXdefaults()

    End Sub

    Private Sub Delete()


        ' Delete mode makes the concurrency check run, since it skips only Insert, and lets Updating
        ' handlers see StatementType.Delete.
        Gx_mode = StatementType.Delete
        CheckOptimisticConcurrencyXdefaults()

        AfterConfirmXdefaults()

        Dim delstmt As ReadWriteCommand


        delstmt = connDefault.GetCommand("DELETE FROM [xDefaults]  WHERE [DefaultID] = @DefaultID", False)
        If delstmt.IDbCommand.Parameters.Count = 0 Then
            delstmt.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@DefaultID", System.Data.DbType.Int64))
        End If
        delstmt.SetParameter(0, rowxDefaults("DefaultID"))
        delstmt.ExecuteStmt()

        ' For deletes, handlers receive the clone holding the original values.
        OnxDefaultsUpdated(New xDefaultsEventArgs(rowxDefaults, StatementType.Delete))
        ' This marks the clone from ReadRowXdefaults, not the row in the caller's dataset.
        rowxDefaults.Delete()


        sMode107 = Gx_mode
        Gx_mode = StatementType.Delete
        EndLevelXdefaults()

        Gx_mode = sMode107


    End Sub

    Private Sub EndLevelXdefaults()
        ' Resets IsModified after each row is written.
        IsModified = 0
    End Sub

    Private Sub ScanByDefaultID(ByVal startRow As Integer, ByVal maxRows As Integer)


        m_WhereString = " WHERE TM1.[DefaultID] = @DefaultID"

        ' Paging rule shared by every Scan method. A negative maxRows reads all matching rows. With
        ' startRow 0, TOP maxRows is used. Otherwise ROW_NUMBER, which counts from 1, selects the
        ' window, so startRow is a 0-based offset: startRow 20 and maxRows 10 give rows 21 to 30.
        ' All three forms order by the key, so pages stay stable for a given set of rows.
        If Not maxRows < 0 Then
            If startRow = 0 Then
                scmdbuf = "SELECT TOP " & maxRows.ToString & "  " & m_SelectString107 & "  FROM [xDefaults] TM1 WITH (NOLOCK)" & m_WhereString & " ORDER BY TM1.[DefaultID]"
            Else
                scmdbuf = " SELECT * FROM ( SELECT  " & m_SelectString107 & ", ROW_NUMBER() OVER  (  ORDER BY TM1.[DefaultID] ) AS DK_PAGENUM " & "  FROM [xDefaults] TM1 WITH (NOLOCK) " & m_WhereString & " ) AS DK_PAGE WHERE DK_PAGENUM BETWEEN " & (startRow + 1).ToString() & " AND " & (startRow + maxRows).ToString()
            End If

        Else
            scmdbuf = "SELECT " & m_SelectString107 & " FROM [xDefaults] TM1 WITH (NOLOCK)" & m_WhereString & " ORDER BY TM1.[DefaultID] "
        End If

        cmxDefaultsSelect2 = connDefault.GetCommand(scmdbuf, False)
        If cmxDefaultsSelect2.IDbCommand.Parameters.Count = 0 Then
            cmxDefaultsSelect2.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@DefaultID", System.Data.DbType.Int64))
        End If
        cmxDefaultsSelect2.SetParameter(0, rowxDefaults("DefaultID"))

        xDefaultsSelect2 = cmxDefaultsSelect2.FetchData()


        RcdFound107 = 0

        ScanLoadXdefaults()

        LoadDataXdefaults(maxRows)

    End Sub

    Private Sub ScanStartXdefaults(ByVal startRow As Integer, ByVal maxRows As Integer)


        m_WhereString = ""

        ' Same paging rule as ScanByDefaultID. With no WHERE clause, every row is a candidate.
        If Not maxRows < 0 Then
            If startRow = 0 Then
                scmdbuf = "SELECT TOP " & maxRows.ToString & "  " & m_SelectString107 & "  FROM [xDefaults] TM1 WITH (NOLOCK)" & m_WhereString & " ORDER BY TM1.[DefaultID]"
            Else
                scmdbuf = " SELECT * FROM ( SELECT  " & m_SelectString107 & ", ROW_NUMBER() OVER  (  ORDER BY TM1.[DefaultID] ) AS DK_PAGENUM " & "  FROM [xDefaults] TM1 WITH (NOLOCK) " & m_WhereString & " ) AS DK_PAGE WHERE DK_PAGENUM BETWEEN " & (startRow + 1).ToString() & " AND " & (startRow + maxRows).ToString()
            End If

        Else
            scmdbuf = "SELECT " & m_SelectString107 & " FROM [xDefaults] TM1 WITH (NOLOCK)" & m_WhereString & " ORDER BY TM1.[DefaultID] "
        End If

        cmxDefaultsSelect2 = connDefault.GetCommand(scmdbuf, False)

        xDefaultsSelect2 = cmxDefaultsSelect2.FetchData()


        RcdFound107 = 0

        ScanLoadXdefaults()

        LoadDataXdefaults(maxRows)

    End Sub

    Private Sub ScanNextXdefaults()

        ' HasMoreRows follows Read, so ScanLoadXdefaults sees the end of the reader.
        cmxDefaultsSelect2.HasMoreRows = xDefaultsSelect2.Read()


        RcdFound107 = 0

        ScanLoadXdefaults()

    End Sub

    Private Sub ScanLoadXdefaults()
        ' Rows are loaded in Select mode. Update sets the mode again per row through
        ' ReadRowXdefaults.
        Gx_mode = StatementType.Select
        If cmxDefaultsSelect2.HasMoreRows Then
            RcdFound107 = 1

            ' The reader indexes follow m_SelectString107.
            rowxDefaults("DefaultID") = dsDefault.Db.GetInt64(xDefaultsSelect2, 0)
            rowxDefaults("DefaultKey") = dsDefault.Db.GetString(xDefaultsSelect2, 1)
            rowxDefaults("DefaultValue") = dsDefault.Db.GetString(xDefaultsSelect2, 2)
        End If

    End Sub

    Private Sub ScanEndXdefaults()

        xDefaultsSelect2.Close()

    End Sub

    ''' <summary>
    ''' Raised after the concurrency check and before the SQL runs. A handler that throws stops the
    ''' write, and Update rolls back the batch.
    ''' </summary>
    Private Sub AfterConfirmXdefaults()
        OnxDefaultsUpdating(New xDefaultsEventArgs(rowxDefaults, Gx_mode))
    End Sub

#End Region

#End Region

#End Region

    Private Sub CreateNewRowXdefaults()


        rowxDefaults = xDefaultsSet.xDefaults.NewxDefaultsRow()

    End Sub

    Private Sub LoadChildXdefaults(ByVal startRow As Integer, ByVal maxRows As Integer)

        CreateNewRowXdefaults()

        'disable dataset constraints
        Dim enforce As Boolean = xDefaultsSet.EnforceConstraints

        'load data
        xDefaultsSet.xDefaults.BeginLoadData()
        ' BeginLoadData suspends notifications, index upkeep and constraints while rows are added.
        ' EndLoadData checks them again and can throw ConstraintException. EnforceConstraints is put
        ' back to its value from before the load.
        ScanStartXdefaults(startRow, maxRows)
        xDefaultsSet.xDefaults.EndLoadData()

        'restore constraints
        xDefaultsSet.EnforceConstraints = enforce

    End Sub

    Private Sub LoadDataXdefaults(ByVal maxRows As Integer)


        'check if result set is empty
        Dim resultSetEmpty As Integer
        resultSetEmpty = 0

        If Not RcdFound107 = 0 Then
            ' The Scan method already loaded the first record into this row. Loading it again reads
            ' the same reader position into the same row.
            ScanLoadXdefaults()
            ' The loop stops at the end of the reader or once the count reaches maxRows. With
            ' maxRows -1 the count never equals it, so every row is read.
            Do While ((Not (RcdFound107 = 0)) AndAlso Not (resultSetEmpty = maxRows))
                resultSetEmpty = resultSetEmpty + 1
                ' The filled row is added, and then a fresh unattached row takes the next record.
                LoadRowXdefaults()

                CreateNewRowXdefaults()
                ScanNextXdefaults()
            Loop
        End If


        'try to restore current row

        If resultSetEmpty > 0 Then
            ' RcdFound107 ends at 1 when at least one row was added and at 0 otherwise.
            ' FillByDefaultID returns its result from this value.
            RcdFound107 = 1
        End If

        ScanEndXdefaults()

        If xDefaultsSet.xDefaults.Count > 0 Then
            rowxDefaults = xDefaultsSet.xDefaults(xDefaultsSet.xDefaults.Count - 1)
        End If

    End Sub

    Private Sub LoadByDefaultID(ByVal startRow As Integer, ByVal maxRows As Integer)

        'disable dataset constraints
        Dim enforce As Boolean = xDefaultsSet.EnforceConstraints

        'load data
        xDefaultsSet.xDefaults.BeginLoadData()
        ScanByDefaultID(startRow, maxRows)
        xDefaultsSet.xDefaults.EndLoadData()

        'restore constraints
        xDefaultsSet.EnforceConstraints = enforce


        'try to restore current row
        If xDefaultsSet.xDefaults.Count > 0 Then
            rowxDefaults = xDefaultsSet.xDefaults(xDefaultsSet.xDefaults.Count - 1)
        End If

    End Sub

    Private Sub AddRowXdefaults()

        xDefaultsSet.xDefaults.AddxDefaultsRow(rowxDefaults)

    End Sub

#Region "Events"

    'Delegates for the update event
    Public Delegate Sub xDefaultsUpdateEventHandler(ByVal sender As Object, ByVal e As xDefaultsEventArgs)

    ''' <summary>
    ''' An event on the xDefaults table
    ''' </summary>
    Public Event xDefaultsUpdated As xDefaultsUpdateEventHandler

    ''' <summary>
    ''' Raised only when at least one handler is attached.
    ''' </summary>
    Private Sub OnxDefaultsUpdated(ByVal e As xDefaultsEventArgs)

        If Not xDefaultsUpdatedEvent Is Nothing Then
            RaiseEvent xDefaultsUpdated(Me, e)
        End If

    End Sub

    ''' <summary>
    ''' An event on the xDefaults table
    ''' </summary>
    Public Event xDefaultsUpdating As xDefaultsUpdateEventHandler

    Private Sub OnxDefaultsUpdating(ByVal e As xDefaultsEventArgs)
        If Not xDefaultsUpdatingEvent Is Nothing Then
            RaiseEvent xDefaultsUpdating(Me, e)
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
        RcdFound107 = 0
        scmdbuf = ""
        recordCount = 0
        _Gxremove = False
        ' Fresh objects serve as placeholders. ReadRowXdefaults overwrites them before any
        ' comparison runs.
        m__DefaultKeyOriginal = New Object()
        m__DefaultValueOriginal = New Object()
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
    ''' Event data for xDefaultsUpdating and xDefaultsUpdated: the row being written and the
    ''' statement type. For deletes the row is the clone of the original values.
    ''' </summary>
    Public Class xDefaultsEventArgs
        Inherits System.EventArgs

        Private m_statementType As System.Data.StatementType

        Private m_dataRow As xDefaultsDataSet.xDefaultsRow

        Public Sub New(ByVal row As xDefaultsDataSet.xDefaultsRow, ByVal statementType As System.Data.StatementType)
            MyBase.New()
            m_dataRow = row
            m_statementType = statementType
        End Sub

        Public ReadOnly Property StatementType() As System.Data.StatementType
            Get
                Return m_statementType
            End Get
        End Property

        Public Property Row() As xDefaultsDataSet.xDefaultsRow
            Get
                Return m_dataRow
            End Get
            Set(ByVal Value As xDefaultsDataSet.xDefaultsRow)
                m_dataRow = Value
            End Set
        End Property

    End Class

    <Serializable()> _
    Public Class xDefaultsNotFoundException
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
    Public Class xDefaultsDataLockedException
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
    Public Class xDefaultsDataChangedException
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
