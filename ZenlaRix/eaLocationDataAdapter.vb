' Loads and saves rows of the eaLocation SQL Server table through a typed eaLocationDataSet,
' implementing IDataAdapter plus key, site, paged and count queries. Each public operation builds
' a fresh DataStore in InitializeMembers, opens a connection bound to the current or thread-slot
' transaction, does its work, and disposes the store in Cleanup. Reads run from a Scan method that
' builds the SQL text, through ScanLoadEalocation, which copies the reader's current record into
' the shared roweaLocation, to LoadDataEalocation, which adds those rows to the table. Update
' walks the changed rows inside one transaction and captures their original values. It checks
' those values against the database under an update lock, then runs INSERT, UPDATE or DELETE,
' raising the Updating and Updated events around each statement.
Imports System.Globalization

''' <summary>
''' Per-call state (store, cursor row, readers, mode flags) lives in fields shared by the private
''' helpers, so calls made on one instance at the same time would overwrite each other's row, reader
''' and store.
''' </summary>
Public Class eaLocationDataAdapter
	Implements IeaLocationDataAdapter
Implements System.Data.IDataAdapter
#Region "Private Members"
    ''' <summary>
    ''' Working dataset; the public methods replace it with the caller's dataset, so loaded rows
    ''' land directly in the caller's tables.
    ''' </summary>
    Private eaLocationSet As eaLocationDataSet
    Private daCurrentTransaction As System.Data.IDbTransaction
    ''' <summary>
    ''' Cursor row shared by the helpers: the Scan methods read their key from it,
    ''' ScanLoadEalocation writes each fetched record into it, and during Update it points at the
    ''' row being saved.
    ''' </summary>
    Private roweaLocation As eaLocationDataSet.eaLocationRow
    ''' <summary>
    ''' Created lazily by GetFillParameters; while it is set, Fill(dataSet) loads only the
    ''' LocationID held in element 0.
    ''' </summary>
    Private fillDataParameters() As System.Data.Common.DbParameter
    ''' <summary>
    ''' The column order here fixes ordinals 0 to 5 read in ScanLoadEalocation, so reordering this
    ''' list requires changing those reads too.
    ''' </summary>
    Private ReadOnly m_SelectString53 As String = "TM1.[LocationID], TM1.[LocationName], TM1.[LocationDescription], TM1.[LocationNotes], TM1.[LocationIsActive], TM1.[SiteID]"
    ''' <summary>
    ''' 1 when the last read found a record or a load added rows, 0 otherwise; FillByLocationID
    ''' turns it into its Boolean result.
    ''' </summary>
    Private RcdFound53 As Int16
    Private IsModified As Int16
    Private recordCount As Integer
    Private scmdbuf As String
    Private m_WhereString As String
    ''' <summary>
    ''' True while the row being saved in Update is a deletion; set by ReadRowEalocation.
    ''' </summary>
    Private _Gxremove As Boolean
#End Region
#Region "Instance Variables"
    ''' <summary>
    ''' Created per call in InitializeMembers and disposed in Cleanup, so it exists only during one
    ''' operation.
    ''' </summary>
    Private dsDefault As Deklarit.Data.DataStore
    Private resourceManager As System.Resources.ResourceManager
    Private resourceManagerTables As System.Resources.ResourceManager
    Private connDefault As Deklarit.Data.ReadWriteConnection
    Private cmeaLocationSelect1 As Deklarit.Data.ReadWriteCommand
    Private eaLocationSelect1 As System.Data.IDataReader
    Private cmeaLocationSelect2 As Deklarit.Data.ReadWriteCommand
    Private eaLocationSelect2 As System.Data.IDataReader
    Private cmeaLocationSelect5 As Deklarit.Data.ReadWriteCommand
    Private eaLocationSelect5 As System.Data.IDataReader
    ''' <summary>
    ''' Statement kind for the row in progress; CheckOptimisticConcurrencyEalocation skips its check
    ''' when this is Insert, and the Updating event reports it.
    ''' </summary>
    Private Gx_mode As System.Data.StatementType
    Private sMode53 As System.Data.StatementType
    ''' <summary>
    ''' These original column values are captured by ReadRowEalocation and compared with the
    ''' database row in CheckOptimisticConcurrencyEalocation.
    ''' </summary>
    Private m__LocationNameOriginal As Object
    Private m__LocationDescriptionOriginal As Object
    Private m__LocationNotesOriginal As Object
    Private m__LocationIsActiveOriginal As Object
    Private m__SiteIDOriginal As Object
#End Region
#Region "Constructors"

            ''' <summary>
            ''' Does no setup; each public operation calls InitializeMembers itself, so the store
            ''' and resources exist only during a call.
            ''' </summary>
            Public Sub New()
                MyBase.New()
            End Sub
#End Region
#Region "Initialization"

        ''' <summary>
        ''' Initialize runs before the DataStore is built so the transaction is resolved first; the
        ''' store gets the SqlServer2005 handler, the SqlClient provider name, the configured
        ''' connection string and the transaction slot name.
        ''' </summary>
        Private Sub InitializeMembers()
            Me.eaLocationSet = New eaLocationDataSet
            Initialize()
            Me.dsDefault = New Deklarit.Data.DataStore(New Deklarit.Data.SqlServer2005Handler(), _
                "System.Data.SqlClient", Configuration.ConnectionString, DeklaritTransaction.TransactionSlotName)
        End Sub

