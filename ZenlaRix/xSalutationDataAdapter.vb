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
''' Data adapter for the xSalutation table (one salutation per row), implementing IDataAdapter.
''' Every public call builds its own DataStore in InitializeMembers and disposes it in Cleanup. The
''' instance keeps per-call state in fields (rowxSalutation, Gx_mode, the captured originals), so
''' one instance must not run two calls at once.
''' </summary>
Public Class xSalutationDataAdapter
    Implements System.Data.IDataAdapter
    Implements IxSalutationDataAdapter

#Region "class members"

    'data sets for result of select statements
    Private xSalutationSet As xSalutationDataSet

    'member variables
    Private daCurrentTransaction As IDbTransaction

    Private rowxSalutation As xSalutationDataSet.xSalutationRow

    'array containing parameters of fill method
    Private fillDataParameters As DbParameter()

    'command strings
    Private ReadOnly m_SelectString115 As String

    'member variables
    Private RcdFound115 As Short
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

    Private cmxSalutationSelect1 As ReadWriteCommand
    Private xSalutationSelect1 As IDataReader

    Private cmxSalutationSelect2 As ReadWriteCommand
    Private xSalutationSelect2 As IDataReader

    Private Gx_mode As System.Data.StatementType
    Private sMode115 As System.Data.StatementType

    Private m__SalutationNameOriginal As Object

#End Region

#Region "constructor"
    Public Sub New()
        MyBase.New()
        ' This column order fixes the reader indexes used in ScanLoadXsalutation: SalutationID at 0
        ' through SalutationName at 1.
        m_SelectString115 = "TM1.[SalutationID], TM1.[SalutationName]"

    End Sub

    Private Sub InitializeMembers()
        xSalutationSet = New xSalutationDataSet()
        Initialize()
        ' A new DataStore is built for every call, and Cleanup disposes it, so no connection
        ' outlives a public method.
        dsDefault = New DataStore(New SqlServer2005Handler(), "System.Data.SqlClient", Configuration.ConnectionString, DeklaritTransaction.TransactionSlotName)
    End Sub

#End Region

    Public Property Transaction() As System.Data.IDbTransaction Implements IxSalutationDataAdapter.Transaction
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
    Public Property MissingMappingAction() As System.Data.MissingMappingAction Implements IDataAdapter.MissingMappingAction, IxSalutationDataAdapter.MissingMappingAction
        Get
            Return System.Data.MissingMappingAction.Passthrough
        End Get
        Set(ByVal Value As System.Data.MissingMappingAction)

        End Set
    End Property

    ''' <summary>
    ''' Always Ignore, and the setter discards its value.
    ''' </summary>
    Public Property MissingSchemaAction() As System.Data.MissingSchemaAction Implements IDataAdapter.MissingSchemaAction, IxSalutationDataAdapter.MissingSchemaAction
        Get
            Return System.Data.MissingSchemaAction.Ignore
        End Get
        Set(ByVal Value As System.Data.MissingSchemaAction)

        End Set
    End Property

    ''' <summary>
    ''' A new empty collection is returned on every call, so mappings added to it are not kept.
    ''' </summary>
    Public ReadOnly Property TableMappings() As System.Data.ITableMappingCollection Implements IDataAdapter.TableMappings, IxSalutationDataAdapter.TableMappings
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
    Public Overridable Function FillSchema(ByVal dataSet As DataSet, ByVal schemaType As System.Data.SchemaType) As System.Data.DataTable() Implements System.Data.IDataAdapter.FillSchema, IxSalutationDataAdapter.FillSchema

        Dim tables(dataSet.Tables.Count - 1) As System.Data.DataTable

        dataSet.Tables.CopyTo(tables, 0)

        Return tables

    End Function

#Region "Fill"

    ''' <summary>
    ''' SalutationID must be present and convertible to Int64. DBNull makes the conversion throw
    ''' InvalidCastException.
    ''' </summary>
    Public Overridable Function Fill(ByVal dataSet As xSalutationDataSet, ByVal dataRecord As System.Data.IDataRecord) As Integer Implements IxSalutationDataAdapter.Fill


        Return Fill(dataSet, CLng(dataRecord("SalutationID")))


    End Function

    ''' <summary>
    ''' SalutationID must be present and convertible to Int64. DBNull makes the conversion throw
    ''' InvalidCastException.
    ''' </summary>
    Public Overridable Function Fill(ByVal dataSet As xSalutationDataSet, ByVal dataRecord As System.Data.DataRow) As Integer Implements IxSalutationDataAdapter.Fill


        Return Fill(dataSet, CLng(dataRecord("SalutationID")))


    End Function

    Public Overridable Function Fill(ByVal dataSet As xSalutationDataSet, ByVal salutationID As Int64) As Integer Implements IxSalutationDataAdapter.Fill


        If Not FillBySalutationID(dataSet, salutationID) Then
            ' When nothing is found, this overload throws. FillBySalutationID returns False instead.
            Throw New xSalutationNotFoundException(String.Format(CultureInfo.InvariantCulture, resourceManager.GetString("inex"), New String() {resourceManagerTables.GetString("xSalutation")}))
        End If

        ' Always returns 0, not the number of rows loaded. The other Fill methods do the same.
        Return 0

    End Function


    Public Overridable Function Fill(ByVal dataSet As xSalutationDataSet) As Integer Implements IxSalutationDataAdapter.Fill


        ' Once GetFillParameters has been called, this overload always loads the single row whose
        ' key is in the parameters' Value, and it throws xSalutationNotFoundException when there is
        ' none.
        If (Not (fillDataParameters) Is Nothing) Then
            Return Fill(dataSet, Int64.Parse(fillDataParameters(0).Value.ToString()))
        End If

        Try

            InitializeMembers()

            connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)
            xSalutationSet = dataSet

            LoadChildXsalutation(0, -1)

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
    Public Overridable Function FillBySalutationID(ByVal dataSet As xSalutationDataSet, ByVal salutationID As Int64) As Boolean Implements IxSalutationDataAdapter.FillBySalutationID


        InitializeMembers()

        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)
        xSalutationSet = dataSet

        ' The unattached row carries the key that ScanBySalutationID binds as its parameter. The
        ' first result record then overwrites it and it is added to the table.
        rowxSalutation = xSalutationSet.xSalutation.NewxSalutationRow
        rowxSalutation.SalutationID = salutationID

        Try
            LoadBySalutationID(0, -1)

            dataSet.AcceptChanges()
        Finally
            Cleanup()
        End Try

        If (RcdFound115 = 0) Then
            Return False
        End If

        Return True

    End Function

    ''' <summary>
    ''' The IDataAdapter entry point. A DataSet of another type is filled through a new
    ''' xSalutationDataSet that is then merged into it.
    ''' </summary>
    Public Overridable Function Fill(ByVal dataSet As System.Data.DataSet) As Integer Implements System.Data.IDataAdapter.Fill, IxSalutationDataAdapter.Fill

        xSalutationSet = TryCast(dataSet, xSalutationDataSet)

        If Not xSalutationSet Is Nothing Then
            Return Fill(xSalutationSet)
        Else
            xSalutationSet = New xSalutationDataSet()
            Fill(xSalutationSet)
            dataSet.Merge(xSalutationSet)
            Return 0
        End If

    End Function

    Public Overridable Function FillPage(ByVal dataSet As xSalutationDataSet, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer Implements IxSalutationDataAdapter.FillPage

        InitializeMembers()

        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)
        xSalutationSet = dataSet
        Try
            LoadChildXsalutation(startRow, maxRows)

            dataSet.AcceptChanges()
        Finally
            Cleanup()
        End Try

        Return 0

    End Function

    Public Overridable Function GetRecordCount() As Integer Implements IxSalutationDataAdapter.GetRecordCount


        Try

            InitializeMembers()
            GetRecordCount = GetInternalRecordCount()
        Finally
            Cleanup()
        End Try

    End Function


    Private Function GetInternalRecordCount() As Integer


        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)

        cmxSalutationSelect1 = connDefault.GetCommand("SELECT COUNT(*) FROM [xSalutation] WITH (NOLOCK) ", False)

        xSalutationSelect1 = cmxSalutationSelect1.FetchData()

        If xSalutationSelect1.IsDBNull(0) Then
            recordCount = 0
        Else
            recordCount = xSalutationSelect1.GetInt32(0)
        End If

        xSalutationSelect1.Close()

        Return recordCount

    End Function
#End Region

    ''' <summary>
    ''' The array is created once per adapter and kept. Fill reads this same array, so setting Value
    ''' on its item switches Fill(xSalutationDataSet) to loading one row.
    ''' </summary>
    Public Overridable Function GetFillParameters() As System.Data.IDataParameter() Implements IDataAdapter.GetFillParameters, IxSalutationDataAdapter.GetFillParameters


        If (fillDataParameters Is Nothing) Then

            Dim bFact As DbProviderFactory = DbProviderFactories.GetFactory("System.Data.SqlClient")
            Dim param1 As DbParameter = bFact.CreateParameter()
            param1.ParameterName = "SalutationID"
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
    Public Overridable Function Update(ByVal dataSet As System.Data.DataSet) As Integer Implements System.Data.IDataAdapter.Update, IxSalutationDataAdapter.Update

        InitializeMembers()

        xSalutationSet = CType(dataSet, xSalutationDataSet)

        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)

        If Not xSalutationSet Is Nothing Then

            Try
                connDefault.BeginTransaction()

                For Each level0Row As xSalutationDataSet.xSalutationRow In xSalutationSet.xSalutation
                    rowxSalutation = CType(level0Row, xSalutationDataSet.xSalutationRow)
                    If Helpers.IsRowChanged(rowxSalutation) Then
                        ReadRowXsalutation()
                        ' ReadRowXsalutation must run first: it sets Gx_mode, _Gxremove and the
                        ' captured originals that the write methods rely on.
                        If rowxSalutation.RowState = DataRowState.Added Then
                            InsertXsalutation()
                        Else
                            If _Gxremove Then
                                Delete()
                            Else

                                UpdateXsalutation()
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

    Private Sub LoadRowXsalutation()

        AddRowXsalutation()

    End Sub

    Private Sub ReadRowXsalutation()


        ' Gx_mode decides whether the concurrency check runs and which statement type the Updating
        ' event reports.
        Gx_mode = Mode.FromRowState(rowxSalutation.RowState)

        ' Reading the Original version of an Added row throws, so current values are captured for
        ' inserts. For Modified and Deleted rows, Original holds what was loaded, and
        ' CheckOptimisticConcurrencyXsalutation compares that with the database.
        If Not (rowxSalutation.RowState = DataRowState.Added) Then
            m__SalutationNameOriginal = rowxSalutation("SalutationName", DataRowVersion.Original)
        Else
            m__SalutationNameOriginal = rowxSalutation("SalutationName")
        End If

        ' This flag alone makes Update choose Delete for the row.
        _Gxremove = rowxSalutation.RowState = DataRowState.Deleted


        ' Current values of a deleted row can't be read. From here on the clone built from its
        ' original values stands in for it, so Delete can read the key and event handlers get a
        ' readable row.
        If _Gxremove Then
            rowxSalutation = CType(DataSetUtil.CloneOriginalDataRow(rowxSalutation), xSalutationDataSet.xSalutationRow)
        End If


    End Sub

    Private Sub CheckOptimisticConcurrencyXsalutation()

        Dim cmxSalutationSelect3 As ReadWriteCommand
        Dim xSalutationSelect3 As IDataReader


        ' There is no stored row to compare for an insert, so the check does work only when Gx_mode
        ' isn't Insert.
        If Gx_mode <> StatementType.Insert Then

            ' UPDLOCK holds an update lock on the row until the transaction opened in Update ends.
            ' Another transaction therefore can't change the row between this comparison and the
            ' UPDATE or DELETE that follows.
            cmxSalutationSelect3 = connDefault.GetCommand("SELECT [SalutationID], [SalutationName] " & "FROM [xSalutation] WITH (UPDLOCK) " & "WHERE [SalutationID] = @SalutationID ", False)
            If cmxSalutationSelect3.IDbCommand.Parameters.Count = 0 Then
                cmxSalutationSelect3.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@SalutationID", System.Data.DbType.Int64))
            End If
            cmxSalutationSelect3.SetParameter(0, rowxSalutation("SalutationID"))

            xSalutationSelect3 = cmxSalutationSelect3.FetchData()

            ' When the row can't be read under the lock, the save fails with
            ' xSalutationDataLockedException and Update rolls back the whole batch.
            If (cmxSalutationSelect3.Locked()) Then
                xSalutationSelect3.Close()
                Throw New xSalutationDataLockedException(String.Format(CultureInfo.InvariantCulture, resourceManager.GetString("lock"), New String() {resourceManagerTables.GetString("xSalutation")}))
            End If

            ' Each column read back under UPDLOCK is compared with the value captured in
            ' ReadRowXsalutation. A row that no longer exists also counts as changed; OrElse stops
            ' before any column is read from a reader that has no current row.
            If Not cmxSalutationSelect3.HasMoreRows _
                OrElse Not StringUtil.ObjectStringEquals(m__SalutationNameOriginal, dsDefault.Db.GetString(xSalutationSelect3, 1)) Then
                xSalutationSelect3.Close()
                Throw New xSalutationDataChangedException(String.Format(CultureInfo.InvariantCulture, resourceManager.GetString("waschg"), New String() {resourceManagerTables.GetString("xSalutation")}))
            End If

            xSalutationSelect3.Close()

        End If

    End Sub

    Private Sub InsertXsalutation()

        Dim insertstmt As ReadWriteCommand


        CheckOptimisticConcurrencyXsalutation()

        AfterConfirmXsalutation()

        ' SalutationID is left out of the column list because the server assigns it. The trailing
        ' SELECT SCOPE_IDENTITY() returns it in the same batch.
        insertstmt = connDefault.GetCommand("INSERT INTO [xSalutation] " & "([SalutationName]) " & "VALUES " & "(@SalutationName); SELECT SCOPE_IDENTITY()", False)
        ' Parameters are added only when the command has none. SetParameter indexes follow this Add
        ' order.
        If insertstmt.IDbCommand.Parameters.Count = 0 Then
            insertstmt.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@SalutationName", System.Data.DbType.String, 50))
        End If
        insertstmt.ErrorMask = insertstmt.ErrorMask Or ErrorMask.DuplicateKey
        insertstmt.SetParameter(0, rowxSalutation("SalutationName"))

        Dim maxidReader As IDataReader


        maxidReader = insertstmt.FetchData()

        If Not insertstmt.DupKey Then
            ' SCOPE_IDENTITY() returns a numeric value, so it is read as Decimal and converted. For
            ' inserts, rowxSalutation is the row in the caller's dataset, so the caller sees the new
            ' key after Update.
            rowxSalutation.SalutationID = Convert.ToInt64(maxidReader.GetDecimal(0))
            maxidReader.Close()
        End If

        If insertstmt.DupKey Then
            maxidReader.Close()
            Throw New ConstraintException(String.Format(CultureInfo.InvariantCulture, "Duplicate key in {0}", resourceManagerTables.GetString("xSalutation")))
        End If

        OnxSalutationUpdated(New xSalutationEventArgs(rowxSalutation, StatementType.Insert))

        EndLevelXsalutation()

    End Sub

    Private Sub UpdateXsalutation()

        Dim updatestmt As ReadWriteCommand


        CheckOptimisticConcurrencyXsalutation()

        AfterConfirmXsalutation()

        updatestmt = connDefault.GetCommand("UPDATE [xSalutation] " & "SET [SalutationName]=@SalutationName " & " WHERE [SalutationID] = @SalutationID", False)
        If updatestmt.IDbCommand.Parameters.Count = 0 Then
            updatestmt.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@SalutationName", System.Data.DbType.String, 50))
            ' The key is added last to match the WHERE clause.
            updatestmt.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@SalutationID", System.Data.DbType.Int64))
        End If

        updatestmt.SetParameter(0, rowxSalutation("SalutationName"))
        updatestmt.SetParameter(1, rowxSalutation("SalutationID"))
        updatestmt.ExecuteStmt()

        OnxSalutationUpdated(New xSalutationEventArgs(rowxSalutation, StatementType.Update))

        EndLevelXsalutation()

    End Sub

    Private Sub Delete()


        ' Delete mode makes the concurrency check run, since it skips only Insert, and lets Updating
        ' handlers see StatementType.Delete.
        Gx_mode = StatementType.Delete
        CheckOptimisticConcurrencyXsalutation()

        AfterConfirmXsalutation()

        Dim delstmt As ReadWriteCommand


        delstmt = connDefault.GetCommand("DELETE FROM [xSalutation]  WHERE [SalutationID] = @SalutationID", False)
        If delstmt.IDbCommand.Parameters.Count = 0 Then
            delstmt.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@SalutationID", System.Data.DbType.Int64))
        End If
        delstmt.ErrorMask = delstmt.ErrorMask Or ErrorMask.FkReferenced
        delstmt.SetParameter(0, rowxSalutation("SalutationID"))
        delstmt.ExecuteStmt()


        If delstmt.ForeignKeyError Then
            CheckDeleteErrorsXsalutation()
        End If

        ' For deletes, handlers receive the clone holding the original values.
        OnxSalutationUpdated(New xSalutationEventArgs(rowxSalutation, StatementType.Delete))
        ' This marks the clone from ReadRowXsalutation, not the row in the caller's dataset.
        rowxSalutation.Delete()


        sMode115 = Gx_mode
        Gx_mode = StatementType.Delete
        EndLevelXsalutation()

        Gx_mode = sMode115


    End Sub

    ''' <summary>
    ''' Runs only after the DELETE reported a foreign key error. It checks the dependent table in a
    ''' fixed order and throws the exception for the first one that still holds a row with this
    ''' SalutationID. TOP 1 is used because only existence matters. When none has such a row, the
    ''' method returns without throwing.
    ''' </summary>
    Private Sub CheckDeleteErrorsXsalutation()

        Dim cmxSalutationSelect4 As ReadWriteCommand
        Dim xSalutationSelect4 As IDataReader


        cmxSalutationSelect4 = connDefault.GetCommand("SELECT TOP 1 [ContactID] " & "FROM [xContacts] WITH (NOLOCK) " & "WHERE [SalutationID] = @SalutationID ", False)
        If cmxSalutationSelect4.IDbCommand.Parameters.Count = 0 Then
            cmxSalutationSelect4.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@SalutationID", System.Data.DbType.Int64))
        End If
        cmxSalutationSelect4.SetParameter(0, rowxSalutation("SalutationID"))

        xSalutationSelect4 = cmxSalutationSelect4.FetchData()

        If cmxSalutationSelect4.HasMoreRows Then
            xSalutationSelect4.Close()
            Throw New xContactsInvalidDeleteException(String.Format(resourceManager.GetString("del"), "xContacts"))
        End If

        xSalutationSelect4.Close()


    End Sub

    Private Sub EndLevelXsalutation()
        ' Resets IsModified after each row is written.
        IsModified = 0
    End Sub

    Private Sub ScanBySalutationID(ByVal startRow As Integer, ByVal maxRows As Integer)


        m_WhereString = " WHERE TM1.[SalutationID] = @SalutationID"

        ' Paging rule shared by every Scan method. A negative maxRows reads all matching rows. With
        ' startRow 0, TOP maxRows is used. Otherwise ROW_NUMBER, which counts from 1, selects the
        ' window, so startRow is a 0-based offset: startRow 20 and maxRows 10 give rows 21 to 30.
        ' All three forms order by the key, so pages stay stable for a given set of rows.
        If Not maxRows < 0 Then
            If startRow = 0 Then
                scmdbuf = "SELECT TOP " & maxRows.ToString & "  " & m_SelectString115 & "  FROM [xSalutation] TM1 WITH (NOLOCK)" & m_WhereString & " ORDER BY TM1.[SalutationID]"
            Else
                scmdbuf = " SELECT * FROM ( SELECT  " & m_SelectString115 & ", ROW_NUMBER() OVER  (  ORDER BY TM1.[SalutationID] ) AS DK_PAGENUM " & "  FROM [xSalutation] TM1 WITH (NOLOCK) " & m_WhereString & " ) AS DK_PAGE WHERE DK_PAGENUM BETWEEN " & (startRow + 1).ToString() & " AND " & (startRow + maxRows).ToString()
            End If

        Else
            scmdbuf = "SELECT " & m_SelectString115 & " FROM [xSalutation] TM1 WITH (NOLOCK)" & m_WhereString & " ORDER BY TM1.[SalutationID] "
        End If

        cmxSalutationSelect2 = connDefault.GetCommand(scmdbuf, False)
        If cmxSalutationSelect2.IDbCommand.Parameters.Count = 0 Then
            cmxSalutationSelect2.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@SalutationID", System.Data.DbType.Int64))
        End If
        cmxSalutationSelect2.SetParameter(0, rowxSalutation("SalutationID"))

        xSalutationSelect2 = cmxSalutationSelect2.FetchData()


        RcdFound115 = 0

        ScanLoadXsalutation()

        LoadDataXsalutation(maxRows)

    End Sub

    Private Sub ScanStartXsalutation(ByVal startRow As Integer, ByVal maxRows As Integer)


        m_WhereString = ""

        ' Same paging rule as ScanBySalutationID. With no WHERE clause, every row is a candidate.
        If Not maxRows < 0 Then
            If startRow = 0 Then
                scmdbuf = "SELECT TOP " & maxRows.ToString & "  " & m_SelectString115 & "  FROM [xSalutation] TM1 WITH (NOLOCK)" & m_WhereString & " ORDER BY TM1.[SalutationID]"
            Else
                scmdbuf = " SELECT * FROM ( SELECT  " & m_SelectString115 & ", ROW_NUMBER() OVER  (  ORDER BY TM1.[SalutationID] ) AS DK_PAGENUM " & "  FROM [xSalutation] TM1 WITH (NOLOCK) " & m_WhereString & " ) AS DK_PAGE WHERE DK_PAGENUM BETWEEN " & (startRow + 1).ToString() & " AND " & (startRow + maxRows).ToString()
            End If

        Else
            scmdbuf = "SELECT " & m_SelectString115 & " FROM [xSalutation] TM1 WITH (NOLOCK)" & m_WhereString & " ORDER BY TM1.[SalutationID] "
        End If

        cmxSalutationSelect2 = connDefault.GetCommand(scmdbuf, False)

        xSalutationSelect2 = cmxSalutationSelect2.FetchData()


        RcdFound115 = 0

        ScanLoadXsalutation()

        LoadDataXsalutation(maxRows)

    End Sub

    Private Sub ScanNextXsalutation()

        ' HasMoreRows follows Read, so ScanLoadXsalutation sees the end of the reader.
        cmxSalutationSelect2.HasMoreRows = xSalutationSelect2.Read()


        RcdFound115 = 0

        ScanLoadXsalutation()

    End Sub

    Private Sub ScanLoadXsalutation()
        ' Rows are loaded in Select mode. Update sets the mode again per row through
        ' ReadRowXsalutation.
        Gx_mode = StatementType.Select
        If cmxSalutationSelect2.HasMoreRows Then
            RcdFound115 = 1

            ' The reader indexes follow m_SelectString115.
            rowxSalutation("SalutationID") = dsDefault.Db.GetInt64(xSalutationSelect2, 0)
            rowxSalutation("SalutationName") = dsDefault.Db.GetString(xSalutationSelect2, 1)
        End If

    End Sub

    Private Sub ScanEndXsalutation()

        xSalutationSelect2.Close()

    End Sub

    ''' <summary>
    ''' Raised after the concurrency check and before the SQL runs. A handler that throws stops the
    ''' write, and Update rolls back the batch.
    ''' </summary>
    Private Sub AfterConfirmXsalutation()
        OnxSalutationUpdating(New xSalutationEventArgs(rowxSalutation, Gx_mode))
    End Sub

#End Region

#End Region

#End Region

    Private Sub CreateNewRowXsalutation()


        rowxSalutation = xSalutationSet.xSalutation.NewxSalutationRow()

    End Sub

    Private Sub LoadChildXsalutation(ByVal startRow As Integer, ByVal maxRows As Integer)

        CreateNewRowXsalutation()

        'disable dataset constraints
        Dim enforce As Boolean = xSalutationSet.EnforceConstraints

        'load data
        xSalutationSet.xSalutation.BeginLoadData()
        ' BeginLoadData suspends notifications, index upkeep and constraints while rows are added.
        ' EndLoadData checks them again and can throw ConstraintException. EnforceConstraints is put
        ' back to its value from before the load.
        ScanStartXsalutation(startRow, maxRows)
        xSalutationSet.xSalutation.EndLoadData()

        'restore constraints
        xSalutationSet.EnforceConstraints = enforce

    End Sub

    Private Sub LoadDataXsalutation(ByVal maxRows As Integer)


        'check if result set is empty
        Dim resultSetEmpty As Integer
        resultSetEmpty = 0

        If Not RcdFound115 = 0 Then
            ' The Scan method already loaded the first record into this row. Loading it again reads
            ' the same reader position into the same row.
            ScanLoadXsalutation()
            ' The loop stops at the end of the reader or once the count reaches maxRows. With
            ' maxRows -1 the count never equals it, so every row is read.
            Do While ((Not (RcdFound115 = 0)) AndAlso Not (resultSetEmpty = maxRows))
                resultSetEmpty = resultSetEmpty + 1
                ' The filled row is added, and then a fresh unattached row takes the next record.
                LoadRowXsalutation()

                CreateNewRowXsalutation()
                ScanNextXsalutation()
            Loop
        End If


        'try to restore current row

        If resultSetEmpty > 0 Then
            ' RcdFound115 ends at 1 when at least one row was added and at 0 otherwise.
            ' FillBySalutationID returns its result from this value.
            RcdFound115 = 1
        End If

        ScanEndXsalutation()

        If xSalutationSet.xSalutation.Count > 0 Then
            rowxSalutation = xSalutationSet.xSalutation(xSalutationSet.xSalutation.Count - 1)
        End If

    End Sub

    Private Sub LoadBySalutationID(ByVal startRow As Integer, ByVal maxRows As Integer)

        'disable dataset constraints
        Dim enforce As Boolean = xSalutationSet.EnforceConstraints

        'load data
        xSalutationSet.xSalutation.BeginLoadData()
        ScanBySalutationID(startRow, maxRows)
        xSalutationSet.xSalutation.EndLoadData()

        'restore constraints
        xSalutationSet.EnforceConstraints = enforce


        'try to restore current row
        If xSalutationSet.xSalutation.Count > 0 Then
            rowxSalutation = xSalutationSet.xSalutation(xSalutationSet.xSalutation.Count - 1)
        End If

    End Sub

    Private Sub AddRowXsalutation()

        xSalutationSet.xSalutation.AddxSalutationRow(rowxSalutation)

    End Sub

#Region "Events"

    'Delegates for the update event
    Public Delegate Sub xSalutationUpdateEventHandler(ByVal sender As Object, ByVal e As xSalutationEventArgs)

    ''' <summary>
    ''' An event on the xSalutation table
    ''' </summary>
    Public Event xSalutationUpdated As xSalutationUpdateEventHandler

    ''' <summary>
    ''' Raised only when at least one handler is attached.
    ''' </summary>
    Private Sub OnxSalutationUpdated(ByVal e As xSalutationEventArgs)

        If Not xSalutationUpdatedEvent Is Nothing Then
            RaiseEvent xSalutationUpdated(Me, e)
        End If

    End Sub

    ''' <summary>
    ''' An event on the xSalutation table
    ''' </summary>
    Public Event xSalutationUpdating As xSalutationUpdateEventHandler

    Private Sub OnxSalutationUpdating(ByVal e As xSalutationEventArgs)
        If Not xSalutationUpdatingEvent Is Nothing Then
            RaiseEvent xSalutationUpdating(Me, e)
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
        RcdFound115 = 0
        scmdbuf = ""
        recordCount = 0
        _Gxremove = False
        ' Fresh objects serve as placeholders. ReadRowXsalutation overwrites them before any
        ' comparison runs.
        m__SalutationNameOriginal = New Object()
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
    ''' Event data for xSalutationUpdating and xSalutationUpdated: the row being written and the
    ''' statement type. For deletes the row is the clone of the original values.
    ''' </summary>
    Public Class xSalutationEventArgs
        Inherits System.EventArgs

        Private m_statementType As System.Data.StatementType

        Private m_dataRow As xSalutationDataSet.xSalutationRow

        Public Sub New(ByVal row As xSalutationDataSet.xSalutationRow, ByVal statementType As System.Data.StatementType)
            MyBase.New()
            m_dataRow = row
            m_statementType = statementType
        End Sub

        Public ReadOnly Property StatementType() As System.Data.StatementType
            Get
                Return m_statementType
            End Get
        End Property

        Public Property Row() As xSalutationDataSet.xSalutationRow
            Get
                Return m_dataRow
            End Get
            Set(ByVal Value As xSalutationDataSet.xSalutationRow)
                m_dataRow = Value
            End Set
        End Property

    End Class

    <Serializable()> _
    Public Class xSalutationNotFoundException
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
    Public Class xSalutationDataLockedException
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
    Public Class xSalutationDataChangedException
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
