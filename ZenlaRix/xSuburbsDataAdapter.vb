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
''' Data adapter for the xSuburbs table (one suburb per row), implementing IDataAdapter. Every
''' public call builds its own DataStore in InitializeMembers and disposes it in Cleanup. The
''' instance keeps per-call state in fields (rowxSuburbs, Gx_mode, the captured originals), so one
''' instance must not run two calls at once.
''' </summary>
Public Class xSuburbsDataAdapter
    Implements System.Data.IDataAdapter
    Implements IxSuburbsDataAdapter

#Region "class members"

    'data sets for result of select statements
    Private xSuburbsSet As xSuburbsDataSet

    'member variables
    Private daCurrentTransaction As IDbTransaction

    Private rowxSuburbs As xSuburbsDataSet.xSuburbsRow

    'array containing parameters of fill method
    Private fillDataParameters As DbParameter()

    'command strings
    Private ReadOnly m_SelectString118 As String

    'member variables
    Private RcdFound118 As Short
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

    Private cmxSuburbsSelect1 As ReadWriteCommand
    Private xSuburbsSelect1 As IDataReader

    Private cmxSuburbsSelect2 As ReadWriteCommand
    Private xSuburbsSelect2 As IDataReader

    Private Gx_mode As System.Data.StatementType
    Private sMode118 As System.Data.StatementType

    Private m__SuburbNameOriginal As Object

#End Region

#Region "constructor"
    Public Sub New()
        MyBase.New()
        ' This column order fixes the reader indexes used in ScanLoadXsuburbs: SuburbID at 0 through
        ' SuburbName at 1.
        m_SelectString118 = "TM1.[SuburbID], TM1.[SuburbName]"

    End Sub

    Private Sub InitializeMembers()
        xSuburbsSet = New xSuburbsDataSet()
        Initialize()
        ' A new DataStore is built for every call, and Cleanup disposes it, so no connection
        ' outlives a public method.
        dsDefault = New DataStore(New SqlServer2005Handler(), "System.Data.SqlClient", Configuration.ConnectionString, DeklaritTransaction.TransactionSlotName)
    End Sub

#End Region

    Public Property Transaction() As System.Data.IDbTransaction Implements IxSuburbsDataAdapter.Transaction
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
    Public Property MissingMappingAction() As System.Data.MissingMappingAction Implements IDataAdapter.MissingMappingAction, IxSuburbsDataAdapter.MissingMappingAction
        Get
            Return System.Data.MissingMappingAction.Passthrough
        End Get
        Set(ByVal Value As System.Data.MissingMappingAction)

        End Set
    End Property

    ''' <summary>
    ''' Always Ignore, and the setter discards its value.
    ''' </summary>
    Public Property MissingSchemaAction() As System.Data.MissingSchemaAction Implements IDataAdapter.MissingSchemaAction, IxSuburbsDataAdapter.MissingSchemaAction
        Get
            Return System.Data.MissingSchemaAction.Ignore
        End Get
        Set(ByVal Value As System.Data.MissingSchemaAction)

        End Set
    End Property

    ''' <summary>
    ''' A new empty collection is returned on every call, so mappings added to it are not kept.
    ''' </summary>
    Public ReadOnly Property TableMappings() As System.Data.ITableMappingCollection Implements IDataAdapter.TableMappings, IxSuburbsDataAdapter.TableMappings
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
    Public Overridable Function FillSchema(ByVal dataSet As DataSet, ByVal schemaType As System.Data.SchemaType) As System.Data.DataTable() Implements System.Data.IDataAdapter.FillSchema, IxSuburbsDataAdapter.FillSchema

        Dim tables(dataSet.Tables.Count - 1) As System.Data.DataTable

        dataSet.Tables.CopyTo(tables, 0)

        Return tables

    End Function

#Region "Fill"

    ''' <summary>
    ''' SuburbID must be present and convertible to Int64. DBNull makes the conversion throw
    ''' InvalidCastException.
    ''' </summary>
    Public Overridable Function Fill(ByVal dataSet As xSuburbsDataSet, ByVal dataRecord As System.Data.IDataRecord) As Integer Implements IxSuburbsDataAdapter.Fill


        Return Fill(dataSet, CLng(dataRecord("SuburbID")))


    End Function

    ''' <summary>
    ''' SuburbID must be present and convertible to Int64. DBNull makes the conversion throw
    ''' InvalidCastException.
    ''' </summary>
    Public Overridable Function Fill(ByVal dataSet As xSuburbsDataSet, ByVal dataRecord As System.Data.DataRow) As Integer Implements IxSuburbsDataAdapter.Fill


        Return Fill(dataSet, CLng(dataRecord("SuburbID")))


    End Function

    Public Overridable Function Fill(ByVal dataSet As xSuburbsDataSet, ByVal suburbID As Int64) As Integer Implements IxSuburbsDataAdapter.Fill


        If Not FillBySuburbID(dataSet, suburbID) Then
            ' When nothing is found, this overload throws. FillBySuburbID returns False instead.
            Throw New xSuburbsNotFoundException(String.Format(CultureInfo.InvariantCulture, resourceManager.GetString("inex"), New String() {resourceManagerTables.GetString("xSuburbs")}))
        End If

        ' Always returns 0, not the number of rows loaded. The other Fill methods do the same.
        Return 0

    End Function


    Public Overridable Function Fill(ByVal dataSet As xSuburbsDataSet) As Integer Implements IxSuburbsDataAdapter.Fill


        ' Once GetFillParameters has been called, this overload always loads the single row whose
        ' key is in the parameters' Value, and it throws xSuburbsNotFoundException when there is
        ' none.
        If (Not (fillDataParameters) Is Nothing) Then
            Return Fill(dataSet, Int64.Parse(fillDataParameters(0).Value.ToString()))
        End If

        Try

            InitializeMembers()

            connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)
            xSuburbsSet = dataSet

            LoadChildXsuburbs(0, -1)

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
    Public Overridable Function FillBySuburbID(ByVal dataSet As xSuburbsDataSet, ByVal suburbID As Int64) As Boolean Implements IxSuburbsDataAdapter.FillBySuburbID


        InitializeMembers()

        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)
        xSuburbsSet = dataSet

        ' The unattached row carries the key that ScanBySuburbID binds as its parameter. The first
        ' result record then overwrites it and it is added to the table.
        rowxSuburbs = xSuburbsSet.xSuburbs.NewxSuburbsRow
        rowxSuburbs.SuburbID = suburbID

        Try
            LoadBySuburbID(0, -1)

            dataSet.AcceptChanges()
        Finally
            Cleanup()
        End Try

        If (RcdFound118 = 0) Then
            Return False
        End If

        Return True

    End Function

    ''' <summary>
    ''' The IDataAdapter entry point. A DataSet of another type is filled through a new
    ''' xSuburbsDataSet that is then merged into it.
    ''' </summary>
    Public Overridable Function Fill(ByVal dataSet As System.Data.DataSet) As Integer Implements System.Data.IDataAdapter.Fill, IxSuburbsDataAdapter.Fill

        xSuburbsSet = TryCast(dataSet, xSuburbsDataSet)

        If Not xSuburbsSet Is Nothing Then
            Return Fill(xSuburbsSet)
        Else
            xSuburbsSet = New xSuburbsDataSet()
            Fill(xSuburbsSet)
            dataSet.Merge(xSuburbsSet)
            Return 0
        End If

    End Function

    Public Overridable Function FillPage(ByVal dataSet As xSuburbsDataSet, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer Implements IxSuburbsDataAdapter.FillPage

        InitializeMembers()

        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)
        xSuburbsSet = dataSet
        Try
            LoadChildXsuburbs(startRow, maxRows)

            dataSet.AcceptChanges()
        Finally
            Cleanup()
        End Try

        Return 0

    End Function

    Public Overridable Function GetRecordCount() As Integer Implements IxSuburbsDataAdapter.GetRecordCount


        Try

            InitializeMembers()
            GetRecordCount = GetInternalRecordCount()
        Finally
            Cleanup()
        End Try

    End Function


    Private Function GetInternalRecordCount() As Integer


        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)

        cmxSuburbsSelect1 = connDefault.GetCommand("SELECT COUNT(*) FROM [xSuburbs] WITH (NOLOCK) ", False)

        xSuburbsSelect1 = cmxSuburbsSelect1.FetchData()

        If xSuburbsSelect1.IsDBNull(0) Then
            recordCount = 0
        Else
            recordCount = xSuburbsSelect1.GetInt32(0)
        End If

        xSuburbsSelect1.Close()

        Return recordCount

    End Function
#End Region

    ''' <summary>
    ''' The array is created once per adapter and kept. Fill reads this same array, so setting Value
    ''' on its item switches Fill(xSuburbsDataSet) to loading one row.
    ''' </summary>
    Public Overridable Function GetFillParameters() As System.Data.IDataParameter() Implements IDataAdapter.GetFillParameters, IxSuburbsDataAdapter.GetFillParameters


        If (fillDataParameters Is Nothing) Then

            Dim bFact As DbProviderFactory = DbProviderFactories.GetFactory("System.Data.SqlClient")
            Dim param1 As DbParameter = bFact.CreateParameter()
            param1.ParameterName = "SuburbID"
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
    Public Overridable Function Update(ByVal dataSet As System.Data.DataSet) As Integer Implements System.Data.IDataAdapter.Update, IxSuburbsDataAdapter.Update

        InitializeMembers()

        xSuburbsSet = CType(dataSet, xSuburbsDataSet)

        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)

        If Not xSuburbsSet Is Nothing Then

            Try
                connDefault.BeginTransaction()

                For Each level0Row As xSuburbsDataSet.xSuburbsRow In xSuburbsSet.xSuburbs
                    rowxSuburbs = CType(level0Row, xSuburbsDataSet.xSuburbsRow)
                    If Helpers.IsRowChanged(rowxSuburbs) Then
                        ReadRowXsuburbs()
                        ' ReadRowXsuburbs must run first: it sets Gx_mode, _Gxremove and the
                        ' captured originals that the write methods rely on.
                        If rowxSuburbs.RowState = DataRowState.Added Then
                            InsertXsuburbs()
                        Else
                            If _Gxremove Then
                                Delete()
                            Else

                                UpdateXsuburbs()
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

    Private Sub LoadRowXsuburbs()

        AddRowXsuburbs()

    End Sub

    Private Sub ReadRowXsuburbs()


        ' Gx_mode decides whether the concurrency check runs and which statement type the Updating
        ' event reports.
        Gx_mode = Mode.FromRowState(rowxSuburbs.RowState)

        ' Reading the Original version of an Added row throws, so current values are captured for
        ' inserts. For Modified and Deleted rows, Original holds what was loaded, and
        ' CheckOptimisticConcurrencyXsuburbs compares that with the database.
        If Not (rowxSuburbs.RowState = DataRowState.Added) Then
            m__SuburbNameOriginal = rowxSuburbs("SuburbName", DataRowVersion.Original)
        Else
            m__SuburbNameOriginal = rowxSuburbs("SuburbName")
        End If

        ' This flag alone makes Update choose Delete for the row.
        _Gxremove = rowxSuburbs.RowState = DataRowState.Deleted


        ' Current values of a deleted row can't be read. From here on the clone built from its
        ' original values stands in for it, so Delete can read the key and event handlers get a
        ' readable row.
        If _Gxremove Then
            rowxSuburbs = CType(DataSetUtil.CloneOriginalDataRow(rowxSuburbs), xSuburbsDataSet.xSuburbsRow)
        End If


    End Sub

    Private Sub CheckOptimisticConcurrencyXsuburbs()

        Dim cmxSuburbsSelect3 As ReadWriteCommand
        Dim xSuburbsSelect3 As IDataReader


        ' There is no stored row to compare for an insert, so the check does work only when Gx_mode
        ' isn't Insert.
        If Gx_mode <> StatementType.Insert Then

            ' UPDLOCK holds an update lock on the row until the transaction opened in Update ends.
            ' Another transaction therefore can't change the row between this comparison and the
            ' UPDATE or DELETE that follows.
            cmxSuburbsSelect3 = connDefault.GetCommand("SELECT [SuburbID], [SuburbName] " & "FROM [xSuburbs] WITH (UPDLOCK) " & "WHERE [SuburbID] = @SuburbID ", False)
            If cmxSuburbsSelect3.IDbCommand.Parameters.Count = 0 Then
                cmxSuburbsSelect3.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@SuburbID", System.Data.DbType.Int64))
            End If
            cmxSuburbsSelect3.SetParameter(0, rowxSuburbs("SuburbID"))

            xSuburbsSelect3 = cmxSuburbsSelect3.FetchData()

            ' When the row can't be read under the lock, the save fails with
            ' xSuburbsDataLockedException and Update rolls back the whole batch.
            If (cmxSuburbsSelect3.Locked()) Then
                xSuburbsSelect3.Close()
                Throw New xSuburbsDataLockedException(String.Format(CultureInfo.InvariantCulture, resourceManager.GetString("lock"), New String() {resourceManagerTables.GetString("xSuburbs")}))
            End If

            ' Each column read back under UPDLOCK is compared with the value captured in
            ' ReadRowXsuburbs. A row that no longer exists also counts as changed; OrElse stops
            ' before any column is read from a reader that has no current row.
            If Not cmxSuburbsSelect3.HasMoreRows _
                OrElse Not StringUtil.ObjectStringEquals(m__SuburbNameOriginal, dsDefault.Db.GetString(xSuburbsSelect3, 1)) Then
                xSuburbsSelect3.Close()
                Throw New xSuburbsDataChangedException(String.Format(CultureInfo.InvariantCulture, resourceManager.GetString("waschg"), New String() {resourceManagerTables.GetString("xSuburbs")}))
            End If

            xSuburbsSelect3.Close()

        End If

    End Sub

    Private Sub InsertXsuburbs()

        Dim insertstmt As ReadWriteCommand


        CheckOptimisticConcurrencyXsuburbs()

        AfterConfirmXsuburbs()

        ' SuburbID is left out of the column list because the server assigns it. The trailing SELECT
        ' SCOPE_IDENTITY() returns it in the same batch.
        insertstmt = connDefault.GetCommand("INSERT INTO [xSuburbs] " & "([SuburbName]) " & "VALUES " & "(@SuburbName); SELECT SCOPE_IDENTITY()", False)
        ' Parameters are added only when the command has none. SetParameter indexes follow this Add
        ' order.
        If insertstmt.IDbCommand.Parameters.Count = 0 Then
            insertstmt.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@SuburbName", System.Data.DbType.String, 50))
        End If
        insertstmt.ErrorMask = insertstmt.ErrorMask Or ErrorMask.DuplicateKey
        insertstmt.SetParameter(0, rowxSuburbs("SuburbName"))

        Dim maxidReader As IDataReader


        maxidReader = insertstmt.FetchData()

        If Not insertstmt.DupKey Then
            ' SCOPE_IDENTITY() returns a numeric value, so it is read as Decimal and converted. For
            ' inserts, rowxSuburbs is the row in the caller's dataset, so the caller sees the new
            ' key after Update.
            rowxSuburbs.SuburbID = Convert.ToInt64(maxidReader.GetDecimal(0))
            maxidReader.Close()
        End If

        If insertstmt.DupKey Then
            maxidReader.Close()
            Throw New ConstraintException(String.Format(CultureInfo.InvariantCulture, "Duplicate key in {0}", resourceManagerTables.GetString("xSuburbs")))
        End If

        OnxSuburbsUpdated(New xSuburbsEventArgs(rowxSuburbs, StatementType.Insert))

        EndLevelXsuburbs()

    End Sub

    Private Sub UpdateXsuburbs()

        Dim updatestmt As ReadWriteCommand


        CheckOptimisticConcurrencyXsuburbs()

        AfterConfirmXsuburbs()

        updatestmt = connDefault.GetCommand("UPDATE [xSuburbs] " & "SET [SuburbName]=@SuburbName " & " WHERE [SuburbID] = @SuburbID", False)
        If updatestmt.IDbCommand.Parameters.Count = 0 Then
            updatestmt.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@SuburbName", System.Data.DbType.String, 50))
            ' The key is added last to match the WHERE clause.
            updatestmt.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@SuburbID", System.Data.DbType.Int64))
        End If

        updatestmt.SetParameter(0, rowxSuburbs("SuburbName"))
        updatestmt.SetParameter(1, rowxSuburbs("SuburbID"))
        updatestmt.ExecuteStmt()

        OnxSuburbsUpdated(New xSuburbsEventArgs(rowxSuburbs, StatementType.Update))

        EndLevelXsuburbs()

    End Sub

    Private Sub Delete()


        ' Delete mode makes the concurrency check run, since it skips only Insert, and lets Updating
        ' handlers see StatementType.Delete.
        Gx_mode = StatementType.Delete
        CheckOptimisticConcurrencyXsuburbs()

        AfterConfirmXsuburbs()

        Dim delstmt As ReadWriteCommand


        delstmt = connDefault.GetCommand("DELETE FROM [xSuburbs]  WHERE [SuburbID] = @SuburbID", False)
        If delstmt.IDbCommand.Parameters.Count = 0 Then
            delstmt.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@SuburbID", System.Data.DbType.Int64))
        End If
        delstmt.ErrorMask = delstmt.ErrorMask Or ErrorMask.FkReferenced
        delstmt.SetParameter(0, rowxSuburbs("SuburbID"))
        delstmt.ExecuteStmt()


        If delstmt.ForeignKeyError Then
            CheckDeleteErrorsXsuburbs()
        End If

        ' For deletes, handlers receive the clone holding the original values.
        OnxSuburbsUpdated(New xSuburbsEventArgs(rowxSuburbs, StatementType.Delete))
        ' This marks the clone from ReadRowXsuburbs, not the row in the caller's dataset.
        rowxSuburbs.Delete()


        sMode118 = Gx_mode
        Gx_mode = StatementType.Delete
        EndLevelXsuburbs()

        Gx_mode = sMode118


    End Sub

    ''' <summary>
    ''' Runs only after the DELETE reported a foreign key error. It checks the dependent table in a
    ''' fixed order and throws the exception for the first one that still holds a row with this
    ''' SuburbID. TOP 1 is used because only existence matters. When none has such a row, the method
    ''' returns without throwing.
    ''' </summary>
    Private Sub CheckDeleteErrorsXsuburbs()

        Dim cmxSuburbsSelect4 As ReadWriteCommand
        Dim xSuburbsSelect4 As IDataReader


        cmxSuburbsSelect4 = connDefault.GetCommand("SELECT TOP 1 [AddressID] " & "FROM [xAddresses] WITH (NOLOCK) " & "WHERE [SuburbID] = @SuburbID ", False)
        If cmxSuburbsSelect4.IDbCommand.Parameters.Count = 0 Then
            cmxSuburbsSelect4.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@SuburbID", System.Data.DbType.Int64))
        End If
        cmxSuburbsSelect4.SetParameter(0, rowxSuburbs("SuburbID"))

        xSuburbsSelect4 = cmxSuburbsSelect4.FetchData()

        If cmxSuburbsSelect4.HasMoreRows Then
            xSuburbsSelect4.Close()
            Throw New xAddressesInvalidDeleteException(String.Format(resourceManager.GetString("del"), "xAddresses"))
        End If

        xSuburbsSelect4.Close()


    End Sub

    Private Sub EndLevelXsuburbs()
        ' Resets IsModified after each row is written.
        IsModified = 0
    End Sub

    Private Sub ScanBySuburbID(ByVal startRow As Integer, ByVal maxRows As Integer)


        m_WhereString = " WHERE TM1.[SuburbID] = @SuburbID"

        ' Paging rule shared by every Scan method. A negative maxRows reads all matching rows. With
        ' startRow 0, TOP maxRows is used. Otherwise ROW_NUMBER, which counts from 1, selects the
        ' window, so startRow is a 0-based offset: startRow 20 and maxRows 10 give rows 21 to 30.
        ' All three forms order by the key, so pages stay stable for a given set of rows.
        If Not maxRows < 0 Then
            If startRow = 0 Then
                scmdbuf = "SELECT TOP " & maxRows.ToString & "  " & m_SelectString118 & "  FROM [xSuburbs] TM1 WITH (NOLOCK)" & m_WhereString & " ORDER BY TM1.[SuburbID]"
            Else
                scmdbuf = " SELECT * FROM ( SELECT  " & m_SelectString118 & ", ROW_NUMBER() OVER  (  ORDER BY TM1.[SuburbID] ) AS DK_PAGENUM " & "  FROM [xSuburbs] TM1 WITH (NOLOCK) " & m_WhereString & " ) AS DK_PAGE WHERE DK_PAGENUM BETWEEN " & (startRow + 1).ToString() & " AND " & (startRow + maxRows).ToString()
            End If

        Else
            scmdbuf = "SELECT " & m_SelectString118 & " FROM [xSuburbs] TM1 WITH (NOLOCK)" & m_WhereString & " ORDER BY TM1.[SuburbID] "
        End If

        cmxSuburbsSelect2 = connDefault.GetCommand(scmdbuf, False)
        If cmxSuburbsSelect2.IDbCommand.Parameters.Count = 0 Then
            cmxSuburbsSelect2.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@SuburbID", System.Data.DbType.Int64))
        End If
        cmxSuburbsSelect2.SetParameter(0, rowxSuburbs("SuburbID"))

        xSuburbsSelect2 = cmxSuburbsSelect2.FetchData()


        RcdFound118 = 0

        ScanLoadXsuburbs()

        LoadDataXsuburbs(maxRows)

    End Sub

    Private Sub ScanStartXsuburbs(ByVal startRow As Integer, ByVal maxRows As Integer)


        m_WhereString = ""

        ' Same paging rule as ScanBySuburbID. With no WHERE clause, every row is a candidate.
        If Not maxRows < 0 Then
            If startRow = 0 Then
                scmdbuf = "SELECT TOP " & maxRows.ToString & "  " & m_SelectString118 & "  FROM [xSuburbs] TM1 WITH (NOLOCK)" & m_WhereString & " ORDER BY TM1.[SuburbID]"
            Else
                scmdbuf = " SELECT * FROM ( SELECT  " & m_SelectString118 & ", ROW_NUMBER() OVER  (  ORDER BY TM1.[SuburbID] ) AS DK_PAGENUM " & "  FROM [xSuburbs] TM1 WITH (NOLOCK) " & m_WhereString & " ) AS DK_PAGE WHERE DK_PAGENUM BETWEEN " & (startRow + 1).ToString() & " AND " & (startRow + maxRows).ToString()
            End If

        Else
            scmdbuf = "SELECT " & m_SelectString118 & " FROM [xSuburbs] TM1 WITH (NOLOCK)" & m_WhereString & " ORDER BY TM1.[SuburbID] "
        End If

        cmxSuburbsSelect2 = connDefault.GetCommand(scmdbuf, False)

        xSuburbsSelect2 = cmxSuburbsSelect2.FetchData()


        RcdFound118 = 0

        ScanLoadXsuburbs()

        LoadDataXsuburbs(maxRows)

    End Sub

    Private Sub ScanNextXsuburbs()

        ' HasMoreRows follows Read, so ScanLoadXsuburbs sees the end of the reader.
        cmxSuburbsSelect2.HasMoreRows = xSuburbsSelect2.Read()


        RcdFound118 = 0

        ScanLoadXsuburbs()

    End Sub

    Private Sub ScanLoadXsuburbs()
        ' Rows are loaded in Select mode. Update sets the mode again per row through
        ' ReadRowXsuburbs.
        Gx_mode = StatementType.Select
        If cmxSuburbsSelect2.HasMoreRows Then
            RcdFound118 = 1

            ' The reader indexes follow m_SelectString118.
            rowxSuburbs("SuburbID") = dsDefault.Db.GetInt64(xSuburbsSelect2, 0)
            rowxSuburbs("SuburbName") = dsDefault.Db.GetString(xSuburbsSelect2, 1)
        End If

    End Sub

    Private Sub ScanEndXsuburbs()

        xSuburbsSelect2.Close()

    End Sub

    ''' <summary>
    ''' Raised after the concurrency check and before the SQL runs. A handler that throws stops the
    ''' write, and Update rolls back the batch.
    ''' </summary>
    Private Sub AfterConfirmXsuburbs()
        OnxSuburbsUpdating(New xSuburbsEventArgs(rowxSuburbs, Gx_mode))
    End Sub

#End Region

#End Region

#End Region

    Private Sub CreateNewRowXsuburbs()


        rowxSuburbs = xSuburbsSet.xSuburbs.NewxSuburbsRow()

    End Sub

    Private Sub LoadChildXsuburbs(ByVal startRow As Integer, ByVal maxRows As Integer)

        CreateNewRowXsuburbs()

        'disable dataset constraints
        Dim enforce As Boolean = xSuburbsSet.EnforceConstraints

        'load data
        xSuburbsSet.xSuburbs.BeginLoadData()
        ' BeginLoadData suspends notifications, index upkeep and constraints while rows are added.
        ' EndLoadData checks them again and can throw ConstraintException. EnforceConstraints is put
        ' back to its value from before the load.
        ScanStartXsuburbs(startRow, maxRows)
        xSuburbsSet.xSuburbs.EndLoadData()

        'restore constraints
        xSuburbsSet.EnforceConstraints = enforce

    End Sub

    Private Sub LoadDataXsuburbs(ByVal maxRows As Integer)


        'check if result set is empty
        Dim resultSetEmpty As Integer
        resultSetEmpty = 0

        If Not RcdFound118 = 0 Then
            ' The Scan method already loaded the first record into this row. Loading it again reads
            ' the same reader position into the same row.
            ScanLoadXsuburbs()
            ' The loop stops at the end of the reader or once the count reaches maxRows. With
            ' maxRows -1 the count never equals it, so every row is read.
            Do While ((Not (RcdFound118 = 0)) AndAlso Not (resultSetEmpty = maxRows))
                resultSetEmpty = resultSetEmpty + 1
                ' The filled row is added, and then a fresh unattached row takes the next record.
                LoadRowXsuburbs()

                CreateNewRowXsuburbs()
                ScanNextXsuburbs()
            Loop
        End If


        'try to restore current row

        If resultSetEmpty > 0 Then
            ' RcdFound118 ends at 1 when at least one row was added and at 0 otherwise.
            ' FillBySuburbID returns its result from this value.
            RcdFound118 = 1
        End If

        ScanEndXsuburbs()

        If xSuburbsSet.xSuburbs.Count > 0 Then
            rowxSuburbs = xSuburbsSet.xSuburbs(xSuburbsSet.xSuburbs.Count - 1)
        End If

    End Sub

    Private Sub LoadBySuburbID(ByVal startRow As Integer, ByVal maxRows As Integer)

        'disable dataset constraints
        Dim enforce As Boolean = xSuburbsSet.EnforceConstraints

        'load data
        xSuburbsSet.xSuburbs.BeginLoadData()
        ScanBySuburbID(startRow, maxRows)
        xSuburbsSet.xSuburbs.EndLoadData()

        'restore constraints
        xSuburbsSet.EnforceConstraints = enforce


        'try to restore current row
        If xSuburbsSet.xSuburbs.Count > 0 Then
            rowxSuburbs = xSuburbsSet.xSuburbs(xSuburbsSet.xSuburbs.Count - 1)
        End If

    End Sub

    Private Sub AddRowXsuburbs()

        xSuburbsSet.xSuburbs.AddxSuburbsRow(rowxSuburbs)

    End Sub

#Region "Events"

    'Delegates for the update event
    Public Delegate Sub xSuburbsUpdateEventHandler(ByVal sender As Object, ByVal e As xSuburbsEventArgs)

    ''' <summary>
    ''' An event on the xSuburbs table
    ''' </summary>
    Public Event xSuburbsUpdated As xSuburbsUpdateEventHandler

    ''' <summary>
    ''' Raised only when at least one handler is attached.
    ''' </summary>
    Private Sub OnxSuburbsUpdated(ByVal e As xSuburbsEventArgs)

        If Not xSuburbsUpdatedEvent Is Nothing Then
            RaiseEvent xSuburbsUpdated(Me, e)
        End If

    End Sub

    ''' <summary>
    ''' An event on the xSuburbs table
    ''' </summary>
    Public Event xSuburbsUpdating As xSuburbsUpdateEventHandler

    Private Sub OnxSuburbsUpdating(ByVal e As xSuburbsEventArgs)
        If Not xSuburbsUpdatingEvent Is Nothing Then
            RaiseEvent xSuburbsUpdating(Me, e)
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
        RcdFound118 = 0
        scmdbuf = ""
        recordCount = 0
        _Gxremove = False
        ' Fresh objects serve as placeholders. ReadRowXsuburbs overwrites them before any comparison
        ' runs.
        m__SuburbNameOriginal = New Object()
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
    ''' Event data for xSuburbsUpdating and xSuburbsUpdated: the row being written and the statement
    ''' type. For deletes the row is the clone of the original values.
    ''' </summary>
    Public Class xSuburbsEventArgs
        Inherits System.EventArgs

        Private m_statementType As System.Data.StatementType

        Private m_dataRow As xSuburbsDataSet.xSuburbsRow

        Public Sub New(ByVal row As xSuburbsDataSet.xSuburbsRow, ByVal statementType As System.Data.StatementType)
            MyBase.New()
            m_dataRow = row
            m_statementType = statementType
        End Sub

        Public ReadOnly Property StatementType() As System.Data.StatementType
            Get
                Return m_statementType
            End Get
        End Property

        Public Property Row() As xSuburbsDataSet.xSuburbsRow
            Get
                Return m_dataRow
            End Get
            Set(ByVal Value As xSuburbsDataSet.xSuburbsRow)
                m_dataRow = Value
            End Set
        End Property

    End Class

    <Serializable()> _
    Public Class xSuburbsNotFoundException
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
    Public Class xSuburbsDataLockedException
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
    Public Class xSuburbsDataChangedException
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
