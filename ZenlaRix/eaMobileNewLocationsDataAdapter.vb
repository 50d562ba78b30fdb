' Reads and writes rows of the eaMobileNewLocations SQL Server table for a typed DataSet, behind
' the IDataAdapter contract. Each public fill, count or Update call builds a fresh DataStore and
' connection through InitializeMembers and disposes the store in Cleanup. In between, the calls
' share fields: the current row, the open command and reader, the found flag and the statement
' mode. Reads go through the Scan methods, which build SELECT text with optional paging, and
' through LoadDataEamobilenewlocations, which copies each reader row into a new table row. Update
' walks the changed rows inside one transaction and sends each to insert, update or delete after
' an optimistic-concurrency check, raising Updating and Updated events around each write.
Imports Deklarit
Imports Deklarit.Data
Imports Deklarit.Utils
Imports System
Imports System.Resources
Imports System.Reflection
Imports System.Data
Imports System.Data.Common

''' <summary>
''' Offers the general IDataAdapter members plus typed fills by ID or SiteID; the page variants take
''' a zero-based start row and a row limit, where a negative limit means no limit.
''' </summary>
Public Class eaMobileNewLocationsDataAdapter

    Implements System.Data.IDataAdapter
    Implements IeaMobileNewLocationsDataAdapter

    ' *****************************
    ' * eaMobileNewLocationsDataSet *
    ' *****************************

    Private eaMobileNewLocationsSet As eaMobileNewLocationsDataSet
    ''' <summary>
    ''' Passed to GetReadWriteConnection on every call; if it is still Nothing, Initialize takes one
    ''' from the thread's named data slot.
    ''' </summary>
    Private daCurrentTransaction As System.Data.IDbTransaction
    ''' <summary>
    ''' The row the current operation works on: the key carrier for a scan, the row that reader
    ''' values are copied into, and during Update the row being written.
    ''' </summary>
    Private roweaMobileNewLocations As eaMobileNewLocationsDataSet.eaMobileNewLocationsRow
    ''' <summary>
    ''' Created only by GetFillParameters; once it exists, the parameterless typed Fill loads just
    ''' the row whose ID is held in its first entry.
    ''' </summary>
    Private fillDataParameters() As System.Data.Common.DbParameter

    Public Sub New()
        MyBase.New()
    End Sub
    ''' <summary>
    ''' Each public operation calls this first, so every call gets a new DataStore with the SQL
    ''' Server handler and the configured connection string, and the per-call flags are reset by
    ''' Initialize.
    ''' </summary>
    Private Sub InitializeMembers()
        ' Callers replace this placeholder set with the set they pass in, right after this call.
        eaMobileNewLocationsSet = New eaMobileNewLocationsDataSet()
        Initialize()
        dsDefault = New DataStore(New Deklarit.Data.SqlServer2005Handler(), "System.Data.SqlClient", _
                                    Configuration.ConnectionString, _
                                    DeklaritTransaction.TransactionSlotName)
    End Sub

    ''' <summary>
    ''' Set this before a fill or Update so that the work joins an outer transaction; Initialize
    ''' only fills it in when it is Nothing.
    ''' </summary>
    Public Property Transaction() As System.Data.IDbTransaction
        Get
            Return daCurrentTransaction
        End Get
        Set(ByVal Value As System.Data.IDbTransaction)
            daCurrentTransaction = Value
        End Set
    End Property

    ''' <summary>
    ''' Always reports Passthrough, and the setter ignores any value, because rows are copied column
    ''' by column in code rather than through mappings.
    ''' </summary>
    Public Property MissingMappingAction As System.Data.MissingMappingAction Implements System.Data.IDataAdapter.MissingMappingAction
        Get
            Return System.Data.MissingMappingAction.Passthrough
        End Get
        Set(ByVal Value As System.Data.MissingMappingAction)
            ' no operation
        End Set
    End Property

    ''' <summary>
    ''' Fixed at Ignore; assignments are discarded.
    ''' </summary>
    Public Property MissingSchemaAction As System.Data.MissingSchemaAction Implements System.Data.IDataAdapter.MissingSchemaAction
        Get
            Return System.Data.MissingSchemaAction.Ignore
        End Get
        Set(ByVal Value As System.Data.MissingSchemaAction)
            ' no operation
        End Set
    End Property

    ''' <summary>
    ''' A new empty collection is built on each access, so any mappings added to it are not kept.
    ''' </summary>
    Public ReadOnly Property TableMappings() As ITableMappingCollection Implements System.Data.IDataAdapter.TableMappings
        Get
            Return New DataTableMappingCollection()
        End Get
    End Property

    ''' <summary>
    ''' Reads no schema from the database and ignores schemaType; it just returns the tables already
    ''' in the set, so an empty set yields an empty array.
    ''' </summary>
    Public Overridable Function FillSchema(ByVal dataSet As System.Data.DataSet, ByVal schemaType As System.Data.SchemaType) As DataTable() Implements System.Data.IDataAdapter.FillSchema
        Dim tables(dataSet.Tables.Count - 1) As DataTable
        dataSet.Tables.CopyTo(tables, 0)
        Return tables
    End Function

    ''' <summary>
    ''' Takes only the MobileNewLocationID column from the record and delegates to the ID overload,
    ''' which throws if no row matches.
    ''' </summary>
    Public Overloads Overridable Function Fill(ByVal dataSet As eaMobileNewLocationsDataSet, ByVal dataRecord As IDataRecord) As Integer
        Return Fill(dataSet, CLng(dataRecord("MobileNewLocationID")))
    End Function
    ''' <summary>
    ''' Same as the record overload, but it reads the key from a DataRow.
    ''' </summary>
    Public Overloads Overridable Function Fill(ByVal dataSet As eaMobileNewLocationsDataSet, ByVal dataRecord As DataRow) As Integer
        Return Fill(dataSet, CType(dataRecord("MobileNewLocationID"), Long))
    End Function
    ''' <summary>
    ''' Turns a false result from FillByMobileNewLocationID into an exception, so a caller never
    ''' gets back a silently empty set for a missing ID.
    ''' </summary>
    Public Overloads Overridable Function Fill(ByVal dataSet As eaMobileNewLocationsDataSet, ByVal mobileNewLocationID As Long) As Integer Implements IeaMobileNewLocationsDataAdapter.Fill
        If Not FillByMobileNewLocationID(dataSet, mobileNewLocationID) Then
            ' The message comes from the "inex" resource template filled with the localized table
            ' name.
            Throw New eaMobileNewLocationsNotFoundException( _
                                                            String.Format(Globalization.CultureInfo.InvariantCulture, _
                                                                            resourceManager.GetString("inex"), _
                                                                            resourceManagerTables.GetString("eaMobileNewLocations")))
        End If
        Return 0
    End Function

    ''' <summary>
    ''' With no fill parameters this loads the whole table; once GetFillParameters has been called,
    ''' it loads the single row by that parameter's value instead.
    ''' </summary>
    Public Overloads Overridable Function Fill(ByVal dataSet As eaMobileNewLocationsDataSet) As Integer Implements IeaMobileNewLocationsDataAdapter.Fill
        If Not (fillDataParameters Is Nothing) Then
            ' The value is parsed from its string form; for example, a Value of 42 loads the row
            ' with ID 42 or throws the not-found exception.
            Fill(dataSet, Long.Parse(fillDataParameters(0).Value.ToString()))
            Return 0
        End If

        Try
            InitializeMembers()
            connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)
            eaMobileNewLocationsSet = dataSet
            ' A start row of 0 with maxRows -1 reaches the unpaged branch of
            ' ScanStartEamobilenewlocations, so every row is read in ID order.
            LoadChildEamobilenewlocations(0, -1)
            ' The loaded rows are marked Unchanged, so a later Update does not see them as
            ' inserts.
            dataSet.AcceptChanges()
        Finally
            Cleanup()
        End Try
        Return 0
    End Function

    ''' <summary>
    ''' Returns True when at least one row was loaded, taken from RcdFound55 after the scan; that
    ''' flag was reset to 0 by InitializeMembers.
    ''' </summary>
    Public Overloads Overridable Function FillByMobileNewLocationID(ByVal dataSet As eaMobileNewLocationsDataSet, ByVal mobileNewLocationID As Long) As Boolean Implements IeaMobileNewLocationsDataAdapter.FillByMobileNewLocationID
        InitializeMembers()
        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)
        eaMobileNewLocationsSet = dataSet
        ' This detached row only carries the key into ScanByMobileNewLocationID; the scan then
        ' writes the fetched values into it and adds it to the table.
        roweaMobileNewLocations = eaMobileNewLocationsSet.eaMobileNewLocations.NeweaMobileNewLocationsRow()
        roweaMobileNewLocations.MobileNewLocationID = mobileNewLocationID

        Try
            LoadByMobileNewLocationID(0, -1)
            dataSet.AcceptChanges()
        Finally
            Cleanup()
        End Try

        ' RcdFound55 is 1 only when LoadDataEamobilenewlocations added one or more rows.
        If RcdFound55 = 0 Then
            Return False
        Else
            Return True
        End If
    End Function
    ''' <summary>
    ''' Loads every row with the given SiteID in ID order; like the other fills, it returns 0 and
    ''' not a row count.
    ''' </summary>
    Public Overloads Overridable Function FillBySiteID(ByVal dataSet As eaMobileNewLocationsDataSet, ByVal siteID As Long) As Integer Implements IeaMobileNewLocationsDataAdapter.FillBySiteID
        InitializeMembers()
        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)
        eaMobileNewLocationsSet = dataSet
        ' A detached row again carries the filter value, here SiteID, which ScanBySiteID reads as
        ' its parameter.
        roweaMobileNewLocations = eaMobileNewLocationsSet.eaMobileNewLocations.NeweaMobileNewLocationsRow()
        roweaMobileNewLocations.SiteID = siteID

        Try
            LoadBySiteID(0, -1)
            dataSet.AcceptChanges()
        Finally
            Cleanup()
        End Try

        Return 0
    End Function
    ''' <summary>
    ''' Paged form of FillBySiteID; for example, startRow 20 and maxRows 10 load the 21st to 30th
    ''' matching rows by ID.
    ''' </summary>
    Public Overloads Overridable Function FillPageBySiteID(ByVal dataSet As eaMobileNewLocationsDataSet, ByVal siteID As Long, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer Implements IeaMobileNewLocationsDataAdapter.FillPageBySiteID
        InitializeMembers()
        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)
        eaMobileNewLocationsSet = dataSet
        roweaMobileNewLocations = eaMobileNewLocationsSet.eaMobileNewLocations.NeweaMobileNewLocationsRow()
        roweaMobileNewLocations.SiteID = siteID

        Try
            LoadBySiteID(startRow, maxRows)
            dataSet.AcceptChanges()
        Finally
            Cleanup()
        End Try

        Return 0
    End Function


    ''' <summary>
    ''' Counts without loading rows; the Finally block still disposes the store when the query
    ''' fails.
    ''' </summary>
    Public Overloads Overridable Function GetRecordCountBySiteID(ByVal siteID As Long) As Integer Implements IeaMobileNewLocationsDataAdapter.GetRecordCountBySiteID
        Try
            InitializeMembers()
            Return GetInternalRecordCountBySiteID(siteID)
        Finally
            Cleanup()
        End Try
    End Function
    Private Overloads Function GetInternalRecordCountBySiteID(ByVal siteID As Long) As Integer
        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)

        ' NOLOCK reads without shared locks, so the count can include rows that other transactions
        ' have not yet committed.
        cmeaMobileNewLocationsSelect1 = connDefault.GetCommand("SELECT COUNT(*) FROM [eaMobileNewLocations] WITH (NOLOCK) WHERE [SiteID] = @SiteID ", False)

        ' Parameters are added only when the command has none, so a command that already carries
        ' them does not get a second set; the same guard appears before every parameterized
        ' command here.
        If cmeaMobileNewLocationsSelect1.IDbCommand.Parameters.Count = 0 Then
            cmeaMobileNewLocationsSelect1.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@SiteID", DbType.Int64))
        End If

        cmeaMobileNewLocationsSelect1.SetParameter(0, siteID)

        eaMobileNewLocationsSelect1 = cmeaMobileNewLocationsSelect1.FetchData()

        ' A NULL first column is read as a count of 0.
        If eaMobileNewLocationsSelect1.IsDBNull(0) Then
            recordCount = 0
        Else
            recordCount = eaMobileNewLocationsSelect1.GetInt32(0)
        End If
        eaMobileNewLocationsSelect1.Close()
        Return recordCount
    End Function

    Public Overloads Overridable Function Fill(ByVal dataSet As DataSet) As Integer Implements System.Data.IDataAdapter.Fill, IeaMobileNewLocationsDataAdapter.Fill
        ' An eaMobileNewLocationsDataSet is filled directly. Any other DataSet receives the rows
        ' through Merge.
        eaMobileNewLocationsSet = TryCast(dataSet, eaMobileNewLocationsDataSet)
        If Not (eaMobileNewLocationsSet Is Nothing) Then
            Return Fill(eaMobileNewLocationsSet)
        Else
            ' A foreign DataSet is filled through a temporary typed set, so its rows reach the
            ' caller only by Merge, and schema merging follows the usual DataSet.Merge rules.
            eaMobileNewLocationsSet = New eaMobileNewLocationsDataSet()
            Fill(eaMobileNewLocationsSet)
            dataSet.Merge(eaMobileNewLocationsSet)
            Return 0
        End If
    End Function

    ''' <summary>
    ''' Pages over the whole table in ID order; startRow is zero-based and a negative maxRows
    ''' removes the limit.
    ''' </summary>
    Public Overridable Function FillPage(ByVal dataSet As eaMobileNewLocationsDataSet, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer Implements IeaMobileNewLocationsDataAdapter.FillPage
        InitializeMembers()
        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)
        eaMobileNewLocationsSet = dataSet

        Try
            LoadChildEamobilenewlocations(startRow, maxRows)
            dataSet.AcceptChanges()
        Finally
            Cleanup()
        End Try

        Return 0
    End Function

    ''' <summary>
    ''' Counts every row in the table with the same NOLOCK read as the SiteID count.
    ''' </summary>
    Public Overridable Function GetRecordCount() As Integer Implements IeaMobileNewLocationsDataAdapter.GetRecordCount
        Try
            InitializeMembers()
            Return GetInternalRecordCount()
        Finally
            Cleanup()
        End Try
    End Function
    Private Function GetInternalRecordCount() As Integer
        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)

        cmeaMobileNewLocationsSelect2 = connDefault.GetCommand("SELECT COUNT(*) FROM [eaMobileNewLocations] WITH (NOLOCK) ", False)

        eaMobileNewLocationsSelect2 = cmeaMobileNewLocationsSelect2.FetchData()

        ' A NULL result gives 0, just as in the SiteID count.
        If eaMobileNewLocationsSelect2.IsDBNull(0) Then
            recordCount = 0
        Else
            recordCount = eaMobileNewLocationsSelect2.GetInt32(0)
        End If
        eaMobileNewLocationsSelect2.Close()
        Return recordCount
    End Function

    ''' <summary>
    ''' Builds a single Int64 parameter named MobileNewLocationID only once and returns the same
    ''' array afterwards; setting its Value switches the parameterless typed Fill to a single-row
    ''' load.
    ''' </summary>
    Public Overridable Function GetFillParameters() As System.Data.IDataParameter() Implements System.Data.IDataAdapter.GetFillParameters
        If fillDataParameters Is Nothing Then
            Dim factory As DbProviderFactory = DbProviderFactories.GetFactory("System.Data.SqlClient")
            Dim pmobileNewLocationID As DbParameter = factory.CreateParameter()
            pmobileNewLocationID.ParameterName = "MobileNewLocationID"
            pmobileNewLocationID.DbType = DbType.Int64
            fillDataParameters = New DbParameter() {pmobileNewLocationID}
        End If
        Return fillDataParameters
    End Function

    ''' <summary>
    ''' Writes every changed row in the typed set inside one transaction on the connection; any
    ''' failure rolls the whole batch back and rethrows.
    ''' </summary>
    Public Overridable Function Update(ByVal dataSet As System.Data.DataSet) As Integer Implements System.Data.IDataAdapter.Update, IeaMobileNewLocationsDataAdapter.Update

        InitializeMembers()
        ' A DataSet of another type makes CType throw InvalidCastException here, before the
        ' Nothing check below.
        eaMobileNewLocationsSet = CType(dataSet, eaMobileNewLocationsDataSet)
        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)

        If Not eaMobileNewLocationsSet Is Nothing Then
            Try

                ' Begun before the first write, so the commit and rollback below cover the
                ' inserts, updates and deletes of all rows together.
                connDefault.BeginTransaction()

                For Each row As eaMobileNewLocationsDataSet.eaMobileNewLocationsRow In eaMobileNewLocationsSet.eaMobileNewLocations
                    roweaMobileNewLocations = row

                    ' Unchanged rows are skipped; ReadRowEamobilenewlocations is called only for
                    ' rows that will be written.
                    If Helpers.IsRowChanged(roweaMobileNewLocations) Then
                        ReadRowEamobilenewlocations()

                        ' Added rows become inserts, and other changed rows become deletes or
                        ' updates depending on the flag that ReadRowEamobilenewlocations set.
                        If roweaMobileNewLocations.RowState = DataRowState.Added Then
                            InsertEamobilenewlocations()
                        Else
                            ' _Gxremove was just set from the row state, and for a delete the
                            ' current row is now a clone of the original values.
                            If _Gxremove Then
                                Delete()
                            Else
                                UpdateEamobilenewlocations()
                            End If
                        End If
                    End If
                Next

                ' The commit comes before AcceptChanges, so the rows keep their pending states if
                ' the commit fails.
                connDefault.Commit()

                ' Changes are accepted only after every row has been written and committed.
                dataSet.AcceptChanges()

            Catch ex As System.Exception
                ' Undoes every write made for earlier rows in this batch, so the database is left
                ' unchanged.
                connDefault.Rollback()
                Throw ex
            Finally
                Cleanup()
            End Try
        Else
            ' The store was already created by InitializeMembers, so it is disposed before the
            ' exception is thrown.
            Cleanup()
            Throw New ArgumentException(resourceManager.GetString("nulldset"))
        End If
        Return 0
    End Function

    ''' <summary>
    ''' Called once for each fetched row; it appends the filled current row to the table.
    ''' </summary>
    Private Sub LoadRowEamobilenewlocations()

        AddRowEamobilenewlocations()
    End Sub

    ' *************************************
    ' *		ReadRowEamobilenewlocations
    ' *************************************
    Private Sub ReadRowEamobilenewlocations()
        ' The statement mode comes from the row state and is used by the concurrency check and the
        ' Updating event.
        Gx_mode = [Utils].Mode.FromRowState((roweaMobileNewLocations.RowState))

        ' Modified and Deleted rows expose their Original version, which holds the values as
        ' loaded; the concurrency check compares those values with the database.
        If Not (roweaMobileNewLocations.RowState = DataRowState.Added) Then
            m__MobileNewLocationCodeOriginal = roweaMobileNewLocations("MobileNewLocationCode", DataRowVersion.Original)
            m__SiteIDOriginal = roweaMobileNewLocations("SiteID", DataRowVersion.Original)
        Else
            ' An Added row has no Original version, so its current values are kept instead; the
            ' insert path skips the comparison anyway.
            m__MobileNewLocationCodeOriginal = roweaMobileNewLocations("MobileNewLocationCode")
            m__SiteIDOriginal = roweaMobileNewLocations("SiteID")
        End If
        ' Decides in Update whether this row is deleted or updated.
        _Gxremove = (roweaMobileNewLocations.RowState = DataRowState.Deleted)

        If _Gxremove Then
            ' When delete the record is not posible to access to other row versions, so we clone the actual row.
            roweaMobileNewLocations = CType(Deklarit.Utils.DataSetUtil.CloneOriginalDataRow(roweaMobileNewLocations), eaMobileNewLocationsDataSet.eaMobileNewLocationsRow)
        End If


    End Sub

    ''' <summary>
    ''' Runs after a write reported a foreign-key error, to name the failing relation; it ends with
    ''' an exception in every case.
    ''' </summary>
    Private Sub CheckIntegrityErrorsEamobilenewlocations()
        Dim cmdConstraints As ReadWriteCommand
        Dim eaMobileNewLocationsConstraints As System.Data.IDataReader

        cmdConstraints = connDefault.GetCommand("SELECT [SiteID] FROM [eaSite] WITH (NOLOCK) WHERE [SiteID] = @SiteID ", False)
        If cmdConstraints.IDbCommand.Parameters.Count = 0 Then
            cmdConstraints.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@SiteID", DbType.Int64))
        End If
        cmdConstraints.SetParameter(0, roweaMobileNewLocations("SiteID"))
        eaMobileNewLocationsConstraints = cmdConstraints.FetchData()

        ' If no eaSite row has this SiteID, the missing site is reported with the localized "inex"
        ' message.
        If Not cmdConstraints.HasMoreRows Then
            eaMobileNewLocationsConstraints.Close()
            Throw New eaSiteForeignKeyNotFoundException( _
                                              String.Format(Globalization.CultureInfo.InvariantCulture, _
                                              resourceManager.GetString("inex"), _
                                              resourceManagerTables.GetString("eaSite")))
        End If
        ' If the site does exist, the error came from another constraint, so a general
        ' ForeignKeyNotFoundException with the "refinterror" message is raised.
        eaMobileNewLocationsConstraints.Close()
        Throw New ForeignKeyNotFoundException(resourceManager.GetString("refinterror"))

    End Sub

    ' *********************************
    ' *    	GetByPrimaryKey
    ' *********************************
    Private Sub GetByPrimaryKey()
        ' Reloads the current row's columns from the database by MobileNewLocationID and sets
        ' RcdFound55 to 1 or 0 for a hit or a miss.
        Dim cmdBuffer As ReadWriteCommand
        Dim eaMobileNewLocationsReader As System.Data.IDataReader

        cmdBuffer = connDefault.GetCommand("SELECT [MobileNewLocationID], [MobileNewLocationCode], [SiteID] FROM [eaMobileNewLocations] WITH (NOLOCK) WHERE [MobileNewLocationID] = @MobileNewLocationID ", False)
        If (cmdBuffer.IDbCommand.Parameters.Count = 0) Then
            cmdBuffer.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@MobileNewLocationID", DbType.Int64))
        End If
        cmdBuffer.SetParameter(0, Me.roweaMobileNewLocations("MobileNewLocationID"))

        eaMobileNewLocationsReader = cmdBuffer.FetchData

        If cmdBuffer.HasMoreRows Then
            RcdFound55 = 1

            ' Columns are read by position, 0 to 2, in the order of the SELECT list.
            Me.roweaMobileNewLocations("MobileNewLocationID") = dsDefault.Db.GetInt64(eaMobileNewLocationsReader, 0)
            Me.roweaMobileNewLocations("MobileNewLocationCode") = dsDefault.Db.GetString(eaMobileNewLocationsReader, 1)
            Me.roweaMobileNewLocations("SiteID") = dsDefault.Db.GetInt64(eaMobileNewLocationsReader, 2)

            ' The mode is saved, switched to Select and then restored, so Gx_mode is the same
            ' afterwards as before.
            sMode55 = Gx_mode
            Gx_mode = StatementType.Select
            Gx_mode = sMode55
        Else
            RcdFound55 = 0
        End If
        eaMobileNewLocationsReader.Close()
    End Sub

    ' *********************************
    ' *		Optimistic Concurrency Update Control
    ' *********************************

    Private Sub CheckOptimisticConcurrencyEamobilenewlocations()
        Dim cmdBuffer As ReadWriteCommand
        Dim eaMobileNewLocationsReader As System.Data.IDataReader

        ' Inserts have nothing in the database to compare with; updates and deletes check the
        ' stored row first.
        If Not Gx_mode = StatementType.Insert Then
            ' UPDLOCK holds an update lock on the row until the transaction ends, so no other
            ' writer can change it between this check and the write that follows.
            cmdBuffer = connDefault.GetCommand("SELECT [MobileNewLocationID], [MobileNewLocationCode], [SiteID] FROM [eaMobileNewLocations] WITH (UPDLOCK) WHERE [MobileNewLocationID] = @MobileNewLocationID ", False)
            If (cmdBuffer.IDbCommand.Parameters.Count = 0) Then
                cmdBuffer.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@MobileNewLocationID", DbType.Int64))
            End If
            cmdBuffer.SetParameter(0, Me.roweaMobileNewLocations("MobileNewLocationID"))
            eaMobileNewLocationsReader = cmdBuffer.FetchData

            ' A locked row is reported as DataLocked and not as changed.
            If (cmdBuffer.Locked) Then
                eaMobileNewLocationsReader.Close()
                Throw New eaMobileNewLocationsDataLockedException( _
                                            String.Format(Globalization.CultureInfo.InvariantCulture, _
                                                            resourceManager.GetString("lock"), _
                                                            resourceManagerTables.GetString("eaMobileNewLocations")))
            End If
            ' A missing row, or a code or SiteID that differs from the value loaded, fails the
            ' check; for example, a row loaded with code "A" that someone else changed to "B"
            ' throws DataChangedException, and Update then rolls back.
            If (Not cmdBuffer.HasMoreRows OrElse Not [Utils].StringUtil.ObjectStringEquals(m__MobileNewLocationCodeOriginal, dsDefault.Db.GetString(eaMobileNewLocationsReader, 1)) OrElse Not m__SiteIDOriginal.Equals(dsDefault.Db.GetInt64(eaMobileNewLocationsReader, 2))) Then
                eaMobileNewLocationsReader.Close()
                Throw New eaMobileNewLocationsDataChangedException( _
                                            String.Format(Globalization.CultureInfo.InvariantCulture, _
                                                            resourceManager.GetString("waschg"), _
                                                            resourceManagerTables.GetString("eaMobileNewLocations")))
            End If

            eaMobileNewLocationsReader.Close()
        End If

    End Sub

    Private Sub InsertEamobilenewlocations()
        Dim cmdBuffer As ReadWriteCommand
        Dim eaMobileNewLocationsReader As System.Data.IDataReader

        ' The concurrency check returns at once for inserts; it is kept here so that every write
        ' path runs the same steps.
        CheckOptimisticConcurrencyEamobilenewlocations()
        ' The Updating event fires before the INSERT, so a handler can still change the row's
        ' values that are sent.
        AfterConfirmEamobilenewlocations()
        ' SCOPE_IDENTITY returns the identity made by this INSERT in this scope, as a numeric
        ' value, which is why it is read with GetDecimal below.
        cmdBuffer = connDefault.GetCommand("INSERT INTO [eaMobileNewLocations] ([MobileNewLocationCode], [SiteID]) VALUES (@MobileNewLocationCode, @SiteID); SELECT SCOPE_IDENTITY()", False)
        If (cmdBuffer.IDbCommand.Parameters.Count = 0) Then
            cmdBuffer.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@MobileNewLocationCode", DbType.String, 50))
            cmdBuffer.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@SiteID", DbType.Int64))
        End If
        ' These flags let the command report duplicate-key and constraint failures through DupKey
        ' and ForeignKeyError, which are tested below.
        cmdBuffer.ErrorMask = cmdBuffer.ErrorMask Or ErrorMask.CheckDuplicateKey Or ErrorMask.CheckConstraintsKey
        cmdBuffer.SetParameter(0, Me.roweaMobileNewLocations("MobileNewLocationCode"))
        cmdBuffer.SetParameter(1, Me.roweaMobileNewLocations("SiteID"))
        eaMobileNewLocationsReader = cmdBuffer.FetchData
        ' The new identity is written back into the row only when the insert succeeded; for
        ' example, a SCOPE_IDENTITY of 17 becomes MobileNewLocationID 17.
        If Not (cmdBuffer.ForeignKeyError OrElse cmdBuffer.DupKey) Then
            Me.roweaMobileNewLocations.MobileNewLocationID = Convert.ToInt64(eaMobileNewLocationsReader.GetDecimal(0))
        End If
        eaMobileNewLocationsReader.Close()
        ' The reader is closed first, since CheckIntegrityErrorsEamobilenewlocations runs another
        ' query on the same connection.
        If cmdBuffer.ForeignKeyError Then
            CheckIntegrityErrorsEamobilenewlocations()
        End If
        If cmdBuffer.DupKey Then
            Throw New ConstraintException(String.Format(Globalization.CultureInfo.InvariantCulture, _
                                                        "Duplicate key in {0}", _
                                                        resourceManagerTables.GetString("eaMobileNewLocations")))
        End If
        ' Updated is raised only after the row has been written without error.
        OneaMobileNewLocationsUpdated(New eaMobileNewLocationsEventArgs(Me.roweaMobileNewLocations, StatementType.Insert))
        EndLevelEamobilenewlocations()

    End Sub

    Private Sub UpdateEamobilenewlocations()
        Dim cmdBuffer As ReadWriteCommand

        ' Compares the database row with the original values under an update lock before
        ' overwriting it.
        CheckOptimisticConcurrencyEamobilenewlocations()
        AfterConfirmEamobilenewlocations()
        cmdBuffer = connDefault.GetCommand("UPDATE [eaMobileNewLocations] SET [MobileNewLocationCode]=@MobileNewLocationCode, [SiteID]=@SiteID  WHERE [MobileNewLocationID] = @MobileNewLocationID", False)
        If (cmdBuffer.IDbCommand.Parameters.Count = 0) Then
            cmdBuffer.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@MobileNewLocationCode", DbType.String, 50))
            cmdBuffer.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@SiteID", DbType.Int64))
            cmdBuffer.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@MobileNewLocationID", DbType.Int64))
        End If
        ' Only the constraint flag is set here, because an UPDATE by key cannot create a duplicate
        ' identity.
        cmdBuffer.ErrorMask = cmdBuffer.ErrorMask Or ErrorMask.CheckConstraintsKey
        cmdBuffer.SetParameter(0, roweaMobileNewLocations("MobileNewLocationCode"))
        cmdBuffer.SetParameter(1, roweaMobileNewLocations("SiteID"))
        cmdBuffer.SetParameter(2, roweaMobileNewLocations("MobileNewLocationID"))
        cmdBuffer.ExecuteStmt()

        ' A SiteID that points to no site ends up in an exception from
        ' CheckIntegrityErrorsEamobilenewlocations.
        If cmdBuffer.ForeignKeyError Then
            CheckIntegrityErrorsEamobilenewlocations()
        End If
        OneaMobileNewLocationsUpdated(New eaMobileNewLocationsEventArgs(roweaMobileNewLocations, StatementType.Update))
        EndLevelEamobilenewlocations()
    End Sub

    Private Sub Delete()
        Dim cmdBuffer As ReadWriteCommand
        ' The mode is forced to Delete so that the concurrency check runs and the Updating event
        ' reports a delete.
        Gx_mode = StatementType.Delete
        CheckOptimisticConcurrencyEamobilenewlocations()
        AfterConfirmEamobilenewlocations()
        cmdBuffer = connDefault.GetCommand("DELETE FROM [eaMobileNewLocations]  WHERE [MobileNewLocationID] = @MobileNewLocationID", False)
        If (cmdBuffer.IDbCommand.Parameters.Count = 0) Then
            cmdBuffer.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@MobileNewLocationID", DbType.Int64))
        End If
        ' A constraint error from a referencing table is flagged on the command, but this path
        ' does not test the flag afterwards.
        cmdBuffer.ErrorMask = cmdBuffer.ErrorMask Or ErrorMask.CheckConstraintsKey
        cmdBuffer.SetParameter(0, roweaMobileNewLocations("MobileNewLocationID"))
        cmdBuffer.ExecuteStmt()
        ' Handlers receive the cloned row, which still holds the original column values.
        OneaMobileNewLocationsUpdated(New eaMobileNewLocationsEventArgs(roweaMobileNewLocations, StatementType.Delete))

        ' Marks the clone deleted; the row in the caller's set is still deleted, and AcceptChanges
        ' in Update removes it.
        roweaMobileNewLocations.Delete()
        sMode55 = Gx_mode
        Gx_mode = StatementType.Delete
        EndLevelEamobilenewlocations()
        Gx_mode = sMode55

    End Sub

    ''' <summary>
    ''' Resets the modified flag after each written row.
    ''' </summary>
    Private Sub EndLevelEamobilenewlocations()
        IsModified = 0
    End Sub

    ''' <summary>
    ''' The filter is fixed to the key, so at most one row comes back; paging is kept only for
    ''' symmetry with the other scans.
    ''' </summary>
    Private Sub ScanByMobileNewLocationID(ByVal startRow As Integer, ByVal maxRows As Integer)

        m_WhereString = " WHERE TM1.[MobileNewLocationID] = @MobileNewLocationID"
        ' A negative maxRows skips paging entirely; 0 or more selects TOP when starting at the
        ' first row.
        If Not (maxRows < 0) Then
            If (startRow = 0) Then
                scmdbuf = "SELECT TOP " & maxRows.ToString() & _
                          "  " & m_SelectString55 & _
                          "  FROM [eaMobileNewLocations] TM1 WITH (NOLOCK)" & _
                          m_WhereString & _
                          " ORDER BY TM1.[MobileNewLocationID]"
            Else
                ' For a later page, ROW_NUMBER is taken over the ID order; for example, startRow 5
                ' and maxRows 3 keep rows 6 to 8.
                scmdbuf = " SELECT * FROM ( SELECT  " & m_SelectString55 & ", ROW_NUMBER() OVER " & _
                          " ( " & _
                          " ORDER BY TM1.[MobileNewLocationID] ) AS DK_PAGENUM " & _
                          "  FROM [eaMobileNewLocations] TM1 WITH (NOLOCK) " & m_WhereString & _
                          " ) AS DK_PAGE WHERE DK_PAGENUM BETWEEN " & (startRow + 1).ToString() _
                          & " AND " & (startRow + maxRows).ToString()
            End If
        Else
            scmdbuf = "SELECT " & m_SelectString55 & " FROM [eaMobileNewLocations] TM1 WITH (NOLOCK)" & m_WhereString & " ORDER BY TM1.[MobileNewLocationID] "
        End If

        cmeaMobileNewLocationsSelect5 = connDefault.GetCommand(scmdbuf, False)

        If cmeaMobileNewLocationsSelect5.IDbCommand.Parameters.Count = 0 Then
            cmeaMobileNewLocationsSelect5.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@MobileNewLocationID", DbType.Int64))
        End If

        ' The key comes from the detached row that FillByMobileNewLocationID filled in.
        cmeaMobileNewLocationsSelect5.SetParameter(0, roweaMobileNewLocations("MobileNewLocationID"))

        eaMobileNewLocationsSelect5 = cmeaMobileNewLocationsSelect5.FetchData
        ' Reset so that ScanLoadEamobilenewlocations alone decides whether the first fetch found a
        ' row.
        RcdFound55 = 0
        ScanLoadEamobilenewlocations()
        LoadDataEamobilenewlocations(maxRows)
    End Sub
    ''' <summary>
    ''' Same paging rules as the key scan, filtered by SiteID; maxRows 0 at startRow 0 gives TOP 0,
    ''' and at a later start it gives an empty BETWEEN range.
    ''' </summary>
    Private Sub ScanBySiteID(ByVal startRow As Integer, ByVal maxRows As Integer)

        m_WhereString = " WHERE TM1.[SiteID] = @SiteID"
        If Not (maxRows < 0) Then
            If (startRow = 0) Then
                scmdbuf = "SELECT TOP " & maxRows.ToString() & _
                          "  " & m_SelectString55 & _
                          "  FROM [eaMobileNewLocations] TM1 WITH (NOLOCK)" & _
                          m_WhereString & _
                          " ORDER BY TM1.[MobileNewLocationID]"
            Else
                scmdbuf = " SELECT * FROM ( SELECT  " & m_SelectString55 & ", ROW_NUMBER() OVER " & _
                          " ( " & _
                          " ORDER BY TM1.[MobileNewLocationID] ) AS DK_PAGENUM " & _
                          "  FROM [eaMobileNewLocations] TM1 WITH (NOLOCK) " & m_WhereString & _
                          " ) AS DK_PAGE WHERE DK_PAGENUM BETWEEN " & (startRow + 1).ToString() _
                          & " AND " & (startRow + maxRows).ToString()
            End If
        Else
            scmdbuf = "SELECT " & m_SelectString55 & " FROM [eaMobileNewLocations] TM1 WITH (NOLOCK)" & m_WhereString & " ORDER BY TM1.[MobileNewLocationID] "
        End If

        cmeaMobileNewLocationsSelect5 = connDefault.GetCommand(scmdbuf, False)

        If cmeaMobileNewLocationsSelect5.IDbCommand.Parameters.Count = 0 Then
            cmeaMobileNewLocationsSelect5.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@SiteID", DbType.Int64))
        End If

        ' SiteID is read from the detached row that the SiteID fills set up.
        cmeaMobileNewLocationsSelect5.SetParameter(0, roweaMobileNewLocations("SiteID"))

        eaMobileNewLocationsSelect5 = cmeaMobileNewLocationsSelect5.FetchData
        RcdFound55 = 0
        ScanLoadEamobilenewlocations()
        LoadDataEamobilenewlocations(maxRows)
    End Sub


    ''' <summary>
    ''' No WHERE clause, so the limits apply to the whole table in ID order.
    ''' </summary>
    Private Sub ScanStartEamobilenewlocations(ByVal startRow As Integer, ByVal maxRows As Integer)

        m_WhereString = ""
        If Not (maxRows < 0) Then
            If (startRow = 0) Then
                scmdbuf = "SELECT TOP " & maxRows.ToString() & _
                          "  " & m_SelectString55 & _
                          "  FROM [eaMobileNewLocations] TM1 WITH (NOLOCK)" & _
                          m_WhereString & _
                          " ORDER BY TM1.[MobileNewLocationID]"
            Else
                scmdbuf = " SELECT * FROM ( SELECT  " & m_SelectString55 & ", ROW_NUMBER() OVER " & _
                          " ( " & _
                          " ORDER BY TM1.[MobileNewLocationID] ) AS DK_PAGENUM " & _
                          "  FROM [eaMobileNewLocations] TM1 WITH (NOLOCK) " & m_WhereString & _
                          " ) AS DK_PAGE WHERE DK_PAGENUM BETWEEN " & (startRow + 1).ToString() _
                          & " AND " & (startRow + maxRows).ToString()
            End If
        Else
            scmdbuf = "SELECT " & m_SelectString55 & " FROM [eaMobileNewLocations] TM1 WITH (NOLOCK)" & m_WhereString & " ORDER BY TM1.[MobileNewLocationID] "
        End If
        ' The unfiltered query has no parameters to bind.
        cmeaMobileNewLocationsSelect5 = connDefault.GetCommand(scmdbuf, False)
        eaMobileNewLocationsSelect5 = cmeaMobileNewLocationsSelect5.FetchData
        RcdFound55 = 0
        ScanLoadEamobilenewlocations()
        LoadDataEamobilenewlocations(maxRows)
    End Sub

    Private Sub ScanNextEamobilenewlocations()
        ' Moves the shared reader forward and records in the command whether there is another row.
        cmeaMobileNewLocationsSelect5.HasMoreRows = eaMobileNewLocationsSelect5.Read()
        RcdFound55 = 0
        ScanLoadEamobilenewlocations()
    End Sub
    ''' <summary>
    ''' Copies the reader's current row into roweaMobileNewLocations and sets RcdFound55 to 1 only
    ''' when there is a row.
    ''' </summary>
    Private Sub ScanLoadEamobilenewlocations()
        Gx_mode = StatementType.Select
        If cmeaMobileNewLocationsSelect5.HasMoreRows Then
            RcdFound55 = 1
            ' The ordinals 0 to 2 follow the column order in m_SelectString55.
            roweaMobileNewLocations("MobileNewLocationID") = dsDefault.Db.GetInt64(eaMobileNewLocationsSelect5, 0)
            roweaMobileNewLocations("MobileNewLocationCode") = dsDefault.Db.GetString(eaMobileNewLocationsSelect5, 1)
            roweaMobileNewLocations("SiteID") = dsDefault.Db.GetInt64(eaMobileNewLocationsSelect5, 2)
        End If
    End Sub
    ''' <summary>
    ''' Closes the scan reader after the last row, or after reaching maxRows.
    ''' </summary>
    Private Sub ScanEndEamobilenewlocations()
        eaMobileNewLocationsSelect5.Close()
    End Sub

    ' **************************
    ' * 	 After Confirm Rules	*
    ' **************************
    Private Sub AfterConfirmEamobilenewlocations()
        ' Raised before each write with the current mode, so handlers can see and change the row
        ' first.
        OneaMobileNewLocationsUpdating(New eaMobileNewLocationsEventArgs(roweaMobileNewLocations, Gx_mode))
    End Sub

    ''' <summary>
    ''' Gives the scan a fresh detached row to fill, so an added row is never overwritten by the
    ''' next fetch.
    ''' </summary>
    Private Sub CreateNewRowEamobilenewlocations()
        roweaMobileNewLocations = eaMobileNewLocationsSet.eaMobileNewLocations.NeweaMobileNewLocationsRow()
    End Sub

    ''' <summary>
    ''' Starts the scan with its own new row, because the fill may be called with no carrier row
    ''' set.
    ''' </summary>
    Private Sub LoadChildEamobilenewlocations(ByVal startRow As Integer, ByVal maxRows As Integer)

        CreateNewRowEamobilenewlocations()

        ' The table's load mode is turned on for the bulk copy, and the set's EnforceConstraints
        ' setting is put back afterwards.
        Dim prevEnforceConstraints As Boolean = eaMobileNewLocationsSet.EnforceConstraints
        eaMobileNewLocationsSet.eaMobileNewLocations.BeginLoadData()

        ScanStartEamobilenewlocations(startRow, maxRows)
        eaMobileNewLocationsSet.eaMobileNewLocations.EndLoadData()
        eaMobileNewLocationsSet.EnforceConstraints = prevEnforceConstraints

    End Sub

    ''' <summary>
    ''' Adds up to maxRows fetched rows to the table; a negative maxRows never matches RowCount,
    ''' which starts at 1, so the loop then ends only when the reader runs out.
    ''' </summary>
    Private Sub LoadDataEamobilenewlocations(ByVal maxRows As Integer)
        Dim RowCount As Integer = 0

        If Not (RcdFound55 = 0) Then
            ' Loads the first fetched row again into the current row before entering the loop.
            ScanLoadEamobilenewlocations()

            ' For example, with maxRows 2 and five matches, two rows are added and the loop stops
            ' with RowCount 2.
            Do While RcdFound55 <> 0 AndAlso RowCount <> maxRows
                RowCount = RowCount + 1
                LoadRowEamobilenewlocations()
                ' The row made after the last fetch is never added, since the loop ends when
                ' ScanNext finds nothing more.
                CreateNewRowEamobilenewlocations()
                ScanNextEamobilenewlocations()
            Loop
        End If
        ' The loop always ends with RcdFound55 at 0, so it is set again here for
        ' FillByMobileNewLocationID to read.
        If (RowCount > 0) Then
            RcdFound55 = 1
        End If
        ScanEndEamobilenewlocations()
        ' Leaves the current row pointing at the last loaded row, or unchanged when the table is
        ' empty.
        If eaMobileNewLocationsSet.eaMobileNewLocations.Count > 0 Then
            roweaMobileNewLocations = eaMobileNewLocationsSet.eaMobileNewLocations(eaMobileNewLocationsSet.eaMobileNewLocations.Count - 1)
        End If
    End Sub
    ''' <summary>
    ''' Key lookup with the same load-mode and constraint handling as LoadChildEamobilenewlocations,
    ''' except that the caller supplies the carrier row.
    ''' </summary>
    Private Sub LoadByMobileNewLocationID(ByVal startRow As Integer, ByVal maxRows As Integer)
        Dim prevEnforceConstraints As Boolean = eaMobileNewLocationsSet.EnforceConstraints
        eaMobileNewLocationsSet.eaMobileNewLocations.BeginLoadData()

        ScanByMobileNewLocationID(startRow, maxRows)
        eaMobileNewLocationsSet.eaMobileNewLocations.EndLoadData()
        eaMobileNewLocationsSet.EnforceConstraints = prevEnforceConstraints
        If eaMobileNewLocationsSet.eaMobileNewLocations.Count > 0 Then
            roweaMobileNewLocations = eaMobileNewLocationsSet.eaMobileNewLocations(eaMobileNewLocationsSet.eaMobileNewLocations.Count - 1)
        End If

    End Sub
    ''' <summary>
    ''' The SiteID counterpart of LoadByMobileNewLocationID, shared by the plain and paged SiteID
    ''' fills.
    ''' </summary>
    Private Sub LoadBySiteID(ByVal startRow As Integer, ByVal maxRows As Integer)
        Dim prevEnforceConstraints As Boolean = eaMobileNewLocationsSet.EnforceConstraints
        eaMobileNewLocationsSet.eaMobileNewLocations.BeginLoadData()

        ScanBySiteID(startRow, maxRows)
        eaMobileNewLocationsSet.eaMobileNewLocations.EndLoadData()
        eaMobileNewLocationsSet.EnforceConstraints = prevEnforceConstraints
        If eaMobileNewLocationsSet.eaMobileNewLocations.Count > 0 Then
            roweaMobileNewLocations = eaMobileNewLocationsSet.eaMobileNewLocations(eaMobileNewLocationsSet.eaMobileNewLocations.Count - 1)
        End If

    End Sub


    ''' <summary>
    ''' Adds the detached current row to the set's table; each row object can be added only once.
    ''' </summary>
    Private Sub AddRowEamobilenewlocations()
        eaMobileNewLocationsSet.eaMobileNewLocations.AddeaMobileNewLocationsRow(roweaMobileNewLocations)
    End Sub

    Public Event eaMobileNewLocationsUpdated As eaMobileNewLocationsUpdateEventHandler
    ''' <summary>
    ''' Nothing is raised when no handler is attached.
    ''' </summary>
    Private Sub OneaMobileNewLocationsUpdated(ByVal e As eaMobileNewLocationsEventArgs)
        If Not eaMobileNewLocationsUpdatedEvent Is Nothing Then
            RaiseEvent eaMobileNewLocationsUpdated(Me, e)
        End If
    End Sub

    Public Event eaMobileNewLocationsUpdating As eaMobileNewLocationsUpdateEventHandler
    ''' <summary>
    ''' Raised from AfterConfirmEamobilenewlocations before the SQL of each insert, update or
    ''' delete.
    ''' </summary>
    Private Sub OneaMobileNewLocationsUpdating(ByVal e As eaMobileNewLocationsEventArgs)
        If Not eaMobileNewLocationsUpdatingEvent Is Nothing Then
            RaiseEvent eaMobileNewLocationsUpdating(Me, e)
        End If
    End Sub

    ''' <summary>
    ''' Disposes the per-call data store; the next public call builds a new one through
    ''' InitializeMembers.
    ''' </summary>
    Protected Sub Cleanup()
        dsDefault.Dispose()
    End Sub

    ''' <summary>
    ''' Resets the flags and saved original values that one call leaves behind, so each operation
    ''' starts clean.
    ''' </summary>
    Private Sub Initialize()

        ' Messages come from the shared Deklarit resource set, and table names come from the
        ' "Tables" resources of this assembly.
        Me.resourceManager = Deklarit.Utils.ResourceManager.Instance
        resourceManagerTables = New System.Resources.ResourceManager("Tables", System.Reflection.Assembly.GetExecutingAssembly())
        RcdFound55 = 0
        scmdbuf = ""
        recordCount = 0
        _Gxremove = False
        m__MobileNewLocationCodeOriginal = New Object()
        m__SiteIDOriginal = New Object()
        IsModified = 0
        m_WhereString = ""
        ' A transaction that the caller set explicitly takes priority over the one in the thread
        ' slot.
        If (Transaction Is Nothing) Then
            Transaction = CType(System.Threading.Thread.GetData(System.Threading.Thread.GetNamedDataSlot(DeklaritTransaction.TransactionSlotName)), System.Data.IDbTransaction)
        End If

    End Sub

    ''' <summary>
    ''' Passed to both events; it carries the row being written and the kind of statement.
    ''' </summary>
    Public Class eaMobileNewLocationsEventArgs
        Inherits EventArgs

        Private m_statementType As StatementType
        Private m_dataRow As eaMobileNewLocationsDataSet.eaMobileNewLocationsRow

        Public Sub New(ByVal row As eaMobileNewLocationsDataSet.eaMobileNewLocationsRow, ByVal statementType As StatementType)
            m_dataRow = row
            m_statementType = statementType
        End Sub
        Public ReadOnly Property StatementType() As StatementType
            Get
                Return Me.m_statementType
            End Get
        End Property

        ''' <summary>
        ''' Settable, so a handler can replace the row object that it is given.
        ''' </summary>
        Public Property Row() As eaMobileNewLocationsDataSet.eaMobileNewLocationsRow
            Get
                Return Me.m_dataRow
            End Get
            Set(ByVal value As eaMobileNewLocationsDataSet.eaMobileNewLocationsRow)
                m_dataRow = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Thrown by the single-ID Fill when no row has the requested key.
    ''' </summary>
    <Serializable()> _
            Public Class eaMobileNewLocationsNotFoundException
        Inherits Deklarit.DataNotFoundException

        Public Sub New()
            ' no operation
        End Sub

        Public Sub New(ByVal message As String)
            MyBase.New(message)
        End Sub

        Public Sub New(ByVal message As String, ByVal inner As System.Exception)
            MyBase.New(message, inner)
        End Sub

        Protected Sub New(ByVal info As System.Runtime.Serialization.SerializationInfo, ByVal context As System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
        End Sub
    End Class
    ''' <summary>
    ''' Thrown when a write refers to a SiteID that has no eaSite row.
    ''' </summary>
    <Serializable()> _
                Public Class eaSiteForeignKeyNotFoundException
        Inherits Deklarit.ForeignKeyNotFoundException

        Public Sub New()
            ' no operation
        End Sub

        Public Sub New(ByVal message As String)
            MyBase.New(message)
        End Sub

        Public Sub New(ByVal message As String, ByVal inner As System.Exception)
            MyBase.New(message, inner)
        End Sub

        Protected Sub New(ByVal info As System.Runtime.Serialization.SerializationInfo, ByVal context As System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
        End Sub
    End Class

    ''' <summary>
    ''' General foreign-key failure, used when the eaSite check finds the site row.
    ''' </summary>
    <Serializable()> _
                    Public Class ForeignKeyNotFoundException
        Inherits Deklarit.ForeignKeyNotFoundException

        Public Sub New()
            ' no operation
        End Sub

        Public Sub New(ByVal message As String)
            MyBase.New(message)
        End Sub

        Public Sub New(ByVal message As String, ByVal inner As System.Exception)
            MyBase.New(message, inner)
        End Sub

        Protected Sub New(ByVal info As System.Runtime.Serialization.SerializationInfo, ByVal context As System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
        End Sub
    End Class
    ''' <summary>
    ''' Thrown when the update-lock read reports the row as locked.
    ''' </summary>
    <Serializable()> _
        Public Class eaMobileNewLocationsDataLockedException
        Inherits Deklarit.DataLockedException

        Public Sub New()
            ' no operation
        End Sub

        Public Sub New(ByVal message As String)
            MyBase.New(message)
        End Sub

        Public Sub New(ByVal message As String, ByVal inner As System.Exception)
            MyBase.New(message, inner)
        End Sub

        Protected Sub New(ByVal info As System.Runtime.Serialization.SerializationInfo, ByVal context As System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
        End Sub
    End Class

    ''' <summary>
    ''' Thrown when the stored row is missing or differs from the values originally loaded.
    ''' </summary>
    <Serializable()> _
        Public Class eaMobileNewLocationsDataChangedException
        Inherits Deklarit.DataChangedException

        Public Sub New()
            ' no operation
        End Sub

        Public Sub New(ByVal message As String)
            MyBase.New(message)
        End Sub

        Public Sub New(ByVal message As String, ByVal inner As System.Exception)
            MyBase.New(message, inner)
        End Sub

        Protected Sub New(ByVal info As System.Runtime.Serialization.SerializationInfo, ByVal context As System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
        End Sub
    End Class

    ''' <summary>
    ''' Handler signature for both the Updating and the Updated event.
    ''' </summary>
    Public Delegate Sub eaMobileNewLocationsUpdateEventHandler(ByVal sender As Object, ByVal e As eaMobileNewLocationsEventArgs)

    ' *********************************
    ' *		Global variables
    ' *********************************
    Private ReadOnly m_SelectString55 As String = "TM1.[MobileNewLocationID], TM1.[MobileNewLocationCode], TM1.[SiteID]"
#Region " Variables "
    ''' <summary>
    ''' 1 after a fetch or load that found rows, 0 otherwise; read by FillByMobileNewLocationID.
    ''' </summary>
    Private RcdFound55 As Int16
    Private IsModified As Int16
    Private recordCount As Integer
    ''' <summary>
    ''' Holds the SELECT text built by the last scan.
    ''' </summary>
    Private scmdbuf As String
    Private m_WhereString As String
    ''' <summary>
    ''' True while the row being processed in Update is a deleted row.
    ''' </summary>
    Private _Gxremove As Boolean
    Private dsDefault As DataStore
    Private resourceManager As System.Resources.ResourceManager
    Private resourceManagerTables As System.Resources.ResourceManager
    Private connDefault As ReadWriteConnection
    Private cmeaMobileNewLocationsSelect1 As ReadWriteCommand
    Private eaMobileNewLocationsSelect1 As System.Data.IDataReader
    Private cmeaMobileNewLocationsSelect2 As ReadWriteCommand
    Private eaMobileNewLocationsSelect2 As System.Data.IDataReader
    ''' <summary>
    ''' Command and reader shared by all row scans; only one scan can be open at a time.
    ''' </summary>
    Private cmeaMobileNewLocationsSelect5 As ReadWriteCommand
    Private eaMobileNewLocationsSelect5 As System.Data.IDataReader
    ''' <summary>
    ''' Statement kind for the current row, passed to the Updating event and tested by the
    ''' concurrency check.
    ''' </summary>
    Private Gx_mode As StatementType
    Private sMode55 As StatementType
    ''' <summary>
    ''' The loaded values of the current row, compared with the database before an update or delete.
    ''' </summary>
    Private m__MobileNewLocationCodeOriginal As Object
    Private m__SiteIDOriginal As Object
#End Region

End Class
