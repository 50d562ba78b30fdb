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
''' Data adapter for the xConfigurations table (one configuration per row), implementing
''' IDataAdapter. Every public call builds its own DataStore in InitializeMembers and disposes it in
''' Cleanup. The instance keeps per-call state in fields (rowxConfigurations, Gx_mode, the captured
''' originals), so one instance must not run two calls at once.
''' </summary>
Public Class xConfigurationsDataAdapter
    Implements System.Data.IDataAdapter
    Implements IxConfigurationsDataAdapter

#Region "class members"

    'data sets for result of select statements
    Private xConfigurationsSet As xConfigurationsDataSet

    'member variables
    Private daCurrentTransaction As IDbTransaction

    Private rowxConfigurations As xConfigurationsDataSet.xConfigurationsRow

    'array containing parameters of fill method
    Private fillDataParameters As DbParameter()

    'command strings
    Private ReadOnly m_SelectString105 As String

    'member variables
    Private RcdFound105 As Short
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

    Private cmxConfigurationsSelect1 As ReadWriteCommand
    Private xConfigurationsSelect1 As IDataReader

    Private cmxConfigurationsSelect2 As ReadWriteCommand
    Private xConfigurationsSelect2 As IDataReader

    Private Gx_mode As System.Data.StatementType
    Private sMode105 As System.Data.StatementType

    Private m__ConfigurationValueOriginal As Object

#End Region

#Region "constructor"
    Public Sub New()
        MyBase.New()
        ' This column order fixes the reader indexes used in ScanLoadXconfigurations:
        ' ConfigurationKey at 0 through ConfigurationValue at 2.
        m_SelectString105 = "TM1.[ConfigurationKey], TM1.[ConfigurationPC], TM1.[ConfigurationValue]"

    End Sub

    Private Sub InitializeMembers()
        xConfigurationsSet = New xConfigurationsDataSet()
        Initialize()
        ' A new DataStore is built for every call, and Cleanup disposes it, so no connection
        ' outlives a public method.
        dsDefault = New DataStore(New SqlServer2005Handler(), "System.Data.SqlClient", Configuration.ConnectionString, DeklaritTransaction.TransactionSlotName)
    End Sub

#End Region

    Public Property Transaction() As System.Data.IDbTransaction Implements IxConfigurationsDataAdapter.Transaction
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
    Public Property MissingMappingAction() As System.Data.MissingMappingAction Implements IDataAdapter.MissingMappingAction, IxConfigurationsDataAdapter.MissingMappingAction
        Get
            Return System.Data.MissingMappingAction.Passthrough
        End Get
        Set(ByVal Value As System.Data.MissingMappingAction)

        End Set
    End Property

    ''' <summary>
    ''' Always Ignore, and the setter discards its value.
    ''' </summary>
    Public Property MissingSchemaAction() As System.Data.MissingSchemaAction Implements IDataAdapter.MissingSchemaAction, IxConfigurationsDataAdapter.MissingSchemaAction
        Get
            Return System.Data.MissingSchemaAction.Ignore
        End Get
        Set(ByVal Value As System.Data.MissingSchemaAction)

        End Set
    End Property

    ''' <summary>
    ''' A new empty collection is returned on every call, so mappings added to it are not kept.
    ''' </summary>
    Public ReadOnly Property TableMappings() As System.Data.ITableMappingCollection Implements IDataAdapter.TableMappings, IxConfigurationsDataAdapter.TableMappings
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
    Public Overridable Function FillSchema(ByVal dataSet As DataSet, ByVal schemaType As System.Data.SchemaType) As System.Data.DataTable() Implements System.Data.IDataAdapter.FillSchema, IxConfigurationsDataAdapter.FillSchema

        Dim tables(dataSet.Tables.Count - 1) As System.Data.DataTable

        dataSet.Tables.CopyTo(tables, 0)

        Return tables

    End Function

#Region "Fill"

    ''' <summary>
    ''' ConfigurationKey and ConfigurationPC must be present. DBNull makes the conversion throw
    ''' InvalidCastException.
    ''' </summary>
    Public Overridable Function Fill(ByVal dataSet As xConfigurationsDataSet, ByVal dataRecord As System.Data.IDataRecord) As Integer Implements IxConfigurationsDataAdapter.Fill


        Return Fill(dataSet, CStr(dataRecord("ConfigurationKey")), CStr(dataRecord("ConfigurationPC")))


    End Function

    ''' <summary>
    ''' ConfigurationKey and ConfigurationPC must be present. DBNull makes the conversion throw
    ''' InvalidCastException.
    ''' </summary>
    Public Overridable Function Fill(ByVal dataSet As xConfigurationsDataSet, ByVal dataRecord As System.Data.DataRow) As Integer Implements IxConfigurationsDataAdapter.Fill


        Return Fill(dataSet, CStr(dataRecord("ConfigurationKey")), CStr(dataRecord("ConfigurationPC")))


    End Function

    Public Overridable Function Fill(ByVal dataSet As xConfigurationsDataSet, ByVal configurationKey As String, ByVal configurationPC As String) As Integer Implements IxConfigurationsDataAdapter.Fill


        If Not FillByConfigurationKeyConfigurationPC(dataSet, configurationKey, configurationPC) Then
            ' When nothing is found, this overload throws. FillByConfigurationKeyConfigurationPC
            ' returns False instead.
            Throw New xConfigurationsNotFoundException(String.Format(CultureInfo.InvariantCulture, resourceManager.GetString("inex"), New String() {resourceManagerTables.GetString("xConfigurations")}))
        End If

        ' Always returns 0, not the number of rows loaded. The other Fill methods do the same.
        Return 0

    End Function


    Public Overridable Function Fill(ByVal dataSet As xConfigurationsDataSet) As Integer Implements IxConfigurationsDataAdapter.Fill


        ' Once GetFillParameters has been called, this overload always loads the single row whose
        ' key is in the parameters' Value, and it throws xConfigurationsNotFoundException when there
        ' is none.
        If (Not (fillDataParameters) Is Nothing) Then
            Return Fill(dataSet, fillDataParameters(0).Value.ToString(), fillDataParameters(1).Value.ToString())
        End If

        Try

            InitializeMembers()

            connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)
            xConfigurationsSet = dataSet

            LoadChildXconfigurations(0, -1)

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
    Public Overridable Function FillByConfigurationKeyConfigurationPC(ByVal dataSet As xConfigurationsDataSet, ByVal configurationKey As String, ByVal configurationPC As String) As Boolean Implements IxConfigurationsDataAdapter.FillByConfigurationKeyConfigurationPC


        InitializeMembers()

        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)
        xConfigurationsSet = dataSet

        ' The unattached row carries the key that ScanByConfigurationKeyConfigurationPC binds as its
        ' parameter. The first result record then overwrites it and it is added to the table.
        rowxConfigurations = xConfigurationsSet.xConfigurations.NewxConfigurationsRow
        rowxConfigurations.ConfigurationKey = configurationKey
        rowxConfigurations.ConfigurationPC = configurationPC

        Try
            LoadByConfigurationKeyConfigurationPC(0, -1)

            dataSet.AcceptChanges()
        Finally
            Cleanup()
        End Try

        If (RcdFound105 = 0) Then
            Return False
        End If

        Return True

    End Function

    ''' <summary>
    ''' The IDataAdapter entry point. A DataSet of another type is filled through a new
    ''' xConfigurationsDataSet that is then merged into it.
    ''' </summary>
    Public Overridable Function Fill(ByVal dataSet As System.Data.DataSet) As Integer Implements System.Data.IDataAdapter.Fill, IxConfigurationsDataAdapter.Fill

        xConfigurationsSet = TryCast(dataSet, xConfigurationsDataSet)

        If Not xConfigurationsSet Is Nothing Then
            Return Fill(xConfigurationsSet)
        Else
            xConfigurationsSet = New xConfigurationsDataSet()
            Fill(xConfigurationsSet)
            dataSet.Merge(xConfigurationsSet)
            Return 0
        End If

    End Function

    Public Overridable Function FillPage(ByVal dataSet As xConfigurationsDataSet, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer Implements IxConfigurationsDataAdapter.FillPage

        InitializeMembers()

        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)
        xConfigurationsSet = dataSet
        Try
            LoadChildXconfigurations(startRow, maxRows)

            dataSet.AcceptChanges()
        Finally
            Cleanup()
        End Try

        Return 0

    End Function

    Public Overridable Function GetRecordCount() As Integer Implements IxConfigurationsDataAdapter.GetRecordCount


        Try

            InitializeMembers()
            GetRecordCount = GetInternalRecordCount()
        Finally
            Cleanup()
        End Try

    End Function


    Private Function GetInternalRecordCount() As Integer


        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)

        cmxConfigurationsSelect1 = connDefault.GetCommand("SELECT COUNT(*) FROM [xConfigurations] WITH (NOLOCK) ", False)

        xConfigurationsSelect1 = cmxConfigurationsSelect1.FetchData()

        If xConfigurationsSelect1.IsDBNull(0) Then
            recordCount = 0
        Else
            recordCount = xConfigurationsSelect1.GetInt32(0)
        End If

        xConfigurationsSelect1.Close()

        Return recordCount

    End Function
#End Region

    ''' <summary>
    ''' The array is created once per adapter and kept. Fill reads this same array, so setting Value
    ''' on its items switches Fill(xConfigurationsDataSet) to loading one row.
    ''' </summary>
    Public Overridable Function GetFillParameters() As System.Data.IDataParameter() Implements IDataAdapter.GetFillParameters, IxConfigurationsDataAdapter.GetFillParameters


        If (fillDataParameters Is Nothing) Then

            Dim bFact As DbProviderFactory = DbProviderFactories.GetFactory("System.Data.SqlClient")
            Dim param1 As DbParameter = bFact.CreateParameter()
            param1.ParameterName = "ConfigurationKey"
            param1.DbType = DbType.String
            Dim param2 As DbParameter = bFact.CreateParameter()
            param2.ParameterName = "ConfigurationPC"
            param2.DbType = DbType.String

            fillDataParameters = New DbParameter() {param1, param2}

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
    Public Overridable Function Update(ByVal dataSet As System.Data.DataSet) As Integer Implements System.Data.IDataAdapter.Update, IxConfigurationsDataAdapter.Update

        InitializeMembers()

        xConfigurationsSet = CType(dataSet, xConfigurationsDataSet)

        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)

        If Not xConfigurationsSet Is Nothing Then

            Try
                connDefault.BeginTransaction()

                For Each level0Row As xConfigurationsDataSet.xConfigurationsRow In xConfigurationsSet.xConfigurations
                    rowxConfigurations = CType(level0Row, xConfigurationsDataSet.xConfigurationsRow)
                    If Helpers.IsRowChanged(rowxConfigurations) Then
                        ReadRowXconfigurations()
                        ' ReadRowXconfigurations must run first: it sets Gx_mode, _Gxremove and the
                        ' captured originals that the write methods rely on.
                        If rowxConfigurations.RowState = DataRowState.Added Then
                            InsertXconfigurations()
                        Else
                            If _Gxremove Then
                                Delete()
                            Else

                                UpdateXconfigurations()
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

    Private Sub LoadRowXconfigurations()

        AddRowXconfigurations()

    End Sub

    Private Sub ReadRowXconfigurations()


        ' Gx_mode decides whether the concurrency check runs and which statement type the Updating
        ' event reports.
        Gx_mode = Mode.FromRowState(rowxConfigurations.RowState)

        ' Reading the Original version of an Added row throws, so current values are captured for
        ' inserts. For Modified and Deleted rows, Original holds what was loaded, and
        ' CheckOptimisticConcurrencyXconfigurations compares that with the database.
        If Not (rowxConfigurations.RowState = DataRowState.Added) Then
            m__ConfigurationValueOriginal = rowxConfigurations("ConfigurationValue", DataRowVersion.Original)
        Else
            m__ConfigurationValueOriginal = rowxConfigurations("ConfigurationValue")
        End If

        ' This flag alone makes Update choose Delete for the row.
        _Gxremove = rowxConfigurations.RowState = DataRowState.Deleted


        ' Current values of a deleted row can't be read. From here on the clone built from its
        ' original values stands in for it, so Delete can read the key and event handlers get a
        ' readable row.
        If _Gxremove Then
            rowxConfigurations = CType(DataSetUtil.CloneOriginalDataRow(rowxConfigurations), xConfigurationsDataSet.xConfigurationsRow)
        End If


    End Sub

    Private Sub CheckOptimisticConcurrencyXconfigurations()

        Dim cmxConfigurationsSelect3 As ReadWriteCommand
        Dim xConfigurationsSelect3 As IDataReader


        ' There is no stored row to compare for an insert, so the check does work only when Gx_mode
        ' isn't Insert.
        If Gx_mode <> StatementType.Insert Then

            ' UPDLOCK holds an update lock on the row until the transaction opened in Update ends.
            ' Another transaction therefore can't change the row between this comparison and the
            ' UPDATE or DELETE that follows.
            cmxConfigurationsSelect3 = connDefault.GetCommand("SELECT [ConfigurationKey], [ConfigurationPC], [ConfigurationValue] " & "FROM [xConfigurations] WITH (UPDLOCK) " & "WHERE [ConfigurationKey] = @ConfigurationKey AND [ConfigurationPC] = @ConfigurationPC ", False)
            If cmxConfigurationsSelect3.IDbCommand.Parameters.Count = 0 Then
                cmxConfigurationsSelect3.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@ConfigurationKey", System.Data.DbType.String, 50))
                cmxConfigurationsSelect3.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@ConfigurationPC", System.Data.DbType.String, 50))
            End If
            cmxConfigurationsSelect3.SetParameter(0, rowxConfigurations("ConfigurationKey"))
            cmxConfigurationsSelect3.SetParameter(1, rowxConfigurations("ConfigurationPC"))

            xConfigurationsSelect3 = cmxConfigurationsSelect3.FetchData()

            ' When the row can't be read under the lock, the save fails with
            ' xConfigurationsDataLockedException and Update rolls back the whole batch.
            If (cmxConfigurationsSelect3.Locked()) Then
                xConfigurationsSelect3.Close()
                Throw New xConfigurationsDataLockedException(String.Format(CultureInfo.InvariantCulture, resourceManager.GetString("lock"), New String() {resourceManagerTables.GetString("xConfigurations")}))
            End If

            ' Each column read back under UPDLOCK is compared with the value captured in
            ' ReadRowXconfigurations. A row that no longer exists also counts as changed; OrElse
            ' stops before any column is read from a reader that has no current row.
            If Not cmxConfigurationsSelect3.HasMoreRows _
                OrElse Not StringUtil.ObjectStringEquals(m__ConfigurationValueOriginal, dsDefault.Db.GetString(xConfigurationsSelect3, 2)) Then
                xConfigurationsSelect3.Close()
                Throw New xConfigurationsDataChangedException(String.Format(CultureInfo.InvariantCulture, resourceManager.GetString("waschg"), New String() {resourceManagerTables.GetString("xConfigurations")}))
            End If

            xConfigurationsSelect3.Close()

        End If

    End Sub

    Private Sub InsertXconfigurations()

        Dim insertstmt As ReadWriteCommand


        CheckOptimisticConcurrencyXconfigurations()

        AfterConfirmXconfigurations()

        ' The key is part of the row, so it is written with the other columns. A key that is already
        ' taken is a database error, which is thrown.
        insertstmt = connDefault.GetCommand("INSERT INTO [xConfigurations] " & "([ConfigurationKey], [ConfigurationPC], [ConfigurationValue]) " & "VALUES " & "(@ConfigurationKey, @ConfigurationPC, @ConfigurationValue)", False)
        ' Parameters are added only when the command has none. SetParameter indexes follow this Add
        ' order.
        If insertstmt.IDbCommand.Parameters.Count = 0 Then
            insertstmt.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@ConfigurationKey", System.Data.DbType.String, 50))
            insertstmt.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@ConfigurationPC", System.Data.DbType.String, 50))
            insertstmt.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@ConfigurationValue", System.Data.DbType.String, 250))
        End If
        insertstmt.SetParameter(0, rowxConfigurations("ConfigurationKey"))
        insertstmt.SetParameter(1, rowxConfigurations("ConfigurationPC"))
        insertstmt.SetParameter(2, rowxConfigurations("ConfigurationValue"))

        insertstmt.ExecuteStmt()

        OnxConfigurationsUpdated(New xConfigurationsEventArgs(rowxConfigurations, StatementType.Insert))

        EndLevelXconfigurations()

    End Sub

    Private Sub UpdateXconfigurations()

        Dim updatestmt As ReadWriteCommand


        CheckOptimisticConcurrencyXconfigurations()

        AfterConfirmXconfigurations()

        updatestmt = connDefault.GetCommand("UPDATE [xConfigurations] " & "SET [ConfigurationValue]=@ConfigurationValue " & " WHERE [ConfigurationKey] = @ConfigurationKey AND [ConfigurationPC] = @ConfigurationPC", False)
        If updatestmt.IDbCommand.Parameters.Count = 0 Then
            updatestmt.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@ConfigurationValue", System.Data.DbType.String, 250))
            ' The key is added last to match the WHERE clause.
            updatestmt.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@ConfigurationKey", System.Data.DbType.String, 50))
            updatestmt.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@ConfigurationPC", System.Data.DbType.String, 50))
        End If

        updatestmt.SetParameter(0, rowxConfigurations("ConfigurationValue"))
        updatestmt.SetParameter(1, rowxConfigurations("ConfigurationKey"))
        updatestmt.SetParameter(2, rowxConfigurations("ConfigurationPC"))
        updatestmt.ExecuteStmt()

        OnxConfigurationsUpdated(New xConfigurationsEventArgs(rowxConfigurations, StatementType.Update))

        EndLevelXconfigurations()

    End Sub

    Private Sub Delete()


        ' Delete mode makes the concurrency check run, since it skips only Insert, and lets Updating
        ' handlers see StatementType.Delete.
        Gx_mode = StatementType.Delete
        CheckOptimisticConcurrencyXconfigurations()

        AfterConfirmXconfigurations()

        Dim delstmt As ReadWriteCommand


        delstmt = connDefault.GetCommand("DELETE FROM [xConfigurations]  WHERE [ConfigurationKey] = @ConfigurationKey AND [ConfigurationPC] = @ConfigurationPC", False)
        If delstmt.IDbCommand.Parameters.Count = 0 Then
            delstmt.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@ConfigurationKey", System.Data.DbType.String, 50))
            delstmt.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@ConfigurationPC", System.Data.DbType.String, 50))
        End If
        delstmt.SetParameter(0, rowxConfigurations("ConfigurationKey"))
        delstmt.SetParameter(1, rowxConfigurations("ConfigurationPC"))
        delstmt.ExecuteStmt()

        ' For deletes, handlers receive the clone holding the original values.
        OnxConfigurationsUpdated(New xConfigurationsEventArgs(rowxConfigurations, StatementType.Delete))
        ' This marks the clone from ReadRowXconfigurations, not the row in the caller's dataset.
        rowxConfigurations.Delete()


        sMode105 = Gx_mode
        Gx_mode = StatementType.Delete
        EndLevelXconfigurations()

        Gx_mode = sMode105


    End Sub

    Private Sub EndLevelXconfigurations()
        ' Resets IsModified after each row is written.
        IsModified = 0
    End Sub

    Private Sub ScanByConfigurationKeyConfigurationPC(ByVal startRow As Integer, ByVal maxRows As Integer)


        m_WhereString = " WHERE TM1.[ConfigurationKey] = @ConfigurationKey AND TM1.[ConfigurationPC] = @ConfigurationPC"

        ' Paging rule shared by every Scan method. A negative maxRows reads all matching rows. With
        ' startRow 0, TOP maxRows is used. Otherwise ROW_NUMBER, which counts from 1, selects the
        ' window, so startRow is a 0-based offset: startRow 20 and maxRows 10 give rows 21 to 30.
        ' All three forms order by the key, so pages stay stable for a given set of rows.
        If Not maxRows < 0 Then
            If startRow = 0 Then
                scmdbuf = "SELECT TOP " & maxRows.ToString & "  " & m_SelectString105 & "  FROM [xConfigurations] TM1 WITH (NOLOCK)" & m_WhereString & " ORDER BY TM1.[ConfigurationKey], TM1.[ConfigurationPC]"
            Else
                scmdbuf = " SELECT * FROM ( SELECT  " & m_SelectString105 & ", ROW_NUMBER() OVER  (  ORDER BY TM1.[ConfigurationKey], TM1.[ConfigurationPC] ) AS DK_PAGENUM " & "  FROM [xConfigurations] TM1 WITH (NOLOCK) " & m_WhereString & " ) AS DK_PAGE WHERE DK_PAGENUM BETWEEN " & (startRow + 1).ToString() & " AND " & (startRow + maxRows).ToString()
            End If

        Else
            scmdbuf = "SELECT " & m_SelectString105 & " FROM [xConfigurations] TM1 WITH (NOLOCK)" & m_WhereString & " ORDER BY TM1.[ConfigurationKey], TM1.[ConfigurationPC] "
        End If

        cmxConfigurationsSelect2 = connDefault.GetCommand(scmdbuf, False)
        If cmxConfigurationsSelect2.IDbCommand.Parameters.Count = 0 Then
            cmxConfigurationsSelect2.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@ConfigurationKey", System.Data.DbType.String, 50))
            cmxConfigurationsSelect2.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@ConfigurationPC", System.Data.DbType.String, 50))
        End If
        cmxConfigurationsSelect2.SetParameter(0, rowxConfigurations("ConfigurationKey"))
        cmxConfigurationsSelect2.SetParameter(1, rowxConfigurations("ConfigurationPC"))

        xConfigurationsSelect2 = cmxConfigurationsSelect2.FetchData()


        RcdFound105 = 0

        ScanLoadXconfigurations()

        LoadDataXconfigurations(maxRows)

    End Sub

    Private Sub ScanStartXconfigurations(ByVal startRow As Integer, ByVal maxRows As Integer)


        m_WhereString = ""

        ' Same paging rule as ScanByConfigurationKeyConfigurationPC. With no WHERE clause, every row
        ' is a candidate.
        If Not maxRows < 0 Then
            If startRow = 0 Then
                scmdbuf = "SELECT TOP " & maxRows.ToString & "  " & m_SelectString105 & "  FROM [xConfigurations] TM1 WITH (NOLOCK)" & m_WhereString & " ORDER BY TM1.[ConfigurationKey], TM1.[ConfigurationPC]"
            Else
                scmdbuf = " SELECT * FROM ( SELECT  " & m_SelectString105 & ", ROW_NUMBER() OVER  (  ORDER BY TM1.[ConfigurationKey], TM1.[ConfigurationPC] ) AS DK_PAGENUM " & "  FROM [xConfigurations] TM1 WITH (NOLOCK) " & m_WhereString & " ) AS DK_PAGE WHERE DK_PAGENUM BETWEEN " & (startRow + 1).ToString() & " AND " & (startRow + maxRows).ToString()
            End If

        Else
            scmdbuf = "SELECT " & m_SelectString105 & " FROM [xConfigurations] TM1 WITH (NOLOCK)" & m_WhereString & " ORDER BY TM1.[ConfigurationKey], TM1.[ConfigurationPC] "
        End If

        cmxConfigurationsSelect2 = connDefault.GetCommand(scmdbuf, False)

        xConfigurationsSelect2 = cmxConfigurationsSelect2.FetchData()


        RcdFound105 = 0

        ScanLoadXconfigurations()

        LoadDataXconfigurations(maxRows)

    End Sub

    Private Sub ScanNextXconfigurations()

        ' HasMoreRows follows Read, so ScanLoadXconfigurations sees the end of the reader.
        cmxConfigurationsSelect2.HasMoreRows = xConfigurationsSelect2.Read()


        RcdFound105 = 0

        ScanLoadXconfigurations()

    End Sub

    Private Sub ScanLoadXconfigurations()
        ' Rows are loaded in Select mode. Update sets the mode again per row through
        ' ReadRowXconfigurations.
        Gx_mode = StatementType.Select
        If cmxConfigurationsSelect2.HasMoreRows Then
            RcdFound105 = 1

            ' The reader indexes follow m_SelectString105.
            rowxConfigurations("ConfigurationKey") = dsDefault.Db.GetString(xConfigurationsSelect2, 0)
            rowxConfigurations("ConfigurationPC") = dsDefault.Db.GetString(xConfigurationsSelect2, 1)
            rowxConfigurations("ConfigurationValue") = dsDefault.Db.GetString(xConfigurationsSelect2, 2)
        End If

    End Sub

    Private Sub ScanEndXconfigurations()

        xConfigurationsSelect2.Close()

    End Sub

    ''' <summary>
    ''' Raised after the concurrency check and before the SQL runs. A handler that throws stops the
    ''' write, and Update rolls back the batch.
    ''' </summary>
    Private Sub AfterConfirmXconfigurations()
        OnxConfigurationsUpdating(New xConfigurationsEventArgs(rowxConfigurations, Gx_mode))
    End Sub

#End Region

#End Region

#End Region

    Private Sub CreateNewRowXconfigurations()


        rowxConfigurations = xConfigurationsSet.xConfigurations.NewxConfigurationsRow()

    End Sub

    Private Sub LoadChildXconfigurations(ByVal startRow As Integer, ByVal maxRows As Integer)

        CreateNewRowXconfigurations()

        'disable dataset constraints
        Dim enforce As Boolean = xConfigurationsSet.EnforceConstraints

        'load data
        xConfigurationsSet.xConfigurations.BeginLoadData()
        ' BeginLoadData suspends notifications, index upkeep and constraints while rows are added.
        ' EndLoadData checks them again and can throw ConstraintException. EnforceConstraints is put
        ' back to its value from before the load.
        ScanStartXconfigurations(startRow, maxRows)
        xConfigurationsSet.xConfigurations.EndLoadData()

        'restore constraints
        xConfigurationsSet.EnforceConstraints = enforce

    End Sub

    Private Sub LoadDataXconfigurations(ByVal maxRows As Integer)


        'check if result set is empty
        Dim resultSetEmpty As Integer
        resultSetEmpty = 0

        If Not RcdFound105 = 0 Then
            ' The Scan method already loaded the first record into this row. Loading it again reads
            ' the same reader position into the same row.
            ScanLoadXconfigurations()
            ' The loop stops at the end of the reader or once the count reaches maxRows. With
            ' maxRows -1 the count never equals it, so every row is read.
            Do While ((Not (RcdFound105 = 0)) AndAlso Not (resultSetEmpty = maxRows))
                resultSetEmpty = resultSetEmpty + 1
                ' The filled row is added, and then a fresh unattached row takes the next record.
                LoadRowXconfigurations()

                CreateNewRowXconfigurations()
                ScanNextXconfigurations()
            Loop
        End If


        'try to restore current row

        If resultSetEmpty > 0 Then
            ' RcdFound105 ends at 1 when at least one row was added and at 0 otherwise.
            ' FillByConfigurationKeyConfigurationPC returns its result from this value.
            RcdFound105 = 1
        End If

        ScanEndXconfigurations()

        If xConfigurationsSet.xConfigurations.Count > 0 Then
            rowxConfigurations = xConfigurationsSet.xConfigurations(xConfigurationsSet.xConfigurations.Count - 1)
        End If

    End Sub

    Private Sub LoadByConfigurationKeyConfigurationPC(ByVal startRow As Integer, ByVal maxRows As Integer)

        'disable dataset constraints
        Dim enforce As Boolean = xConfigurationsSet.EnforceConstraints

        'load data
        xConfigurationsSet.xConfigurations.BeginLoadData()
        ScanByConfigurationKeyConfigurationPC(startRow, maxRows)
        xConfigurationsSet.xConfigurations.EndLoadData()

        'restore constraints
        xConfigurationsSet.EnforceConstraints = enforce


        'try to restore current row
        If xConfigurationsSet.xConfigurations.Count > 0 Then
            rowxConfigurations = xConfigurationsSet.xConfigurations(xConfigurationsSet.xConfigurations.Count - 1)
        End If

    End Sub

    Private Sub AddRowXconfigurations()

        xConfigurationsSet.xConfigurations.AddxConfigurationsRow(rowxConfigurations)

    End Sub

#Region "Events"

    'Delegates for the update event
    Public Delegate Sub xConfigurationsUpdateEventHandler(ByVal sender As Object, ByVal e As xConfigurationsEventArgs)

    ''' <summary>
    ''' An event on the xConfigurations table
    ''' </summary>
    Public Event xConfigurationsUpdated As xConfigurationsUpdateEventHandler

    ''' <summary>
    ''' Raised only when at least one handler is attached.
    ''' </summary>
    Private Sub OnxConfigurationsUpdated(ByVal e As xConfigurationsEventArgs)

        If Not xConfigurationsUpdatedEvent Is Nothing Then
            RaiseEvent xConfigurationsUpdated(Me, e)
        End If

    End Sub

    ''' <summary>
    ''' An event on the xConfigurations table
    ''' </summary>
    Public Event xConfigurationsUpdating As xConfigurationsUpdateEventHandler

    Private Sub OnxConfigurationsUpdating(ByVal e As xConfigurationsEventArgs)
        If Not xConfigurationsUpdatingEvent Is Nothing Then
            RaiseEvent xConfigurationsUpdating(Me, e)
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
        RcdFound105 = 0
        scmdbuf = ""
        recordCount = 0
        _Gxremove = False
        ' Fresh objects serve as placeholders. ReadRowXconfigurations overwrites them before any
        ' comparison runs.
        m__ConfigurationValueOriginal = New Object()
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
    ''' Event data for xConfigurationsUpdating and xConfigurationsUpdated: the row being written and
    ''' the statement type. For deletes the row is the clone of the original values.
    ''' </summary>
    Public Class xConfigurationsEventArgs
        Inherits System.EventArgs

        Private m_statementType As System.Data.StatementType

        Private m_dataRow As xConfigurationsDataSet.xConfigurationsRow

        Public Sub New(ByVal row As xConfigurationsDataSet.xConfigurationsRow, ByVal statementType As System.Data.StatementType)
            MyBase.New()
            m_dataRow = row
            m_statementType = statementType
        End Sub

        Public ReadOnly Property StatementType() As System.Data.StatementType
            Get
                Return m_statementType
            End Get
        End Property

        Public Property Row() As xConfigurationsDataSet.xConfigurationsRow
            Get
                Return m_dataRow
            End Get
            Set(ByVal Value As xConfigurationsDataSet.xConfigurationsRow)
                m_dataRow = Value
            End Set
        End Property

    End Class

    <Serializable()> _
    Public Class xConfigurationsNotFoundException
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
    Public Class xConfigurationsDataLockedException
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
    Public Class xConfigurationsDataChangedException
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