#End Region
#Region "Implementation of IDataAdapter"
    ''' <summary>
    ''' When left Nothing, Initialize fills this from the thread's named data slot at the start of
    ''' every call.
    ''' </summary>
    Public Property Transaction() As System.Data.IDbTransaction
        Get
            Return daCurrentTransaction
        End Get
        Set(ByVal value As System.Data.IDbTransaction)
            daCurrentTransaction = value
        End Set
    End Property
    ' not implemented.
    Public Property MissingMappingAction() As System.Data.MissingMappingAction Implements System.Data.IDataAdapter.MissingMappingAction
        Get
            ' The setter discards its value; no code here consults a mapping action.
            Return System.Data.MissingMappingAction.Passthrough
        End Get
        Set(ByVal Value As System.Data.MissingMappingAction)
        End Set
    End Property
    ' not implemented
    Public Property MissingSchemaAction() As System.Data.MissingSchemaAction Implements System.Data.IDataAdapter.MissingSchemaAction
        Get
            Return System.Data.MissingSchemaAction.Ignore
        End Get
        Set(ByVal Value As System.Data.MissingSchemaAction)
        End Set
    End Property
    ' not implemented
    Public ReadOnly Property TableMappings() As System.Data.ITableMappingCollection Implements System.Data.IDataAdapter.TableMappings
        Get
            ' A new empty collection is returned on each call, so mappings a caller adds to it
            ' aren't kept.
            Return New System.Data.Common.DataTableMappingCollection
        End Get
    End Property
    ''' <summary>
    ''' Builds no schema: returns the dataset's existing tables, copied into an array sized to
    ''' Tables.Count, whatever schemaType is.
    ''' </summary>
    Public Overridable Function FillSchema(ByVal dataSet As System.Data.DataSet, ByVal schemaType As System.Data.SchemaType) As System.Data.DataTable() Implements System.Data.IDataAdapter.FillSchema
        Dim dataTables(dataSet.Tables.Count - 1) As System.Data.DataTable
        dataSet.Tables.CopyTo(dataTables, 0)
        Return dataTables
    End Function

    ''' <summary>
    ''' Reads the LocationID column and converts it to Long before loading that single row.
    ''' </summary>
    Public Overloads Overridable Function Fill(ByVal dataSet As eaLocationDataSet, ByVal dataRecord As System.Data.IDataRecord) As Integer ' Async call
        Return Fill(dataSet, CType(dataRecord("LocationID"), Long))
    End Function
    Public Overloads Overridable Function Fill(ByVal dataSet As eaLocationDataSet, ByVal dataRecord As System.Data.DataRow) As Integer ' Async call
        Return Fill(dataSet, CType(dataRecord("LocationID"), Long))
    End Function

    ''' <summary>
    ''' A False result from FillByLocationID becomes eaLocationNotFoundException, whose message is
    ''' the "inex" resource formatted with the localized table name; on success the return value is
    ''' 0.
    ''' </summary>
    Public Overloads Overridable Function Fill(ByVal dataSet As eaLocationDataSet, ByVal locationID As Long) As Integer Implements IeaLocationDataAdapter.Fill ' Async call
        If FillByLocationID(dataSet, locationID) = False Then
            Throw New eaLocationNotFoundException(String.Format(CultureInfo.InvariantCulture, Me.resourceManager.GetString("inex"), New Object() {Me.resourceManagerTables.GetString("eaLocation")}))
        End If
        Return 0
    End Function

    ''' <summary>
    ''' With cached fill parameters, loads only the key in parameter 0 (its value parsed as Long);
    ''' otherwise loads the whole table unpaged, using startRow 0 and maxRows -1.
    ''' </summary>
    Public Overloads Overridable Function Fill(ByVal dataSet As eaLocationDataSet) As Integer Implements IeaLocationDataAdapter.Fill ' Async call
        If Not Me.fillDataParameters Is Nothing Then
            Fill(dataSet, Long.Parse(Me.fillDataParameters(0).Value.ToString()))
        Else
            Try
                InitializeMembers()
                Me.connDefault = Me.dsDefault.GetReadWriteConnection(Me.daCurrentTransaction)
                Me.eaLocationSet = dataSet
                LoadChildEalocation(0, -1)
                ' AcceptChanges marks the loaded rows Unchanged so a later Update sees only edits
                ' made after the fill.
                dataSet.AcceptChanges()
            Finally
                Cleanup()
            End Try
        End If
        Return 0
    End Function

    ''' <summary>
    ''' Builds a detached row only to carry the key: ScanByLocationID reads LocationID from it, and
    ''' ScanLoadEalocation then overwrites that same row with the fetched columns before it is added
    ''' to the table.
    ''' </summary>
    Public Overloads Overridable Function FillByLocationID(ByVal dataSet As eaLocationDataSet, ByVal locationID As Long) As Boolean Implements IeaLocationDataAdapter.FillByLocationID ' Async call
        InitializeMembers()
        Me.connDefault = Me.dsDefault.GetReadWriteConnection(Me.daCurrentTransaction)
        Me.eaLocationSet = dataSet
        roweaLocation = Me.eaLocationSet.eaLocation.NeweaLocationRow()
        roweaLocation.LocationID = locationID
        Try
            ' maxRows -1 means no TOP clause and no row limit; at most one row can match the key.
            LoadByLocationID(0, -1)
            dataSet.AcceptChanges()
        Finally
            Cleanup()
        End Try

        ' RcdFound53 is 1 only when LoadDataEalocation added at least one row.
        If Me.RcdFound53 = 0 Then
            Return False
        Else
            Return True
        End If
    End Function

    ''' <summary>
    ''' Same pattern as FillByLocationID, but the detached row carries SiteID for ScanBySiteID;
    ''' returns 0 whatever the number of rows.
    ''' </summary>
    Public Overloads Overridable Function FillBySiteID(ByVal dataSet As eaLocationDataSet, ByVal siteID As Long) As Integer Implements IeaLocationDataAdapter.FillBySiteID ' Async call
        InitializeMembers()
        Me.connDefault = Me.dsDefault.GetReadWriteConnection(Me.daCurrentTransaction)
        Me.eaLocationSet = dataSet
        roweaLocation = Me.eaLocationSet.eaLocation.NeweaLocationRow()
        roweaLocation.SiteID = siteID
        Try
            LoadBySiteID(0, -1)
            dataSet.AcceptChanges()
        Finally
            Cleanup()
        End Try

        Return 0
    End Function

    ''' <summary>
    ''' Pages the site's rows ordered by LocationID; for example, startRow 20 with maxRows 10
    ''' selects row numbers 21 to 30, while startRow 0 uses TOP maxRows.
    ''' </summary>
    Public Overloads Overridable Function FillPageBySiteID(ByVal dataSet As eaLocationDataSet, ByVal siteID As Long, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer Implements IeaLocationDataAdapter.FillPageBySiteID ' Async call
        InitializeMembers()
        Me.connDefault = Me.dsDefault.GetReadWriteConnection(Me.daCurrentTransaction)
        Me.eaLocationSet = dataSet
        roweaLocation = Me.eaLocationSet.eaLocation.NeweaLocationRow()
        roweaLocation.SiteID = siteID
        Try
            LoadBySiteID(startRow, maxRows)
            dataSet.AcceptChanges()
        Finally
            Cleanup()
        End Try
        Return 0
    End Function

    ''' <summary>
    ''' The count runs within its own store lifetime, and the Finally disposes the store even if the
    ''' query throws.
    ''' </summary>
    Public Overloads Overridable Function GetRecordCountBySiteID(ByVal siteID As Long) As Integer Implements IeaLocationDataAdapter.GetRecordCountBySiteID
        Dim returnValue As Integer
        Try
            InitializeMembers()
            returnValue = GetInternalRecordCountBySiteID(siteID)
        Finally
            Cleanup()
        End Try
        Return returnValue
    End Function

    Private Overloads Function GetInternalRecordCountBySiteID(ByVal siteID As Long) As Integer
        Me.connDefault = Me.dsDefault.GetReadWriteConnection(Me.daCurrentTransaction)
        ' NOLOCK reads uncommitted data, so the count can include rows from transactions that are
        ' still open.
        cmeaLocationSelect1 = Me.connDefault.GetCommand("SELECT COUNT(*) FROM [eaLocation] WITH (NOLOCK) WHERE [SiteID] = @SiteID ", False)

        ' The parameter is added only to a command that has none, so a command returned with its
        ' parameter already in place is reused as is.
        If cmeaLocationSelect1.IDbCommand.Parameters.Count = 0 Then
            cmeaLocationSelect1.IDbCommand.Parameters.Add(Me.dsDefault.GetDbParameter("@SiteID", DbType.Int64))
        End If
        cmeaLocationSelect1.SetParameter(0, siteID)
        eaLocationSelect1 = cmeaLocationSelect1.FetchData()
        ' A DBNull result is taken as a count of 0.
        If eaLocationSelect1.IsDBNull(0) Then
            recordCount = 0
        Else
            recordCount = eaLocationSelect1.GetInt32(0)
        End If
        eaLocationSelect1.Close()

        Return recordCount
    End Function


    ''' <summary>
    ''' A typed dataset is filled directly; any other DataSet gets a temporary eaLocationDataSet
    ''' that is filled and then merged into it, and that path returns 0.
    ''' </summary>
    Public Overloads Overridable Function Fill(ByVal dataSet As System.Data.DataSet) As Integer Implements System.Data.IDataAdapter.Fill, IeaLocationDataAdapter.Fill
        eaLocationSet = TryCast(dataSet, ZenlaRix.eaLocationDataSet)
        If Not (eaLocationSet Is Nothing) Then
            Return Fill(eaLocationSet)
        Else
            eaLocationSet = New ZenlaRix.eaLocationDataSet
            Fill(eaLocationSet)
            dataSet.Merge(eaLocationSet)
            Return 0
        End If
    End Function

    ''' <summary>
    ''' Pages the whole table by LocationID with the same startRow and maxRows rules as
    ''' FillPageBySiteID.
    ''' </summary>
    Public Overridable Function FillPage(ByVal dataSet As ZenlaRix.eaLocationDataSet, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer Implements IeaLocationDataAdapter.FillPage ' Async call
        InitializeMembers()
        Me.connDefault = Me.dsDefault.GetReadWriteConnection(Me.daCurrentTransaction)
        Me.eaLocationSet = dataSet
        Try
            LoadChildEalocation(startRow, maxRows)
            dataSet.AcceptChanges()
        Finally
            Cleanup()
        End Try
        Return 0
    End Function
    Public Overridable Function GetRecordCount() As Integer Implements IeaLocationDataAdapter.GetRecordCount
        Dim returnValue As Integer
        Try
            InitializeMembers()
            returnValue = GetInternalRecordCount()
        Finally
            Cleanup()
        End Try
        Return returnValue
    End Function

    Private Overloads Function GetInternalRecordCount() As Integer
        Me.connDefault = Me.dsDefault.GetReadWriteConnection(Me.daCurrentTransaction)
        cmeaLocationSelect2 = Me.connDefault.GetCommand("SELECT COUNT(*) FROM [eaLocation] WITH (NOLOCK) ", False)
        eaLocationSelect2 = cmeaLocationSelect2.FetchData()
        If eaLocationSelect2.IsDBNull(0) Then
            recordCount = 0
        Else
            recordCount = eaLocationSelect2.GetInt32(0)
        End If
        eaLocationSelect2.Close()

        Return recordCount
    End Function

    ''' <summary>
    ''' Creates the single LocationID parameter once and caches it; from then on Fill(dataSet) uses
    ''' its Value as the key to load.
    ''' </summary>
    Public Overridable Function GetFillParameters() As System.Data.IDataParameter() Implements System.Data.IDataAdapter.GetFillParameters
        If Not (Me.fillDataParameters Is Nothing) Then
            Return Me.fillDataParameters
        Else
            ' create a parameter for each primary and unique key field.
            Dim factory As System.Data.Common.DbProviderFactory

            ' The factory is looked up by the SqlClient invariant name, the same provider given to
            ' the DataStore.
            factory = System.Data.Common.DbProviderFactories.GetFactory("System.Data.SqlClient")

            Dim paramLocationID As System.Data.Common.DbParameter
            paramLocationID = factory.CreateParameter()
            paramLocationID.ParameterName = "LocationID"
            paramLocationID.DbType = DbType.Int64
            Me.fillDataParameters = New System.Data.Common.DbParameter() {paramLocationID}

            Return fillDataParameters
        End If
    End Function

    ''' <summary>
    ''' CType throws InvalidCastException for a DataSet of another type before the Nothing check, so
    ''' only a Nothing argument reaches the ArgumentException branch.
    ''' </summary>
    Public Overridable Function Update(ByVal dataSet As System.Data.DataSet) As Integer Implements System.Data.IDataAdapter.Update, IeaLocationDataAdapter.Update
        InitializeMembers()
        Me.eaLocationSet = CType(dataSet, ZenlaRix.eaLocationDataSet)
        Me.connDefault = Me.dsDefault.GetReadWriteConnection(Me.daCurrentTransaction)
        If Not (Me.eaLocationSet Is Nothing) Then
            Try
                ' One transaction spans all rows, so a failure on any row also undoes the rows
                ' written before it.
                Me.connDefault.BeginTransaction()

                Dim locationRow As ZenlaRix.eaLocationDataSet.eaLocationRow

                For Each locationRow In Me.eaLocationSet.eaLocation
                    Me.roweaLocation = locationRow
                    ' Unchanged rows are skipped; for the others, ReadRowEalocation must run first
                    ' because it sets Gx_mode, the original values and _Gxremove that the branches
                    ' below rely on.
                    If Deklarit.Data.Helpers.IsRowChanged(Me.roweaLocation) Then

                        ReadRowEalocation()
                        If Me.roweaLocation.RowState = DataRowState.Added Then
                            InsertEalocation()
                        Else
                            ' Deleted rows have RowState Deleted, never Added, so they reach this
                            ' branch.
                            If _Gxremove Then
                                Delete()
                            Else
                                UpdateEalocation()
                            End If
                        End If
                    End If
                Next

                Me.connDefault.Commit()
                ' AcceptChanges runs only after Commit, so after a failure the dataset keeps its
                ' pending changes and can be saved again.
                dataSet.AcceptChanges()

            Catch ex As Exception
                ' Rollback undoes every row written in this call before the exception propagates
                ' to the caller.
                Me.connDefault.Rollback()
                Throw ex
            Finally
                Cleanup()
            End Try
        Else
            ' Cleanup is called before throwing so the store created above is disposed.
            Cleanup()
            Throw New System.ArgumentException(Me.resourceManager.GetString("nulldset"))
        End If
        Return 0
    End Function

    Private Sub LoadRowEalocation()
        AddRowEalocation()
    End Sub

    ''' <summary>
    ''' Added rows have no Original version, so their current values are captured instead; the
    ''' comparison is skipped for inserts in any case.
    ''' </summary>
    Private Sub ReadRowEalocation()
        Gx_mode = Deklarit.Utils.Mode.FromRowState(roweaLocation.RowState)

        If Me.roweaLocation.RowState <> DataRowState.Added Then
            m__LocationNameOriginal = roweaLocation.Item("LocationName", DataRowVersion.Original)
            m__LocationDescriptionOriginal = roweaLocation.Item("LocationDescription", DataRowVersion.Original)
            m__LocationNotesOriginal = roweaLocation.Item("LocationNotes", DataRowVersion.Original)
            m__LocationIsActiveOriginal = roweaLocation.Item("LocationIsActive", DataRowVersion.Original)
            m__SiteIDOriginal = roweaLocation.Item("SiteID", DataRowVersion.Original)
        Else
            m__LocationNameOriginal = roweaLocation.Item("LocationName")
            m__LocationDescriptionOriginal = roweaLocation.Item("LocationDescription")
            m__LocationNotesOriginal = roweaLocation.Item("LocationNotes")
            m__LocationIsActiveOriginal = roweaLocation.Item("LocationIsActive")
            m__SiteIDOriginal = roweaLocation.Item("SiteID")
        End If

        ' A deleted row's current values can't be read, so the row is replaced by a clone holding
        ' its original values, which Delete then uses for the key.
        _Gxremove = roweaLocation.RowState = DataRowState.Deleted
        If _Gxremove Then
            roweaLocation = CType(Deklarit.Utils.DataSetUtil.CloneOriginalDataRow(roweaLocation), eaLocationDataSet.eaLocationRow)
        End If

    End Sub

    ''' <summary>
    ''' Called after a foreign key error on insert or update, and it throws in both branches:
    ''' eaSiteForeignKeyNotFoundException when no eaSite row has the row's SiteID, otherwise
    ''' ForeignKeyNotFoundException with the "refinterror" message.
    ''' </summary>
    Private Sub CheckIntegrityErrorsEalocation()
        Dim cmCheckIntegrityError As Deklarit.Data.ReadWriteCommand
        Dim CheckIntegrityErrorReader As System.Data.IDataReader
        cmCheckIntegrityError = connDefault.GetCommand("SELECT [SiteID] FROM [eaSite] WITH (NOLOCK) WHERE [SiteID] = @SiteID ", False)
        If cmCheckIntegrityError.IDbCommand.Parameters.Count = 0 Then
            cmCheckIntegrityError.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@SiteID", System.Data.DbType.Int64))
        End If
        cmCheckIntegrityError.SetParameter(0, roweaLocation.Item("SiteID"))
        CheckIntegrityErrorReader = cmCheckIntegrityError.FetchData()
        If Not cmCheckIntegrityError.HasMoreRows Then
            CheckIntegrityErrorReader.Close()
            Throw New eaSiteForeignKeyNotFoundException(String.Format(CultureInfo.InvariantCulture, resourceManager.GetString("inex"), New Object() {resourceManagerTables.GetString("eaSite")}))
        Else
            CheckIntegrityErrorReader.Close()
            Throw New ForeignKeyNotFoundException(resourceManager.GetString("refinterror"))
        End If
    End Sub

    ''' <summary>
    ''' Reloads roweaLocation from the database by its LocationID, setting RcdFound53 to 1 when the
    ''' row exists and 0 when it doesn't.
    ''' </summary>
    Private Sub GetByPrimaryKey()
        Dim cmPrimaryKey1 As Deklarit.Data.ReadWriteCommand
        Dim eaLocationPrimaryKey1 As System.Data.IDataReader
        cmPrimaryKey1 = connDefault.GetCommand("SELECT [LocationID], [LocationName], [LocationDescription], [LocationNotes], [LocationIsActive], [SiteID] FROM [eaLocation] WITH (NOLOCK) WHERE [LocationID] = @LocationID ", False)
        If cmPrimaryKey1.IDbCommand.Parameters.Count = 0 Then
            cmPrimaryKey1.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@LocationID", System.Data.DbType.Int64))
        End If
        cmPrimaryKey1.SetParameter(0, roweaLocation.Item("LocationID"))
        eaLocationPrimaryKey1 = cmPrimaryKey1.FetchData()
        If cmPrimaryKey1.HasMoreRows Then
            RcdFound53 = 1
            roweaLocation.Item("LocationID") = dsDefault.Db.GetInt64(eaLocationPrimaryKey1, 0)
            roweaLocation.Item("LocationName") = dsDefault.Db.GetString(eaLocationPrimaryKey1, 1)
            roweaLocation.Item("LocationDescription") = dsDefault.Db.GetString(eaLocationPrimaryKey1, 2)
            roweaLocation.Item("LocationNotes") = dsDefault.Db.GetString(eaLocationPrimaryKey1, 3)
            roweaLocation.Item("LocationIsActive") = dsDefault.Db.GetBoolean(eaLocationPrimaryKey1, 4)
            roweaLocation.Item("SiteID") = dsDefault.Db.GetInt64(eaLocationPrimaryKey1, 5)
            sMode53 = Gx_mode
            Gx_mode = StatementType.Select
            Gx_mode = sMode53
        Else
            RcdFound53 = 0
        End If
        eaLocationPrimaryKey1.Close()
    End Sub

    ''' <summary>
    ''' Runs inside the Update transaction; UPDLOCK holds the row's lock until commit, so another
    ''' writer can't change it between this check and the statement that follows.
    ''' </summary>
    Private Sub CheckOptimisticConcurrencyEalocation()
        If Not Gx_mode = StatementType.Insert Then
            Dim cmOptimisticCC As Deklarit.Data.ReadWriteCommand
            Dim eaLocationOptimisticCC As System.Data.IDataReader

            cmOptimisticCC = connDefault.GetCommand("SELECT [LocationID], [LocationName], [LocationDescription], [LocationNotes], [LocationIsActive], [SiteID] FROM [eaLocation] WITH (UPDLOCK) WHERE [LocationID] = @LocationID ", False)
            If cmOptimisticCC.IDbCommand.Parameters.Count = 0 Then
                cmOptimisticCC.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@LocationID", System.Data.DbType.Int64))
            End If
            cmOptimisticCC.SetParameter(0, roweaLocation.Item("LocationID"))
            eaLocationOptimisticCC = cmOptimisticCC.FetchData()
            ' A lock conflict reported by the command becomes eaLocationDataLockedException, with
            ' the "lock" resource message.
            If cmOptimisticCC.Locked Then
                eaLocationOptimisticCC.Close()
                Throw New eaLocationDataLockedException(String.Format(CultureInfo.InvariantCulture, resourceManager.GetString("lock"), New Object() {resourceManagerTables.GetString("eaLocation")}))
            Else
                ' Throws when the row is gone or any non-key column differs from the captured
                ' original. For example, if the dataset was filled with LocationName "Hall" and
                ' another user saved "Lobby", the comparison fails and
                ' eaLocationDataChangedException is thrown. Strings compare through
                ' ObjectStringEquals; the flag and SiteID compare through Equals.
                If Not cmOptimisticCC.HasMoreRows OrElse Not Deklarit.Utils.StringUtil.ObjectStringEquals(m__LocationNameOriginal, dsDefault.Db.GetString(eaLocationOptimisticCC, 1)) OrElse Not Deklarit.Utils.StringUtil.ObjectStringEquals(m__LocationDescriptionOriginal, dsDefault.Db.GetString(eaLocationOptimisticCC, 2)) OrElse Not Deklarit.Utils.StringUtil.ObjectStringEquals(m__LocationNotesOriginal, dsDefault.Db.GetString(eaLocationOptimisticCC, 3)) OrElse Not m__LocationIsActiveOriginal.Equals(dsDefault.Db.GetBoolean(eaLocationOptimisticCC, 4)) OrElse Not m__SiteIDOriginal.Equals(dsDefault.Db.GetInt64(eaLocationOptimisticCC, 5)) Then
                    eaLocationOptimisticCC.Close()
                    Throw New eaLocationDataChangedException(String.Format(CultureInfo.InvariantCulture, resourceManager.GetString("waschg"), New Object() {resourceManagerTables.GetString("eaLocation")}))
                End If
                eaLocationOptimisticCC.Close()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Steps run in this order: concurrency check (skipped in Insert mode), Updating event, INSERT,
    ''' key read-back, error checks, Updated event.
    ''' </summary>
    Private Sub InsertEalocation()
        Dim cmInsert As Deklarit.Data.ReadWriteCommand
        Dim eaLocationInsert As System.Data.IDataReader

        CheckOptimisticConcurrencyEalocation()
        AfterConfirmEalocation()
        ' LocationID is left out of the column list and is obtained from SCOPE_IDENTITY returned
        ' by the same batch.
        cmInsert = connDefault.GetCommand("INSERT INTO [eaLocation] ([LocationName], [LocationDescription], [LocationNotes], [LocationIsActive], [SiteID]) VALUES (@LocationName, @LocationDescription, @LocationNotes, @LocationIsActive, @SiteID); SELECT SCOPE_IDENTITY()", False)
        If cmInsert.IDbCommand.Parameters.Count = 0 Then
            ' Sizes 50, 50 and 250 set the parameter lengths of the three text columns.
            cmInsert.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@LocationName", System.Data.DbType.String, 50))
            cmInsert.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@LocationDescription", System.Data.DbType.String, 50))
            cmInsert.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@LocationNotes", System.Data.DbType.String, 250))
            cmInsert.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@LocationIsActive", System.Data.DbType.Boolean))
            cmInsert.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@SiteID", System.Data.DbType.Int64))
        End If
        ' Foreign key and duplicate key failures are detected below through the command's
        ' ForeignKeyError and DupKey flags, which go with these mask bits.
        cmInsert.ErrorMask = cmInsert.ErrorMask Or Deklarit.Data.ErrorMask.ForeignKeyError
        cmInsert.ErrorMask = cmInsert.ErrorMask Or Deklarit.Data.ErrorMask.DupKey
        cmInsert.SetParameter(0, roweaLocation.Item("LocationName"))
        cmInsert.SetParameter(1, roweaLocation.Item("LocationDescription"))
        cmInsert.SetParameter(2, roweaLocation.Item("LocationNotes"))
        cmInsert.SetParameter(3, roweaLocation.Item("LocationIsActive"))
        cmInsert.SetParameter(4, roweaLocation.Item("SiteID"))
        eaLocationInsert = cmInsert.FetchData()
        If Not cmInsert.ForeignKeyError AndAlso Not cmInsert.DupKey Then
            ' SCOPE_IDENTITY is numeric, so it is read as Decimal and converted, e.g. 1042D
            ' becomes 1042L. Writing it into the row gives the dataset the key generated by the
            ' server.
            roweaLocation.LocationID = System.Convert.ToInt64(eaLocationInsert.GetDecimal(0))
            eaLocationInsert.Close()
        End If
        If cmInsert.DupKey Then
            eaLocationInsert.Close()
            Throw New System.Data.ConstraintException(String.Format(CultureInfo.InvariantCulture, "Duplicate key in {0}", New Object() {resourceManagerTables.GetString("eaLocation")}))
        End If
        If cmInsert.ForeignKeyError Then
            eaLocationInsert.Close()
            ' This check throws in both of its branches, so the Updated event is not raised for a
            ' failed insert.
            CheckIntegrityErrorsEalocation()
        End If
        ' Updated fires after the statement while the transaction is still open, so a handler that
        ' throws causes the whole Update to roll back.
        OneaLocationUpdated(New eaLocationEventArgs(roweaLocation, StatementType.Insert))
        EndLevelEalocation()
    End Sub

    Private Sub UpdateEalocation()
        Dim cmUpdate As Deklarit.Data.ReadWriteCommand
        CheckOptimisticConcurrencyEalocation()
        AfterConfirmEalocation()
        ' Every non-key column is written whether it changed or not; LocationID selects the row.
        cmUpdate = connDefault.GetCommand("UPDATE [eaLocation] SET [LocationName]=@LocationName, [LocationDescription]=@LocationDescription, [LocationNotes]=@LocationNotes, [LocationIsActive]=@LocationIsActive, [SiteID]=@SiteID  WHERE [LocationID] = @LocationID", False)
        If cmUpdate.IDbCommand.Parameters.Count = 0 Then
            cmUpdate.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@LocationName", System.Data.DbType.String, 50))
            cmUpdate.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@LocationDescription", System.Data.DbType.String, 50))
            cmUpdate.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@LocationNotes", System.Data.DbType.String, 250))
            cmUpdate.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@LocationIsActive", System.Data.DbType.Boolean))
            cmUpdate.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@SiteID", System.Data.DbType.Int64))
            cmUpdate.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@LocationID", System.Data.DbType.Int64))
        End If
        cmUpdate.ErrorMask = cmUpdate.ErrorMask Or Deklarit.Data.ErrorMask.ForeignKeyError
        cmUpdate.SetParameter(0, roweaLocation.Item("LocationName"))
        cmUpdate.SetParameter(1, roweaLocation.Item("LocationDescription"))
        cmUpdate.SetParameter(2, roweaLocation.Item("LocationNotes"))
        cmUpdate.SetParameter(3, roweaLocation.Item("LocationIsActive"))
        cmUpdate.SetParameter(4, roweaLocation.Item("SiteID"))
        cmUpdate.SetParameter(5, roweaLocation.Item("LocationID"))
        cmUpdate.ExecuteStmt()
        If cmUpdate.ForeignKeyError Then
            CheckIntegrityErrorsEalocation()
        End If
        OneaLocationUpdated(New eaLocationEventArgs(roweaLocation, StatementType.Update))
        EndLevelEalocation()
    End Sub

    ''' <summary>
    ''' Gx_mode is set to Delete here so the concurrency check runs for the deletion and the
    ''' Updating event reports Delete.
    ''' </summary>
    Private Sub Delete()
        Gx_mode = StatementType.Delete
        Dim cmDelete As Deklarit.Data.ReadWriteCommand
        CheckOptimisticConcurrencyEalocation()
        AfterConfirmEalocation()
        cmDelete = connDefault.GetCommand("DELETE FROM [eaLocation]  WHERE [LocationID] = @LocationID", False)
        If cmDelete.IDbCommand.Parameters.Count = 0 Then
            cmDelete.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@LocationID", System.Data.DbType.Int64))
        End If
        cmDelete.ErrorMask = cmDelete.ErrorMask Or Deklarit.Data.ErrorMask.ForeignKeyError
        cmDelete.SetParameter(0, roweaLocation.Item("LocationID"))
        cmDelete.ExecuteStmt()
        If cmDelete.ForeignKeyError Then
            ' CheckDeleteErrorsEalocation throws when it finds a referencing row; when neither
            ' child table has one, it returns and execution continues to the Updated event.
            CheckDeleteErrorsEalocation()
        End If
        OneaLocationUpdated(New eaLocationEventArgs(roweaLocation, StatementType.Delete))

        ' For deletions, roweaLocation is the clone made in ReadRowEalocation.
        roweaLocation.Delete()
        sMode53 = Gx_mode
        Gx_mode = StatementType.Delete
        EndLevelEalocation()
        Gx_mode = sMode53
    End Sub

    ''' <summary>
    ''' Checks eaAsset first and eaDiscrepancy second, and throws an InvalidDeleteException subtype
    ''' for the first table that has a row referencing this LocationID; TOP 1 stops each query at
    ''' the first match.
    ''' </summary>
    Private Sub CheckDeleteErrorsEalocation()
        Dim cmckdel As Deklarit.Data.ReadWriteCommand
        Dim ckdelReader As System.Data.IDataReader
        cmckdel = connDefault.GetCommand("SELECT TOP 1 [AssetID] FROM [eaAsset] WITH (NOLOCK) WHERE [LocationID] = @LocationID ", False)
        If cmckdel.IDbCommand.Parameters.Count = 0 Then
            cmckdel.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@LocationID", System.Data.DbType.Int64))
        End If
        cmckdel.SetParameter(0, roweaLocation.Item("LocationID"))
        ckdelReader = cmckdel.FetchData()
        If cmckdel.HasMoreRows Then
            ckdelReader.Close()
            Throw New eaAssetInvalidDeleteException(String.Format(resourceManager.GetString("del"), New Object() {"eaAsset"}))
        Else
            ckdelReader.Close()
        End If

        Dim cmCheckIntegrityError As Deklarit.Data.ReadWriteCommand
        Dim CheckIntegrityErrorReader As System.Data.IDataReader
        cmCheckIntegrityError = connDefault.GetCommand("SELECT TOP 1 [DiscrepancyID] FROM [eaDiscrepancy] WITH (NOLOCK) WHERE [LocationID] = @LocationID ", False)
        If cmCheckIntegrityError.IDbCommand.Parameters.Count = 0 Then
            cmCheckIntegrityError.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@LocationID", System.Data.DbType.Int64))
        End If
        cmCheckIntegrityError.SetParameter(0, roweaLocation.Item("LocationID"))
        CheckIntegrityErrorReader = cmCheckIntegrityError.FetchData()
        If cmCheckIntegrityError.HasMoreRows Then
            CheckIntegrityErrorReader.Close()
            Throw New eaDiscrepancyInvalidDeleteException(String.Format(resourceManager.GetString("del"), New Object() {"eaDiscrepancy"}))
        Else
            CheckIntegrityErrorReader.Close()
        End If
    End Sub

    ''' <summary>
    ''' Resets IsModified at the end of each insert, update or delete.
    ''' </summary>
    Private Sub EndLevelEalocation()
        IsModified = 0
    End Sub

    ''' <summary>
    ''' A negative maxRows selects every match. startRow 0 uses TOP maxRows. Otherwise ROW_NUMBER
    ''' over LocationID keeps rows startRow+1 through startRow+maxRows; for example, startRow 5 with
    ''' maxRows 5 gives rows 6 to 10.
    ''' </summary>
    Private Sub ScanByLocationID(ByVal startRow As Integer, ByVal maxRows As Integer)
        m_WhereString = " WHERE TM1.[LocationID] = @LocationID"
        If maxRows >= 0 Then
            If startRow = 0 Then
                scmdbuf = "SELECT TOP " & maxRows.ToString() & "  " & m_SelectString53 & "  FROM [eaLocation] TM1 WITH (NOLOCK)" & m_WhereString & " ORDER BY TM1.[LocationID]"
            Else
                ' The row bounds are joined into the SQL text as integers; only the key value is
                ' passed as a parameter.
                scmdbuf = " SELECT * FROM ( SELECT  " & m_SelectString53 & ", ROW_NUMBER() OVER  (  ORDER BY TM1.[LocationID] ) AS DK_PAGENUM   FROM [eaLocation] TM1 WITH (NOLOCK) " & m_WhereString & " ) AS DK_PAGE WHERE DK_PAGENUM BETWEEN " & (startRow + 1).ToString() & " AND " & (startRow + maxRows).ToString()
            End If
        Else
            scmdbuf = "SELECT " & m_SelectString53 & " FROM [eaLocation] TM1 WITH (NOLOCK)" & m_WhereString & " ORDER BY TM1.[LocationID] "
        End If
        cmeaLocationSelect5 = Me.connDefault.GetCommand(scmdbuf, False)
        If (cmeaLocationSelect5.IDbCommand.Parameters.Count = 0) Then
            cmeaLocationSelect5.IDbCommand.Parameters.Add(Me.dsDefault.GetDbParameter("@LocationID", DbType.Int64))
        End If
        cmeaLocationSelect5.SetParameter(0, roweaLocation.Item("LocationID"))
        eaLocationSelect5 = cmeaLocationSelect5.FetchData()
        ' Columns are read right after FetchData with no Read call, so this relies on FetchData
        ' leaving the reader on the first record and setting HasMoreRows for ScanLoadEalocation.
        RcdFound53 = 0
        ScanLoadEalocation()
        LoadDataEalocation(maxRows)
    End Sub

    ''' <summary>
    ''' Same paging rules as ScanByLocationID, filtered on the SiteID carried by roweaLocation.
    ''' </summary>
    Private Sub ScanBySiteID(ByVal startRow As Integer, ByVal maxRows As Integer)
        m_WhereString = " WHERE TM1.[SiteID] = @SiteID"
        If maxRows >= 0 Then
            If startRow = 0 Then
                scmdbuf = "SELECT TOP " & maxRows.ToString() & "  " & m_SelectString53 & "  FROM [eaLocation] TM1 WITH (NOLOCK)" & m_WhereString & " ORDER BY TM1.[LocationID]"
            Else
                scmdbuf = " SELECT * FROM ( SELECT  " & m_SelectString53 & ", ROW_NUMBER() OVER  (  ORDER BY TM1.[LocationID] ) AS DK_PAGENUM   FROM [eaLocation] TM1 WITH (NOLOCK) " & m_WhereString & " ) AS DK_PAGE WHERE DK_PAGENUM BETWEEN " & (startRow + 1).ToString() & " AND " & (startRow + maxRows).ToString()
            End If
        Else
            scmdbuf = "SELECT " & m_SelectString53 & " FROM [eaLocation] TM1 WITH (NOLOCK)" & m_WhereString & " ORDER BY TM1.[LocationID] "
        End If
        cmeaLocationSelect5 = Me.connDefault.GetCommand(scmdbuf, False)
        If (cmeaLocationSelect5.IDbCommand.Parameters.Count = 0) Then
            cmeaLocationSelect5.IDbCommand.Parameters.Add(Me.dsDefault.GetDbParameter("@SiteID", DbType.Int64))
        End If
        cmeaLocationSelect5.SetParameter(0, roweaLocation.Item("SiteID"))
        eaLocationSelect5 = cmeaLocationSelect5.FetchData()
        RcdFound53 = 0
        ScanLoadEalocation()
        LoadDataEalocation(maxRows)
    End Sub

    ''' <summary>
    ''' Same paging rules with an empty WHERE clause, so the whole table is read and no parameter is
    ''' bound.
    ''' </summary>
    Private Sub ScanStartEalocation(ByVal startRow As Integer, ByVal maxRows As Integer)
        m_WhereString = ""
        If maxRows >= 0 Then
            If startRow = 0 Then
                scmdbuf = "SELECT TOP " & maxRows.ToString() & "  " & m_SelectString53 & "  FROM [eaLocation] TM1 WITH (NOLOCK)" & m_WhereString & " ORDER BY TM1.[LocationID]"
            Else
                scmdbuf = " SELECT * FROM ( SELECT  " & m_SelectString53 & ", ROW_NUMBER() OVER  (  ORDER BY TM1.[LocationID] ) AS DK_PAGENUM   FROM [eaLocation] TM1 WITH (NOLOCK) " & m_WhereString & " ) AS DK_PAGE WHERE DK_PAGENUM BETWEEN " & (startRow + 1).ToString() & " AND " & (startRow + maxRows).ToString()
            End If
        Else
            scmdbuf = "SELECT " & m_SelectString53 & " FROM [eaLocation] TM1 WITH (NOLOCK)" & m_WhereString & " ORDER BY TM1.[LocationID] "
        End If
        cmeaLocationSelect5 = Me.connDefault.GetCommand(scmdbuf, False)
        eaLocationSelect5 = cmeaLocationSelect5.FetchData()
        RcdFound53 = 0
        ScanLoadEalocation()
        LoadDataEalocation(maxRows)
    End Sub

    ''' <summary>
    ''' Advances the reader, records in HasMoreRows whether a record is available, and copies that
    ''' record into roweaLocation.
    ''' </summary>
    Private Sub ScanNextEalocation()
        cmeaLocationSelect5.HasMoreRows = eaLocationSelect5.Read()
        RcdFound53 = 0
        ScanLoadEalocation()
    End Sub

    ''' <summary>
    ''' Copies data only when a record is current; otherwise roweaLocation keeps its values and
    ''' RcdFound53 stays 0.
    ''' </summary>
    Private Sub ScanLoadEalocation()
        Gx_mode = StatementType.Select
        If cmeaLocationSelect5.HasMoreRows Then
            RcdFound53 = 1
            roweaLocation.Item("LocationID") = dsDefault.Db.GetInt64(eaLocationSelect5, 0)
            roweaLocation.Item("LocationName") = dsDefault.Db.GetString(eaLocationSelect5, 1)
            roweaLocation.Item("LocationDescription") = dsDefault.Db.GetString(eaLocationSelect5, 2)
            roweaLocation.Item("LocationNotes") = dsDefault.Db.GetString(eaLocationSelect5, 3)
            roweaLocation.Item("LocationIsActive") = dsDefault.Db.GetBoolean(eaLocationSelect5, 4)
            roweaLocation.Item("SiteID") = dsDefault.Db.GetInt64(eaLocationSelect5, 5)
        End If
    End Sub


    Private Sub ScanEndEalocation()
        eaLocationSelect5.Close()
    End Sub

    Private Sub AfterConfirmEalocation()
        OneaLocationUpdating(New eaLocationEventArgs(roweaLocation, Gx_mode))
    End Sub

    Private Sub CreateNewRowEalocation()
        roweaLocation = eaLocationSet.eaLocation.NeweaLocationRow()
    End Sub

    ''' <summary>
    ''' EnforceConstraints is saved and restored after EndLoadData, so the caller's setting survives
    ''' the bulk load.
    ''' </summary>
    Private Sub LoadChildEalocation(ByVal startRow As Int32, ByVal maxRows As Int32)
        CreateNewRowEalocation()

        Dim enforceConstraints As Boolean = eaLocationSet.EnforceConstraints
        ' BeginLoadData turns off notifications, index maintenance and constraints while rows are
        ' added.
        eaLocationSet.eaLocation.BeginLoadData()
        ScanStartEalocation(startRow, maxRows)
        eaLocationSet.eaLocation.EndLoadData()
        eaLocationSet.EnforceConstraints = enforceConstraints
    End Sub

    ''' <summary>
    ''' Each pass adds the filled roweaLocation, makes a fresh detached row and reads the next
    ''' record. i counts added rows and stops at maxRows. With maxRows -1, i never equals it, so all
    ''' records load; with maxRows 3 and five records, three rows are added.
    ''' </summary>
    Private Sub LoadDataEalocation(ByVal maxRows As Int32)
        Dim i As Integer = 0
        If Me.RcdFound53 <> 0 Then
            ' Copies the current record into roweaLocation again; the Scan method has already
            ' copied it once.
            ScanLoadEalocation()
            Do While Me.RcdFound53 <> 0 AndAlso i <> maxRows
                i = i + 1
                LoadRowEalocation()
                CreateNewRowEalocation()
                ScanNextEalocation()
            Loop
        End If
        ' A final failed read leaves RcdFound53 at 0, so it is set back to 1 when any row was
        ' added.
        If i > 0 Then
            RcdFound53 = 1
        End If
        ScanEndEalocation()
        ' Leaves roweaLocation on the last row of the table instead of the detached spare row made
        ' in the loop.
        If eaLocationSet.eaLocation.Count > 0 Then
            roweaLocation = eaLocationSet.eaLocation.Item(eaLocationSet.eaLocation.Count - 1)
        End If
    End Sub

    ''' <summary>
    ''' Same load sequence as LoadChildEalocation but keyed by LocationID, without creating the row
    ''' first; FillByLocationID supplies it.
    ''' </summary>
    Private Sub LoadByLocationID(ByVal startRow As Int32, ByVal maxRows As Int32)
        Dim enforceConstraints As Boolean = eaLocationSet.EnforceConstraints
        eaLocationSet.eaLocation.BeginLoadData()
        ScanByLocationID(startRow, maxRows)
        eaLocationSet.eaLocation.EndLoadData()
        eaLocationSet.EnforceConstraints = enforceConstraints
        If eaLocationSet.eaLocation.Count > 0 Then
            roweaLocation = eaLocationSet.eaLocation.Item(eaLocationSet.eaLocation.Count - 1)
        End If
    End Sub

    Private Sub LoadBySiteID(ByVal startRow As Int32, ByVal maxRows As Int32)
        Dim enforceConstraints As Boolean = eaLocationSet.EnforceConstraints
        eaLocationSet.eaLocation.BeginLoadData()
        ScanBySiteID(startRow, maxRows)
        eaLocationSet.eaLocation.EndLoadData()
        eaLocationSet.EnforceConstraints = enforceConstraints
        If eaLocationSet.eaLocation.Count > 0 Then
            roweaLocation = eaLocationSet.eaLocation.Item(eaLocationSet.eaLocation.Count - 1)
        End If
    End Sub

    ''' <summary>
    ''' roweaLocation must not already belong to a table, which holds because CreateNewRowEalocation
    ''' makes a new row after each add.
    ''' </summary>
    Private Sub AddRowEalocation()
        eaLocationSet.eaLocation.AddeaLocationRow(roweaLocation)
    End Sub

#End Region
#Region "Base Table Editing"
#Region "EaLocation Events"

    ''' <summary>
    ''' Shared by the Updating and Updated events.
    ''' </summary>
    Public Delegate Sub eaLocationUpdateEventHandler(ByVal sender As Object, ByVal e As eaLocationEventArgs)

    Public Event eaLocationUpdated As eaLocationUpdateEventHandler

    ''' <summary>
    ''' Raised after the statement has run, with the statement type given explicitly by the caller.
    ''' </summary>
    Private Sub OneaLocationUpdated(ByVal e As eaLocationEventArgs)
        RaiseEvent eaLocationUpdated(Me, e)
    End Sub

    ''' <summary>
    ''' Carries the row being saved and the kind of statement; Row is settable, but the adapter
    ''' doesn't read it back after raising an event.
    ''' </summary>
    Public Class eaLocationEventArgs
        Inherits EventArgs
        Private m_statementType As System.Data.StatementType
        Private m_dataRow As eaLocationDataSet.eaLocationRow
        Public Sub New(ByVal row As eaLocationDataSet.eaLocationRow, ByVal statementType As System.Data.StatementType)
            m_dataRow = row
            m_statementType = statementType
        End Sub
        Public ReadOnly Property StatementType() As System.Data.StatementType
            Get
                Return m_statementType
            End Get
        End Property
        Public Property Row() As eaLocationDataSet.eaLocationRow
            Get
                Return Me.m_dataRow
            End Get
            Set(ByVal Value As eaLocationDataSet.eaLocationRow)
                Me.m_dataRow = Value
            End Set
        End Property
    End Class

    Public Event eaLocationUpdating As eaLocationUpdateEventHandler

    ''' <summary>
    ''' Raised through AfterConfirmEalocation after the concurrency check and before the SQL
    ''' statement, with Gx_mode as the type; a handler that throws rolls back the Update.
    ''' </summary>
    Private Sub OneaLocationUpdating(ByVal e As eaLocationEventArgs)
        RaiseEvent eaLocationUpdating(Me, e)
    End Sub
#End Region
#End Region
#Region "Cleanup"

    ''' <summary>
    ''' Disposes the DataStore created by InitializeMembers; the public operations call it when
    ''' done, most of them from a Finally block.
    ''' </summary>
    Protected Sub Cleanup()
        dsDefault.Dispose()
    End Sub

#End Region
#Region "Initialization"

    ''' <summary>
    ''' Resets per-call state and resolves the transaction. When none is set, it takes whatever the
    ''' thread stores in the data slot named by DeklaritTransaction.TransactionSlotName, so a
    ''' transaction stored on the calling thread is joined.
    ''' </summary>
    Private Sub Initialize()
        Me.resourceManager = Deklarit.Utils.ResourceManager.Instance
        ' Table names used in error messages come from the "Tables" resources of this assembly.
        Me.resourceManagerTables = New System.Resources.ResourceManager("Tables", System.Reflection.Assembly.GetExecutingAssembly())
        RcdFound53 = 0
        scmdbuf = ""
        recordCount = 0
        _Gxremove = False
        ' Each original-value field starts as a fresh Object, so none is Nothing before
        ' ReadRowEalocation runs.
        m__LocationNameOriginal = New Object
        m__LocationDescriptionOriginal = New Object
        m__LocationNotesOriginal = New Object
        m__LocationIsActiveOriginal = New Object
        m__SiteIDOriginal = New Object
        IsModified = 0
        m_WhereString = ""
        If (Me.Transaction Is Nothing) Then
            Me.Transaction = CType(System.Threading.Thread.GetData( _
                                System.Threading.Thread.GetNamedDataSlot( _
                                     DeklaritTransaction.TransactionSlotName)), System.Data.IDbTransaction)
        End If
    End Sub

