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
''' Data adapter for the xPostcodes table (one postcode per row), implementing IDataAdapter. Every
''' public call builds its own DataStore in InitializeMembers and disposes it in Cleanup. The
''' instance keeps per-call state in fields (rowxPostcodes, Gx_mode, the captured originals), so one
''' instance must not run two calls at once.
''' </summary>
Public Class xPostcodesDataAdapter
    Implements System.Data.IDataAdapter
    Implements IxPostcodesDataAdapter

#Region "class members"

    'data sets for result of select statements
    Private xPostcodesSet As xPostcodesDataSet

    'member variables
    Private daCurrentTransaction As IDbTransaction

    Private rowxPostcodes As xPostcodesDataSet.xPostcodesRow

    'array containing parameters of fill method
    Private fillDataParameters As DbParameter()

    'command strings
    Private ReadOnly m_SelectString114 As String

    'member variables
    Private RcdFound114 As Short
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

    Private cmxPostcodesSelect1 As ReadWriteCommand
    Private xPostcodesSelect1 As IDataReader

    Private cmxPostcodesSelect2 As ReadWriteCommand
    Private xPostcodesSelect2 As IDataReader

    Private Gx_mode As System.Data.StatementType
    Private sMode114 As System.Data.StatementType

    Private m__PostcodeNumberOriginal As Object

#End Region

#Region "constructor"
    Public Sub New()
        MyBase.New()
        ' This column order fixes the reader indexes used in ScanLoadXpostcodes: PostcodeID at 0
        ' through PostcodeNumber at 1.
        m_SelectString114 = "TM1.[PostcodeID], TM1.[PostcodeNumber]"

    End Sub

    Private Sub InitializeMembers()
        xPostcodesSet = New xPostcodesDataSet()
        Initialize()
        ' A new DataStore is built for every call, and Cleanup disposes it, so no connection
        ' outlives a public method.
        dsDefault = New DataStore(New SqlServer2005Handler(), "System.Data.SqlClient", Configuration.ConnectionString, DeklaritTransaction.TransactionSlotName)
    End Sub

#End Region

    Public Property Transaction() As System.Data.IDbTransaction Implements IxPostcodesDataAdapter.Transaction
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
    Public Property MissingMappingAction() As System.Data.MissingMappingAction Implements IDataAdapter.MissingMappingAction, IxPostcodesDataAdapter.MissingMappingAction
        Get
            Return System.Data.MissingMappingAction.Passthrough
        End Get
        Set(ByVal Value As System.Data.MissingMappingAction)

        End Set
    End Property

    ''' <summary>
    ''' Always Ignore, and the setter discards its value.
    ''' </summary>
    Public Property MissingSchemaAction() As System.Data.MissingSchemaAction Implements IDataAdapter.MissingSchemaAction, IxPostcodesDataAdapter.MissingSchemaAction
        Get
            Return System.Data.MissingSchemaAction.Ignore
        End Get
        Set(ByVal Value As System.Data.MissingSchemaAction)

        End Set
    End Property

    ''' <summary>
    ''' A new empty collection is returned on every call, so mappings added to it are not kept.
    ''' </summary>
    Public ReadOnly Property TableMappings() As System.Data.ITableMappingCollection Implements IDataAdapter.TableMappings, IxPostcodesDataAdapter.TableMappings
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
    Public Overridable Function FillSchema(ByVal dataSet As DataSet, ByVal schemaType As System.Data.SchemaType) As System.Data.DataTable() Implements System.Data.IDataAdapter.FillSchema, IxPostcodesDataAdapter.FillSchema

        Dim tables(dataSet.Tables.Count - 1) As System.Data.DataTable

        dataSet.Tables.CopyTo(tables, 0)

        Return tables

    End Function

#Region "Fill"

    ''' <summary>
    ''' PostcodeID must be present and convertible to Int64. DBNull makes the conversion throw
    ''' InvalidCastException.
    ''' </summary>
    Public Overridable Function Fill(ByVal dataSet As xPostcodesDataSet, ByVal dataRecord As System.Data.IDataRecord) As Integer Implements IxPostcodesDataAdapter.Fill


        Return Fill(dataSet, CLng(dataRecord("PostcodeID")))


    End Function

    ''' <summary>
    ''' PostcodeID must be present and convertible to Int64. DBNull makes the conversion throw
    ''' InvalidCastException.
    ''' </summary>
    Public Overridable Function Fill(ByVal dataSet As xPostcodesDataSet, ByVal dataRecord As System.Data.DataRow) As Integer Implements IxPostcodesDataAdapter.Fill


        Return Fill(dataSet, CLng(dataRecord("PostcodeID")))


    End Function

    Public Overridable Function Fill(ByVal dataSet As xPostcodesDataSet, ByVal postcodeID As Int64) As Integer Implements IxPostcodesDataAdapter.Fill


        If Not FillByPostcodeID(dataSet, postcodeID) Then
            ' When nothing is found, this overload throws. FillByPostcodeID returns False instead.
            Throw New xPostcodesNotFoundException(String.Format(CultureInfo.InvariantCulture, resourceManager.GetString("inex"), New String() {resourceManagerTables.GetString("xPostcodes")}))
        End If

        ' Always returns 0, not the number of rows loaded. The other Fill methods do the same.
        Return 0

    End Function


    Public Overridable Function Fill(ByVal dataSet As xPostcodesDataSet) As Integer Implements IxPostcodesDataAdapter.Fill


        ' Once GetFillParameters has been called, this overload always loads the single row whose
        ' key is in the parameters' Value, and it throws xPostcodesNotFoundException when there is
        ' none.
        If (Not (fillDataParameters) Is Nothing) Then
            Return Fill(dataSet, Int64.Parse(fillDataParameters(0).Value.ToString()))
        End If

        Try

            InitializeMembers()

            connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)
            xPostcodesSet = dataSet

            LoadChildXpostcodes(0, -1)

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
    Public Overridable Function FillByPostcodeID(ByVal dataSet As xPostcodesDataSet, ByVal postcodeID As Int64) As Boolean Implements IxPostcodesDataAdapter.FillByPostcodeID


        InitializeMembers()

        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)
        xPostcodesSet = dataSet

        ' The unattached row carries the key that ScanByPostcodeID binds as its parameter. The first
        ' result record then overwrites it and it is added to the table.
        rowxPostcodes = xPostcodesSet.xPostcodes.NewxPostcodesRow
        rowxPostcodes.PostcodeID = postcodeID

        Try
            LoadByPostcodeID(0, -1)

            dataSet.AcceptChanges()
        Finally
            Cleanup()
        End Try

        If (RcdFound114 = 0) Then
            Return False
        End If

        Return True

    End Function

    ''' <summary>
    ''' The IDataAdapter entry point. A DataSet of another type is filled through a new
    ''' xPostcodesDataSet that is then merged into it.
    ''' </summary>
    Public Overridable Function Fill(ByVal dataSet As System.Data.DataSet) As Integer Implements System.Data.IDataAdapter.Fill, IxPostcodesDataAdapter.Fill

        xPostcodesSet = TryCast(dataSet, xPostcodesDataSet)

        If Not xPostcodesSet Is Nothing Then
            Return Fill(xPostcodesSet)
        Else
            xPostcodesSet = New xPostcodesDataSet()
            Fill(xPostcodesSet)
            dataSet.Merge(xPostcodesSet)
            Return 0
        End If

    End Function

    Public Overridable Function FillPage(ByVal dataSet As xPostcodesDataSet, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer Implements IxPostcodesDataAdapter.FillPage

        InitializeMembers()

        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)
        xPostcodesSet = dataSet
        Try
            LoadChildXpostcodes(startRow, maxRows)

            dataSet.AcceptChanges()
        Finally
            Cleanup()
        End Try

        Return 0

    End Function

    Public Overridable Function GetRecordCount() As Integer Implements IxPostcodesDataAdapter.GetRecordCount


        Try

            InitializeMembers()
            GetRecordCount = GetInternalRecordCount()
        Finally
            Cleanup()
        End Try

    End Function


    Private Function GetInternalRecordCount() As Integer


        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)

        cmxPostcodesSelect1 = connDefault.GetCommand("SELECT COUNT(*) FROM [xPostcodes] WITH (NOLOCK) ", False)

        xPostcodesSelect1 = cmxPostcodesSelect1.FetchData()

        If xPostcodesSelect1.IsDBNull(0) Then
            recordCount = 0
        Else
            recordCount = xPostcodesSelect1.GetInt32(0)
        End If

        xPostcodesSelect1.Close()

        Return recordCount

    End Function
#End Region

    ''' <summary>
    ''' The array is created once per adapter and kept. Fill reads this same array, so setting Value
    ''' on its item switches Fill(xPostcodesDataSet) to loading one row.
    ''' </summary>
    Public Overridable Function GetFillParameters() As System.Data.IDataParameter() Implements IDataAdapter.GetFillParameters, IxPostcodesDataAdapter.GetFillParameters


        If (fillDataParameters Is Nothing) Then

            Dim bFact As DbProviderFactory = DbProviderFactories.GetFactory("System.Data.SqlClient")
            Dim param1 As DbParameter = bFact.CreateParameter()
            param1.ParameterName = "PostcodeID"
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
    Public Overridable Function Update(ByVal dataSet As System.Data.DataSet) As Integer Implements System.Data.IDataAdapter.Update, IxPostcodesDataAdapter.Update

        InitializeMembers()

        xPostcodesSet = CType(dataSet, xPostcodesDataSet)

        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)

        If Not xPostcodesSet Is Nothing Then

            Try
                connDefault.BeginTransaction()

                For Each level0Row As xPostcodesDataSet.xPostcodesRow In xPostcodesSet.xPostcodes
                    rowxPostcodes = CType(level0Row, xPostcodesDataSet.xPostcodesRow)
                    If Helpers.IsRowChanged(rowxPostcodes) Then
                        ReadRowXpostcodes()
                        ' ReadRowXpostcodes must run first: it sets Gx_mode, _Gxremove and the
                        ' captured originals that the write methods rely on.
                        If rowxPostcodes.RowState = DataRowState.Added Then
                            InsertXpostcodes()
                        Else
                            If _Gxremove Then
                                Delete()
                            Else

                                UpdateXpostcodes()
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

    Private Sub LoadRowXpostcodes()

        AddRowXpostcodes()

    End Sub

    Private Sub ReadRowXpostcodes()


        ' Gx_mode decides whether the concurrency check runs and which statement type the Updating
        ' event reports.
        Gx_mode = Mode.FromRowState(rowxPostcodes.RowState)

        ' Reading the Original version of an Added row throws, so current values are captured for
        ' inserts. For Modified and Deleted rows, Original holds what was loaded, and
        ' CheckOptimisticConcurrencyXpostcodes compares that with the database.
        If Not (rowxPostcodes.RowState = DataRowState.Added) Then
            m__PostcodeNumberOriginal = rowxPostcodes("PostcodeNumber", DataRowVersion.Original)
        Else
            m__PostcodeNumberOriginal = rowxPostcodes("PostcodeNumber")
        End If

        ' This flag alone makes Update choose Delete for the row.
        _Gxremove = rowxPostcodes.RowState = DataRowState.Deleted


        ' Current values of a deleted row can't be read. From here on the clone built from its
        ' original values stands in for it, so Delete can read the key and event handlers get a
        ' readable row.
        If _Gxremove Then
            rowxPostcodes = CType(DataSetUtil.CloneOriginalDataRow(rowxPostcodes), xPostcodesDataSet.xPostcodesRow)
        End If


    End Sub

    Private Sub CheckOptimisticConcurrencyXpostcodes()

        Dim cmxPostcodesSelect3 As ReadWriteCommand
        Dim xPostcodesSelect3 As IDataReader


        ' There is no stored row to compare for an insert, so the check does work only when Gx_mode
        ' isn't Insert.
        If Gx_mode <> StatementType.Insert Then

            ' UPDLOCK holds an update lock on the row until the transaction opened in Update ends.
            ' Another transaction therefore can't change the row between this comparison and the
            ' UPDATE or DELETE that follows.
            cmxPostcodesSelect3 = connDefault.GetCommand("SELECT [PostcodeID], [PostcodeNumber] " & "FROM [xPostcodes] WITH (UPDLOCK) " & "WHERE [PostcodeID] = @PostcodeID ", False)
            If cmxPostcodesSelect3.IDbCommand.Parameters.Count = 0 Then
                cmxPostcodesSelect3.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@PostcodeID", System.Data.DbType.Int64))
            End If
            cmxPostcodesSelect3.SetParameter(0, rowxPostcodes("PostcodeID"))

            xPostcodesSelect3 = cmxPostcodesSelect3.FetchData()

            ' When the row can't be read under the lock, the save fails with
            ' xPostcodesDataLockedException and Update rolls back the whole batch.
            If (cmxPostcodesSelect3.Locked()) Then
                xPostcodesSelect3.Close()
                Throw New xPostcodesDataLockedException(String.Format(CultureInfo.InvariantCulture, resourceManager.GetString("lock"), New String() {resourceManagerTables.GetString("xPostcodes")}))
            End If

            ' Each column read back under UPDLOCK is compared with the value captured in
            ' ReadRowXpostcodes. A row that no longer exists also counts as changed; OrElse stops
            ' before any column is read from a reader that has no current row.
            If Not cmxPostcodesSelect3.HasMoreRows _
                OrElse Not StringUtil.ObjectStringEquals(m__PostcodeNumberOriginal, dsDefault.Db.GetString(xPostcodesSelect3, 1)) Then
                xPostcodesSelect3.Close()
                Throw New xPostcodesDataChangedException(String.Format(CultureInfo.InvariantCulture, resourceManager.GetString("waschg"), New String() {resourceManagerTables.GetString("xPostcodes")}))
            End If

            xPostcodesSelect3.Close()

        End If

    End Sub

    Private Sub InsertXpostcodes()

        Dim insertstmt As ReadWriteCommand


        CheckOptimisticConcurrencyXpostcodes()

        AfterConfirmXpostcodes()

        ' PostcodeID is left out of the column list because the server assigns it. The trailing
        ' SELECT SCOPE_IDENTITY() returns it in the same batch.
        insertstmt = connDefault.GetCommand("INSERT INTO [xPostcodes] " & "([PostcodeNumber]) " & "VALUES " & "(@PostcodeNumber); SELECT SCOPE_IDENTITY()", False)
        ' Parameters are added only when the command has none. SetParameter indexes follow this Add
        ' order.
        If insertstmt.IDbCommand.Parameters.Count = 0 Then
            insertstmt.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@PostcodeNumber", System.Data.DbType.String, 50))
        End If
        insertstmt.ErrorMask = insertstmt.ErrorMask Or ErrorMask.DuplicateKey
        insertstmt.SetParameter(0, rowxPostcodes("PostcodeNumber"))

        Dim maxidReader As IDataReader


        maxidReader = insertstmt.FetchData()

        If Not insertstmt.DupKey Then
            ' SCOPE_IDENTITY() returns a numeric value, so it is read as Decimal and converted. For
            ' inserts, rowxPostcodes is the row in the caller's dataset, so the caller sees the new
            ' key after Update.
            rowxPostcodes.PostcodeID = Convert.ToInt64(maxidReader.GetDecimal(0))
            maxidReader.Close()
        End If

        If insertstmt.DupKey Then
            maxidReader.Close()
            Throw New ConstraintException(String.Format(CultureInfo.InvariantCulture, "Duplicate key in {0}", resourceManagerTables.GetString("xPostcodes")))
        End If

        OnxPostcodesUpdated(New xPostcodesEventArgs(rowxPostcodes, StatementType.Insert))

        EndLevelXpostcodes()

    End Sub

    Private Sub UpdateXpostcodes()

        Dim updatestmt As ReadWriteCommand


        CheckOptimisticConcurrencyXpostcodes()

        AfterConfirmXpostcodes()

        updatestmt = connDefault.GetCommand("UPDATE [xPostcodes] " & "SET [PostcodeNumber]=@PostcodeNumber " & " WHERE [PostcodeID] = @PostcodeID", False)
        If updatestmt.IDbCommand.Parameters.Count = 0 Then
            updatestmt.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@PostcodeNumber", System.Data.DbType.String, 50))
            ' The key is added last to match the WHERE clause.
            updatestmt.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@PostcodeID", System.Data.DbType.Int64))
        End If

        updatestmt.SetParameter(0, rowxPostcodes("PostcodeNumber"))
        updatestmt.SetParameter(1, rowxPostcodes("PostcodeID"))
        updatestmt.ExecuteStmt()

        OnxPostcodesUpdated(New xPostcodesEventArgs(rowxPostcodes, StatementType.Update))

        EndLevelXpostcodes()

    End Sub

    Private Sub Delete()


        ' Delete mode makes the concurrency check run, since it skips only Insert, and lets Updating
        ' handlers see StatementType.Delete.
        Gx_mode = StatementType.Delete
        CheckOptimisticConcurrencyXpostcodes()

        AfterConfirmXpostcodes()

        Dim delstmt As ReadWriteCommand


        delstmt = connDefault.GetCommand("DELETE FROM [xPostcodes]  WHERE [PostcodeID] = @PostcodeID", False)
        If delstmt.IDbCommand.Parameters.Count = 0 Then
            delstmt.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@PostcodeID", System.Data.DbType.Int64))
        End If
        delstmt.ErrorMask = delstmt.ErrorMask Or ErrorMask.FkReferenced
        delstmt.SetParameter(0, rowxPostcodes("PostcodeID"))
        delstmt.ExecuteStmt()


        If delstmt.ForeignKeyError Then
            CheckDeleteErrorsXpostcodes()
        End If

        ' For deletes, handlers receive the clone holding the original values.
        OnxPostcodesUpdated(New xPostcodesEventArgs(rowxPostcodes, StatementType.Delete))
        ' This marks the clone from ReadRowXpostcodes, not the row in the caller's dataset.
        rowxPostcodes.Delete()


        sMode114 = Gx_mode
        Gx_mode = StatementType.Delete
        EndLevelXpostcodes()

        Gx_mode = sMode114


    End Sub

    ''' <summary>
    ''' Runs only after the DELETE reported a foreign key error. It checks the dependent table in a
    ''' fixed order and throws the exception for the first one that still holds a row with this
    ''' PostcodeID. TOP 1 is used because only existence matters. When none has such a row, the
    ''' method returns without throwing.
    ''' </summary>
    Private Sub CheckDeleteErrorsXpostcodes()

        Dim cmxPostcodesSelect4 As ReadWriteCommand
        Dim xPostcodesSelect4 As IDataReader


        cmxPostcodesSelect4 = connDefault.GetCommand("SELECT TOP 1 [AddressID] " & "FROM [xAddresses] WITH (NOLOCK) " & "WHERE [PostcodeID] = @PostcodeID ", False)
        If cmxPostcodesSelect4.IDbCommand.Parameters.Count = 0 Then
            cmxPostcodesSelect4.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@PostcodeID", System.Data.DbType.Int64))
        End If
        cmxPostcodesSelect4.SetParameter(0, rowxPostcodes("PostcodeID"))

        xPostcodesSelect4 = cmxPostcodesSelect4.FetchData()

        If cmxPostcodesSelect4.HasMoreRows Then
            xPostcodesSelect4.Close()
            Throw New xAddressesInvalidDeleteException(String.Format(resourceManager.GetString("del"), "xAddresses"))
        End If

        xPostcodesSelect4.Close()


    End Sub

    Private Sub EndLevelXpostcodes()
        ' Resets IsModified after each row is written.
        IsModified = 0
    End Sub

    Private Sub ScanByPostcodeID(ByVal startRow As Integer, ByVal maxRows As Integer)


        m_WhereString = " WHERE TM1.[PostcodeID] = @PostcodeID"

        ' Paging rule shared by every Scan method. A negative maxRows reads all matching rows. With
        ' startRow 0, TOP maxRows is used. Otherwise ROW_NUMBER, which counts from 1, selects the
        ' window, so startRow is a 0-based offset: startRow 20 and maxRows 10 give rows 21 to 30.
        ' All three forms order by the key, so pages stay stable for a given set of rows.
        If Not maxRows < 0 Then
            If startRow = 0 Then
                scmdbuf = "SELECT TOP " & maxRows.ToString & "  " & m_SelectString114 & "  FROM [xPostcodes] TM1 WITH (NOLOCK)" & m_WhereString & " ORDER BY TM1.[PostcodeID]"
            Else
                scmdbuf = " SELECT * FROM ( SELECT  " & m_SelectString114 & ", ROW_NUMBER() OVER  (  ORDER BY TM1.[PostcodeID] ) AS DK_PAGENUM " & "  FROM [xPostcodes] TM1 WITH (NOLOCK) " & m_WhereString & " ) AS DK_PAGE WHERE DK_PAGENUM BETWEEN " & (startRow + 1).ToString() & " AND " & (startRow + maxRows).ToString()
            End If

        Else
            scmdbuf = "SELECT " & m_SelectString114 & " FROM [xPostcodes] TM1 WITH (NOLOCK)" & m_WhereString & " ORDER BY TM1.[PostcodeID] "
        End If

        cmxPostcodesSelect2 = connDefault.GetCommand(scmdbuf, False)
        If cmxPostcodesSelect2.IDbCommand.Parameters.Count = 0 Then
            cmxPostcodesSelect2.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@PostcodeID", System.Data.DbType.Int64))
        End If
        cmxPostcodesSelect2.SetParameter(0, rowxPostcodes("PostcodeID"))

        xPostcodesSelect2 = cmxPostcodesSelect2.FetchData()


        RcdFound114 = 0

        ScanLoadXpostcodes()

        LoadDataXpostcodes(maxRows)

    End Sub

    Private Sub ScanStartXpostcodes(ByVal startRow As Integer, ByVal maxRows As Integer)


        m_WhereString = ""

        ' Same paging rule as ScanByPostcodeID. With no WHERE clause, every row is a candidate.
        If Not maxRows < 0 Then
            If startRow = 0 Then
                scmdbuf = "SELECT TOP " & maxRows.ToString & "  " & m_SelectString114 & "  FROM [xPostcodes] TM1 WITH (NOLOCK)" & m_WhereString & " ORDER BY TM1.[PostcodeID]"
            Else
                scmdbuf = " SELECT * FROM ( SELECT  " & m_SelectString114 & ", ROW_NUMBER() OVER  (  ORDER BY TM1.[PostcodeID] ) AS DK_PAGENUM " & "  FROM [xPostcodes] TM1 WITH (NOLOCK) " & m_WhereString & " ) AS DK_PAGE WHERE DK_PAGENUM BETWEEN " & (startRow + 1).ToString() & " AND " & (startRow + maxRows).ToString()
            End If

        Else
            scmdbuf = "SELECT " & m_SelectString114 & " FROM [xPostcodes] TM1 WITH (NOLOCK)" & m_WhereString & " ORDER BY TM1.[PostcodeID] "
        End If

        cmxPostcodesSelect2 = connDefault.GetCommand(scmdbuf, False)

        xPostcodesSelect2 = cmxPostcodesSelect2.FetchData()


        RcdFound114 = 0

        ScanLoadXpostcodes()

        LoadDataXpostcodes(maxRows)

    End Sub

    Private Sub ScanNextXpostcodes()

        ' HasMoreRows follows Read, so ScanLoadXpostcodes sees the end of the reader.
        cmxPostcodesSelect2.HasMoreRows = xPostcodesSelect2.Read()


        RcdFound114 = 0

        ScanLoadXpostcodes()

    End Sub

    Private Sub ScanLoadXpostcodes()
        ' Rows are loaded in Select mode. Update sets the mode again per row through
        ' ReadRowXpostcodes.
        Gx_mode = StatementType.Select
        If cmxPostcodesSelect2.HasMoreRows Then
            RcdFound114 = 1

            ' The reader indexes follow m_SelectString114.
            rowxPostcodes("PostcodeID") = dsDefault.Db.GetInt64(xPostcodesSelect2, 0)
            rowxPostcodes("PostcodeNumber") = dsDefault.Db.GetString(xPostcodesSelect2, 1)
        End If

    End Sub

    Private Sub ScanEndXpostcodes()

        xPostcodesSelect2.Close()

    End Sub

    ''' <summary>
    ''' Raised after the concurrency check and before the SQL runs. A handler that throws stops the
    ''' write, and Update rolls back the batch.
    ''' </summary>
    Private Sub AfterConfirmXpostcodes()
        OnxPostcodesUpdating(New xPostcodesEventArgs(rowxPostcodes, Gx_mode))
    End Sub

#End Region

#End Region

#End Region

    Private Sub CreateNewRowXpostcodes()


        rowxPostcodes = xPostcodesSet.xPostcodes.NewxPostcodesRow()

    End Sub

    Private Sub LoadChildXpostcodes(ByVal startRow As Integer, ByVal maxRows As Integer)

        CreateNewRowXpostcodes()

        'disable dataset constraints
        Dim enforce As Boolean = xPostcodesSet.EnforceConstraints

        'load data
        xPostcodesSet.xPostcodes.BeginLoadData()
        ' BeginLoadData suspends notifications, index upkeep and constraints while rows are added.
        ' EndLoadData checks them again and can throw ConstraintException. EnforceConstraints is put
        ' back to its value from before the load.
        ScanStartXpostcodes(startRow, maxRows)
        xPostcodesSet.xPostcodes.EndLoadData()

        'restore constraints
        xPostcodesSet.EnforceConstraints = enforce

    End Sub

    Private Sub LoadDataXpostcodes(ByVal maxRows As Integer)


        'check if result set is empty
        Dim resultSetEmpty As Integer
        resultSetEmpty = 0

        If Not RcdFound114 = 0 Then
            ' The Scan method already loaded the first record into this row. Loading it again reads
            ' the same reader position into the same row.
            ScanLoadXpostcodes()
            ' The loop stops at the end of the reader or once the count reaches maxRows. With
            ' maxRows -1 the count never equals it, so every row is read.
            Do While ((Not (RcdFound114 = 0)) AndAlso Not (resultSetEmpty = maxRows))
                resultSetEmpty = resultSetEmpty + 1
                ' The filled row is added, and then a fresh unattached row takes the next record.
                LoadRowXpostcodes()

                CreateNewRowXpostcodes()
                ScanNextXpostcodes()
            Loop
        End If


        'try to restore current row

        If resultSetEmpty > 0 Then
            ' RcdFound114 ends at 1 when at least one row was added and at 0 otherwise.
            ' FillByPostcodeID returns its result from this value.
            RcdFound114 = 1
        End If

        ScanEndXpostcodes()

        If xPostcodesSet.xPostcodes.Count > 0 Then
            rowxPostcodes = xPostcodesSet.xPostcodes(xPostcodesSet.xPostcodes.Count - 1)
        End If

    End Sub

    Private Sub LoadByPostcodeID(ByVal startRow As Integer, ByVal maxRows As Integer)

        'disable dataset constraints
        Dim enforce As Boolean = xPostcodesSet.EnforceConstraints

        'load data
        xPostcodesSet.xPostcodes.BeginLoadData()
        ScanByPostcodeID(startRow, maxRows)
        xPostcodesSet.xPostcodes.EndLoadData()

        'restore constraints
        xPostcodesSet.EnforceConstraints = enforce


        'try to restore current row
        If xPostcodesSet.xPostcodes.Count > 0 Then
            rowxPostcodes = xPostcodesSet.xPostcodes(xPostcodesSet.xPostcodes.Count - 1)
        End If

    End Sub

    Private Sub AddRowXpostcodes()

        xPostcodesSet.xPostcodes.AddxPostcodesRow(rowxPostcodes)

    End Sub

#Region "Events"

    'Delegates for the update event
    Public Delegate Sub xPostcodesUpdateEventHandler(ByVal sender As Object, ByVal e As xPostcodesEventArgs)

    ''' <summary>
    ''' An event on the xPostcodes table
    ''' </summary>
    Public Event xPostcodesUpdated As xPostcodesUpdateEventHandler

    ''' <summary>
    ''' Raised only when at least one handler is attached.
    ''' </summary>
    Private Sub OnxPostcodesUpdated(ByVal e As xPostcodesEventArgs)

        If Not xPostcodesUpdatedEvent Is Nothing Then
            RaiseEvent xPostcodesUpdated(Me, e)
        End If

    End Sub

    ''' <summary>
    ''' An event on the xPostcodes table
    ''' </summary>
    Public Event xPostcodesUpdating As xPostcodesUpdateEventHandler

    Private Sub OnxPostcodesUpdating(ByVal e As xPostcodesEventArgs)
        If Not xPostcodesUpdatingEvent Is Nothing Then
            RaiseEvent xPostcodesUpdating(Me, e)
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
        RcdFound114 = 0
        scmdbuf = ""
        recordCount = 0
        _Gxremove = False
        ' Fresh objects serve as placeholders. ReadRowXpostcodes overwrites them before any
        ' comparison runs.
        m__PostcodeNumberOriginal = New Object()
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
    ''' Event data for xPostcodesUpdating and xPostcodesUpdated: the row being written and the
    ''' statement type. For deletes the row is the clone of the original values.
    ''' </summary>
    Public Class xPostcodesEventArgs
        Inherits System.EventArgs

        Private m_statementType As System.Data.StatementType

        Private m_dataRow As xPostcodesDataSet.xPostcodesRow

        Public Sub New(ByVal row As xPostcodesDataSet.xPostcodesRow, ByVal statementType As System.Data.StatementType)
            MyBase.New()
            m_dataRow = row
            m_statementType = statementType
        End Sub

        Public ReadOnly Property StatementType() As System.Data.StatementType
            Get
                Return m_statementType
            End Get
        End Property

        Public Property Row() As xPostcodesDataSet.xPostcodesRow
            Get
                Return m_dataRow
            End Get
            Set(ByVal Value As xPostcodesDataSet.xPostcodesRow)
                m_dataRow = Value
            End Set
        End Property

    End Class

    <Serializable()> _
    Public Class xPostcodesNotFoundException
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
    Public Class xPostcodesDataLockedException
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
    Public Class xPostcodesDataChangedException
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
