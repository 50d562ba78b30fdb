Imports System.Data.Common
Imports System.Globalization
Imports System.Reflection
Imports System.Runtime.Serialization

Imports Deklarit.Utils
Imports Deklarit.Data
Imports Deklarit

''' <summary>
''' Private helpers pass state through fields (current row, mode, found flag, command and reader),
''' so two operations running at once on one instance would overwrite each other's fields; each
''' public method resets that state through InitializeMembers before it starts.
''' </summary>
Public Class eaAssetDataAdapter
    Implements IDataAdapter, IeaAssetDataAdapter

    ''' <summary>
    ''' Dataset the current operation reads into or writes from; InitializeMembers replaces it with
    ''' an empty one, and each public method then points it at the caller's dataset.
    ''' </summary>
    Private eaAssetSet As eaAssetDataSet          ' eaAsset dataset
    ''' <summary>
    ''' Transaction handed to GetReadWriteConnection; when it is still Nothing, Initialize takes one
    ''' from the current thread's named data slot.
    ''' </summary>
    Private daCurrentTransaction As System.Data.IDbTransaction
    ''' <summary>
    ''' Row being loaded or written. Fill methods first use a detached row to carry the filter key,
    ''' Scan methods copy reader values into it, and Update points it at each changed row in turn,
    ''' or at an original-value copy for deletions.
    ''' </summary>
    Private roweaAsset As eaAssetDataSet.eaAssetRow
    ''' <summary>
    ''' Created lazily by GetFillParameters. Once it exists, the parameterless typed Fill loads only
    ''' the asset whose ID is the Value of its first entry.
    ''' </summary>
    Private fillDataParameters() As DbParameter
    ''' <summary>
    ''' Column list shared by every Scan query. Its order fixes the reader indexes used in
    ''' ScanLoadEaasset: AssetID is 0, LocationID 24, the joined T2.SiteID 25, DepartmentID 26,
    ''' AssetTypeID 29 and AssetPicture 30.
    ''' </summary>
    Private ReadOnly m_SelectString54 As String = _
    "TM1.[AssetID], TM1.[AssetSerialNo], TM1.[AssetAdditionalInfo], TM1.[AssetUserDefined1], TM1.[AssetUserDefined3], " & _
    "TM1.[AssetUserDefined2], TM1.[AssetUserDefined4], TM1.[AssetUserDefined5], TM1.[AssetUserDefined6], TM1.[AssetUserDefined7], " & _
    "TM1.[AssetUserDefined8], TM1.[AssetUserDefined9], TM1.[AssetUserDefined10], TM1.[AssetUserDefined11], TM1.[AssetUserDefined12], " & _
    "TM1.[AssetUserDefined13], TM1.[AssetUserDefined14], TM1.[AssetUserDefined15], TM1.[AssetNo], TM1.[AssetIsDisposed], " & _
    "TM1.[AssetIsMaintained], TM1.[AssetDueBackDate], TM1.[AssetIsCheckedOut], TM1.[AssetNextMaintenance], TM1.[LocationID], " & _
    "T2.[SiteID], TM1.[DepartmentID], TM1.[ConditionID], TM1.[MaintenanceID], TM1.[AssetTypeID], " & _
    "TM1.[AssetPicture]"

    ''' <summary>
    ''' Raised after a row's INSERT, UPDATE or DELETE has run, while the Update transaction is still
    ''' open, so a later failure can still roll that change back.
    ''' </summary>
    Public Event eaAssetUpdated As eaAssetUpdateEventHandler
    ''' <summary>
    ''' Raised through AfterConfirmEaasset after validation and before the row's SQL statement runs.
    ''' </summary>
    Public Event eaAssetUpdating As eaAssetUpdateEventHandler
    ''' <summary>
    ''' Found flag: 1 when the reader is positioned on a row (or rows were loaded), 0 otherwise.
    ''' FillByAssetID turns it into its Boolean result.
    ''' </summary>
    Private RcdFound54 As Short
    ''' <summary>
    ''' Only reset to 0, by Initialize and EndLevelEaasset.
    ''' </summary>
    Private IsModified As Short
    Private recordCount As Integer
    ''' <summary>
    ''' SQL text assembled by the Scan methods and passed to GetCommand.
    ''' </summary>
    Private scmdbuf As String
    ''' <summary>
    ''' WHERE clause placed into the scan query; it is empty for the unfiltered scan, so that query
    ''' binds no parameter.
    ''' </summary>
    Private m_WhereString As String
    ''' <summary>
    ''' True while the row being written was in the Deleted state, which makes Update call Delete
    ''' instead of UpdateEaasset.
    ''' </summary>
    Private _Gxremove As Boolean
    ''' <summary>
    ''' Running result of the chained comparisons in CheckOptimisticConcurrencyEaasset. Once it is
    ''' True, each later If short-circuits on it and skips further reads.
    ''' </summary>
    Private _Condition As Boolean
    ''' <summary>
    ''' Data store created anew for each operation by InitializeMembers and disposed by Cleanup; it
    ''' supplies connections, typed parameters and typed column readers.
    ''' </summary>
    Private dsDefault As DataStore
    Private resourceManager As System.Resources.ResourceManager
    Private resourceManagerTables As System.Resources.ResourceManager
    Private connDefault As ReadWriteConnection
    ''' <summary>
    ''' Command and reader pairs 1 to 6 serve the six count queries (asset type, maintenance,
    ''' condition, department, location, whole table). Pair 9 serves every row scan and is shared by
    ''' ScanLoadEaasset and ScanNextEaasset.
    ''' </summary>
    Private cmeaAssetSelect1 As ReadWriteCommand
    Private eaAssetSelect1 As IDataReader
    Private cmeaAssetSelect2 As ReadWriteCommand
    Private eaAssetSelect2 As IDataReader
    Private cmeaAssetSelect3 As ReadWriteCommand
    Private eaAssetSelect3 As IDataReader
    Private cmeaAssetSelect4 As ReadWriteCommand
    Private eaAssetSelect4 As IDataReader
    Private cmeaAssetSelect5 As ReadWriteCommand
    Private eaAssetSelect5 As IDataReader
    Private cmeaAssetSelect6 As ReadWriteCommand
    Private eaAssetSelect6 As IDataReader
    Private cmeaAssetSelect9 As ReadWriteCommand
    Private eaAssetSelect9 As IDataReader
    ''' <summary>
    ''' Statement type of the row being handled: taken from its RowState in ReadRowEaasset, forced
    ''' to Delete by Delete, and set to Select while scanning. It is passed to eaAssetUpdating
    ''' handlers.
    ''' </summary>
    Private Gx_mode As StatementType
    ''' <summary>
    ''' Holds Gx_mode while it is switched for a nested step, so the step can restore it afterwards.
    ''' </summary>
    Private sMode54 As StatementType
    ''' <summary>
    ''' Column values as they were loaded from the database, or the current values for an added row.
    ''' ReadRowEaasset captures them and CheckOptimisticConcurrencyEaasset compares them with a
    ''' fresh read. Initialize seeds each with a new Object, which equals no database value.
    ''' </summary>
    Private m__AssetSerialNoOriginal As Object
    Private m__AssetAdditionalInfoOriginal As Object
    Private m__AssetUserDefined1Original As Object
    Private m__AssetUserDefined3Original As Object
    Private m__AssetUserDefined2Original As Object
    Private m__AssetUserDefined4Original As Object
    Private m__AssetUserDefined5Original As Object
    Private m__AssetUserDefined6Original As Object
    Private m__AssetUserDefined7Original As Object
    Private m__AssetUserDefined8Original As Object
    Private m__AssetUserDefined9Original As Object
    Private m__AssetUserDefined10Original As Object
    Private m__AssetUserDefined11Original As Object
    Private m__AssetUserDefined12Original As Object
    Private m__AssetUserDefined13Original As Object
    Private m__AssetUserDefined14Original As Object
    Private m__AssetUserDefined15Original As Object
    Private m__AssetNoOriginal As Object
    Private m__AssetIsDisposedOriginal As Object
    Private m__AssetPictureOriginal As Object
    Private m__AssetIsMaintainedOriginal As Object
    Private m__AssetDueBackDateOriginal As Object
    Private m__AssetIsCheckedOutOriginal As Object
    Private m__AssetNextMaintenanceOriginal As Object
    Private m__LocationIDOriginal As Object
    Private m__DepartmentIDOriginal As Object
    Private m__ConditionIDOriginal As Object
    Private m__MaintenanceIDOriginal As Object
    Private m__AssetTypeIDOriginal As Object

    ''' <summary>
    ''' Construction opens nothing; each public method builds its own DataStore and connection
    ''' through InitializeMembers.
    ''' </summary>
    Public Sub New()
        MyBase.New()
    End Sub

    ''' <summary>
    ''' Must run first in every public operation. Initialize resolves the transaction before the
    ''' DataStore is built, and the store created here is the one Cleanup later disposes. It targets
    ''' SQL Server through the SqlClient provider and Configuration.ConnectionString.
    ''' </summary>
    Private Sub InitializeMembers()
        eaAssetSet = New eaAssetDataSet
        Initialize()
        dsDefault = New DataStore(New SqlServer2005Handler, "System.Data.SqlClient", Configuration.ConnectionString, DeklaritTransaction.TransactionSlotName)
    End Sub

    ''' <summary>
    ''' Set this to enlist the adapter's reads and writes in an outside transaction. If it is left
    ''' Nothing, Initialize looks in the thread slot at the start of each call.
    ''' </summary>
    Public Property Transaction() As System.Data.IDbTransaction
        Get
            Return daCurrentTransaction
        End Get
        Set(ByVal value As System.Data.IDbTransaction)
            daCurrentTransaction = value
        End Set
    End Property

#Region "Fill Methods"

    ''' <summary>
    ''' Always reports Passthrough, and assignments are discarded. The typed columns are copied by
    ''' name, so no mapping is consulted.
    ''' </summary>
    Public Property MissingMappingAction() As System.Data.MissingMappingAction Implements IDataAdapter.MissingMappingAction
        Get
            Return System.Data.MissingMappingAction.Passthrough
        End Get
        Set(ByVal Value As System.Data.MissingMappingAction)
        End Set
    End Property

    ''' <summary>
    ''' Always reports Ignore; assigned values are discarded.
    ''' </summary>
    Public Property MissingSchemaAction() As System.Data.MissingSchemaAction Implements IDataAdapter.MissingSchemaAction
        Get
            Return System.Data.MissingSchemaAction.Ignore
        End Get
        Set(ByVal Value As System.Data.MissingSchemaAction)
        End Set
    End Property

    ''' <summary>
    ''' Each read returns a new, empty collection, so nothing added to it is kept between calls.
    ''' </summary>
    Public ReadOnly Property TableMappings() As ITableMappingCollection Implements IDataAdapter.TableMappings
        Get
            Return New DataTableMappingCollection
        End Get
    End Property
    ' FillSchema is not implemented in deklarit dataproviders.
    Public Overridable Function FillSchema(ByVal dataSet As DataSet, ByVal schemaType As SchemaType) As DataTable() Implements IDataAdapter.FillSchema
        ' Returns the dataset's existing DataTable objects without querying the database. For a
        ' dataset with no tables the upper bound is 0 - 1 = -1, which gives an empty array.
        Dim dataTablesCopies(dataSet.Tables.Count - 1) As DataTable
        dataSet.Tables.CopyTo(dataTablesCopies, 0)
        Return dataTablesCopies
    End Function

    ''' <summary>
    ''' Reads AssetID from the record and converts it with CLng (an Int32 value of 5 becomes 5L),
    ''' then loads that single asset or throws when no such asset exists.
    ''' </summary>
    Public Overridable Overloads Function Fill(ByVal dataSet As eaAssetDataSet, ByVal dataRecord As IDataRecord) As Integer
        Return Fill(dataSet, CLng(dataRecord("AssetID")))
    End Function

    ''' <summary>
    ''' Same as the IDataRecord overload, but takes the key from a DataRow column named AssetID.
    ''' </summary>
    Public Overridable Overloads Function Fill(ByVal dataSet As eaAssetDataSet, ByVal dataRecord As System.Data.DataRow) As Integer
        Return Fill(dataSet, CLng(dataRecord("AssetID")))
    End Function

    ''' <summary>
    ''' Key-based load in which a missing row is an error, unlike FillByAssetID. The message is the
    ''' shared 'inex' resource formatted with the table's display name from the Tables resource.
    ''' Returns 0 on success instead of a row count.
    ''' </summary>
    Public Overridable Overloads Function Fill(ByVal dataSet As eaAssetDataSet, ByVal assetID As Long) As Integer Implements IeaAssetDataAdapter.Fill
        If Not (FillByAssetID(dataSet, assetID)) Then
            Throw New eaAssetNotFoundException(String.Format(CultureInfo.InvariantCulture, resourceManager.GetString("inex"), resourceManagerTables.GetString("eaAsset")))
        End If
        Return 0
    End Function

    ''' <summary>
    ''' With fill parameters present, loads the single asset named by the first parameter: a Value
    ''' of 17 gives the text '17', which parses to key 17. Otherwise loads the whole table ordered
    ''' by AssetID, and maxRows -1 means no row limit.
    ''' </summary>
    Public Overridable Overloads Function Fill(ByVal dataSet As eaAssetDataSet) As Integer Implements IeaAssetDataAdapter.Fill
        If Not fillDataParameters Is Nothing Then
            Fill(dataSet, Long.Parse(fillDataParameters(0).Value.ToString))
        Else
            Try
                InitializeMembers()
                connDefault = dsDefault.GetReadWriteConnection(Me.daCurrentTransaction)
                eaAssetSet = dataSet
                ' Rows are added through the typed table. AcceptChanges then marks them Unchanged,
                ' so a later Update does not send them back as inserts.
                LoadChildEaasset(0, -1)
                dataSet.AcceptChanges()
            Finally
                Cleanup()
            End Try
        End If
        Return 0
    End Function

    ''' <summary>
    ''' Puts the key in a detached new row because ScanByAssetID reads its parameter from
    ''' roweaAsset. If a match is found, that same row object is filled from the reader and becomes
    ''' the first row added to the table.
    ''' </summary>
    Public Overridable Function FillByAssetID(ByVal dataSet As eaAssetDataSet, ByVal assetID As Long) As Boolean Implements IeaAssetDataAdapter.FillByAssetID
        InitializeMembers()
        connDefault = dsDefault.GetReadWriteConnection(Me.daCurrentTransaction)
        eaAssetSet = dataSet
        roweaAsset = eaAssetSet.eaAsset.NeweaAssetRow
        roweaAsset.AssetID = assetID
        Try
            LoadByAssetID(0, -1)
            dataSet.AcceptChanges()
        Finally
            Cleanup()
        End Try
        ' RcdFound54 is 1 once a row has been loaded, so an absent key yields False here rather
        ' than an exception.
        If RcdFound54 = 0 Then Return False Else Return True
    End Function

    ''' <summary>
    ''' Loads every asset of one asset type, carrying the key in a detached row as FillByAssetID
    ''' does. Returns 0 rather than the number of rows loaded.
    ''' </summary>
    Public Overridable Function FillByAssetTypeID(ByVal dataSet As eaAssetDataSet, ByVal assetTypeID As Long) As Integer Implements IeaAssetDataAdapter.FillByAssetTypeID
        InitializeMembers()
        connDefault = dsDefault.GetReadWriteConnection(Me.daCurrentTransaction)
        eaAssetSet = dataSet
        roweaAsset = eaAssetSet.eaAsset.NeweaAssetRow
        roweaAsset.AssetTypeID = assetTypeID
        Try
            LoadByAssetTypeID(0, -1)
            dataSet.AcceptChanges()
        Finally
            Cleanup()
        End Try
        Return 0
    End Function

    ''' <summary>
    ''' Page variant: rows are numbered in AssetID order. With startRow 20 and maxRows 10, rows 21
    ''' to 30 are loaded. With startRow 0 a SELECT TOP is used instead, and a negative maxRows loads
    ''' every match.
    ''' </summary>
    Public Overridable Function FillPageByAssetTypeID(ByVal dataSet As eaAssetDataSet, ByVal assetTypeID As Long, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer Implements IeaAssetDataAdapter.FillPageByAssetTypeID
        InitializeMembers()
        connDefault = dsDefault.GetReadWriteConnection(Me.daCurrentTransaction)
        eaAssetSet = dataSet
        roweaAsset = eaAssetSet.eaAsset.NeweaAssetRow
        roweaAsset.AssetTypeID = assetTypeID
        Try
            LoadByAssetTypeID(startRow, maxRows)
            dataSet.AcceptChanges()
        Finally
            Cleanup()
        End Try
        Return 0
    End Function

    ''' <summary>
    ''' Counts rows without loading them. Cleanup in Finally disposes the data store even when the
    ''' query fails.
    ''' </summary>
    Public Overridable Function GetRecordCountByAssetTypeID(ByVal assetTypeID As Long) As Integer Implements IeaAssetDataAdapter.GetRecordCountByAssetTypeID
        Try
            InitializeMembers()
            Return GetInternalRecordCountByAssetTypeID(assetTypeID)
        Finally
            Cleanup()
        End Try
    End Function

    ''' <summary>
    ''' Runs COUNT(*) with the NOLOCK hint, so the count does not wait on locks held by other
    ''' transactions. A NULL result is read as 0.
    ''' </summary>
    Private Function GetInternalRecordCountByAssetTypeID(ByVal assetTypeID As Long) As Integer
        connDefault = dsDefault.GetReadWriteConnection(Me.daCurrentTransaction)
        cmeaAssetSelect1 = connDefault.GetCommand("SELECT COUNT(*) FROM [eaAsset] WITH (NOLOCK) WHERE [AssetTypeID] = @AssetTypeID ", False)
        ' Parameters are added only when the command has none. A command that GetCommand hands
        ' back with its list already built keeps that list, and only the value is set.
        If cmeaAssetSelect1.IDbCommand.Parameters.Count = 0 Then cmeaAssetSelect1.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@AssetTypeID", DbType.Int64))
        cmeaAssetSelect1.SetParameter(0, assetTypeID)
        eaAssetSelect1 = cmeaAssetSelect1.FetchData
        ' GetInt32 matches COUNT(*), which SQL Server returns as int.
        If eaAssetSelect1.IsDBNull(0) Then recordCount = 0 Else recordCount = eaAssetSelect1.GetInt32(0)
        eaAssetSelect1.Close()
        Return recordCount
    End Function

    ''' <summary>
    ''' Loads the assets that reference one maintenance record. As in the other FillBy methods, the
    ''' rows are accepted afterwards so they read as Unchanged.
    ''' </summary>
    Public Overridable Function FillByMaintenanceID(ByVal dataSet As eaAssetDataSet, ByVal maintenanceID As Long) As Integer Implements IeaAssetDataAdapter.FillByMaintenanceID
        InitializeMembers()
        connDefault = dsDefault.GetReadWriteConnection(Me.daCurrentTransaction)
        eaAssetSet = dataSet
        roweaAsset = eaAssetSet.eaAsset.NeweaAssetRow
        roweaAsset.MaintenanceID = maintenanceID
        Try
            LoadByMaintenanceID(0, -1)
            dataSet.AcceptChanges()
        Finally
            Cleanup()
        End Try
        Return 0
    End Function

    ''' <summary>
    ''' Paged form of FillByMaintenanceID. startRow and maxRows map to row numbers as in
    ''' FillPageByAssetTypeID.
    ''' </summary>
    Public Overridable Function FillPageByMaintenanceID(ByVal dataSet As eaAssetDataSet, ByVal maintenanceID As Long, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer Implements IeaAssetDataAdapter.FillPageByMaintenanceID
        InitializeMembers()
        connDefault = dsDefault.GetReadWriteConnection(Me.daCurrentTransaction)
        eaAssetSet = dataSet
        roweaAsset = eaAssetSet.eaAsset.NeweaAssetRow
        roweaAsset.MaintenanceID = maintenanceID
        Try
            LoadByMaintenanceID(startRow, maxRows)
            dataSet.AcceptChanges()
        Finally
            Cleanup()
        End Try
        Return 0
    End Function

    ''' <summary>
    ''' Count of assets for one MaintenanceID, with the data store disposed in Finally.
    ''' </summary>
    Public Overridable Function GetRecordCountByMaintenanceID(ByVal maintenanceID As Long) As Integer Implements IeaAssetDataAdapter.GetRecordCountByMaintenanceID
        Try
            InitializeMembers()
            Return GetInternalRecordCountByMaintenanceID(maintenanceID)
        Finally
            Cleanup()
        End Try
    End Function

    Private Function GetInternalRecordCountByMaintenanceID(ByVal maintenanceID As Long) As Integer
        connDefault = dsDefault.GetReadWriteConnection(Me.daCurrentTransaction)
        ' Same COUNT(*) shape as the asset-type count, filtered on MaintenanceID.
        cmeaAssetSelect2 = connDefault.GetCommand("SELECT COUNT(*) FROM [eaAsset] WITH (NOLOCK) WHERE [MaintenanceID] = @MaintenanceID ", False)
        If cmeaAssetSelect2.IDbCommand.Parameters.Count = 0 Then cmeaAssetSelect2.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@MaintenanceID", DbType.Int64))
        cmeaAssetSelect2.SetParameter(0, maintenanceID)
        eaAssetSelect2 = cmeaAssetSelect2.FetchData
        If eaAssetSelect2.IsDBNull(0) Then recordCount = 0 Else recordCount = eaAssetSelect2.GetInt32(0)
        eaAssetSelect2.Close()
        Return recordCount
    End Function

    ''' <summary>
    ''' Loads the assets in one condition; the ConditionID travels to ScanByConditionID in the
    ''' detached roweaAsset.
    ''' </summary>
    Public Overridable Function FillByConditionID(ByVal dataSet As eaAssetDataSet, ByVal conditionID As Long) As Integer Implements IeaAssetDataAdapter.FillByConditionID
        InitializeMembers()
        connDefault = dsDefault.GetReadWriteConnection(Me.daCurrentTransaction)
        eaAssetSet = dataSet
        roweaAsset = eaAssetSet.eaAsset.NeweaAssetRow
        roweaAsset.ConditionID = conditionID
        Try
            LoadByConditionID(0, -1)
            dataSet.AcceptChanges()
        Finally
            Cleanup()
        End Try
        Return 0
    End Function

    ''' <summary>
    ''' Paged form of FillByConditionID. With startRow 0 and maxRows 25, this becomes SELECT TOP 25
    ''' ordered by AssetID.
    ''' </summary>
    Public Overridable Function FillPageByConditionID(ByVal dataSet As eaAssetDataSet, ByVal conditionID As Long, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer Implements IeaAssetDataAdapter.FillPageByConditionID
        InitializeMembers()
        connDefault = dsDefault.GetReadWriteConnection(Me.daCurrentTransaction)
        eaAssetSet = dataSet
        roweaAsset = eaAssetSet.eaAsset.NeweaAssetRow
        roweaAsset.ConditionID = conditionID
        Try
            LoadByConditionID(startRow, maxRows)
            dataSet.AcceptChanges()
        Finally
            Cleanup()
        End Try
        Return 0
    End Function

    ''' <summary>
    ''' Count of assets with one ConditionID, returning 0 when the count comes back NULL.
    ''' </summary>
    Public Overridable Function GetRecordCountByConditionID(ByVal conditionID As Long) As Integer Implements IeaAssetDataAdapter.GetRecordCountByConditionID
        Try
            InitializeMembers()
            Return GetInternalRecordCountByConditionID(conditionID)
        Finally
            Cleanup()
        End Try
    End Function

    Private Function GetInternalRecordCountByConditionID(ByVal conditionID As Long) As Integer
        connDefault = dsDefault.GetReadWriteConnection(Me.daCurrentTransaction)
        cmeaAssetSelect3 = connDefault.GetCommand("SELECT COUNT(*) FROM [eaAsset] WITH (NOLOCK) WHERE [ConditionID] = @ConditionID ", False)
        If cmeaAssetSelect3.IDbCommand.Parameters.Count = 0 Then cmeaAssetSelect3.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@ConditionID", DbType.Int64))
        cmeaAssetSelect3.SetParameter(0, conditionID)
        eaAssetSelect3 = cmeaAssetSelect3.FetchData
        If eaAssetSelect3.IsDBNull(0) Then recordCount = 0 Else recordCount = eaAssetSelect3.GetInt32(0)
        eaAssetSelect3.Close()
        Return recordCount
    End Function

    Public Overridable Function FillByDepartmentID(ByVal dataSet As eaAssetDataSet, ByVal departmentID As Long) As Integer Implements IeaAssetDataAdapter.FillByDepartmentID
        InitializeMembers()
        connDefault = dsDefault.GetReadWriteConnection(Me.daCurrentTransaction)
        eaAssetSet = dataSet
        roweaAsset = eaAssetSet.eaAsset.NeweaAssetRow
        roweaAsset.DepartmentID = departmentID
        Try
            LoadByDepartmentID(0, -1)
            dataSet.AcceptChanges()
        Finally
            Cleanup()
        End Try
        Return 0
    End Function

    ''' <summary>
    ''' Paged form of FillByDepartmentID. With startRow 5 and maxRows 5, rows 6 to 10 are loaded.
    ''' </summary>
    Public Overridable Function FillPageByDepartmentID(ByVal dataSet As eaAssetDataSet, ByVal departmentID As Long, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer Implements IeaAssetDataAdapter.FillPageByDepartmentID
        InitializeMembers()
        connDefault = dsDefault.GetReadWriteConnection(Me.daCurrentTransaction)
        eaAssetSet = dataSet
        roweaAsset = eaAssetSet.eaAsset.NeweaAssetRow
        roweaAsset.DepartmentID = departmentID
        Try
            LoadByDepartmentID(startRow, maxRows)
            dataSet.AcceptChanges()
        Finally
            Cleanup()
        End Try
        Return 0
    End Function

    ''' <summary>
    ''' Count of assets in one department, read with NOLOCK like the other counts.
    ''' </summary>
    Public Overridable Function GetRecordCountByDepartmentID(ByVal departmentID As Long) As Integer Implements IeaAssetDataAdapter.GetRecordCountByDepartmentID
        Try
            InitializeMembers()
            Return GetInternalRecordCountByDepartmentID(departmentID)
        Finally
            Cleanup()
        End Try
    End Function

    Private Function GetInternalRecordCountByDepartmentID(ByVal departmentID As Long) As Integer
        connDefault = dsDefault.GetReadWriteConnection(Me.daCurrentTransaction)
        cmeaAssetSelect4 = connDefault.GetCommand("SELECT COUNT(*) FROM [eaAsset] WITH (NOLOCK) WHERE [DepartmentID] = @DepartmentID ", False)
        If cmeaAssetSelect4.IDbCommand.Parameters.Count = 0 Then cmeaAssetSelect4.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@DepartmentID", DbType.Int64))
        cmeaAssetSelect4.SetParameter(0, departmentID)
        eaAssetSelect4 = cmeaAssetSelect4.FetchData
        If eaAssetSelect4.IsDBNull(0) Then recordCount = 0 Else recordCount = eaAssetSelect4.GetInt32(0)
        eaAssetSelect4.Close()
        Return recordCount
    End Function

    ''' <summary>
    ''' Loads the assets at one location. Because every scan joins eaLocation, no rows come back
    ''' when that location row is missing.
    ''' </summary>
    Public Overridable Function FillByLocationID(ByVal dataSet As eaAssetDataSet, ByVal locationID As Long) As Integer Implements IeaAssetDataAdapter.FillByLocationID
        InitializeMembers()
        connDefault = dsDefault.GetReadWriteConnection(Me.daCurrentTransaction)
        eaAssetSet = dataSet
        roweaAsset = eaAssetSet.eaAsset.NeweaAssetRow
        roweaAsset.LocationID = locationID
        Try
            LoadByLocationID(0, -1)
            dataSet.AcceptChanges()
        Finally
            Cleanup()
        End Try
        Return 0
    End Function

    ''' <summary>
    ''' Paged form of FillByLocationID, using the same row-number rules as the other page methods.
    ''' </summary>
    Public Overridable Function FillPageByLocationID(ByVal dataSet As eaAssetDataSet, ByVal locationID As Long, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer Implements IeaAssetDataAdapter.FillPageByLocationID
        InitializeMembers()
        connDefault = dsDefault.GetReadWriteConnection(Me.daCurrentTransaction)
        eaAssetSet = dataSet
        roweaAsset = eaAssetSet.eaAsset.NeweaAssetRow
        roweaAsset.LocationID = locationID
        Try
            LoadByLocationID(startRow, maxRows)
            dataSet.AcceptChanges()
        Finally
            Cleanup()
        End Try
        Return 0
    End Function

    ''' <summary>
    ''' Count of assets with one LocationID. Unlike the location scan, this count does not join
    ''' eaLocation.
    ''' </summary>
    Public Overridable Function GetRecordCountByLocationID(ByVal locationID As Long) As Integer Implements IeaAssetDataAdapter.GetRecordCountByLocationID
        Try
            InitializeMembers()
            Return GetInternalRecordCountByLocationID(locationID)
        Finally
            Cleanup()
        End Try
    End Function

    Private Function GetInternalRecordCountByLocationID(ByVal locationID As Long) As Integer
        connDefault = dsDefault.GetReadWriteConnection(Me.daCurrentTransaction)
        cmeaAssetSelect5 = connDefault.GetCommand("SELECT COUNT(*) FROM [eaAsset] WITH (NOLOCK) WHERE [LocationID] = @LocationID ", False)
        If cmeaAssetSelect5.IDbCommand.Parameters.Count = 0 Then cmeaAssetSelect5.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@LocationID", DbType.Int64))
        cmeaAssetSelect5.SetParameter(0, locationID)
        eaAssetSelect5 = cmeaAssetSelect5.FetchData
        If eaAssetSelect5.IsDBNull(0) Then recordCount = 0 Else recordCount = eaAssetSelect5.GetInt32(0)
        eaAssetSelect5.Close()
        Return recordCount
    End Function

    ''' <summary>
    ''' IDataAdapter entry point. A typed dataset is filled directly. Any other DataSet gets a fresh
    ''' eaAssetDataSet loaded with the whole table, which is then merged into it.
    ''' </summary>
    Public Overridable Overloads Function Fill(ByVal dataSet As DataSet) As Integer _
        Implements IeaAssetDataAdapter.Fill, IDataAdapter.Fill
        eaAssetSet = TryCast(dataSet, eaAssetDataSet)
        If Not eaAssetSet Is Nothing Then
            ' Binds to the eaAssetDataSet overload because the field's static type is the typed
            ' dataset.
            Return Fill(eaAssetSet)
        Else
            eaAssetSet = New eaAssetDataSet
            Fill(eaAssetSet)
            dataSet.Merge(eaAssetSet)
            Return 0
        End If
    End Function

    ''' <summary>
    ''' Loads one page of the whole table. LoadChildEaasset creates the first empty row itself,
    ''' because no filter key is needed.
    ''' </summary>
    Public Overridable Function FillPage(ByVal dataSet As eaAssetDataSet, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer Implements IeaAssetDataAdapter.FillPage
        InitializeMembers()
        connDefault = dsDefault.GetReadWriteConnection(Me.daCurrentTransaction)
        eaAssetSet = dataSet
        Try
            LoadChildEaasset(startRow, maxRows)
            dataSet.AcceptChanges()
        Finally
            Cleanup()
        End Try
        Return 0
    End Function

    ''' <summary>
    ''' Counts every asset in the table, including rows whose location is missing, since this count
    ''' has no join.
    ''' </summary>
    Public Overridable Function GetRecordCount() As Integer Implements IeaAssetDataAdapter.GetRecordCount
        Try
            InitializeMembers()
            Return GetInternalRecordCount()
        Finally
            Cleanup()
        End Try
    End Function

    Private Function GetInternalRecordCount() As Integer
        connDefault = dsDefault.GetReadWriteConnection(Me.daCurrentTransaction)
        cmeaAssetSelect6 = connDefault.GetCommand("SELECT COUNT(*) FROM [eaAsset] WITH (NOLOCK) ", False)
        eaAssetSelect6 = cmeaAssetSelect6.FetchData
        If eaAssetSelect6.IsDBNull(0) Then recordCount = 0 Else recordCount = eaAssetSelect6.GetInt32(0)
        eaAssetSelect6.Close()
        Return recordCount
    End Function

    ''' <summary>
    ''' On first call, creates a single Int64 parameter named AssetID through the SqlClient factory;
    ''' later calls return the same array. Setting its Value switches the parameterless Fill to a
    ''' single-asset load.
    ''' </summary>
    Public Overridable Function GetFillParameters() As IDataParameter() Implements IDataAdapter.GetFillParameters
        If fillDataParameters Is Nothing Then
            Dim dbFactory As DbProviderFactory = DbProviderFactories.GetFactory("System.Data.SqlClient")
            Dim param As System.Data.Common.DbParameter = dbFactory.CreateParameter
            param.ParameterName = "AssetID"
            param.DbType = DbType.Int64
            Me.fillDataParameters = New DbParameter() {param}
        End If
        Return fillDataParameters
    End Function

#End Region
#Region "Update Methods"

    ''' <summary>
    ''' Writes back the changed rows inside one transaction, so either every row is committed or
    ''' none is. A DataSet that is not an eaAssetDataSet makes CType throw InvalidCastException
    ''' before the Try. Nothing reaches the Else branch, which disposes the store and throws
    ''' ArgumentException.
    ''' </summary>
    Public Overridable Overloads Function Update(ByVal dataSet As DataSet) As Integer _
        Implements IeaAssetDataAdapter.Update, IDataAdapter.Update
        InitializeMembers()
        eaAssetSet = CType(dataSet, eaAssetDataSet)
        connDefault = dsDefault.GetReadWriteConnection(Me.daCurrentTransaction)
        If Not eaAssetSet Is Nothing Then
            Try
                connDefault.BeginTransaction()
                ' Deleted rows are still enumerated, and the row's state picks the action: Added
                ' rows are inserted, rows flagged by ReadRowEaasset as Deleted are deleted, and
                ' all other changed rows are updated.
                For Each currentRow As eaAssetDataSet.eaAssetRow In eaAssetSet.eaAsset
                    Me.roweaAsset = currentRow
                    If Helpers.IsRowChanged(Me.roweaAsset) Then
                        ' Must run before the action, so that Gx_mode, the captured originals and
                        ' _Gxremove all describe this row and not the previous one.
                        ReadRowEaasset()
                        If roweaAsset.RowState = DataRowState.Added Then
                            InsertEaasset()
                        Else
                            If _Gxremove Then
                                Delete()
                            Else
                                UpdateEaasset()
                            End If
                        End If
                    End If
                Next
                ' AcceptChanges runs only after every row succeeded, just after the commit.
                ' After a rollback the rows keep their Added, Modified and Deleted states and
                ' can be sent again.
                connDefault.Commit()
                dataSet.AcceptChanges()
            Catch Ex As Exception
                ' Any failure, including the concurrency, lock and integrity exceptions, undoes
                ' the statements already run for earlier rows in this call.
                connDefault.Rollback()
                Throw Ex ' If an update exception was thrown by a corrective code, the transaction should be rolled back.
            Finally
                Cleanup()
            End Try
        Else
            Cleanup()
            Throw New ArgumentException(resourceManager.GetString("nulldset"))
        End If
        Return 0
    End Function

    ''' <summary>
    ''' Adds the filled roweaAsset to the table. The field must then be replaced before the next row
    ''' is read, which LoadDataEaasset does through CreateNewRowEaasset.
    ''' </summary>
    Private Sub LoadRowEaasset()
        AddRowEaasset()
    End Sub

    ''' <summary>
    ''' Prepares one changed row for writing: sets Gx_mode, normalizes its date columns, captures
    ''' the original values and, for deletions, swaps in a readable copy.
    ''' </summary>
    Private Sub ReadRowEaasset()
        Gx_mode = Utils.Mode.FromRowState(roweaAsset.RowState)
        ' Fix date precision
        If roweaAsset.RowState <> DataRowState.Deleted Then
            roweaAsset("AssetUserDefined11") = DateTimeUtil.ResetTimeObject(roweaAsset("AssetUserDefined11"))
            roweaAsset("AssetUserDefined12") = DateTimeUtil.ResetTimeObject(roweaAsset("AssetUserDefined12"))
            roweaAsset("AssetUserDefined13") = DateTimeUtil.ResetTimeObject(roweaAsset("AssetUserDefined13"))
            roweaAsset("AssetUserDefined14") = DateTimeUtil.ResetTimeObject(roweaAsset("AssetUserDefined14"))
            roweaAsset("AssetUserDefined15") = DateTimeUtil.ResetTimeObject(roweaAsset("AssetUserDefined15"))
            roweaAsset("AssetDueBackDate") = DateTimeUtil.ResetTimeObject(roweaAsset("AssetDueBackDate"))
            roweaAsset("AssetNextMaintenance") = DateTimeUtil.ResetTimeObject(roweaAsset("AssetNextMaintenance"))
        End If

        ' Added rows have no Original version, so their current values stand in. InsertEaasset
        ' skips the concurrency comparison anyway.
        If Not (roweaAsset.RowState = DataRowState.Added) Then
            m__AssetSerialNoOriginal = roweaAsset("AssetSerialNo", DataRowVersion.Original)
            m__AssetAdditionalInfoOriginal = roweaAsset("AssetAdditionalInfo", DataRowVersion.Original)
            m__AssetUserDefined1Original = roweaAsset("AssetUserDefined1", DataRowVersion.Original)
            m__AssetUserDefined3Original = roweaAsset("AssetUserDefined3", DataRowVersion.Original)
            m__AssetUserDefined2Original = roweaAsset("AssetUserDefined2", DataRowVersion.Original)
            m__AssetUserDefined4Original = roweaAsset("AssetUserDefined4", DataRowVersion.Original)
            m__AssetUserDefined5Original = roweaAsset("AssetUserDefined5", DataRowVersion.Original)
            m__AssetUserDefined6Original = roweaAsset("AssetUserDefined6", DataRowVersion.Original)
            m__AssetUserDefined7Original = roweaAsset("AssetUserDefined7", DataRowVersion.Original)
            m__AssetUserDefined8Original = roweaAsset("AssetUserDefined8", DataRowVersion.Original)
            m__AssetUserDefined9Original = roweaAsset("AssetUserDefined9", DataRowVersion.Original)
            m__AssetUserDefined10Original = roweaAsset("AssetUserDefined10", DataRowVersion.Original)
            m__AssetUserDefined11Original = roweaAsset("AssetUserDefined11", DataRowVersion.Original)
            m__AssetUserDefined12Original = roweaAsset("AssetUserDefined12", DataRowVersion.Original)
            m__AssetUserDefined13Original = roweaAsset("AssetUserDefined13", DataRowVersion.Original)
            m__AssetUserDefined14Original = roweaAsset("AssetUserDefined14", DataRowVersion.Original)
            m__AssetUserDefined15Original = roweaAsset("AssetUserDefined15", DataRowVersion.Original)
            m__AssetNoOriginal = roweaAsset("AssetNo", DataRowVersion.Original)
            m__AssetIsDisposedOriginal = roweaAsset("AssetIsDisposed", DataRowVersion.Original)
            m__AssetPictureOriginal = roweaAsset("AssetPicture", DataRowVersion.Original)
            m__AssetIsMaintainedOriginal = roweaAsset("AssetIsMaintained", DataRowVersion.Original)
            m__AssetDueBackDateOriginal = roweaAsset("AssetDueBackDate", DataRowVersion.Original)
            m__AssetIsCheckedOutOriginal = roweaAsset("AssetIsCheckedOut", DataRowVersion.Original)
            m__AssetNextMaintenanceOriginal = roweaAsset("AssetNextMaintenance", DataRowVersion.Original)
            m__LocationIDOriginal = roweaAsset("LocationID", DataRowVersion.Original)
            m__DepartmentIDOriginal = roweaAsset("DepartmentID", DataRowVersion.Original)
            m__ConditionIDOriginal = roweaAsset("ConditionID", DataRowVersion.Original)
            m__MaintenanceIDOriginal = roweaAsset("MaintenanceID", DataRowVersion.Original)
            m__AssetTypeIDOriginal = roweaAsset("AssetTypeID", DataRowVersion.Original)
        Else
            m__AssetSerialNoOriginal = roweaAsset("AssetSerialNo")
            m__AssetAdditionalInfoOriginal = roweaAsset("AssetAdditionalInfo")
            m__AssetUserDefined1Original = roweaAsset("AssetUserDefined1")
            m__AssetUserDefined3Original = roweaAsset("AssetUserDefined3")
            m__AssetUserDefined2Original = roweaAsset("AssetUserDefined2")
            m__AssetUserDefined4Original = roweaAsset("AssetUserDefined4")
            m__AssetUserDefined5Original = roweaAsset("AssetUserDefined5")
            m__AssetUserDefined6Original = roweaAsset("AssetUserDefined6")
            m__AssetUserDefined7Original = roweaAsset("AssetUserDefined7")
            m__AssetUserDefined8Original = roweaAsset("AssetUserDefined8")
            m__AssetUserDefined9Original = roweaAsset("AssetUserDefined9")
            m__AssetUserDefined10Original = roweaAsset("AssetUserDefined10")
            m__AssetUserDefined11Original = roweaAsset("AssetUserDefined11")
            m__AssetUserDefined12Original = roweaAsset("AssetUserDefined12")
            m__AssetUserDefined13Original = roweaAsset("AssetUserDefined13")
            m__AssetUserDefined14Original = roweaAsset("AssetUserDefined14")
            m__AssetUserDefined15Original = roweaAsset("AssetUserDefined15")
            m__AssetNoOriginal = roweaAsset("AssetNo")
            m__AssetIsDisposedOriginal = roweaAsset("AssetIsDisposed")
            m__AssetPictureOriginal = roweaAsset("AssetPicture")
            m__AssetIsMaintainedOriginal = roweaAsset("AssetIsMaintained")
            m__AssetDueBackDateOriginal = roweaAsset("AssetDueBackDate")
            m__AssetIsCheckedOutOriginal = roweaAsset("AssetIsCheckedOut")
            m__AssetNextMaintenanceOriginal = roweaAsset("AssetNextMaintenance")
            m__LocationIDOriginal = roweaAsset("LocationID")
            m__DepartmentIDOriginal = roweaAsset("DepartmentID")
            m__ConditionIDOriginal = roweaAsset("ConditionID")
            m__MaintenanceIDOriginal = roweaAsset("MaintenanceID")
            m__AssetTypeIDOriginal = roweaAsset("AssetTypeID")
        End If

        ' Read after the original values are captured, because the clone below replaces
        ' roweaAsset.
        _Gxremove = (roweaAsset.RowState = DataRowState.Deleted)
        ' With original values
        If _Gxremove Then
            ' Later steps need AssetID and LocationID, which a Deleted row only exposes through
            ' its original version, so they work on a copy built from the original values.
            roweaAsset = CType(DataSetUtil.CloneOriginalDataRow(roweaAsset), eaAssetDataSet.eaAssetRow)
        End If
    End Sub

    ''' <summary>
    ''' Fills SiteID from the asset's location. An unknown LocationID leaves SiteID unchanged
    ''' instead of raising an error.
    ''' </summary>
    Private Sub LoadEaasset()

        Dim cmdInternal As ReadWriteCommand
        Dim dr As System.Data.IDataReader
        cmdInternal = connDefault.GetCommand("SELECT [SiteID] FROM [eaLocation] WITH (NOLOCK) WHERE [LocationID] = @LocationID ", False)
        If cmdInternal.IDbCommand.Parameters.Count = 0 Then cmdInternal.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@LocationID", DbType.Int64))
        cmdInternal.SetParameter(0, roweaAsset("LocationID"))
        dr = cmdInternal.FetchData
        If cmdInternal.HasMoreRows Then
            roweaAsset("SiteID") = dsDefault.Db.GetInt64(dr, 0)
        End If
        dr.Close()
    End Sub

    ''' <summary>
    ''' Validates LocationID before an insert or update. A missing eaLocation row throws
    ''' eaLocationForeignKeyNotFoundException; otherwise SiteID is refreshed, so a changed
    ''' LocationID also changes the row's SiteID.
    ''' </summary>
    Private Sub CheckExtendedTableEaasset()

        Dim cmdInternal As ReadWriteCommand
        Dim dr As System.Data.IDataReader
        cmdInternal = connDefault.GetCommand("SELECT [SiteID] FROM [eaLocation] WITH (NOLOCK) WHERE [LocationID] = @LocationID ", False)
        If cmdInternal.IDbCommand.Parameters.Count = 0 Then cmdInternal.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@LocationID", DbType.Int64))
        cmdInternal.SetParameter(0, roweaAsset("LocationID"))
        dr = cmdInternal.FetchData
        If Not cmdInternal.HasMoreRows Then
            dr.Close()
            Throw New eaLocationForeignKeyNotFoundException(String.Format(CultureInfo.InvariantCulture, resourceManager.GetString("inex"), resourceManagerTables.GetString("eaLocation")))
        End If
        roweaAsset("SiteID") = dsDefault.Db.GetInt64(dr, 0)
        dr.Close()
    End Sub

    ''' <summary>
    ''' Called only after the database reported a foreign-key error, to name the failing reference.
    ''' It checks xDepartment, eaCondition, eaMaintenance and eaAssetType in that order and throws
    ''' for the first missing parent row.
    ''' </summary>
    Private Sub CheckIntegrityErrorsEaasset()

        Dim cmdInternal As ReadWriteCommand
        Dim dr As System.Data.IDataReader
        cmdInternal = connDefault.GetCommand("SELECT [DepartmentID] FROM [xDepartment] WITH (NOLOCK) WHERE [DepartmentID] = @DepartmentID ", False)
        If cmdInternal.IDbCommand.Parameters.Count = 0 Then cmdInternal.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@DepartmentID", DbType.Int64))
        cmdInternal.SetParameter(0, roweaAsset("DepartmentID"))
        dr = cmdInternal.FetchData
        If Not cmdInternal.HasMoreRows Then
            dr.Close()
            Throw New xDepartmentForeignKeyNotFoundException(String.Format(CultureInfo.InvariantCulture, resourceManager.GetString("inex"), resourceManagerTables.GetString("xDepartment")))
        End If
        dr.Close()
        cmdInternal = connDefault.GetCommand("SELECT [ConditionID] FROM [eaCondition] WITH (NOLOCK) WHERE [ConditionID] = @ConditionID ", False)
        If cmdInternal.IDbCommand.Parameters.Count = 0 Then cmdInternal.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@ConditionID", DbType.Int64))
        cmdInternal.SetParameter(0, roweaAsset("ConditionID"))
        dr = cmdInternal.FetchData
        If Not cmdInternal.HasMoreRows Then
            dr.Close()
            Throw New eaConditionForeignKeyNotFoundException(String.Format(CultureInfo.InvariantCulture, resourceManager.GetString("inex"), resourceManagerTables.GetString("eaCondition")))
        End If
        dr.Close()
        ' MaintenanceID is optional. A NULL skips the check, and a value of 0 that matches no
        ' eaMaintenance row is also accepted.
        If Not roweaAsset.IsMaintenanceIDNull Then
            cmdInternal = connDefault.GetCommand("SELECT [MaintenanceID] FROM [eaMaintenance] WITH (NOLOCK) WHERE [MaintenanceID] = @MaintenanceID ", False)
            If cmdInternal.IDbCommand.Parameters.Count = 0 Then cmdInternal.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@MaintenanceID", DbType.Int64))
            cmdInternal.SetParameter(0, roweaAsset("MaintenanceID"))
            dr = cmdInternal.FetchData
            If Not cmdInternal.HasMoreRows Then
                If Not 0 = roweaAsset.MaintenanceID Then
                    dr.Close()
                    Throw New eaMaintenanceForeignKeyNotFoundException(String.Format(CultureInfo.InvariantCulture, resourceManager.GetString("inex"), resourceManagerTables.GetString("eaMaintenance")))
                End If
            End If
            dr.Close()
        End If
        cmdInternal = connDefault.GetCommand("SELECT [AssetTypeID] FROM [eaAssetType] WITH (NOLOCK) WHERE [AssetTypeID] = @AssetTypeID ", False)
        If cmdInternal.IDbCommand.Parameters.Count = 0 Then cmdInternal.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@AssetTypeID", DbType.Int64))
        cmdInternal.SetParameter(0, roweaAsset("AssetTypeID"))
        dr = cmdInternal.FetchData
        If Not cmdInternal.HasMoreRows Then
            dr.Close()
            Throw New eaAssetTypeForeignKeyNotFoundException(String.Format(CultureInfo.InvariantCulture, resourceManager.GetString("inex"), resourceManagerTables.GetString("eaAssetType")))
        End If
        dr.Close()
        ' Reached when every checked parent exists. The name binds to the nested
        ' ForeignKeyNotFoundException class, and this method never returns normally.
        Throw New ForeignKeyNotFoundException(resourceManager.GetString("refinterror"))
    End Sub

    ''' <summary>
    ''' Reads one asset, by the key already in roweaAsset, into that row, and sets RcdFound54.
    ''' Reader indexes follow this query's own column list, where AssetPicture is 29 and SiteID is
    ''' absent; SiteID comes from LoadEaasset instead.
    ''' </summary>
    Private Sub GetByPrimaryKey()

        Dim cmdInternal As ReadWriteCommand
        Dim dr As System.Data.IDataReader
        cmdInternal = connDefault.GetCommand("SELECT [AssetID], [AssetSerialNo], [AssetAdditionalInfo], [AssetUserDefined1], [AssetUserDefined3], [AssetUserDefined2], [AssetUserDefined4], [AssetUserDefined5], [AssetUserDefined6], [AssetUserDefined7], [AssetUserDefined8], [AssetUserDefined9], [AssetUserDefined10], [AssetUserDefined11], [AssetUserDefined12], [AssetUserDefined13], [AssetUserDefined14], [AssetUserDefined15], [AssetNo], [AssetIsDisposed], [AssetIsMaintained], [AssetDueBackDate], [AssetIsCheckedOut], [AssetNextMaintenance], [LocationID], [DepartmentID], [ConditionID], [MaintenanceID], [AssetTypeID], [AssetPicture] FROM [eaAsset] WITH (NOLOCK) WHERE [AssetID] = @AssetID ", False)
        If cmdInternal.IDbCommand.Parameters.Count = 0 Then cmdInternal.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@AssetID", DbType.Int64))
        cmdInternal.SetParameter(0, roweaAsset("AssetID"))
        dr = cmdInternal.FetchData
        If cmdInternal.HasMoreRows Then
            RcdFound54 = 1
            roweaAsset("AssetID") = dsDefault.Db.GetInt64(dr, 0)
            roweaAsset("AssetSerialNo") = dsDefault.Db.GetString(dr, 1)
            roweaAsset("AssetAdditionalInfo") = dsDefault.Db.GetString(dr, 2)
            roweaAsset("AssetUserDefined1") = dsDefault.Db.GetString(dr, 3)
            roweaAsset("AssetUserDefined3") = dsDefault.Db.GetString(dr, 4)
            roweaAsset("AssetUserDefined2") = dsDefault.Db.GetString(dr, 5)
            roweaAsset("AssetUserDefined4") = dsDefault.Db.GetString(dr, 6)
            roweaAsset("AssetUserDefined5") = dsDefault.Db.GetString(dr, 7)
            roweaAsset("AssetUserDefined6") = dsDefault.Db.GetString(dr, 8)
            roweaAsset("AssetUserDefined7") = dsDefault.Db.GetInt32(dr, 9)
            roweaAsset("AssetUserDefined8") = dsDefault.Db.GetInt32(dr, 10)
            roweaAsset("AssetUserDefined9") = dsDefault.Db.GetInt32(dr, 11)
            roweaAsset("AssetUserDefined10") = dsDefault.Db.GetInt32(dr, 12)
            roweaAsset("AssetUserDefined11") = dsDefault.Db.GetDateTime(dr, 13)
            roweaAsset("AssetUserDefined12") = dsDefault.Db.GetDateTime(dr, 14)
            roweaAsset("AssetUserDefined13") = dsDefault.Db.GetDateTime(dr, 15)
            roweaAsset("AssetUserDefined14") = dsDefault.Db.GetDateTime(dr, 16)
            roweaAsset("AssetUserDefined15") = dsDefault.Db.GetDateTime(dr, 17)
            roweaAsset("AssetNo") = dsDefault.Db.GetString(dr, 18)
            roweaAsset("AssetIsDisposed") = dsDefault.Db.GetBoolean(dr, 19)
            roweaAsset("AssetIsMaintained") = dsDefault.Db.GetBoolean(dr, 20)
            roweaAsset("AssetDueBackDate") = dsDefault.Db.GetDateTime(dr, 21)
            roweaAsset("AssetIsCheckedOut") = dsDefault.Db.GetBoolean(dr, 22)
            roweaAsset("AssetNextMaintenance") = dsDefault.Db.GetDateTime(dr, 23)
            roweaAsset("LocationID") = dsDefault.Db.GetInt64(dr, 24)
            roweaAsset("DepartmentID") = dsDefault.Db.GetInt64(dr, 25)
            roweaAsset("ConditionID") = dsDefault.Db.GetInt64(dr, 26)
            roweaAsset("MaintenanceID") = dsDefault.Db.GetInt64(dr, 27)
            roweaAsset("AssetTypeID") = dsDefault.Db.GetInt64(dr, 28)
            roweaAsset("AssetPicture") = dsDefault.Db.GetBinary(dr, 29)
            ' Gx_mode is saved and restored so the SiteID lookup runs in Select mode without
            ' changing the mode of the row being processed.
            sMode54 = Gx_mode
            Gx_mode = StatementType.Select
            LoadEaasset()
            Gx_mode = sMode54
        Else
            RcdFound54 = 0
        End If
        dr.Close()
    End Sub

    ''' <summary>
    ''' Guards updates and deletes against changes made since the data was loaded. The UPDLOCK read
    ''' holds an update lock on the row until the transaction ends, so the row cannot change between
    ''' this check and the write.
    ''' </summary>
    Private Sub CheckOptimisticConcurrencyEaasset()

        Dim cmdInternal As ReadWriteCommand
        Dim dr As System.Data.IDataReader
        If Not (Gx_mode = StatementType.Insert) Then
            cmdInternal = connDefault.GetCommand("SELECT [AssetID], [AssetSerialNo], [AssetAdditionalInfo], [AssetUserDefined1], [AssetUserDefined3], [AssetUserDefined2], [AssetUserDefined4], [AssetUserDefined5], [AssetUserDefined6], [AssetUserDefined7], [AssetUserDefined8], [AssetUserDefined9], [AssetUserDefined10], [AssetUserDefined11], [AssetUserDefined12], [AssetUserDefined13], [AssetUserDefined14], [AssetUserDefined15], [AssetNo], [AssetIsDisposed], [AssetIsMaintained], [AssetDueBackDate], [AssetIsCheckedOut], [AssetNextMaintenance], [LocationID], [DepartmentID], [ConditionID], [MaintenanceID], [AssetTypeID], [AssetPicture] FROM [eaAsset] WITH (UPDLOCK) WHERE [AssetID] = @AssetID ", False)
            If cmdInternal.IDbCommand.Parameters.Count = 0 Then cmdInternal.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@AssetID", DbType.Int64))
            cmdInternal.SetParameter(0, roweaAsset("AssetID"))
            dr = cmdInternal.FetchData
            ' A row held by another transaction ends in eaAssetDataLockedException with the 'lock'
            ' message.
            If cmdInternal.Locked Then
                dr.Close()
                Throw New eaAssetDataLockedException(String.Format(CultureInfo.InvariantCulture, resourceManager.GetString("lock"), resourceManagerTables.GetString("eaAsset")))
            End If
            _Condition = False
            ' A row that no longer exists counts as changed, and OrElse stops before any column is
            ' read from the empty reader. Indexes follow this SELECT's column order: UserDefined3
            ' is at 4, ahead of UserDefined2 at 5.
            If (Not cmdInternal.HasMoreRows) OrElse (Not (StringUtil.ObjectStringEquals(m__AssetSerialNoOriginal, dsDefault.Db.GetString(dr, 1))) OrElse Not (StringUtil.ObjectStringEquals(m__AssetAdditionalInfoOriginal, dsDefault.Db.GetString(dr, 2))) OrElse Not (StringUtil.ObjectStringEquals(m__AssetUserDefined1Original, dsDefault.Db.GetString(dr, 3))) OrElse Not (StringUtil.ObjectStringEquals(m__AssetUserDefined3Original, dsDefault.Db.GetString(dr, 4))) OrElse Not (StringUtil.ObjectStringEquals(m__AssetUserDefined2Original, dsDefault.Db.GetString(dr, 5)))) Then
                _Condition = True
            End If
            ' Integer and Boolean originals are boxed values compared with Equals: an original of
            ' 7 (Int32) matches a read of 7 (Int32), but the new Object seeded by Initialize never
            ' matches.
            If _Condition OrElse Not (StringUtil.ObjectStringEquals(m__AssetUserDefined4Original, dsDefault.Db.GetString(dr, 6))) OrElse Not (StringUtil.ObjectStringEquals(m__AssetUserDefined5Original, dsDefault.Db.GetString(dr, 7))) OrElse Not (StringUtil.ObjectStringEquals(m__AssetUserDefined6Original, dsDefault.Db.GetString(dr, 8))) OrElse Not (m__AssetUserDefined7Original.Equals(dsDefault.Db.GetInt32(dr, 9))) OrElse Not (m__AssetUserDefined8Original.Equals(dsDefault.Db.GetInt32(dr, 10))) Then
                _Condition = True
            End If
            ' Date columns are compared through DateTimeUtil.ObjectDateEquals rather than Equals.
            If _Condition OrElse Not (m__AssetUserDefined9Original.Equals(dsDefault.Db.GetInt32(dr, 11))) OrElse Not (m__AssetUserDefined10Original.Equals(dsDefault.Db.GetInt32(dr, 12))) OrElse Not (DateTimeUtil.ObjectDateEquals(m__AssetUserDefined11Original, dsDefault.Db.GetDateTime(dr, 13))) OrElse Not (DateTimeUtil.ObjectDateEquals(m__AssetUserDefined12Original, dsDefault.Db.GetDateTime(dr, 14))) OrElse Not (DateTimeUtil.ObjectDateEquals(m__AssetUserDefined13Original, dsDefault.Db.GetDateTime(dr, 15))) Then
                _Condition = True
            End If
            ' The picture is compared through BlobUtil.IsEqual at reader index 29, within the same
            ' chain as the text and date columns.
            If _Condition OrElse Not (DateTimeUtil.ObjectDateEquals(m__AssetUserDefined14Original, dsDefault.Db.GetDateTime(dr, 16))) OrElse Not (DateTimeUtil.ObjectDateEquals(m__AssetUserDefined15Original, dsDefault.Db.GetDateTime(dr, 17))) OrElse Not (StringUtil.ObjectStringEquals(m__AssetNoOriginal, dsDefault.Db.GetString(dr, 18))) OrElse Not (m__AssetIsDisposedOriginal.Equals(dsDefault.Db.GetBoolean(dr, 19))) OrElse Not (BlobUtil.IsEqual(m__AssetPictureOriginal, dsDefault.Db.GetBinary(dr, 29))) Then
                _Condition = True
            End If
            If _Condition OrElse Not (m__AssetIsMaintainedOriginal.Equals(dsDefault.Db.GetBoolean(dr, 20))) OrElse Not (DateTimeUtil.ObjectDateEquals(m__AssetDueBackDateOriginal, dsDefault.Db.GetDateTime(dr, 21))) OrElse Not (m__AssetIsCheckedOutOriginal.Equals(dsDefault.Db.GetBoolean(dr, 22))) OrElse Not (DateTimeUtil.ObjectDateEquals(m__AssetNextMaintenanceOriginal, dsDefault.Db.GetDateTime(dr, 23))) OrElse Not (m__LocationIDOriginal.Equals(dsDefault.Db.GetInt64(dr, 24))) Then
                _Condition = True
            End If
            ' Any difference ends here. For example, if AssetNo was 'A-1' when loaded and is now
            ' 'A-2' in the table, eaAssetDataChangedException is thrown and Update rolls back.
            If _Condition OrElse Not (m__DepartmentIDOriginal.Equals(dsDefault.Db.GetInt64(dr, 25))) OrElse Not (m__ConditionIDOriginal.Equals(dsDefault.Db.GetInt64(dr, 26))) OrElse Not (m__MaintenanceIDOriginal.Equals(dsDefault.Db.GetInt64(dr, 27))) OrElse Not (m__AssetTypeIDOriginal.Equals(dsDefault.Db.GetInt64(dr, 28))) Then
                dr.Close()
                Throw New eaAssetDataChangedException(String.Format(CultureInfo.InvariantCulture, resourceManager.GetString("waschg"), resourceManagerTables.GetString("eaAsset")))
            End If
            dr.Close()
        End If
    End Sub

    ''' <summary>
    ''' Insert order: validate the location, raise eaAssetUpdating, run the INSERT, read back the
    ''' identity, then raise eaAssetUpdated. The concurrency call returns at once because Gx_mode is
    ''' Insert.
    ''' </summary>
    Private Sub InsertEaasset()

        Dim cmdInternal As ReadWriteCommand
        Dim dr As System.Data.IDataReader
        CheckOptimisticConcurrencyEaasset()
        CheckExtendedTableEaasset()
        AfterConfirmEaasset()
        ' AssetID is left out of the column list. The batch ends with SELECT SCOPE_IDENTITY(), so
        ' the new key comes back through the reader of this same command.
        cmdInternal = connDefault.GetCommand("INSERT INTO [eaAsset] ([AssetSerialNo], [AssetAdditionalInfo], [AssetUserDefined1], [AssetUserDefined3], [AssetUserDefined2], [AssetUserDefined4], [AssetUserDefined5], [AssetUserDefined6], [AssetUserDefined7], [AssetUserDefined8], [AssetUserDefined9], [AssetUserDefined10], [AssetUserDefined11], [AssetUserDefined12], [AssetUserDefined13], [AssetUserDefined14], [AssetUserDefined15], [AssetNo], [AssetIsDisposed], [AssetPicture], [AssetIsMaintained], [AssetDueBackDate], [AssetIsCheckedOut], [AssetNextMaintenance], [LocationID], [DepartmentID], [ConditionID], [MaintenanceID], [AssetTypeID]) VALUES (@AssetSerialNo, @AssetAdditionalInfo, @AssetUserDefined1, @AssetUserDefined3, @AssetUserDefined2, @AssetUserDefined4, @AssetUserDefined5, @AssetUserDefined6, @AssetUserDefined7, @AssetUserDefined8, @AssetUserDefined9, @AssetUserDefined10, @AssetUserDefined11, @AssetUserDefined12, @AssetUserDefined13, @AssetUserDefined14, @AssetUserDefined15, @AssetNo, @AssetIsDisposed, @AssetPicture, @AssetIsMaintained, @AssetDueBackDate, @AssetIsCheckedOut, @AssetNextMaintenance, @LocationID, @DepartmentID, @ConditionID, @MaintenanceID, @AssetTypeID); SELECT SCOPE_IDENTITY()", False)
        ' The Add order sets parameter positions 0 to 28, and these must match the SetParameter
        ' indexes below; AssetPicture sits at 19 here, unlike its position in the SELECT lists.
        If cmdInternal.IDbCommand.Parameters.Count = 0 Then
            cmdInternal.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@AssetSerialNo", DbType.String, 50))
            cmdInternal.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@AssetAdditionalInfo", DbType.String, 250))
            cmdInternal.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@AssetUserDefined1", DbType.String, 50))
            cmdInternal.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@AssetUserDefined3", DbType.String, 50))
            cmdInternal.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@AssetUserDefined2", DbType.String, 50))
            cmdInternal.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@AssetUserDefined4", DbType.String, 50))
            cmdInternal.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@AssetUserDefined5", DbType.String, 50))
            cmdInternal.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@AssetUserDefined6", DbType.String, 50))
            cmdInternal.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@AssetUserDefined7", DbType.Int32))
            cmdInternal.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@AssetUserDefined8", DbType.Int32))
            cmdInternal.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@AssetUserDefined9", DbType.Int32))
            cmdInternal.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@AssetUserDefined10", DbType.Int32))
            cmdInternal.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@AssetUserDefined11", DbType.Date))
            cmdInternal.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@AssetUserDefined12", DbType.Date))
            cmdInternal.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@AssetUserDefined13", DbType.Date))
            cmdInternal.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@AssetUserDefined14", DbType.Date))
            cmdInternal.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@AssetUserDefined15", DbType.Date))
            cmdInternal.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@AssetNo", DbType.String, 50))
            cmdInternal.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@AssetIsDisposed", DbType.Boolean))
            cmdInternal.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@AssetPicture", DbType.Binary))
            cmdInternal.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@AssetIsMaintained", DbType.Boolean))
            cmdInternal.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@AssetDueBackDate", DbType.Date))
            cmdInternal.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@AssetIsCheckedOut", DbType.Boolean))
            cmdInternal.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@AssetNextMaintenance", DbType.Date))
            cmdInternal.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@LocationID", DbType.Int64))
            cmdInternal.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@DepartmentID", DbType.Int64))
            cmdInternal.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@ConditionID", DbType.Int64))
            cmdInternal.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@MaintenanceID", DbType.Int64))
            cmdInternal.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@AssetTypeID", DbType.Int64))
        End If
        ' The ForeignKeyError and DupKey flags checked after FetchData correspond to these two
        ' masks.
        cmdInternal.ErrorMask = cmdInternal.ErrorMask Or ErrorMask.ForeignKey Or ErrorMask.DuplicateKey
        cmdInternal.SetParameter(0, roweaAsset("AssetSerialNo"))
        cmdInternal.SetParameter(1, roweaAsset("AssetAdditionalInfo"))
        cmdInternal.SetParameter(2, roweaAsset("AssetUserDefined1"))
        cmdInternal.SetParameter(3, roweaAsset("AssetUserDefined3"))
        cmdInternal.SetParameter(4, roweaAsset("AssetUserDefined2"))
        cmdInternal.SetParameter(5, roweaAsset("AssetUserDefined4"))
        cmdInternal.SetParameter(6, roweaAsset("AssetUserDefined5"))
        cmdInternal.SetParameter(7, roweaAsset("AssetUserDefined6"))
        cmdInternal.SetParameter(8, roweaAsset("AssetUserDefined7"))
        cmdInternal.SetParameter(9, roweaAsset("AssetUserDefined8"))
        cmdInternal.SetParameter(10, roweaAsset("AssetUserDefined9"))
        cmdInternal.SetParameter(11, roweaAsset("AssetUserDefined10"))
        cmdInternal.SetParameterDateObject(12, roweaAsset("AssetUserDefined11"))
        cmdInternal.SetParameterDateObject(13, roweaAsset("AssetUserDefined12"))
        cmdInternal.SetParameterDateObject(14, roweaAsset("AssetUserDefined13"))
        cmdInternal.SetParameterDateObject(15, roweaAsset("AssetUserDefined14"))
        cmdInternal.SetParameterDateObject(16, roweaAsset("AssetUserDefined15"))
        cmdInternal.SetParameter(17, roweaAsset("AssetNo"))
        cmdInternal.SetParameter(18, roweaAsset("AssetIsDisposed"))
        cmdInternal.SetParameter(19, roweaAsset("AssetPicture"))
        cmdInternal.SetParameter(20, roweaAsset("AssetIsMaintained"))
        cmdInternal.SetParameterDateObject(21, roweaAsset("AssetDueBackDate"))
        cmdInternal.SetParameter(22, roweaAsset("AssetIsCheckedOut"))
        cmdInternal.SetParameterDateObject(23, roweaAsset("AssetNextMaintenance"))
        cmdInternal.SetParameter(24, roweaAsset("LocationID"))
        cmdInternal.SetParameter(25, roweaAsset("DepartmentID"))
        cmdInternal.SetParameter(26, roweaAsset("ConditionID"))
        cmdInternal.SetParameter(27, roweaAsset("MaintenanceID"))
        cmdInternal.SetParameter(28, roweaAsset("AssetTypeID"))
        dr = cmdInternal.FetchData()
        If Not (cmdInternal.ForeignKeyError OrElse cmdInternal.DupKey) Then

            ' SCOPE_IDENTITY returns a decimal, so it is converted (42D becomes AssetID 42), and
            ' the row gets the key the database assigned.
            roweaAsset.AssetID = Convert.ToInt64(dr.GetDecimal(0))

            dr.Close()
        End If
        ' A duplicate key becomes a ConstraintException that names the table by its display name.
        If cmdInternal.DupKey Then
            dr.Close()
            Throw New ConstraintException(String.Format(CultureInfo.InvariantCulture, "Duplicate key in {0}", resourceManagerTables.GetString("eaAsset")))
        End If
        ' A foreign-key failure is passed to CheckIntegrityErrorsEaasset, which always throws, so
        ' the Updated event below is only raised after an insert that succeeded.
        If cmdInternal.ForeignKeyError Then
            dr.Close()
            CheckIntegrityErrorsEaasset()
        End If
        OneaAssetUpdated(New eaAssetEventArgs(roweaAsset, StatementType.Insert))
        EndLevelEaasset()

    End Sub

    ''' <summary>
    ''' Update order mirrors InsertEaasset, and adds the locked concurrency read, which runs because
    ''' Gx_mode is not Insert. AssetID is bound last, at position 29, for the WHERE clause.
    ''' </summary>
    Private Sub UpdateEaasset()

        Dim cmdInternal As ReadWriteCommand
        CheckOptimisticConcurrencyEaasset()
        CheckExtendedTableEaasset()
        AfterConfirmEaasset()
        cmdInternal = connDefault.GetCommand("UPDATE [eaAsset] SET [AssetSerialNo]=@AssetSerialNo, [AssetAdditionalInfo]=@AssetAdditionalInfo, [AssetUserDefined1]=@AssetUserDefined1, [AssetUserDefined3]=@AssetUserDefined3, [AssetUserDefined2]=@AssetUserDefined2, [AssetUserDefined4]=@AssetUserDefined4, [AssetUserDefined5]=@AssetUserDefined5, [AssetUserDefined6]=@AssetUserDefined6, [AssetUserDefined7]=@AssetUserDefined7, [AssetUserDefined8]=@AssetUserDefined8, [AssetUserDefined9]=@AssetUserDefined9, [AssetUserDefined10]=@AssetUserDefined10, [AssetUserDefined11]=@AssetUserDefined11, [AssetUserDefined12]=@AssetUserDefined12, [AssetUserDefined13]=@AssetUserDefined13, [AssetUserDefined14]=@AssetUserDefined14, [AssetUserDefined15]=@AssetUserDefined15, [AssetNo]=@AssetNo, [AssetIsDisposed]=@AssetIsDisposed, [AssetPicture]=@AssetPicture, [AssetIsMaintained]=@AssetIsMaintained, [AssetDueBackDate]=@AssetDueBackDate, [AssetIsCheckedOut]=@AssetIsCheckedOut, [AssetNextMaintenance]=@AssetNextMaintenance, [LocationID]=@LocationID, [DepartmentID]=@DepartmentID, [ConditionID]=@ConditionID, [MaintenanceID]=@MaintenanceID, [AssetTypeID]=@AssetTypeID  WHERE [AssetID] = @AssetID", False)
        If cmdInternal.IDbCommand.Parameters.Count = 0 Then
            cmdInternal.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@AssetSerialNo", DbType.String, 50))
            cmdInternal.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@AssetAdditionalInfo", DbType.String, 250))
            cmdInternal.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@AssetUserDefined1", DbType.String, 50))
            cmdInternal.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@AssetUserDefined3", DbType.String, 50))
            cmdInternal.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@AssetUserDefined2", DbType.String, 50))
            cmdInternal.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@AssetUserDefined4", DbType.String, 50))
            cmdInternal.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@AssetUserDefined5", DbType.String, 50))
            cmdInternal.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@AssetUserDefined6", DbType.String, 50))
            cmdInternal.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@AssetUserDefined7", DbType.Int32))
            cmdInternal.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@AssetUserDefined8", DbType.Int32))
            cmdInternal.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@AssetUserDefined9", DbType.Int32))
            cmdInternal.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@AssetUserDefined10", DbType.Int32))
            cmdInternal.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@AssetUserDefined11", DbType.Date))
            cmdInternal.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@AssetUserDefined12", DbType.Date))
            cmdInternal.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@AssetUserDefined13", DbType.Date))
            cmdInternal.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@AssetUserDefined14", DbType.Date))
            cmdInternal.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@AssetUserDefined15", DbType.Date))
            cmdInternal.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@AssetNo", DbType.String, 50))
            cmdInternal.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@AssetIsDisposed", DbType.Boolean))
            cmdInternal.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@AssetPicture", DbType.Binary))
            cmdInternal.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@AssetIsMaintained", DbType.Boolean))
            cmdInternal.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@AssetDueBackDate", DbType.Date))
            cmdInternal.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@AssetIsCheckedOut", DbType.Boolean))
            cmdInternal.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@AssetNextMaintenance", DbType.Date))
            cmdInternal.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@LocationID", DbType.Int64))
            cmdInternal.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@DepartmentID", DbType.Int64))
            cmdInternal.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@ConditionID", DbType.Int64))
            cmdInternal.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@MaintenanceID", DbType.Int64))
            cmdInternal.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@AssetTypeID", DbType.Int64))
            cmdInternal.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@AssetID", DbType.Int64))
        End If
        cmdInternal.ErrorMask = cmdInternal.ErrorMask Or ErrorMask.ForeignKey
        cmdInternal.SetParameter(0, roweaAsset("AssetSerialNo"))
        cmdInternal.SetParameter(1, roweaAsset("AssetAdditionalInfo"))
        cmdInternal.SetParameter(2, roweaAsset("AssetUserDefined1"))
        cmdInternal.SetParameter(3, roweaAsset("AssetUserDefined3"))
        cmdInternal.SetParameter(4, roweaAsset("AssetUserDefined2"))
        cmdInternal.SetParameter(5, roweaAsset("AssetUserDefined4"))
        cmdInternal.SetParameter(6, roweaAsset("AssetUserDefined5"))
        cmdInternal.SetParameter(7, roweaAsset("AssetUserDefined6"))
        cmdInternal.SetParameter(8, roweaAsset("AssetUserDefined7"))
        cmdInternal.SetParameter(9, roweaAsset("AssetUserDefined8"))
        cmdInternal.SetParameter(10, roweaAsset("AssetUserDefined9"))
        cmdInternal.SetParameter(11, roweaAsset("AssetUserDefined10"))
        cmdInternal.SetParameterDateObject(12, roweaAsset("AssetUserDefined11"))
        cmdInternal.SetParameterDateObject(13, roweaAsset("AssetUserDefined12"))
        cmdInternal.SetParameterDateObject(14, roweaAsset("AssetUserDefined13"))
        cmdInternal.SetParameterDateObject(15, roweaAsset("AssetUserDefined14"))
        cmdInternal.SetParameterDateObject(16, roweaAsset("AssetUserDefined15"))
        cmdInternal.SetParameter(17, roweaAsset("AssetNo"))
        cmdInternal.SetParameter(18, roweaAsset("AssetIsDisposed"))
        cmdInternal.SetParameter(19, roweaAsset("AssetPicture"))
        cmdInternal.SetParameter(20, roweaAsset("AssetIsMaintained"))
        cmdInternal.SetParameterDateObject(21, roweaAsset("AssetDueBackDate"))
        cmdInternal.SetParameter(22, roweaAsset("AssetIsCheckedOut"))
        cmdInternal.SetParameterDateObject(23, roweaAsset("AssetNextMaintenance"))
        cmdInternal.SetParameter(24, roweaAsset("LocationID"))
        cmdInternal.SetParameter(25, roweaAsset("DepartmentID"))
        cmdInternal.SetParameter(26, roweaAsset("ConditionID"))
        cmdInternal.SetParameter(27, roweaAsset("MaintenanceID"))
        cmdInternal.SetParameter(28, roweaAsset("AssetTypeID"))
        cmdInternal.SetParameter(29, roweaAsset("AssetID"))
        ' A row removed since loading has already been rejected by the concurrency check, which
        ' treats a missing row as changed.
        cmdInternal.ExecuteStmt()
        If cmdInternal.ForeignKeyError Then
            CheckIntegrityErrorsEaasset()
        End If
        OneaAssetUpdated(New eaAssetEventArgs(roweaAsset, StatementType.Update))
        EndLevelEaasset()
    End Sub

    ''' <summary>
    ''' Delete order: concurrency check, SiteID lookup, eaAssetUpdating, DELETE, then
    ''' eaAssetUpdated. roweaAsset is the copy made in ReadRowEaasset, so AssetID comes from the
    ''' original values.
    ''' </summary>
    Private Sub Delete()

        ' Forces Delete mode regardless of what FromRowState produced, so the concurrency check
        ' runs and handlers see Delete.
        Gx_mode = StatementType.Delete
        Dim cmdInternal As ReadWriteCommand
        CheckOptimisticConcurrencyEaasset()
        OnDeleteControlsEaasset()
        AfterConfirmEaasset()
        cmdInternal = connDefault.GetCommand("DELETE FROM [eaAsset]  WHERE [AssetID] = @AssetID", False)
        If cmdInternal.IDbCommand.Parameters.Count = 0 Then cmdInternal.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@AssetID", DbType.Int64))
        cmdInternal.ErrorMask = cmdInternal.ErrorMask Or ErrorMask.ForeignKey
        cmdInternal.SetParameter(0, roweaAsset("AssetID"))
        cmdInternal.ExecuteStmt()
        ' Child rows that reference the asset make the DELETE fail with a foreign-key error, and
        ' CheckDeleteErrorsEaasset names the first blocking table.
        If cmdInternal.ForeignKeyError Then
            CheckDeleteErrorsEaasset()
        End If
        OneaAssetUpdated(New eaAssetEventArgs(roweaAsset, StatementType.Delete))
        roweaAsset.Delete()

        sMode54 = Gx_mode
        Gx_mode = StatementType.Delete
        EndLevelEaasset()
        Gx_mode = sMode54
    End Sub

    ''' <summary>
    ''' Refreshes SiteID from the asset's location before the delete events are raised. A missing
    ''' location is not an error at this point.
    ''' </summary>
    Private Sub OnDeleteControlsEaasset()

        ' Load LookUp data from tables marked with break/header property

        Dim cmdInternal As ReadWriteCommand
        Dim dr As System.Data.IDataReader
        cmdInternal = connDefault.GetCommand("SELECT [SiteID] FROM [eaLocation] WITH (NOLOCK) WHERE [LocationID] = @LocationID ", False)
        If cmdInternal.IDbCommand.Parameters.Count = 0 Then cmdInternal.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@LocationID", DbType.Int64))
        cmdInternal.SetParameter(0, roweaAsset("LocationID"))
        dr = cmdInternal.FetchData
        If cmdInternal.HasMoreRows Then
            roweaAsset("SiteID") = dsDefault.Db.GetInt64(dr, 0)
        End If
        dr.Close()
    End Sub

    ''' <summary>
    ''' Checks child tables in a fixed order (eaMissingStock, eaTransaction, eaDepreciation,
    ''' eaAssetAttachment) using TOP 1, and throws the matching InvalidDeleteException for the first
    ''' that has a row. If none has a row, it returns and Delete carries on.
    ''' </summary>
    Private Sub CheckDeleteErrorsEaasset()

        Dim cmdInternal As ReadWriteCommand
        Dim dr As System.Data.IDataReader
        cmdInternal = connDefault.GetCommand("SELECT TOP 1 [MissingStockID] FROM [eaMissingStock] WITH (NOLOCK) WHERE [AssetID] = @AssetID ", False)
        If cmdInternal.IDbCommand.Parameters.Count = 0 Then cmdInternal.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@AssetID", DbType.Int64))
        cmdInternal.SetParameter(0, roweaAsset("AssetID"))
        dr = cmdInternal.FetchData
        If cmdInternal.HasMoreRows Then
            dr.Close()
            ' The 'del' resource text is formatted with the child table's plain name rather than a
            ' display name from the Tables resource.
            Throw New eaMissingStockInvalidDeleteException(String.Format(resourceManager.GetString("del"), "eaMissingStock"))
        End If
        dr.Close()
        cmdInternal = connDefault.GetCommand("SELECT TOP 1 [TransactionID] FROM [eaTransaction] WITH (NOLOCK) WHERE [AssetID] = @AssetID ", False)
        If cmdInternal.IDbCommand.Parameters.Count = 0 Then cmdInternal.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@AssetID", DbType.Int64))
        cmdInternal.SetParameter(0, roweaAsset("AssetID"))
        dr = cmdInternal.FetchData
        If cmdInternal.HasMoreRows Then
            dr.Close()
            Throw New eaTransactionInvalidDeleteException(String.Format(resourceManager.GetString("del"), "eaTransaction"))
        End If
        dr.Close()
        cmdInternal = connDefault.GetCommand("SELECT TOP 1 [DepreciationID] FROM [eaDepreciation] WITH (NOLOCK) WHERE [AssetID] = @AssetID ", False)
        If cmdInternal.IDbCommand.Parameters.Count = 0 Then cmdInternal.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@AssetID", DbType.Int64))
        cmdInternal.SetParameter(0, roweaAsset("AssetID"))
        dr = cmdInternal.FetchData
        If cmdInternal.HasMoreRows Then
            dr.Close()
            Throw New eaDepreciationInvalidDeleteException(String.Format(resourceManager.GetString("del"), "eaDepreciation"))
        End If
        dr.Close()
        cmdInternal = connDefault.GetCommand("SELECT TOP 1 [AssetAttachmentID] FROM [eaAssetAttachment] WITH (NOLOCK) WHERE [AssetID] = @AssetID ", False)
        If cmdInternal.IDbCommand.Parameters.Count = 0 Then cmdInternal.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@AssetID", DbType.Int64))
        cmdInternal.SetParameter(0, roweaAsset("AssetID"))
        dr = cmdInternal.FetchData
        If cmdInternal.HasMoreRows Then
            dr.Close()
            Throw New eaAssetAttachmentInvalidDeleteException(String.Format(resourceManager.GetString("del"), "eaAssetAttachment"))
        End If
        dr.Close()
    End Sub

    ''' <summary>
    ''' Closes out one row's processing; it runs after each insert, update and delete.
    ''' </summary>
    Private Sub EndLevelEaasset()
        IsModified = 0
    End Sub

    ''' <summary>
    ''' Builds the scan for one AssetID. With maxRows -1 all matches are selected. With startRow 0
    ''' and maxRows 5, the query is SELECT TOP 5. With startRow 10 and maxRows 5, the query is
    ''' wrapped in ROW_NUMBER over AssetID and keeps numbers 11 to 15.
    ''' </summary>
    Private Sub ScanByAssetID(ByVal startRow As Integer, ByVal maxRows As Integer)
        m_WhereString = " WHERE TM1.[AssetID] = @AssetID"
        If maxRows >= 0 Then
            If startRow = 0 Then
                ' The INNER JOIN to eaLocation supplies SiteID. It also drops from every scan any
                ' asset whose LocationID has no eaLocation row.
                scmdbuf = "SELECT TOP " + maxRows.ToString + "  " + m_SelectString54 + "  FROM ([eaAsset] TM1 WITH (NOLOCK) INNER JOIN [eaLocation] T2 WITH (NOLOCK) ON T2.[LocationID] = TM1.[LocationID])" + m_WhereString + " ORDER BY TM1.[AssetID]"
            Else
                ' The paged form appends DK_PAGENUM after the shared columns at index 31, which
                ' ScanLoadEaasset does not read.
                scmdbuf = " SELECT * FROM ( SELECT  " + m_SelectString54 + ", ROW_NUMBER() OVER  (  ORDER BY TM1.[AssetID] ) AS DK_PAGENUM   FROM ([eaAsset] TM1 WITH (NOLOCK) INNER JOIN [eaLocation] T2 WITH (NOLOCK) ON T2.[LocationID] = TM1.[LocationID]) " + m_WhereString + " ) AS DK_PAGE WHERE DK_PAGENUM BETWEEN " + (startRow + 1).ToString + " AND " + (startRow + maxRows).ToString
            End If
        Else
            scmdbuf = "SELECT " + m_SelectString54 + " FROM ([eaAsset] TM1 WITH (NOLOCK) INNER JOIN [eaLocation] T2 WITH (NOLOCK) ON T2.[LocationID] = TM1.[LocationID])" + m_WhereString + " ORDER BY TM1.[AssetID] "
        End If
        cmeaAssetSelect9 = connDefault.GetCommand(scmdbuf, False)
        If cmeaAssetSelect9.IDbCommand.Parameters.Count = 0 Then cmeaAssetSelect9.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@AssetID", DbType.Int64))
        ' The key comes from roweaAsset, which the calling Fill method set on a detached row.
        cmeaAssetSelect9.SetParameter(0, roweaAsset("AssetID"))
        eaAssetSelect9 = cmeaAssetSelect9.FetchData
        ' Cleared so that ScanLoadEaasset alone decides whether a first row exists.
        RcdFound54 = 0
        ScanLoadEaasset()
        LoadDataEaasset(maxRows)
    End Sub

    ''' <summary>
    ''' Same three query shapes as ScanByAssetID, filtered on LocationID and ordered by AssetID.
    ''' </summary>
    Private Sub ScanByLocationID(ByVal startRow As Integer, ByVal maxRows As Integer)
        m_WhereString = " WHERE TM1.[LocationID] = @LocationID"
        If maxRows >= 0 Then
            If startRow = 0 Then
                scmdbuf = "SELECT TOP " + maxRows.ToString + "  " + m_SelectString54 + "  FROM ([eaAsset] TM1 WITH (NOLOCK) INNER JOIN [eaLocation] T2 WITH (NOLOCK) ON T2.[LocationID] = TM1.[LocationID])" + m_WhereString + " ORDER BY TM1.[AssetID]"
            Else
                scmdbuf = " SELECT * FROM ( SELECT  " + m_SelectString54 + ", ROW_NUMBER() OVER  (  ORDER BY TM1.[AssetID] ) AS DK_PAGENUM   FROM ([eaAsset] TM1 WITH (NOLOCK) INNER JOIN [eaLocation] T2 WITH (NOLOCK) ON T2.[LocationID] = TM1.[LocationID]) " + m_WhereString + " ) AS DK_PAGE WHERE DK_PAGENUM BETWEEN " + (startRow + 1).ToString + " AND " + (startRow + maxRows).ToString
            End If
        Else
            scmdbuf = "SELECT " + m_SelectString54 + " FROM ([eaAsset] TM1 WITH (NOLOCK) INNER JOIN [eaLocation] T2 WITH (NOLOCK) ON T2.[LocationID] = TM1.[LocationID])" + m_WhereString + " ORDER BY TM1.[AssetID] "
        End If
        cmeaAssetSelect9 = connDefault.GetCommand(scmdbuf, False)
        If cmeaAssetSelect9.IDbCommand.Parameters.Count = 0 Then cmeaAssetSelect9.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@LocationID", DbType.Int64))
        cmeaAssetSelect9.SetParameter(0, roweaAsset("LocationID"))
        eaAssetSelect9 = cmeaAssetSelect9.FetchData
        RcdFound54 = 0
        ScanLoadEaasset()
        LoadDataEaasset(maxRows)
    End Sub

    ''' <summary>
    ''' Department scan. As in the other scans, only the row limits are spliced into the SQL text;
    ''' the DepartmentID value is bound as a parameter.
    ''' </summary>
    Private Sub ScanByDepartmentID(ByVal startRow As Integer, ByVal maxRows As Integer)
        m_WhereString = " WHERE TM1.[DepartmentID] = @DepartmentID"
        If maxRows >= 0 Then
            If startRow = 0 Then
                scmdbuf = "SELECT TOP " + maxRows.ToString + "  " + m_SelectString54 + "  FROM ([eaAsset] TM1 WITH (NOLOCK) INNER JOIN [eaLocation] T2 WITH (NOLOCK) ON T2.[LocationID] = TM1.[LocationID])" + m_WhereString + " ORDER BY TM1.[AssetID]"
            Else
                scmdbuf = " SELECT * FROM ( SELECT  " + m_SelectString54 + ", ROW_NUMBER() OVER  (  ORDER BY TM1.[AssetID] ) AS DK_PAGENUM   FROM ([eaAsset] TM1 WITH (NOLOCK) INNER JOIN [eaLocation] T2 WITH (NOLOCK) ON T2.[LocationID] = TM1.[LocationID]) " + m_WhereString + " ) AS DK_PAGE WHERE DK_PAGENUM BETWEEN " + (startRow + 1).ToString + " AND " + (startRow + maxRows).ToString
            End If
        Else
            scmdbuf = "SELECT " + m_SelectString54 + " FROM ([eaAsset] TM1 WITH (NOLOCK) INNER JOIN [eaLocation] T2 WITH (NOLOCK) ON T2.[LocationID] = TM1.[LocationID])" + m_WhereString + " ORDER BY TM1.[AssetID] "
        End If
        cmeaAssetSelect9 = connDefault.GetCommand(scmdbuf, False)
        If cmeaAssetSelect9.IDbCommand.Parameters.Count = 0 Then cmeaAssetSelect9.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@DepartmentID", DbType.Int64))
        cmeaAssetSelect9.SetParameter(0, roweaAsset("DepartmentID"))
        eaAssetSelect9 = cmeaAssetSelect9.FetchData
        RcdFound54 = 0
        ScanLoadEaasset()
        LoadDataEaasset(maxRows)
    End Sub

    ''' <summary>
    ''' Condition scan. The BETWEEN bounds are startRow + 1 and startRow + maxRows, so startRow 0 is
    ''' handled by the TOP branch.
    ''' </summary>
    Private Sub ScanByConditionID(ByVal startRow As Integer, ByVal maxRows As Integer)
        m_WhereString = " WHERE TM1.[ConditionID] = @ConditionID"
        If maxRows >= 0 Then
            If startRow = 0 Then
                scmdbuf = "SELECT TOP " + maxRows.ToString + "  " + m_SelectString54 + "  FROM ([eaAsset] TM1 WITH (NOLOCK) INNER JOIN [eaLocation] T2 WITH (NOLOCK) ON T2.[LocationID] = TM1.[LocationID])" + m_WhereString + " ORDER BY TM1.[AssetID]"
            Else
                scmdbuf = " SELECT * FROM ( SELECT  " + m_SelectString54 + ", ROW_NUMBER() OVER  (  ORDER BY TM1.[AssetID] ) AS DK_PAGENUM   FROM ([eaAsset] TM1 WITH (NOLOCK) INNER JOIN [eaLocation] T2 WITH (NOLOCK) ON T2.[LocationID] = TM1.[LocationID]) " + m_WhereString + " ) AS DK_PAGE WHERE DK_PAGENUM BETWEEN " + (startRow + 1).ToString + " AND " + (startRow + maxRows).ToString
            End If
        Else
            scmdbuf = "SELECT " + m_SelectString54 + " FROM ([eaAsset] TM1 WITH (NOLOCK) INNER JOIN [eaLocation] T2 WITH (NOLOCK) ON T2.[LocationID] = TM1.[LocationID])" + m_WhereString + " ORDER BY TM1.[AssetID] "
        End If
        cmeaAssetSelect9 = connDefault.GetCommand(scmdbuf, False)
        If cmeaAssetSelect9.IDbCommand.Parameters.Count = 0 Then cmeaAssetSelect9.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@ConditionID", DbType.Int64))
        cmeaAssetSelect9.SetParameter(0, roweaAsset("ConditionID"))
        eaAssetSelect9 = cmeaAssetSelect9.FetchData
        RcdFound54 = 0
        ScanLoadEaasset()
        LoadDataEaasset(maxRows)
    End Sub

    ''' <summary>
    ''' Maintenance scan. Assets with a NULL MaintenanceID never match the equality filter.
    ''' </summary>
    Private Sub ScanByMaintenanceID(ByVal startRow As Integer, ByVal maxRows As Integer)
        m_WhereString = " WHERE TM1.[MaintenanceID] = @MaintenanceID"
        If maxRows >= 0 Then
            If startRow = 0 Then
                scmdbuf = "SELECT TOP " + maxRows.ToString + "  " + m_SelectString54 + "  FROM ([eaAsset] TM1 WITH (NOLOCK) INNER JOIN [eaLocation] T2 WITH (NOLOCK) ON T2.[LocationID] = TM1.[LocationID])" + m_WhereString + " ORDER BY TM1.[AssetID]"
            Else
                scmdbuf = " SELECT * FROM ( SELECT  " + m_SelectString54 + ", ROW_NUMBER() OVER  (  ORDER BY TM1.[AssetID] ) AS DK_PAGENUM   FROM ([eaAsset] TM1 WITH (NOLOCK) INNER JOIN [eaLocation] T2 WITH (NOLOCK) ON T2.[LocationID] = TM1.[LocationID]) " + m_WhereString + " ) AS DK_PAGE WHERE DK_PAGENUM BETWEEN " + (startRow + 1).ToString + " AND " + (startRow + maxRows).ToString
            End If
        Else
            scmdbuf = "SELECT " + m_SelectString54 + " FROM ([eaAsset] TM1 WITH (NOLOCK) INNER JOIN [eaLocation] T2 WITH (NOLOCK) ON T2.[LocationID] = TM1.[LocationID])" + m_WhereString + " ORDER BY TM1.[AssetID] "
        End If
        cmeaAssetSelect9 = connDefault.GetCommand(scmdbuf, False)
        If cmeaAssetSelect9.IDbCommand.Parameters.Count = 0 Then cmeaAssetSelect9.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@MaintenanceID", DbType.Int64))
        cmeaAssetSelect9.SetParameter(0, roweaAsset("MaintenanceID"))
        eaAssetSelect9 = cmeaAssetSelect9.FetchData
        RcdFound54 = 0
        ScanLoadEaasset()
        LoadDataEaasset(maxRows)
    End Sub

    ''' <summary>
    ''' Asset-type scan used by FillByAssetTypeID and FillPageByAssetTypeID.
    ''' </summary>
    Private Sub ScanByAssetTypeID(ByVal startRow As Integer, ByVal maxRows As Integer)
        m_WhereString = " WHERE TM1.[AssetTypeID] = @AssetTypeID"
        If maxRows >= 0 Then
            If startRow = 0 Then
                scmdbuf = "SELECT TOP " + maxRows.ToString + "  " + m_SelectString54 + "  FROM ([eaAsset] TM1 WITH (NOLOCK) INNER JOIN [eaLocation] T2 WITH (NOLOCK) ON T2.[LocationID] = TM1.[LocationID])" + m_WhereString + " ORDER BY TM1.[AssetID]"
            Else
                scmdbuf = " SELECT * FROM ( SELECT  " + m_SelectString54 + ", ROW_NUMBER() OVER  (  ORDER BY TM1.[AssetID] ) AS DK_PAGENUM   FROM ([eaAsset] TM1 WITH (NOLOCK) INNER JOIN [eaLocation] T2 WITH (NOLOCK) ON T2.[LocationID] = TM1.[LocationID]) " + m_WhereString + " ) AS DK_PAGE WHERE DK_PAGENUM BETWEEN " + (startRow + 1).ToString + " AND " + (startRow + maxRows).ToString
            End If
        Else
            scmdbuf = "SELECT " + m_SelectString54 + " FROM ([eaAsset] TM1 WITH (NOLOCK) INNER JOIN [eaLocation] T2 WITH (NOLOCK) ON T2.[LocationID] = TM1.[LocationID])" + m_WhereString + " ORDER BY TM1.[AssetID] "
        End If
        cmeaAssetSelect9 = connDefault.GetCommand(scmdbuf, False)
        If cmeaAssetSelect9.IDbCommand.Parameters.Count = 0 Then cmeaAssetSelect9.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@AssetTypeID", DbType.Int64))
        cmeaAssetSelect9.SetParameter(0, roweaAsset("AssetTypeID"))
        eaAssetSelect9 = cmeaAssetSelect9.FetchData
        RcdFound54 = 0
        ScanLoadEaasset()
        LoadDataEaasset(maxRows)
    End Sub

    ''' <summary>
    ''' Unfiltered scan used by the whole-table Fill and by FillPage. No parameter is added because
    ''' m_WhereString is empty.
    ''' </summary>
    Private Sub ScanStartEaasset(ByVal startRow As Integer, ByVal maxRows As Integer)
        m_WhereString = ""
        If maxRows >= 0 Then
            If startRow = 0 Then
                scmdbuf = "SELECT TOP " + maxRows.ToString + "  " + m_SelectString54 + "  FROM ([eaAsset] TM1 WITH (NOLOCK) INNER JOIN [eaLocation] T2 WITH (NOLOCK) ON T2.[LocationID] = TM1.[LocationID])" + m_WhereString + " ORDER BY TM1.[AssetID]"
            Else
                scmdbuf = " SELECT * FROM ( SELECT  " + m_SelectString54 + ", ROW_NUMBER() OVER  (  ORDER BY TM1.[AssetID] ) AS DK_PAGENUM   FROM ([eaAsset] TM1 WITH (NOLOCK) INNER JOIN [eaLocation] T2 WITH (NOLOCK) ON T2.[LocationID] = TM1.[LocationID]) " + m_WhereString + " ) AS DK_PAGE WHERE DK_PAGENUM BETWEEN " + (startRow + 1).ToString + " AND " + (startRow + maxRows).ToString
            End If
        Else
            scmdbuf = "SELECT " + m_SelectString54 + " FROM ([eaAsset] TM1 WITH (NOLOCK) INNER JOIN [eaLocation] T2 WITH (NOLOCK) ON T2.[LocationID] = TM1.[LocationID])" + m_WhereString + " ORDER BY TM1.[AssetID] "
        End If
        cmeaAssetSelect9 = connDefault.GetCommand(scmdbuf, False)
        eaAssetSelect9 = cmeaAssetSelect9.FetchData
        RcdFound54 = 0
        ScanLoadEaasset()
        LoadDataEaasset(maxRows)
    End Sub

    ''' <summary>
    ''' Advances the scan reader and stores in HasMoreRows whether a row is now current, then copies
    ''' that row into roweaAsset.
    ''' </summary>
    Private Sub ScanNextEaasset()
        cmeaAssetSelect9.HasMoreRows = eaAssetSelect9.Read()
        RcdFound54 = 0
        ScanLoadEaasset()
    End Sub

    ''' <summary>
    ''' Copies the current reader row into roweaAsset using the scan layout, where the joined SiteID
    ''' at 25 shifts the later IDs one place compared with GetByPrimaryKey. Leaves RcdFound54 at 0
    ''' when the reader is past the end.
    ''' </summary>
    Private Sub ScanLoadEaasset()
        Gx_mode = StatementType.Select
        If cmeaAssetSelect9.HasMoreRows Then
            RcdFound54 = 1
            roweaAsset("AssetID") = dsDefault.Db.GetInt64(eaAssetSelect9, 0)
            roweaAsset("AssetSerialNo") = dsDefault.Db.GetString(eaAssetSelect9, 1)
            roweaAsset("AssetAdditionalInfo") = dsDefault.Db.GetString(eaAssetSelect9, 2)
            roweaAsset("AssetUserDefined1") = dsDefault.Db.GetString(eaAssetSelect9, 3)
            roweaAsset("AssetUserDefined3") = dsDefault.Db.GetString(eaAssetSelect9, 4)
            roweaAsset("AssetUserDefined2") = dsDefault.Db.GetString(eaAssetSelect9, 5)
            roweaAsset("AssetUserDefined4") = dsDefault.Db.GetString(eaAssetSelect9, 6)
            roweaAsset("AssetUserDefined5") = dsDefault.Db.GetString(eaAssetSelect9, 7)
            roweaAsset("AssetUserDefined6") = dsDefault.Db.GetString(eaAssetSelect9, 8)
            roweaAsset("AssetUserDefined7") = dsDefault.Db.GetInt32(eaAssetSelect9, 9)
            roweaAsset("AssetUserDefined8") = dsDefault.Db.GetInt32(eaAssetSelect9, 10)
            roweaAsset("AssetUserDefined9") = dsDefault.Db.GetInt32(eaAssetSelect9, 11)
            roweaAsset("AssetUserDefined10") = dsDefault.Db.GetInt32(eaAssetSelect9, 12)
            roweaAsset("AssetUserDefined11") = dsDefault.Db.GetDateTime(eaAssetSelect9, 13)
            roweaAsset("AssetUserDefined12") = dsDefault.Db.GetDateTime(eaAssetSelect9, 14)
            roweaAsset("AssetUserDefined13") = dsDefault.Db.GetDateTime(eaAssetSelect9, 15)
            roweaAsset("AssetUserDefined14") = dsDefault.Db.GetDateTime(eaAssetSelect9, 16)
            roweaAsset("AssetUserDefined15") = dsDefault.Db.GetDateTime(eaAssetSelect9, 17)
            roweaAsset("AssetNo") = dsDefault.Db.GetString(eaAssetSelect9, 18)
            roweaAsset("AssetIsDisposed") = dsDefault.Db.GetBoolean(eaAssetSelect9, 19)
            roweaAsset("AssetIsMaintained") = dsDefault.Db.GetBoolean(eaAssetSelect9, 20)
            roweaAsset("AssetDueBackDate") = dsDefault.Db.GetDateTime(eaAssetSelect9, 21)
            roweaAsset("AssetIsCheckedOut") = dsDefault.Db.GetBoolean(eaAssetSelect9, 22)
            roweaAsset("AssetNextMaintenance") = dsDefault.Db.GetDateTime(eaAssetSelect9, 23)
            roweaAsset("LocationID") = dsDefault.Db.GetInt64(eaAssetSelect9, 24)
            roweaAsset("SiteID") = dsDefault.Db.GetInt64(eaAssetSelect9, 25)
            roweaAsset("DepartmentID") = dsDefault.Db.GetInt64(eaAssetSelect9, 26)
            roweaAsset("ConditionID") = dsDefault.Db.GetInt64(eaAssetSelect9, 27)
            roweaAsset("MaintenanceID") = dsDefault.Db.GetInt64(eaAssetSelect9, 28)
            roweaAsset("AssetTypeID") = dsDefault.Db.GetInt64(eaAssetSelect9, 29)
            roweaAsset("AssetPicture") = dsDefault.Db.GetBinary(eaAssetSelect9, 30)
            roweaAsset("SiteID") = dsDefault.Db.GetInt64(eaAssetSelect9, 25)
        End If
    End Sub

    Private Sub ScanEndEaasset()
        eaAssetSelect9.Close()
    End Sub

    ''' <summary>
    ''' Gives eaAssetUpdating handlers the row and statement type after validation and before the
    ''' database changes. An exception thrown by a handler propagates, aborts the row and makes
    ''' Update roll back.
    ''' </summary>
    Private Sub AfterConfirmEaasset()
        OneaAssetUpdating(New eaAssetEventArgs(roweaAsset, Gx_mode))
    End Sub

    ''' <summary>
    ''' A fresh detached row of the typed table. ScanLoadEaasset fills it, and only AddRowEaasset
    ''' puts it into the table.
    ''' </summary>
    Private Sub CreateNewRowEaasset()
        roweaAsset = eaAssetSet.eaAsset.NeweaAssetRow
    End Sub

    ''' <summary>
    ''' Whole-table load, which creates its own first row because there is no key row from a Fill
    ''' method. BeginLoadData suspends notifications, index maintenance and constraints while rows
    ''' are added, and EnforceConstraints is saved and restored around the load.
    ''' </summary>
    Private Sub LoadChildEaasset(ByVal startRow As Integer, ByVal maxRows As Integer)
        CreateNewRowEaasset()
        Dim cts As Boolean = eaAssetSet.EnforceConstraints
        eaAssetSet.eaAsset.BeginLoadData()
        ScanStartEaasset(startRow, maxRows)
        eaAssetSet.eaAsset.EndLoadData()
        eaAssetSet.EnforceConstraints = cts
    End Sub

    ''' <summary>
    ''' Adds up to maxRows scanned rows. Each pass adds the filled row, replaces roweaAsset with a
    ''' new one and reads the next record. A maxRows of -1 never equals RowCount, so every row
    ''' loads; a maxRows of 3 stops after three rows even if more remain.
    ''' </summary>
    Private Sub LoadDataEaasset(ByVal maxRows As Integer)
        Dim RowCount As Integer = 0
        If RcdFound54 <> 0 Then
            ' Copies the current row again, so the first row added holds the reader's values.
            ScanLoadEaasset()
            While RcdFound54 <> 0 AndAlso (RowCount <> maxRows)
                RowCount = RowCount + 1
                LoadRowEaasset()
                CreateNewRowEaasset()
                ScanNextEaasset()
            End While
        End If


        ' RcdFound54 is 0 after the last read past the end, so it is set back to 1 whenever
        ' anything was loaded.
        If RowCount > 0 Then RcdFound54 = 1
        ScanEndEaasset()
        ' Points roweaAsset at the table's last row instead of the spare empty row left by the
        ' loop. When the table is empty, the spare row stays.
        If eaAssetSet.eaAsset.Count > 0 Then roweaAsset = eaAssetSet.eaAsset.Item(eaAssetSet.eaAsset.Count - 1)
    End Sub

    ''' <summary>
    ''' Key-based load. roweaAsset already holds the key, so no new row is created before
    ''' ScanByAssetID.
    ''' </summary>
    Private Sub LoadByAssetID(ByVal startRow As Integer, ByVal maxRows As Integer)
        Dim cts As Boolean = eaAssetSet.EnforceConstraints
        eaAssetSet.eaAsset.BeginLoadData()
        ScanByAssetID(startRow, maxRows)
        eaAssetSet.eaAsset.EndLoadData()
        eaAssetSet.EnforceConstraints = cts
        ' Repeats LoadDataEaasset's final step, so roweaAsset is a row of the table whenever the
        ' table has rows.
        If eaAssetSet.eaAsset.Count > 0 Then roweaAsset = eaAssetSet.eaAsset.Item(eaAssetSet.eaAsset.Count - 1)
    End Sub

    ''' <summary>
    ''' Asset-type load, wrapping ScanByAssetTypeID in BeginLoadData and EndLoadData with
    ''' EnforceConstraints preserved.
    ''' </summary>
    Private Sub LoadByAssetTypeID(ByVal startRow As Integer, ByVal maxRows As Integer)
        Dim cts As Boolean = eaAssetSet.EnforceConstraints
        eaAssetSet.eaAsset.BeginLoadData()
        ScanByAssetTypeID(startRow, maxRows)
        eaAssetSet.eaAsset.EndLoadData()
        eaAssetSet.EnforceConstraints = cts
        If eaAssetSet.eaAsset.Count > 0 Then roweaAsset = eaAssetSet.eaAsset.Item(eaAssetSet.eaAsset.Count - 1)
    End Sub

    ''' <summary>
    ''' Maintenance load, with the same BeginLoadData and EndLoadData wrapping as the other
    ''' key-based loads.
    ''' </summary>
    Private Sub LoadByMaintenanceID(ByVal startRow As Integer, ByVal maxRows As Integer)
        Dim cts As Boolean = eaAssetSet.EnforceConstraints
        eaAssetSet.eaAsset.BeginLoadData()
        ScanByMaintenanceID(startRow, maxRows)
        eaAssetSet.eaAsset.EndLoadData()
        eaAssetSet.EnforceConstraints = cts
        If eaAssetSet.eaAsset.Count > 0 Then roweaAsset = eaAssetSet.eaAsset.Item(eaAssetSet.eaAsset.Count - 1)
    End Sub

    ''' <summary>
    ''' Condition load, with the same wrapping; roweaAsset already holds the ConditionID.
    ''' </summary>
    Private Sub LoadByConditionID(ByVal startRow As Integer, ByVal maxRows As Integer)
        Dim cts As Boolean = eaAssetSet.EnforceConstraints
        eaAssetSet.eaAsset.BeginLoadData()
        ScanByConditionID(startRow, maxRows)
        eaAssetSet.eaAsset.EndLoadData()
        eaAssetSet.EnforceConstraints = cts
        If eaAssetSet.eaAsset.Count > 0 Then roweaAsset = eaAssetSet.eaAsset.Item(eaAssetSet.eaAsset.Count - 1)
    End Sub

    ''' <summary>
    ''' Department load, with the same wrapping; roweaAsset already holds the DepartmentID.
    ''' </summary>
    Private Sub LoadByDepartmentID(ByVal startRow As Integer, ByVal maxRows As Integer)
        Dim cts As Boolean = eaAssetSet.EnforceConstraints
        eaAssetSet.eaAsset.BeginLoadData()
        ScanByDepartmentID(startRow, maxRows)
        eaAssetSet.eaAsset.EndLoadData()
        eaAssetSet.EnforceConstraints = cts
        If eaAssetSet.eaAsset.Count > 0 Then roweaAsset = eaAssetSet.eaAsset.Item(eaAssetSet.eaAsset.Count - 1)
    End Sub

    ''' <summary>
    ''' Location load, with the same wrapping; roweaAsset already holds the LocationID.
    ''' </summary>
    Private Sub LoadByLocationID(ByVal startRow As Integer, ByVal maxRows As Integer)
        Dim cts As Boolean = eaAssetSet.EnforceConstraints
        eaAssetSet.eaAsset.BeginLoadData()
        ScanByLocationID(startRow, maxRows)
        eaAssetSet.eaAsset.EndLoadData()
        eaAssetSet.EnforceConstraints = cts
        If eaAssetSet.eaAsset.Count > 0 Then roweaAsset = eaAssetSet.eaAsset.Item(eaAssetSet.eaAsset.Count - 1)
    End Sub

    ''' <summary>
    ''' Rows added between BeginLoadData and EndLoadData are checked against the table's constraints
    ''' only when EndLoadData runs.
    ''' </summary>
    Private Sub AddRowEaasset()
        eaAssetSet.eaAsset.AddeaAssetRow(roweaAsset)
    End Sub

    ''' <summary>
    ''' Raised after the SQL for a row has run; handlers run synchronously inside the open
    ''' transaction.
    ''' </summary>
    Private Sub OneaAssetUpdated(ByVal e As eaAssetEventArgs)
        RaiseEvent eaAssetUpdated(Me, e)
    End Sub

    ''' <summary>
    ''' Raised before the SQL for a row runs; an exception from a handler stops that row and rolls
    ''' back the whole Update.
    ''' </summary>
    Private Sub OneaAssetUpdating(ByVal e As eaAssetEventArgs)
        RaiseEvent eaAssetUpdating(Me, e)
    End Sub

    ''' <summary>
    ''' Disposes the per-call DataStore. Every public method reaches it through Finally or, in
    ''' Update, through the null-dataset branch.
    ''' </summary>
    Protected Sub Cleanup()
        dsDefault.Dispose()
    End Sub

    ''' <summary>
    ''' Resets all per-operation state, so values from an earlier call cannot carry into this one.
    ''' </summary>
    Private Sub Initialize()
        resourceManager = Deklarit.Utils.ResourceManager.Instance
        ' Table display names used in exception messages come from the 'Tables' resources of this
        ' assembly.
        resourceManagerTables = New System.Resources.ResourceManager("Tables", [Assembly].GetExecutingAssembly())
        RcdFound54 = 0
        scmdbuf = ""
        recordCount = 0
        _Gxremove = False
        ' Each seed is a distinct new Object that equals no value read from the database, so
        ' comparing against an original that was never captured fails.
        m__AssetSerialNoOriginal = New Object()
        m__AssetAdditionalInfoOriginal = New Object()
        m__AssetUserDefined1Original = New Object()
        m__AssetUserDefined3Original = New Object()
        m__AssetUserDefined2Original = New Object()
        m__AssetUserDefined4Original = New Object()
        m__AssetUserDefined5Original = New Object()
        m__AssetUserDefined6Original = New Object()
        m__AssetUserDefined7Original = New Object()
        m__AssetUserDefined8Original = New Object()
        m__AssetUserDefined9Original = New Object()
        m__AssetUserDefined10Original = New Object()
        m__AssetUserDefined11Original = New Object()
        m__AssetUserDefined12Original = New Object()
        m__AssetUserDefined13Original = New Object()
        m__AssetUserDefined14Original = New Object()
        m__AssetUserDefined15Original = New Object()
        m__AssetNoOriginal = New Object()
        m__AssetIsDisposedOriginal = New Object()
        m__AssetPictureOriginal = New Object()
        m__AssetIsMaintainedOriginal = New Object()
        m__AssetDueBackDateOriginal = New Object()
        m__AssetIsCheckedOutOriginal = New Object()
        m__AssetNextMaintenanceOriginal = New Object()
        m__LocationIDOriginal = New Object()
        m__DepartmentIDOriginal = New Object()
        m__ConditionIDOriginal = New Object()
        m__MaintenanceIDOriginal = New Object()
        m__AssetTypeIDOriginal = New Object()
        _Condition = False
        IsModified = 0
        m_WhereString = ""
        ' Falls back to a transaction stored in the current thread's named data slot, so a
        ' transaction placed there is used without setting the Transaction property.
        If Transaction Is Nothing Then Transaction = CType(System.Threading.Thread.GetData(System.Threading.Thread.GetNamedDataSlot(DeklaritTransaction.TransactionSlotName)), System.Data.IDbTransaction)
    End Sub

    ''' <summary>
    ''' Carries the affected row and the statement type to eaAssetUpdating and eaAssetUpdated
    ''' handlers. For deletions the row is the original-value copy, not the row in the dataset.
    ''' </summary>
    Public Class eaAssetEventArgs
        Inherits EventArgs

        Public Sub New(ByVal row As eaAssetDataSet.eaAssetRow, ByVal statementType As StatementType)
            m_dataRow = row
            m_statementType = statementType
        End Sub
        Public ReadOnly Property StatementType() As StatementType
            Get
                Return m_statementType
            End Get
        End Property
        Private m_statementType As StatementType

        ''' <summary>
        ''' Settable, but the adapter does not read the args back after raising, so replacing the
        ''' row here does not change what is written.
        ''' </summary>
        Public Property Row() As eaAssetDataSet.eaAssetRow
            Get
                Return m_dataRow
            End Get
            Set(ByVal Value As eaAssetDataSet.eaAssetRow)
                Me.m_dataRow = Value
            End Set
        End Property
        Private m_dataRow As eaAssetDataSet.eaAssetRow
    End Class

#End Region
#Region "Exceptions"
    ''' <summary>
    ''' Thrown by the key-based Fill overloads when no asset has the requested ID.
    ''' </summary>
    <Serializable()> _
    Public Class eaAssetNotFoundException
        Inherits Deklarit.DataNotFoundException

        Public Sub New()
            MyBase.New()
        End Sub
        Public Sub New(ByVal message As String)
            MyBase.New(message)
        End Sub

        Public Sub New(ByVal message As String, ByVal inner As Exception)
            MyBase.New(message, inner)
        End Sub
        ''' <summary>
        ''' Serialization constructor, used when the exception is deserialized.
        ''' </summary>
        Protected Sub New(ByVal info As SerializationInfo, ByVal context As StreamingContext)
            MyBase.New(info, context)
        End Sub
    End Class
    ''' <summary>
    ''' Thrown by CheckExtendedTableEaasset when the asset's LocationID has no eaLocation row.
    ''' </summary>
    <Serializable()> _
    Public Class eaLocationForeignKeyNotFoundException
        Inherits Deklarit.ForeignKeyNotFoundException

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
    End Class
    ''' <summary>
    ''' Thrown by CheckIntegrityErrorsEaasset when DepartmentID matches no xDepartment row.
    ''' </summary>
    <Serializable()> _
    Public Class xDepartmentForeignKeyNotFoundException
        Inherits Deklarit.ForeignKeyNotFoundException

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
    End Class
    ''' <summary>
    ''' Thrown by CheckIntegrityErrorsEaasset when ConditionID matches no eaCondition row.
    ''' </summary>
    <Serializable()> _
    Public Class eaConditionForeignKeyNotFoundException
        Inherits Deklarit.ForeignKeyNotFoundException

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
    End Class
    ''' <summary>
    ''' Thrown by CheckIntegrityErrorsEaasset when a non-null, non-zero MaintenanceID matches no
    ''' eaMaintenance row.
    ''' </summary>
    <Serializable()> _
    Public Class eaMaintenanceForeignKeyNotFoundException
        Inherits Deklarit.ForeignKeyNotFoundException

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
    End Class
    ''' <summary>
    ''' Thrown by CheckIntegrityErrorsEaasset when AssetTypeID matches no eaAssetType row.
    ''' </summary>
    <Serializable()> _
    Public Class eaAssetTypeForeignKeyNotFoundException
        Inherits Deklarit.ForeignKeyNotFoundException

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
    End Class
    ''' <summary>
    ''' Inside this class this name hides Deklarit.ForeignKeyNotFoundException, so the base type
    ''' must be written fully qualified. CheckIntegrityErrorsEaasset throws it when no specific
    ''' parent row is missing.
    ''' </summary>
    <Serializable()> _
    Public Class ForeignKeyNotFoundException
        Inherits Deklarit.ForeignKeyNotFoundException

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
    End Class
    ''' <summary>
    ''' Thrown by CheckOptimisticConcurrencyEaasset when its UPDLOCK read finds the row locked by
    ''' another transaction.
    ''' </summary>
    <Serializable()> _
    Public Class eaAssetDataLockedException
        Inherits Deklarit.DataLockedException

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
    End Class
    ''' <summary>
    ''' Thrown by CheckOptimisticConcurrencyEaasset when the row is gone or any column differs from
    ''' the captured originals.
    ''' </summary>
    <Serializable()> _
    Public Class eaAssetDataChangedException
        Inherits Deklarit.DataChangedException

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
    End Class
    ''' <summary>
    ''' Thrown by CheckDeleteErrorsEaasset when an eaMissingStock row still references the asset.
    ''' </summary>
    <Serializable()> _
    Public Class eaMissingStockInvalidDeleteException
        Inherits Deklarit.InvalidDeleteException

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
    End Class
    ''' <summary>
    ''' Thrown by CheckDeleteErrorsEaasset when an eaTransaction row still references the asset.
    ''' </summary>
    <Serializable()> _
    Public Class eaTransactionInvalidDeleteException
        Inherits Deklarit.InvalidDeleteException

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
    End Class
    ''' <summary>
    ''' Thrown by CheckDeleteErrorsEaasset when an eaDepreciation row still references the asset.
    ''' </summary>
    <Serializable()> _
    Public Class eaDepreciationInvalidDeleteException
        Inherits Deklarit.InvalidDeleteException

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
    End Class
    ''' <summary>
    ''' Thrown by CheckDeleteErrorsEaasset when an eaAssetAttachment row still references the asset.
    ''' </summary>
    <Serializable()> _
    Public Class eaAssetAttachmentInvalidDeleteException
        Inherits Deklarit.InvalidDeleteException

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
    End Class
#End Region

    ''' <summary>
    ''' Signature shared by eaAssetUpdating and eaAssetUpdated; the adapter passes itself as the
    ''' sender.
    ''' </summary>
    Public Delegate Sub eaAssetUpdateEventHandler(ByVal sender As Object, ByVal e As eaAssetEventArgs)
End Class
