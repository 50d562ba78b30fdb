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
''' Data adapter for the xPrivileges table (one privilege per row), implementing IDataAdapter. Every
''' public call builds its own DataStore in InitializeMembers and disposes it in Cleanup. The
''' instance keeps per-call state in fields (rowxPrivileges, Gx_mode, the captured originals), so
''' one instance must not run two calls at once.
''' </summary>
Public Class xPrivilegesDataAdapter
    Implements System.Data.IDataAdapter
    Implements IxPrivilegesDataAdapter

#Region "class members"

    'data sets for result of select statements
    Private xPrivilegesSet As xPrivilegesDataSet

    'member variables
    Private daCurrentTransaction As IDbTransaction

    Private rowxPrivileges As xPrivilegesDataSet.xPrivilegesRow

    'array containing parameters of fill method
    Private fillDataParameters As DbParameter()

    'command strings
    Private ReadOnly m_SelectString109 As String

    'member variables
    Private RcdFound109 As Short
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

    Private cmxPrivilegesSelect1 As ReadWriteCommand
    Private xPrivilegesSelect1 As IDataReader

    Private cmxPrivilegesSelect2 As ReadWriteCommand
    Private xPrivilegesSelect2 As IDataReader

    Private Gx_mode As System.Data.StatementType
    Private sMode109 As System.Data.StatementType

    Private m__PrivilegeDescriptionOriginal As Object
    Private m__PrivilegeLevelOriginal As Object

#End Region

#Region "constructor"
    Public Sub New()
        MyBase.New()
        ' This column order fixes the reader indexes used in ScanLoadXprivileges: PrivilegeID at 0
        ' through PrivilegeLevel at 2.
        m_SelectString109 = "TM1.[PrivilegeID], TM1.[PrivilegeDescription], TM1.[PrivilegeLevel]"

    End Sub

    Private Sub InitializeMembers()
        xPrivilegesSet = New xPrivilegesDataSet()
        Initialize()
        ' A new DataStore is built for every call, and Cleanup disposes it, so no connection
        ' outlives a public method.
        dsDefault = New DataStore(New SqlServer2005Handler(), "System.Data.SqlClient", Configuration.ConnectionString, DeklaritTransaction.TransactionSlotName)
    End Sub

#End Region

    Public Property Transaction() As System.Data.IDbTransaction Implements IxPrivilegesDataAdapter.Transaction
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
    Public Property MissingMappingAction() As System.Data.MissingMappingAction Implements IDataAdapter.MissingMappingAction, IxPrivilegesDataAdapter.MissingMappingAction
        Get
            Return System.Data.MissingMappingAction.Passthrough
        End Get
        Set(ByVal Value As System.Data.MissingMappingAction)

        End Set
    End Property

    ''' <summary>
    ''' Always Ignore, and the setter discards its value.
    ''' </summary>
    Public Property MissingSchemaAction() As System.Data.MissingSchemaAction Implements IDataAdapter.MissingSchemaAction, IxPrivilegesDataAdapter.MissingSchemaAction
        Get
            Return System.Data.MissingSchemaAction.Ignore
        End Get
        Set(ByVal Value As System.Data.MissingSchemaAction)

        End Set
    End Property

    ''' <summary>
    ''' A new empty collection is returned on every call, so mappings added to it are not kept.
    ''' </summary>
    Public ReadOnly Property TableMappings() As System.Data.ITableMappingCollection Implements IDataAdapter.TableMappings, IxPrivilegesDataAdapter.TableMappings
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
    Public Overridable Function FillSchema(ByVal dataSet As DataSet, ByVal schemaType As System.Data.SchemaType) As System.Data.DataTable() Implements System.Data.IDataAdapter.FillSchema, IxPrivilegesDataAdapter.FillSchema

        Dim tables(dataSet.Tables.Count - 1) As System.Data.DataTable

        dataSet.Tables.CopyTo(tables, 0)

        Return tables

    End Function

#Region "Fill"

    ''' <summary>
    ''' PrivilegeID must be present and convertible to Int64. DBNull makes the conversion throw
    ''' InvalidCastException.
    ''' </summary>
    Public Overridable Function Fill(ByVal dataSet As xPrivilegesDataSet, ByVal dataRecord As System.Data.IDataRecord) As Integer Implements IxPrivilegesDataAdapter.Fill


        Return Fill(dataSet, CLng(dataRecord("PrivilegeID")))


    End Function

    ''' <summary>
    ''' PrivilegeID must be present and convertible to Int64. DBNull makes the conversion throw
    ''' InvalidCastException.
    ''' </summary>
    Public Overridable Function Fill(ByVal dataSet As xPrivilegesDataSet, ByVal dataRecord As System.Data.DataRow) As Integer Implements IxPrivilegesDataAdapter.Fill


        Return Fill(dataSet, CLng(dataRecord("PrivilegeID")))


    End Function

    Public Overridable Function Fill(ByVal dataSet As xPrivilegesDataSet, ByVal privilegeID As Int64) As Integer Implements IxPrivilegesDataAdapter.Fill


        If Not FillByPrivilegeID(dataSet, privilegeID) Then
            ' When nothing is found, this overload throws. FillByPrivilegeID returns False instead.
            Throw New xPrivilegesNotFoundException(String.Format(CultureInfo.InvariantCulture, resourceManager.GetString("inex"), New String() {resourceManagerTables.GetString("xPrivileges")}))
        End If

        ' Always returns 0, not the number of rows loaded. The other Fill methods do the same.
        Return 0

    End Function


    Public Overridable Function Fill(ByVal dataSet As xPrivilegesDataSet) As Integer Implements IxPrivilegesDataAdapter.Fill


        ' Once GetFillParameters has been called, this overload always loads the single row whose
        ' key is in the parameters' Value, and it throws xPrivilegesNotFoundException when there is
        ' none.
        If (Not (fillDataParameters) Is Nothing) Then
            Return Fill(dataSet, Int64.Parse(fillDataParameters(0).Value.ToString()))
        End If

        Try

            InitializeMembers()

            connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)
            xPrivilegesSet = dataSet

            LoadChildXprivileges(0, -1)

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
    Public Overridable Function FillByPrivilegeID(ByVal dataSet As xPrivilegesDataSet, ByVal privilegeID As Int64) As Boolean Implements IxPrivilegesDataAdapter.FillByPrivilegeID


        InitializeMembers()

        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)
        xPrivilegesSet = dataSet

        ' The unattached row carries the key that ScanByPrivilegeID binds as its parameter. The
        ' first result record then overwrites it and it is added to the table.
        rowxPrivileges = xPrivilegesSet.xPrivileges.NewxPrivilegesRow
        rowxPrivileges.PrivilegeID = privilegeID

        Try
            LoadByPrivilegeID(0, -1)

            dataSet.AcceptChanges()
        Finally
            Cleanup()
        End Try

        If (RcdFound109 = 0) Then
            Return False
        End If

        Return True

    End Function

    ''' <summary>
    ''' The IDataAdapter entry point. A DataSet of another type is filled through a new
    ''' xPrivilegesDataSet that is then merged into it.
    ''' </summary>
    Public Overridable Function Fill(ByVal dataSet As System.Data.DataSet) As Integer Implements System.Data.IDataAdapter.Fill, IxPrivilegesDataAdapter.Fill

        xPrivilegesSet = TryCast(dataSet, xPrivilegesDataSet)

        If Not xPrivilegesSet Is Nothing Then
            Return Fill(xPrivilegesSet)
        Else
            xPrivilegesSet = New xPrivilegesDataSet()
            Fill(xPrivilegesSet)
            dataSet.Merge(xPrivilegesSet)
            Return 0
        End If

    End Function

    Public Overridable Function FillPage(ByVal dataSet As xPrivilegesDataSet, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer Implements IxPrivilegesDataAdapter.FillPage

        InitializeMembers()

        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)
        xPrivilegesSet = dataSet
        Try
            LoadChildXprivileges(startRow, maxRows)

            dataSet.AcceptChanges()
        Finally
            Cleanup()
        End Try

        Return 0

    End Function

    Public Overridable Function GetRecordCount() As Integer Implements IxPrivilegesDataAdapter.GetRecordCount


        Try

            InitializeMembers()
            GetRecordCount = GetInternalRecordCount()
        Finally
            Cleanup()
        End Try

    End Function


    Private Function GetInternalRecordCount() As Integer


        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)

        cmxPrivilegesSelect1 = connDefault.GetCommand("SELECT COUNT(*) FROM [xPrivileges] WITH (NOLOCK) ", False)

        xPrivilegesSelect1 = cmxPrivilegesSelect1.FetchData()

        If xPrivilegesSelect1.IsDBNull(0) Then
            recordCount = 0
        Else
            recordCount = xPrivilegesSelect1.GetInt32(0)
        End If

        xPrivilegesSelect1.Close()

        Return recordCount

    End Function
#End Region

    ''' <summary>
    ''' The array is created once per adapter and kept. Fill reads this same array, so setting Value
    ''' on its item switches Fill(xPrivilegesDataSet) to loading one row.
    ''' </summary>
    Public Overridable Function GetFillParameters() As System.Data.IDataParameter() Implements IDataAdapter.GetFillParameters, IxPrivilegesDataAdapter.GetFillParameters


        If (fillDataParameters Is Nothing) Then

            Dim bFact As DbProviderFactory = DbProviderFactories.GetFactory("System.Data.SqlClient")
            Dim param1 As DbParameter = bFact.CreateParameter()
            param1.ParameterName = "PrivilegeID"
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
    Public Overridable Function Update(ByVal dataSet As System.Data.DataSet) As Integer Implements System.Data.IDataAdapter.Update, IxPrivilegesDataAdapter.Update

        InitializeMembers()

        xPrivilegesSet = CType(dataSet, xPrivilegesDataSet)

        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)

        If Not xPrivilegesSet Is Nothing Then

            Try
                connDefault.BeginTransaction()

                For Each level0Row As xPrivilegesDataSet.xPrivilegesRow In xPrivilegesSet.xPrivileges
                    rowxPrivileges = CType(level0Row, xPrivilegesDataSet.xPrivilegesRow)
                    If Helpers.IsRowChanged(rowxPrivileges) Then
                        ReadRowXprivileges()
                        ' ReadRowXprivileges must run first: it sets Gx_mode, _Gxremove and the
                        ' captured originals that the write methods rely on.
                        If rowxPrivileges.RowState = DataRowState.Added Then
                            InsertXprivileges()
                        Else
                            If _Gxremove Then
                                Delete()
                            Else

                                UpdateXprivileges()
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

    Private Sub LoadRowXprivileges()

        AddRowXprivileges()

    End Sub

    Private Sub ReadRowXprivileges()


        ' Gx_mode decides whether the concurrency check runs and which statement type the Updating
        ' event reports.
        Gx_mode = Mode.FromRowState(rowxPrivileges.RowState)

        ' Reading the Original version of an Added row throws, so current values are captured for
        ' inserts. For Modified and Deleted rows, Original holds what was loaded, and
        ' CheckOptimisticConcurrencyXprivileges compares that with the database.
        If Not (rowxPrivileges.RowState = DataRowState.Added) Then
            m__PrivilegeDescriptionOriginal = rowxPrivileges("PrivilegeDescription", DataRowVersion.Original)
            m__PrivilegeLevelOriginal = rowxPrivileges("PrivilegeLevel", DataRowVersion.Original)
        Else
            m__PrivilegeDescriptionOriginal = rowxPrivileges("PrivilegeDescription")
            m__PrivilegeLevelOriginal = rowxPrivileges("PrivilegeLevel")
        End If

        ' This flag alone makes Update choose Delete for the row.
        _Gxremove = rowxPrivileges.RowState = DataRowState.Deleted


        ' Current values of a deleted row can't be read. From here on the clone built from its
        ' original values stands in for it, so Delete can read the key and event handlers get a
        ' readable row.
        If _Gxremove Then
            rowxPrivileges = CType(DataSetUtil.CloneOriginalDataRow(rowxPrivileges), xPrivilegesDataSet.xPrivilegesRow)
        End If


    End Sub

    Private Sub CheckOptimisticConcurrencyXprivileges()

        Dim cmxPrivilegesSelect3 As ReadWriteCommand
        Dim xPrivilegesSelect3 As IDataReader


        ' There is no stored row to compare for an insert, so the check does work only when Gx_mode
        ' isn't Insert.
        If Gx_mode <> StatementType.Insert Then

            ' UPDLOCK holds an update lock on the row until the transaction opened in Update ends.
            ' Another transaction therefore can't change the row between this comparison and the
            ' UPDATE or DELETE that follows.
            cmxPrivilegesSelect3 = connDefault.GetCommand("SELECT [PrivilegeID], [PrivilegeDescription], [PrivilegeLevel] " & "FROM [xPrivileges] WITH (UPDLOCK) " & "WHERE [PrivilegeID] = @PrivilegeID ", False)
            If cmxPrivilegesSelect3.IDbCommand.Parameters.Count = 0 Then
                cmxPrivilegesSelect3.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@PrivilegeID", System.Data.DbType.Int64))
            End If
            cmxPrivilegesSelect3.SetParameter(0, rowxPrivileges("PrivilegeID"))

            xPrivilegesSelect3 = cmxPrivilegesSelect3.FetchData()

            ' When the row can't be read under the lock, the save fails with
            ' xPrivilegesDataLockedException and Update rolls back the whole batch.
            If (cmxPrivilegesSelect3.Locked()) Then
                xPrivilegesSelect3.Close()
                Throw New xPrivilegesDataLockedException(String.Format(CultureInfo.InvariantCulture, resourceManager.GetString("lock"), New String() {resourceManagerTables.GetString("xPrivileges")}))
            End If

            ' Each column read back under UPDLOCK is compared with the value captured in
            ' ReadRowXprivileges. A row that no longer exists also counts as changed; OrElse stops
            ' before any column is read from a reader that has no current row.
            If Not cmxPrivilegesSelect3.HasMoreRows _
                OrElse Not StringUtil.ObjectStringEquals(m__PrivilegeDescriptionOriginal, dsDefault.Db.GetString(xPrivilegesSelect3, 1)) _
                OrElse Not (m__PrivilegeLevelOriginal).Equals(dsDefault.Db.GetInt32(xPrivilegesSelect3, 2)) Then
                xPrivilegesSelect3.Close()
                Throw New xPrivilegesDataChangedException(String.Format(CultureInfo.InvariantCulture, resourceManager.GetString("waschg"), New String() {resourceManagerTables.GetString("xPrivileges")}))
            End If

            xPrivilegesSelect3.Close()

        End If

    End Sub

    Private Sub InsertXprivileges()

        Dim insertstmt As ReadWriteCommand


        CheckOptimisticConcurrencyXprivileges()

        AfterConfirmXprivileges()

        ' PrivilegeID is left out of the column list because the server assigns it. The trailing
        ' SELECT SCOPE_IDENTITY() returns it in the same batch.
        insertstmt = connDefault.GetCommand("INSERT INTO [xPrivileges] " & "([PrivilegeDescription], [PrivilegeLevel]) " & "VALUES " & "(@PrivilegeDescription, @PrivilegeLevel); SELECT SCOPE_IDENTITY()", False)
        ' Parameters are added only when the command has none. SetParameter indexes follow this Add
        ' order.
        If insertstmt.IDbCommand.Parameters.Count = 0 Then
            insertstmt.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@PrivilegeDescription", System.Data.DbType.String, 50))
            insertstmt.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@PrivilegeLevel", System.Data.DbType.Int32))
        End If
        insertstmt.ErrorMask = insertstmt.ErrorMask Or ErrorMask.DuplicateKey
        insertstmt.SetParameter(0, rowxPrivileges("PrivilegeDescription"))
        insertstmt.SetParameter(1, rowxPrivileges("PrivilegeLevel"))

        Dim maxidReader As IDataReader


        maxidReader = insertstmt.FetchData()

        If Not insertstmt.DupKey Then
            ' SCOPE_IDENTITY() returns a numeric value, so it is read as Decimal and converted. For
            ' inserts, rowxPrivileges is the row in the caller's dataset, so the caller sees the new
            ' key after Update.
            rowxPrivileges.PrivilegeID = Convert.ToInt64(maxidReader.GetDecimal(0))
            maxidReader.Close()
        End If

        If insertstmt.DupKey Then
            maxidReader.Close()
            Throw New ConstraintException(String.Format(CultureInfo.InvariantCulture, "Duplicate key in {0}", resourceManagerTables.GetString("xPrivileges")))
        End If

        OnxPrivilegesUpdated(New xPrivilegesEventArgs(rowxPrivileges, StatementType.Insert))

        EndLevelXprivileges()

    End Sub

    Private Sub UpdateXprivileges()

        Dim updatestmt As ReadWriteCommand


        CheckOptimisticConcurrencyXprivileges()

        AfterConfirmXprivileges()

        updatestmt = connDefault.GetCommand("UPDATE [xPrivileges] " & "SET [PrivilegeDescription]=@PrivilegeDescription, [PrivilegeLevel]=@PrivilegeLevel " & " WHERE [PrivilegeID] = @PrivilegeID", False)
        If updatestmt.IDbCommand.Parameters.Count = 0 Then
            updatestmt.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@PrivilegeDescription", System.Data.DbType.String, 50))
            updatestmt.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@PrivilegeLevel", System.Data.DbType.Int32))
            ' The key is added last to match the WHERE clause.
            updatestmt.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@PrivilegeID", System.Data.DbType.Int64))
        End If

        updatestmt.SetParameter(0, rowxPrivileges("PrivilegeDescription"))
        updatestmt.SetParameter(1, rowxPrivileges("PrivilegeLevel"))
        updatestmt.SetParameter(2, rowxPrivileges("PrivilegeID"))
        updatestmt.ExecuteStmt()

        OnxPrivilegesUpdated(New xPrivilegesEventArgs(rowxPrivileges, StatementType.Update))

        EndLevelXprivileges()

    End Sub

    Private Sub Delete()


        ' Delete mode makes the concurrency check run, since it skips only Insert, and lets Updating
        ' handlers see StatementType.Delete.
        Gx_mode = StatementType.Delete
        CheckOptimisticConcurrencyXprivileges()

        AfterConfirmXprivileges()

        Dim delstmt As ReadWriteCommand


        delstmt = connDefault.GetCommand("DELETE FROM [xPrivileges]  WHERE [PrivilegeID] = @PrivilegeID", False)
        If delstmt.IDbCommand.Parameters.Count = 0 Then
            delstmt.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@PrivilegeID", System.Data.DbType.Int64))
        End If
        delstmt.ErrorMask = delstmt.ErrorMask Or ErrorMask.FkReferenced
        delstmt.SetParameter(0, rowxPrivileges("PrivilegeID"))
        delstmt.ExecuteStmt()


        If delstmt.ForeignKeyError Then
            CheckDeleteErrorsXprivileges()
        End If

        ' For deletes, handlers receive the clone holding the original values.
        OnxPrivilegesUpdated(New xPrivilegesEventArgs(rowxPrivileges, StatementType.Delete))
        ' This marks the clone from ReadRowXprivileges, not the row in the caller's dataset.
        rowxPrivileges.Delete()


        sMode109 = Gx_mode
        Gx_mode = StatementType.Delete
        EndLevelXprivileges()

        Gx_mode = sMode109


    End Sub

    ''' <summary>
    ''' Runs only after the DELETE reported a foreign key error. It checks the dependent table in a
    ''' fixed order and throws the exception for the first one that still holds a row with this
    ''' PrivilegeID. TOP 1 is used because only existence matters. When none has such a row, the
    ''' method returns without throwing.
    ''' </summary>
    Private Sub CheckDeleteErrorsXprivileges()

        Dim cmxPrivilegesSelect4 As ReadWriteCommand
        Dim xPrivilegesSelect4 As IDataReader


        cmxPrivilegesSelect4 = connDefault.GetCommand("SELECT TOP 1 [UserID] " & "FROM [xUsers] WITH (NOLOCK) " & "WHERE [PrivilegeID] = @PrivilegeID ", False)
        If cmxPrivilegesSelect4.IDbCommand.Parameters.Count = 0 Then
            cmxPrivilegesSelect4.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@PrivilegeID", System.Data.DbType.Int64))
        End If
        cmxPrivilegesSelect4.SetParameter(0, rowxPrivileges("PrivilegeID"))

        xPrivilegesSelect4 = cmxPrivilegesSelect4.FetchData()

        If cmxPrivilegesSelect4.HasMoreRows Then
            xPrivilegesSelect4.Close()
            Throw New xUsersInvalidDeleteException(String.Format(resourceManager.GetString("del"), "xUsers"))
        End If

        xPrivilegesSelect4.Close()


    End Sub

    Private Sub EndLevelXprivileges()
        ' Resets IsModified after each row is written.
        IsModified = 0
    End Sub

    Private Sub ScanByPrivilegeID(ByVal startRow As Integer, ByVal maxRows As Integer)


        m_WhereString = " WHERE TM1.[PrivilegeID] = @PrivilegeID"

        ' Paging rule shared by every Scan method. A negative maxRows reads all matching rows. With
        ' startRow 0, TOP maxRows is used. Otherwise ROW_NUMBER, which counts from 1, selects the
        ' window, so startRow is a 0-based offset: startRow 20 and maxRows 10 give rows 21 to 30.
        ' All three forms order by the key, so pages stay stable for a given set of rows.
        If Not maxRows < 0 Then
            If startRow = 0 Then
                scmdbuf = "SELECT TOP " & maxRows.ToString & "  " & m_SelectString109 & "  FROM [xPrivileges] TM1 WITH (NOLOCK)" & m_WhereString & " ORDER BY TM1.[PrivilegeID]"
            Else
                scmdbuf = " SELECT * FROM ( SELECT  " & m_SelectString109 & ", ROW_NUMBER() OVER  (  ORDER BY TM1.[PrivilegeID] ) AS DK_PAGENUM " & "  FROM [xPrivileges] TM1 WITH (NOLOCK) " & m_WhereString & " ) AS DK_PAGE WHERE DK_PAGENUM BETWEEN " & (startRow + 1).ToString() & " AND " & (startRow + maxRows).ToString()
            End If

        Else
            scmdbuf = "SELECT " & m_SelectString109 & " FROM [xPrivileges] TM1 WITH (NOLOCK)" & m_WhereString & " ORDER BY TM1.[PrivilegeID] "
        End If

        cmxPrivilegesSelect2 = connDefault.GetCommand(scmdbuf, False)
        If cmxPrivilegesSelect2.IDbCommand.Parameters.Count = 0 Then
            cmxPrivilegesSelect2.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@PrivilegeID", System.Data.DbType.Int64))
        End If
        cmxPrivilegesSelect2.SetParameter(0, rowxPrivileges("PrivilegeID"))

        xPrivilegesSelect2 = cmxPrivilegesSelect2.FetchData()


        RcdFound109 = 0

        ScanLoadXprivileges()

        LoadDataXprivileges(maxRows)

    End Sub

    Private Sub ScanStartXprivileges(ByVal startRow As Integer, ByVal maxRows As Integer)


        m_WhereString = ""

        ' Same paging rule as ScanByPrivilegeID. With no WHERE clause, every row is a candidate.
        If Not maxRows < 0 Then
            If startRow = 0 Then
                scmdbuf = "SELECT TOP " & maxRows.ToString & "  " & m_SelectString109 & "  FROM [xPrivileges] TM1 WITH (NOLOCK)" & m_WhereString & " ORDER BY TM1.[PrivilegeID]"
            Else
                scmdbuf = " SELECT * FROM ( SELECT  " & m_SelectString109 & ", ROW_NUMBER() OVER  (  ORDER BY TM1.[PrivilegeID] ) AS DK_PAGENUM " & "  FROM [xPrivileges] TM1 WITH (NOLOCK) " & m_WhereString & " ) AS DK_PAGE WHERE DK_PAGENUM BETWEEN " & (startRow + 1).ToString() & " AND " & (startRow + maxRows).ToString()
            End If

        Else
            scmdbuf = "SELECT " & m_SelectString109 & " FROM [xPrivileges] TM1 WITH (NOLOCK)" & m_WhereString & " ORDER BY TM1.[PrivilegeID] "
        End If

        cmxPrivilegesSelect2 = connDefault.GetCommand(scmdbuf, False)

        xPrivilegesSelect2 = cmxPrivilegesSelect2.FetchData()


        RcdFound109 = 0

        ScanLoadXprivileges()

        LoadDataXprivileges(maxRows)

    End Sub

    Private Sub ScanNextXprivileges()

        ' HasMoreRows follows Read, so ScanLoadXprivileges sees the end of the reader.
        cmxPrivilegesSelect2.HasMoreRows = xPrivilegesSelect2.Read()


        RcdFound109 = 0

        ScanLoadXprivileges()

    End Sub

    Private Sub ScanLoadXprivileges()
        ' Rows are loaded in Select mode. Update sets the mode again per row through
        ' ReadRowXprivileges.
        Gx_mode = StatementType.Select
        If cmxPrivilegesSelect2.HasMoreRows Then
            RcdFound109 = 1

            ' The reader indexes follow m_SelectString109.
            rowxPrivileges("PrivilegeID") = dsDefault.Db.GetInt64(xPrivilegesSelect2, 0)
            rowxPrivileges("PrivilegeDescription") = dsDefault.Db.GetString(xPrivilegesSelect2, 1)
            rowxPrivileges("PrivilegeLevel") = dsDefault.Db.GetInt32(xPrivilegesSelect2, 2)
        End If

    End Sub

    Private Sub ScanEndXprivileges()

        xPrivilegesSelect2.Close()

    End Sub

    ''' <summary>
    ''' Raised after the concurrency check and before the SQL runs. A handler that throws stops the
    ''' write, and Update rolls back the batch.
    ''' </summary>
    Private Sub AfterConfirmXprivileges()
        OnxPrivilegesUpdating(New xPrivilegesEventArgs(rowxPrivileges, Gx_mode))
    End Sub

#End Region

#End Region

#End Region

    Private Sub CreateNewRowXprivileges()


        rowxPrivileges = xPrivilegesSet.xPrivileges.NewxPrivilegesRow()

    End Sub

    Private Sub LoadChildXprivileges(ByVal startRow As Integer, ByVal maxRows As Integer)

        CreateNewRowXprivileges()

        'disable dataset constraints
        Dim enforce As Boolean = xPrivilegesSet.EnforceConstraints

        'load data
        xPrivilegesSet.xPrivileges.BeginLoadData()
        ' BeginLoadData suspends notifications, index upkeep and constraints while rows are added.
        ' EndLoadData checks them again and can throw ConstraintException. EnforceConstraints is put
        ' back to its value from before the load.
        ScanStartXprivileges(startRow, maxRows)
        xPrivilegesSet.xPrivileges.EndLoadData()

        'restore constraints
        xPrivilegesSet.EnforceConstraints = enforce

    End Sub

    Private Sub LoadDataXprivileges(ByVal maxRows As Integer)


        'check if result set is empty
        Dim resultSetEmpty As Integer
        resultSetEmpty = 0

        If Not RcdFound109 = 0 Then
            ' The Scan method already loaded the first record into this row. Loading it again reads
            ' the same reader position into the same row.
            ScanLoadXprivileges()
            ' The loop stops at the end of the reader or once the count reaches maxRows. With
            ' maxRows -1 the count never equals it, so every row is read.
            Do While ((Not (RcdFound109 = 0)) AndAlso Not (resultSetEmpty = maxRows))
                resultSetEmpty = resultSetEmpty + 1
                ' The filled row is added, and then a fresh unattached row takes the next record.
                LoadRowXprivileges()

                CreateNewRowXprivileges()
                ScanNextXprivileges()
            Loop
        End If


        'try to restore current row

        If resultSetEmpty > 0 Then
            ' RcdFound109 ends at 1 when at least one row was added and at 0 otherwise.
            ' FillByPrivilegeID returns its result from this value.
            RcdFound109 = 1
        End If

        ScanEndXprivileges()

        If xPrivilegesSet.xPrivileges.Count > 0 Then
            rowxPrivileges = xPrivilegesSet.xPrivileges(xPrivilegesSet.xPrivileges.Count - 1)
        End If

    End Sub

    Private Sub LoadByPrivilegeID(ByVal startRow As Integer, ByVal maxRows As Integer)

        'disable dataset constraints
        Dim enforce As Boolean = xPrivilegesSet.EnforceConstraints

        'load data
        xPrivilegesSet.xPrivileges.BeginLoadData()
        ScanByPrivilegeID(startRow, maxRows)
        xPrivilegesSet.xPrivileges.EndLoadData()

        'restore constraints
        xPrivilegesSet.EnforceConstraints = enforce


        'try to restore current row
        If xPrivilegesSet.xPrivileges.Count > 0 Then
            rowxPrivileges = xPrivilegesSet.xPrivileges(xPrivilegesSet.xPrivileges.Count - 1)
        End If

    End Sub

    Private Sub AddRowXprivileges()

        xPrivilegesSet.xPrivileges.AddxPrivilegesRow(rowxPrivileges)

    End Sub

#Region "Events"

    'Delegates for the update event
    Public Delegate Sub xPrivilegesUpdateEventHandler(ByVal sender As Object, ByVal e As xPrivilegesEventArgs)

    ''' <summary>
    ''' An event on the xPrivileges table
    ''' </summary>
    Public Event xPrivilegesUpdated As xPrivilegesUpdateEventHandler

    ''' <summary>
    ''' Raised only when at least one handler is attached.
    ''' </summary>
    Private Sub OnxPrivilegesUpdated(ByVal e As xPrivilegesEventArgs)

        If Not xPrivilegesUpdatedEvent Is Nothing Then
            RaiseEvent xPrivilegesUpdated(Me, e)
        End If

    End Sub

    ''' <summary>
    ''' An event on the xPrivileges table
    ''' </summary>
    Public Event xPrivilegesUpdating As xPrivilegesUpdateEventHandler

    Private Sub OnxPrivilegesUpdating(ByVal e As xPrivilegesEventArgs)
        If Not xPrivilegesUpdatingEvent Is Nothing Then
            RaiseEvent xPrivilegesUpdating(Me, e)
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
        RcdFound109 = 0
        scmdbuf = ""
        recordCount = 0
        _Gxremove = False
        ' Fresh objects serve as placeholders. ReadRowXprivileges overwrites them before any
        ' comparison runs.
        m__PrivilegeDescriptionOriginal = New Object()
        m__PrivilegeLevelOriginal = New Object()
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
    ''' Event data for xPrivilegesUpdating and xPrivilegesUpdated: the row being written and the
    ''' statement type. For deletes the row is the clone of the original values.
    ''' </summary>
    Public Class xPrivilegesEventArgs
        Inherits System.EventArgs

        Private m_statementType As System.Data.StatementType

        Private m_dataRow As xPrivilegesDataSet.xPrivilegesRow

        Public Sub New(ByVal row As xPrivilegesDataSet.xPrivilegesRow, ByVal statementType As System.Data.StatementType)
            MyBase.New()
            m_dataRow = row
            m_statementType = statementType
        End Sub

        Public ReadOnly Property StatementType() As System.Data.StatementType
            Get
                Return m_statementType
            End Get
        End Property

        Public Property Row() As xPrivilegesDataSet.xPrivilegesRow
            Get
                Return m_dataRow
            End Get
            Set(ByVal Value As xPrivilegesDataSet.xPrivilegesRow)
                m_dataRow = Value
            End Set
        End Property

    End Class

    <Serializable()> _
    Public Class xPrivilegesNotFoundException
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
    Public Class xPrivilegesDataLockedException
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
    Public Class xPrivilegesDataChangedException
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
    Public Class xUsersInvalidDeleteException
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
