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
''' Data adapter for the xUsers table (one user per row), implementing IDataAdapter. Every public
''' call builds its own DataStore in InitializeMembers and disposes it in Cleanup. The instance
''' keeps per-call state in fields (rowxUsers, Gx_mode, the captured originals), so one instance
''' must not run two calls at once.
''' </summary>
Public Class xUsersDataAdapter
    Implements System.Data.IDataAdapter
    Implements IxUsersDataAdapter

#Region "class members"

    'data sets for result of select statements
    Private xUsersSet As xUsersDataSet

    'member variables
    Private daCurrentTransaction As IDbTransaction

    Private rowxUsers As xUsersDataSet.xUsersRow

    'array containing parameters of fill method
    Private fillDataParameters As DbParameter()

    'command strings
    Private ReadOnly m_SelectString110 As String

    'member variables
    Private RcdFound110 As Short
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

    Private cmxUsersSelect1 As ReadWriteCommand
    Private xUsersSelect1 As IDataReader

    Private cmxUsersSelect2 As ReadWriteCommand
    Private xUsersSelect2 As IDataReader

    Private cmxUsersSelect3 As ReadWriteCommand
    Private xUsersSelect3 As IDataReader

    Private Gx_mode As System.Data.StatementType
    Private sMode110 As System.Data.StatementType

    Private m__UserNameOriginal As Object
    Private m__UserPasswordOriginal As Object
    Private m__UserIsActiveOriginal As Object
    Private m__PrivilegeIDOriginal As Object

#End Region

#Region "constructor"
    Public Sub New()
        MyBase.New()
        ' This column order fixes the reader indexes used in ScanLoadXusers: UserID at 0 through
        ' PrivilegeID at 4.
        m_SelectString110 = "TM1.[UserID], TM1.[UserName], TM1.[UserPassword], TM1.[UserIsActive], TM1.[PrivilegeID]"

    End Sub

    Private Sub InitializeMembers()
        xUsersSet = New xUsersDataSet()
        Initialize()
        ' A new DataStore is built for every call, and Cleanup disposes it, so no connection
        ' outlives a public method.
        dsDefault = New DataStore(New SqlServer2005Handler(), "System.Data.SqlClient", Configuration.ConnectionString, DeklaritTransaction.TransactionSlotName)
    End Sub

#End Region

    Public Property Transaction() As System.Data.IDbTransaction Implements IxUsersDataAdapter.Transaction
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
    Public Property MissingMappingAction() As System.Data.MissingMappingAction Implements IDataAdapter.MissingMappingAction, IxUsersDataAdapter.MissingMappingAction
        Get
            Return System.Data.MissingMappingAction.Passthrough
        End Get
        Set(ByVal Value As System.Data.MissingMappingAction)

        End Set
    End Property

    ''' <summary>
    ''' Always Ignore, and the setter discards its value.
    ''' </summary>
    Public Property MissingSchemaAction() As System.Data.MissingSchemaAction Implements IDataAdapter.MissingSchemaAction, IxUsersDataAdapter.MissingSchemaAction
        Get
            Return System.Data.MissingSchemaAction.Ignore
        End Get
        Set(ByVal Value As System.Data.MissingSchemaAction)

        End Set
    End Property

    ''' <summary>
    ''' A new empty collection is returned on every call, so mappings added to it are not kept.
    ''' </summary>
    Public ReadOnly Property TableMappings() As System.Data.ITableMappingCollection Implements IDataAdapter.TableMappings, IxUsersDataAdapter.TableMappings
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
    Public Overridable Function FillSchema(ByVal dataSet As DataSet, ByVal schemaType As System.Data.SchemaType) As System.Data.DataTable() Implements System.Data.IDataAdapter.FillSchema, IxUsersDataAdapter.FillSchema

        Dim tables(dataSet.Tables.Count - 1) As System.Data.DataTable

        dataSet.Tables.CopyTo(tables, 0)

        Return tables

    End Function

#Region "Fill"

    ''' <summary>
    ''' UserID must be present and convertible to Int64. DBNull makes the conversion throw
    ''' InvalidCastException.
    ''' </summary>
    Public Overridable Function Fill(ByVal dataSet As xUsersDataSet, ByVal dataRecord As System.Data.IDataRecord) As Integer Implements IxUsersDataAdapter.Fill


        Return Fill(dataSet, CLng(dataRecord("UserID")))


    End Function

    ''' <summary>
    ''' UserID must be present and convertible to Int64. DBNull makes the conversion throw
    ''' InvalidCastException.
    ''' </summary>
    Public Overridable Function Fill(ByVal dataSet As xUsersDataSet, ByVal dataRecord As System.Data.DataRow) As Integer Implements IxUsersDataAdapter.Fill


        Return Fill(dataSet, CLng(dataRecord("UserID")))


    End Function

    Public Overridable Function Fill(ByVal dataSet As xUsersDataSet, ByVal userID As Int64) As Integer Implements IxUsersDataAdapter.Fill


        If Not FillByUserID(dataSet, userID) Then
            ' When nothing is found, this overload throws. FillByUserID returns False instead.
            Throw New xUsersNotFoundException(String.Format(CultureInfo.InvariantCulture, resourceManager.GetString("inex"), New String() {resourceManagerTables.GetString("xUsers")}))
        End If

        ' Always returns 0, not the number of rows loaded. The other Fill methods do the same.
        Return 0

    End Function


    Public Overridable Function Fill(ByVal dataSet As xUsersDataSet) As Integer Implements IxUsersDataAdapter.Fill


        ' Once GetFillParameters has been called, this overload always loads the single row whose
        ' key is in the parameters' Value, and it throws xUsersNotFoundException when there is none.
        If (Not (fillDataParameters) Is Nothing) Then
            Return Fill(dataSet, Int64.Parse(fillDataParameters(0).Value.ToString()))
        End If

        Try

            InitializeMembers()

            connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)
            xUsersSet = dataSet

            LoadChildXusers(0, -1)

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
    Public Overridable Function FillByUserID(ByVal dataSet As xUsersDataSet, ByVal userID As Int64) As Boolean Implements IxUsersDataAdapter.FillByUserID


        InitializeMembers()

        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)
        xUsersSet = dataSet

        ' The unattached row carries the key that ScanByUserID binds as its parameter. The first
        ' result record then overwrites it and it is added to the table.
        rowxUsers = xUsersSet.xUsers.NewxUsersRow
        rowxUsers.UserID = userID

        Try
            LoadByUserID(0, -1)

            dataSet.AcceptChanges()
        Finally
            Cleanup()
        End Try

        If (RcdFound110 = 0) Then
            Return False
        End If

        Return True

    End Function

    Public Overridable Function FillByPrivilegeID(ByVal dataSet As xUsersDataSet, ByVal privilegeID As Int64) As Integer Implements IxUsersDataAdapter.FillByPrivilegeID


        InitializeMembers()

        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)
        xUsersSet = dataSet

        ' The unattached row carries the PrivilegeID that ScanByPrivilegeID binds. It becomes the
        ' first loaded row.
        rowxUsers = xUsersSet.xUsers.NewxUsersRow
        rowxUsers.PrivilegeID = privilegeID

        Try
            LoadByPrivilegeID(0, -1)

            dataSet.AcceptChanges()
        Finally
            Cleanup()
        End Try

        Return 0

    End Function

    Public Overridable Function FillPageByPrivilegeID(ByVal dataSet As xUsersDataSet, ByVal privilegeID As Int64, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer Implements IxUsersDataAdapter.FillPageByPrivilegeID


        InitializeMembers()

        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)
        xUsersSet = dataSet

        rowxUsers = xUsersSet.xUsers.NewxUsersRow
        rowxUsers.PrivilegeID = privilegeID

        Try
            LoadByPrivilegeID(startRow, maxRows)

            dataSet.AcceptChanges()
        Finally
            Cleanup()
        End Try

        Return 0

    End Function

    Public Overridable Function GetRecordCountByPrivilegeID(ByVal privilegeID As Int64) As Integer Implements IxUsersDataAdapter.GetRecordCountByPrivilegeID


        Try

            InitializeMembers()
            GetRecordCountByPrivilegeID = GetInternalRecordCountByPrivilegeID(privilegeID)
        Finally
            Cleanup()
        End Try

    End Function


    Private Function GetInternalRecordCountByPrivilegeID(ByVal privilegeID As Int64) As Integer


        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)

        ' NOLOCK reads uncommitted data, so the count can include rows of transactions that are not
        ' yet committed or are later rolled back. COUNT(*) yields an int, read with GetInt32.
        cmxUsersSelect1 = connDefault.GetCommand("SELECT COUNT(*) FROM [xUsers] WITH (NOLOCK) " & "WHERE [PrivilegeID] = @PrivilegeID ", False)
        If cmxUsersSelect1.IDbCommand.Parameters.Count = 0 Then
            cmxUsersSelect1.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@PrivilegeID", System.Data.DbType.Int64))
        End If
        cmxUsersSelect1.SetParameter(0, privilegeID)

        xUsersSelect1 = cmxUsersSelect1.FetchData()

        If xUsersSelect1.IsDBNull(0) Then
            recordCount = 0
        Else
            recordCount = xUsersSelect1.GetInt32(0)
        End If

        xUsersSelect1.Close()

        Return recordCount

    End Function

    ''' <summary>
    ''' The IDataAdapter entry point. A DataSet of another type is filled through a new
    ''' xUsersDataSet that is then merged into it.
    ''' </summary>
    Public Overridable Function Fill(ByVal dataSet As System.Data.DataSet) As Integer Implements System.Data.IDataAdapter.Fill, IxUsersDataAdapter.Fill

        xUsersSet = TryCast(dataSet, xUsersDataSet)

        If Not xUsersSet Is Nothing Then
            Return Fill(xUsersSet)
        Else
            xUsersSet = New xUsersDataSet()
            Fill(xUsersSet)
            dataSet.Merge(xUsersSet)
            Return 0
        End If

    End Function

    Public Overridable Function FillPage(ByVal dataSet As xUsersDataSet, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer Implements IxUsersDataAdapter.FillPage

        InitializeMembers()

        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)
        xUsersSet = dataSet
        Try
            LoadChildXusers(startRow, maxRows)

            dataSet.AcceptChanges()
        Finally
            Cleanup()
        End Try

        Return 0

    End Function

    Public Overridable Function GetRecordCount() As Integer Implements IxUsersDataAdapter.GetRecordCount


        Try

            InitializeMembers()
            GetRecordCount = GetInternalRecordCount()
        Finally
            Cleanup()
        End Try

    End Function


    Private Function GetInternalRecordCount() As Integer


        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)

        cmxUsersSelect2 = connDefault.GetCommand("SELECT COUNT(*) FROM [xUsers] WITH (NOLOCK) ", False)

        xUsersSelect2 = cmxUsersSelect2.FetchData()

        If xUsersSelect2.IsDBNull(0) Then
            recordCount = 0
        Else
            recordCount = xUsersSelect2.GetInt32(0)
        End If

        xUsersSelect2.Close()

        Return recordCount

    End Function
#End Region

    ''' <summary>
    ''' The array is created once per adapter and kept. Fill reads this same array, so setting Value
    ''' on its item switches Fill(xUsersDataSet) to loading one row.
    ''' </summary>
    Public Overridable Function GetFillParameters() As System.Data.IDataParameter() Implements IDataAdapter.GetFillParameters, IxUsersDataAdapter.GetFillParameters


        If (fillDataParameters Is Nothing) Then

            Dim bFact As DbProviderFactory = DbProviderFactories.GetFactory("System.Data.SqlClient")
            Dim param1 As DbParameter = bFact.CreateParameter()
            param1.ParameterName = "UserID"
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
    Public Overridable Function Update(ByVal dataSet As System.Data.DataSet) As Integer Implements System.Data.IDataAdapter.Update, IxUsersDataAdapter.Update

        InitializeMembers()

        xUsersSet = CType(dataSet, xUsersDataSet)

        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)

        If Not xUsersSet Is Nothing Then

            Try
                connDefault.BeginTransaction()

                For Each level0Row As xUsersDataSet.xUsersRow In xUsersSet.xUsers
                    rowxUsers = CType(level0Row, xUsersDataSet.xUsersRow)
                    If Helpers.IsRowChanged(rowxUsers) Then
                        ReadRowXusers()
                        ' ReadRowXusers must run first: it sets Gx_mode, _Gxremove and the captured
                        ' originals that the write methods rely on.
                        If rowxUsers.RowState = DataRowState.Added Then
                            InsertXusers()
                        Else
                            If _Gxremove Then
                                Delete()
                            Else

                                UpdateXusers()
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

    Private Sub LoadRowXusers()

        AddRowXusers()

    End Sub

    Private Sub ReadRowXusers()


        ' Gx_mode decides whether the concurrency check runs and which statement type the Updating
        ' event reports.
        Gx_mode = Mode.FromRowState(rowxUsers.RowState)

        ' Reading the Original version of an Added row throws, so current values are captured for
        ' inserts. For Modified and Deleted rows, Original holds what was loaded, and
        ' CheckOptimisticConcurrencyXusers compares that with the database.
        If Not (rowxUsers.RowState = DataRowState.Added) Then
            m__UserNameOriginal = rowxUsers("UserName", DataRowVersion.Original)
            m__UserPasswordOriginal = rowxUsers("UserPassword", DataRowVersion.Original)
            m__UserIsActiveOriginal = rowxUsers("UserIsActive", DataRowVersion.Original)
            m__PrivilegeIDOriginal = rowxUsers("PrivilegeID", DataRowVersion.Original)
        Else
            m__UserNameOriginal = rowxUsers("UserName")
            m__UserPasswordOriginal = rowxUsers("UserPassword")
            m__UserIsActiveOriginal = rowxUsers("UserIsActive")
            m__PrivilegeIDOriginal = rowxUsers("PrivilegeID")
        End If

        ' This flag alone makes Update choose Delete for the row.
        _Gxremove = rowxUsers.RowState = DataRowState.Deleted


        ' Current values of a deleted row can't be read. From here on the clone built from its
        ' original values stands in for it, so Delete can read the key and event handlers get a
        ' readable row.
        If _Gxremove Then
            rowxUsers = CType(DataSetUtil.CloneOriginalDataRow(rowxUsers), xUsersDataSet.xUsersRow)
        End If


    End Sub

    ''' <summary>
    ''' Runs only after an INSERT or UPDATE reported a foreign key error. It looks up the references
    ''' in a fixed order, xPrivileges, and throws the exception for the first one that is missing.
    ''' When all exist it throws ForeignKeyNotFoundException with the refinterror message, so this
    ''' method never returns normally.
    ''' </summary>
    Private Sub CheckIntegrityErrorsXusers()

        Dim cmxUsersSelect4 As ReadWriteCommand
        Dim xUsersSelect4 As IDataReader


        cmxUsersSelect4 = connDefault.GetCommand("SELECT [PrivilegeID] " & "FROM [xPrivileges] WITH (NOLOCK) " & "WHERE [PrivilegeID] = @PrivilegeID ", False)
        If cmxUsersSelect4.IDbCommand.Parameters.Count = 0 Then
            cmxUsersSelect4.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@PrivilegeID", System.Data.DbType.Int64))
        End If
        ' The parameter takes the value from the row being saved, not from the stored row.
        cmxUsersSelect4.SetParameter(0, rowxUsers("PrivilegeID"))

        xUsersSelect4 = cmxUsersSelect4.FetchData()

        If Not cmxUsersSelect4.HasMoreRows Then
            xUsersSelect4.Close()
            Throw New xPrivilegesForeignKeyNotFoundException(String.Format(CultureInfo.InvariantCulture, resourceManager.GetString("inex"), New String() {resourceManagerTables.GetString("xPrivileges")}))
        End If

        xUsersSelect4.Close()


        Throw New ForeignKeyNotFoundException(resourceManager.GetString("refinterror"))

    End Sub

    Private Sub CheckOptimisticConcurrencyXusers()

        Dim cmxUsersSelect5 As ReadWriteCommand
        Dim xUsersSelect5 As IDataReader


        ' There is no stored row to compare for an insert, so the check does work only when Gx_mode
        ' isn't Insert.
        If Gx_mode <> StatementType.Insert Then

            ' UPDLOCK holds an update lock on the row until the transaction opened in Update ends.
            ' Another transaction therefore can't change the row between this comparison and the
            ' UPDATE or DELETE that follows.
            cmxUsersSelect5 = connDefault.GetCommand("SELECT [UserID], [UserName], [UserPassword], [UserIsActive], [PrivilegeID] " & "FROM [xUsers] WITH (UPDLOCK) " & "WHERE [UserID] = @UserID ", False)
            If cmxUsersSelect5.IDbCommand.Parameters.Count = 0 Then
                cmxUsersSelect5.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@UserID", System.Data.DbType.Int64))
            End If
            cmxUsersSelect5.SetParameter(0, rowxUsers("UserID"))

            xUsersSelect5 = cmxUsersSelect5.FetchData()

            ' When the row can't be read under the lock, the save fails with
            ' xUsersDataLockedException and Update rolls back the whole batch.
            If (cmxUsersSelect5.Locked()) Then
                xUsersSelect5.Close()
                Throw New xUsersDataLockedException(String.Format(CultureInfo.InvariantCulture, resourceManager.GetString("lock"), New String() {resourceManagerTables.GetString("xUsers")}))
            End If

            ' Each column read back under UPDLOCK is compared with the value captured in
            ' ReadRowXusers. A row that no longer exists also counts as changed; OrElse stops before
            ' any column is read from a reader that has no current row.
            If Not cmxUsersSelect5.HasMoreRows _
                OrElse Not StringUtil.ObjectStringEquals(m__UserNameOriginal, dsDefault.Db.GetString(xUsersSelect5, 1)) _
                OrElse Not StringUtil.ObjectStringEquals(m__UserPasswordOriginal, dsDefault.Db.GetString(xUsersSelect5, 2)) _
                OrElse Not (m__UserIsActiveOriginal).Equals(dsDefault.Db.GetBoolean(xUsersSelect5, 3)) _
                OrElse Not (m__PrivilegeIDOriginal).Equals(dsDefault.Db.GetInt64(xUsersSelect5, 4)) Then
                xUsersSelect5.Close()
                Throw New xUsersDataChangedException(String.Format(CultureInfo.InvariantCulture, resourceManager.GetString("waschg"), New String() {resourceManagerTables.GetString("xUsers")}))
            End If

            xUsersSelect5.Close()

        End If

    End Sub

    Private Sub InsertXusers()

        Dim insertstmt As ReadWriteCommand


        CheckOptimisticConcurrencyXusers()

        AfterConfirmXusers()

        ' UserID is left out of the column list because the server assigns it. The trailing SELECT
        ' SCOPE_IDENTITY() returns it in the same batch.
        insertstmt = connDefault.GetCommand("INSERT INTO [xUsers] " & "([UserName], [UserPassword], [UserIsActive], [PrivilegeID]) " & "VALUES " & "(@UserName, @UserPassword, @UserIsActive, @PrivilegeID); SELECT SCOPE_IDENTITY()", False)
        ' Parameters are added only when the command has none. SetParameter indexes follow this Add
        ' order.
        If insertstmt.IDbCommand.Parameters.Count = 0 Then
            insertstmt.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@UserName", System.Data.DbType.String, 50))
            insertstmt.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@UserPassword", System.Data.DbType.String, 50))
            insertstmt.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@UserIsActive", System.Data.DbType.Boolean))
            insertstmt.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@PrivilegeID", System.Data.DbType.Int64))
        End If
        ' Foreign key and duplicate key failures of this statement are then read from
        ' ForeignKeyError and DupKey below.
        insertstmt.ErrorMask = insertstmt.ErrorMask Or ErrorMask.FkReferenced Or ErrorMask.Dup
        insertstmt.SetParameter(0, rowxUsers("UserName"))
        insertstmt.SetParameter(1, rowxUsers("UserPassword"))
        insertstmt.SetParameter(2, rowxUsers("UserIsActive"))
        insertstmt.SetParameter(3, rowxUsers("PrivilegeID"))

        Dim maxidReader As IDataReader


        maxidReader = insertstmt.FetchData()

        If Not insertstmt.ForeignKeyError AndAlso Not insertstmt.DupKey Then
            ' SCOPE_IDENTITY() returns a numeric value, so it is read as Decimal and converted. For
            ' inserts, rowxUsers is the row in the caller's dataset, so the caller sees the new key
            ' after Update.
            rowxUsers.UserID = Convert.ToInt64(maxidReader.GetDecimal(0))
            maxidReader.Close()
        Else
            maxidReader.Close()
        End If


        ' CheckIntegrityErrorsXusers always throws, so an insert with a foreign key failure never
        ' reaches the Updated event.
        If insertstmt.ForeignKeyError Then
            CheckIntegrityErrorsXusers()
        End If

        If insertstmt.DupKey Then
            Throw New ConstraintException(String.Format(CultureInfo.InvariantCulture, "Duplicate key in {0}", resourceManagerTables.GetString("xUsers")))
        End If

        OnxUsersUpdated(New xUsersEventArgs(rowxUsers, StatementType.Insert))

        EndLevelXusers()

    End Sub

    Private Sub UpdateXusers()

        Dim updatestmt As ReadWriteCommand


        CheckOptimisticConcurrencyXusers()

        AfterConfirmXusers()

        updatestmt = connDefault.GetCommand("UPDATE [xUsers] " & "SET [UserName]=@UserName, [UserPassword]=@UserPassword, [UserIsActive]=@UserIsActive, [PrivilegeID]=@PrivilegeID " & " WHERE [UserID] = @UserID", False)
        If updatestmt.IDbCommand.Parameters.Count = 0 Then
            updatestmt.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@UserName", System.Data.DbType.String, 50))
            updatestmt.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@UserPassword", System.Data.DbType.String, 50))
            updatestmt.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@UserIsActive", System.Data.DbType.Boolean))
            updatestmt.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@PrivilegeID", System.Data.DbType.Int64))
            ' The key is added last to match the WHERE clause.
            updatestmt.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@UserID", System.Data.DbType.Int64))
        End If
        updatestmt.ErrorMask = updatestmt.ErrorMask Or ErrorMask.FkReferenced

        updatestmt.SetParameter(0, rowxUsers("UserName"))
        updatestmt.SetParameter(1, rowxUsers("UserPassword"))
        updatestmt.SetParameter(2, rowxUsers("UserIsActive"))
        updatestmt.SetParameter(3, rowxUsers("PrivilegeID"))
        updatestmt.SetParameter(4, rowxUsers("UserID"))
        updatestmt.ExecuteStmt()


        If updatestmt.ForeignKeyError Then
            CheckIntegrityErrorsXusers()
        End If

        ' Raised only after the UPDATE and any foreign key checks have passed.
        OnxUsersUpdated(New xUsersEventArgs(rowxUsers, StatementType.Update))

        EndLevelXusers()

    End Sub

    Private Sub Delete()


        ' Delete mode makes the concurrency check run, since it skips only Insert, and lets Updating
        ' handlers see StatementType.Delete.
        Gx_mode = StatementType.Delete
        CheckOptimisticConcurrencyXusers()

        AfterConfirmXusers()

        Dim delstmt As ReadWriteCommand


        delstmt = connDefault.GetCommand("DELETE FROM [xUsers]  WHERE [UserID] = @UserID", False)
        If delstmt.IDbCommand.Parameters.Count = 0 Then
            delstmt.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@UserID", System.Data.DbType.Int64))
        End If
        delstmt.ErrorMask = delstmt.ErrorMask Or ErrorMask.FkReferenced
        delstmt.SetParameter(0, rowxUsers("UserID"))
        delstmt.ExecuteStmt()


        If delstmt.ForeignKeyError Then
            CheckDeleteErrorsXusers()
        End If

        ' For deletes, handlers receive the clone holding the original values.
        OnxUsersUpdated(New xUsersEventArgs(rowxUsers, StatementType.Delete))
        ' This marks the clone from ReadRowXusers, not the row in the caller's dataset.
        rowxUsers.Delete()


        sMode110 = Gx_mode
        Gx_mode = StatementType.Delete
        EndLevelXusers()

        Gx_mode = sMode110


    End Sub

    ''' <summary>
    ''' Runs only after the DELETE reported a foreign key error. It checks the dependent tables in a
    ''' fixed order and throws the exception for the first one that still holds a row with this
    ''' UserID. TOP 1 is used because only existence matters. When none has such a row, the method
    ''' returns without throwing.
    ''' </summary>
    Private Sub CheckDeleteErrorsXusers()

        Dim cmxUsersSelect6 As ReadWriteCommand
        Dim xUsersSelect6 As IDataReader

        Dim cmxUsersSelect7 As ReadWriteCommand
        Dim xUsersSelect7 As IDataReader


        cmxUsersSelect6 = connDefault.GetCommand("SELECT TOP 1 [TransactionID] " & "FROM [eaTransaction] WITH (NOLOCK) " & "WHERE [UserID] = @UserID ", False)
        If cmxUsersSelect6.IDbCommand.Parameters.Count = 0 Then
            cmxUsersSelect6.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@UserID", System.Data.DbType.Int64))
        End If
        cmxUsersSelect6.SetParameter(0, rowxUsers("UserID"))

        xUsersSelect6 = cmxUsersSelect6.FetchData()

        If cmxUsersSelect6.HasMoreRows Then
            xUsersSelect6.Close()
            Throw New eaTransactionInvalidDeleteException(String.Format(resourceManager.GetString("del"), "eaTransaction"))
        End If

        xUsersSelect6.Close()


        cmxUsersSelect7 = connDefault.GetCommand("SELECT TOP 1 [LogId] " & "FROM [xErrorLogging] WITH (NOLOCK) " & "WHERE [UserID] = @UserID ", False)
        If cmxUsersSelect7.IDbCommand.Parameters.Count = 0 Then
            cmxUsersSelect7.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@UserID", System.Data.DbType.Int64))
        End If
        cmxUsersSelect7.SetParameter(0, rowxUsers("UserID"))

        xUsersSelect7 = cmxUsersSelect7.FetchData()

        If cmxUsersSelect7.HasMoreRows Then
            xUsersSelect7.Close()
            Throw New xErrorLoggingInvalidDeleteException(String.Format(resourceManager.GetString("del"), "xErrorLogging"))
        End If

        xUsersSelect7.Close()


    End Sub

    Private Sub EndLevelXusers()
        ' Resets IsModified after each row is written.
        IsModified = 0
    End Sub

    Private Sub ScanByUserID(ByVal startRow As Integer, ByVal maxRows As Integer)


        m_WhereString = " WHERE TM1.[UserID] = @UserID"

        ' Paging rule shared by every Scan method. A negative maxRows reads all matching rows. With
        ' startRow 0, TOP maxRows is used. Otherwise ROW_NUMBER, which counts from 1, selects the
        ' window, so startRow is a 0-based offset: startRow 20 and maxRows 10 give rows 21 to 30.
        ' All three forms order by the key, so pages stay stable for a given set of rows.
        If Not maxRows < 0 Then
            If startRow = 0 Then
                scmdbuf = "SELECT TOP " & maxRows.ToString & "  " & m_SelectString110 & "  FROM [xUsers] TM1 WITH (NOLOCK)" & m_WhereString & " ORDER BY TM1.[UserID]"
            Else
                scmdbuf = " SELECT * FROM ( SELECT  " & m_SelectString110 & ", ROW_NUMBER() OVER  (  ORDER BY TM1.[UserID] ) AS DK_PAGENUM " & "  FROM [xUsers] TM1 WITH (NOLOCK) " & m_WhereString & " ) AS DK_PAGE WHERE DK_PAGENUM BETWEEN " & (startRow + 1).ToString() & " AND " & (startRow + maxRows).ToString()
            End If

        Else
            scmdbuf = "SELECT " & m_SelectString110 & " FROM [xUsers] TM1 WITH (NOLOCK)" & m_WhereString & " ORDER BY TM1.[UserID] "
        End If

        cmxUsersSelect3 = connDefault.GetCommand(scmdbuf, False)
        If cmxUsersSelect3.IDbCommand.Parameters.Count = 0 Then
            cmxUsersSelect3.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@UserID", System.Data.DbType.Int64))
        End If
        cmxUsersSelect3.SetParameter(0, rowxUsers("UserID"))

        xUsersSelect3 = cmxUsersSelect3.FetchData()


        RcdFound110 = 0

        ScanLoadXusers()

        LoadDataXusers(maxRows)

    End Sub

    Private Sub ScanByPrivilegeID(ByVal startRow As Integer, ByVal maxRows As Integer)


        m_WhereString = " WHERE TM1.[PrivilegeID] = @PrivilegeID"

        If Not maxRows < 0 Then
            If startRow = 0 Then
                scmdbuf = "SELECT TOP " & maxRows.ToString & "  " & m_SelectString110 & "  FROM [xUsers] TM1 WITH (NOLOCK)" & m_WhereString & " ORDER BY TM1.[UserID]"
            Else
                scmdbuf = " SELECT * FROM ( SELECT  " & m_SelectString110 & ", ROW_NUMBER() OVER  (  ORDER BY TM1.[UserID] ) AS DK_PAGENUM " & "  FROM [xUsers] TM1 WITH (NOLOCK) " & m_WhereString & " ) AS DK_PAGE WHERE DK_PAGENUM BETWEEN " & (startRow + 1).ToString() & " AND " & (startRow + maxRows).ToString()
            End If

        Else
            scmdbuf = "SELECT " & m_SelectString110 & " FROM [xUsers] TM1 WITH (NOLOCK)" & m_WhereString & " ORDER BY TM1.[UserID] "
        End If

        cmxUsersSelect3 = connDefault.GetCommand(scmdbuf, False)
        If cmxUsersSelect3.IDbCommand.Parameters.Count = 0 Then
            cmxUsersSelect3.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@PrivilegeID", System.Data.DbType.Int64))
        End If
        cmxUsersSelect3.SetParameter(0, rowxUsers("PrivilegeID"))

        xUsersSelect3 = cmxUsersSelect3.FetchData()


        RcdFound110 = 0

        ScanLoadXusers()

        LoadDataXusers(maxRows)

    End Sub

    Private Sub ScanStartXusers(ByVal startRow As Integer, ByVal maxRows As Integer)


        m_WhereString = ""

        ' Same paging rule as ScanByUserID. With no WHERE clause, every row is a candidate.
        If Not maxRows < 0 Then
            If startRow = 0 Then
                scmdbuf = "SELECT TOP " & maxRows.ToString & "  " & m_SelectString110 & "  FROM [xUsers] TM1 WITH (NOLOCK)" & m_WhereString & " ORDER BY TM1.[UserID]"
            Else
                scmdbuf = " SELECT * FROM ( SELECT  " & m_SelectString110 & ", ROW_NUMBER() OVER  (  ORDER BY TM1.[UserID] ) AS DK_PAGENUM " & "  FROM [xUsers] TM1 WITH (NOLOCK) " & m_WhereString & " ) AS DK_PAGE WHERE DK_PAGENUM BETWEEN " & (startRow + 1).ToString() & " AND " & (startRow + maxRows).ToString()
            End If

        Else
            scmdbuf = "SELECT " & m_SelectString110 & " FROM [xUsers] TM1 WITH (NOLOCK)" & m_WhereString & " ORDER BY TM1.[UserID] "
        End If

        cmxUsersSelect3 = connDefault.GetCommand(scmdbuf, False)

        xUsersSelect3 = cmxUsersSelect3.FetchData()


        RcdFound110 = 0

        ScanLoadXusers()

        LoadDataXusers(maxRows)

    End Sub

    Private Sub ScanNextXusers()

        ' HasMoreRows follows Read, so ScanLoadXusers sees the end of the reader.
        cmxUsersSelect3.HasMoreRows = xUsersSelect3.Read()


        RcdFound110 = 0

        ScanLoadXusers()

    End Sub

    Private Sub ScanLoadXusers()
        ' Rows are loaded in Select mode. Update sets the mode again per row through ReadRowXusers.
        Gx_mode = StatementType.Select
        If cmxUsersSelect3.HasMoreRows Then
            RcdFound110 = 1

            ' The reader indexes follow m_SelectString110.
            rowxUsers("UserID") = dsDefault.Db.GetInt64(xUsersSelect3, 0)
            rowxUsers("UserName") = dsDefault.Db.GetString(xUsersSelect3, 1)
            rowxUsers("UserPassword") = dsDefault.Db.GetString(xUsersSelect3, 2)
            rowxUsers("UserIsActive") = dsDefault.Db.GetBoolean(xUsersSelect3, 3)
            rowxUsers("PrivilegeID") = dsDefault.Db.GetInt64(xUsersSelect3, 4)
        End If

    End Sub

    Private Sub ScanEndXusers()

        xUsersSelect3.Close()

    End Sub

    ''' <summary>
    ''' Raised after the concurrency check and before the SQL runs. A handler that throws stops the
    ''' write, and Update rolls back the batch.
    ''' </summary>
    Private Sub AfterConfirmXusers()
        OnxUsersUpdating(New xUsersEventArgs(rowxUsers, Gx_mode))
    End Sub

#End Region

#End Region

#End Region

    Private Sub CreateNewRowXusers()


        rowxUsers = xUsersSet.xUsers.NewxUsersRow()

    End Sub

    Private Sub LoadChildXusers(ByVal startRow As Integer, ByVal maxRows As Integer)

        CreateNewRowXusers()

        'disable dataset constraints
        Dim enforce As Boolean = xUsersSet.EnforceConstraints

        'load data
        xUsersSet.xUsers.BeginLoadData()
        ' BeginLoadData suspends notifications, index upkeep and constraints while rows are added.
        ' EndLoadData checks them again and can throw ConstraintException. EnforceConstraints is put
        ' back to its value from before the load.
        ScanStartXusers(startRow, maxRows)
        xUsersSet.xUsers.EndLoadData()

        'restore constraints
        xUsersSet.EnforceConstraints = enforce

    End Sub

    Private Sub LoadDataXusers(ByVal maxRows As Integer)


        'check if result set is empty
        Dim resultSetEmpty As Integer
        resultSetEmpty = 0

        If Not RcdFound110 = 0 Then
            ' The Scan method already loaded the first record into this row. Loading it again reads
            ' the same reader position into the same row.
            ScanLoadXusers()
            ' The loop stops at the end of the reader or once the count reaches maxRows. With
            ' maxRows -1 the count never equals it, so every row is read.
            Do While ((Not (RcdFound110 = 0)) AndAlso Not (resultSetEmpty = maxRows))
                resultSetEmpty = resultSetEmpty + 1
                ' The filled row is added, and then a fresh unattached row takes the next record.
                LoadRowXusers()

                CreateNewRowXusers()
                ScanNextXusers()
            Loop
        End If


        'try to restore current row

        If resultSetEmpty > 0 Then
            ' RcdFound110 ends at 1 when at least one row was added and at 0 otherwise. FillByUserID
            ' returns its result from this value.
            RcdFound110 = 1
        End If

        ScanEndXusers()

        If xUsersSet.xUsers.Count > 0 Then
            rowxUsers = xUsersSet.xUsers(xUsersSet.xUsers.Count - 1)
        End If

    End Sub

    Private Sub LoadByUserID(ByVal startRow As Integer, ByVal maxRows As Integer)

        'disable dataset constraints
        Dim enforce As Boolean = xUsersSet.EnforceConstraints

        'load data
        xUsersSet.xUsers.BeginLoadData()
        ScanByUserID(startRow, maxRows)
        xUsersSet.xUsers.EndLoadData()

        'restore constraints
        xUsersSet.EnforceConstraints = enforce


        'try to restore current row
        If xUsersSet.xUsers.Count > 0 Then
            rowxUsers = xUsersSet.xUsers(xUsersSet.xUsers.Count - 1)
        End If

    End Sub

    Private Sub LoadByPrivilegeID(ByVal startRow As Integer, ByVal maxRows As Integer)

        'disable dataset constraints
        Dim enforce As Boolean = xUsersSet.EnforceConstraints

        'load data
        xUsersSet.xUsers.BeginLoadData()
        ScanByPrivilegeID(startRow, maxRows)
        xUsersSet.xUsers.EndLoadData()

        'restore constraints
        xUsersSet.EnforceConstraints = enforce


        'try to restore current row
        If xUsersSet.xUsers.Count > 0 Then
            rowxUsers = xUsersSet.xUsers(xUsersSet.xUsers.Count - 1)
        End If

    End Sub

    Private Sub AddRowXusers()

        xUsersSet.xUsers.AddxUsersRow(rowxUsers)

    End Sub

#Region "Events"

    'Delegates for the update event
    Public Delegate Sub xUsersUpdateEventHandler(ByVal sender As Object, ByVal e As xUsersEventArgs)

    ''' <summary>
    ''' An event on the xUsers table
    ''' </summary>
    Public Event xUsersUpdated As xUsersUpdateEventHandler

    ''' <summary>
    ''' Raised only when at least one handler is attached.
    ''' </summary>
    Private Sub OnxUsersUpdated(ByVal e As xUsersEventArgs)

        If Not xUsersUpdatedEvent Is Nothing Then
            RaiseEvent xUsersUpdated(Me, e)
        End If

    End Sub

    ''' <summary>
    ''' An event on the xUsers table
    ''' </summary>
    Public Event xUsersUpdating As xUsersUpdateEventHandler

    Private Sub OnxUsersUpdating(ByVal e As xUsersEventArgs)
        If Not xUsersUpdatingEvent Is Nothing Then
            RaiseEvent xUsersUpdating(Me, e)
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
        RcdFound110 = 0
        scmdbuf = ""
        recordCount = 0
        _Gxremove = False
        ' Fresh objects serve as placeholders. ReadRowXusers overwrites them before any comparison
        ' runs.
        m__UserNameOriginal = New Object()
        m__UserPasswordOriginal = New Object()
        m__UserIsActiveOriginal = New Object()
        m__PrivilegeIDOriginal = New Object()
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
    ''' Event data for xUsersUpdating and xUsersUpdated: the row being written and the statement
    ''' type. For deletes the row is the clone of the original values.
    ''' </summary>
    Public Class xUsersEventArgs
        Inherits System.EventArgs

        Private m_statementType As System.Data.StatementType

        Private m_dataRow As xUsersDataSet.xUsersRow

        Public Sub New(ByVal row As xUsersDataSet.xUsersRow, ByVal statementType As System.Data.StatementType)
            MyBase.New()
            m_dataRow = row
            m_statementType = statementType
        End Sub

        Public ReadOnly Property StatementType() As System.Data.StatementType
            Get
                Return m_statementType
            End Get
        End Property

        Public Property Row() As xUsersDataSet.xUsersRow
            Get
                Return m_dataRow
            End Get
            Set(ByVal Value As xUsersDataSet.xUsersRow)
                m_dataRow = Value
            End Set
        End Property

    End Class

    <Serializable()> _
    Public Class xUsersNotFoundException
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
    Public Class xPrivilegesForeignKeyNotFoundException
        Inherits Deklarit.ForeignKeyNotFoundException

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
    Public Class ForeignKeyNotFoundException
        Inherits Deklarit.ForeignKeyNotFoundException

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
    Public Class xUsersDataLockedException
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
    Public Class xUsersDataChangedException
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
    Public Class eaTransactionInvalidDeleteException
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
    Public Class xErrorLoggingInvalidDeleteException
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
