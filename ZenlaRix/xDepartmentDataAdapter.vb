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
''' Data adapter for the xDepartment table (one department per row), implementing IDataAdapter.
''' Every public call builds its own DataStore in InitializeMembers and disposes it in Cleanup. The
''' instance keeps per-call state in fields (rowxDepartment, Gx_mode, the captured originals), so
''' one instance must not run two calls at once.
''' </summary>
Public Class xDepartmentDataAdapter
    Implements System.Data.IDataAdapter
    Implements IxDepartmentDataAdapter

#Region "class members"

    'data sets for result of select statements
    Private xDepartmentSet As xDepartmentDataSet

    'member variables
    Private daCurrentTransaction As IDbTransaction

    Private rowxDepartment As xDepartmentDataSet.xDepartmentRow

    'array containing parameters of fill method
    Private fillDataParameters As DbParameter()

    'command strings
    Private ReadOnly m_SelectString108 As String

    'member variables
    Private RcdFound108 As Short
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

    Private cmxDepartmentSelect1 As ReadWriteCommand
    Private xDepartmentSelect1 As IDataReader

    Private cmxDepartmentSelect2 As ReadWriteCommand
    Private xDepartmentSelect2 As IDataReader

    Private Gx_mode As System.Data.StatementType
    Private sMode108 As System.Data.StatementType

    Private m__DepartmentNameOriginal As Object
    Private m__DepartmentCodeOriginal As Object

#End Region

#Region "constructor"
    Public Sub New()
        MyBase.New()
        ' This column order fixes the reader indexes used in ScanLoadXdepartment: DepartmentID at 0
        ' through DepartmentCode at 2.
        m_SelectString108 = "TM1.[DepartmentID], TM1.[DepartmentName], TM1.[DepartmentCode]"

    End Sub

    Private Sub InitializeMembers()
        xDepartmentSet = New xDepartmentDataSet()
        Initialize()
        ' A new DataStore is built for every call, and Cleanup disposes it, so no connection
        ' outlives a public method.
        dsDefault = New DataStore(New SqlServer2005Handler(), "System.Data.SqlClient", Configuration.ConnectionString, DeklaritTransaction.TransactionSlotName)
    End Sub

#End Region

    Public Property Transaction() As System.Data.IDbTransaction Implements IxDepartmentDataAdapter.Transaction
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
    Public Property MissingMappingAction() As System.Data.MissingMappingAction Implements IDataAdapter.MissingMappingAction, IxDepartmentDataAdapter.MissingMappingAction
        Get
            Return System.Data.MissingMappingAction.Passthrough
        End Get
        Set(ByVal Value As System.Data.MissingMappingAction)

        End Set
    End Property

    ''' <summary>
    ''' Always Ignore, and the setter discards its value.
    ''' </summary>
    Public Property MissingSchemaAction() As System.Data.MissingSchemaAction Implements IDataAdapter.MissingSchemaAction, IxDepartmentDataAdapter.MissingSchemaAction
        Get
            Return System.Data.MissingSchemaAction.Ignore
        End Get
        Set(ByVal Value As System.Data.MissingSchemaAction)

        End Set
    End Property

    ''' <summary>
    ''' A new empty collection is returned on every call, so mappings added to it are not kept.
    ''' </summary>
    Public ReadOnly Property TableMappings() As System.Data.ITableMappingCollection Implements IDataAdapter.TableMappings, IxDepartmentDataAdapter.TableMappings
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
    Public Overridable Function FillSchema(ByVal dataSet As DataSet, ByVal schemaType As System.Data.SchemaType) As System.Data.DataTable() Implements System.Data.IDataAdapter.FillSchema, IxDepartmentDataAdapter.FillSchema

        Dim tables(dataSet.Tables.Count - 1) As System.Data.DataTable

        dataSet.Tables.CopyTo(tables, 0)

        Return tables

    End Function

#Region "Fill"

    ''' <summary>
    ''' DepartmentID must be present and convertible to Int64. DBNull makes the conversion throw
    ''' InvalidCastException.
    ''' </summary>
    Public Overridable Function Fill(ByVal dataSet As xDepartmentDataSet, ByVal dataRecord As System.Data.IDataRecord) As Integer Implements IxDepartmentDataAdapter.Fill


        Return Fill(dataSet, CLng(dataRecord("DepartmentID")))


    End Function

    ''' <summary>
    ''' DepartmentID must be present and convertible to Int64. DBNull makes the conversion throw
    ''' InvalidCastException.
    ''' </summary>
    Public Overridable Function Fill(ByVal dataSet As xDepartmentDataSet, ByVal dataRecord As System.Data.DataRow) As Integer Implements IxDepartmentDataAdapter.Fill


        Return Fill(dataSet, CLng(dataRecord("DepartmentID")))


    End Function

    Public Overridable Function Fill(ByVal dataSet As xDepartmentDataSet, ByVal departmentID As Int64) As Integer Implements IxDepartmentDataAdapter.Fill


        If Not FillByDepartmentID(dataSet, departmentID) Then
            ' When nothing is found, this overload throws. FillByDepartmentID returns False instead.
            Throw New xDepartmentNotFoundException(String.Format(CultureInfo.InvariantCulture, resourceManager.GetString("inex"), New String() {resourceManagerTables.GetString("xDepartment")}))
        End If

        ' Always returns 0, not the number of rows loaded. The other Fill methods do the same.
        Return 0

    End Function


    Public Overridable Function Fill(ByVal dataSet As xDepartmentDataSet) As Integer Implements IxDepartmentDataAdapter.Fill


        ' Once GetFillParameters has been called, this overload always loads the single row whose
        ' key is in the parameters' Value, and it throws xDepartmentNotFoundException when there is
        ' none.
        If (Not (fillDataParameters) Is Nothing) Then
            Return Fill(dataSet, Int64.Parse(fillDataParameters(0).Value.ToString()))
        End If

        Try

            InitializeMembers()

            connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)
            xDepartmentSet = dataSet

            LoadChildXdepartment(0, -1)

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
    Public Overridable Function FillByDepartmentID(ByVal dataSet As xDepartmentDataSet, ByVal departmentID As Int64) As Boolean Implements IxDepartmentDataAdapter.FillByDepartmentID


        InitializeMembers()

        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)
        xDepartmentSet = dataSet

        ' The unattached row carries the key that ScanByDepartmentID binds as its parameter. The
        ' first result record then overwrites it and it is added to the table.
        rowxDepartment = xDepartmentSet.xDepartment.NewxDepartmentRow
        rowxDepartment.DepartmentID = departmentID

        Try
            LoadByDepartmentID(0, -1)

            dataSet.AcceptChanges()
        Finally
            Cleanup()
        End Try

        If (RcdFound108 = 0) Then
            Return False
        End If

        Return True

    End Function

    ''' <summary>
    ''' The IDataAdapter entry point. A DataSet of another type is filled through a new
    ''' xDepartmentDataSet that is then merged into it.
    ''' </summary>
    Public Overridable Function Fill(ByVal dataSet As System.Data.DataSet) As Integer Implements System.Data.IDataAdapter.Fill, IxDepartmentDataAdapter.Fill

        xDepartmentSet = TryCast(dataSet, xDepartmentDataSet)

        If Not xDepartmentSet Is Nothing Then
            Return Fill(xDepartmentSet)
        Else
            xDepartmentSet = New xDepartmentDataSet()
            Fill(xDepartmentSet)
            dataSet.Merge(xDepartmentSet)
            Return 0
        End If

    End Function

    Public Overridable Function FillPage(ByVal dataSet As xDepartmentDataSet, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer Implements IxDepartmentDataAdapter.FillPage

        InitializeMembers()

        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)
        xDepartmentSet = dataSet
        Try
            LoadChildXdepartment(startRow, maxRows)

            dataSet.AcceptChanges()
        Finally
            Cleanup()
        End Try

        Return 0

    End Function

    Public Overridable Function GetRecordCount() As Integer Implements IxDepartmentDataAdapter.GetRecordCount


        Try

            InitializeMembers()
            GetRecordCount = GetInternalRecordCount()
        Finally
            Cleanup()
        End Try

    End Function


    Private Function GetInternalRecordCount() As Integer


        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)

        cmxDepartmentSelect1 = connDefault.GetCommand("SELECT COUNT(*) FROM [xDepartment] WITH (NOLOCK) ", False)

        xDepartmentSelect1 = cmxDepartmentSelect1.FetchData()

        If xDepartmentSelect1.IsDBNull(0) Then
            recordCount = 0
        Else
            recordCount = xDepartmentSelect1.GetInt32(0)
        End If

        xDepartmentSelect1.Close()

        Return recordCount

    End Function
#End Region

    ''' <summary>
    ''' The array is created once per adapter and kept. Fill reads this same array, so setting Value
    ''' on its item switches Fill(xDepartmentDataSet) to loading one row.
    ''' </summary>
    Public Overridable Function GetFillParameters() As System.Data.IDataParameter() Implements IDataAdapter.GetFillParameters, IxDepartmentDataAdapter.GetFillParameters


        If (fillDataParameters Is Nothing) Then

            Dim bFact As DbProviderFactory = DbProviderFactories.GetFactory("System.Data.SqlClient")
            Dim param1 As DbParameter = bFact.CreateParameter()
            param1.ParameterName = "DepartmentID"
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
    Public Overridable Function Update(ByVal dataSet As System.Data.DataSet) As Integer Implements System.Data.IDataAdapter.Update, IxDepartmentDataAdapter.Update

        InitializeMembers()

        xDepartmentSet = CType(dataSet, xDepartmentDataSet)

        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)

        If Not xDepartmentSet Is Nothing Then

            Try
                connDefault.BeginTransaction()

                For Each level0Row As xDepartmentDataSet.xDepartmentRow In xDepartmentSet.xDepartment
                    rowxDepartment = CType(level0Row, xDepartmentDataSet.xDepartmentRow)
                    If Helpers.IsRowChanged(rowxDepartment) Then
                        ReadRowXdepartment()
                        ' ReadRowXdepartment must run first: it sets Gx_mode, _Gxremove and the
                        ' captured originals that the write methods rely on.
                        If rowxDepartment.RowState = DataRowState.Added Then
                            InsertXdepartment()
                        Else
                            If _Gxremove Then
                                Delete()
                            Else

                                UpdateXdepartment()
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

    Private Sub LoadRowXdepartment()

        AddRowXdepartment()

    End Sub

    Private Sub ReadRowXdepartment()


        ' Gx_mode decides whether the concurrency check runs and which statement type the Updating
        ' event reports.
        Gx_mode = Mode.FromRowState(rowxDepartment.RowState)

        ' Reading the Original version of an Added row throws, so current values are captured for
        ' inserts. For Modified and Deleted rows, Original holds what was loaded, and
        ' CheckOptimisticConcurrencyXdepartment compares that with the database.
        If Not (rowxDepartment.RowState = DataRowState.Added) Then
            m__DepartmentNameOriginal = rowxDepartment("DepartmentName", DataRowVersion.Original)
            m__DepartmentCodeOriginal = rowxDepartment("DepartmentCode", DataRowVersion.Original)
        Else
            m__DepartmentNameOriginal = rowxDepartment("DepartmentName")
            m__DepartmentCodeOriginal = rowxDepartment("DepartmentCode")
        End If

        ' This flag alone makes Update choose Delete for the row.
        _Gxremove = rowxDepartment.RowState = DataRowState.Deleted


        ' Current values of a deleted row can't be read. From here on the clone built from its
        ' original values stands in for it, so Delete can read the key and event handlers get a
        ' readable row.
        If _Gxremove Then
            rowxDepartment = CType(DataSetUtil.CloneOriginalDataRow(rowxDepartment), xDepartmentDataSet.xDepartmentRow)
        End If


    End Sub

    Private Sub CheckOptimisticConcurrencyXdepartment()

        Dim cmxDepartmentSelect3 As ReadWriteCommand
        Dim xDepartmentSelect3 As IDataReader


        ' There is no stored row to compare for an insert, so the check does work only when Gx_mode
        ' isn't Insert.
        If Gx_mode <> StatementType.Insert Then

            ' UPDLOCK holds an update lock on the row until the transaction opened in Update ends.
            ' Another transaction therefore can't change the row between this comparison and the
            ' UPDATE or DELETE that follows.
            cmxDepartmentSelect3 = connDefault.GetCommand("SELECT [DepartmentID], [DepartmentName], [DepartmentCode] " & "FROM [xDepartment] WITH (UPDLOCK) " & "WHERE [DepartmentID] = @DepartmentID ", False)
            If cmxDepartmentSelect3.IDbCommand.Parameters.Count = 0 Then
                cmxDepartmentSelect3.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@DepartmentID", System.Data.DbType.Int64))
            End If
            cmxDepartmentSelect3.SetParameter(0, rowxDepartment("DepartmentID"))

            xDepartmentSelect3 = cmxDepartmentSelect3.FetchData()

            ' When the row can't be read under the lock, the save fails with
            ' xDepartmentDataLockedException and Update rolls back the whole batch.
            If (cmxDepartmentSelect3.Locked()) Then
                xDepartmentSelect3.Close()
                Throw New xDepartmentDataLockedException(String.Format(CultureInfo.InvariantCulture, resourceManager.GetString("lock"), New String() {resourceManagerTables.GetString("xDepartment")}))
            End If

            ' Each column read back under UPDLOCK is compared with the value captured in
            ' ReadRowXdepartment. A row that no longer exists also counts as changed; OrElse stops
            ' before any column is read from a reader that has no current row.
            If Not cmxDepartmentSelect3.HasMoreRows _
                OrElse Not StringUtil.ObjectStringEquals(m__DepartmentNameOriginal, dsDefault.Db.GetString(xDepartmentSelect3, 1)) _
                OrElse Not StringUtil.ObjectStringEquals(m__DepartmentCodeOriginal, dsDefault.Db.GetString(xDepartmentSelect3, 2)) Then
                xDepartmentSelect3.Close()
                Throw New xDepartmentDataChangedException(String.Format(CultureInfo.InvariantCulture, resourceManager.GetString("waschg"), New String() {resourceManagerTables.GetString("xDepartment")}))
            End If

            xDepartmentSelect3.Close()

        End If

    End Sub

    Private Sub InsertXdepartment()

        Dim insertstmt As ReadWriteCommand


        CheckOptimisticConcurrencyXdepartment()

        AfterConfirmXdepartment()

        ' DepartmentID is left out of the column list because the server assigns it. The trailing
        ' SELECT SCOPE_IDENTITY() returns it in the same batch.
        insertstmt = connDefault.GetCommand("INSERT INTO [xDepartment] " & "([DepartmentName], [DepartmentCode]) " & "VALUES " & "(@DepartmentName, @DepartmentCode); SELECT SCOPE_IDENTITY()", False)
        ' Parameters are added only when the command has none. SetParameter indexes follow this Add
        ' order.
        If insertstmt.IDbCommand.Parameters.Count = 0 Then
            insertstmt.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@DepartmentName", System.Data.DbType.String, 50))
            insertstmt.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@DepartmentCode", System.Data.DbType.String, 50))
        End If
        insertstmt.ErrorMask = insertstmt.ErrorMask Or ErrorMask.DuplicateKey
        insertstmt.SetParameter(0, rowxDepartment("DepartmentName"))
        insertstmt.SetParameter(1, rowxDepartment("DepartmentCode"))

        Dim maxidReader As IDataReader


        maxidReader = insertstmt.FetchData()

        If Not insertstmt.DupKey Then
            ' SCOPE_IDENTITY() returns a numeric value, so it is read as Decimal and converted. For
            ' inserts, rowxDepartment is the row in the caller's dataset, so the caller sees the new
            ' key after Update.
            rowxDepartment.DepartmentID = Convert.ToInt64(maxidReader.GetDecimal(0))
            maxidReader.Close()
        End If

        If insertstmt.DupKey Then
            maxidReader.Close()
            Throw New ConstraintException(String.Format(CultureInfo.InvariantCulture, "Duplicate key in {0}", resourceManagerTables.GetString("xDepartment")))
        End If

        OnxDepartmentUpdated(New xDepartmentEventArgs(rowxDepartment, StatementType.Insert))

        EndLevelXdepartment()

    End Sub

    Private Sub UpdateXdepartment()

        Dim updatestmt As ReadWriteCommand


        CheckOptimisticConcurrencyXdepartment()

        AfterConfirmXdepartment()

        updatestmt = connDefault.GetCommand("UPDATE [xDepartment] " & "SET [DepartmentName]=@DepartmentName, [DepartmentCode]=@DepartmentCode " & " WHERE [DepartmentID] = @DepartmentID", False)
        If updatestmt.IDbCommand.Parameters.Count = 0 Then
            updatestmt.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@DepartmentName", System.Data.DbType.String, 50))
            updatestmt.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@DepartmentCode", System.Data.DbType.String, 50))
            ' The key is added last to match the WHERE clause.
            updatestmt.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@DepartmentID", System.Data.DbType.Int64))
        End If

        updatestmt.SetParameter(0, rowxDepartment("DepartmentName"))
        updatestmt.SetParameter(1, rowxDepartment("DepartmentCode"))
        updatestmt.SetParameter(2, rowxDepartment("DepartmentID"))
        updatestmt.ExecuteStmt()

        OnxDepartmentUpdated(New xDepartmentEventArgs(rowxDepartment, StatementType.Update))

        EndLevelXdepartment()

    End Sub

    Private Sub Delete()


        ' Delete mode makes the concurrency check run, since it skips only Insert, and lets Updating
        ' handlers see StatementType.Delete.
        Gx_mode = StatementType.Delete
        CheckOptimisticConcurrencyXdepartment()

        AfterConfirmXdepartment()

        Dim delstmt As ReadWriteCommand


        delstmt = connDefault.GetCommand("DELETE FROM [xDepartment]  WHERE [DepartmentID] = @DepartmentID", False)
        If delstmt.IDbCommand.Parameters.Count = 0 Then
            delstmt.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@DepartmentID", System.Data.DbType.Int64))
        End If
        delstmt.ErrorMask = delstmt.ErrorMask Or ErrorMask.FkReferenced
        delstmt.SetParameter(0, rowxDepartment("DepartmentID"))
        delstmt.ExecuteStmt()


        If delstmt.ForeignKeyError Then
            CheckDeleteErrorsXdepartment()
        End If

        ' For deletes, handlers receive the clone holding the original values.
        OnxDepartmentUpdated(New xDepartmentEventArgs(rowxDepartment, StatementType.Delete))
        ' This marks the clone from ReadRowXdepartment, not the row in the caller's dataset.
        rowxDepartment.Delete()


        sMode108 = Gx_mode
        Gx_mode = StatementType.Delete
        EndLevelXdepartment()

        Gx_mode = sMode108


    End Sub

    ''' <summary>
    ''' Runs only after the DELETE reported a foreign key error. It checks the dependent tables in a
    ''' fixed order and throws the exception for the first one that still holds a row with this
    ''' DepartmentID. TOP 1 is used because only existence matters. When none has such a row, the
    ''' method returns without throwing.
    ''' </summary>
    Private Sub CheckDeleteErrorsXdepartment()

        Dim cmxDepartmentSelect4 As ReadWriteCommand
        Dim xDepartmentSelect4 As IDataReader

        Dim cmxDepartmentSelect5 As ReadWriteCommand
        Dim xDepartmentSelect5 As IDataReader


        cmxDepartmentSelect4 = connDefault.GetCommand("SELECT TOP 1 [AssetID] " & "FROM [eaAsset] WITH (NOLOCK) " & "WHERE [DepartmentID] = @DepartmentID ", False)
        If cmxDepartmentSelect4.IDbCommand.Parameters.Count = 0 Then
            cmxDepartmentSelect4.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@DepartmentID", System.Data.DbType.Int64))
        End If
        cmxDepartmentSelect4.SetParameter(0, rowxDepartment("DepartmentID"))

        xDepartmentSelect4 = cmxDepartmentSelect4.FetchData()

        If cmxDepartmentSelect4.HasMoreRows Then
            xDepartmentSelect4.Close()
            Throw New eaAssetInvalidDeleteException(String.Format(resourceManager.GetString("del"), "eaAsset"))
        End If

        xDepartmentSelect4.Close()


        cmxDepartmentSelect5 = connDefault.GetCommand("SELECT TOP 1 [ContactID] " & "FROM [xContacts] WITH (NOLOCK) " & "WHERE [DepartmentID] = @DepartmentID ", False)
        If cmxDepartmentSelect5.IDbCommand.Parameters.Count = 0 Then
            cmxDepartmentSelect5.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@DepartmentID", System.Data.DbType.Int64))
        End If
        cmxDepartmentSelect5.SetParameter(0, rowxDepartment("DepartmentID"))

        xDepartmentSelect5 = cmxDepartmentSelect5.FetchData()

        If cmxDepartmentSelect5.HasMoreRows Then
            xDepartmentSelect5.Close()
            Throw New xContactsInvalidDeleteException(String.Format(resourceManager.GetString("del"), "xContacts"))
        End If

        xDepartmentSelect5.Close()


    End Sub

    Private Sub EndLevelXdepartment()
        ' Resets IsModified after each row is written.
        IsModified = 0
    End Sub

    Private Sub ScanByDepartmentID(ByVal startRow As Integer, ByVal maxRows As Integer)


        m_WhereString = " WHERE TM1.[DepartmentID] = @DepartmentID"

        ' Paging rule shared by every Scan method. A negative maxRows reads all matching rows. With
        ' startRow 0, TOP maxRows is used. Otherwise ROW_NUMBER, which counts from 1, selects the
        ' window, so startRow is a 0-based offset: startRow 20 and maxRows 10 give rows 21 to 30.
        ' All three forms order by the key, so pages stay stable for a given set of rows.
        If Not maxRows < 0 Then
            If startRow = 0 Then
                scmdbuf = "SELECT TOP " & maxRows.ToString & "  " & m_SelectString108 & "  FROM [xDepartment] TM1 WITH (NOLOCK)" & m_WhereString & " ORDER BY TM1.[DepartmentID]"
            Else
                scmdbuf = " SELECT * FROM ( SELECT  " & m_SelectString108 & ", ROW_NUMBER() OVER  (  ORDER BY TM1.[DepartmentID] ) AS DK_PAGENUM " & "  FROM [xDepartment] TM1 WITH (NOLOCK) " & m_WhereString & " ) AS DK_PAGE WHERE DK_PAGENUM BETWEEN " & (startRow + 1).ToString() & " AND " & (startRow + maxRows).ToString()
            End If

        Else
            scmdbuf = "SELECT " & m_SelectString108 & " FROM [xDepartment] TM1 WITH (NOLOCK)" & m_WhereString & " ORDER BY TM1.[DepartmentID] "
        End If

        cmxDepartmentSelect2 = connDefault.GetCommand(scmdbuf, False)
        If cmxDepartmentSelect2.IDbCommand.Parameters.Count = 0 Then
            cmxDepartmentSelect2.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@DepartmentID", System.Data.DbType.Int64))
        End If
        cmxDepartmentSelect2.SetParameter(0, rowxDepartment("DepartmentID"))

        xDepartmentSelect2 = cmxDepartmentSelect2.FetchData()


        RcdFound108 = 0

        ScanLoadXdepartment()

        LoadDataXdepartment(maxRows)

    End Sub

    Private Sub ScanStartXdepartment(ByVal startRow As Integer, ByVal maxRows As Integer)


        m_WhereString = ""

        ' Same paging rule as ScanByDepartmentID. With no WHERE clause, every row is a candidate.
        If Not maxRows < 0 Then
            If startRow = 0 Then
                scmdbuf = "SELECT TOP " & maxRows.ToString & "  " & m_SelectString108 & "  FROM [xDepartment] TM1 WITH (NOLOCK)" & m_WhereString & " ORDER BY TM1.[DepartmentID]"
            Else
                scmdbuf = " SELECT * FROM ( SELECT  " & m_SelectString108 & ", ROW_NUMBER() OVER  (  ORDER BY TM1.[DepartmentID] ) AS DK_PAGENUM " & "  FROM [xDepartment] TM1 WITH (NOLOCK) " & m_WhereString & " ) AS DK_PAGE WHERE DK_PAGENUM BETWEEN " & (startRow + 1).ToString() & " AND " & (startRow + maxRows).ToString()
            End If

        Else
            scmdbuf = "SELECT " & m_SelectString108 & " FROM [xDepartment] TM1 WITH (NOLOCK)" & m_WhereString & " ORDER BY TM1.[DepartmentID] "
        End If

        cmxDepartmentSelect2 = connDefault.GetCommand(scmdbuf, False)

        xDepartmentSelect2 = cmxDepartmentSelect2.FetchData()


        RcdFound108 = 0

        ScanLoadXdepartment()

        LoadDataXdepartment(maxRows)

    End Sub

    Private Sub ScanNextXdepartment()

        ' HasMoreRows follows Read, so ScanLoadXdepartment sees the end of the reader.
        cmxDepartmentSelect2.HasMoreRows = xDepartmentSelect2.Read()


        RcdFound108 = 0

        ScanLoadXdepartment()

    End Sub

    Private Sub ScanLoadXdepartment()
        ' Rows are loaded in Select mode. Update sets the mode again per row through
        ' ReadRowXdepartment.
        Gx_mode = StatementType.Select
        If cmxDepartmentSelect2.HasMoreRows Then
            RcdFound108 = 1

            ' The reader indexes follow m_SelectString108.
            rowxDepartment("DepartmentID") = dsDefault.Db.GetInt64(xDepartmentSelect2, 0)
            rowxDepartment("DepartmentName") = dsDefault.Db.GetString(xDepartmentSelect2, 1)
            rowxDepartment("DepartmentCode") = dsDefault.Db.GetString(xDepartmentSelect2, 2)
        End If

    End Sub

    Private Sub ScanEndXdepartment()

        xDepartmentSelect2.Close()

    End Sub

    ''' <summary>
    ''' Raised after the concurrency check and before the SQL runs. A handler that throws stops the
    ''' write, and Update rolls back the batch.
    ''' </summary>
    Private Sub AfterConfirmXdepartment()
        OnxDepartmentUpdating(New xDepartmentEventArgs(rowxDepartment, Gx_mode))
    End Sub

#End Region

#End Region

#End Region

    Private Sub CreateNewRowXdepartment()


        rowxDepartment = xDepartmentSet.xDepartment.NewxDepartmentRow()

    End Sub

    Private Sub LoadChildXdepartment(ByVal startRow As Integer, ByVal maxRows As Integer)

        CreateNewRowXdepartment()

        'disable dataset constraints
        Dim enforce As Boolean = xDepartmentSet.EnforceConstraints

        'load data
        xDepartmentSet.xDepartment.BeginLoadData()
        ' BeginLoadData suspends notifications, index upkeep and constraints while rows are added.
        ' EndLoadData checks them again and can throw ConstraintException. EnforceConstraints is put
        ' back to its value from before the load.
        ScanStartXdepartment(startRow, maxRows)
        xDepartmentSet.xDepartment.EndLoadData()

        'restore constraints
        xDepartmentSet.EnforceConstraints = enforce

    End Sub

    Private Sub LoadDataXdepartment(ByVal maxRows As Integer)


        'check if result set is empty
        Dim resultSetEmpty As Integer
        resultSetEmpty = 0

        If Not RcdFound108 = 0 Then
            ' The Scan method already loaded the first record into this row. Loading it again reads
            ' the same reader position into the same row.
            ScanLoadXdepartment()
            ' The loop stops at the end of the reader or once the count reaches maxRows. With
            ' maxRows -1 the count never equals it, so every row is read.
            Do While ((Not (RcdFound108 = 0)) AndAlso Not (resultSetEmpty = maxRows))
                resultSetEmpty = resultSetEmpty + 1
                ' The filled row is added, and then a fresh unattached row takes the next record.
                LoadRowXdepartment()

                CreateNewRowXdepartment()
                ScanNextXdepartment()
            Loop
        End If


        'try to restore current row

        If resultSetEmpty > 0 Then
            ' RcdFound108 ends at 1 when at least one row was added and at 0 otherwise.
            ' FillByDepartmentID returns its result from this value.
            RcdFound108 = 1
        End If

        ScanEndXdepartment()

        If xDepartmentSet.xDepartment.Count > 0 Then
            rowxDepartment = xDepartmentSet.xDepartment(xDepartmentSet.xDepartment.Count - 1)
        End If

    End Sub

    Private Sub LoadByDepartmentID(ByVal startRow As Integer, ByVal maxRows As Integer)

        'disable dataset constraints
        Dim enforce As Boolean = xDepartmentSet.EnforceConstraints

        'load data
        xDepartmentSet.xDepartment.BeginLoadData()
        ScanByDepartmentID(startRow, maxRows)
        xDepartmentSet.xDepartment.EndLoadData()

        'restore constraints
        xDepartmentSet.EnforceConstraints = enforce


        'try to restore current row
        If xDepartmentSet.xDepartment.Count > 0 Then
            rowxDepartment = xDepartmentSet.xDepartment(xDepartmentSet.xDepartment.Count - 1)
        End If

    End Sub

    Private Sub AddRowXdepartment()

        xDepartmentSet.xDepartment.AddxDepartmentRow(rowxDepartment)

    End Sub

#Region "Events"

    'Delegates for the update event
    Public Delegate Sub xDepartmentUpdateEventHandler(ByVal sender As Object, ByVal e As xDepartmentEventArgs)

    ''' <summary>
    ''' An event on the xDepartment table
    ''' </summary>
    Public Event xDepartmentUpdated As xDepartmentUpdateEventHandler

    ''' <summary>
    ''' Raised only when at least one handler is attached.
    ''' </summary>
    Private Sub OnxDepartmentUpdated(ByVal e As xDepartmentEventArgs)

        If Not xDepartmentUpdatedEvent Is Nothing Then
            RaiseEvent xDepartmentUpdated(Me, e)
        End If

    End Sub

    ''' <summary>
    ''' An event on the xDepartment table
    ''' </summary>
    Public Event xDepartmentUpdating As xDepartmentUpdateEventHandler

    Private Sub OnxDepartmentUpdating(ByVal e As xDepartmentEventArgs)
        If Not xDepartmentUpdatingEvent Is Nothing Then
            RaiseEvent xDepartmentUpdating(Me, e)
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
        RcdFound108 = 0
        scmdbuf = ""
        recordCount = 0
        _Gxremove = False
        ' Fresh objects serve as placeholders. ReadRowXdepartment overwrites them before any
        ' comparison runs.
        m__DepartmentNameOriginal = New Object()
        m__DepartmentCodeOriginal = New Object()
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
    ''' Event data for xDepartmentUpdating and xDepartmentUpdated: the row being written and the
    ''' statement type. For deletes the row is the clone of the original values.
    ''' </summary>
    Public Class xDepartmentEventArgs
        Inherits System.EventArgs

        Private m_statementType As System.Data.StatementType

        Private m_dataRow As xDepartmentDataSet.xDepartmentRow

        Public Sub New(ByVal row As xDepartmentDataSet.xDepartmentRow, ByVal statementType As System.Data.StatementType)
            MyBase.New()
            m_dataRow = row
            m_statementType = statementType
        End Sub

        Public ReadOnly Property StatementType() As System.Data.StatementType
            Get
                Return m_statementType
            End Get
        End Property

        Public Property Row() As xDepartmentDataSet.xDepartmentRow
            Get
                Return m_dataRow
            End Get
            Set(ByVal Value As xDepartmentDataSet.xDepartmentRow)
                m_dataRow = Value
            End Set
        End Property

    End Class

    <Serializable()> _
    Public Class xDepartmentNotFoundException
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
    Public Class xDepartmentDataLockedException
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
    Public Class xDepartmentDataChangedException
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
    Public Class eaAssetInvalidDeleteException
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

    <Serializable()> _
    Public Class xContactsInvalidDeleteException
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
