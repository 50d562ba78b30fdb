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
''' Data adapter for the xCountries table (one country per row), implementing IDataAdapter. Every
''' public call builds its own DataStore in InitializeMembers and disposes it in Cleanup. The
''' instance keeps per-call state in fields (rowxCountries, Gx_mode, the captured originals), so one
''' instance must not run two calls at once.
''' </summary>
Public Class xCountriesDataAdapter
    Implements System.Data.IDataAdapter
    Implements IxCountriesDataAdapter

#Region "class members"

    'data sets for result of select statements
    Private xCountriesSet As xCountriesDataSet

    'member variables
    Private daCurrentTransaction As IDbTransaction

    Private rowxCountries As xCountriesDataSet.xCountriesRow

    'array containing parameters of fill method
    Private fillDataParameters As DbParameter()

    'command strings
    Private ReadOnly m_SelectString106 As String

    'member variables
    Private RcdFound106 As Short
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

    Private cmxCountriesSelect1 As ReadWriteCommand
    Private xCountriesSelect1 As IDataReader

    Private cmxCountriesSelect2 As ReadWriteCommand
    Private xCountriesSelect2 As IDataReader

    Private Gx_mode As System.Data.StatementType
    Private sMode106 As System.Data.StatementType

    Private m__CountryNameOriginal As Object
    Private m__CountryCodeOriginal As Object

#End Region

#Region "constructor"
    Public Sub New()
        MyBase.New()
        ' This column order fixes the reader indexes used in ScanLoadXcountries: CountryID at 0
        ' through CountryCode at 2.
        m_SelectString106 = "TM1.[CountryID], TM1.[CountryName], TM1.[CountryCode]"

    End Sub

    Private Sub InitializeMembers()
        xCountriesSet = New xCountriesDataSet()
        Initialize()
        ' A new DataStore is built for every call, and Cleanup disposes it, so no connection
        ' outlives a public method.
        dsDefault = New DataStore(New SqlServer2005Handler(), "System.Data.SqlClient", Configuration.ConnectionString, DeklaritTransaction.TransactionSlotName)
    End Sub

#End Region

    Public Property Transaction() As System.Data.IDbTransaction Implements IxCountriesDataAdapter.Transaction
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
    Public Property MissingMappingAction() As System.Data.MissingMappingAction Implements IDataAdapter.MissingMappingAction, IxCountriesDataAdapter.MissingMappingAction
        Get
            Return System.Data.MissingMappingAction.Passthrough
        End Get
        Set(ByVal Value As System.Data.MissingMappingAction)

        End Set
    End Property

    ''' <summary>
    ''' Always Ignore, and the setter discards its value.
    ''' </summary>
    Public Property MissingSchemaAction() As System.Data.MissingSchemaAction Implements IDataAdapter.MissingSchemaAction, IxCountriesDataAdapter.MissingSchemaAction
        Get
            Return System.Data.MissingSchemaAction.Ignore
        End Get
        Set(ByVal Value As System.Data.MissingSchemaAction)

        End Set
    End Property

    ''' <summary>
    ''' A new empty collection is returned on every call, so mappings added to it are not kept.
    ''' </summary>
    Public ReadOnly Property TableMappings() As System.Data.ITableMappingCollection Implements IDataAdapter.TableMappings, IxCountriesDataAdapter.TableMappings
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
    Public Overridable Function FillSchema(ByVal dataSet As DataSet, ByVal schemaType As System.Data.SchemaType) As System.Data.DataTable() Implements System.Data.IDataAdapter.FillSchema, IxCountriesDataAdapter.FillSchema

        Dim tables(dataSet.Tables.Count - 1) As System.Data.DataTable

        dataSet.Tables.CopyTo(tables, 0)

        Return tables

    End Function

#Region "Fill"

    ''' <summary>
    ''' CountryID must be present and convertible to Int64. DBNull makes the conversion throw
    ''' InvalidCastException.
    ''' </summary>
    Public Overridable Function Fill(ByVal dataSet As xCountriesDataSet, ByVal dataRecord As System.Data.IDataRecord) As Integer Implements IxCountriesDataAdapter.Fill


        Return Fill(dataSet, CLng(dataRecord("CountryID")))


    End Function

    ''' <summary>
    ''' CountryID must be present and convertible to Int64. DBNull makes the conversion throw
    ''' InvalidCastException.
    ''' </summary>
    Public Overridable Function Fill(ByVal dataSet As xCountriesDataSet, ByVal dataRecord As System.Data.DataRow) As Integer Implements IxCountriesDataAdapter.Fill


        Return Fill(dataSet, CLng(dataRecord("CountryID")))


    End Function

    Public Overridable Function Fill(ByVal dataSet As xCountriesDataSet, ByVal countryID As Int64) As Integer Implements IxCountriesDataAdapter.Fill


        If Not FillByCountryID(dataSet, countryID) Then
            ' When nothing is found, this overload throws. FillByCountryID returns False instead.
            Throw New xCountriesNotFoundException(String.Format(CultureInfo.InvariantCulture, resourceManager.GetString("inex"), New String() {resourceManagerTables.GetString("xCountries")}))
        End If

        ' Always returns 0, not the number of rows loaded. The other Fill methods do the same.
        Return 0

    End Function


    Public Overridable Function Fill(ByVal dataSet As xCountriesDataSet) As Integer Implements IxCountriesDataAdapter.Fill


        ' Once GetFillParameters has been called, this overload always loads the single row whose
        ' key is in the parameters' Value, and it throws xCountriesNotFoundException when there is
        ' none.
        If (Not (fillDataParameters) Is Nothing) Then
            Return Fill(dataSet, Int64.Parse(fillDataParameters(0).Value.ToString()))
        End If

        Try

            InitializeMembers()

            connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)
            xCountriesSet = dataSet

            LoadChildXcountries(0, -1)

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
    Public Overridable Function FillByCountryID(ByVal dataSet As xCountriesDataSet, ByVal countryID As Int64) As Boolean Implements IxCountriesDataAdapter.FillByCountryID


        InitializeMembers()

        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)
        xCountriesSet = dataSet

        ' The unattached row carries the key that ScanByCountryID binds as its parameter. The first
        ' result record then overwrites it and it is added to the table.
        rowxCountries = xCountriesSet.xCountries.NewxCountriesRow
        rowxCountries.CountryID = countryID

        Try
            LoadByCountryID(0, -1)

            dataSet.AcceptChanges()
        Finally
            Cleanup()
        End Try

        If (RcdFound106 = 0) Then
            Return False
        End If

        Return True

    End Function

    ''' <summary>
    ''' The IDataAdapter entry point. A DataSet of another type is filled through a new
    ''' xCountriesDataSet that is then merged into it.
    ''' </summary>
    Public Overridable Function Fill(ByVal dataSet As System.Data.DataSet) As Integer Implements System.Data.IDataAdapter.Fill, IxCountriesDataAdapter.Fill

        xCountriesSet = TryCast(dataSet, xCountriesDataSet)

        If Not xCountriesSet Is Nothing Then
            Return Fill(xCountriesSet)
        Else
            xCountriesSet = New xCountriesDataSet()
            Fill(xCountriesSet)
            dataSet.Merge(xCountriesSet)
            Return 0
        End If

    End Function

    Public Overridable Function FillPage(ByVal dataSet As xCountriesDataSet, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer Implements IxCountriesDataAdapter.FillPage

        InitializeMembers()

        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)
        xCountriesSet = dataSet
        Try
            LoadChildXcountries(startRow, maxRows)

            dataSet.AcceptChanges()
        Finally
            Cleanup()
        End Try

        Return 0

    End Function

    Public Overridable Function GetRecordCount() As Integer Implements IxCountriesDataAdapter.GetRecordCount


        Try

            InitializeMembers()
            GetRecordCount = GetInternalRecordCount()
        Finally
            Cleanup()
        End Try

    End Function


    Private Function GetInternalRecordCount() As Integer


        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)

        cmxCountriesSelect1 = connDefault.GetCommand("SELECT COUNT(*) FROM [xCountries] WITH (NOLOCK) ", False)

        xCountriesSelect1 = cmxCountriesSelect1.FetchData()

        If xCountriesSelect1.IsDBNull(0) Then
            recordCount = 0
        Else
            recordCount = xCountriesSelect1.GetInt32(0)
        End If

        xCountriesSelect1.Close()

        Return recordCount

    End Function
#End Region

    ''' <summary>
    ''' The array is created once per adapter and kept. Fill reads this same array, so setting Value
    ''' on its item switches Fill(xCountriesDataSet) to loading one row.
    ''' </summary>
    Public Overridable Function GetFillParameters() As System.Data.IDataParameter() Implements IDataAdapter.GetFillParameters, IxCountriesDataAdapter.GetFillParameters


        If (fillDataParameters Is Nothing) Then

            Dim bFact As DbProviderFactory = DbProviderFactories.GetFactory("System.Data.SqlClient")
            Dim param1 As DbParameter = bFact.CreateParameter()
            param1.ParameterName = "CountryID"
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
    Public Overridable Function Update(ByVal dataSet As System.Data.DataSet) As Integer Implements System.Data.IDataAdapter.Update, IxCountriesDataAdapter.Update

        InitializeMembers()

        xCountriesSet = CType(dataSet, xCountriesDataSet)

        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)

        If Not xCountriesSet Is Nothing Then

            Try
                connDefault.BeginTransaction()

                For Each level0Row As xCountriesDataSet.xCountriesRow In xCountriesSet.xCountries
                    rowxCountries = CType(level0Row, xCountriesDataSet.xCountriesRow)
                    If Helpers.IsRowChanged(rowxCountries) Then
                        ReadRowXcountries()
                        ' ReadRowXcountries must run first: it sets Gx_mode, _Gxremove and the
                        ' captured originals that the write methods rely on.
                        If rowxCountries.RowState = DataRowState.Added Then
                            InsertXcountries()
                        Else
                            If _Gxremove Then
                                Delete()
                            Else

                                UpdateXcountries()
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

    Private Sub LoadRowXcountries()

        AddRowXcountries()

    End Sub

    Private Sub ReadRowXcountries()


        ' Gx_mode decides whether the concurrency check runs and which statement type the Updating
        ' event reports.
        Gx_mode = Mode.FromRowState(rowxCountries.RowState)

        ' Reading the Original version of an Added row throws, so current values are captured for
        ' inserts. For Modified and Deleted rows, Original holds what was loaded, and
        ' CheckOptimisticConcurrencyXcountries compares that with the database.
        If Not (rowxCountries.RowState = DataRowState.Added) Then
            m__CountryNameOriginal = rowxCountries("CountryName", DataRowVersion.Original)
            m__CountryCodeOriginal = rowxCountries("CountryCode", DataRowVersion.Original)
        Else
            m__CountryNameOriginal = rowxCountries("CountryName")
            m__CountryCodeOriginal = rowxCountries("CountryCode")
        End If

        ' This flag alone makes Update choose Delete for the row.
        _Gxremove = rowxCountries.RowState = DataRowState.Deleted


        ' Current values of a deleted row can't be read. From here on the clone built from its
        ' original values stands in for it, so Delete can read the key and event handlers get a
        ' readable row.
        If _Gxremove Then
            rowxCountries = CType(DataSetUtil.CloneOriginalDataRow(rowxCountries), xCountriesDataSet.xCountriesRow)
        End If


    End Sub

    Private Sub CheckOptimisticConcurrencyXcountries()

        Dim cmxCountriesSelect3 As ReadWriteCommand
        Dim xCountriesSelect3 As IDataReader


        ' There is no stored row to compare for an insert, so the check does work only when Gx_mode
        ' isn't Insert.
        If Gx_mode <> StatementType.Insert Then

            ' UPDLOCK holds an update lock on the row until the transaction opened in Update ends.
            ' Another transaction therefore can't change the row between this comparison and the
            ' UPDATE or DELETE that follows.
            cmxCountriesSelect3 = connDefault.GetCommand("SELECT [CountryID], [CountryName], [CountryCode] " & "FROM [xCountries] WITH (UPDLOCK) " & "WHERE [CountryID] = @CountryID ", False)
            If cmxCountriesSelect3.IDbCommand.Parameters.Count = 0 Then
                cmxCountriesSelect3.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@CountryID", System.Data.DbType.Int64))
            End If
            cmxCountriesSelect3.SetParameter(0, rowxCountries("CountryID"))

            xCountriesSelect3 = cmxCountriesSelect3.FetchData()

            ' When the row can't be read under the lock, the save fails with
            ' xCountriesDataLockedException and Update rolls back the whole batch.
            If (cmxCountriesSelect3.Locked()) Then
                xCountriesSelect3.Close()
                Throw New xCountriesDataLockedException(String.Format(CultureInfo.InvariantCulture, resourceManager.GetString("lock"), New String() {resourceManagerTables.GetString("xCountries")}))
            End If

            ' Each column read back under UPDLOCK is compared with the value captured in
            ' ReadRowXcountries. A row that no longer exists also counts as changed; OrElse stops
            ' before any column is read from a reader that has no current row.
            If Not cmxCountriesSelect3.HasMoreRows _
                OrElse Not StringUtil.ObjectStringEquals(m__CountryNameOriginal, dsDefault.Db.GetString(xCountriesSelect3, 1)) _
                OrElse Not StringUtil.ObjectStringEquals(m__CountryCodeOriginal, dsDefault.Db.GetString(xCountriesSelect3, 2)) Then
                xCountriesSelect3.Close()
                Throw New xCountriesDataChangedException(String.Format(CultureInfo.InvariantCulture, resourceManager.GetString("waschg"), New String() {resourceManagerTables.GetString("xCountries")}))
            End If

            xCountriesSelect3.Close()

        End If

    End Sub

    Private Sub InsertXcountries()

        Dim insertstmt As ReadWriteCommand


        CheckOptimisticConcurrencyXcountries()

        AfterConfirmXcountries()

        ' CountryID is left out of the column list because the server assigns it. The trailing
        ' SELECT SCOPE_IDENTITY() returns it in the same batch.
        insertstmt = connDefault.GetCommand("INSERT INTO [xCountries] " & "([CountryName], [CountryCode]) " & "VALUES " & "(@CountryName, @CountryCode); SELECT SCOPE_IDENTITY()", False)
        ' Parameters are added only when the command has none. SetParameter indexes follow this Add
        ' order.
        If insertstmt.IDbCommand.Parameters.Count = 0 Then
            insertstmt.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@CountryName", System.Data.DbType.String, 50))
            insertstmt.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@CountryCode", System.Data.DbType.String, 50))
        End If
        insertstmt.ErrorMask = insertstmt.ErrorMask Or ErrorMask.DuplicateKey
        insertstmt.SetParameter(0, rowxCountries("CountryName"))
        insertstmt.SetParameter(1, rowxCountries("CountryCode"))

        Dim maxidReader As IDataReader


        maxidReader = insertstmt.FetchData()

        If Not insertstmt.DupKey Then
            ' SCOPE_IDENTITY() returns a numeric value, so it is read as Decimal and converted. For
            ' inserts, rowxCountries is the row in the caller's dataset, so the caller sees the new
            ' key after Update.
            rowxCountries.CountryID = Convert.ToInt64(maxidReader.GetDecimal(0))
            maxidReader.Close()
        End If

        If insertstmt.DupKey Then
            maxidReader.Close()
            Throw New ConstraintException(String.Format(CultureInfo.InvariantCulture, "Duplicate key in {0}", resourceManagerTables.GetString("xCountries")))
        End If

        OnxCountriesUpdated(New xCountriesEventArgs(rowxCountries, StatementType.Insert))

        EndLevelXcountries()

    End Sub

    Private Sub UpdateXcountries()

        Dim updatestmt As ReadWriteCommand


        CheckOptimisticConcurrencyXcountries()

        AfterConfirmXcountries()

        updatestmt = connDefault.GetCommand("UPDATE [xCountries] " & "SET [CountryName]=@CountryName, [CountryCode]=@CountryCode " & " WHERE [CountryID] = @CountryID", False)
        If updatestmt.IDbCommand.Parameters.Count = 0 Then
            updatestmt.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@CountryName", System.Data.DbType.String, 50))
            updatestmt.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@CountryCode", System.Data.DbType.String, 50))
            ' The key is added last to match the WHERE clause.
            updatestmt.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@CountryID", System.Data.DbType.Int64))
        End If

        updatestmt.SetParameter(0, rowxCountries("CountryName"))
        updatestmt.SetParameter(1, rowxCountries("CountryCode"))
        updatestmt.SetParameter(2, rowxCountries("CountryID"))
        updatestmt.ExecuteStmt()

        OnxCountriesUpdated(New xCountriesEventArgs(rowxCountries, StatementType.Update))

        EndLevelXcountries()

    End Sub

    Private Sub Delete()


        ' Delete mode makes the concurrency check run, since it skips only Insert, and lets Updating
        ' handlers see StatementType.Delete.
        Gx_mode = StatementType.Delete
        CheckOptimisticConcurrencyXcountries()

        AfterConfirmXcountries()

        Dim delstmt As ReadWriteCommand


        delstmt = connDefault.GetCommand("DELETE FROM [xCountries]  WHERE [CountryID] = @CountryID", False)
        If delstmt.IDbCommand.Parameters.Count = 0 Then
            delstmt.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@CountryID", System.Data.DbType.Int64))
        End If
        delstmt.ErrorMask = delstmt.ErrorMask Or ErrorMask.FkReferenced
        delstmt.SetParameter(0, rowxCountries("CountryID"))
        delstmt.ExecuteStmt()


        If delstmt.ForeignKeyError Then
            CheckDeleteErrorsXcountries()
        End If

        ' For deletes, handlers receive the clone holding the original values.
        OnxCountriesUpdated(New xCountriesEventArgs(rowxCountries, StatementType.Delete))
        ' This marks the clone from ReadRowXcountries, not the row in the caller's dataset.
        rowxCountries.Delete()


        sMode106 = Gx_mode
        Gx_mode = StatementType.Delete
        EndLevelXcountries()

        Gx_mode = sMode106


    End Sub

    ''' <summary>
    ''' Runs only after the DELETE reported a foreign key error. It checks the dependent table in a
    ''' fixed order and throws the exception for the first one that still holds a row with this
    ''' CountryID. TOP 1 is used because only existence matters. When none has such a row, the
    ''' method returns without throwing.
    ''' </summary>
    Private Sub CheckDeleteErrorsXcountries()

        Dim cmxCountriesSelect4 As ReadWriteCommand
        Dim xCountriesSelect4 As IDataReader


        cmxCountriesSelect4 = connDefault.GetCommand("SELECT TOP 1 [AddressID] " & "FROM [xAddresses] WITH (NOLOCK) " & "WHERE [CountryID] = @CountryID ", False)
        If cmxCountriesSelect4.IDbCommand.Parameters.Count = 0 Then
            cmxCountriesSelect4.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@CountryID", System.Data.DbType.Int64))
        End If
        cmxCountriesSelect4.SetParameter(0, rowxCountries("CountryID"))

        xCountriesSelect4 = cmxCountriesSelect4.FetchData()

        If cmxCountriesSelect4.HasMoreRows Then
            xCountriesSelect4.Close()
            Throw New xAddressesInvalidDeleteException(String.Format(resourceManager.GetString("del"), "xAddresses"))
        End If

        xCountriesSelect4.Close()


    End Sub

    Private Sub EndLevelXcountries()
        ' Resets IsModified after each row is written.
        IsModified = 0
    End Sub

    Private Sub ScanByCountryID(ByVal startRow As Integer, ByVal maxRows As Integer)


        m_WhereString = " WHERE TM1.[CountryID] = @CountryID"

        ' Paging rule shared by every Scan method. A negative maxRows reads all matching rows. With
        ' startRow 0, TOP maxRows is used. Otherwise ROW_NUMBER, which counts from 1, selects the
        ' window, so startRow is a 0-based offset: startRow 20 and maxRows 10 give rows 21 to 30.
        ' All three forms order by the key, so pages stay stable for a given set of rows.
        If Not maxRows < 0 Then
            If startRow = 0 Then
                scmdbuf = "SELECT TOP " & maxRows.ToString & "  " & m_SelectString106 & "  FROM [xCountries] TM1 WITH (NOLOCK)" & m_WhereString & " ORDER BY TM1.[CountryID]"
            Else
                scmdbuf = " SELECT * FROM ( SELECT  " & m_SelectString106 & ", ROW_NUMBER() OVER  (  ORDER BY TM1.[CountryID] ) AS DK_PAGENUM " & "  FROM [xCountries] TM1 WITH (NOLOCK) " & m_WhereString & " ) AS DK_PAGE WHERE DK_PAGENUM BETWEEN " & (startRow + 1).ToString() & " AND " & (startRow + maxRows).ToString()
            End If

        Else
            scmdbuf = "SELECT " & m_SelectString106 & " FROM [xCountries] TM1 WITH (NOLOCK)" & m_WhereString & " ORDER BY TM1.[CountryID] "
        End If

        cmxCountriesSelect2 = connDefault.GetCommand(scmdbuf, False)
        If cmxCountriesSelect2.IDbCommand.Parameters.Count = 0 Then
            cmxCountriesSelect2.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@CountryID", System.Data.DbType.Int64))
        End If
        cmxCountriesSelect2.SetParameter(0, rowxCountries("CountryID"))

        xCountriesSelect2 = cmxCountriesSelect2.FetchData()


        RcdFound106 = 0

        ScanLoadXcountries()

        LoadDataXcountries(maxRows)

    End Sub

    Private Sub ScanStartXcountries(ByVal startRow As Integer, ByVal maxRows As Integer)


        m_WhereString = ""

        ' Same paging rule as ScanByCountryID. With no WHERE clause, every row is a candidate.
        If Not maxRows < 0 Then
            If startRow = 0 Then
                scmdbuf = "SELECT TOP " & maxRows.ToString & "  " & m_SelectString106 & "  FROM [xCountries] TM1 WITH (NOLOCK)" & m_WhereString & " ORDER BY TM1.[CountryID]"
            Else
                scmdbuf = " SELECT * FROM ( SELECT  " & m_SelectString106 & ", ROW_NUMBER() OVER  (  ORDER BY TM1.[CountryID] ) AS DK_PAGENUM " & "  FROM [xCountries] TM1 WITH (NOLOCK) " & m_WhereString & " ) AS DK_PAGE WHERE DK_PAGENUM BETWEEN " & (startRow + 1).ToString() & " AND " & (startRow + maxRows).ToString()
            End If

        Else
            scmdbuf = "SELECT " & m_SelectString106 & " FROM [xCountries] TM1 WITH (NOLOCK)" & m_WhereString & " ORDER BY TM1.[CountryID] "
        End If

        cmxCountriesSelect2 = connDefault.GetCommand(scmdbuf, False)

        xCountriesSelect2 = cmxCountriesSelect2.FetchData()


        RcdFound106 = 0

        ScanLoadXcountries()

        LoadDataXcountries(maxRows)

    End Sub

    Private Sub ScanNextXcountries()

        ' HasMoreRows follows Read, so ScanLoadXcountries sees the end of the reader.
        cmxCountriesSelect2.HasMoreRows = xCountriesSelect2.Read()


        RcdFound106 = 0

        ScanLoadXcountries()

    End Sub

    Private Sub ScanLoadXcountries()
        ' Rows are loaded in Select mode. Update sets the mode again per row through
        ' ReadRowXcountries.
        Gx_mode = StatementType.Select
        If cmxCountriesSelect2.HasMoreRows Then
            RcdFound106 = 1

            ' The reader indexes follow m_SelectString106.
            rowxCountries("CountryID") = dsDefault.Db.GetInt64(xCountriesSelect2, 0)
            rowxCountries("CountryName") = dsDefault.Db.GetString(xCountriesSelect2, 1)
            rowxCountries("CountryCode") = dsDefault.Db.GetString(xCountriesSelect2, 2)
        End If

    End Sub

    Private Sub ScanEndXcountries()

        xCountriesSelect2.Close()

    End Sub

    ''' <summary>
    ''' Raised after the concurrency check and before the SQL runs. A handler that throws stops the
    ''' write, and Update rolls back the batch.
    ''' </summary>
    Private Sub AfterConfirmXcountries()
        OnxCountriesUpdating(New xCountriesEventArgs(rowxCountries, Gx_mode))
    End Sub

#End Region

#End Region

#End Region

    Private Sub CreateNewRowXcountries()


        rowxCountries = xCountriesSet.xCountries.NewxCountriesRow()

    End Sub

    Private Sub LoadChildXcountries(ByVal startRow As Integer, ByVal maxRows As Integer)

        CreateNewRowXcountries()

        'disable dataset constraints
        Dim enforce As Boolean = xCountriesSet.EnforceConstraints

        'load data
        xCountriesSet.xCountries.BeginLoadData()
        ' BeginLoadData suspends notifications, index upkeep and constraints while rows are added.
        ' EndLoadData checks them again and can throw ConstraintException. EnforceConstraints is put
        ' back to its value from before the load.
        ScanStartXcountries(startRow, maxRows)
        xCountriesSet.xCountries.EndLoadData()

        'restore constraints
        xCountriesSet.EnforceConstraints = enforce

    End Sub

    Private Sub LoadDataXcountries(ByVal maxRows As Integer)


        'check if result set is empty
        Dim resultSetEmpty As Integer
        resultSetEmpty = 0

        If Not RcdFound106 = 0 Then
            ' The Scan method already loaded the first record into this row. Loading it again reads
            ' the same reader position into the same row.
            ScanLoadXcountries()
            ' The loop stops at the end of the reader or once the count reaches maxRows. With
            ' maxRows -1 the count never equals it, so every row is read.
            Do While ((Not (RcdFound106 = 0)) AndAlso Not (resultSetEmpty = maxRows))
                resultSetEmpty = resultSetEmpty + 1
                ' The filled row is added, and then a fresh unattached row takes the next record.
                LoadRowXcountries()

                CreateNewRowXcountries()
                ScanNextXcountries()
            Loop
        End If


        'try to restore current row

        If resultSetEmpty > 0 Then
            ' RcdFound106 ends at 1 when at least one row was added and at 0 otherwise.
            ' FillByCountryID returns its result from this value.
            RcdFound106 = 1
        End If

        ScanEndXcountries()

        If xCountriesSet.xCountries.Count > 0 Then
            rowxCountries = xCountriesSet.xCountries(xCountriesSet.xCountries.Count - 1)
        End If

    End Sub

    Private Sub LoadByCountryID(ByVal startRow As Integer, ByVal maxRows As Integer)

        'disable dataset constraints
        Dim enforce As Boolean = xCountriesSet.EnforceConstraints

        'load data
        xCountriesSet.xCountries.BeginLoadData()
        ScanByCountryID(startRow, maxRows)
        xCountriesSet.xCountries.EndLoadData()

        'restore constraints
        xCountriesSet.EnforceConstraints = enforce


        'try to restore current row
        If xCountriesSet.xCountries.Count > 0 Then
            rowxCountries = xCountriesSet.xCountries(xCountriesSet.xCountries.Count - 1)
        End If

    End Sub

    Private Sub AddRowXcountries()

        xCountriesSet.xCountries.AddxCountriesRow(rowxCountries)

    End Sub

#Region "Events"

    'Delegates for the update event
    Public Delegate Sub xCountriesUpdateEventHandler(ByVal sender As Object, ByVal e As xCountriesEventArgs)

    ''' <summary>
    ''' An event on the xCountries table
    ''' </summary>
    Public Event xCountriesUpdated As xCountriesUpdateEventHandler

    ''' <summary>
    ''' Raised only when at least one handler is attached.
    ''' </summary>
    Private Sub OnxCountriesUpdated(ByVal e As xCountriesEventArgs)

        If Not xCountriesUpdatedEvent Is Nothing Then
            RaiseEvent xCountriesUpdated(Me, e)
        End If

    End Sub

    ''' <summary>
    ''' An event on the xCountries table
    ''' </summary>
    Public Event xCountriesUpdating As xCountriesUpdateEventHandler

    Private Sub OnxCountriesUpdating(ByVal e As xCountriesEventArgs)
        If Not xCountriesUpdatingEvent Is Nothing Then
            RaiseEvent xCountriesUpdating(Me, e)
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
        RcdFound106 = 0
        scmdbuf = ""
        recordCount = 0
        _Gxremove = False
        ' Fresh objects serve as placeholders. ReadRowXcountries overwrites them before any
        ' comparison runs.
        m__CountryNameOriginal = New Object()
        m__CountryCodeOriginal = New Object()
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
    ''' Event data for xCountriesUpdating and xCountriesUpdated: the row being written and the
    ''' statement type. For deletes the row is the clone of the original values.
    ''' </summary>
    Public Class xCountriesEventArgs
        Inherits System.EventArgs

        Private m_statementType As System.Data.StatementType

        Private m_dataRow As xCountriesDataSet.xCountriesRow

        Public Sub New(ByVal row As xCountriesDataSet.xCountriesRow, ByVal statementType As System.Data.StatementType)
            MyBase.New()
            m_dataRow = row
            m_statementType = statementType
        End Sub

        Public ReadOnly Property StatementType() As System.Data.StatementType
            Get
                Return m_statementType
            End Get
        End Property

        Public Property Row() As xCountriesDataSet.xCountriesRow
            Get
                Return m_dataRow
            End Get
            Set(ByVal Value As xCountriesDataSet.xCountriesRow)
                m_dataRow = Value
            End Set
        End Property

    End Class

    <Serializable()> _
    Public Class xCountriesNotFoundException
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
    Public Class xCountriesDataLockedException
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
    Public Class xCountriesDataChangedException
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
