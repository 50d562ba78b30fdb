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
''' Data adapter for the xAddressTypes table (one address type per row), implementing IDataAdapter.
''' Every public call builds its own DataStore in InitializeMembers and disposes it in Cleanup. The
''' instance keeps per-call state in fields (rowxAddressTypes, Gx_mode, the captured originals), so
''' one instance must not run two calls at once.
''' </summary>
Public Class xAddressTypesDataAdapter
    Implements System.Data.IDataAdapter
    Implements IxAddressTypesDataAdapter

#Region "class members"

    'data sets for result of select statements
    Private xAddressTypesSet As xAddressTypesDataSet

    'member variables
    Private daCurrentTransaction As IDbTransaction

    Private rowxAddressTypes As xAddressTypesDataSet.xAddressTypesRow

    'array containing parameters of fill method
    Private fillDataParameters As DbParameter()

    'command strings
    Private ReadOnly m_SelectString101 As String

    'member variables
    Private RcdFound101 As Short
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

    Private cmxAddressTypesSelect1 As ReadWriteCommand
    Private xAddressTypesSelect1 As IDataReader

    Private cmxAddressTypesSelect2 As ReadWriteCommand
    Private xAddressTypesSelect2 As IDataReader

    Private Gx_mode As System.Data.StatementType
    Private sMode101 As System.Data.StatementType

    Private m__AddressTypeNameOriginal As Object
    Private m__AddressTypeShowOriginal As Object

#End Region

#Region "constructor"
    Public Sub New()
        MyBase.New()
        ' This column order fixes the reader indexes used in ScanLoadXaddresstypes: AddressTypeID at
        ' 0 through AddressTypeShow at 2.
        m_SelectString101 = "TM1.[AddressTypeID], TM1.[AddressTypeName], TM1.[AddressTypeShow]"

    End Sub

    Private Sub InitializeMembers()
        xAddressTypesSet = New xAddressTypesDataSet()
        Initialize()
        ' A new DataStore is built for every call, and Cleanup disposes it, so no connection
        ' outlives a public method.
        dsDefault = New DataStore(New SqlServer2005Handler(), "System.Data.SqlClient", Configuration.ConnectionString, DeklaritTransaction.TransactionSlotName)
    End Sub

#End Region

    Public Property Transaction() As System.Data.IDbTransaction Implements IxAddressTypesDataAdapter.Transaction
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
    Public Property MissingMappingAction() As System.Data.MissingMappingAction Implements IDataAdapter.MissingMappingAction, IxAddressTypesDataAdapter.MissingMappingAction
        Get
            Return System.Data.MissingMappingAction.Passthrough
        End Get
        Set(ByVal Value As System.Data.MissingMappingAction)

        End Set
    End Property

    ''' <summary>
    ''' Always Ignore, and the setter discards its value.
    ''' </summary>
    Public Property MissingSchemaAction() As System.Data.MissingSchemaAction Implements IDataAdapter.MissingSchemaAction, IxAddressTypesDataAdapter.MissingSchemaAction
        Get
            Return System.Data.MissingSchemaAction.Ignore
        End Get
        Set(ByVal Value As System.Data.MissingSchemaAction)

        End Set
    End Property

    ''' <summary>
    ''' A new empty collection is returned on every call, so mappings added to it are not kept.
    ''' </summary>
    Public ReadOnly Property TableMappings() As System.Data.ITableMappingCollection Implements IDataAdapter.TableMappings, IxAddressTypesDataAdapter.TableMappings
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
    Public Overridable Function FillSchema(ByVal dataSet As DataSet, ByVal schemaType As System.Data.SchemaType) As System.Data.DataTable() Implements System.Data.IDataAdapter.FillSchema, IxAddressTypesDataAdapter.FillSchema

        Dim tables(dataSet.Tables.Count - 1) As System.Data.DataTable

        dataSet.Tables.CopyTo(tables, 0)

        Return tables

    End Function

#Region "Fill"

    ''' <summary>
    ''' AddressTypeID must be present and convertible to Int64. DBNull makes the conversion throw
    ''' InvalidCastException.
    ''' </summary>
    Public Overridable Function Fill(ByVal dataSet As xAddressTypesDataSet, ByVal dataRecord As System.Data.IDataRecord) As Integer Implements IxAddressTypesDataAdapter.Fill


        Return Fill(dataSet, CLng(dataRecord("AddressTypeID")))


    End Function

    ''' <summary>
    ''' AddressTypeID must be present and convertible to Int64. DBNull makes the conversion throw
    ''' InvalidCastException.
    ''' </summary>
    Public Overridable Function Fill(ByVal dataSet As xAddressTypesDataSet, ByVal dataRecord As System.Data.DataRow) As Integer Implements IxAddressTypesDataAdapter.Fill


        Return Fill(dataSet, CLng(dataRecord("AddressTypeID")))


    End Function

    Public Overridable Function Fill(ByVal dataSet As xAddressTypesDataSet, ByVal addressTypeID As Int64) As Integer Implements IxAddressTypesDataAdapter.Fill


        If Not FillByAddressTypeID(dataSet, addressTypeID) Then
            ' When nothing is found, this overload throws. FillByAddressTypeID returns False
            ' instead.
            Throw New xAddressTypesNotFoundException(String.Format(CultureInfo.InvariantCulture, resourceManager.GetString("inex"), New String() {resourceManagerTables.GetString("xAddressTypes")}))
        End If

        ' Always returns 0, not the number of rows loaded. The other Fill methods do the same.
        Return 0

    End Function


    Public Overridable Function Fill(ByVal dataSet As xAddressTypesDataSet) As Integer Implements IxAddressTypesDataAdapter.Fill


        ' Once GetFillParameters has been called, this overload always loads the single row whose
        ' key is in the parameters' Value, and it throws xAddressTypesNotFoundException when there
        ' is none.
        If (Not (fillDataParameters) Is Nothing) Then
            Return Fill(dataSet, Int64.Parse(fillDataParameters(0).Value.ToString()))
        End If

        Try

            InitializeMembers()

            connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)
            xAddressTypesSet = dataSet

            LoadChildXaddresstypes(0, -1)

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
    Public Overridable Function FillByAddressTypeID(ByVal dataSet As xAddressTypesDataSet, ByVal addressTypeID As Int64) As Boolean Implements IxAddressTypesDataAdapter.FillByAddressTypeID


        InitializeMembers()

        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)
        xAddressTypesSet = dataSet

        ' The unattached row carries the key that ScanByAddressTypeID binds as its parameter. The
        ' first result record then overwrites it and it is added to the table.
        rowxAddressTypes = xAddressTypesSet.xAddressTypes.NewxAddressTypesRow
        rowxAddressTypes.AddressTypeID = addressTypeID

        Try
            LoadByAddressTypeID(0, -1)

            dataSet.AcceptChanges()
        Finally
            Cleanup()
        End Try

        If (RcdFound101 = 0) Then
            Return False
        End If

        Return True

    End Function

    ''' <summary>
    ''' The IDataAdapter entry point. A DataSet of another type is filled through a new
    ''' xAddressTypesDataSet that is then merged into it.
    ''' </summary>
    Public Overridable Function Fill(ByVal dataSet As System.Data.DataSet) As Integer Implements System.Data.IDataAdapter.Fill, IxAddressTypesDataAdapter.Fill

        xAddressTypesSet = TryCast(dataSet, xAddressTypesDataSet)

        If Not xAddressTypesSet Is Nothing Then
            Return Fill(xAddressTypesSet)
        Else
            xAddressTypesSet = New xAddressTypesDataSet()
            Fill(xAddressTypesSet)
            dataSet.Merge(xAddressTypesSet)
            Return 0
        End If

    End Function

    Public Overridable Function FillPage(ByVal dataSet As xAddressTypesDataSet, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer Implements IxAddressTypesDataAdapter.FillPage

        InitializeMembers()

        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)
        xAddressTypesSet = dataSet
        Try
            LoadChildXaddresstypes(startRow, maxRows)

            dataSet.AcceptChanges()
        Finally
            Cleanup()
        End Try

        Return 0

    End Function

    Public Overridable Function GetRecordCount() As Integer Implements IxAddressTypesDataAdapter.GetRecordCount


        Try

            InitializeMembers()
            GetRecordCount = GetInternalRecordCount()
        Finally
            Cleanup()
        End Try

    End Function


    Private Function GetInternalRecordCount() As Integer


        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)

        cmxAddressTypesSelect1 = connDefault.GetCommand("SELECT COUNT(*) FROM [xAddressTypes] WITH (NOLOCK) ", False)

        xAddressTypesSelect1 = cmxAddressTypesSelect1.FetchData()

        If xAddressTypesSelect1.IsDBNull(0) Then
            recordCount = 0
        Else
            recordCount = xAddressTypesSelect1.GetInt32(0)
        End If

        xAddressTypesSelect1.Close()

        Return recordCount

    End Function
#End Region

    ''' <summary>
    ''' The array is created once per adapter and kept. Fill reads this same array, so setting Value
    ''' on its item switches Fill(xAddressTypesDataSet) to loading one row.
    ''' </summary>
    Public Overridable Function GetFillParameters() As System.Data.IDataParameter() Implements IDataAdapter.GetFillParameters, IxAddressTypesDataAdapter.GetFillParameters


        If (fillDataParameters Is Nothing) Then

            Dim bFact As DbProviderFactory = DbProviderFactories.GetFactory("System.Data.SqlClient")
            Dim param1 As DbParameter = bFact.CreateParameter()
            param1.ParameterName = "AddressTypeID"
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
    Public Overridable Function Update(ByVal dataSet As System.Data.DataSet) As Integer Implements System.Data.IDataAdapter.Update, IxAddressTypesDataAdapter.Update

        InitializeMembers()

        xAddressTypesSet = CType(dataSet, xAddressTypesDataSet)

        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)

        If Not xAddressTypesSet Is Nothing Then

            Try
                connDefault.BeginTransaction()

                For Each level0Row As xAddressTypesDataSet.xAddressTypesRow In xAddressTypesSet.xAddressTypes
                    rowxAddressTypes = CType(level0Row, xAddressTypesDataSet.xAddressTypesRow)
                    If Helpers.IsRowChanged(rowxAddressTypes) Then
                        ReadRowXaddresstypes()
                        ' ReadRowXaddresstypes must run first: it sets Gx_mode, _Gxremove and the
                        ' captured originals that the write methods rely on.
                        If rowxAddressTypes.RowState = DataRowState.Added Then
                            InsertXaddresstypes()
                        Else
                            If _Gxremove Then
                                Delete()
                            Else

                                UpdateXaddresstypes()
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

    Private Sub LoadRowXaddresstypes()

        AddRowXaddresstypes()

    End Sub

    Private Sub ReadRowXaddresstypes()


        ' Gx_mode decides whether the concurrency check runs and which statement type the Updating
        ' event reports.
        Gx_mode = Mode.FromRowState(rowxAddressTypes.RowState)

        ' Reading the Original version of an Added row throws, so current values are captured for
        ' inserts. For Modified and Deleted rows, Original holds what was loaded, and
        ' CheckOptimisticConcurrencyXaddresstypes compares that with the database.
        If Not (rowxAddressTypes.RowState = DataRowState.Added) Then
            m__AddressTypeNameOriginal = rowxAddressTypes("AddressTypeName", DataRowVersion.Original)
            m__AddressTypeShowOriginal = rowxAddressTypes("AddressTypeShow", DataRowVersion.Original)
        Else
            m__AddressTypeNameOriginal = rowxAddressTypes("AddressTypeName")
            m__AddressTypeShowOriginal = rowxAddressTypes("AddressTypeShow")
        End If

        ' This flag alone makes Update choose Delete for the row.
        _Gxremove = rowxAddressTypes.RowState = DataRowState.Deleted


        ' Current values of a deleted row can't be read. From here on the clone built from its
        ' original values stands in for it, so Delete can read the key and event handlers get a
        ' readable row.
        If _Gxremove Then
            rowxAddressTypes = CType(DataSetUtil.CloneOriginalDataRow(rowxAddressTypes), xAddressTypesDataSet.xAddressTypesRow)
        End If


    End Sub

    Private Sub CheckOptimisticConcurrencyXaddresstypes()

        Dim cmxAddressTypesSelect3 As ReadWriteCommand
        Dim xAddressTypesSelect3 As IDataReader


        ' There is no stored row to compare for an insert, so the check does work only when Gx_mode
        ' isn't Insert.
        If Gx_mode <> StatementType.Insert Then

            ' UPDLOCK holds an update lock on the row until the transaction opened in Update ends.
            ' Another transaction therefore can't change the row between this comparison and the
            ' UPDATE or DELETE that follows.
            cmxAddressTypesSelect3 = connDefault.GetCommand("SELECT [AddressTypeID], [AddressTypeName], [AddressTypeShow] " & "FROM [xAddressTypes] WITH (UPDLOCK) " & "WHERE [AddressTypeID] = @AddressTypeID ", False)
            If cmxAddressTypesSelect3.IDbCommand.Parameters.Count = 0 Then
                cmxAddressTypesSelect3.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@AddressTypeID", System.Data.DbType.Int64))
            End If
            cmxAddressTypesSelect3.SetParameter(0, rowxAddressTypes("AddressTypeID"))

            xAddressTypesSelect3 = cmxAddressTypesSelect3.FetchData()

            ' When the row can't be read under the lock, the save fails with
            ' xAddressTypesDataLockedException and Update rolls back the whole batch.
            If (cmxAddressTypesSelect3.Locked()) Then
                xAddressTypesSelect3.Close()
                Throw New xAddressTypesDataLockedException(String.Format(CultureInfo.InvariantCulture, resourceManager.GetString("lock"), New String() {resourceManagerTables.GetString("xAddressTypes")}))
            End If

            ' Each column read back under UPDLOCK is compared with the value captured in
            ' ReadRowXaddresstypes. A row that no longer exists also counts as changed; OrElse stops
            ' before any column is read from a reader that has no current row.
            If Not cmxAddressTypesSelect3.HasMoreRows _
                OrElse Not StringUtil.ObjectStringEquals(m__AddressTypeNameOriginal, dsDefault.Db.GetString(xAddressTypesSelect3, 1)) _
                OrElse Not (m__AddressTypeShowOriginal).Equals(dsDefault.Db.GetBoolean(xAddressTypesSelect3, 2)) Then
                xAddressTypesSelect3.Close()
                Throw New xAddressTypesDataChangedException(String.Format(CultureInfo.InvariantCulture, resourceManager.GetString("waschg"), New String() {resourceManagerTables.GetString("xAddressTypes")}))
            End If

            xAddressTypesSelect3.Close()

        End If

    End Sub

    Private Sub InsertXaddresstypes()

        Dim insertstmt As ReadWriteCommand


        CheckOptimisticConcurrencyXaddresstypes()

        AfterConfirmXaddresstypes()

        ' AddressTypeID is left out of the column list because the server assigns it. The trailing
        ' SELECT SCOPE_IDENTITY() returns it in the same batch.
        insertstmt = connDefault.GetCommand("INSERT INTO [xAddressTypes] " & "([AddressTypeName], [AddressTypeShow]) " & "VALUES " & "(@AddressTypeName, @AddressTypeShow); SELECT SCOPE_IDENTITY()", False)
        ' Parameters are added only when the command has none. SetParameter indexes follow this Add
        ' order.
        If insertstmt.IDbCommand.Parameters.Count = 0 Then
            insertstmt.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@AddressTypeName", System.Data.DbType.String, 50))
            insertstmt.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@AddressTypeShow", System.Data.DbType.Boolean))
        End If
        insertstmt.ErrorMask = insertstmt.ErrorMask Or ErrorMask.DuplicateKey
        insertstmt.SetParameter(0, rowxAddressTypes("AddressTypeName"))
        insertstmt.SetParameter(1, rowxAddressTypes("AddressTypeShow"))

        Dim maxidReader As IDataReader


        maxidReader = insertstmt.FetchData()

        If Not insertstmt.DupKey Then
            ' SCOPE_IDENTITY() returns a numeric value, so it is read as Decimal and converted. For
            ' inserts, rowxAddressTypes is the row in the caller's dataset, so the caller sees the
            ' new key after Update.
            rowxAddressTypes.AddressTypeID = Convert.ToInt64(maxidReader.GetDecimal(0))
            maxidReader.Close()
        End If

        If insertstmt.DupKey Then
            maxidReader.Close()
            Throw New ConstraintException(String.Format(CultureInfo.InvariantCulture, "Duplicate key in {0}", resourceManagerTables.GetString("xAddressTypes")))
        End If

        OnxAddressTypesUpdated(New xAddressTypesEventArgs(rowxAddressTypes, StatementType.Insert))

        EndLevelXaddresstypes()

    End Sub

    Private Sub UpdateXaddresstypes()

        Dim updatestmt As ReadWriteCommand


        CheckOptimisticConcurrencyXaddresstypes()

        AfterConfirmXaddresstypes()

        updatestmt = connDefault.GetCommand("UPDATE [xAddressTypes] " & "SET [AddressTypeName]=@AddressTypeName, [AddressTypeShow]=@AddressTypeShow " & " WHERE [AddressTypeID] = @AddressTypeID", False)
        If updatestmt.IDbCommand.Parameters.Count = 0 Then
            updatestmt.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@AddressTypeName", System.Data.DbType.String, 50))
            updatestmt.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@AddressTypeShow", System.Data.DbType.Boolean))
            ' The key is added last to match the WHERE clause.
            updatestmt.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@AddressTypeID", System.Data.DbType.Int64))
        End If

        updatestmt.SetParameter(0, rowxAddressTypes("AddressTypeName"))
        updatestmt.SetParameter(1, rowxAddressTypes("AddressTypeShow"))
        updatestmt.SetParameter(2, rowxAddressTypes("AddressTypeID"))
        updatestmt.ExecuteStmt()

        OnxAddressTypesUpdated(New xAddressTypesEventArgs(rowxAddressTypes, StatementType.Update))

        EndLevelXaddresstypes()

    End Sub

    Private Sub Delete()


        ' Delete mode makes the concurrency check run, since it skips only Insert, and lets Updating
        ' handlers see StatementType.Delete.
        Gx_mode = StatementType.Delete
        CheckOptimisticConcurrencyXaddresstypes()

        AfterConfirmXaddresstypes()

        Dim delstmt As ReadWriteCommand


        delstmt = connDefault.GetCommand("DELETE FROM [xAddressTypes]  WHERE [AddressTypeID] = @AddressTypeID", False)
        If delstmt.IDbCommand.Parameters.Count = 0 Then
            delstmt.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@AddressTypeID", System.Data.DbType.Int64))
        End If
        delstmt.ErrorMask = delstmt.ErrorMask Or ErrorMask.FkReferenced
        delstmt.SetParameter(0, rowxAddressTypes("AddressTypeID"))
        delstmt.ExecuteStmt()


        If delstmt.ForeignKeyError Then
            CheckDeleteErrorsXaddresstypes()
        End If

        ' For deletes, handlers receive the clone holding the original values.
        OnxAddressTypesUpdated(New xAddressTypesEventArgs(rowxAddressTypes, StatementType.Delete))
        ' This marks the clone from ReadRowXaddresstypes, not the row in the caller's dataset.
        rowxAddressTypes.Delete()


        sMode101 = Gx_mode
        Gx_mode = StatementType.Delete
        EndLevelXaddresstypes()

        Gx_mode = sMode101


    End Sub

    ''' <summary>
    ''' Runs only after the DELETE reported a foreign key error. It checks the dependent table in a
    ''' fixed order and throws the exception for the first one that still holds a row with this
    ''' AddressTypeID. TOP 1 is used because only existence matters. When none has such a row, the
    ''' method returns without throwing.
    ''' </summary>
    Private Sub CheckDeleteErrorsXaddresstypes()

        Dim cmxAddressTypesSelect4 As ReadWriteCommand
        Dim xAddressTypesSelect4 As IDataReader


        cmxAddressTypesSelect4 = connDefault.GetCommand("SELECT TOP 1 [AddressID] " & "FROM [xAddresses] WITH (NOLOCK) " & "WHERE [AddressTypeID] = @AddressTypeID ", False)
        If cmxAddressTypesSelect4.IDbCommand.Parameters.Count = 0 Then
            cmxAddressTypesSelect4.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@AddressTypeID", System.Data.DbType.Int64))
        End If
        cmxAddressTypesSelect4.SetParameter(0, rowxAddressTypes("AddressTypeID"))

        xAddressTypesSelect4 = cmxAddressTypesSelect4.FetchData()

        If cmxAddressTypesSelect4.HasMoreRows Then
            xAddressTypesSelect4.Close()
            Throw New xAddressesInvalidDeleteException(String.Format(resourceManager.GetString("del"), "xAddresses"))
        End If

        xAddressTypesSelect4.Close()


    End Sub

    Private Sub EndLevelXaddresstypes()
        ' Resets IsModified after each row is written.
        IsModified = 0
    End Sub

    Private Sub ScanByAddressTypeID(ByVal startRow As Integer, ByVal maxRows As Integer)


        m_WhereString = " WHERE TM1.[AddressTypeID] = @AddressTypeID"

        ' Paging rule shared by every Scan method. A negative maxRows reads all matching rows. With
        ' startRow 0, TOP maxRows is used. Otherwise ROW_NUMBER, which counts from 1, selects the
        ' window, so startRow is a 0-based offset: startRow 20 and maxRows 10 give rows 21 to 30.
        ' All three forms order by the key, so pages stay stable for a given set of rows.
        If Not maxRows < 0 Then
            If startRow = 0 Then
                scmdbuf = "SELECT TOP " & maxRows.ToString & "  " & m_SelectString101 & "  FROM [xAddressTypes] TM1 WITH (NOLOCK)" & m_WhereString & " ORDER BY TM1.[AddressTypeID]"
            Else
                scmdbuf = " SELECT * FROM ( SELECT  " & m_SelectString101 & ", ROW_NUMBER() OVER  (  ORDER BY TM1.[AddressTypeID] ) AS DK_PAGENUM " & "  FROM [xAddressTypes] TM1 WITH (NOLOCK) " & m_WhereString & " ) AS DK_PAGE WHERE DK_PAGENUM BETWEEN " & (startRow + 1).ToString() & " AND " & (startRow + maxRows).ToString()
            End If

        Else
            scmdbuf = "SELECT " & m_SelectString101 & " FROM [xAddressTypes] TM1 WITH (NOLOCK)" & m_WhereString & " ORDER BY TM1.[AddressTypeID] "
        End If

        cmxAddressTypesSelect2 = connDefault.GetCommand(scmdbuf, False)
        If cmxAddressTypesSelect2.IDbCommand.Parameters.Count = 0 Then
            cmxAddressTypesSelect2.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@AddressTypeID", System.Data.DbType.Int64))
        End If
        cmxAddressTypesSelect2.SetParameter(0, rowxAddressTypes("AddressTypeID"))

        xAddressTypesSelect2 = cmxAddressTypesSelect2.FetchData()


        RcdFound101 = 0

        ScanLoadXaddresstypes()

        LoadDataXaddresstypes(maxRows)

    End Sub

    Private Sub ScanStartXaddresstypes(ByVal startRow As Integer, ByVal maxRows As Integer)


        m_WhereString = ""

        ' Same paging rule as ScanByAddressTypeID. With no WHERE clause, every row is a candidate.
        If Not maxRows < 0 Then
            If startRow = 0 Then
                scmdbuf = "SELECT TOP " & maxRows.ToString & "  " & m_SelectString101 & "  FROM [xAddressTypes] TM1 WITH (NOLOCK)" & m_WhereString & " ORDER BY TM1.[AddressTypeID]"
            Else
                scmdbuf = " SELECT * FROM ( SELECT  " & m_SelectString101 & ", ROW_NUMBER() OVER  (  ORDER BY TM1.[AddressTypeID] ) AS DK_PAGENUM " & "  FROM [xAddressTypes] TM1 WITH (NOLOCK) " & m_WhereString & " ) AS DK_PAGE WHERE DK_PAGENUM BETWEEN " & (startRow + 1).ToString() & " AND " & (startRow + maxRows).ToString()
            End If

        Else
            scmdbuf = "SELECT " & m_SelectString101 & " FROM [xAddressTypes] TM1 WITH (NOLOCK)" & m_WhereString & " ORDER BY TM1.[AddressTypeID] "
        End If

        cmxAddressTypesSelect2 = connDefault.GetCommand(scmdbuf, False)

        xAddressTypesSelect2 = cmxAddressTypesSelect2.FetchData()


        RcdFound101 = 0

        ScanLoadXaddresstypes()

        LoadDataXaddresstypes(maxRows)

    End Sub

    Private Sub ScanNextXaddresstypes()

        ' HasMoreRows follows Read, so ScanLoadXaddresstypes sees the end of the reader.
        cmxAddressTypesSelect2.HasMoreRows = xAddressTypesSelect2.Read()


        RcdFound101 = 0

        ScanLoadXaddresstypes()

    End Sub

    Private Sub ScanLoadXaddresstypes()
        ' Rows are loaded in Select mode. Update sets the mode again per row through
        ' ReadRowXaddresstypes.
        Gx_mode = StatementType.Select
        If cmxAddressTypesSelect2.HasMoreRows Then
            RcdFound101 = 1

            ' The reader indexes follow m_SelectString101.
            rowxAddressTypes("AddressTypeID") = dsDefault.Db.GetInt64(xAddressTypesSelect2, 0)
            rowxAddressTypes("AddressTypeName") = dsDefault.Db.GetString(xAddressTypesSelect2, 1)
            rowxAddressTypes("AddressTypeShow") = dsDefault.Db.GetBoolean(xAddressTypesSelect2, 2)
        End If

    End Sub

    Private Sub ScanEndXaddresstypes()

        xAddressTypesSelect2.Close()

    End Sub

    ''' <summary>
    ''' Raised after the concurrency check and before the SQL runs. A handler that throws stops the
    ''' write, and Update rolls back the batch.
    ''' </summary>
    Private Sub AfterConfirmXaddresstypes()
        OnxAddressTypesUpdating(New xAddressTypesEventArgs(rowxAddressTypes, Gx_mode))
    End Sub

#End Region

#End Region

#End Region

    Private Sub CreateNewRowXaddresstypes()


        rowxAddressTypes = xAddressTypesSet.xAddressTypes.NewxAddressTypesRow()

    End Sub

    Private Sub LoadChildXaddresstypes(ByVal startRow As Integer, ByVal maxRows As Integer)

        CreateNewRowXaddresstypes()

        'disable dataset constraints
        Dim enforce As Boolean = xAddressTypesSet.EnforceConstraints

        'load data
        xAddressTypesSet.xAddressTypes.BeginLoadData()
        ' BeginLoadData suspends notifications, index upkeep and constraints while rows are added.
        ' EndLoadData checks them again and can throw ConstraintException. EnforceConstraints is put
        ' back to its value from before the load.
        ScanStartXaddresstypes(startRow, maxRows)
        xAddressTypesSet.xAddressTypes.EndLoadData()

        'restore constraints
        xAddressTypesSet.EnforceConstraints = enforce

    End Sub

    Private Sub LoadDataXaddresstypes(ByVal maxRows As Integer)


        'check if result set is empty
        Dim resultSetEmpty As Integer
        resultSetEmpty = 0

        If Not RcdFound101 = 0 Then
            ' The Scan method already loaded the first record into this row. Loading it again reads
            ' the same reader position into the same row.
            ScanLoadXaddresstypes()
            ' The loop stops at the end of the reader or once the count reaches maxRows. With
            ' maxRows -1 the count never equals it, so every row is read.
            Do While ((Not (RcdFound101 = 0)) AndAlso Not (resultSetEmpty = maxRows))
                resultSetEmpty = resultSetEmpty + 1
                ' The filled row is added, and then a fresh unattached row takes the next record.
                LoadRowXaddresstypes()

                CreateNewRowXaddresstypes()
                ScanNextXaddresstypes()
            Loop
        End If


        'try to restore current row

        If resultSetEmpty > 0 Then
            ' RcdFound101 ends at 1 when at least one row was added and at 0 otherwise.
            ' FillByAddressTypeID returns its result from this value.
            RcdFound101 = 1
        End If

        ScanEndXaddresstypes()

        If xAddressTypesSet.xAddressTypes.Count > 0 Then
            rowxAddressTypes = xAddressTypesSet.xAddressTypes(xAddressTypesSet.xAddressTypes.Count - 1)
        End If

    End Sub

    Private Sub LoadByAddressTypeID(ByVal startRow As Integer, ByVal maxRows As Integer)

        'disable dataset constraints
        Dim enforce As Boolean = xAddressTypesSet.EnforceConstraints

        'load data
        xAddressTypesSet.xAddressTypes.BeginLoadData()
        ScanByAddressTypeID(startRow, maxRows)
        xAddressTypesSet.xAddressTypes.EndLoadData()

        'restore constraints
        xAddressTypesSet.EnforceConstraints = enforce


        'try to restore current row
        If xAddressTypesSet.xAddressTypes.Count > 0 Then
            rowxAddressTypes = xAddressTypesSet.xAddressTypes(xAddressTypesSet.xAddressTypes.Count - 1)
        End If

    End Sub

    Private Sub AddRowXaddresstypes()

        xAddressTypesSet.xAddressTypes.AddxAddressTypesRow(rowxAddressTypes)

    End Sub

#Region "Events"

    'Delegates for the update event
    Public Delegate Sub xAddressTypesUpdateEventHandler(ByVal sender As Object, ByVal e As xAddressTypesEventArgs)

    ''' <summary>
    ''' An event on the xAddressTypes table
    ''' </summary>
    Public Event xAddressTypesUpdated As xAddressTypesUpdateEventHandler

    ''' <summary>
    ''' Raised only when at least one handler is attached.
    ''' </summary>
    Private Sub OnxAddressTypesUpdated(ByVal e As xAddressTypesEventArgs)

        If Not xAddressTypesUpdatedEvent Is Nothing Then
            RaiseEvent xAddressTypesUpdated(Me, e)
        End If

    End Sub

    ''' <summary>
    ''' An event on the xAddressTypes table
    ''' </summary>
    Public Event xAddressTypesUpdating As xAddressTypesUpdateEventHandler

    Private Sub OnxAddressTypesUpdating(ByVal e As xAddressTypesEventArgs)
        If Not xAddressTypesUpdatingEvent Is Nothing Then
            RaiseEvent xAddressTypesUpdating(Me, e)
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
        RcdFound101 = 0
        scmdbuf = ""
        recordCount = 0
        _Gxremove = False
        ' Fresh objects serve as placeholders. ReadRowXaddresstypes overwrites them before any
        ' comparison runs.
        m__AddressTypeNameOriginal = New Object()
        m__AddressTypeShowOriginal = New Object()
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
    ''' Event data for xAddressTypesUpdating and xAddressTypesUpdated: the row being written and the
    ''' statement type. For deletes the row is the clone of the original values.
    ''' </summary>
    Public Class xAddressTypesEventArgs
        Inherits System.EventArgs

        Private m_statementType As System.Data.StatementType

        Private m_dataRow As xAddressTypesDataSet.xAddressTypesRow

        Public Sub New(ByVal row As xAddressTypesDataSet.xAddressTypesRow, ByVal statementType As System.Data.StatementType)
            MyBase.New()
            m_dataRow = row
            m_statementType = statementType
        End Sub

        Public ReadOnly Property StatementType() As System.Data.StatementType
            Get
                Return m_statementType
            End Get
        End Property

        Public Property Row() As xAddressTypesDataSet.xAddressTypesRow
            Get
                Return m_dataRow
            End Get
            Set(ByVal Value As xAddressTypesDataSet.xAddressTypesRow)
                m_dataRow = Value
            End Set
        End Property

    End Class

    <Serializable()> _
    Public Class xAddressTypesNotFoundException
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
    Public Class xAddressTypesDataLockedException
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
    Public Class xAddressTypesDataChangedException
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
