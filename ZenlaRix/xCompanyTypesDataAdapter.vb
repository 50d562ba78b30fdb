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
''' Data adapter for the xCompanyTypes table (one company type per row), implementing IDataAdapter.
''' Every public call builds its own DataStore in InitializeMembers and disposes it in Cleanup. The
''' instance keeps per-call state in fields (rowxCompanyTypes, Gx_mode, the captured originals), so
''' one instance must not run two calls at once.
''' </summary>
Public Class xCompanyTypesDataAdapter
    Implements System.Data.IDataAdapter
    Implements IxCompanyTypesDataAdapter

#Region "class members"

    'data sets for result of select statements
    Private xCompanyTypesSet As xCompanyTypesDataSet

    'member variables
    Private daCurrentTransaction As IDbTransaction

    Private rowxCompanyTypes As xCompanyTypesDataSet.xCompanyTypesRow

    'array containing parameters of fill method
    Private fillDataParameters As DbParameter()

    'command strings
    Private ReadOnly m_SelectString103 As String

    'member variables
    Private RcdFound103 As Short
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

    Private cmxCompanyTypesSelect1 As ReadWriteCommand
    Private xCompanyTypesSelect1 As IDataReader

    Private cmxCompanyTypesSelect2 As ReadWriteCommand
    Private xCompanyTypesSelect2 As IDataReader

    Private Gx_mode As System.Data.StatementType
    Private sMode103 As System.Data.StatementType

    Private m__CompanyTypeNameOriginal As Object
    Private m__CompanyTypeShowOriginal As Object

#End Region

#Region "constructor"
    Public Sub New()
        MyBase.New()
        ' This column order fixes the reader indexes used in ScanLoadXcompanytypes: CompanyTypeID at
        ' 0 through CompanyTypeShow at 2.
        m_SelectString103 = "TM1.[CompanyTypeID], TM1.[CompanyTypeName], TM1.[CompanyTypeShow]"

    End Sub

    Private Sub InitializeMembers()
        xCompanyTypesSet = New xCompanyTypesDataSet()
        Initialize()
        ' A new DataStore is built for every call, and Cleanup disposes it, so no connection
        ' outlives a public method.
        dsDefault = New DataStore(New SqlServer2005Handler(), "System.Data.SqlClient", Configuration.ConnectionString, DeklaritTransaction.TransactionSlotName)
    End Sub

#End Region

    Public Property Transaction() As System.Data.IDbTransaction Implements IxCompanyTypesDataAdapter.Transaction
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
    Public Property MissingMappingAction() As System.Data.MissingMappingAction Implements IDataAdapter.MissingMappingAction, IxCompanyTypesDataAdapter.MissingMappingAction
        Get
            Return System.Data.MissingMappingAction.Passthrough
        End Get
        Set(ByVal Value As System.Data.MissingMappingAction)

        End Set
    End Property

    ''' <summary>
    ''' Always Ignore, and the setter discards its value.
    ''' </summary>
    Public Property MissingSchemaAction() As System.Data.MissingSchemaAction Implements IDataAdapter.MissingSchemaAction, IxCompanyTypesDataAdapter.MissingSchemaAction
        Get
            Return System.Data.MissingSchemaAction.Ignore
        End Get
        Set(ByVal Value As System.Data.MissingSchemaAction)

        End Set
    End Property

    ''' <summary>
    ''' A new empty collection is returned on every call, so mappings added to it are not kept.
    ''' </summary>
    Public ReadOnly Property TableMappings() As System.Data.ITableMappingCollection Implements IDataAdapter.TableMappings, IxCompanyTypesDataAdapter.TableMappings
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
    Public Overridable Function FillSchema(ByVal dataSet As DataSet, ByVal schemaType As System.Data.SchemaType) As System.Data.DataTable() Implements System.Data.IDataAdapter.FillSchema, IxCompanyTypesDataAdapter.FillSchema

        Dim tables(dataSet.Tables.Count - 1) As System.Data.DataTable

        dataSet.Tables.CopyTo(tables, 0)

        Return tables

    End Function

#Region "Fill"

    ''' <summary>
    ''' CompanyTypeID must be present and convertible to Int64. DBNull makes the conversion throw
    ''' InvalidCastException.
    ''' </summary>
    Public Overridable Function Fill(ByVal dataSet As xCompanyTypesDataSet, ByVal dataRecord As System.Data.IDataRecord) As Integer Implements IxCompanyTypesDataAdapter.Fill


        Return Fill(dataSet, CLng(dataRecord("CompanyTypeID")))


    End Function

    ''' <summary>
    ''' CompanyTypeID must be present and convertible to Int64. DBNull makes the conversion throw
    ''' InvalidCastException.
    ''' </summary>
    Public Overridable Function Fill(ByVal dataSet As xCompanyTypesDataSet, ByVal dataRecord As System.Data.DataRow) As Integer Implements IxCompanyTypesDataAdapter.Fill


        Return Fill(dataSet, CLng(dataRecord("CompanyTypeID")))


    End Function

    Public Overridable Function Fill(ByVal dataSet As xCompanyTypesDataSet, ByVal companyTypeID As Int64) As Integer Implements IxCompanyTypesDataAdapter.Fill


        If Not FillByCompanyTypeID(dataSet, companyTypeID) Then
            ' When nothing is found, this overload throws. FillByCompanyTypeID returns False
            ' instead.
            Throw New xCompanyTypesNotFoundException(String.Format(CultureInfo.InvariantCulture, resourceManager.GetString("inex"), New String() {resourceManagerTables.GetString("xCompanyTypes")}))
        End If

        ' Always returns 0, not the number of rows loaded. The other Fill methods do the same.
        Return 0

    End Function


    Public Overridable Function Fill(ByVal dataSet As xCompanyTypesDataSet) As Integer Implements IxCompanyTypesDataAdapter.Fill


        ' Once GetFillParameters has been called, this overload always loads the single row whose
        ' key is in the parameters' Value, and it throws xCompanyTypesNotFoundException when there
        ' is none.
        If (Not (fillDataParameters) Is Nothing) Then
            Return Fill(dataSet, Int64.Parse(fillDataParameters(0).Value.ToString()))
        End If

        Try

            InitializeMembers()

            connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)
            xCompanyTypesSet = dataSet

            LoadChildXcompanytypes(0, -1)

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
    Public Overridable Function FillByCompanyTypeID(ByVal dataSet As xCompanyTypesDataSet, ByVal companyTypeID As Int64) As Boolean Implements IxCompanyTypesDataAdapter.FillByCompanyTypeID


        InitializeMembers()

        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)
        xCompanyTypesSet = dataSet

        ' The unattached row carries the key that ScanByCompanyTypeID binds as its parameter. The
        ' first result record then overwrites it and it is added to the table.
        rowxCompanyTypes = xCompanyTypesSet.xCompanyTypes.NewxCompanyTypesRow
        rowxCompanyTypes.CompanyTypeID = companyTypeID

        Try
            LoadByCompanyTypeID(0, -1)

            dataSet.AcceptChanges()
        Finally
            Cleanup()
        End Try

        If (RcdFound103 = 0) Then
            Return False
        End If

        Return True

    End Function

    ''' <summary>
    ''' The IDataAdapter entry point. A DataSet of another type is filled through a new
    ''' xCompanyTypesDataSet that is then merged into it.
    ''' </summary>
    Public Overridable Function Fill(ByVal dataSet As System.Data.DataSet) As Integer Implements System.Data.IDataAdapter.Fill, IxCompanyTypesDataAdapter.Fill

        xCompanyTypesSet = TryCast(dataSet, xCompanyTypesDataSet)

        If Not xCompanyTypesSet Is Nothing Then
            Return Fill(xCompanyTypesSet)
        Else
            xCompanyTypesSet = New xCompanyTypesDataSet()
            Fill(xCompanyTypesSet)
            dataSet.Merge(xCompanyTypesSet)
            Return 0
        End If

    End Function

    Public Overridable Function FillPage(ByVal dataSet As xCompanyTypesDataSet, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer Implements IxCompanyTypesDataAdapter.FillPage

        InitializeMembers()

        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)
        xCompanyTypesSet = dataSet
        Try
            LoadChildXcompanytypes(startRow, maxRows)

            dataSet.AcceptChanges()
        Finally
            Cleanup()
        End Try

        Return 0

    End Function

    Public Overridable Function GetRecordCount() As Integer Implements IxCompanyTypesDataAdapter.GetRecordCount


        Try

            InitializeMembers()
            GetRecordCount = GetInternalRecordCount()
        Finally
            Cleanup()
        End Try

    End Function


    Private Function GetInternalRecordCount() As Integer


        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)

        cmxCompanyTypesSelect1 = connDefault.GetCommand("SELECT COUNT(*) FROM [xCompanyTypes] WITH (NOLOCK) ", False)

        xCompanyTypesSelect1 = cmxCompanyTypesSelect1.FetchData()

        If xCompanyTypesSelect1.IsDBNull(0) Then
            recordCount = 0
        Else
            recordCount = xCompanyTypesSelect1.GetInt32(0)
        End If

        xCompanyTypesSelect1.Close()

        Return recordCount

    End Function
#End Region

    ''' <summary>
    ''' The array is created once per adapter and kept. Fill reads this same array, so setting Value
    ''' on its item switches Fill(xCompanyTypesDataSet) to loading one row.
    ''' </summary>
    Public Overridable Function GetFillParameters() As System.Data.IDataParameter() Implements IDataAdapter.GetFillParameters, IxCompanyTypesDataAdapter.GetFillParameters


        If (fillDataParameters Is Nothing) Then

            Dim bFact As DbProviderFactory = DbProviderFactories.GetFactory("System.Data.SqlClient")
            Dim param1 As DbParameter = bFact.CreateParameter()
            param1.ParameterName = "CompanyTypeID"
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
    Public Overridable Function Update(ByVal dataSet As System.Data.DataSet) As Integer Implements System.Data.IDataAdapter.Update, IxCompanyTypesDataAdapter.Update

        InitializeMembers()

        xCompanyTypesSet = CType(dataSet, xCompanyTypesDataSet)

        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)

        If Not xCompanyTypesSet Is Nothing Then

            Try
                connDefault.BeginTransaction()

                For Each level0Row As xCompanyTypesDataSet.xCompanyTypesRow In xCompanyTypesSet.xCompanyTypes
                    rowxCompanyTypes = CType(level0Row, xCompanyTypesDataSet.xCompanyTypesRow)
                    If Helpers.IsRowChanged(rowxCompanyTypes) Then
                        ReadRowXcompanytypes()
                        ' ReadRowXcompanytypes must run first: it sets Gx_mode, _Gxremove and the
                        ' captured originals that the write methods rely on.
                        If rowxCompanyTypes.RowState = DataRowState.Added Then
                            InsertXcompanytypes()
                        Else
                            If _Gxremove Then
                                Delete()
                            Else

                                UpdateXcompanytypes()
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

    Private Sub LoadRowXcompanytypes()

        AddRowXcompanytypes()

    End Sub

    Private Sub ReadRowXcompanytypes()


        ' Gx_mode decides whether the concurrency check runs and which statement type the Updating
        ' event reports.
        Gx_mode = Mode.FromRowState(rowxCompanyTypes.RowState)

        ' Reading the Original version of an Added row throws, so current values are captured for
        ' inserts. For Modified and Deleted rows, Original holds what was loaded, and
        ' CheckOptimisticConcurrencyXcompanytypes compares that with the database.
        If Not (rowxCompanyTypes.RowState = DataRowState.Added) Then
            m__CompanyTypeNameOriginal = rowxCompanyTypes("CompanyTypeName", DataRowVersion.Original)
            m__CompanyTypeShowOriginal = rowxCompanyTypes("CompanyTypeShow", DataRowVersion.Original)
        Else
            m__CompanyTypeNameOriginal = rowxCompanyTypes("CompanyTypeName")
            m__CompanyTypeShowOriginal = rowxCompanyTypes("CompanyTypeShow")
        End If

        ' This flag alone makes Update choose Delete for the row.
        _Gxremove = rowxCompanyTypes.RowState = DataRowState.Deleted


        ' Current values of a deleted row can't be read. From here on the clone built from its
        ' original values stands in for it, so Delete can read the key and event handlers get a
        ' readable row.
        If _Gxremove Then
            rowxCompanyTypes = CType(DataSetUtil.CloneOriginalDataRow(rowxCompanyTypes), xCompanyTypesDataSet.xCompanyTypesRow)
        End If


    End Sub

    Private Sub CheckOptimisticConcurrencyXcompanytypes()

        Dim cmxCompanyTypesSelect3 As ReadWriteCommand
        Dim xCompanyTypesSelect3 As IDataReader


        ' There is no stored row to compare for an insert, so the check does work only when Gx_mode
        ' isn't Insert.
        If Gx_mode <> StatementType.Insert Then

            ' UPDLOCK holds an update lock on the row until the transaction opened in Update ends.
            ' Another transaction therefore can't change the row between this comparison and the
            ' UPDATE or DELETE that follows.
            cmxCompanyTypesSelect3 = connDefault.GetCommand("SELECT [CompanyTypeID], [CompanyTypeName], [CompanyTypeShow] " & "FROM [xCompanyTypes] WITH (UPDLOCK) " & "WHERE [CompanyTypeID] = @CompanyTypeID ", False)
            If cmxCompanyTypesSelect3.IDbCommand.Parameters.Count = 0 Then
                cmxCompanyTypesSelect3.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@CompanyTypeID", System.Data.DbType.Int64))
            End If
            cmxCompanyTypesSelect3.SetParameter(0, rowxCompanyTypes("CompanyTypeID"))

            xCompanyTypesSelect3 = cmxCompanyTypesSelect3.FetchData()

            ' When the row can't be read under the lock, the save fails with
            ' xCompanyTypesDataLockedException and Update rolls back the whole batch.
            If (cmxCompanyTypesSelect3.Locked()) Then
                xCompanyTypesSelect3.Close()
                Throw New xCompanyTypesDataLockedException(String.Format(CultureInfo.InvariantCulture, resourceManager.GetString("lock"), New String() {resourceManagerTables.GetString("xCompanyTypes")}))
            End If

            ' Each column read back under UPDLOCK is compared with the value captured in
            ' ReadRowXcompanytypes. A row that no longer exists also counts as changed; OrElse stops
            ' before any column is read from a reader that has no current row.
            If Not cmxCompanyTypesSelect3.HasMoreRows _
                OrElse Not StringUtil.ObjectStringEquals(m__CompanyTypeNameOriginal, dsDefault.Db.GetString(xCompanyTypesSelect3, 1)) _
                OrElse Not (m__CompanyTypeShowOriginal).Equals(dsDefault.Db.GetBoolean(xCompanyTypesSelect3, 2)) Then
                xCompanyTypesSelect3.Close()
                Throw New xCompanyTypesDataChangedException(String.Format(CultureInfo.InvariantCulture, resourceManager.GetString("waschg"), New String() {resourceManagerTables.GetString("xCompanyTypes")}))
            End If

            xCompanyTypesSelect3.Close()

        End If

    End Sub

    Private Sub InsertXcompanytypes()

        Dim insertstmt As ReadWriteCommand


        CheckOptimisticConcurrencyXcompanytypes()

        AfterConfirmXcompanytypes()

        ' CompanyTypeID is left out of the column list because the server assigns it. The trailing
        ' SELECT SCOPE_IDENTITY() returns it in the same batch.
        insertstmt = connDefault.GetCommand("INSERT INTO [xCompanyTypes] " & "([CompanyTypeName], [CompanyTypeShow]) " & "VALUES " & "(@CompanyTypeName, @CompanyTypeShow); SELECT SCOPE_IDENTITY()", False)
        ' Parameters are added only when the command has none. SetParameter indexes follow this Add
        ' order.
        If insertstmt.IDbCommand.Parameters.Count = 0 Then
            insertstmt.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@CompanyTypeName", System.Data.DbType.String, 50))
            insertstmt.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@CompanyTypeShow", System.Data.DbType.Boolean))
        End If
        insertstmt.ErrorMask = insertstmt.ErrorMask Or ErrorMask.DuplicateKey
        insertstmt.SetParameter(0, rowxCompanyTypes("CompanyTypeName"))
        insertstmt.SetParameter(1, rowxCompanyTypes("CompanyTypeShow"))

        Dim maxidReader As IDataReader


        maxidReader = insertstmt.FetchData()

        If Not insertstmt.DupKey Then
            ' SCOPE_IDENTITY() returns a numeric value, so it is read as Decimal and converted. For
            ' inserts, rowxCompanyTypes is the row in the caller's dataset, so the caller sees the
            ' new key after Update.
            rowxCompanyTypes.CompanyTypeID = Convert.ToInt64(maxidReader.GetDecimal(0))
            maxidReader.Close()
        End If

        If insertstmt.DupKey Then
            maxidReader.Close()
            Throw New ConstraintException(String.Format(CultureInfo.InvariantCulture, "Duplicate key in {0}", resourceManagerTables.GetString("xCompanyTypes")))
        End If

        OnxCompanyTypesUpdated(New xCompanyTypesEventArgs(rowxCompanyTypes, StatementType.Insert))

        EndLevelXcompanytypes()

    End Sub

    Private Sub UpdateXcompanytypes()

        Dim updatestmt As ReadWriteCommand


        CheckOptimisticConcurrencyXcompanytypes()

        AfterConfirmXcompanytypes()

        updatestmt = connDefault.GetCommand("UPDATE [xCompanyTypes] " & "SET [CompanyTypeName]=@CompanyTypeName, [CompanyTypeShow]=@CompanyTypeShow " & " WHERE [CompanyTypeID] = @CompanyTypeID", False)
        If updatestmt.IDbCommand.Parameters.Count = 0 Then
            updatestmt.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@CompanyTypeName", System.Data.DbType.String, 50))
            updatestmt.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@CompanyTypeShow", System.Data.DbType.Boolean))
            ' The key is added last to match the WHERE clause.
            updatestmt.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@CompanyTypeID", System.Data.DbType.Int64))
        End If

        updatestmt.SetParameter(0, rowxCompanyTypes("CompanyTypeName"))
        updatestmt.SetParameter(1, rowxCompanyTypes("CompanyTypeShow"))
        updatestmt.SetParameter(2, rowxCompanyTypes("CompanyTypeID"))
        updatestmt.ExecuteStmt()

        OnxCompanyTypesUpdated(New xCompanyTypesEventArgs(rowxCompanyTypes, StatementType.Update))

        EndLevelXcompanytypes()

    End Sub

    Private Sub Delete()


        ' Delete mode makes the concurrency check run, since it skips only Insert, and lets Updating
        ' handlers see StatementType.Delete.
        Gx_mode = StatementType.Delete
        CheckOptimisticConcurrencyXcompanytypes()

        AfterConfirmXcompanytypes()

        Dim delstmt As ReadWriteCommand


        delstmt = connDefault.GetCommand("DELETE FROM [xCompanyTypes]  WHERE [CompanyTypeID] = @CompanyTypeID", False)
        If delstmt.IDbCommand.Parameters.Count = 0 Then
            delstmt.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@CompanyTypeID", System.Data.DbType.Int64))
        End If
        delstmt.ErrorMask = delstmt.ErrorMask Or ErrorMask.FkReferenced
        delstmt.SetParameter(0, rowxCompanyTypes("CompanyTypeID"))
        delstmt.ExecuteStmt()


        If delstmt.ForeignKeyError Then
            CheckDeleteErrorsXcompanytypes()
        End If

        ' For deletes, handlers receive the clone holding the original values.
        OnxCompanyTypesUpdated(New xCompanyTypesEventArgs(rowxCompanyTypes, StatementType.Delete))
        ' This marks the clone from ReadRowXcompanytypes, not the row in the caller's dataset.
        rowxCompanyTypes.Delete()


        sMode103 = Gx_mode
        Gx_mode = StatementType.Delete
        EndLevelXcompanytypes()

        Gx_mode = sMode103


    End Sub

    ''' <summary>
    ''' Runs only after the DELETE reported a foreign key error. It checks the dependent table in a
    ''' fixed order and throws the exception for the first one that still holds a row with this
    ''' CompanyTypeID. TOP 1 is used because only existence matters. When none has such a row, the
    ''' method returns without throwing.
    ''' </summary>
    Private Sub CheckDeleteErrorsXcompanytypes()

        Dim cmxCompanyTypesSelect4 As ReadWriteCommand
        Dim xCompanyTypesSelect4 As IDataReader


        cmxCompanyTypesSelect4 = connDefault.GetCommand("SELECT TOP 1 [CompanyID] " & "FROM [xCompanies] WITH (NOLOCK) " & "WHERE [CompanyTypeID] = @CompanyTypeID ", False)
        If cmxCompanyTypesSelect4.IDbCommand.Parameters.Count = 0 Then
            cmxCompanyTypesSelect4.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@CompanyTypeID", System.Data.DbType.Int64))
        End If
        cmxCompanyTypesSelect4.SetParameter(0, rowxCompanyTypes("CompanyTypeID"))

        xCompanyTypesSelect4 = cmxCompanyTypesSelect4.FetchData()

        If cmxCompanyTypesSelect4.HasMoreRows Then
            xCompanyTypesSelect4.Close()
            Throw New xCompaniesInvalidDeleteException(String.Format(resourceManager.GetString("del"), "xCompanies"))
        End If

        xCompanyTypesSelect4.Close()


    End Sub

    Private Sub EndLevelXcompanytypes()
        ' Resets IsModified after each row is written.
        IsModified = 0
    End Sub

    Private Sub ScanByCompanyTypeID(ByVal startRow As Integer, ByVal maxRows As Integer)


        m_WhereString = " WHERE TM1.[CompanyTypeID] = @CompanyTypeID"

        ' Paging rule shared by every Scan method. A negative maxRows reads all matching rows. With
        ' startRow 0, TOP maxRows is used. Otherwise ROW_NUMBER, which counts from 1, selects the
        ' window, so startRow is a 0-based offset: startRow 20 and maxRows 10 give rows 21 to 30.
        ' All three forms order by the key, so pages stay stable for a given set of rows.
        If Not maxRows < 0 Then
            If startRow = 0 Then
                scmdbuf = "SELECT TOP " & maxRows.ToString & "  " & m_SelectString103 & "  FROM [xCompanyTypes] TM1 WITH (NOLOCK)" & m_WhereString & " ORDER BY TM1.[CompanyTypeID]"
            Else
                scmdbuf = " SELECT * FROM ( SELECT  " & m_SelectString103 & ", ROW_NUMBER() OVER  (  ORDER BY TM1.[CompanyTypeID] ) AS DK_PAGENUM " & "  FROM [xCompanyTypes] TM1 WITH (NOLOCK) " & m_WhereString & " ) AS DK_PAGE WHERE DK_PAGENUM BETWEEN " & (startRow + 1).ToString() & " AND " & (startRow + maxRows).ToString()
            End If

        Else
            scmdbuf = "SELECT " & m_SelectString103 & " FROM [xCompanyTypes] TM1 WITH (NOLOCK)" & m_WhereString & " ORDER BY TM1.[CompanyTypeID] "
        End If

        cmxCompanyTypesSelect2 = connDefault.GetCommand(scmdbuf, False)
        If cmxCompanyTypesSelect2.IDbCommand.Parameters.Count = 0 Then
            cmxCompanyTypesSelect2.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@CompanyTypeID", System.Data.DbType.Int64))
        End If
        cmxCompanyTypesSelect2.SetParameter(0, rowxCompanyTypes("CompanyTypeID"))

        xCompanyTypesSelect2 = cmxCompanyTypesSelect2.FetchData()


        RcdFound103 = 0

        ScanLoadXcompanytypes()

        LoadDataXcompanytypes(maxRows)

    End Sub

    Private Sub ScanStartXcompanytypes(ByVal startRow As Integer, ByVal maxRows As Integer)


        m_WhereString = ""

        ' Same paging rule as ScanByCompanyTypeID. With no WHERE clause, every row is a candidate.
        If Not maxRows < 0 Then
            If startRow = 0 Then
                scmdbuf = "SELECT TOP " & maxRows.ToString & "  " & m_SelectString103 & "  FROM [xCompanyTypes] TM1 WITH (NOLOCK)" & m_WhereString & " ORDER BY TM1.[CompanyTypeID]"
            Else
                scmdbuf = " SELECT * FROM ( SELECT  " & m_SelectString103 & ", ROW_NUMBER() OVER  (  ORDER BY TM1.[CompanyTypeID] ) AS DK_PAGENUM " & "  FROM [xCompanyTypes] TM1 WITH (NOLOCK) " & m_WhereString & " ) AS DK_PAGE WHERE DK_PAGENUM BETWEEN " & (startRow + 1).ToString() & " AND " & (startRow + maxRows).ToString()
            End If

        Else
            scmdbuf = "SELECT " & m_SelectString103 & " FROM [xCompanyTypes] TM1 WITH (NOLOCK)" & m_WhereString & " ORDER BY TM1.[CompanyTypeID] "
        End If

        cmxCompanyTypesSelect2 = connDefault.GetCommand(scmdbuf, False)

        xCompanyTypesSelect2 = cmxCompanyTypesSelect2.FetchData()


        RcdFound103 = 0

        ScanLoadXcompanytypes()

        LoadDataXcompanytypes(maxRows)

    End Sub

    Private Sub ScanNextXcompanytypes()

        ' HasMoreRows follows Read, so ScanLoadXcompanytypes sees the end of the reader.
        cmxCompanyTypesSelect2.HasMoreRows = xCompanyTypesSelect2.Read()


        RcdFound103 = 0

        ScanLoadXcompanytypes()

    End Sub

    Private Sub ScanLoadXcompanytypes()
        ' Rows are loaded in Select mode. Update sets the mode again per row through
        ' ReadRowXcompanytypes.
        Gx_mode = StatementType.Select
        If cmxCompanyTypesSelect2.HasMoreRows Then
            RcdFound103 = 1

            ' The reader indexes follow m_SelectString103.
            rowxCompanyTypes("CompanyTypeID") = dsDefault.Db.GetInt64(xCompanyTypesSelect2, 0)
            rowxCompanyTypes("CompanyTypeName") = dsDefault.Db.GetString(xCompanyTypesSelect2, 1)
            rowxCompanyTypes("CompanyTypeShow") = dsDefault.Db.GetBoolean(xCompanyTypesSelect2, 2)
        End If

    End Sub

    Private Sub ScanEndXcompanytypes()

        xCompanyTypesSelect2.Close()

    End Sub

    ''' <summary>
    ''' Raised after the concurrency check and before the SQL runs. A handler that throws stops the
    ''' write, and Update rolls back the batch.
    ''' </summary>
    Private Sub AfterConfirmXcompanytypes()
        OnxCompanyTypesUpdating(New xCompanyTypesEventArgs(rowxCompanyTypes, Gx_mode))
    End Sub

#End Region

#End Region

#End Region

    Private Sub CreateNewRowXcompanytypes()


        rowxCompanyTypes = xCompanyTypesSet.xCompanyTypes.NewxCompanyTypesRow()

    End Sub

    Private Sub LoadChildXcompanytypes(ByVal startRow As Integer, ByVal maxRows As Integer)

        CreateNewRowXcompanytypes()

        'disable dataset constraints
        Dim enforce As Boolean = xCompanyTypesSet.EnforceConstraints

        'load data
        xCompanyTypesSet.xCompanyTypes.BeginLoadData()
        ' BeginLoadData suspends notifications, index upkeep and constraints while rows are added.
        ' EndLoadData checks them again and can throw ConstraintException. EnforceConstraints is put
        ' back to its value from before the load.
        ScanStartXcompanytypes(startRow, maxRows)
        xCompanyTypesSet.xCompanyTypes.EndLoadData()

        'restore constraints
        xCompanyTypesSet.EnforceConstraints = enforce

    End Sub

    Private Sub LoadDataXcompanytypes(ByVal maxRows As Integer)


        'check if result set is empty
        Dim resultSetEmpty As Integer
        resultSetEmpty = 0

        If Not RcdFound103 = 0 Then
            ' The Scan method already loaded the first record into this row. Loading it again reads
            ' the same reader position into the same row.
            ScanLoadXcompanytypes()
            ' The loop stops at the end of the reader or once the count reaches maxRows. With
            ' maxRows -1 the count never equals it, so every row is read.
            Do While ((Not (RcdFound103 = 0)) AndAlso Not (resultSetEmpty = maxRows))
                resultSetEmpty = resultSetEmpty + 1
                ' The filled row is added, and then a fresh unattached row takes the next record.
                LoadRowXcompanytypes()

                CreateNewRowXcompanytypes()
                ScanNextXcompanytypes()
            Loop
        End If


        'try to restore current row

        If resultSetEmpty > 0 Then
            ' RcdFound103 ends at 1 when at least one row was added and at 0 otherwise.
            ' FillByCompanyTypeID returns its result from this value.
            RcdFound103 = 1
        End If

        ScanEndXcompanytypes()

        If xCompanyTypesSet.xCompanyTypes.Count > 0 Then
            rowxCompanyTypes = xCompanyTypesSet.xCompanyTypes(xCompanyTypesSet.xCompanyTypes.Count - 1)
        End If

    End Sub

    Private Sub LoadByCompanyTypeID(ByVal startRow As Integer, ByVal maxRows As Integer)

        'disable dataset constraints
        Dim enforce As Boolean = xCompanyTypesSet.EnforceConstraints

        'load data
        xCompanyTypesSet.xCompanyTypes.BeginLoadData()
        ScanByCompanyTypeID(startRow, maxRows)
        xCompanyTypesSet.xCompanyTypes.EndLoadData()

        'restore constraints
        xCompanyTypesSet.EnforceConstraints = enforce


        'try to restore current row
        If xCompanyTypesSet.xCompanyTypes.Count > 0 Then
            rowxCompanyTypes = xCompanyTypesSet.xCompanyTypes(xCompanyTypesSet.xCompanyTypes.Count - 1)
        End If

    End Sub

    Private Sub AddRowXcompanytypes()

        xCompanyTypesSet.xCompanyTypes.AddxCompanyTypesRow(rowxCompanyTypes)

    End Sub

#Region "Events"

    'Delegates for the update event
    Public Delegate Sub xCompanyTypesUpdateEventHandler(ByVal sender As Object, ByVal e As xCompanyTypesEventArgs)

    ''' <summary>
    ''' An event on the xCompanyTypes table
    ''' </summary>
    Public Event xCompanyTypesUpdated As xCompanyTypesUpdateEventHandler

    ''' <summary>
    ''' Raised only when at least one handler is attached.
    ''' </summary>
    Private Sub OnxCompanyTypesUpdated(ByVal e As xCompanyTypesEventArgs)

        If Not xCompanyTypesUpdatedEvent Is Nothing Then
            RaiseEvent xCompanyTypesUpdated(Me, e)
        End If

    End Sub

    ''' <summary>
    ''' An event on the xCompanyTypes table
    ''' </summary>
    Public Event xCompanyTypesUpdating As xCompanyTypesUpdateEventHandler

    Private Sub OnxCompanyTypesUpdating(ByVal e As xCompanyTypesEventArgs)
        If Not xCompanyTypesUpdatingEvent Is Nothing Then
            RaiseEvent xCompanyTypesUpdating(Me, e)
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
        RcdFound103 = 0
        scmdbuf = ""
        recordCount = 0
        _Gxremove = False
        ' Fresh objects serve as placeholders. ReadRowXcompanytypes overwrites them before any
        ' comparison runs.
        m__CompanyTypeNameOriginal = New Object()
        m__CompanyTypeShowOriginal = New Object()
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
    ''' Event data for xCompanyTypesUpdating and xCompanyTypesUpdated: the row being written and the
    ''' statement type. For deletes the row is the clone of the original values.
    ''' </summary>
    Public Class xCompanyTypesEventArgs
        Inherits System.EventArgs

        Private m_statementType As System.Data.StatementType

        Private m_dataRow As xCompanyTypesDataSet.xCompanyTypesRow

        Public Sub New(ByVal row As xCompanyTypesDataSet.xCompanyTypesRow, ByVal statementType As System.Data.StatementType)
            MyBase.New()
            m_dataRow = row
            m_statementType = statementType
        End Sub

        Public ReadOnly Property StatementType() As System.Data.StatementType
            Get
                Return m_statementType
            End Get
        End Property

        Public Property Row() As xCompanyTypesDataSet.xCompanyTypesRow
            Get
                Return m_dataRow
            End Get
            Set(ByVal Value As xCompanyTypesDataSet.xCompanyTypesRow)
                m_dataRow = Value
            End Set
        End Property

    End Class

    <Serializable()> _
    Public Class xCompanyTypesNotFoundException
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
    Public Class xCompanyTypesDataLockedException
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
    Public Class xCompanyTypesDataChangedException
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
    Public Class xCompaniesInvalidDeleteException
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