#End Region
#Region "Exceptions"

    ''' <summary>
    ''' Thrown by Fill(dataSet, locationID) when no row has the requested key.
    ''' </summary>
    <Serializable()> _
    Public Class eaLocationNotFoundException
        Inherits Deklarit.DataNotFoundException
        Public Sub New()
        End Sub
        Public Sub New(ByVal message As String)
            MyBase.New(message)
        End Sub
        Public Sub New(ByVal message As String, ByVal inner As Exception)
            MyBase.New(message, inner)
        End Sub
        ''' <summary>
        ''' This deserialization constructor lets the exception cross serialization boundaries, as
        ''' the Serializable attribute requires.
        ''' </summary>
        Protected Sub New(ByVal info As System.Runtime.Serialization.SerializationInfo, ByVal context As System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
        End Sub
    End Class

    ''' <summary>
    ''' Thrown by CheckIntegrityErrorsEalocation when the row's SiteID has no matching eaSite row.
    ''' </summary>
    <Serializable()> _
    Public Class eaSiteForeignKeyNotFoundException
        Inherits Deklarit.ForeignKeyNotFoundException
        Public Sub New()
        End Sub
        Public Sub New(ByVal message As String)
            MyBase.New(message)
        End Sub
        Public Sub New(ByVal message As String, ByVal inner As Exception)
            MyBase.New(message, inner)
        End Sub
        Protected Sub New(ByVal info As System.Runtime.Serialization.SerializationInfo, ByVal context As System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
        End Sub
    End Class

    ''' <summary>
    ''' Thrown by CheckIntegrityErrorsEalocation, with the "refinterror" message, when the eaSite
    ''' row does exist.
    ''' </summary>
    <Serializable()> _
    Public Class ForeignKeyNotFoundException
        Inherits Deklarit.ForeignKeyNotFoundException
        Public Sub New()
        End Sub
        Public Sub New(ByVal message As String)
            MyBase.New(message)
        End Sub
        Public Sub New(ByVal message As String, ByVal inner As Exception)
            MyBase.New(message, inner)
        End Sub
        Protected Sub New(ByVal info As System.Runtime.Serialization.SerializationInfo, ByVal context As System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
        End Sub
    End Class

    ''' <summary>
    ''' Thrown by the concurrency check when the command reports the row as locked.
    ''' </summary>
    <Serializable()> _
    Public Class eaLocationDataLockedException
        Inherits Deklarit.DataLockedException
        Public Sub New()
        End Sub
        Public Sub New(ByVal message As String)
            MyBase.New(message)
        End Sub
        Public Sub New(ByVal message As String, ByVal inner As Exception)
            MyBase.New(message, inner)
        End Sub
        Protected Sub New(ByVal info As System.Runtime.Serialization.SerializationInfo, ByVal context As System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
        End Sub
    End Class

    ''' <summary>
    ''' Thrown by the concurrency check when the row has been removed or any column differs from the
    ''' value originally loaded.
    ''' </summary>
    <Serializable()> _
    Public Class eaLocationDataChangedException
        Inherits Deklarit.DataChangedException
        Public Sub New()
        End Sub
        Public Sub New(ByVal message As String)
            MyBase.New(message)
        End Sub
        Public Sub New(ByVal message As String, ByVal inner As Exception)
            MyBase.New(message, inner)
        End Sub
        Protected Sub New(ByVal info As System.Runtime.Serialization.SerializationInfo, ByVal context As System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
        End Sub
    End Class

    ''' <summary>
    ''' Thrown when deleting a location that an eaAsset row still references.
    ''' </summary>
    <Serializable()> _
    Public Class eaAssetInvalidDeleteException
        Inherits Deklarit.InvalidDeleteException
        Public Sub New()
        End Sub
        Public Sub New(ByVal message As String)
            MyBase.New(message)
        End Sub
        Public Sub New(ByVal message As String, ByVal inner As Exception)
            MyBase.New(message, inner)
        End Sub
        Protected Sub New(ByVal info As System.Runtime.Serialization.SerializationInfo, ByVal context As System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
        End Sub
    End Class

    ''' <summary>
    ''' Thrown when deleting a location that an eaDiscrepancy row still references, checked only
    ''' after eaAsset has none.
    ''' </summary>
    <Serializable()> _
    Public Class eaDiscrepancyInvalidDeleteException
        Inherits Deklarit.InvalidDeleteException
        Public Sub New()
        End Sub
        Public Sub New(ByVal message As String)
            MyBase.New(message)
        End Sub
        Public Sub New(ByVal message As String, ByVal inner As Exception)
            MyBase.New(message, inner)
        End Sub
        Protected Sub New(ByVal info As System.Runtime.Serialization.SerializationInfo, ByVal context As System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
        End Sub
    End Class

#End Region

End Class
