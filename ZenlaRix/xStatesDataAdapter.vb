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
''' Data adapter for the xStates table (one state per row), implementing IDataAdapter. Every public
''' call builds its own DataStore in InitializeMembers and disposes it in Cleanup. The instance
''' keeps per-call state in fields (rowxStates, Gx_mode, the captured originals), so one instance
''' must not run two calls at once.
''' </summary>
Public Class xStatesDataAdapter
    Implements System.Data.IDataAdapter
    Implements IxStatesDataAdapter

#Region "class members"

    'data sets for result of select statements
    Private xStatesSet As xStatesDataSet

    'member variables
    Private daCurrentTransaction As IDbTransaction

    Private rowxStates As xStatesDataSet.xStatesRow

    'array containing parameters of fill method
    Private fillDataParameters As DbParameter()

    'command strings
    Private ReadOnly m_SelectString116 As String

    'member variables
    Private RcdFound116 As Short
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

    Private cmxStatesSelect1 As ReadWriteCommand
    Private xStatesSelect1 As IDataReader

    Private cmxStatesSelect2 As ReadWriteCommand
    Private xStatesSelect2 As IDataReader

    Private Gx_mode As System.Data.StatementType
    Private sMode116 As System.Data.StatementType

    Private m__StateNameOriginal As Object

#End Region

#Region "constructor"
    Public Sub New()
        MyBase.New()
        ' This column order fixes the reader indexes used in ScanLoadXstates: StateID at 0 through
        ' StateName at 1.
        m_SelectString116 = "TM1.[StateID], TM1.[StateName]"

    End Sub

    Private Sub InitializeMembers()
        xStatesSet = New xStatesDataSet()
        Initialize()
        ' A new DataStore is built for every call, and Cleanup disposes it, so no connection
        ' outlives a public method.
        dsDefault = New DataStore(New SqlServer2005Handler(), "System.Data.SqlClient", Configuration.ConnectionString, DeklaritTransaction.TransactionSlotName)
    End Sub

#End Region

    Public Property Transaction() As System.Data.IDbTransaction Implements IxStatesDataAdapter.Transaction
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
    Public Property MissingMappingAction() As System.Data.MissingMappingAction Implements IDataAdapter.MissingMappingAction, IxStatesDataAdapter.MissingMappingAction
        Get
            Return System.Data.MissingMappingAction.Passthrough
        End Get
        Set(ByVal Value As System.Data.MissingMappingAction)

        End Set
    End Property

    ''' <summary>
    ''' Always Ignore, and the setter discards its value.
    ''' </summary>
    Public Property MissingSchemaAction() As System.Data.MissingSchemaAction Implements IDataAdapter.MissingSchemaAction, IxStatesDataAdapter.MissingSchemaAction
        Get
            Return System.Data.MissingSchemaAction.Ignore
        End Get
        Set(ByVal Value As System.Data.MissingSchemaAction)

        End Set
    End Property

    ''' <summary>
    ''' A new empty collection is returned on every call, so mappings added to it are not kept.
    ''' </summary>
    Public ReadOnly Property TableMappings() As System.Data.ITableMappingCollection Implements IDataAdapter.TableMappings, IxStatesDataAdapter.TableMappings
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
    Public Overridable Function FillSchema(ByVal dataSet As DataSet, ByVal schemaType As System.Data.SchemaType) As System.Data.DataTable() Implements System.Data.IDataAdapter.FillSchema, IxStatesDataAdapter.FillSchema

        Dim tables(dataSet.Tables.Count - 1) As System.Data.DataTable

        dataSet.Tables.CopyTo(tables, 0)

        Return tables

    End Function

#Region "Fill"

    ''' <summary>
    ''' StateID must be present and convertible to Int64. DBNull makes the conversion throw
    ''' InvalidCastException.
    ''' </summary>
    Public Overridable Function Fill(ByVal dataSet As xStatesDataSet, ByVal dataRecord As System.Data.IDataRecord) As Integer Implements IxStatesDataAdapter.Fill


        Return Fill(dataSet, CLng(dataRecord("StateID")))


    End Function

    ''' <summary>
    ''' StateID must be present and convertible to Int64. DBNull makes the conversion throw
    ''' InvalidCastException.
    ''' </summary>
    Public Overridable Function Fill(ByVal dataSet As xStatesDataSet, ByVal dataRecord As System.Data.DataRow) As Integer Implements IxStatesDataAdapter.Fill


        Return Fill(dataSet, CLng(dataRecord("StateID")))


    End Function

    Public Overridable Function Fill(ByVal dataSet As xStatesDataSet, ByVal stateID As Int64) As Integer Implements IxStatesDataAdapter.Fill


        If Not FillByStateID(dataSet, stateID) Then
            ' When nothing is found, this overload throws. FillByStateID returns False instead.
            Throw New xStatesNotFoundException(String.Format(CultureInfo.InvariantCulture, resourceManager.GetString("inex"), New String() {resourceManagerTables.GetString("xStates")}))
        End If

        ' Always returns 0, not the number of rows loaded. The other Fill methods do the same.
        Return 0

    End Function


    Public Overridable Function Fill(ByVal dataSet As xStatesDataSet) As Integer Implements IxStatesDataAdapter.Fill


        ' Once GetFillParameters has been called, this overload always loads the single row whose
        ' key is in the parameters' Value, and it throws xStatesNotFoundException when there is
        ' none.
        If (Not (fillDataParameters) Is Nothing) Then
            Return Fill(dataSet, Int64.Parse(fillDataParameters(0).Value.ToString()))
        End If

        Try

            InitializeMembers()

            connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)
            xStatesSet = dataSet

            LoadChildXstates(0, -1)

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
    Public Overridable Function FillByStateID(ByVal dataSet As xStatesDataSet, ByVal stateID As Int64) As Boolean Implements IxStatesDataAdapter.FillByStateID


        InitializeMembers()

        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)
        xStatesSet = dataSet

        ' The unattached row carries the key that ScanByStateID binds as its parameter. The first
        ' result record then overwrites it and it is added to the table.
        rowxStates = xStatesSet.xStates.NewxStatesRow
        rowxStates.StateID = stateID

        Try
            LoadByStateID(0, -1)

            dataSet.AcceptChanges()
        Finally
            Cleanup()
        End Try

        If (RcdFound116 = 0) Then
            Return False
        End If

        Return True

    End Function

    ''' <summary>
    ''' The IDataAdapter entry point. A DataSet of another type is filled through a new
    ''' xStatesDataSet that is then merged into it.
    ''' </summary>
    Public Overridable Function Fill(ByVal dataSet As System.Data.DataSet) As Integer Implements System.Data.IDataAdapter.Fill, IxStatesDataAdapter.Fill

        xStatesSet = TryCast(dataSet, xStatesDataSet)

        If Not xStatesSet Is Nothing Then
            Return Fill(xStatesSet)
        Else
            xStatesSet = New xStatesDataSet()
            Fill(xStatesSet)
            dataSet.Merge(xStatesSet)
            Return 0
        End If

    End Function

    Public Overridable Function FillPage(ByVal dataSet As xStatesDataSet, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer Implements IxStatesDataAdapter.FillPage

        InitializeMembers()

        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)
        xStatesSet = dataSet
        Try
            LoadChildXstates(startRow, maxRows)

            dataSet.AcceptChanges()
        Finally
            Cleanup()
        End Try

        Return 0

    End Function

    Public Overridable Function GetRecordCount() As Integer Implements IxStatesDataAdapter.GetRecordCount


        Try

            InitializeMembers()
            GetRecordCount = GetInternalRecordCount()
        Finally
            Cleanup()
        End Try

    End Function


    Private Function GetInternalRecordCount() As Integer


        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)

        cmxStatesSelect1 = connDefault.GetCommand("SELECT COUNT(*) FROM [xStates] WITH (NOLOCK) ", False)

        xStatesSelect1 = cmxStatesSelect1.FetchData()

        If xStatesSelect1.IsDBNull(0) Then
            recordCount = 0
        Else
            recordCount = xStatesSelect1.GetInt32(0)
        End If

        xStatesSelect1.Close()

        Return recordCount

    End Function
#End Region

    ''' <summary>
    ''' The array is created once per adapter and kept. Fill reads this same array, so setting Value
    ''' on its item switches Fill(xStatesDataSet) to loading one row.
    ''' </summary>
    Public Overridable Function GetFillParameters() As System.Data.IDataParameter() Implements IDataAdapter.GetFillParameters, IxStatesDataAdapter.GetFillParameters


        If (fillDataParameters Is Nothing) Then

            Dim bFact As DbProviderFactory = DbProviderFactories.GetFactory("System.Data.SqlClient")
            Dim param1 As DbParameter = bFact.CreateParameter()
            param1.ParameterName = "StateID"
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
    Public Overridable Function Update(ByVal dataSet As System.Data.DataSet) As Integer Implements System.Data.IDataAdapter.Update, IxStatesDataAdapter.Update

        InitializeMembers()

        xStatesSet = CType(dataSet, xStatesDataSet)

        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)

        If Not xStatesSet Is Nothing Then

            Try
                connDefault.BeginTransaction()

                For Each level0Row As xStatesDataSet.xStatesRow In xStatesSet.xStates
                    rowxStates = CType(level0Row, xStatesDataSet.xStatesRow)
                    If Helpers.IsRowChanged(rowxStates) Then
                        ReadRowXstates()
                        ' ReadRowXstates must run first: it sets Gx_mode, _Gxremove and the captured
                        ' originals that the write methods rely on.
                        If rowxStates.RowState = DataRowState.Added Then
                            InsertXstates()
                        Else
                            If _Gxremove Then
                                Delete()
                            Else

                                UpdateXstates()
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

    Private Sub LoadRowXstates()

        AddRowXstates()

    End Sub

    Private Sub ReadRowXstates()


        ' Gx_mode decides whether the concurrency check runs and which statement type the Updating
        ' event reports.
        Gx_mode = Mode.FromRowState(rowxStates.RowState)

        ' Reading the Original version of an Added row throws, so current values are captured for
        ' inserts. For Modified and Deleted rows, Original holds what was loaded, and
        ' CheckOptimisticConcurrencyXstates compares that with the database.
        If Not (rowxStates.RowState = DataRowState.Added) Then
            m__StateNameOriginal = rowxStates("StateName", DataRowVersion.Original)
        Else
            m__StateNameOriginal = rowxStates("StateName")
        End If

        ' This flag alone makes Update choose Delete for the row.
        _Gxremove = rowxStates.RowState = DataRowState.Deleted


        ' Current values of a deleted row can't be read. From here on the clone built from its
        ' original values stands in for it, so Delete can read the key and event handlers get a
        ' readable row.
        If _Gxremove Then
            rowxStates = CType(DataSetUtil.CloneOriginalDataRow(rowxStates), xStatesDataSet.xStatesRow)
        End If


    End Sub

    Private Sub CheckOptimisticConcurrencyXstates()

        Dim cmxStatesSelect3 As ReadWriteCommand
        Dim xStatesSelect3 As IDataReader


        ' There is no stored row to compare for an insert, so the check does work only when Gx_mode
        ' isn't Insert.
        If Gx_mode <> StatementType.Insert Then

            ' UPDLOCK holds an update lock on the row until the transaction opened in Update ends.
            ' Another transaction therefore can't change the row between this comparison and the
            ' UPDATE or DELETE that follows.
            cmxStatesSelect3 = connDefault.GetCommand("SELECT [StateID], [StateName] " & "FROM [xStates] WITH (UPDLOCK) " & "WHERE [StateID] = @StateID ", False)
            If cmxStatesSelect3.IDbCommand.Parameters.Count = 0 Then
                cmxStatesSelect3.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@StateID", System.Data.DbType.Int64))
            End If
            cmxStatesSelect3.SetParameter(0, rowxStates("StateID"))

            xStatesSelect3 = cmxStatesSelect3.FetchData()

            ' When the row can't be read under the lock, the save fails with
            ' xStatesDataLockedException and Update rolls back the whole batch.
            If (cmxStatesSelect3.Locked()) Then
                xStatesSelect3.Close()
                Throw New xStatesDataLockedException(String.Format(CultureInfo.InvariantCulture, resourceManager.GetString("lock"), New String() {resourceManagerTables.GetString("xStates")}))
            End If

            ' Each column read back under UPDLOCK is compared with the value captured in
            ' ReadRowXstates. A row that no longer exists also counts as changed; OrElse stops
            ' before any column is read from a reader that has no current row.
            If Not cmxStatesSelect3.HasMoreRows _
                OrElse Not StringUtil.ObjectStringEquals(m__StateNameOriginal, dsDefault.Db.GetString(xStatesSelect3, 1)) Then
                xStatesSelect3.Close()
                Throw New xStatesDataChangedException(String.Format(CultureInfo.InvariantCulture, resourceManager.GetString("waschg"), New String() {resourceManagerTables.GetString("xStates")}))
            End If

            xStatesSelect3.Close()

        End If

    End Sub

    Private Sub InsertXstates()

        Dim insertstmt As ReadWriteCommand


        CheckOptimisticConcurrencyXstates()

        AfterConfirmXstates()

        ' StateID is left out of the column list because the server assigns it. The trailing SELECT
        ' SCOPE_IDENTITY() returns it in the same batch.
        insertstmt = connDefault.GetCommand("INSERT INTO [xStates] " & "([StateName]) " & "VALUES " & "(@StateName); SELECT SCOPE_IDENTITY()", False)
        ' Parameters are added only when the command has none. SetParameter indexes follow this Add
        ' order.
        If insertstmt.IDbCommand.Parameters.Count = 0 Then
            insertstmt.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@StateName", System.Data.DbType.String, 50))
        End If
        insertstmt.ErrorMask = insertstmt.ErrorMask Or ErrorMask.DuplicateKey
        insertstmt.SetParameter(0, rowxStates("StateName"))

        Dim maxidReader As IDataReader


        maxidReader = insertstmt.FetchData()

        If Not insertstmt.DupKey Then
            ' SCOPE_IDENTITY() returns a numeric value, so it is read as Decimal and converted. For
            ' inserts, rowxStates is the row in the caller's dataset, so the caller sees the new key
            ' after Update.
            rowxStates.StateID = Convert.ToInt64(maxidReader.GetDecimal(0))
            maxidReader.Close()
        End If

        If insertstmt.DupKey Then
            maxidReader.Close()
            Throw New ConstraintException(String.Format(CultureInfo.InvariantCulture, "Duplicate key in {0}", resourceManagerTables.GetString("xStates")))
        End If

        OnxStatesUpdated(New xStatesEventArgs(rowxStates, StatementType.Insert))

        EndLevelXstates()

    End Sub

    Private Sub UpdateXstates()

        Dim updatestmt As ReadWriteCommand


        CheckOptimisticConcurrencyXstates()

        AfterConfirmXstates()

        updatestmt = connDefault.GetCommand("UPDATE [xStates] " & "SET [StateName]=@StateName " & " WHERE [StateID] = @StateID", False)
        If updatestmt.IDbCommand.Parameters.Count = 0 Then
            updatestmt.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@StateName", System.Data.DbType.String, 50))
            ' The key is added last to match the WHERE clause.
            updatestmt.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@StateID", System.Data.DbType.Int64))
        End If

        updatestmt.SetParameter(0, rowxStates("StateName"))
        updatestmt.SetParameter(1, rowxStates("StateID"))
        updatestmt.ExecuteStmt()

        OnxStatesUpdated(New xStatesEventArgs(rowxStates, StatementType.Update))

        EndLevelXstates()

    End Sub

    Private Sub Delete()


        ' Delete mode makes the concurrency check run, since it skips only Insert, and lets Updating
        ' handlers see StatementType.Delete.
        Gx_mode = StatementType.Delete
        CheckOptimisticConcurrencyXstates()

        AfterConfirmXstates()

        Dim delstmt As ReadWriteCommand


        delstmt = connDefault.GetCommand("DELETE FROM [xStates]  WHERE [StateID] = @StateID", False)
        If delstmt.IDbCommand.Parameters.Count = 0 Then
            delstmt.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@StateID", System.Data.DbType.Int64))
        End If
        delstmt.ErrorMask = delstmt.ErrorMask Or ErrorMask.FkReferenced
        delstmt.SetParameter(0, rowxStates("StateID"))
        delstmt.ExecuteStmt()


        If delstmt.ForeignKeyError Then
            CheckDeleteErrorsXstates()
        End If

        ' For deletes, handlers receive the clone holding the original values.
        OnxStatesUpdated(New xStatesEventArgs(rowxStates, StatementType.Delete))
        ' This marks the clone from ReadRowXstates, not the row in the caller's dataset.
        rowxStates.Delete()


        sMode116 = Gx_mode
        Gx_mode = StatementType.Delete
        EndLevelXstates()

        Gx_mode = sMode116


    End Sub

    ''' <summary>
    ''' Runs only after the DELETE reported a foreign key error. It checks the dependent table in a
    ''' fixed order and throws the exception for the first one that still holds a row with this
    ''' StateID. TOP 1 is used because only existence matters. When none has such a row, the method
    ''' returns without throwing.
    ''' </summary>
    Private Sub CheckDeleteErrorsXstates()

        Dim cmxStatesSelect4 As ReadWriteCommand
        Dim xStatesSelect4 As IDataReader


        cmxStatesSelect4 = connDefault.GetCommand("SELECT TOP 1 [AddressID] " & "FROM [xAddresses] WITH (NOLOCK) " & "WHERE [StateID] = @StateID ", False)
        If cmxStatesSelect4.IDbCommand.Parameters.Count = 0 Then
            cmxStatesSelect4.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@StateID", System.Data.DbType.Int64))
        End If
        cmxStatesSelect4.SetParameter(0, rowxStates("StateID"))

        xStatesSelect4 = cmxStatesSelect4.FetchData()

        If cmxStatesSelect4.HasMoreRows Then
            xStatesSelect4.Close()
            Throw New xAddressesInvalidDeleteException(String.Format(resourceManager.GetString("del"), "xAddresses"))
        End If

        xStatesSelect4.Close()


    End Sub

    Private Sub EndLevelXstates()
        ' Resets IsModified after each row is written.
        IsModified = 0
    End Sub

    Private Sub ScanByStateID(ByVal startRow As Integer, ByVal maxRows As Integer)


        m_WhereString = " WHERE TM1.[StateID] = @StateID"

        ' Paging rule shared by every Scan method. A negative maxRows reads all matching rows. With
        ' startRow 0, TOP maxRows is used. Otherwise ROW_NUMBER, which counts from 1, selects the
        ' window, so startRow is a 0-based offset: startRow 20 and maxRows 10 give rows 21 to 30.
        ' All three forms order by the key, so pages stay stable for a given set of rows.
        If Not maxRows < 0 Then
            If startRow = 0 Then
                scmdbuf = "SELECT TOP " & maxRows.ToString & "  " & m_SelectString116 & "  FROM [xStates] TM1 WITH (NOLOCK)" & m_WhereString & " ORDER BY TM1.[StateID]"
            Else
                scmdbuf = " SELECT * FROM ( SELECT  " & m_SelectString116 & ", ROW_NUMBER() OVER  (  ORDER BY TM1.[StateID] ) AS DK_PAGENUM " & "  FROM [xStates] TM1 WITH (NOLOCK) " & m_WhereString & " ) AS DK_PAGE WHERE DK_PAGENUM BETWEEN " & (startRow + 1).ToString() & " AND " & (startRow + maxRows).ToString()
            End If

        Else
            scmdbuf = "SELECT " & m_SelectString116 & " FROM [xStates] TM1 WITH (NOLOCK)" & m_WhereString & " ORDER BY TM1.[StateID] "
        End If

        cmxStatesSelect2 = connDefault.GetCommand(scmdbuf, False)
        If cmxStatesSelect2.IDbCommand.Parameters.Count = 0 Then
            cmxStatesSelect2.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@StateID", System.Data.DbType.Int64))
        End If
        cmxStatesSelect2.SetParameter(0, rowxStates("StateID"))

        xStatesSelect2 = cmxStatesSelect2.FetchData()


        RcdFound116 = 0

        ScanLoadXstates()

        LoadDataXstates(maxRows)

    End Sub

    Private Sub ScanStartXstates(ByVal startRow As Integer, ByVal maxRows As Integer)


        m_WhereString = ""

        ' Same paging rule as ScanByStateID. With no WHERE clause, every row is a candidate.
        If Not maxRows < 0 Then
            If startRow = 0 Then
                scmdbuf = "SELECT TOP " & maxRows.ToString & "  " & m_SelectString116 & "  FROM [xStates] TM1 WITH (NOLOCK)" & m_WhereString & " ORDER BY TM1.[StateID]"
            Else
                scmdbuf = " SELECT * FROM ( SELECT  " & m_SelectString116 & ", ROW_NUMBER() OVER  (  ORDER BY TM1.[StateID] ) AS DK_PAGENUM " & "  FROM [xStates] TM1 WITH (NOLOCK) " & m_WhereString & " ) AS DK_PAGE WHERE DK_PAGENUM BETWEEN " & (startRow + 1).ToString() & " AND " & (startRow + maxRows).ToString()
            End If

        Else
            scmdbuf = "SELECT " & m_SelectString116 & " FROM [xStates] TM1 WITH (NOLOCK)" & m_WhereString & " ORDER BY TM1.[StateID] "
        End If

        cmxStatesSelect2 = connDefault.GetCommand(scmdbuf, False)

        xStatesSelect2 = cmxStatesSelect2.FetchData()


        RcdFound116 = 0

        ScanLoadXstates()

        LoadDataXstates(maxRows)

    End Sub

    Private Sub ScanNextXstates()

        ' HasMoreRows follows Read, so ScanLoadXstates sees the end of the reader.
        cmxStatesSelect2.HasMoreRows = xStatesSelect2.Read()


        RcdFound116 = 0

        ScanLoadXstates()

    End Sub

    Private Sub ScanLoadXstates()
        ' Rows are loaded in Select mode. Update sets the mode again per row through ReadRowXstates.
        Gx_mode = StatementType.Select
        If cmxStatesSelect2.HasMoreRows Then
            RcdFound116 = 1

            ' The reader indexes follow m_SelectString116.
            rowxStates("StateID") = dsDefault.Db.GetInt64(xStatesSelect2, 0)
            rowxStates("StateName") = dsDefault.Db.GetString(xStatesSelect2, 1)
        End If

    End Sub

    Private Sub ScanEndXstates()

        xStatesSelect2.Close()

    End Sub

    ''' <summary>
    ''' Raised after the concurrency check and before the SQL runs. A handler that throws stops the
    ''' write, and Update rolls back the batch.
    ''' </summary>
    Private Sub AfterConfirmXstates()
        OnxStatesUpdating(New xStatesEventArgs(rowxStates, Gx_mode))
    End Sub

#End Region

#End Region

#End Region

    Private Sub CreateNewRowXstates()


        rowxStates = xStatesSet.xStates.NewxStatesRow()

    End Sub

    Private Sub LoadChildXstates(ByVal startRow As Integer, ByVal maxRows As Integer)

        CreateNewRowXstates()

        'disable dataset constraints
        Dim enforce As Boolean = xStatesSet.EnforceConstraints

        'load data
        xStatesSet.xStates.BeginLoadData()
        ' BeginLoadData suspends notifications, index upkeep and constraints while rows are added.
        ' EndLoadData checks them again and can throw ConstraintException. EnforceConstraints is put
        ' back to its value from before the load.
        ScanStartXstates(startRow, maxRows)
        xStatesSet.xStates.EndLoadData()

        'restore constraints
        xStatesSet.EnforceConstraints = enforce

    End Sub

    Private Sub LoadDataXstates(ByVal maxRows As Integer)


        'check if result set is empty
        Dim resultSetEmpty As Integer
        resultSetEmpty = 0

        If Not RcdFound116 = 0 Then
            ' The Scan method already loaded the first record into this row. Loading it again reads
            ' the same reader position into the same row.
            ScanLoadXstates()
            ' The loop stops at the end of the reader or once the count reaches maxRows. With
            ' maxRows -1 the count never equals it, so every row is read.
            Do While ((Not (RcdFound116 = 0)) AndAlso Not (resultSetEmpty = maxRows))
                resultSetEmpty = resultSetEmpty + 1
                ' The filled row is added, and then a fresh unattached row takes the next record.
                LoadRowXstates()

                CreateNewRowXstates()
                ScanNextXstates()
            Loop
        End If


        'try to restore current row

        If resultSetEmpty > 0 Then
            ' RcdFound116 ends at 1 when at least one row was added and at 0 otherwise.
            ' FillByStateID returns its result from this value.
            RcdFound116 = 1
        End If

        ScanEndXstates()

        If xStatesSet.xStates.Count > 0 Then
            rowxStates = xStatesSet.xStates(xStatesSet.xStates.Count - 1)
        End If

    End Sub

    Private Sub LoadByStateID(ByVal startRow As Integer, ByVal maxRows As Integer)

        'disable dataset constraints
        Dim enforce As Boolean = xStatesSet.EnforceConstraints

        'load data
        xStatesSet.xStates.BeginLoadData()
        ScanByStateID(startRow, maxRows)
        xStatesSet.xStates.EndLoadData()

        'restore constraints
        xStatesSet.EnforceConstraints = enforce


        'try to restore current row
        If xStatesSet.xStates.Count > 0 Then
            rowxStates = xStatesSet.xStates(xStatesSet.xStates.Count - 1)
        End If

    End Sub

    Private Sub AddRowXstates()

        xStatesSet.xStates.AddxStatesRow(rowxStates)

    End Sub

#Region "Events"

    'Delegates for the update event
    Public Delegate Sub xStatesUpdateEventHandler(ByVal sender As Object, ByVal e As xStatesEventArgs)

    ''' <summary>
    ''' An event on the xStates table
    ''' </summary>
    Public Event xStatesUpdated As xStatesUpdateEventHandler

    ''' <summary>
    ''' Raised only when at least one handler is attached.
    ''' </summary>
    Private Sub OnxStatesUpdated(ByVal e As xStatesEventArgs)

        If Not xStatesUpdatedEvent Is Nothing Then
            RaiseEvent xStatesUpdated(Me, e)
        End If

    End Sub

    ''' <summary>
    ''' An event on the xStates table
    ''' </summary>
    Public Event xStatesUpdating As xStatesUpdateEventHandler

    Private Sub OnxStatesUpdating(ByVal e As xStatesEventArgs)
        If Not xStatesUpdatingEvent Is Nothing Then
            RaiseEvent xStatesUpdating(Me, e)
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
        RcdFound116 = 0
        scmdbuf = ""
        recordCount = 0
        _Gxremove = False
        ' Fresh objects serve as placeholders. ReadRowXstates overwrites them before any comparison
        ' runs.
        m__StateNameOriginal = New Object()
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
    ''' Event data for xStatesUpdating and xStatesUpdated: the row being written and the statement
    ''' type. For deletes the row is the clone of the original values.
    ''' </summary>
    Public Class xStatesEventArgs
        Inherits System.EventArgs

        Private m_statementType As System.Data.StatementType

        Private m_dataRow As xStatesDataSet.xStatesRow

        Public Sub New(ByVal row As xStatesDataSet.xStatesRow, ByVal statementType As System.Data.StatementType)
            MyBase.New()
            m_dataRow = row
            m_statementType = statementType
        End Sub

        Public ReadOnly Property StatementType() As System.Data.StatementType
            Get
                Return m_statementType
            End Get
        End Property

        Public Property Row() As xStatesDataSet.xStatesRow
            Get
                Return m_dataRow
            End Get
            Set(ByVal Value As xStatesDataSet.xStatesRow)
                m_dataRow = Value
            End Set
        End Property

    End Class

    <Serializable()> _
    Public Class xStatesNotFoundException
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
    Public Class xStatesDataLockedException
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
    Public Class xStatesDataChangedException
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

    <Serializable()> _
    Public Class xAddressesInvalidDeleteException
        Inherits Deklarit.InvalidDeleteException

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
