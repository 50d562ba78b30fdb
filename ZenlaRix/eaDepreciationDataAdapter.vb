' Reads and writes rows of the eaDepreciation table through a typed eaDepreciationDataSet, using
' Deklarit's DataStore and ReadWriteConnection against SQL Server. A fill or count call first runs
' InitializeMembers and takes a connection. It then prepares roweaDepreciation, runs a Scan method
' whose reader feeds ScanLoadEadepreciation and LoadDataEadepreciation, and calls Cleanup. Update
' walks the changed rows inside one connection transaction. ReadRowEadepreciation snapshots each
' row's original values, and the insert, update or delete step then checks the stored row, raises
' eaDepreciationUpdating, runs its statement and raises eaDepreciationUpdated. Fields such as
' RcdFound35, Gx_mode, _Gxremove and the original-value snapshots carry state between these
' private steps, so their order of calls matters.
Imports System.Data.Common
Imports Deklarit
Imports Deklarit.Data

''' -----------------------------------------------------------------------------
''' Class	 : eaDepreciationDataAdapter
''' 
''' -----------------------------------------------------------------------------
''' <summary>
''' DataAdapter for table "eaDepreciation"
''' </summary>
''' <remarks>
''' </remarks>
''' -----------------------------------------------------------------------------
''' <summary>
''' Loads, pages, counts and saves eaDepreciation records. Saves check each changed or deleted row
''' against the stored row and raise events around every statement. The adapter keeps per-call state
''' in fields, so one instance serves one call at a time.
''' </summary>
Public Class eaDepreciationDataAdapter
    Implements IDataAdapter, IeaDepreciationDataAdapter


    ' ===== CLASS-LEVEL DECLARATIONS =====
    Private eaDepreciationSet As eaDepreciationDataSet
    ''' <summary>
    ''' Passed to GetReadWriteConnection by the fill, count and update methods; if it is still
    ''' Nothing when Initialize runs, it is taken from the thread's named data slot.
    ''' </summary>
    Private daCurrentTransaction As IDbTransaction

    ''' <summary>
    ''' The row all private steps work on: a probe carrying the filter key before a scan, the record
    ''' being loaded during it, and during Update the row being saved, or its replacement when
    ''' deleting.
    ''' </summary>
    Private roweaDepreciation As eaDepreciationDataSet.eaDepreciationRow
    ''' <summary>
    ''' Stays Nothing until GetFillParameters is called; once set, Fill(eaDepreciationDataSet) loads
    ''' the single record whose DepreciationID is in its first element instead of loading every row.
    ''' </summary>
    Private fillDataParameters() As DbParameter
    ''' <summary>
    ''' The column order here fixes the reader indexes 0 to 10 used in ScanLoadEadepreciation.
    ''' Reordering the list without changing those indexes loads values into the wrong columns.
    ''' </summary>
    Private ReadOnly m_SelectString35 As String = "TM1.[DepreciationID], TM1.[DepreciationPurchaseOrder], TM1.[DepreciationBeginDate], TM1.[DepreciationPurchaseDate], TM1.[DepreciationLastDepreciationDate], TM1.[DepreciationPurchaseCost], TM1.[DepreciationSalvageValue], TM1.[DepreciationPeriod], TM1.[DepreciationCurrentValue], TM1.[AssetID], TM1.[DepreciationClassID]"


    ' ===== UPDATE / DELETE EVENT DECLARATIONS =====
    Public Event eaDepreciationUpdated As eaDepreciationUpdateEventHandler
    ''' <summary>
    ''' eaDepreciationUpdating is raised after the concurrency check and before each INSERT, UPDATE
    ''' or DELETE; eaDepreciationUpdated follows once the statement has run, with the same row.
    ''' </summary>
    Public Event eaDepreciationUpdating As eaDepreciationUpdateEventHandler

    ' ===== LOCAL VARIABLES =====
    Dim RcdFound35 As Short
    Dim IsModified As Short
    Dim recordCount As Integer


    ''' <summary>
    ''' Holds the SELECT text built by the Scan methods; each scan rebuilds it completely, so its
    ''' previous content never matters.
    ''' </summary>
    Dim scmdbuf As String
    ''' <summary>
    ''' Filter clause spliced into scmdbuf; ScanStartEadepreciation leaves it empty so that every
    ''' row is read.
    ''' </summary>
    Private m_WhereString As String

    ''' <summary>
    ''' Set by ReadRowEadepreciation to whether the row being saved is Deleted; Update then calls
    ''' Delete instead of UpdateEadepreciation for that row.
    ''' </summary>
    Dim _Gxremove As Boolean


    ''' <summary>
    ''' Carries the result of the first half of the column comparison in
    ''' CheckOptimisticConcurrencyEadepreciation into the second If, which throws when it is True.
    ''' </summary>
    Dim _Condition As Boolean

    ' ===== DATA STORE DECLARATION =====
    Private dsDefault As DataStore

    ' ===== RESOURCE MANAGERS =====
    Private resourceManager As System.Resources.ResourceManager
    ''' <summary>
    ''' Gives table display names from this assembly's "Tables" resources, which fill the message
    ''' templates read from resourceManager.
    ''' </summary>
    Private resourceManagerTables As System.Resources.ResourceManager


    ' ===== CONNECTION DECLARATIONS =====
    Private connDefault As ReadWriteConnection

    ' ===== COMMANDS =====
    Private cmeaDepreciationSelect1 As ReadWriteCommand
    ''' <summary>
    ''' Each command field is paired with the reader it produced: Select1 serves the filtered
    ''' counts, Select2 the total count and Select5 every row scan.
    ''' </summary>
    Private eaDepreciationSelect1 As IDataReader
    Private cmeaDepreciationSelect2 As ReadWriteCommand
    Private eaDepreciationSelect2 As IDataReader
    Private cmeaDepreciationSelect5 As ReadWriteCommand
    Private eaDepreciationSelect5 As IDataReader

    ''' <summary>
    ''' Statement type of the current step: Select while scanning, taken from the row state in
    ''' ReadRowEadepreciation, and set to Delete inside Delete; the concurrency check and the
    ''' Updating event both read it.
    ''' </summary>
    Dim Gx_mode As StatementType
    Dim sMode35 As StatementType

    ''' <summary>
    ''' Values of the row as last loaded, captured by ReadRowEadepreciation and compared with the
    ''' stored row by CheckOptimisticConcurrencyEadepreciation before an update or delete.
    ''' </summary>
    Dim m__DepreciationPurchaseOrderOriginal As Object
    Dim m__DepreciationBeginDateOriginal As Object
    Dim m__DepreciationPurchaseDateOriginal As Object
    Dim m__DepreciationLastDepreciationDateOriginal As Object
    Dim m__DepreciationPurchaseCostOriginal As Object
    Dim m__DepreciationSalvageValueOriginal As Object
    Dim m__DepreciationPeriodOriginal As Object
    Dim m__DepreciationCurrentValueOriginal As Object
    Dim m__AssetIDOriginal As Object
    Dim m__DepreciationClassIDOriginal As Object


    ' ===== INITIALISATION CODE =====

    Public Sub New()
    End Sub


    ''' <summary>
    ''' Gives the adapter a fresh dataset, resets the per-call fields through Initialize and creates
    ''' a new DataStore; the fill, count and update paths start here, and Cleanup disposes that
    ''' DataStore at the end.
    ''' </summary>
    Private Sub InitializeMembers()

        eaDepreciationSet = New eaDepreciationDataSet()
        ' Runs before the DataStore exists; it may set Transaction from the thread slot, and the
        ' GetReadWriteConnection calls that follow pass that transaction on.
        Initialize()

        ' A new DataStore for every call; Cleanup disposes it, so it must not be kept or reused
        ' after the call that made it has returned.
        dsDefault = New DataStore(New SqlServer2005Handler, "System.Data.SqlClient", Configuration.ConnectionString, DeklaritTransaction.TransactionSlotName)

    End Sub

    ''' <summary>
    ''' Set this before a call to run the adapter inside an existing transaction; Initialize only
    ''' consults the thread slot while the value is Nothing.
    ''' </summary>
    Public Property Transaction() As IDbTransaction
        Get
            Return daCurrentTransaction
        End Get
        Set(ByVal Value As IDbTransaction)
            daCurrentTransaction = Value
        End Set
    End Property


    ' ===== IDataAdapter interface methods =====

    Public Property MissingMappingAction() As System.Data.MissingMappingAction Implements System.Data.IDataAdapter.MissingMappingAction
        Get
            ' We only support "Passthrough"
            Return System.Data.MissingMappingAction.Passthrough
        End Get
        Set(ByVal Value As System.Data.MissingMappingAction)
            ' We do nothing
        End Set
    End Property

    Public Property MissingSchemaAction() As System.Data.MissingSchemaAction Implements System.Data.IDataAdapter.MissingSchemaAction
        Get
            ' We only support "Ignore"
            Return System.Data.MissingSchemaAction.Ignore
        End Get
        Set(ByVal Value As System.Data.MissingSchemaAction)
            ' We do nothing
        End Set
    End Property

    ''' <summary>
    ''' A new empty collection on every read, so mappings added to it are not kept.
    ''' </summary>
    Public ReadOnly Property TableMappings() As System.Data.ITableMappingCollection Implements System.Data.IDataAdapter.TableMappings
        Get
            ' We support no table mapping
            Return New DataTableMappingCollection
        End Get
    End Property

    ''' <summary>
    ''' Returns the dataset's existing tables unchanged; schemaType is not used and nothing is read
    ''' from the database. An empty dataset gives a zero-length array, since the upper bound is
    ''' Count - 1 = -1.
    ''' </summary>
    Public Overridable Function FillSchema(ByVal dataSet As System.Data.DataSet, ByVal schemaType As System.Data.SchemaType) As System.Data.DataTable() Implements System.Data.IDataAdapter.FillSchema
        Dim dataTables(dataSet.Tables.Count - 1) As DataTable
        dataSet.Tables.CopyTo(dataTables, 0)
        Return dataTables
    End Function

    ' ===== FILLING THE DATASET =====

    ''' -----------------------------------------------------------------------------
    ''' <summary>
    ''' 
    ''' </summary>
    ''' <param name="dataSet">Typed DataSet to be filled</param>
    ''' <remarks>
    ''' Invokes FillByDepreciationID for with the current dataset and <see cref="DepreciationID">DepreciationID</see> value
    ''' </remarks>
    ''' -----------------------------------------------------------------------------
    Overridable Function Fill(ByVal dataSet As eaDepreciationDataSet, ByVal dataRecord As IDataRecord) As Integer
        ' The record must hold a DepreciationID convertible to Long; a DBNull value makes CType
        ' throw InvalidCastException.
        Return Fill(dataSet, CType(dataRecord.Item("DepreciationID"), Long))
    End Function

    Overridable Function Fill(ByVal dataSet As eaDepreciationDataSet, ByVal dataRecord As DataRow) As Integer
        Return Fill(dataSet, CType(dataRecord.Item("DepreciationID"), Long))
    End Function


    ''' <summary>
    ''' Unlike FillByDepreciationID, a missing record is an error here:
    ''' eaDepreciationNotFoundException, built from the "inex" template and the table's display
    ''' name.
    ''' </summary>
    Overridable Function Fill(ByVal dataSet As eaDepreciationDataSet, ByVal depreciationID As Long) As Integer Implements IeaDepreciationDataAdapter.Fill
        If Not FillByDepreciationID(dataSet, depreciationID) Then
            Throw New eaDepreciationNotFoundException(String.Format(Globalization.CultureInfo.InvariantCulture, _
                                                        resourceManager.GetString("inex"), _
                                                        resourceManagerTables.GetString("eaDepreciation")))
        End If
        ' Returns 0 after a successful load; the value is not a row count.
        Return 0
    End Function


    Overridable Function Fill(ByVal dataSet As eaDepreciationDataSet) As Integer Implements IeaDepreciationDataAdapter.Fill

        ' Once GetFillParameters has created the parameter, this overload loads one record by its
        ' value. Long.Parse needs an integer string, and a Value of Nothing throws on ToString.
        If Not fillDataParameters Is Nothing Then
            Fill(dataSet, Long.Parse(fillDataParameters(0).Value.ToString))
        Else
            Try
                InitializeMembers()

                ' Retrieve read/write connection
                connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)

                ' The caller's dataset replaces the one made by InitializeMembers, so rows are
                ' added straight into it.
                Me.eaDepreciationSet = dataSet
                ' startRow 0 and maxRows -1 build the unpaged query, so all records load in
                ' DepreciationID order.
                LoadChildEadepreciation(0, -1)
                ' AcceptChanges marks the loaded rows Unchanged, so a later Update only acts on
                ' edits made after this fill.
                dataSet.AcceptChanges()
            Finally
                Cleanup()
            End Try
        End If

        Return 0
    End Function

    ''' <summary>
    ''' Returns True when at least one row was loaded and False when none matched. RcdFound35 can
    ''' report this because LoadDataEadepreciation sets it back to 1 after loading any row.
    ''' </summary>
    Overridable Function FillByDepreciationID(ByVal dataSet As eaDepreciationDataSet, ByVal depreciationID As Long) As Boolean Implements IeaDepreciationDataAdapter.FillByDepreciationID

        InitializeMembers()

        ' Retrieve read/write connection
        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)

        eaDepreciationSet = dataSet
        ' The new row is not in the table yet; it carries the key into the scan, then receives the
        ' first record's values and is added by LoadRowEadepreciation.
        roweaDepreciation = eaDepreciationSet.eaDepreciation.NeweaDepreciationRow()
        roweaDepreciation.DepreciationID = depreciationID
        Try
            LoadByDepreciationID(0, -1)
            dataSet.AcceptChanges()
        Finally
            Cleanup()
        End Try
        ' Read after Cleanup, which only disposes the DataStore, so the field still holds the
        ' scan's result.
        If (RcdFound35 = 0) Then
            Return False
        End If
        Return True
    End Function

    ''' <summary>
    ''' Loads every depreciation of one asset; when nothing matches, the dataset is left as it was
    ''' and 0 is still returned.
    ''' </summary>
    Overridable Function FillByAssetID(ByVal dataSet As eaDepreciationDataSet, ByVal assetID As Long) As Integer Implements IeaDepreciationDataAdapter.FillByAssetID

        InitializeMembers()

        ' Retrieve read/write connection
        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)

        eaDepreciationSet = dataSet
        ' As in FillByDepreciationID, this detached row only carries AssetID into ScanByAssetID
        ' before the first record overwrites it.
        roweaDepreciation = eaDepreciationSet.eaDepreciation.NeweaDepreciationRow()
        roweaDepreciation.AssetID = assetID
        Try
            LoadByAssetID(0, -1)
            dataSet.AcceptChanges()
        Finally
            Cleanup()
        End Try
        ' The result is 0 whatever was loaded; GetRecordCountByAssetID gives the number of
        ' matching records.
        Return 0
    End Function

    ''' -----------------------------------------------------------------------------
    ''' <summary>
    ''' Retrieves a page out of the whole result set. 
    ''' </summary>
    ''' <param name="assetID"></param>
    ''' <param name="dataSet">Typed DataSet</param>
    ''' <param name="startRow">Zero based start row to complete final list. When using SQL Server 2000 does not imply any order.</param>
    ''' <param name="maxRows">Maximum number of rows to retrieve. If negative, is unlimited</param>
    ''' <remarks>
    ''' When using SQL Server 2000 does not imply any order.
    ''' To implement order in this method, please modify manually
    ''' </remarks>
    ''' -----------------------------------------------------------------------------
    Overridable Function FillPageByAssetID(ByVal dataSet As eaDepreciationDataSet, ByVal assetID As Long, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer Implements IeaDepreciationDataAdapter.FillPageByAssetID

        InitializeMembers()

        ' Retrieve read/write connection
        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)

        eaDepreciationSet = dataSet
        roweaDepreciation = eaDepreciationSet.eaDepreciation.NeweaDepreciationRow()
        roweaDepreciation.AssetID = assetID
        Try
            ' Example: startRow 20 and maxRows 10 select row numbers 21 to 30 ordered by
            ' DepreciationID, while startRow 0 with maxRows 10 uses TOP 10.
            LoadByAssetID(startRow, maxRows)
            dataSet.AcceptChanges()
        Finally
            Cleanup()
        End Try

        Return 0
    End Function

    ''' -----------------------------------------------------------------------------
    ''' <summary>
    ''' Retrieves the record Count for a given record
    ''' </summary>
    ''' <param name="assetID"></param>
    ''' <remarks>
    ''' </remarks>
    ''' -----------------------------------------------------------------------------
    Overridable Function GetRecordCountByAssetID(ByVal assetID As Long) As Integer Implements IeaDepreciationDataAdapter.GetRecordCountByAssetID
        Try
            InitializeMembers()
            ' The count is returned from inside the Try, and Cleanup still runs in Finally before
            ' the caller receives it.
            Return GetInternalRecordCountByAssetID(assetID)
        Finally
            Cleanup()
        End Try
    End Function

    Private Function GetInternalRecordCountByAssetID(ByVal assetID As Long) As Integer

        ' Retrieve read/write connection
        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)

        ' NOLOCK reads do not wait on other transactions' locks, so the count can include rows
        ' that are not yet committed.
        cmeaDepreciationSelect1 = connDefault.GetCommand("SELECT COUNT(*) FROM [eaDepreciation] WITH (NOLOCK) WHERE [AssetID] = @AssetID ", False)

        ' Parameters are added only when the command from GetCommand has none, so a command that
        ' already carries @AssetID does not get a second copy.
        If (cmeaDepreciationSelect1.IDbCommand.Parameters.Count = 0) Then
            cmeaDepreciationSelect1.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@AssetID", DbType.Int64))
        End If

        cmeaDepreciationSelect1.SetParameter(0, assetID)
        ' The count is read straight after FetchData with no Read call, just as the scans test
        ' HasMoreRows right after FetchData.
        eaDepreciationSelect1 = cmeaDepreciationSelect1.FetchData()
        ' COUNT(*) returns a number even when no rows match, so this branch only guards a DBNull
        ' result; both branches leave recordCount set.
        If eaDepreciationSelect1.IsDBNull(0) Then
            recordCount = 0
        Else
            recordCount = eaDepreciationSelect1.GetInt32(0)
        End If
        eaDepreciationSelect1.Close()
        Return recordCount
    End Function

    Overridable Function FillByDepreciationClassID(ByVal dataSet As eaDepreciationDataSet, ByVal depreciationClassID As Long) As Integer Implements IeaDepreciationDataAdapter.FillByDepreciationClassID
        ' maxRows -1 makes the page unlimited, so every row of the class is loaded.
        Return FillPageByDepreciationClassID(dataSet, depreciationClassID, 0, -1)
    End Function

    ''' <summary>
    ''' The depreciations of one class, paged as FillPageByAssetID pages those of one asset.
    ''' </summary>
    Overridable Function FillPageByDepreciationClassID(ByVal dataSet As eaDepreciationDataSet, ByVal depreciationClassID As Long, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer Implements IeaDepreciationDataAdapter.FillPageByDepreciationClassID

        InitializeMembers()

        ' Retrieve read/write connection
        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)

        eaDepreciationSet = dataSet
        roweaDepreciation = eaDepreciationSet.eaDepreciation.NeweaDepreciationRow()
        ' The key is set by column name, and ScanByDepreciationClassID reads it back the same way.
        roweaDepreciation.Item("DepreciationClassID") = depreciationClassID
        Try
            LoadByDepreciationClassID(startRow, maxRows)
            dataSet.AcceptChanges()
        Finally
            Cleanup()
        End Try

        Return 0
    End Function

    ''' <summary>
    ''' Works like GetRecordCountByAssetID with the query inline and the filter on
    ''' DepreciationClassID; Cleanup runs in Finally after the value is taken.
    ''' </summary>
    Overridable Function GetRecordCountByDepreciationClassID(ByVal depreciationClassID As Long) As Integer Implements IeaDepreciationDataAdapter.GetRecordCountByDepreciationClassID
        Try
            InitializeMembers()

            ' Retrieve read/write connection
            connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)
            cmeaDepreciationSelect1 = connDefault.GetCommand("SELECT COUNT(*) FROM [eaDepreciation] WITH (NOLOCK) WHERE [DepreciationClassID] = @DepreciationClassID ", False)
            If (cmeaDepreciationSelect1.IDbCommand.Parameters.Count = 0) Then
                cmeaDepreciationSelect1.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@DepreciationClassID", DbType.Int64))
            End If

            cmeaDepreciationSelect1.SetParameter(0, depreciationClassID)
            eaDepreciationSelect1 = cmeaDepreciationSelect1.FetchData()
            If eaDepreciationSelect1.IsDBNull(0) Then
                recordCount = 0
            Else
                recordCount = eaDepreciationSelect1.GetInt32(0)
            End If
            eaDepreciationSelect1.Close()
            Return recordCount
        Finally
            Cleanup()
        End Try
    End Function

    ''' -----------------------------------------------------------------------------
    ''' <summary>
    ''' Fills a DataSet with all records
    ''' </summary>
    ''' <param name="dataSet">Typed or untyped DataSet to be filled</param>
    ''' <remarks>
    ''' </remarks>
    ''' -----------------------------------------------------------------------------
    Overridable Function Fill(ByVal dataSet As DataSet) As Integer Implements System.Data.IDataAdapter.Fill, IeaDepreciationDataAdapter.Fill
        ' A typed dataset is filled directly. Any other DataSet gets a temporary
        ' eaDepreciationDataSet that is filled and then merged into it.
        eaDepreciationSet = TryCast(dataSet, eaDepreciationDataSet)
        If Not eaDepreciationSet Is Nothing Then
            Return Fill(eaDepreciationSet)
        Else
            ' Fill untyped DataSet
            eaDepreciationSet = New eaDepreciationDataSet()
            Fill(eaDepreciationSet)
            ' Merge copies the loaded table and its rows into the caller's DataSet, adding the
            ' eaDepreciation table there when it is missing.
            dataSet.Merge(eaDepreciationSet)
            Return 0
        End If
    End Function


    ''' -----------------------------------------------------------------------------
    ''' <summary>
    ''' Retrieves a page out of the whole result set. 
    ''' </summary>
    ''' <param name="dataSet">Typed DataSet</param>
    ''' <param name="startRow">Zero based start row to complete final list. When using SQL Server 2000 does not imply any order.</param>
    ''' <param name="maxRows">Maximum number of rows to retrieve. If negative, is unlimited</param>
    ''' <remarks>
    ''' When using SQL Server 2000 does not imply any order.
    ''' To implement order in this method, please modify manually
    ''' </remarks>
    ''' -----------------------------------------------------------------------------
    Overridable Function FillPage(ByVal dataSet As eaDepreciationDataSet, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer Implements IeaDepreciationDataAdapter.FillPage

        InitializeMembers()

        ' Retrieve read/write connection
        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)

        eaDepreciationSet = dataSet
        Try
            ' Without a filter, startRow 0 and maxRows 5 build a TOP 5 query, while startRow 5 and
            ' maxRows 5 select row numbers 6 to 10.
            LoadChildEadepreciation(startRow, maxRows)
            dataSet.AcceptChanges()
        Finally
            Cleanup()
        End Try

        Return 0
    End Function

    ''' -----------------------------------------------------------------------------
    ''' <summary>
    ''' Retrieves the record Count for the list of all records
    ''' </summary>
    ''' <remarks>
    ''' </remarks>
    ''' -----------------------------------------------------------------------------
    Overridable Function GetRecordCount() As Integer Implements IeaDepreciationDataAdapter.GetRecordCount
        Try
            InitializeMembers()
            Return GetInternalRecordCount()
        Finally
            Cleanup()
        End Try
    End Function

    ''' <summary>
    ''' Counts every row of the table with no filter, so this command needs no parameters.
    ''' </summary>
    Private Function GetInternalRecordCount() As Integer

        ' Retrieve read/write connection
        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)

        cmeaDepreciationSelect2 = connDefault.GetCommand("SELECT COUNT(*) FROM [eaDepreciation] WITH (NOLOCK) ", False)

        eaDepreciationSelect2 = cmeaDepreciationSelect2.FetchData()
        If eaDepreciationSelect2.IsDBNull(0) Then
            recordCount = 0
        Else
            recordCount = eaDepreciationSelect2.GetInt32(0)
        End If
        eaDepreciationSelect2.Close()
        Return recordCount
    End Function

    ' ==== RETRIEVE FILL PARAMETERS FUNCTION ===== 
    Overridable Function GetFillParameters() As IDataParameter() Implements System.Data.IDataAdapter.GetFillParameters
        ' The parameter is created once and cached in fillDataParameters; from then on
        ' Fill(eaDepreciationDataSet) takes the single-record path.
        If fillDataParameters Is Nothing Then
            ' GetFactory throws if the System.Data.SqlClient provider is not registered with
            ' DbProviderFactories.
            Dim ProviderFactory As DbProviderFactory = DbProviderFactories.GetFactory("System.Data.SqlClient")
            Dim param1 As DbParameter = ProviderFactory.CreateParameter
            param1.ParameterName = "DepreciationID"
            param1.DbType = DbType.Int64
            fillDataParameters = New DbParameter() {param1}
        End If
        Return fillDataParameters
    End Function

    ' ===== UPDATE METHODS =====

    ''' -----------------------------------------------------------------------------
    ''' <summary>
    ''' Update the whole dataset, including primary table and all child tables
    ''' updated according with the status of each row in the respective tables.
    ''' </summary>
    ''' <remarks>
    ''' </remarks>
    ''' -----------------------------------------------------------------------------
    Overridable Function Update(ByVal dataSet As DataSet) As Integer Implements System.Data.IDataAdapter.Update, IeaDepreciationDataAdapter.Update
        'Defer to typed method
        InitializeMembers()

        ' CType passes Nothing through unchanged, so only a Nothing argument reaches the Else
        ' branch; a DataSet of any other class throws InvalidCastException here.
        eaDepreciationSet = CType(dataSet, eaDepreciationDataSet)

        ' Retrieve read/write connection
        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)

        If Not eaDepreciationSet Is Nothing Then
            ' we don't check for changes because we call an update method for each row so 
            ' it can apply a different command depending of the row status also, even 
            ' if the last level was handled on a previous call, we have to handle the
            ' coming levels.

            Try
                ' All row statements of this call share one transaction: they are committed
                ' together, or the first exception rolls back all of them.
                connDefault.BeginTransaction()

                Dim roweaDepreciationLoopVariable As eaDepreciationDataSet.eaDepreciationRow
                For Each roweaDepreciationLoopVariable In eaDepreciationSet.eaDepreciation
                    roweaDepreciation = roweaDepreciationLoopVariable
                    ' Unchanged rows are skipped; each added, modified or deleted row gets one
                    ' statement, in the table's row order.
                    If Deklarit.Data.Helpers.IsRowChanged(roweaDepreciation) Then
                        ' Must run first: it sets Gx_mode, the original-value snapshot and
                        ' _Gxremove, and for a deleted row it replaces roweaDepreciation with a
                        ' row whose values can still be read.
                        ReadRowEadepreciation()
                        If roweaDepreciation.RowState = DataRowState.Added Then
                            InsertEadepreciation()
                        Else
                            If _Gxremove Then
                                Delete()
                            Else
                                UpdateEadepreciation()
                            End If
                        End If
                    End If

                Next
                connDefault.Commit()
                ' Only after Commit: AcceptChanges turns added and modified rows into Unchanged
                ' and removes deleted ones, so a failed save keeps every row state for another
                ' attempt.
                dataSet.AcceptChanges()
            Catch ex As Exception
                ' A failure from a concurrency check, a foreign key check, an event handler or a
                ' statement ends the whole save here.
                connDefault.Rollback()
                Throw ex
            Finally
                Cleanup()
            End Try

        Else
            ' This branch lies outside the Try, so Cleanup is called explicitly to dispose the
            ' DataStore created above.
            Cleanup()
            Throw New ArgumentException(resourceManager.GetString("nulldset"))
        End If
        Return 0
    End Function

    Private Sub LoadRowEadepreciation()
        AddRowEadepreciation()
    End Sub

    ''' <summary>
    ''' For a Modified row the snapshot is the Original version, the values this adapter last
    ''' loaded. For an Added row it is the current values, which the insert never compares.
    ''' </summary>
    Private Sub ReadRowEadepreciation()
        Gx_mode = Deklarit.Utils.Mode.FromRowState(roweaDepreciation.RowState)

        ' Reading the current values of a Deleted row throws DeletedRowInaccessibleException, so
        ' the date columns are only rewritten for other row states.
        If Not (roweaDepreciation.RowState = DataRowState.Deleted) Then

            ' Assigning a column of a Modified row changes only its Current version, so the
            ' Original values read below are unaffected.
            roweaDepreciation.Item("DepreciationBeginDate") = Deklarit.Utils.DateTimeUtil.ResetTimeObject(roweaDepreciation.Item("DepreciationBeginDate"))
            roweaDepreciation.Item("DepreciationPurchaseDate") = Deklarit.Utils.DateTimeUtil.ResetTimeObject(roweaDepreciation.Item("DepreciationPurchaseDate"))
            roweaDepreciation.Item("DepreciationLastDepreciationDate") = Deklarit.Utils.DateTimeUtil.ResetTimeObject(roweaDepreciation.Item("DepreciationLastDepreciationDate"))
        End If

        If Not (roweaDepreciation.RowState = DataRowState.Added) Then

            m__DepreciationPurchaseOrderOriginal = roweaDepreciation.Item("DepreciationPurchaseOrder", DataRowVersion.Original)
            m__DepreciationBeginDateOriginal = roweaDepreciation.Item("DepreciationBeginDate", DataRowVersion.Original)
            m__DepreciationPurchaseDateOriginal = roweaDepreciation.Item("DepreciationPurchaseDate", DataRowVersion.Original)
            m__DepreciationLastDepreciationDateOriginal = roweaDepreciation.Item("DepreciationLastDepreciationDate", DataRowVersion.Original)
            m__DepreciationPurchaseCostOriginal = roweaDepreciation.Item("DepreciationPurchaseCost", DataRowVersion.Original)
            m__DepreciationSalvageValueOriginal = roweaDepreciation.Item("DepreciationSalvageValue", DataRowVersion.Original)
            m__DepreciationPeriodOriginal = roweaDepreciation.Item("DepreciationPeriod", DataRowVersion.Original)
            m__DepreciationCurrentValueOriginal = roweaDepreciation.Item("DepreciationCurrentValue", DataRowVersion.Original)
            m__AssetIDOriginal = roweaDepreciation.Item("AssetID", DataRowVersion.Original)
            m__DepreciationClassIDOriginal = roweaDepreciation.Item("DepreciationClassID", DataRowVersion.Original)
        Else

            m__DepreciationPurchaseOrderOriginal = roweaDepreciation.Item("DepreciationPurchaseOrder")
            m__DepreciationBeginDateOriginal = roweaDepreciation.Item("DepreciationBeginDate")
            m__DepreciationPurchaseDateOriginal = roweaDepreciation.Item("DepreciationPurchaseDate")
            m__DepreciationLastDepreciationDateOriginal = roweaDepreciation.Item("DepreciationLastDepreciationDate")
            m__DepreciationPurchaseCostOriginal = roweaDepreciation.Item("DepreciationPurchaseCost")
            m__DepreciationSalvageValueOriginal = roweaDepreciation.Item("DepreciationSalvageValue")
            m__DepreciationPeriodOriginal = roweaDepreciation.Item("DepreciationPeriod")
            m__DepreciationCurrentValueOriginal = roweaDepreciation.Item("DepreciationCurrentValue")
            m__AssetIDOriginal = roweaDepreciation.Item("AssetID")
            m__DepreciationClassIDOriginal = roweaDepreciation.Item("DepreciationClassID")
        End If

        ' A Deleted row still exposes its Original version. roweaDepreciation is replaced by the
        ' row CloneOriginalDataRow returns, and Delete and the events then work on that row, not
        ' on the deleted one.
        _Gxremove = roweaDepreciation.RowState = DataRowState.Deleted
        If _Gxremove Then
            roweaDepreciation = CType(Deklarit.Utils.DataSetUtil.CloneOriginalDataRow(roweaDepreciation), ZenlaRix.eaDepreciationDataSet.eaDepreciationRow)
        End If

    End Sub

    ''' <summary>
    ''' Called after the database reported a foreign key error. It finds which reference failed,
    ''' AssetID first and then DepreciationClassID, and throws the matching exception. If both
    ''' lookups find their row, it throws the general ForeignKeyNotFoundException with the
    ''' "refinterror" message, so it never returns normally.
    ''' </summary>
    Private Sub CheckIntegrityErrorsEadepreciation()

        Dim cmdTemp As ReadWriteCommand
        Dim rdrTemp As IDataReader

        cmdTemp = connDefault.GetCommand("SELECT [AssetID] FROM [eaAsset] WITH (NOLOCK) WHERE [AssetID] = @AssetID ", False)

        If (cmdTemp.IDbCommand.Parameters.Count = 0) Then
            cmdTemp.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@AssetID", DbType.Int64))
        End If

        ' Uses the row's current AssetID, which is the value the failed INSERT or UPDATE just
        ' sent.
        cmdTemp.SetParameter(0, roweaDepreciation.Item("AssetID"))
        rdrTemp = cmdTemp.FetchData()
        ' No row means the referenced asset is absent; the reader is closed before the exception
        ' is thrown.
        If Not cmdTemp.HasMoreRows Then
            rdrTemp.Close()
            Throw New eaAssetForeignKeyNotFoundException(String.Format(Globalization.CultureInfo.InvariantCulture, _
                                                   resourceManager.GetString("inex"), _
                                                   resourceManagerTables.GetString("eaAsset")))
        End If
        rdrTemp.Close()
        ' A missing depreciation class is refused the same way.
        cmdTemp = connDefault.GetCommand("SELECT [DepreciationClassID] FROM [eaDepreciationClass] WITH (NOLOCK) WHERE [DepreciationClassID] = @DepreciationClassID ", False)
        If (cmdTemp.IDbCommand.Parameters.Count = 0) Then
            cmdTemp.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@DepreciationClassID", DbType.Int64))
        End If
        cmdTemp.SetParameter(0, roweaDepreciation.Item("DepreciationClassID"))
        rdrTemp = cmdTemp.FetchData()
        If Not cmdTemp.HasMoreRows Then
            rdrTemp.Close()
            Throw New eaDepreciationClassForeignKeyNotFoundException(String.Format(Globalization.CultureInfo.InvariantCulture, _
                                                   resourceManager.GetString("inex"), _
                                                   resourceManagerTables.GetString("eaDepreciationClass")))
        End If

        rdrTemp.Close()
        Throw New ForeignKeyNotFoundException(resourceManager.GetString("refinterror"))
    End Sub

    ''' <summary>
    ''' Reads one record by the current row's DepreciationID into that same row, setting RcdFound35
    ''' to 1 when found and 0 when not.
    ''' </summary>
    Private Sub GetByPrimaryKey()
        Dim rdrTemp As IDataReader
        Dim cmdTemp As ReadWriteCommand
        cmdTemp = connDefault.GetCommand("SELECT [DepreciationID], [DepreciationPurchaseOrder], [DepreciationBeginDate], [DepreciationPurchaseDate], [DepreciationLastDepreciationDate], [DepreciationPurchaseCost], [DepreciationSalvageValue], [DepreciationPeriod], [DepreciationCurrentValue], [AssetID], [DepreciationClassID] FROM [eaDepreciation] WITH (NOLOCK) WHERE [DepreciationID] = @DepreciationID ", False)

        If (cmdTemp.IDbCommand.Parameters.Count = 0) Then
            cmdTemp.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@DepreciationID", DbType.Int64))
        End If

        cmdTemp.SetParameter(0, roweaDepreciation.Item("DepreciationID"))

        rdrTemp = cmdTemp.FetchData()

        If cmdTemp.HasMoreRows Then
            RcdFound35 = 1
            roweaDepreciation.Item("DepreciationID") = dsDefault.Db.GetInt64(rdrTemp, 0)
            roweaDepreciation.Item("DepreciationPurchaseOrder") = dsDefault.Db.GetString(rdrTemp, 1)
            roweaDepreciation.Item("DepreciationBeginDate") = dsDefault.Db.GetDateTime(rdrTemp, 2)
            roweaDepreciation.Item("DepreciationPurchaseDate") = dsDefault.Db.GetDateTime(rdrTemp, 3)
            roweaDepreciation.Item("DepreciationLastDepreciationDate") = dsDefault.Db.GetDateTime(rdrTemp, 4)
            roweaDepreciation.Item("DepreciationPurchaseCost") = dsDefault.Db.GetDecimal(rdrTemp, 5)
            roweaDepreciation.Item("DepreciationSalvageValue") = dsDefault.Db.GetDecimal(rdrTemp, 6)
            roweaDepreciation.Item("DepreciationPeriod") = dsDefault.Db.GetInt32(rdrTemp, 7)
            roweaDepreciation.Item("DepreciationCurrentValue") = dsDefault.Db.GetDecimal(rdrTemp, 8)
            roweaDepreciation.Item("AssetID") = dsDefault.Db.GetInt64(rdrTemp, 9)
            roweaDepreciation.Item("DepreciationClassID") = dsDefault.Db.GetInt64(rdrTemp, 10)

            sMode35 = Gx_mode
            Gx_mode = StatementType.Select
            Gx_mode = sMode35
        Else
            RcdFound35 = 0
        End If
        rdrTemp.Close()
    End Sub

    ''' <summary>
    ''' Skipped for inserts, since no stored row exists yet. For updates and deletes it reads the
    ''' stored row WITH (UPDLOCK), which holds an update lock until the transaction ends, so other
    ''' writers cannot change the row between this check and the statement.
    ''' </summary>
    Private Sub CheckOptimisticConcurrencyEadepreciation()

        Dim cmdTemp As ReadWriteCommand
        Dim rdrTemp As IDataReader
        If ((Gx_mode <> StatementType.Insert)) Then
            cmdTemp = connDefault.GetCommand("SELECT [DepreciationID], [DepreciationPurchaseOrder], [DepreciationBeginDate], [DepreciationPurchaseDate], [DepreciationLastDepreciationDate], [DepreciationPurchaseCost], [DepreciationSalvageValue], [DepreciationPeriod], [DepreciationCurrentValue], [AssetID], [DepreciationClassID] FROM [eaDepreciation] WITH (UPDLOCK) WHERE [DepreciationID] = @DepreciationID ", False)
            If (cmdTemp.IDbCommand.Parameters.Count = 0) Then
                cmdTemp.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@DepreciationID", DbType.Int64))
            End If
            cmdTemp.SetParameter(0, roweaDepreciation.Item("DepreciationID"))
            rdrTemp = cmdTemp.FetchData()
            ' Locked reports that the row could not be read because of another lock, which becomes
            ' eaDepreciationDataLockedException.
            If (cmdTemp.Locked) Then
                rdrTemp.Close()
                Throw New eaDepreciationDataLockedException(String.Format(Globalization.CultureInfo.InvariantCulture, _
                                                        resourceManager.GetString("lock"), _
                                                        resourceManagerTables.GetString("eaDepreciation")))
            End If
            _Condition = False
            ' A missing stored row short-circuits the OrElse chain before any column is read and
            ' sets _Condition, which the second If turns into the exception. Dates are compared
            ' with ObjectDateEquals and the purchase order with ObjectStringEquals; the remaining
            ' columns use Equals on the boxed values.
            If Not (cmdTemp.HasMoreRows) OrElse Not (Deklarit.Utils.StringUtil.ObjectStringEquals(m__DepreciationPurchaseOrderOriginal, dsDefault.Db.GetString(rdrTemp, 1))) OrElse Not (Deklarit.Utils.DateTimeUtil.ObjectDateEquals(m__DepreciationBeginDateOriginal, dsDefault.Db.GetDateTime(rdrTemp, 2))) OrElse Not (Deklarit.Utils.DateTimeUtil.ObjectDateEquals(m__DepreciationPurchaseDateOriginal, dsDefault.Db.GetDateTime(rdrTemp, 3))) OrElse Not (Deklarit.Utils.DateTimeUtil.ObjectDateEquals(m__DepreciationLastDepreciationDateOriginal, dsDefault.Db.GetDateTime(rdrTemp, 4))) OrElse Not (m__DepreciationPurchaseCostOriginal.Equals(dsDefault.Db.GetDecimal(rdrTemp, 5))) Then
                _Condition = True
            End If
            ' Example: if DepreciationPeriod was 12 when loaded and someone has since stored 24,
            ' the snapshot 12 does not equal 24 and the save stops with
            ' eaDepreciationDataChangedException. Equals on boxed values also needs matching
            ' types, Decimal against Decimal.
            If _Condition OrElse Not (m__DepreciationSalvageValueOriginal.Equals(dsDefault.Db.GetDecimal(rdrTemp, 6))) OrElse Not (m__DepreciationPeriodOriginal.Equals(dsDefault.Db.GetInt32(rdrTemp, 7))) OrElse Not (m__DepreciationCurrentValueOriginal.Equals(dsDefault.Db.GetDecimal(rdrTemp, 8))) OrElse Not (m__AssetIDOriginal.Equals(dsDefault.Db.GetInt64(rdrTemp, 9))) OrElse Not (m__DepreciationClassIDOriginal.Equals(dsDefault.Db.GetInt64(rdrTemp, 10))) Then
                rdrTemp.Close()
                Throw New eaDepreciationDataChangedException(String.Format(Globalization.CultureInfo.InvariantCulture, _
                                                           resourceManager.GetString("waschg"), _
                                                           resourceManagerTables.GetString("eaDepreciation")))
            End If
            rdrTemp.Close()
        End If
    End Sub

    ' Insert Physical Method
    Private Sub InsertEadepreciation()
        ' For an Added row Gx_mode is Insert, so the concurrency call returns at once; the
        ' Updating event is still raised before the INSERT runs.
        Dim rdrTemp As IDataReader
        CheckOptimisticConcurrencyEadepreciation()
        AfterConfirmEadepreciation()

        Dim cmdTemp As ReadWriteCommand
        ' The batch ends with SELECT SCOPE_IDENTITY(), so the reader returns the identity value
        ' generated by this INSERT; DepreciationID itself is not sent.
        cmdTemp = connDefault.GetCommand("INSERT INTO [eaDepreciation] ([DepreciationPurchaseOrder], [DepreciationBeginDate], [DepreciationPurchaseDate], [DepreciationLastDepreciationDate], [DepreciationPurchaseCost], [DepreciationSalvageValue], [DepreciationPeriod], [DepreciationCurrentValue], [AssetID], [DepreciationClassID]) VALUES (@DepreciationPurchaseOrder, @DepreciationBeginDate, @DepreciationPurchaseDate, @DepreciationLastDepreciationDate, @DepreciationPurchaseCost, @DepreciationSalvageValue, @DepreciationPeriod, @DepreciationCurrentValue, @AssetID, @DepreciationClassID); SELECT SCOPE_IDENTITY()", False)

        If (cmdTemp.IDbCommand.Parameters.Count = 0) Then
            cmdTemp.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@DepreciationPurchaseOrder", DbType.String, 50))
            cmdTemp.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@DepreciationBeginDate", DbType.Date))
            cmdTemp.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@DepreciationPurchaseDate", DbType.Date))
            cmdTemp.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@DepreciationLastDepreciationDate", DbType.Date))
            cmdTemp.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@DepreciationPurchaseCost", DbType.Currency))
            cmdTemp.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@DepreciationSalvageValue", DbType.Currency))
            cmdTemp.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@DepreciationPeriod", DbType.Int32))
            cmdTemp.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@DepreciationCurrentValue", DbType.Currency))
            cmdTemp.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@AssetID", DbType.Int64))
            cmdTemp.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@DepreciationClassID", DbType.Int64))
        End If

        ' With DupKey and Integrity in the mask, the outcome is read afterwards from the command's
        ' DupKey and ForeignKeyError flags, as the code below does.
        cmdTemp.ErrorMask = cmdTemp.ErrorMask Or ErrorMask.DupKey
        cmdTemp.ErrorMask = cmdTemp.ErrorMask Or ErrorMask.Integrity

        cmdTemp.SetParameter(0, roweaDepreciation.Item("DepreciationPurchaseOrder"))
        cmdTemp.SetParameterDateObject(1, roweaDepreciation.Item("DepreciationBeginDate"))
        cmdTemp.SetParameterDateObject(2, roweaDepreciation.Item("DepreciationPurchaseDate"))
        cmdTemp.SetParameterDateObject(3, roweaDepreciation.Item("DepreciationLastDepreciationDate"))
        cmdTemp.SetParameter(4, roweaDepreciation.Item("DepreciationPurchaseCost"))
        cmdTemp.SetParameter(5, roweaDepreciation.Item("DepreciationSalvageValue"))
        cmdTemp.SetParameter(6, roweaDepreciation.Item("DepreciationPeriod"))
        cmdTemp.SetParameter(7, roweaDepreciation.Item("DepreciationCurrentValue"))
        cmdTemp.SetParameter(8, roweaDepreciation.Item("AssetID"))
        cmdTemp.SetParameter(9, roweaDepreciation.Item("DepreciationClassID"))

        rdrTemp = cmdTemp.FetchData()
        If Not ((cmdTemp.ForeignKeyError OrElse cmdTemp.DupKey)) Then
            ' SCOPE_IDENTITY() comes back as a decimal, hence GetDecimal and the conversion to
            ' Long; the new key is written into the row so callers see it after the save.
            roweaDepreciation.DepreciationID = CType(rdrTemp.GetDecimal(0), Long)
            rdrTemp.Close()
        ElseIf Not rdrTemp Is Nothing Then
            rdrTemp.Close()
        End If
        If cmdTemp.DupKey Then
            Throw New ConstraintException(String.Format(System.Globalization.CultureInfo.InvariantCulture, "Duplicate key in {0}", resourceManagerTables.GetString("eaDepreciation")))
        End If

        ' CheckIntegrityErrorsEadepreciation throws on every path, so a row with a foreign key
        ' error never reaches the Updated event.
        If cmdTemp.ForeignKeyError Then
            CheckIntegrityErrorsEadepreciation()
        End If
        OneaDepreciationUpdated(New eaDepreciationEventArgs(roweaDepreciation, StatementType.Insert))
        EndLevelEadepreciation()
    End Sub

    ' Update Physical Method
    Private Sub UpdateEadepreciation()
        ' For a Modified row Gx_mode is Update, so the stored row is locked and compared with the
        ' snapshot before the Updating event and the UPDATE.
        CheckOptimisticConcurrencyEadepreciation()
        AfterConfirmEadepreciation()

        Dim cmdUpdateeaDepreciation As ReadWriteCommand
        cmdUpdateeaDepreciation = connDefault.GetCommand("UPDATE [eaDepreciation] SET [DepreciationPurchaseOrder]=@DepreciationPurchaseOrder, [DepreciationBeginDate]=@DepreciationBeginDate, [DepreciationPurchaseDate]=@DepreciationPurchaseDate, [DepreciationLastDepreciationDate]=@DepreciationLastDepreciationDate, [DepreciationPurchaseCost]=@DepreciationPurchaseCost, [DepreciationSalvageValue]=@DepreciationSalvageValue, [DepreciationPeriod]=@DepreciationPeriod, [DepreciationCurrentValue]=@DepreciationCurrentValue, [AssetID]=@AssetID, [DepreciationClassID]=@DepreciationClassID  WHERE [DepreciationID] = @DepreciationID", False)

        If (cmdUpdateeaDepreciation.IDbCommand.Parameters.Count = 0) Then
            ' The parameter order must match the SetParameter indexes below: DepreciationID is
            ' last, at index 10, for the WHERE clause.
            cmdUpdateeaDepreciation.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@DepreciationPurchaseOrder", DbType.String, 50))
            cmdUpdateeaDepreciation.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@DepreciationBeginDate", DbType.Date))
            cmdUpdateeaDepreciation.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@DepreciationPurchaseDate", DbType.Date))
            cmdUpdateeaDepreciation.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@DepreciationLastDepreciationDate", DbType.Date))
            cmdUpdateeaDepreciation.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@DepreciationPurchaseCost", DbType.Currency))
            cmdUpdateeaDepreciation.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@DepreciationSalvageValue", DbType.Currency))
            cmdUpdateeaDepreciation.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@DepreciationPeriod", DbType.Int32))
            cmdUpdateeaDepreciation.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@DepreciationCurrentValue", DbType.Currency))
            cmdUpdateeaDepreciation.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@AssetID", DbType.Int64))
            cmdUpdateeaDepreciation.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@DepreciationClassID", DbType.Int64))
            cmdUpdateeaDepreciation.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@DepreciationID", DbType.Int64))
        End If

        cmdUpdateeaDepreciation.ErrorMask = cmdUpdateeaDepreciation.ErrorMask Or ErrorMask.DupKey
        cmdUpdateeaDepreciation.SetParameter(0, roweaDepreciation.Item("DepreciationPurchaseOrder"))
        cmdUpdateeaDepreciation.SetParameterDateObject(1, roweaDepreciation.Item("DepreciationBeginDate"))
        cmdUpdateeaDepreciation.SetParameterDateObject(2, roweaDepreciation.Item("DepreciationPurchaseDate"))
        cmdUpdateeaDepreciation.SetParameterDateObject(3, roweaDepreciation.Item("DepreciationLastDepreciationDate"))
        cmdUpdateeaDepreciation.SetParameter(4, roweaDepreciation.Item("DepreciationPurchaseCost"))
        cmdUpdateeaDepreciation.SetParameter(5, roweaDepreciation.Item("DepreciationSalvageValue"))
        cmdUpdateeaDepreciation.SetParameter(6, roweaDepreciation.Item("DepreciationPeriod"))
        cmdUpdateeaDepreciation.SetParameter(7, roweaDepreciation.Item("DepreciationCurrentValue"))
        cmdUpdateeaDepreciation.SetParameter(8, roweaDepreciation.Item("AssetID"))
        cmdUpdateeaDepreciation.SetParameter(9, roweaDepreciation.Item("DepreciationClassID"))
        cmdUpdateeaDepreciation.SetParameter(10, roweaDepreciation.Item("DepreciationID"))
        cmdUpdateeaDepreciation.ExecuteStmt()

        ' As with the insert, a foreign key failure ends in an exception from
        ' CheckIntegrityErrorsEadepreciation, so Updated is raised only after an update without
        ' that error.
        If cmdUpdateeaDepreciation.ForeignKeyError Then
            CheckIntegrityErrorsEadepreciation()
        End If
        OneaDepreciationUpdated(New eaDepreciationEventArgs(roweaDepreciation, StatementType.Update))
        EndLevelEadepreciation()
    End Sub

    ' Delete Physical Method
    Private Sub Delete()
        ' Set explicitly so that the concurrency check and the Updating event both see Delete.
        Gx_mode = StatementType.Delete
        CheckOptimisticConcurrencyEadepreciation()
        AfterConfirmEadepreciation()

        Dim cmdDeleteEadepreciation As ReadWriteCommand
        ' Only the key is needed, because the concurrency check above has already matched every
        ' other column against the snapshot.
        cmdDeleteEadepreciation = connDefault.GetCommand("DELETE FROM [eaDepreciation]  WHERE [DepreciationID] = @DepreciationID", False)

        If cmdDeleteEadepreciation.IDbCommand.Parameters.Count = 0 Then
            cmdDeleteEadepreciation.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@DepreciationID", DbType.Int64))
        End If


        cmdDeleteEadepreciation.ErrorMask = cmdDeleteEadepreciation.ErrorMask Or ErrorMask.DupKey
        cmdDeleteEadepreciation.SetParameter(0, roweaDepreciation.Item("DepreciationID"))

        cmdDeleteEadepreciation.ExecuteStmt()

        ' Updated is raised before roweaDepreciation.Delete(), while the row handed to handlers
        ' still has readable values.
        OneaDepreciationUpdated(New eaDepreciationEventArgs(roweaDepreciation, StatementType.Delete))
        roweaDepreciation.Delete()
        sMode35 = Gx_mode
        Gx_mode = StatementType.Delete
        EndLevelEadepreciation()
        Gx_mode = sMode35

    End Sub

    ''' <summary>
    ''' Clears IsModified after each saved row.
    ''' </summary>
    Private Sub EndLevelEadepreciation()
        IsModified = 0
    End Sub

    ' ===== BY <FK> SCAN METHODS FOR LEVEL eaDepreciation =====

    Private Sub ScanByDepreciationID(ByVal startRow As Integer, ByVal maxRows As Integer)
        ' Builds one of three query shapes: TOP n when a page starts at the first row, a
        ' ROW_NUMBER window over DepreciationID when it starts later, or a plain ordered SELECT
        ' when maxRows is negative. Only the two integers are concatenated into the text; the
        ' filter value goes in as @DepreciationID.
        m_WhereString = " WHERE TM1.[DepreciationID] = @DepreciationID"

        ' Example: startRow 0 and maxRows 10 give TOP 10; startRow 30 and maxRows 10 give
        ' DK_PAGENUM BETWEEN 31 AND 40; maxRows -1 ignores startRow and reads everything.
        If maxRows >= 0 Then
            If startRow = 0 Then
                scmdbuf = "SELECT TOP " & maxRows.ToString & "  " & m_SelectString35 & "  FROM [eaDepreciation] TM1 WITH (NOLOCK)" & m_WhereString & " ORDER BY TM1.[DepreciationID]"
            Else
                ' All three shapes order by DepreciationID, so successive pages line up as long as
                ' no rows are added or removed between calls.
                scmdbuf = " SELECT * FROM ( SELECT  " & m_SelectString35 & ", ROW_NUMBER() OVER  (  ORDER BY TM1.[DepreciationID] ) AS DK_PAGENUM   FROM [eaDepreciation] TM1 WITH (NOLOCK) " & m_WhereString & " ) AS DK_PAGE WHERE DK_PAGENUM BETWEEN " & (startRow + 1).ToString & " AND " & (startRow + maxRows).ToString
            End If
        Else
            scmdbuf = "SELECT " & m_SelectString35 & " FROM [eaDepreciation] TM1 WITH (NOLOCK)" & m_WhereString & " ORDER BY TM1.[DepreciationID] "
        End If

        cmeaDepreciationSelect5 = connDefault.GetCommand(scmdbuf, False)
        If (cmeaDepreciationSelect5.IDbCommand.Parameters.Count = 0) Then
            cmeaDepreciationSelect5.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@DepreciationID", DbType.Int64))
        End If

        ' The key comes from the probe row that FillByDepreciationID prepared.
        cmeaDepreciationSelect5.SetParameter(0, roweaDepreciation.Item("DepreciationID"))

        eaDepreciationSelect5 = cmeaDepreciationSelect5.FetchData()
        ' Cleared before ScanLoadEadepreciation so that it becomes 1 only if the reader holds a
        ' first record.
        RcdFound35 = 0
        ScanLoadEadepreciation()
        ' LoadDataEadepreciation also stops after maxRows rows, a second limit on top of the
        ' query's own.
        LoadDataEadepreciation(maxRows)
    End Sub

    ''' <summary>
    ''' Uses the same query shapes as ScanByDepreciationID, filtered on AssetID and still ordered by
    ''' DepreciationID.
    ''' </summary>
    Private Sub ScanByAssetID(ByVal startRow As Integer, ByVal maxRows As Integer)
        m_WhereString = " WHERE TM1.[AssetID] = @AssetID"

        If maxRows >= 0 Then
            If startRow = 0 Then
                scmdbuf = "SELECT TOP " & maxRows.ToString & "  " & m_SelectString35 & "  FROM [eaDepreciation] TM1 WITH (NOLOCK)" & m_WhereString & " ORDER BY TM1.[DepreciationID]"
            Else
                scmdbuf = " SELECT * FROM ( SELECT  " & m_SelectString35 & ", ROW_NUMBER() OVER  (  ORDER BY TM1.[DepreciationID] ) AS DK_PAGENUM   FROM [eaDepreciation] TM1 WITH (NOLOCK) " & m_WhereString & " ) AS DK_PAGE WHERE DK_PAGENUM BETWEEN " & (startRow + 1).ToString & " AND " & (startRow + maxRows).ToString
            End If
        Else
            scmdbuf = "SELECT " & m_SelectString35 & " FROM [eaDepreciation] TM1 WITH (NOLOCK)" & m_WhereString & " ORDER BY TM1.[DepreciationID] "
        End If

        cmeaDepreciationSelect5 = connDefault.GetCommand(scmdbuf, False)
        If (cmeaDepreciationSelect5.IDbCommand.Parameters.Count = 0) Then
            cmeaDepreciationSelect5.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@AssetID", DbType.Int64))
        End If

        ' The AssetID comes from the probe row that FillByAssetID or FillPageByAssetID created.
        cmeaDepreciationSelect5.SetParameter(0, roweaDepreciation.Item("AssetID"))

        eaDepreciationSelect5 = cmeaDepreciationSelect5.FetchData()
        RcdFound35 = 0
        ScanLoadEadepreciation()
        LoadDataEadepreciation(maxRows)
    End Sub

    Private Sub ScanByDepreciationClassID(ByVal startRow As Integer, ByVal maxRows As Integer)
        m_WhereString = " WHERE TM1.[DepreciationClassID] = @DepreciationClassID"

        ' The paging rules are the same as in ScanByDepreciationID.
        If maxRows >= 0 Then
            If startRow = 0 Then
                scmdbuf = "SELECT TOP " & maxRows.ToString & "  " & m_SelectString35 & "  FROM [eaDepreciation] TM1 WITH (NOLOCK)" & m_WhereString & " ORDER BY TM1.[DepreciationID]"
            Else
                scmdbuf = " SELECT * FROM ( SELECT  " & m_SelectString35 & ", ROW_NUMBER() OVER  (  ORDER BY TM1.[DepreciationID] ) AS DK_PAGENUM   FROM [eaDepreciation] TM1 WITH (NOLOCK) " & m_WhereString & " ) AS DK_PAGE WHERE DK_PAGENUM BETWEEN " & (startRow + 1).ToString & " AND " & (startRow + maxRows).ToString
            End If
        Else
            scmdbuf = "SELECT " & m_SelectString35 & " FROM [eaDepreciation] TM1 WITH (NOLOCK)" & m_WhereString & " ORDER BY TM1.[DepreciationID] "
        End If

        cmeaDepreciationSelect5 = connDefault.GetCommand(scmdbuf, False)
        If (cmeaDepreciationSelect5.IDbCommand.Parameters.Count = 0) Then
            cmeaDepreciationSelect5.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@DepreciationClassID", DbType.Int64))
        End If

        ' Read by column name, the same way FillPageByDepreciationClassID set it.
        cmeaDepreciationSelect5.SetParameter(0, roweaDepreciation.Item("DepreciationClassID"))

        eaDepreciationSelect5 = cmeaDepreciationSelect5.FetchData()
        RcdFound35 = 0
        ScanLoadEadepreciation()
        LoadDataEadepreciation(maxRows)
    End Sub

    ' ===== MAIN MULTIPURPOSE SCAN START METHOD THAT RETRIEVES A PAGE OF DATA =====

    Private Sub ScanStartEadepreciation(ByVal startRow As Integer, ByVal maxRows As Integer)
        ' An empty filter leaves the query unfiltered, so this command takes no parameters.
        m_WhereString = ""

        If maxRows >= 0 Then
            If startRow = 0 Then
                scmdbuf = "SELECT TOP " & maxRows.ToString & "  " & m_SelectString35 & "  FROM [eaDepreciation] TM1 WITH (NOLOCK)" & m_WhereString & " ORDER BY TM1.[DepreciationID]"
            Else
                scmdbuf = " SELECT * FROM ( SELECT  " & m_SelectString35 & ", ROW_NUMBER() OVER  (  ORDER BY TM1.[DepreciationID] ) AS DK_PAGENUM   FROM [eaDepreciation] TM1 WITH (NOLOCK) " & m_WhereString & " ) AS DK_PAGE WHERE DK_PAGENUM BETWEEN " & (startRow + 1).ToString & " AND " & (startRow + maxRows).ToString
            End If
        Else
            scmdbuf = "SELECT " & m_SelectString35 & " FROM [eaDepreciation] TM1 WITH (NOLOCK)" & m_WhereString & " ORDER BY TM1.[DepreciationID] "
        End If

        cmeaDepreciationSelect5 = connDefault.GetCommand(scmdbuf, False)
        ' Unlike the filtered scans, no parameter is set before FetchData.
        eaDepreciationSelect5 = cmeaDepreciationSelect5.FetchData()
        RcdFound35 = 0
        ScanLoadEadepreciation()
        LoadDataEadepreciation(maxRows)
    End Sub

    ''' <summary>
    ''' Moves the reader on by one record and copies it into the current row. When Read returns
    ''' False, HasMoreRows becomes False and RcdFound35 stays 0, which ends the loop in
    ''' LoadDataEadepreciation.
    ''' </summary>
    Private Sub ScanNextEadepreciation()
        cmeaDepreciationSelect5.HasMoreRows = eaDepreciationSelect5.Read()
        RcdFound35 = 0
        ScanLoadEadepreciation()
    End Sub

    ''' <summary>
    ''' Copies the reader's current record into roweaDepreciation by the positions fixed in
    ''' m_SelectString35 and sets RcdFound35 to 1; without a record it leaves the row untouched. The
    ''' DK_PAGENUM column of the paging query comes after index 10 and is never read.
    ''' </summary>
    Private Sub ScanLoadEadepreciation()
        Gx_mode = StatementType.Select
        If cmeaDepreciationSelect5.HasMoreRows Then
            RcdFound35 = 1
            roweaDepreciation.Item("DepreciationID") = dsDefault.Db.GetInt64(eaDepreciationSelect5, 0)
            roweaDepreciation.Item("DepreciationPurchaseOrder") = dsDefault.Db.GetString(eaDepreciationSelect5, 1)
            roweaDepreciation.Item("DepreciationBeginDate") = dsDefault.Db.GetDateTime(eaDepreciationSelect5, 2)
            roweaDepreciation.Item("DepreciationPurchaseDate") = dsDefault.Db.GetDateTime(eaDepreciationSelect5, 3)
            roweaDepreciation.Item("DepreciationLastDepreciationDate") = dsDefault.Db.GetDateTime(eaDepreciationSelect5, 4)
            roweaDepreciation.Item("DepreciationPurchaseCost") = dsDefault.Db.GetDecimal(eaDepreciationSelect5, 5)
            roweaDepreciation.Item("DepreciationSalvageValue") = dsDefault.Db.GetDecimal(eaDepreciationSelect5, 6)
            roweaDepreciation.Item("DepreciationPeriod") = dsDefault.Db.GetInt32(eaDepreciationSelect5, 7)
            roweaDepreciation.Item("DepreciationCurrentValue") = dsDefault.Db.GetDecimal(eaDepreciationSelect5, 8)
            roweaDepreciation.Item("AssetID") = dsDefault.Db.GetInt64(eaDepreciationSelect5, 9)
            roweaDepreciation.Item("DepreciationClassID") = dsDefault.Db.GetInt64(eaDepreciationSelect5, 10)
        End If
    End Sub

    ''' <summary>
    ''' Closes the scan reader; LoadDataEadepreciation calls it once, whether or not any row was
    ''' read.
    ''' </summary>
    Private Sub ScanEndEadepreciation()
        eaDepreciationSelect5.Close()
    End Sub
    ' ===== EVENT TRIGGERING #REGION =====

    Private Sub AfterConfirmEadepreciation()
        ' Raises eaDepreciationUpdating with the row and Gx_mode after the concurrency check and
        ' before the statement; a handler that throws stops the save, and Update rolls back.
        OneaDepreciationUpdating(New eaDepreciationEventArgs(roweaDepreciation, Gx_mode))
    End Sub

    ' ===== LOAD & ADD DATA ROW TO TYPED DATASET #REGION =====

    Private Sub CreateNewRowEadepreciation()
        ' The new row stays detached until AddRowEadepreciation adds it, so the extra row made by
        ' the last loop pass is never put into the table.
        roweaDepreciation = eaDepreciationSet.eaDepreciation.NeweaDepreciationRow()
    End Sub

    ''' <summary>
    ''' Loads all rows, or one page, without a filter. BeginLoadData suspends notifications, index
    ''' upkeep and constraints during the load, EndLoadData resumes them, and EnforceConstraints is
    ''' then set back to its earlier value.
    ''' </summary>
    Private Sub LoadChildEadepreciation(ByVal startRow As Integer, ByVal maxRows As Integer)
        CreateNewRowEadepreciation()

        Dim EnforceConstraints As Boolean = eaDepreciationSet.EnforceConstraints
        eaDepreciationSet.eaDepreciation.BeginLoadData()
        ScanStartEadepreciation(startRow, maxRows)
        eaDepreciationSet.eaDepreciation.EndLoadData()
        eaDepreciationSet.EnforceConstraints = EnforceConstraints
    End Sub

    ''' <summary>
    ''' Turns the scan into table rows: each pass adds the current row, creates a fresh one and
    ''' reads the next record into it. The loop ends when the reader runs out or after maxRows rows,
    ''' and -1 never equals the counter, so it reads everything. Example: maxRows 3 over 5 records
    ''' loads 3 rows.
    ''' </summary>
    Private Sub LoadDataEadepreciation(ByVal maxRows As Integer)
        Dim nRowNo As Integer = 0
        If RcdFound35 <> 0 Then
            ' Copies the first record into the row again; the scan method already did so, so the
            ' values do not change.
            ScanLoadEadepreciation()
            Do While (RcdFound35 <> 0) AndAlso (nRowNo <> maxRows)
                nRowNo = nRowNo + 1
                LoadRowEadepreciation()
                CreateNewRowEadepreciation()
                ScanNextEadepreciation()
            Loop
        End If
        ' When the reader ran out, the last ScanNextEadepreciation left RcdFound35 at 0, so it is
        ' set back to 1 whenever a row was loaded; FillByDepreciationID reads it to tell found
        ' from not found.
        If nRowNo > 0 Then
            RcdFound35 = 1
        End If
        ScanEndEadepreciation()
        ' Points roweaDepreciation at the table's last row, which after a load is the last row
        ' added; an empty table leaves it on the detached row.
        If eaDepreciationSet.eaDepreciation.Count > 0 Then
            roweaDepreciation = eaDepreciationSet.eaDepreciation(eaDepreciationSet.eaDepreciation.Count - 1)
        End If
    End Sub

    ' ===== LOAD BY <FK> FUNCTIONS FOR LEVEL eaDepreciation =====


    Private Sub LoadByDepreciationID(ByVal startRow As Integer, ByVal maxRows As Integer)

        ' Unlike LoadChildEadepreciation, no new row is created here: the scan takes its key from
        ' the probe row the caller prepared, and that row becomes the first loaded record.
        Dim EnforceConstraints As Boolean = eaDepreciationSet.EnforceConstraints
        eaDepreciationSet.eaDepreciation.BeginLoadData()
        ScanByDepreciationID(startRow, maxRows)
        eaDepreciationSet.eaDepreciation.EndLoadData()
        eaDepreciationSet.EnforceConstraints = EnforceConstraints
        If eaDepreciationSet.eaDepreciation.Count > 0 Then
            roweaDepreciation = eaDepreciationSet.eaDepreciation(eaDepreciationSet.eaDepreciation.Count - 1)
        End If
    End Sub

    ''' <summary>
    ''' Uses the same load framing as LoadByDepreciationID, around ScanByAssetID.
    ''' </summary>
    Private Sub LoadByAssetID(ByVal startRow As Integer, ByVal maxRows As Integer)

        Dim EnforceConstraints As Boolean = eaDepreciationSet.EnforceConstraints
        eaDepreciationSet.eaDepreciation.BeginLoadData()
        ScanByAssetID(startRow, maxRows)
        eaDepreciationSet.eaDepreciation.EndLoadData()
        eaDepreciationSet.EnforceConstraints = EnforceConstraints
        If eaDepreciationSet.eaDepreciation.Count > 0 Then
            roweaDepreciation = eaDepreciationSet.eaDepreciation(eaDepreciationSet.eaDepreciation.Count - 1)
        End If
    End Sub

    ''' <summary>
    ''' Uses the same load framing, around ScanByDepreciationClassID.
    ''' </summary>
    Private Sub LoadByDepreciationClassID(ByVal startRow As Integer, ByVal maxRows As Integer)

        Dim EnforceConstraints As Boolean = eaDepreciationSet.EnforceConstraints
        eaDepreciationSet.eaDepreciation.BeginLoadData()
        ScanByDepreciationClassID(startRow, maxRows)
        eaDepreciationSet.eaDepreciation.EndLoadData()
        eaDepreciationSet.EnforceConstraints = EnforceConstraints
        If eaDepreciationSet.eaDepreciation.Count > 0 Then
            roweaDepreciation = eaDepreciationSet.eaDepreciation(eaDepreciationSet.eaDepreciation.Count - 1)
        End If
    End Sub

    ''' <summary>
    ''' Adds the detached row to the table; while BeginLoadData is active, constraints are not
    ''' checked until EndLoadData.
    ''' </summary>
    Private Sub AddRowEadepreciation()
        eaDepreciationSet.eaDepreciation.AddeaDepreciationRow(roweaDepreciation)
    End Sub

    ' ===== INNER CLASSES =====
    Public Delegate Sub eaDepreciationUpdateEventHandler(ByVal sender As Object, ByVal e As eaDepreciationEventArgs)
    Private Sub OneaDepreciationUpdated(ByVal e As eaDepreciationEventArgs)

        ' eaDepreciationUpdatedEvent is the hidden delegate field VB creates for the event; it is
        ' Nothing when no handler is attached.
        If Not (eaDepreciationUpdatedEvent Is Nothing) Then

            RaiseEvent eaDepreciationUpdated(Me, e)
        End If
    End Sub
    Private Sub OneaDepreciationUpdating(ByVal e As eaDepreciationEventArgs)

        If Not (eaDepreciationUpdatingEvent Is Nothing) Then

            RaiseEvent eaDepreciationUpdating(Me, e)
        End If
    End Sub
    ''' <summary>
    ''' Disposes the DataStore created by InitializeMembers; the fill, count and update paths call
    ''' it when they finish, and the adapter's other fields keep their values afterwards.
    ''' </summary>
    Protected Sub Cleanup()
        dsDefault.Dispose()
    End Sub
    ''' <summary>
    ''' Resets the per-call fields so that values from one call do not carry into the next. The
    ''' original-value fields get new empty objects, which ReadRowEadepreciation replaces before the
    ''' concurrency check compares them.
    ''' </summary>
    Private Sub Initialize()
        resourceManager = Deklarit.Utils.ResourceManager.Instance
        resourceManagerTables = New System.Resources.ResourceManager("Tables", System.Reflection.Assembly.GetExecutingAssembly())
        RcdFound35 = 0
        scmdbuf = ""
        recordCount = 0
        _Gxremove = False
        m__DepreciationPurchaseOrderOriginal = New [Object]()
        m__DepreciationBeginDateOriginal = New [Object]()
        m__DepreciationPurchaseDateOriginal = New [Object]()
        m__DepreciationLastDepreciationDateOriginal = New [Object]()
        m__DepreciationPurchaseCostOriginal = New [Object]()
        m__DepreciationSalvageValueOriginal = New [Object]()
        m__DepreciationPeriodOriginal = New [Object]()
        m__DepreciationCurrentValueOriginal = New [Object]()
        m__AssetIDOriginal = New [Object]()
        m__DepreciationClassIDOriginal = New [Object]()
        _Condition = False
        IsModified = 0
        m_WhereString = ""
        ' Applies only when no transaction was set: the object in the thread's named slot
        ' DeklaritTransaction.TransactionSlotName is used, so the adapter joins a transaction
        ' stored there on this thread. An empty slot leaves Transaction Nothing.
        If Transaction Is Nothing Then
            Transaction = CType(Threading.Thread.GetData(Threading.Thread.GetNamedDataSlot(DeklaritTransaction.TransactionSlotName)), IDbTransaction)
        End If
    End Sub

    ''' <summary>
    ''' Carries the row and the statement type to eaDepreciationUpdating and eaDepreciationUpdated
    ''' handlers; for a delete, Row is the row ReadRowEadepreciation put in place of the caller's
    ''' deleted row.
    ''' </summary>
    Public Class eaDepreciationEventArgs
        Inherits EventArgs
        Private m_statementType As StatementType
        Private m_dataRow As eaDepreciationDataSet.eaDepreciationRow
        Public Sub New(ByVal row As eaDepreciationDataSet.eaDepreciationRow, ByVal statementType As StatementType)
            m_dataRow = row
            m_statementType = statementType
        End Sub
        Public ReadOnly Property StatementType() As StatementType
            Get
                Return m_statementType
            End Get
        End Property
        ''' <summary>
        ''' Row can be set, but the adapter keeps working on its own roweaDepreciation, so replacing
        ''' it here does not change what is saved.
        ''' </summary>
        Public Property Row() As eaDepreciationDataSet.eaDepreciationRow
            Get
                Return m_dataRow
            End Get
            Set(ByVal Value As eaDepreciationDataSet.eaDepreciationRow)
                m_dataRow = Value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Thrown by Fill(dataSet, depreciationID) when no record has the given key.
    ''' </summary>
    <Serializable()> _
    Public Class eaDepreciationNotFoundException : Inherits DataNotFoundException

        ''' -----------------------------------------------------------------------------
        ''' <summary>
        ''' Create a new eaDepreciationNotFoundException 
        ''' </summary>
        ''' <remarks>
        ''' </remarks>
        ''' -----------------------------------------------------------------------------
        Sub New()
            MyBase.New()
        End Sub


        ''' -----------------------------------------------------------------------------
        ''' <summary>
        ''' Create a new eaDepreciationNotFoundException 
        ''' </summary>
        ''' <param name="message">The error message that explains the reason for the exception.</param>
        ''' <remarks>
        ''' </remarks>
        ''' -----------------------------------------------------------------------------
        Sub New(ByVal message As String)
            MyBase.New(message)
        End Sub


        ''' -----------------------------------------------------------------------------
        ''' <summary>
        ''' Create a new eaDepreciationNotFoundException 
        ''' </summary>
        ''' <param name="message">The error message that explains the reason for the exception.</param>
        ''' <param name="inner">Inner exception, wrapped inside our exception</param>
        ''' <remarks>
        ''' </remarks>
        ''' -----------------------------------------------------------------------------
        Sub New(ByVal message As String, ByVal inner As Exception)
            MyBase.New(message, inner)
        End Sub


        ''' -----------------------------------------------------------------------------
        ''' <summary>
        ''' Create a new eaDepreciationNotFoundException 
        ''' </summary>
        ''' <param name="info">Serialization info</param>
        ''' <param name="context">Streaming context</param>
        ''' <remarks>
        ''' This constructor is called during deserialization to reconstitute the exception object transmitted over a stream.
        ''' </remarks>
        ''' -----------------------------------------------------------------------------
        <Security.Permissions.SecurityPermission(Security.Permissions.SecurityAction.Demand, SerializationFormatter:=True)> _
        Protected Sub New(ByVal info As System.Runtime.Serialization.SerializationInfo, ByVal context As System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
        End Sub

    End Class

    ''' <summary>
    ''' Thrown by CheckIntegrityErrorsEadepreciation when the saved row's AssetID has no eaAsset
    ''' record.
    ''' </summary>
    <Serializable()> _
    Public Class eaAssetForeignKeyNotFoundException : Inherits Deklarit.ForeignKeyNotFoundException

        Sub New()
            MyBase.New()
        End Sub

        Sub New(ByVal message As String)
            MyBase.New(message)
        End Sub

        Sub New(ByVal message As String, ByVal inner As Exception)
            MyBase.New(message, inner)
        End Sub

        <Security.Permissions.SecurityPermission(Security.Permissions.SecurityAction.Demand, SerializationFormatter:=True)> _
        Protected Sub New(ByVal info As System.Runtime.Serialization.SerializationInfo, ByVal context As System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
        End Sub
    End Class

    ''' <summary>
    ''' Thrown when a saved row's DepreciationClassID has no matching eaDepreciationClass record.
    ''' </summary>
    <Serializable()> _
    Public Class eaDepreciationClassForeignKeyNotFoundException : Inherits Deklarit.ForeignKeyNotFoundException

        Sub New(ByVal message As String)
            MyBase.New(message)
        End Sub
    End Class

    ''' <summary>
    ''' Nested inside the adapter, so within this class the plain name ForeignKeyNotFoundException
    ''' means this class; it is thrown when a foreign key error has neither of the two missing
    ''' references that are checked.
    ''' </summary>
    <Serializable()> _
    Public Class ForeignKeyNotFoundException : Inherits Deklarit.ForeignKeyNotFoundException

        Sub New()
            MyBase.New()
        End Sub

        Sub New(ByVal message As String)
            MyBase.New(message)
        End Sub

        Sub New(ByVal message As String, ByVal inner As Exception)
            MyBase.New(message, inner)
        End Sub

        <Security.Permissions.SecurityPermission(Security.Permissions.SecurityAction.Demand, SerializationFormatter:=True)> _
        Protected Sub New(ByVal info As System.Runtime.Serialization.SerializationInfo, ByVal context As System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
        End Sub
    End Class

    ''' <summary>
    ''' Thrown by CheckOptimisticConcurrencyEadepreciation when the stored row is locked by someone
    ''' else.
    ''' </summary>
    <Serializable()> _
    Public Class eaDepreciationDataLockedException : Inherits DataLockedException

        Sub New()
            MyBase.New()
        End Sub

        Sub New(ByVal message As String)
            MyBase.New(message)
        End Sub

        Sub New(ByVal message As String, ByVal inner As Exception)
            MyBase.New(message, inner)
        End Sub

        <Security.Permissions.SecurityPermission(Security.Permissions.SecurityAction.Demand, SerializationFormatter:=True)> _
        Protected Sub New(ByVal info As System.Runtime.Serialization.SerializationInfo, ByVal context As System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
        End Sub

    End Class

    ''' <summary>
    ''' Thrown when the stored row is gone or any of its columns differs from the snapshot taken
    ''' before the save.
    ''' </summary>
    <Serializable()> _
    Public Class eaDepreciationDataChangedException : Inherits DataChangedException

        Sub New()
            MyBase.New()
        End Sub

        Sub New(ByVal message As String)
            MyBase.New(message)
        End Sub

        Sub New(ByVal message As String, ByVal inner As Exception)
            MyBase.New(message, inner)
        End Sub

        <Security.Permissions.SecurityPermission(Security.Permissions.SecurityAction.Demand, SerializationFormatter:=True)> _
        Protected Sub New(ByVal info As System.Runtime.Serialization.SerializationInfo, ByVal context As System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
        End Sub
    End Class

End Class
