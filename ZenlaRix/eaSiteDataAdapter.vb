' Loads rows of the eaSite table into an eaSiteDataSet and writes the set's changes back, through
' a Deklarit DataStore on SQL Server. Every public entry point first calls InitializeMembers to
' build a fresh store, opens a connection tied to the current transaction, points the shared row
' and set fields at the caller's data, and disposes the store in Cleanup when done. Loading runs a
' scan: a reader is opened, each record is copied into a new row, and the row is added to the
' table. Update walks the changed rows inside one transaction and for each row reads its original
' values, checks them against the database, raises Updating, runs the insert, update or delete,
' then raises Updated. The steps pass their state through instance fields (current row, mode,
' found flag, reader), so the calls within one operation depend on this order.
Imports System
Imports System.Data
Imports System.Data.Common
Imports Deklarit
Imports Deklarit.Data
Imports Deklarit.Utils
Imports System.Runtime.Serialization
Imports System.Resources
Imports System.Reflection
Imports System.Globalization


''' <summary>
''' Public operations reset the instance fields they rely on before each use, so one adapter
''' instance can serve several calls in sequence.
''' </summary>
Public Class eaSiteDataAdapter
    Implements System.Data.IDataAdapter, IeaSiteDataAdapter
    ''' <summary>
    ''' Target set of the current operation; InitializeMembers creates a placeholder and each public
    ''' method then replaces it with the caller's set.
    ''' </summary>
    Private eaSiteSet As eaSiteDataSet
    ''' <summary>
    ''' Passed to GetReadWriteConnection so commands join an outer transaction; Initialize fills it
    ''' from the thread's named slot when it is still Nothing.
    ''' </summary>
    Private daCurrentTransaction As IDbTransaction
    ''' <summary>
    ''' The row being loaded or written; scans fill a detached new row before adding it, and Update
    ''' points it at each changed row in turn.
    ''' </summary>
    Private roweaSite As eaSiteDataSet.eaSiteRow
    ''' <summary>
    ''' Created only by GetFillParameters; once it exists, Fill(eaSiteDataSet) loads by the key in
    ''' its first parameter instead of loading all rows.
    ''' </summary>
    Private fillDataParameters() As DbParameter
    ''' <summary>
    ''' Column order here must match the reader ordinals 0 to 4 used by ScanLoadEasite.
    ''' </summary>
    Private ReadOnly m_SelectString52 As String = "TM1.[SiteID], TM1.[SiteName], TM1.[SiteDescription], TM1.[SiteNotes], TM1.[SiteIsActive]"

    'Event define and throw region

    Public Event eaSiteUpdated As eaSiteUpdateEventHandler

    Private Sub OneaSiteUpdated(ByVal e As eaSiteEventArgs)
        If Not eaSiteUpdatedEvent Is Nothing Then
            RaiseEvent eaSiteUpdated(Me, e)
        End If
    End Sub

    Public Event eaSiteUpdating As eaSiteUpdateEventHandler

    Private Sub OneaSiteUpdating(ByVal e As eaSiteEventArgs)
        If Not eaSiteUpdatingEvent Is Nothing Then
            RaiseEvent eaSiteUpdating(Me, e)
        End If
    End Sub

    ''' <summary>
    ''' Cleanup disposes dsDefault at the end of every public call, so each call must build a new
    ''' DataStore here before asking it for a connection.
    ''' </summary>
    Private Sub InitializeMembers()
        Me.eaSiteSet = New eaSiteDataSet()
        Initialize()
        dsDefault = New DataStore(New SqlServer2005Handler(), "System.Data.SqlClient", Configuration.ConnectionString, DeklaritTransaction.TransactionSlotName)

    End Sub 'initialize_members


    Public Property Transaction() As System.Data.IDbTransaction
        Get
            Return daCurrentTransaction
        End Get
        Set(ByVal Value As System.Data.IDbTransaction)
            daCurrentTransaction = Value
        End Set
    End Property

    ''' <summary>
    ''' The setter discards the value, so Passthrough is always reported.
    ''' </summary>
    Public Property MissingMappingAction() As System.Data.MissingMappingAction Implements System.Data.IDataAdapter.MissingMappingAction
        Get
            Return System.Data.MissingMappingAction.Passthrough
        End Get
        Set(ByVal Value As System.Data.MissingMappingAction)
        End Set
    End Property
    ''' <summary>
    ''' The setter discards the value, so Ignore is always reported.
    ''' </summary>
    Public Property MissingSchemaAction() As System.Data.MissingSchemaAction Implements System.Data.IDataAdapter.MissingSchemaAction
        Get
            Return System.Data.MissingSchemaAction.Ignore
        End Get
        Set(ByVal Value As System.Data.MissingSchemaAction)
        End Set
    End Property
    ''' <summary>
    ''' A new empty collection is returned on each get, so mappings added to it are not kept.
    ''' </summary>
    Public ReadOnly Property TableMappings() As System.Data.ITableMappingCollection Implements System.Data.IDataAdapter.TableMappings
        Get
            Return New DataTableMappingCollection
        End Get
    End Property
    ''' <summary>
    ''' Reads no schema from the database: it only copies the tables already in the dataset into an
    ''' array, and schemaType is not used.
    ''' </summary>
    Public Overridable Function FillSchema(ByVal dataSet As DataSet, ByVal schemaType As SchemaType) As DataTable() Implements IDataAdapter.FillSchema
        Dim newTables(dataSet.Tables.Count - 1) As DataTable
        dataSet.Tables.CopyTo(newTables, 0)
        Return newTables
    End Function

    'Fill functions start here

    'by dataRecord
    Public Overridable Overloads Function Fill(ByVal dataSet As eaSiteDataSet, ByVal dataRecord As IDataRecord) As Integer

        ' The SiteID field is converted with CLng, so the record must hold a number in that field.
        Return Fill(dataSet, CLng(dataRecord("SiteID")))

    End Function

    Public Overridable Overloads Function Fill(ByVal dataSet As eaSiteDataSet, ByVal dataRecord As DataRow) As Integer

        Return Fill(dataSet, CLng(dataRecord("SiteID")))

    End Function

    'by primary key
    Public Overridable Overloads Function Fill(ByVal dataSet As eaSiteDataSet, ByVal siteID As Long) As Integer Implements IeaSiteDataAdapter.Fill

        ' A key with no row raises eaSiteNotFoundException; when a row is found the return value
        ' is always 0, not a row count.
        If (Not FillBySiteID(dataSet, siteID)) Then
            Throw New eaSiteNotFoundException(String.Format(CultureInfo.InvariantCulture, resourceManager.GetString("inex"), resourceManagerTables.GetString("eaSite")))
        End If

        Return 0

    End Function

    'all records
    Public Overridable Overloads Function Fill(ByVal dataSet As eaSiteDataSet) As Integer Implements IeaSiteDataAdapter.Fill

        ' When GetFillParameters has been called, the first parameter's Value is parsed as the
        ' key, e.g. Value 42 becomes Fill(dataSet, 42), so Value must be set before calling.
        If (Not fillDataParameters Is Nothing) Then
            Call Fill(dataSet, Long.Parse(fillDataParameters(0).Value.ToString))
        Else

            Try

                Call InitializeMembers()
                Me.connDefault = Me.dsDefault.GetReadWriteConnection(Me.daCurrentTransaction)
                ' Replaces the placeholder set from InitializeMembers so that scanned rows are
                ' added to the caller's table.
                Me.eaSiteSet = dataSet

                ' startRow 0 with maxRows -1 means no paging: ScanStartEasite builds a plain
                ' SELECT, and the load loop's count never equals -1, so every row is added.
                LoadChildEasite(0, - 1)


                ' Marks the loaded rows Unchanged so that a later Update does not insert them
                ' again.
                dataSet.AcceptChanges()

            Finally
                ' Disposes the store even when the load throws.
                Call Cleanup()
            End Try
        End If

        Return 0

    End Function

    ''' <summary>
    ''' Returns True when at least one row was loaded; a missing key leaves the table untouched and
    ''' returns False instead of throwing.
    ''' </summary>
    Public Overridable Overloads Function FillBySiteID(ByVal dataSet As eaSiteDataSet, ByVal siteID As Long) As Boolean Implements IeaSiteDataAdapter.FillBySiteID

        Call InitializeMembers()
        Me.connDefault = Me.dsDefault.GetReadWriteConnection(Me.daCurrentTransaction)
        Me.eaSiteSet = dataSet
        ' The new row stays detached and only carries SiteID as the query parameter; it is filled
        ' and added to the table only if the database returns a record.
        Me.roweaSite = eaSiteSet.eaSite.NeweaSiteRow()

        Me.roweaSite.SiteID = siteID

        Try

            LoadBySiteID(0, - 1)

            dataSet.AcceptChanges()

        Finally
            Call Cleanup()
        End Try

        ' RcdFound52 is set to 1 by LoadDataEasite when it added a row, and as a plain field it
        ' still holds that value after Cleanup.
        If (RcdFound52 = 0) Then
            Return False
        End If
        Return True

    End Function
    ''' <summary>
    ''' A typed set is filled directly; any other DataSet is filled through a temporary
    ''' eaSiteDataSet whose rows are then merged into it.
    ''' </summary>
    Public Overridable Overloads Function Fill(ByVal dataSet As DataSet) As Integer Implements IeaSiteDataAdapter.Fill, IDataAdapter.Fill

        'This gets called in two cases: from Fill(eaSiteDataSet) and from user code
        eaSiteSet = TryCast(dataSet, eaSiteDataSet)
        If (Not eaSiteSet Is Nothing) Then

            'Fill(eaSiteSet) was called
            Return Fill(eaSiteSet)
        Else

            'User passed another type of dataset
            eaSiteSet = New eaSiteDataSet()
            ' The argument's static type is eaSiteDataSet, so this binds to the typed overload and
            ' does not call back into this method.
            Fill(eaSiteSet)
            dataSet.Merge(eaSiteSet)
            Return 0
        End If

    End Function

    ''' <summary>
    ''' startRow is a zero-based offset and maxRows the page size; e.g. startRow 20, maxRows 10
    ''' fetches ROW_NUMBER 21 to 30 ordered by SiteID, and startRow 0 uses TOP 10.
    ''' </summary>
    Public Overridable Overloads Function FillPage(ByVal dataSet As eaSiteDataSet, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer Implements IeaSiteDataAdapter.FillPage

        Call InitializeMembers()
        Me.connDefault = Me.dsDefault.GetReadWriteConnection(Me.daCurrentTransaction)
        Me.eaSiteSet = dataSet

        Try


            LoadChildEasite(startRow, maxRows)

            dataSet.AcceptChanges()

        Finally
            Call Cleanup()
        End Try

        Return 0

    End Function

    Public Overridable Function GetRecordCount() As Integer Implements IeaSiteDataAdapter.GetRecordCount
        Try
            Call InitializeMembers()
            ' Cleanup runs in Finally after the count is returned, so the store is disposed on
            ' both success and failure.
            Return GetInternalRecordCount()
        Finally
            Cleanup()
        End Try
    End Function

    ''' <summary>
    ''' Opens its own connection, so it depends on InitializeMembers having created dsDefault first.
    ''' </summary>
    Private Overloads Function GetInternalRecordCount() As Integer

        Me.connDefault = Me.dsDefault.GetReadWriteConnection(Me.daCurrentTransaction)
        ' NOLOCK lets SQL Server count rows without waiting on locks, so the total can include
        ' rows from uncommitted transactions.
        cmeaSiteSelect1 = Me.connDefault.GetCommand("SELECT COUNT(*) FROM [eaSite] WITH (NOLOCK) ", False)
        eaSiteSelect1 = cmeaSiteSelect1.FetchData()
        ' A NULL count is turned into 0.
        If eaSiteSelect1.IsDBNull(0) Then
            recordCount = 0
        Else
            recordCount = eaSiteSelect1.GetInt32(0)
        End If

        eaSiteSelect1.Close()

        Return recordCount

    End Function
    ''' <summary>
    ''' Builds a single Int64 SiteID parameter through the SqlClient provider factory on first call
    ''' and returns that same array afterwards, so a Value set by the caller reaches
    ''' Fill(eaSiteDataSet).
    ''' </summary>
    Public Overridable Function GetFillParameters() As IDataParameter() Implements System.Data.IDataAdapter.GetFillParameters
        If (fillDataParameters Is Nothing) Then
            Dim factory As DbProviderFactory = DbProviderFactories.GetFactory("System.Data.SqlClient")
            Dim siteIDParameter As DbParameter = factory.CreateParameter
            siteIDParameter.ParameterName = "SiteID"
            siteIDParameter.DbType = DbType.Int64
            Me.fillDataParameters = New DbParameter() {siteIDParameter}
        End If

        Return fillDataParameters
    End Function

    Public Overridable Function Update(ByVal dataSet As DataSet) As Integer Implements IeaSiteDataAdapter.Update, IDataAdapter.Update

        Call InitializeMembers()

        ' DirectCast throws InvalidCastException for a DataSet of another type; only a Nothing
        ' argument reaches the ArgumentException branch below.
        Me.eaSiteSet = DirectCast(dataSet, eaSiteDataSet)
        Me.connDefault = Me.dsDefault.GetReadWriteConnection(Me.daCurrentTransaction)

        If Not (Me.eaSiteSet Is Nothing) Then

            Try
                ' All rows are written in one transaction: any exception rolls back every row
                ' already written in this call and is then rethrown.
                Me.connDefault.BeginTransaction()

                Dim rowx1 As eaSiteDataSet.eaSiteRow
                ' Enumerating the table includes Deleted rows, which ReadRowEasite handles by
                ' switching to a copy of their original values.
                For Each rowx1 In Me.eaSiteSet.eaSite

                    roweaSite = rowx1

                    If (Helpers.IsRowChanged(roweaSite)) Then


                        ' Must run before the branch below because it sets _Gxremove and the
                        ' original values that the concurrency check compares.
                        Call ReadRowEasite()
                        ' Added rows are inserted, Deleted rows are deleted, and any other changed
                        ' row is updated.
                        If (roweaSite.RowState = DataRowState.Added) Then

                            Call InsertEasite()

                        ElseIf (_Gxremove) Then

                            Call Delete()

                        Else

                            Call UpdateEasite()

                        End If
                    End If
                Next

                Me.connDefault.Commit()

                ' Called only after Commit, so rows become Unchanged and deleted rows leave the
                ' table only once the database accepted every change.
                dataSet.AcceptChanges()

            Catch e As System.Exception
                Me.connDefault.Rollback()
                Throw e

            Finally
                Call Cleanup()
            End Try

        Else
            ' The store created by InitializeMembers is disposed before the null dataset is
            ' rejected.
            Call Cleanup()
            Throw New ArgumentException(resourceManager.GetString("nulldset"))
        End If


        Return 0

    End Function


    'Load/insert functions start here

    Private Sub LoadRowEasite()

        AddRowEasite()


    End Sub

    ''' <summary>
    ''' Sets the mode from the row state and stores the values that CheckOptimisticConcurrencyEasite
    ''' later expects to find in the database.
    ''' </summary>
    Private Sub ReadRowEasite()

        Me.Gx_mode = Deklarit.Utils.Mode.FromRowState(roweaSite.RowState)


        ' Existing rows compare against their Original version, the values as last loaded or
        ' accepted; Added rows have no Original version, so their current values are used.
        If (roweaSite.RowState <> DataRowState.Added) Then

            m__SiteNameOriginal = roweaSite("SiteName", DataRowVersion.Original)

            m__SiteDescriptionOriginal = roweaSite("SiteDescription", DataRowVersion.Original)

            m__SiteNotesOriginal = roweaSite("SiteNotes", DataRowVersion.Original)

            m__SiteIsActiveOriginal = roweaSite("SiteIsActive", DataRowVersion.Original)


        Else

            m__SiteNameOriginal = roweaSite("SiteName")

            m__SiteDescriptionOriginal = roweaSite("SiteDescription")

            m__SiteNotesOriginal = roweaSite("SiteNotes")

            m__SiteIsActiveOriginal = roweaSite("SiteIsActive")


        End If

        ' Deleted rows cannot be read through the current version, so the row is replaced by a
        ' copy of its original values; from here on roweaSite is that copy, which supplies SiteID
        ' to the delete and is the row passed to the events.
        _Gxremove = (roweaSite.RowState = DataRowState.Deleted)


        If (_Gxremove) Then
            roweaSite = DirectCast(DataSetUtil.CloneOriginalDataRow(roweaSite), eaSiteDataSet.eaSiteRow)
        End If


    End Sub


    'Load

    Private Sub GetByPrimaryKey()

        ' Reads one record by key into roweaSite and sets RcdFound52 to 1 or 0.
        Dim cmdbuf As String

        cmdbuf = "SELECT [SiteID], [SiteName], [SiteDescription], [SiteNotes], [SiteIsActive] FROM [eaSite] WITH (NOLOCK) WHERE [SiteID] = @SiteID "

        Dim cmGetByKeyeaSite As ReadWriteCommand = Me.connDefault.GetCommand(cmdbuf, False)
        Dim reader As IDataReader
        ' The parameter is added only when the command has none, so a command that already carries
        ' it does not get a second copy.
        If (cmGetByKeyeaSite.IDbCommand.Parameters.Count = 0) Then
            cmGetByKeyeaSite.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@SiteID", DbType.Int64))
        End If
        cmGetByKeyeaSite.SetParameter(0, roweaSite("SiteID"))

        reader = cmGetByKeyeaSite.FetchData
        ' FetchData leaves the reader on its first record and reports it through HasMoreRows, so
        ' the columns are read without calling Read.
        If (cmGetByKeyeaSite.HasMoreRows) Then
            RcdFound52 = 1

            roweaSite("SiteID") = Me.dsDefault.Db.GetInt64(reader, 0)


            roweaSite("SiteName") = Me.dsDefault.Db.GetString(reader, 1)


            roweaSite("SiteDescription") = Me.dsDefault.Db.GetString(reader, 2)


            roweaSite("SiteNotes") = Me.dsDefault.Db.GetString(reader, 3)


            roweaSite("SiteIsActive") = Me.dsDefault.Db.GetBoolean(reader, 4)


            sMode52 = Gx_mode

            Gx_mode = StatementType.Select


            Gx_mode = sMode52

        Else

            RcdFound52 = 0

        End If

        reader.Close()

    End Sub 'Load


    ''' <summary>
    ''' Holds Gx_mode while it is temporarily overridden, so it can be put back afterwards.
    ''' </summary>
    Private sMode52 As StatementType

    'Check concurrency

    Private Sub CheckOptimisticConcurrencyEasite()

        ' Inserts have no stored record to compare against, so the check runs only for updates and
        ' deletes.
        If (Me.Gx_mode <> StatementType.Insert) Then

            Dim cmdbuf As String


            ' UPDLOCK makes SQL Server hold an update lock on the row until the transaction ends,
            ' so no other writer can change it between this check and the write that follows.
            cmdbuf = "SELECT [SiteID], [SiteName], [SiteDescription], [SiteNotes], [SiteIsActive] FROM [eaSite] WITH (UPDLOCK) WHERE [SiteID] = @SiteID "


            Dim cmoptimisticeaSite As ReadWriteCommand = Me.connDefault.GetCommand(cmdbuf, False)
            If (cmoptimisticeaSite.IDbCommand.Parameters.Count = 0) Then

                cmoptimisticeaSite.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@SiteID", DbType.Int64))
            End If
            cmoptimisticeaSite.SetParameter(0, roweaSite("SiteID"))
            Dim reader As IDataReader = cmoptimisticeaSite.FetchData

            ' A lock held by another session raises eaSiteDataLockedException instead of the
            ' change check.
            If (cmoptimisticeaSite.Locked) Then

                reader.Close()
                Throw New eaSiteDataLockedException(String.Format(CultureInfo.InvariantCulture, resourceManager.GetString("lock"), resourceManagerTables.GetString("eaSite")))

            End If

            ' A missing row or any column differing from its original value raises
            ' eaSiteDataChangedException; e.g. a row loaded with SiteName "A" that another user
            ' has since set to "B" fails here, and Update rolls back. OrElse means the columns are
            ' read only when a record exists.
            If (Not cmoptimisticeaSite.HasMoreRows) OrElse (Not StringUtil.ObjectStringEquals(m__SiteNameOriginal, Me.dsDefault.Db.GetString(reader, 1))) OrElse (Not StringUtil.ObjectStringEquals(m__SiteDescriptionOriginal, Me.dsDefault.Db.GetString(reader, 2))) OrElse (Not StringUtil.ObjectStringEquals(m__SiteNotesOriginal, Me.dsDefault.Db.GetString(reader, 3))) OrElse (Not m__SiteIsActiveOriginal.Equals(Me.dsDefault.Db.GetBoolean(reader, 4))) Then

                reader.Close()
                Throw New eaSiteDataChangedException(String.Format(CultureInfo.InvariantCulture, resourceManager.GetString("waschg"), resourceManagerTables.GetString("eaSite")))

            End If

            reader.Close()

        End If

    End Sub


    ''' <summary>
    ''' Runs the concurrency check (a no-op in Insert mode), raises Updating, inserts, writes the
    ''' new key back to the row, and raises Updated.
    ''' </summary>
    Private Sub InsertEasite()

        CheckOptimisticConcurrencyEasite()
        AfterConfirmEasite()

        Dim cmdbuf As String
        Dim command As ReadWriteCommand

        ' SiteID is left out of the insert and is read back from SCOPE_IDENTITY, which returns the
        ' key generated by this statement's scope.
        cmdbuf = "INSERT INTO [eaSite] ([SiteName], [SiteDescription], [SiteNotes], [SiteIsActive]) VALUES (@SiteName, @SiteDescription, @SiteNotes, @SiteIsActive); SELECT SCOPE_IDENTITY()"

        command = Me.connDefault.GetCommand(cmdbuf, False)
        If (command.IDbCommand.Parameters.Count = 0) Then
            ' Parameter sizes are 50, 50 and 250 characters for name, description and notes.
            command.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@SiteName", DbType.String, 50))
            command.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@SiteDescription", DbType.String, 50))
            command.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@SiteNotes", DbType.String, 250))
            command.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@SiteIsActive", DbType.Boolean))
        End If
        ' With this flag a duplicate key is reported through DupKey, which is turned into a
        ' ConstraintException below.
        command.ErrorMask = command.ErrorMask Or ErrorMask.DuplicateKeyError

        command.SetParameter(0, roweaSite("SiteName"))
        command.SetParameter(1, roweaSite("SiteDescription"))
        command.SetParameter(2, roweaSite("SiteNotes"))
        command.SetParameter(3, roweaSite("SiteIsActive"))
        Dim reader As IDataReader = command.FetchData
        If command.DupKey Then
            reader.Close()
            Throw New System.Data.ConstraintException(String.Format(CultureInfo.InvariantCulture, "Duplicate key in {0}", resourceManagerTables.GetString("eaSite")))
        End If

        ' SCOPE_IDENTITY comes back as a decimal, so it is converted to the Int64 key type before
        ' being stored in the row.
        roweaSite.SiteID = Convert.ToInt64(reader.GetDecimal(0))


        reader.Close()

        ' Raised after the key is assigned, so handlers see the generated SiteID.
        Call OneaSiteUpdated(New eaSiteEventArgs(roweaSite, StatementType.Insert))

        Call EndLevelEasite()

    End Sub 'Insert

    ''' <summary>
    ''' Checks the stored values, raises Updating so handlers can still abort, then writes every
    ''' column keyed by SiteID and raises Updated.
    ''' </summary>
    Private Sub UpdateEasite()
        CheckOptimisticConcurrencyEasite()
        AfterConfirmEasite()

        Dim cmdbuf As String
        Dim command As ReadWriteCommand
        cmdbuf = "UPDATE [eaSite] SET [SiteName]=@SiteName, [SiteDescription]=@SiteDescription, [SiteNotes]=@SiteNotes, [SiteIsActive]=@SiteIsActive  WHERE [SiteID] = @SiteID"

        command = Me.connDefault.GetCommand(cmdbuf, False)
        If (command.IDbCommand.Parameters.Count = 0) Then
            command.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@SiteName", DbType.String, 50))
            command.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@SiteDescription", DbType.String, 50))
            command.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@SiteNotes", DbType.String, 250))
            command.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@SiteIsActive", DbType.Boolean))
            ' SiteID is added last because the parameters are set by position and it binds the
            ' WHERE clause at index 4.
            command.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@SiteID", DbType.Int64))
        End If

        command.SetParameter(0, roweaSite("SiteName"))
        command.SetParameter(1, roweaSite("SiteDescription"))
        command.SetParameter(2, roweaSite("SiteNotes"))
        command.SetParameter(3, roweaSite("SiteIsActive"))
        command.SetParameter(4, roweaSite("SiteID"))

        command.ExecuteStmt()


        OneaSiteUpdated(New eaSiteEventArgs(Me.roweaSite, StatementType.Update))

        EndLevelEasite()

    End Sub 'Update

    'Delete

    Private Sub Delete()
        ' Forces Delete mode so the concurrency check runs and the Updating event reports a
        ' delete.
        Me.Gx_mode = StatementType.Delete

        Me.CheckOptimisticConcurrencyEasite()

        Me.AfterConfirmEasite()

        Dim cmdbuf As String
        Dim command As ReadWriteCommand
        cmdbuf = "DELETE FROM [eaSite]  WHERE [SiteID] = @SiteID"

        command = Me.connDefault.GetCommand(cmdbuf, False)

        If (command.IDbCommand.Parameters.Count = 0) Then

            command.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@SiteID", DbType.Int64))

        End If

        ' With this flag a foreign key violation is reported through ForeignKeyError instead of
        ' raising a generic error, so the child tables can be inspected.
        command.ErrorMask = command.ErrorMask Or ErrorMask.ForeignKeyError

        command.SetParameter(0, roweaSite("SiteID"))
        command.ExecuteStmt()

        If (command.ForeignKeyError) Then

            ' Throws a table-specific exception when child rows exist; if it finds none, the
            ' delete continues to the Updated event.
            Call CheckDeleteErrorsEasite()

        End If

        Me.OneaSiteUpdated(New eaSiteEventArgs(Me.roweaSite, StatementType.Delete))


        Me.roweaSite.Delete()

        ' Gx_mode is saved and forced to Delete while EndLevelEasite runs, then restored.
        Me.sMode52 = Me.Gx_mode
        Me.Gx_mode = StatementType.Delete

        EndLevelEasite()

        Me.Gx_mode = sMode52

    End Sub

    'Check owned if any (from owned and owner related tables)
    'Throw owner related exceptions

    Private Sub CheckDeleteErrorsEasite()

        Dim command2 As ReadWriteCommand
        Dim reader2 As IDataReader
        command2 = Me.connDefault.GetCommand("SELECT TOP 1 [MobileNewLocationID] FROM [eaMobileNewLocations] WITH (NOLOCK) WHERE [SiteID] = @SiteID ", False)
        If (command2.IDbCommand.Parameters.Count = 0) Then

            command2.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@SiteID", DbType.Int64))

        End If
        command2.SetParameter(0, roweaSite("SiteID"))
        reader2 = command2.FetchData

        If (command2.HasMoreRows) Then

            reader2.Close()
            ' The "del" resource message is formatted with the name of the blocking table.
            Throw New eaMobileNewLocationsInvalidDeleteException(String.Format(resourceManager.GetString("del"), "eaMobileNewLocations"))

        End If

        reader2.Close()

        Dim command1 As ReadWriteCommand
        Dim reader1 As IDataReader
        command1 = Me.connDefault.GetCommand("SELECT TOP 1 [LocationID] FROM [eaLocation] WITH (NOLOCK) WHERE [SiteID] = @SiteID ", False)
        If (command1.IDbCommand.Parameters.Count = 0) Then

            command1.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@SiteID", DbType.Int64))

        End If
        command1.SetParameter(0, roweaSite("SiteID"))
        reader1 = command1.FetchData

        If (command1.HasMoreRows) Then

            reader1.Close()
            Throw New eaLocationInvalidDeleteException(String.Format(resourceManager.GetString("del"), "eaLocation"))

        End If

        reader1.Close()

    End Sub


    ''' <summary>
    ''' Resets IsModified once a row's write has finished.
    ''' </summary>
    Private Sub EndLevelEasite()

        Me.IsModified = 0

    End Sub

    'Scans for BySiteID

    Private Sub ScanBySiteID(ByVal startRow As Integer, ByVal maxRows As Integer)
        ' Builds the same three query forms as ScanStartEasite, limited to the single SiteID taken
        ' from roweaSite.
        m_WhereString = " WHERE TM1.[SiteID] = @SiteID"

        ' Negative maxRows selects every match, startRow 0 uses TOP maxRows, and any other
        ' startRow pages with ROW_NUMBER between startRow+1 and startRow+maxRows.
        If (maxRows >= 0) Then
            If (startRow = 0) Then
                scmdbuf = "SELECT TOP " + maxRows.ToString() + "  " + m_SelectString52 + "  FROM [eaSite] TM1 WITH (NOLOCK)" + m_WhereString + " ORDER BY TM1.[SiteID]"
            Else
                scmdbuf = " SELECT * FROM ( SELECT  " + m_SelectString52 + ", ROW_NUMBER() OVER  (  ORDER BY TM1.[SiteID] ) AS DK_PAGENUM   FROM [eaSite] TM1 WITH (NOLOCK) " + m_WhereString + " ) AS DK_PAGE WHERE DK_PAGENUM BETWEEN " + (startRow + 1).ToString() + " AND " + (startRow + maxRows).ToString()
            End If
        Else
            scmdbuf = "SELECT " + m_SelectString52 + " FROM [eaSite] TM1 WITH (NOLOCK)" + m_WhereString + " ORDER BY TM1.[SiteID] "
        End If
        Me.cmeaSiteSelect4 = Me.connDefault.GetCommand(scmdbuf, False)

        If (cmeaSiteSelect4.IDbCommand.Parameters.Count = 0) Then

            cmeaSiteSelect4.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@SiteID", DbType.Int64))

        End If
        cmeaSiteSelect4.SetParameter(0, roweaSite("SiteID"))
        eaSiteSelect4 = cmeaSiteSelect4.FetchData()

        ' Cleared so that ScanLoadEasite can report whether the reader holds a first record.
        RcdFound52 = 0

        ScanLoadEasite()

        LoadDataEasite(maxRows)

    End Sub

    Private Sub ScanStartEasite(ByVal startRow As Integer, ByVal maxRows As Integer)
        ' An empty filter makes the query return every row of the table.
        m_WhereString = ""

        If (maxRows >= 0) Then


            If (startRow = 0) Then
                scmdbuf = "SELECT TOP " + maxRows.ToString() + "  " + m_SelectString52 + "  FROM [eaSite] TM1 WITH (NOLOCK)" + m_WhereString + " ORDER BY TM1.[SiteID]"
            Else
                scmdbuf = " SELECT * FROM ( SELECT  " + m_SelectString52 + ", ROW_NUMBER() OVER  (  ORDER BY TM1.[SiteID] ) AS DK_PAGENUM   FROM [eaSite] TM1 WITH (NOLOCK) " + m_WhereString + " ) AS DK_PAGE WHERE DK_PAGENUM BETWEEN " + (startRow + 1).ToString() + " AND " + (startRow + maxRows).ToString()
            End If
        Else
            scmdbuf = "SELECT " + m_SelectString52 + " FROM [eaSite] TM1 WITH (NOLOCK)" + m_WhereString + " ORDER BY TM1.[SiteID] "
        End If
        Me.cmeaSiteSelect4 = Me.connDefault.GetCommand(scmdbuf, False)

        eaSiteSelect4 = cmeaSiteSelect4.FetchData()

        RcdFound52 = 0

        ScanLoadEasite()

        LoadDataEasite(maxRows)

    End Sub
    ''' <summary>
    ''' Advances the shared reader and reloads roweaSite; RcdFound52 becomes 0 when the reader is
    ''' exhausted, which ends the LoadDataEasite loop.
    ''' </summary>
    Private Sub ScanNextEasite()

        Me.cmeaSiteSelect4.HasMoreRows = eaSiteSelect4.Read()

        RcdFound52 = 0

        ScanLoadEasite()

    End Sub

    ''' <summary>
    ''' Copies the reader's current record into roweaSite, which at this point is a detached new row
    ''' not yet in the table.
    ''' </summary>
    Private Sub ScanLoadEasite()
        Gx_mode = StatementType.Select

        If Me.cmeaSiteSelect4.HasMoreRows Then
            RcdFound52 = 1

            roweaSite("SiteID") = Me.dsDefault.Db.GetInt64(Me.eaSiteSelect4, 0)


            roweaSite("SiteName") = Me.dsDefault.Db.GetString(Me.eaSiteSelect4, 1)


            roweaSite("SiteDescription") = Me.dsDefault.Db.GetString(Me.eaSiteSelect4, 2)


            roweaSite("SiteNotes") = Me.dsDefault.Db.GetString(Me.eaSiteSelect4, 3)


            roweaSite("SiteIsActive") = Me.dsDefault.Db.GetBoolean(Me.eaSiteSelect4, 4)


        End If
    End Sub
    ''' <summary>
    ''' Closes the scan reader once LoadDataEasite has finished with it.
    ''' </summary>
    Private Sub ScanEndEasite()

        eaSiteSelect4.Close()

    End Sub
    ''' <summary>
    ''' Raises Updating with the current mode before any write; an exception thrown by a handler
    ''' reaches Update's Catch and rolls back the transaction.
    ''' </summary>
    Private Sub AfterConfirmEasite()

        Call OneaSiteUpdating(New eaSiteEventArgs(roweaSite, Gx_mode))


    End Sub


    ''' <summary>
    ''' Each loaded record needs its own detached row, since a row already added to the table must
    ''' not be overwritten by the next record.
    ''' </summary>
    Private Sub CreateNewRowEasite()

        roweaSite = eaSiteSet.eaSite.NeweaSiteRow()

    End Sub


    ''' <summary>
    ''' Loads with data notifications suspended between BeginLoadData and EndLoadData, and puts the
    ''' set's EnforceConstraints value back afterwards.
    ''' </summary>
    Private Sub LoadChildEasite(ByVal startRow As Integer, ByVal maxRows As Integer)

        Call CreateNewRowEasite()

        Dim constraintsOn As Boolean = eaSiteSet.EnforceConstraints
        eaSiteSet.eaSite.BeginLoadData()


        ScanStartEasite(startRow, maxRows)

        eaSiteSet.eaSite.EndLoadData()
        eaSiteSet.EnforceConstraints = constraintsOn

    End Sub

    ''' <summary>
    ''' Adds rows until the reader is exhausted or rowsCount reaches maxRows; e.g. maxRows 2 with
    ''' five matches adds two rows, and maxRows -1 never matches the count, so every row is added.
    ''' </summary>
    Private Sub LoadDataEasite(ByVal maxRows As Integer)
        Dim rowsCount As Integer = 0

        If (Not (RcdFound52 = 0)) Then
            ' Reloads the first record the scan has already read, so the first added row holds it.
            ScanLoadEasite()

            While ((Not (RcdFound52 = 0)) AndAlso (Not (rowsCount = maxRows)))
                rowsCount = (rowsCount + 1)

                Call LoadRowEasite()
                ' A fresh detached row is created after each add so that the next record does not
                ' overwrite the row just added.
                CreateNewRowEasite()

                ScanNextEasite()

            End While
        End If

        If (rowsCount > 0) Then
            RcdFound52 = 1
        End If

        ScanEndEasite()

        ' The last spare row is discarded and roweaSite is pointed back at the last row actually
        ' in the table.
        If (eaSiteSet.eaSite.Count > 0) Then
            roweaSite = eaSiteSet.eaSite(eaSiteSet.eaSite.Count - 1)
        End If

    End Sub


    'Select based methods for BySiteID

    Private Sub LoadBySiteID(ByVal startRow As Integer, ByVal maxRows As Integer)
        Dim constraintsOn As Boolean = eaSiteSet.EnforceConstraints
        eaSiteSet.eaSite.BeginLoadData()

        ScanBySiteID(startRow, maxRows)

        eaSiteSet.eaSite.EndLoadData()
        eaSiteSet.EnforceConstraints = constraintsOn

        If (eaSiteSet.eaSite.Count > 0) Then
            roweaSite = eaSiteSet.eaSite(eaSiteSet.eaSite.Count - 1)
        End If

    End Sub

    ''' <summary>
    ''' Attaches the current detached row to the eaSite table.
    ''' </summary>
    Private Sub AddRowEasite()

        eaSiteSet.eaSite.AddeaSiteRow(roweaSite)


    End Sub

    ''' <summary>
    ''' Disposes the store for this call; its connection must not be used afterwards until
    ''' InitializeMembers builds a new store.
    ''' </summary>
    Protected Sub Cleanup()
        dsDefault.Dispose()
    End Sub

    ''' <summary>
    ''' Resets all per-call state, loads message resources (shared messages and the "Tables" names
    ''' used in exception text), and picks up an ambient transaction.
    ''' </summary>
    Private Sub Initialize()

        resourceManager = Deklarit.Utils.ResourceManager.Instance
        resourceManagerTables = New System.Resources.ResourceManager("Tables", Assembly.GetExecutingAssembly())

        ' Here we check if this object is part of the transaction and then we will enlist it
        RcdFound52 = 0
        scmdbuf = ""
        recordCount = 0
        _Gxremove = False
        ' Fresh objects are used as placeholders for the original values until ReadRowEasite sets
        ' the real ones.
        m__SiteNameOriginal = New Object
        m__SiteDescriptionOriginal = New Object
        m__SiteNotesOriginal = New Object
        m__SiteIsActiveOriginal = New Object
        IsModified = 0

        m_WhereString = ""

        ' A transaction assigned through the property is kept; only when none is set is the
        ' thread's named data slot consulted.
        If (Me.Transaction Is Nothing) Then
            Me.Transaction = CType(System.Threading.Thread.GetData(System.Threading.Thread.GetNamedDataSlot(DeklaritTransaction.TransactionSlotName)), IDbTransaction)
        End If

    End Sub

    Private dsDefault As DataStore
    Private resourceManager As System.Resources.ResourceManager
    Private resourceManagerTables As System.Resources.ResourceManager
    ''' <summary>
    ''' Carries the row and statement type to Updating and Updated handlers; for deletes the row is
    ''' the copy holding the original values.
    ''' </summary>
    Public Class eaSiteEventArgs
        Inherits EventArgs
        Public Sub New(ByVal row As eaSiteDataSet.eaSiteRow, ByVal statementType As StatementType)
            Me.m_dataRow = row
            Me.m_statementType = statementType
        End Sub

        Public ReadOnly Property StatementType() As StatementType
            Get
                Return Me.m_statementType
            End Get
        End Property

        Public Property Row() As eaSiteDataSet.eaSiteRow
            Get
                Return Me.m_dataRow
            End Get
            Set(ByVal Value As eaSiteDataSet.eaSiteRow)
                Me.m_dataRow = value
            End Set
        End Property

        Private m_statementType As StatementType
        Private m_dataRow As eaSiteDataSet.eaSiteRow
    End Class

    ''' <summary>
    ''' Signature shared by the eaSiteUpdating and eaSiteUpdated events.
    ''' </summary>
    Public Delegate Sub eaSiteUpdateEventHandler(ByVal sender As Object, ByVal e As eaSiteEventArgs)


    ''' <summary>
    ''' 1 when the last read or load found a row, 0 otherwise; FillBySiteID turns it into its
    ''' Boolean result.
    ''' </summary>
    Private RcdFound52 As Short
    ''' <summary>
    ''' Reset to 0 by Initialize and by EndLevelEasite.
    ''' </summary>
    Private IsModified As Short
    ''' <summary>
    ''' Result of the last COUNT query, returned by GetInternalRecordCount.
    ''' </summary>
    Private recordCount As Integer
    ''' <summary>
    ''' SQL text built by the scan methods for the current query.
    ''' </summary>
    Private scmdbuf As String

    Private m_WhereString As String

    <Serializable()> _
    Public Class eaSiteNotFoundException
        Inherits DataNotFoundException

        Public Sub New()
            MyBase.New()
        End Sub

        Public Sub New(ByVal message As String)
            MyBase.New(message)
        End Sub

        Public Sub New(ByVal message As String, ByVal inner As System.Exception)
            MyBase.New(message, inner)
        End Sub

        Protected Sub New(ByVal info As SerializationInfo, ByVal context As StreamingContext)
            MyBase.New(info, context)
        End Sub

    End Class

    <Serializable()> _
    Public Class eaSiteDataLockedException
        Inherits DataLockedException

        Public Sub New()
            MyBase.New()
        End Sub

        Public Sub New(ByVal message As String)
            MyBase.New(message)
        End Sub

        Public Sub New(ByVal message As String, ByVal inner As System.Exception)
            MyBase.New(message, inner)
        End Sub

        Protected Sub New(ByVal info As SerializationInfo, ByVal context As StreamingContext)
            MyBase.New(info, context)
        End Sub

    End Class


    <Serializable()> _
    Public Class eaSiteDataChangedException
        Inherits DataChangedException

        Public Sub New()
            MyBase.New()
        End Sub

        Public Sub New(ByVal message As String)
            MyBase.New(message)
        End Sub

        Public Sub New(ByVal message As String, ByVal inner As System.Exception)
            MyBase.New(message, inner)
        End Sub

        Protected Sub New(ByVal info As SerializationInfo, ByVal context As StreamingContext)
            MyBase.New(info, context)
        End Sub

    End Class

    <Serializable()> _
    Public Class eaMobileNewLocationsInvalidDeleteException
        Inherits InvalidDeleteException
        Public Sub New()
            MyBase.New()
        End Sub
        Public Sub New(ByVal message As String)
            MyBase.New(message)
        End Sub
        Public Sub New(ByVal message As String, ByVal inner As System.Exception)
            MyBase.New(message, inner)
        End Sub
        Protected Sub New(ByVal info As SerializationInfo, _
            ByVal context As StreamingContext)
            MyBase.New(info, context)
        End Sub
    End Class
    <Serializable()> _
    Public Class eaLocationInvalidDeleteException
        Inherits InvalidDeleteException
        Public Sub New()
            MyBase.New()
        End Sub
        Public Sub New(ByVal message As String)
            MyBase.New(message)
        End Sub
        Public Sub New(ByVal message As String, ByVal inner As System.Exception)
            MyBase.New(message, inner)
        End Sub
        Protected Sub New(ByVal info As SerializationInfo, _
            ByVal context As StreamingContext)
            MyBase.New(info, context)
        End Sub
    End Class
    ''' <summary>
    ''' Connection for the current call, taken from dsDefault and enlisted in daCurrentTransaction
    ''' when one is set.
    ''' </summary>
    Private connDefault As ReadWriteConnection
    ''' <summary>
    ''' Command and reader used only by the record count query.
    ''' </summary>
    Private cmeaSiteSelect1 As ReadWriteCommand
    Private eaSiteSelect1 As IDataReader
    ''' <summary>
    ''' Command and reader shared by ScanStart/ScanBySiteID, ScanNext, ScanLoad and ScanEnd across
    ''' one scan.
    ''' </summary>
    Private cmeaSiteSelect4 As ReadWriteCommand
    Private eaSiteSelect4 As IDataReader

    ''' <summary>
    ''' Statement kind of the current step, passed to the Updating event and read by the concurrency
    ''' check.
    ''' </summary>
    Private Gx_mode As StatementType
    ''' <summary>
    ''' True while the current row in Update is a deleted row.
    ''' </summary>
    Private _Gxremove As Boolean

    ' audit variables for eaSite
    Private m__SiteNameOriginal As Object
    ''' <summary>
    ''' Compared column by column in the concurrency check; set to fresh placeholder objects by
    ''' Initialize and to the row's values by ReadRowEasite.
    ''' </summary>
    Private m__SiteDescriptionOriginal As Object
    Private m__SiteNotesOriginal As Object
    Private m__SiteIsActiveOriginal As Object
End Class 'eaSiteDataAdapter
