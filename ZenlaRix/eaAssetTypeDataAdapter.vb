' Loads rows of the eaAssetType table from SQL Server into a typed eaAssetTypeDataSet and writes
' that dataset's pending inserts, edits and deletes back. Every public entry point first calls
' InitializeMembers to reset state and build a fresh DataStore, then opens a connection bound to
' the current transaction, and finally calls Cleanup to dispose the store. Reads flow through a
' Load method into a Scan method, which builds the SELECT text, opens one shared reader, and
' copies each record into roweaAssetType before attaching it to the table. Writes flow from Update
' through ReadRowEaassettype, which captures original column values, into Insert, Update or
' Delete. Each of those checks the database row for concurrent changes, raises the Updating and
' Updated events and turns foreign-key or duplicate-key failures into typed exceptions. Fields
' such as roweaAssetType, Gx_mode and the original-value copies are shared between these steps, so
' calls on one instance must not overlap.
Option Strict Off
Option Explicit On

Imports Deklarit.Utils
Imports Deklarit.Data

''' <summary>
''' Serves both the generic IDataAdapter contract and the generated IeaAssetTypeDataAdapter
''' contract; only the typed eaAssetTypeDataSet is filled directly, and plain DataSets are served by
''' merging.
''' </summary>
Public Class eaAssetTypeDataAdapter
	Implements System.Data.IDataAdapter, IeaAssetTypeDataAdapter
	''' <summary>
	''' Target dataset for the current operation; each Fill and Update points it at the caller's
	''' dataset, so loaded rows land in the caller's own instance.
	''' </summary>
	Dim eaAssetTypeSet As eaAssetTypeDataSet
    ''' <summary>
    ''' Passed to every GetReadWriteConnection call; when still Nothing at Initialize, it is taken
    ''' from the thread's named data slot.
    ''' </summary>
    Dim daCurrentTransaction As System.Data.IDbTransaction
    ''' <summary>
    ''' Working row shared by the scan, read and write steps; during loads it is a detached new row
    ''' that ScanLoadEaassettype fills and AddRowEaassettype attaches, and after a load it is left
    ''' pointing at the last row of the table.
    ''' </summary>
    Dim roweaAssetType As eaAssetTypeDataSet.eaAssetTypeRow
	''' <summary>
	''' Stays Nothing until GetFillParameters is called; once it is set, Fill(dataSet) fetches only
	''' the row whose key is in parameter 0 instead of loading every row.
	''' </summary>
	Dim fillDataParameters() As System.Data.Common.DbParameter
    ''' <summary>
    ''' Column order here fixes the reader indexes 0 to 12 used by ScanLoadEaassettype, so adding or
    ''' reordering a column means changing those indexes as well.
    ''' </summary>
    Private ReadOnly m_SelectString27 As String = "TM1.[AssetTypeID], TM1.[AssetTypeName], TM1.[AssetTypeDescription], TM1.[AssetTypeModel], TM1.[AssetTypeLength], TM1.[AssetTypeWidth], TM1.[AssetTypeHeight], TM1.[AssetTypeWeight], TM1.[AssetTypeCheckoutLength], TM1.[AssetManufacturerID], TM1.[AssetTypeIsActive], TM1.[AssetCategoryID], TM1.[CompanyID]"
    ''' <summary>
    ''' Set to 1 when the latest read produced a record and 0 when it did not; LoadDataEaassettype
    ''' uses it as its loop flag and FillByAssetTypeID turns it into its Boolean result.
    ''' </summary>
    Private RcdFound27 As Short
    Private IsModified As Short
    ''' <summary>
    ''' Holds the result of the most recent COUNT(*) query.
    ''' </summary>
    Private recordCount As Integer
    ''' <summary>
    ''' SQL text assembled by the Scan methods before it is handed to GetCommand.
    ''' </summary>
    Private scmdbuf As String
    ''' <summary>
    ''' Filter clause spliced into the scan SQL; it is empty for the unfiltered scan.
    ''' </summary>
    Private m_WhereString As String
    ''' <summary>
    ''' True while Update is handling a row whose state is Deleted, which sends that row down the
    ''' Delete path.
    ''' </summary>
    Private _Gxremove As Boolean
    ''' <summary>
    ''' Collects column mismatches across the three comparison groups in
    ''' CheckOptimisticConcurrencyEaassettype.
    ''' </summary>
    Private _Condition As Boolean
    ''' <summary>
    ''' Built anew by every InitializeMembers call and disposed by Cleanup, so no connection is
    ''' carried from one public call to the next.
    ''' </summary>
    Private dsDefault As Deklarit.Data.DataStore
    Private resourceManager As System.Resources.ResourceManager
    Private resourceManagerTables As System.Resources.ResourceManager
    Private connDefault As Deklarit.Data.ReadWriteConnection
    ''' <summary>
    ''' Command and reader for the count filtered by category.
    ''' </summary>
    Private cmeaAssetTypeSelect1 As Deklarit.Data.ReadWriteCommand
    Private eaAssetTypeSelect1 As System.Data.IDataReader
    ''' <summary>
    ''' Command and reader for the count filtered by company.
    ''' </summary>
    Private cmeaAssetTypeSelect2 As Deklarit.Data.ReadWriteCommand
    Private eaAssetTypeSelect2 As System.Data.IDataReader
    ''' <summary>
    ''' Command and reader for the unfiltered count.
    ''' </summary>
    Private cmeaAssetTypeSelect3 As Deklarit.Data.ReadWriteCommand
    Private eaAssetTypeSelect3 As System.Data.IDataReader
    ''' <summary>
    ''' Command and reader shared by all four Scan methods; ScanNextEaassettype and
    ''' ScanEndEaassettype act on whichever query last opened it.
    ''' </summary>
    Private cmeaAssetTypeSelect6 As Deklarit.Data.ReadWriteCommand
    Private eaAssetTypeSelect6 As System.Data.IDataReader
    ''' <summary>
    ''' Statement kind for the working row; ReadRowEaassettype derives it from the row state, the
    ''' Updating event reports it, and the value Insert makes the concurrency check do nothing.
    ''' </summary>
    Private Gx_mode As System.Data.StatementType
    Private sMode27 As System.Data.StatementType
    ''' <summary>
    ''' Column values captured by ReadRowEaassettype before a write;
    ''' CheckOptimisticConcurrencyEaassettype compares them with the current database values.
    ''' </summary>
    Private m__AssetTypeNameOriginal As Object
    Private m__AssetTypeDescriptionOriginal As Object
    Private m__AssetTypeModelOriginal As Object
    Private m__AssetTypeLengthOriginal As Object
    Private m__AssetTypeWidthOriginal As Object
    Private m__AssetTypeHeightOriginal As Object
    Private m__AssetTypeWeightOriginal As Object
    Private m__AssetTypeCheckoutLengthOriginal As Object
    Private m__AssetManufacturerIDOriginal As Object
    Private m__AssetTypeIsActiveOriginal As Object
    Private m__AssetCategoryIDOriginal As Object
    Private m__CompanyIDOriginal As Object

	#Region "Constructors"

	''' <summary>
	''' Does no setup; the fields are prepared by InitializeMembers at the start of each public
	''' operation, so Transaction can be assigned between construction and the first call.
	''' </summary>
	Public Sub New()
		MyBase.New()
	End Sub

    ''' <summary>
    ''' Resets the dataset placeholder and the scalar state, then creates the DataStore for the
    ''' SqlClient provider using the configured connection string and the transaction slot name.
    ''' Initialize runs before the store is created, and Initialize may fill Transaction from the
    ''' thread slot.
    ''' </summary>
    Private Sub InitializeMembers()
        Me.eaAssetTypeSet = New eaAssetTypeDataSet
        Initialize()
        dsDefault = New Deklarit.Data.DataStore(New Deklarit.Data.SqlServer2005Handler(), "System.Data.SqlClient", Configuration.ConnectionString, DeklaritTransaction.TransactionSlotName)
    End Sub

    ''' <summary>
    ''' Set this before any Fill or Update to make the adapter's commands run inside an existing
    ''' transaction.
    ''' </summary>
    Public Property Transaction() As System.Data.IDbTransaction
        Get
            Return (Me.daCurrentTransaction)
        End Get

        Set(ByVal Value As System.Data.IDbTransaction)
            Me.daCurrentTransaction = Value
        End Set
    End Property
#End Region

#Region "IDataAdapter Interface"

	''' <summary>
	''' Always reports Passthrough, and assignments are discarded.
	''' </summary>
	Public Property MissingMappingAction() As System.Data.MissingMappingAction Implements System.Data.IDataAdapter.MissingMappingAction
		Get
			Return System.Data.MissingMappingAction.Passthrough
		End Get
		Set(ByVal Value As System.Data.MissingMappingAction)
		End Set
	End Property
    ''' <summary>
    ''' Always reports Ignore, and assignments are discarded.
    ''' </summary>
    Public Property MissingSchemaAction() As System.Data.MissingSchemaAction Implements System.Data.IDataAdapter.MissingSchemaAction
		Get
			Return System.Data.MissingSchemaAction.Ignore
		End Get
		Set(ByVal Value As System.Data.MissingSchemaAction)
		End Set
	End Property

    Public ReadOnly Property TableMappings() As System.Data.ITableMappingCollection Implements System.Data.IDataAdapter.TableMappings
        Get
            ' A new empty collection is returned on every read, so mappings added to it are not
            ' kept.
            Return New System.Data.Common.DataTableMappingCollection
        End Get
    End Property

    ''' <summary>
    ''' Touches no database and ignores schemaType; it returns the tables already in the dataset. A
    ''' dataset holding 2 tables yields an array of 2, and an empty one yields an array of length 0,
    ''' since the bound is -1.
    ''' </summary>
    Public Overridable Function FillSchema(ByVal dataSet As System.Data.DataSet, ByVal schemaType As System.Data.SchemaType) As System.Data.DataTable() Implements System.Data.IDataAdapter.FillSchema
        Dim tables(dataSet.Tables.Count - 1) As System.Data.DataTable

        dataSet.Tables.CopyTo(tables, 0)

        Return tables
    End Function

#End Region

#Region "Load"

    ''' <summary>
    ''' Fills a eaAssetType DataTable with values from a Data Reader.
    ''' </summary>
    ''' <param name="dataSet">The eaAssetType dataset to be filled</param>
    ''' <param name="dataRecord">The Data Record containing values</param>
	Public Overridable Function Fill(ByVal dataSet As eaAssetTypeDataSet, ByVal dataRecord As System.Data.IDataRecord) As Integer
		' Only the AssetTypeID column of the record is used, and the row is fetched again from the
		' database by that key; a DBNull key makes the CType conversion throw.
		Return Fill(dataSet, CType(dataRecord("AssetTypeID"), Long))
	End Function

    ''' <summary>
    ''' Fills a eaAssetType DataTable with values from a DataRow.
    ''' </summary>
    ''' <param name="dataSet">The eaAssetType dataset to be filled</param>
    ''' <param name="dataRecord">The DataRow containing values</param>
    Public Overridable Function Fill(ByVal dataSet As eaAssetTypeDataSet, ByVal dataRecord As System.Data.DataRow) As Integer
		' As with the record overload, only AssetTypeID matters and the other columns of the
		' DataRow are ignored.
		Return Fill(dataSet, CType(dataRecord("AssetTypeID"), Long))
	End Function

    ''' <summary>
    ''' Fills a eaAssetType DataTable ordered by AssetTypeID
    ''' </summary>
    ''' <param name="dataSet">The eaAssetType dataset to be filled</param>
    ''' <param name="assetTypeID">The primary key</param>
    Public Overridable Function Fill(ByVal dataSet As eaAssetTypeDataSet, ByVal assetTypeID As Long) As Integer Implements IeaAssetTypeDataAdapter.Fill
        ' A missing key throws instead of returning a status; the message is formatted from the
        ' resource string under "inex" and the table's display name.
        If FillByAssetTypeID(dataSet, assetTypeID) = False Then
            Throw New eaAssetTypeNotFoundException(string.Format(System.Globalization.CultureInfo.InvariantCulture, resourceManager.GetString("inex"), resourceManagerTables.GetString("eaAssetType")))
        End If

        ' The return value is always 0 and carries no row count.
        Return (0)
    End Function

    ''' <summary>
    ''' Fills all rows in a eaAssetType DataTable .
    ''' </summary>
    ''' <param name="dataSet">The eaAssetType dataset to be filled</param>
    Public Overridable Function Fill(ByVal dataSet As eaAssetTypeDataSet) As Integer Implements IeaAssetTypeDataAdapter.Fill
        ' The path depends on whether GetFillParameters was called earlier: without the parameters
        ' every row is loaded, and with them only the row keyed by parameter 0 is loaded.
        If Me.fillDataParameters Is Nothing
            Try
                Me.InitializeMembers()
                ' The connection comes from the DataStore just built, so it joins
                ' daCurrentTransaction when one is set.
                connDefault = Me.dsDefault.GetReadWriteConnection(Me.daCurrentTransaction)

                eaAssetTypeSet = dataSet

                'Method used to load eaAssetType
                LoadChildEaassettype(0, -1)

                ' Marks the loaded rows as Unchanged, so a later Update does not treat them as
                ' inserts.
                dataSet.AcceptChanges()
            Finally
                ' Disposes the DataStore on success and on failure alike.
                Me.Cleanup()
            End Try
        Else
            ' Parameter 0's Value must already hold a number; Long.Parse throws on any other text.
            Fill(dataSet, Long.Parse(fillDataParameters(0).Value.ToString))
        End If

		Return 0
	End Function

    ''' <summary>
    ''' Fills a eaAssetType row ordered by AssetTypeID
    ''' </summary>
    ''' <param name="dataSet">The eaAssetType dataset to be filled</param>
    ''' <param name="assetTypeID">The primary key</param>
    Public Overridable Function FillByAssetTypeID(ByVal dataSet As eaAssetTypeDataSet, ByVal assetTypeID As Long) As Boolean Implements IeaAssetTypeDataAdapter.FillByAssetTypeID
        ' Returns True when a row with the key exists, and False when none does, without throwing.
        Me.InitializeMembers()
        connDefault = Me.dsDefault.GetReadWriteConnection(Me.daCurrentTransaction)

        eaAssetTypeSet = dataSet
        ' The new row stays detached; it only carries the key for ScanByAssetTypeID to bind, and
        ' it is then overwritten with the fetched columns and attached.
        roweaAssetType = eaAssetTypeSet.eaAssetType.NeweaAssetTypeRow()

        ' This key is what ScanByAssetTypeID binds as @AssetTypeID.
        roweaAssetType.AssetTypeID = assetTypeID

        Try

            'Method to load eaAssetType
            LoadByAssetTypeID(0, -1)

            ' Done inside the Try block so that Cleanup still runs if accepting the changes fails.
            dataSet.AcceptChanges()
        Finally
            Me.Cleanup()
        End Try

        ' After loading, RcdFound27 is 1 exactly when at least one row was attached. For example,
        ' with one match the scan loop attaches it, the next read fails and clears the flag, and
        ' then count = 1 sets it back to 1.
        If Me.RcdFound27 = 0 Then
            Return False
        End If

        Return True
    End Function

    ''' <summary>
    ''' Fills all rows in a eaAssetType DataTable ordered by AssetCategoryID.
    ''' </summary>
    ''' <param name="dataSet">The eaAssetType dataset to be filled</param>
    ''' <param name="assetCategoryID">Column value</param>
    Public Overridable Function FillByAssetCategoryID(ByVal dataSet As eaAssetTypeDataSet, ByVal assetCategoryID As Long) As Integer Implements IeaAssetTypeDataAdapter.FillByAssetCategoryID
        ' Appends every row of the given category, ordered by AssetTypeID, and always returns 0
        ' whatever the number of rows.
        Me.InitializeMembers()
        connDefault = Me.dsDefault.GetReadWriteConnection(Me.daCurrentTransaction)

        eaAssetTypeSet = dataSet
        roweaAssetType = eaAssetTypeSet.eaAssetType.NeweaAssetTypeRow()

        ' The category value is carried on the detached row because ScanByAssetCategoryID binds
        ' its parameter from roweaAssetType.
        roweaAssetType.AssetCategoryID = assetCategoryID

        Try
            'Method used to Load eaAssetType
            LoadByAssetCategoryID(0, -1)

            dataSet.AcceptChanges()
        Finally
            Me.Cleanup()
        End Try

        Return (0)
    End Function

    ''' <summary>
    ''' Fills a specific record range in a eaAssetType DataTable ordered by AssetCategoryID
    ''' </summary>
    ''' <param name="dataSet">The eaAssetType dataset to be filled</param>
    ''' <param name="assetCategoryID">Column value</param>
    ''' <param name="startRow">The first record to be copied to the dataset</param>
    ''' <param name="maxRows">The maximum number of rows to fill in the dataset</param>
    Public Overridable Function FillPageByAssetCategoryID(ByVal dataSet As eaAssetTypeDataSet, ByVal assetCategoryID As Long, ByVal startRow As Integer, ByVal maxRows As Integer) as Integer Implements IeaAssetTypeDataAdapter.FillPageByAssetCategoryID
        ' startRow is zero-based. For example, startRow 20 with maxRows 10 selects ROW_NUMBER 21
        ' to 30; startRow 0 with maxRows 10 becomes SELECT TOP 10; a negative maxRows loads every
        ' match and ignores startRow.
        Me.InitializeMembers()
        connDefault = Me.dsDefault.GetReadWriteConnection(Me.daCurrentTransaction)

        eaAssetTypeSet = dataSet
        roweaAssetType = eaAssetTypeSet.eaAssetType.NeweaAssetTypeRow()

        roweaAssetType.AssetCategoryID = assetCategoryID

        Try
            'Method used to Load filtered eaAssetType
		    LoadByAssetCategoryID(startRow, maxRows)

		    dataSet.AcceptChanges()
        Finally
            Me.Cleanup()
        End Try

        ' Always returns 0; GetRecordCountByAssetCategoryID gives the total needed to work out
        ' page counts.
        Return (0)
    End Function

    ''' <summary>
    ''' Retrieves the number of records for the given AssetCategoryID
    ''' </summary>
    ''' <param name="assetCategoryID">Column value</param>
	Public Overridable Function GetRecordCountByAssetCategoryID(ByVal assetCategoryID As Long) As Integer Implements IeaAssetTypeDataAdapter.GetRecordCountByAssetCategoryID
        Dim result As Integer
        Try
            ' Only the DataStore is needed here, so no dataset is touched; the connection is
            ' opened inside the helper.
            Me.InitializeMembers()

            result = GetInternalRecordCountByAssetCategoryID(assetCategoryID)
        Finally
            Me.Cleanup()
        End Try

        Return result
	End Function

    ''' <summary>
    ''' Internal function called by Public GetRecordCountByAssetCategoryID(ByVal assetCategoryID As Long) As Integer
    ''' </summary>
    ''' <param name="assetCategoryID">The assetCategoryID value</param>
	Private Function GetInternalRecordCountByAssetCategoryID(ByVal assetCategoryID As Long) As Integer
        ' NOLOCK reads without taking shared locks, so the count can include rows from
        ' transactions that have not committed yet.
        connDefault = Me.dsDefault.GetReadWriteConnection(Me.daCurrentTransaction)

        cmeaAssetTypeSelect1 = connDefault.GetCommand("SELECT COUNT(*) FROM [eaAssetType] WITH (NOLOCK) WHERE [AssetCategoryID] = @AssetCategoryID ", False)

		' The parameter is added only when the command has none, so a command that already carries
		' it does not get a second copy; its value is then set by position.
		If cmeaAssetTypeSelect1.IDbCommand.Parameters.Count = 0 Then
            cmeaAssetTypeSelect1.IDbCommand.Parameters.Add(Me.dsDefault.GetDbParameter("@AssetCategoryID", System.Data.DbType.Int64))

		End If

		cmeaAssetTypeSelect1.SetParameter(0, assetCategoryID)

		' Column 0 is read straight after FetchData without calling Read, which relies on
		' FetchData leaving the reader on the first record, as the scan methods also do.
		eaAssetTypeSelect1 = cmeaAssetTypeSelect1.FetchData

		' A DBNull result is mapped to 0.
		If eaAssetTypeSelect1.IsDBNull(0) Then
			recordCount = 0
		Else
			recordCount = eaAssetTypeSelect1.GetInt32(0)
		End If
		' The reader is closed before returning so the connection has no open reader when Cleanup
		' disposes the store.
		eaAssetTypeSelect1.Close()

		Return recordCount
	End Function

    ''' <summary>
    ''' Fills all rows in a eaAssetType DataTable ordered by CompanyID.
    ''' </summary>
    ''' <param name="dataSet">The eaAssetType dataset to be filled</param>
    ''' <param name="companyID">Column value</param>
    Public Overridable Function FillByCompanyID(ByVal dataSet As eaAssetTypeDataSet, ByVal companyID As Long) As Integer Implements IeaAssetTypeDataAdapter.FillByCompanyID
        ' Same flow as FillByAssetCategoryID, filtered on CompanyID; always returns 0.
        Me.InitializeMembers()
        connDefault = Me.dsDefault.GetReadWriteConnection(Me.daCurrentTransaction)

        eaAssetTypeSet = dataSet
        roweaAssetType = eaAssetTypeSet.eaAssetType.NeweaAssetTypeRow()

        roweaAssetType.CompanyID = companyID

        Try
            'Method used to Load eaAssetType
            LoadByCompanyID(0, -1)

            dataSet.AcceptChanges()
        Finally
            Me.Cleanup()
        End Try

        Return (0)
    End Function

    ''' <summary>
    ''' Fills a specific record range in a eaAssetType DataTable ordered by CompanyID
    ''' </summary>
    ''' <param name="dataSet">The eaAssetType dataset to be filled</param>
    ''' <param name="companyID">Column value</param>
    ''' <param name="startRow">The first record to be copied to the dataset</param>
    ''' <param name="maxRows">The maximum number of rows to fill in the dataset</param>
    Public Overridable Function FillPageByCompanyID(ByVal dataSet As eaAssetTypeDataSet, ByVal companyID As Long, ByVal startRow As Integer, ByVal maxRows As Integer) as Integer Implements IeaAssetTypeDataAdapter.FillPageByCompanyID
        ' Paging works as in FillPageByAssetCategoryID. For example, startRow 0 with maxRows 25
        ' gives the first 25 rows of the company ordered by AssetTypeID.
        Me.InitializeMembers()
        connDefault = Me.dsDefault.GetReadWriteConnection(Me.daCurrentTransaction)

        eaAssetTypeSet = dataSet
        roweaAssetType = eaAssetTypeSet.eaAssetType.NeweaAssetTypeRow()

        roweaAssetType.CompanyID = companyID

        Try
            'Method used to Load filtered eaAssetType
		    LoadByCompanyID(startRow, maxRows)

		    dataSet.AcceptChanges()
        Finally
            Me.Cleanup()
        End Try

        Return (0)
    End Function

    ''' <summary>
    ''' Retrieves the number of records for the given CompanyID
    ''' </summary>
    ''' <param name="companyID">Column value</param>
	Public Overridable Function GetRecordCountByCompanyID(ByVal companyID As Long) As Integer Implements IeaAssetTypeDataAdapter.GetRecordCountByCompanyID
        ' Wraps the count helper so the DataStore is always disposed, even when the query throws.
        Dim result As Integer
        Try
            Me.InitializeMembers()

            result = GetInternalRecordCountByCompanyID(companyID)
        Finally
            Me.Cleanup()
        End Try

        Return result
	End Function

    ''' <summary>
    ''' Internal function called by Public GetRecordCountByCompanyID(ByVal companyID As Long) As Integer
    ''' </summary>
    ''' <param name="companyID">The companyID value</param>
	Private Function GetInternalRecordCountByCompanyID(ByVal companyID As Long) As Integer
        ' Same pattern as the category count, bound to @CompanyID and with the same NOLOCK
        ' reading.
        connDefault = Me.dsDefault.GetReadWriteConnection(Me.daCurrentTransaction)

        cmeaAssetTypeSelect2 = connDefault.GetCommand("SELECT COUNT(*) FROM [eaAssetType] WITH (NOLOCK) WHERE [CompanyID] = @CompanyID ", False)

		If cmeaAssetTypeSelect2.IDbCommand.Parameters.Count = 0 Then
            cmeaAssetTypeSelect2.IDbCommand.Parameters.Add(Me.dsDefault.GetDbParameter("@CompanyID", System.Data.DbType.Int64))

		End If

		cmeaAssetTypeSelect2.SetParameter(0, companyID)

		eaAssetTypeSelect2 = cmeaAssetTypeSelect2.FetchData

		If eaAssetTypeSelect2.IsDBNull(0) Then
			recordCount = 0
		Else
			recordCount = eaAssetTypeSelect2.GetInt32(0)
		End If
		eaAssetTypeSelect2.Close()

		Return recordCount
	End Function

    ''' <summary>
    ''' Fills a System.Data.DataSet eaAssetType DataTable with values from the database.
    ''' </summary>
    ''' <param name="dataSet">The System.Data.DataSet to be filled</param>
    Public Overridable Function Fill(ByVal dataSet As System.Data.DataSet) As Integer Implements IeaAssetTypeDataAdapter.Fill, System.Data.IDataAdapter.Fill
        ' A typed dataset is filled in place. Any other DataSet gets a temporary typed dataset
        ' that is filled and then merged, so the caller's DataSet receives the eaAssetType table
        ' through Merge.
        eaAssetTypeSet = TryCast(dataSet, eaAssetTypeDataSet)

        If eaAssetTypeSet IsNot Nothing Then
            Return Fill(eaAssetTypeSet)
        Else
            eaAssetTypeSet = New eaAssetTypeDataSet()

            Fill(eaAssetTypeSet)
            ' Merge adds or updates the eaAssetType table in the caller's DataSet according to the
            ' standard DataSet.Merge rules.
            dataSet.Merge(eaAssetTypeSet)

            Return 0
        End If
    End Function
    ''' <summary>
    ''' Unfiltered paging with the same startRow and maxRows rules as the filtered FillPage methods;
    ''' always returns 0.
    ''' </summary>
    Public Overridable Function FillPage(ByVal dataSet As eaAssetTypeDataSet, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer Implements IeaAssetTypeDataAdapter.FillPage
        Me.InitializeMembers()
        connDefault = Me.dsDefault.GetReadWriteConnection(Me.daCurrentTransaction)

        eaAssetTypeSet = dataSet

        Try
            ' LoadChildEaassettype creates its own working row, since no filter value has to be
            ' carried.
            Me.LoadChildEaassettype(startRow, maxRows)

            dataSet.AcceptChanges()
        Finally
            Me.Cleanup()
        End Try
        Return 0
    End Function

    ''' <summary>
    ''' Retrieves the number of records
    ''' </summary>
	Public Overridable Function GetRecordCount() As Integer Implements IeaAssetTypeDataAdapter.GetRecordCount
        ' Counts every row of the table with the same NOLOCK reading as the filtered counts.
        Dim result As Integer
        Try
            Me.InitializeMembers()

            result = GetInternalRecordCount()
        Finally
            Me.Cleanup()
        End Try

        Return result
	End Function

    ''' <summary>
    ''' Internal function called by Public GetRecordCount() As Integer
    ''' </summary>
	Private Function GetInternalRecordCount() As Integer
        connDefault = Me.dsDefault.GetReadWriteConnection(Me.daCurrentTransaction)

        ' No parameters are needed, so unlike the filtered counts there is no parameter guard.
        cmeaAssetTypeSelect3 = connDefault.GetCommand("SELECT COUNT(*) FROM [eaAssetType] WITH (NOLOCK) ", False)
        eaAssetTypeSelect3 = cmeaAssetTypeSelect3.FetchData

		If eaAssetTypeSelect3.IsDBNull(0) Then
			recordCount = 0
		Else
			recordCount = eaAssetTypeSelect3.GetInt32(0)
		End If
		eaAssetTypeSelect3.Close()

		Return recordCount
    End Function
#End Region

#Region "GetFillParameters"
    ''' <summary>
    ''' Builds one Int64 parameter named AssetTypeID from the SqlClient provider factory and caches
    ''' it. From then on Fill(dataSet) reads its Value as the key to fetch, so callers set Value on
    ''' the returned array.
    ''' </summary>
    Public Overridable Function GetFillParameters() As System.Data.IDataParameter() Implements System.Data.IDataAdapter.GetFillParameters
        If Me.fillDataParameters is Nothing Then
            Dim factory As System.Data.Common.DbProviderFactory = System.Data.Common.DbProviderFactories.GetFactory("System.Data.SqlClient")

		    Dim assetTypeIDParameter As System.Data.Common.DbParameter = factory.CreateParameter()
            assetTypeIDParameter.ParameterName = "AssetTypeID"
            assetTypeIDParameter.DbType = System.Data.DbType.Int64
            Me.fillDataParameters = New System.Data.Common.DbParameter() {assetTypeIDParameter}
        End If

        Return fillDataParameters
    End Function
#End Region

#Region "Update"
	''' <summary>
	''' The argument must be an eaAssetTypeDataSet, or the CType throws; Nothing reaches the
	''' ArgumentException branch. Every changed row is written inside one transaction, so one
	''' failing row rolls back the others.
	''' </summary>
	Public Overridable Function Update(ByVal dataSet As System.Data.DataSet) As Integer Implements System.Data.IDataAdapter.Update, IeaAssetTypeDataAdapter.Update
        Dim eaAssetTypeRowEnumerator As System.Collections.IEnumerator

        InitializeMembers()

        eaAssetTypeSet = CType(dataSet, eaAssetTypeDataSet)
        ' The connection is obtained before the null check, which is why the Nothing branch also
        ' calls Cleanup.
        connDefault = Me.dsDefault.GetReadWriteConnection(Me.daCurrentTransaction)
        If Not (eaAssetTypeSet Is Nothing) Then
            Try
                ' Begins a transaction on this connection; every insert, update and delete below
                ' runs inside it.
                connDefault.BeginTransaction()

                ' The table enumerator also yields rows in the Deleted state, since they stay in
                ' the table until AcceptChanges, and the Delete path needs them.
                eaAssetTypeRowEnumerator = eaAssetTypeSet.eaAssetType.GetEnumerator
                While eaAssetTypeRowEnumerator.MoveNext
                    roweaAssetType = CType(eaAssetTypeRowEnumerator.Current, eaAssetTypeDataSet.eaAssetTypeRow)

                    ' Rows that Helpers.IsRowChanged reports as unchanged are skipped and produce
                    ' no SQL or events.
                    If (Helpers.IsRowChanged(roweaAssetType)) Then

                    'read previous state of the row
                    ReadRowEaassettype()
                        'First save data on parent level
                        If roweaAssetType.RowState = System.Data.DataRowState.Added Then
                            ' Added rows are inserted, and the generated key is written back into
                            ' the row.
                            InsertEaassettype()
                        Else
                            ' _Gxremove was set by ReadRowEaassettype, which also swapped
                            ' roweaAssetType for a clone when the row is Deleted.
                            If _Gxremove Then

                                Delete()
                            Else

                                UpdateEaassettype()
                            End If
                        End If
                    End If
                End While
                ' AcceptChanges runs only after every row has been saved and just after the
                ' commit. On failure, the dataset keeps its pending changes so the caller can
                ' retry.
                connDefault.Commit()
                dataSet.AcceptChanges()
            Catch ex As Exception
                ' Any exception from any row, including exceptions thrown by event handlers,
                ' undoes every write made in this Update and is then rethrown.
                connDefault.Rollback()
                Throw ex
            Finally
                Me.Cleanup()
            End Try
        Else
            ' Disposes the store before throwing, because this branch is outside the Try block.
            Me.Cleanup()
            Throw New System.ArgumentException(resourceManager.GetString("nulldset"))
        End If

		Return (0)
	End Function

    ''' <summary>
    ''' Attaches the working row to the table during a load.
    ''' </summary>
    Private Sub LoadRowEaassettype()
        'Used for Parent Loads
        AddRowEaassettype()
    End Sub

	''' <summary>
	''' Captures the values the concurrency check compares against. For rows that are not Added,
	''' these are the Original version, meaning the values as loaded; Added rows have no original
	''' version, so their current values are stored, and the check is then skipped in Insert mode.
	''' </summary>
	Private Sub ReadRowEaassettype()
        'read original database row
        GX_mode = Deklarit.Utils.Mode.FromRowState(roweaAssetType.RowState)
        If Not (roweaAssetType.RowState = System.Data.DataRowState.added) Then
            m__AssetTypeNameOriginal = roweaAssetType("AssetTypeName",System.Data.DataRowVersion.original)
            m__AssetTypeDescriptionOriginal = roweaAssetType("AssetTypeDescription",System.Data.DataRowVersion.original)
            m__AssetTypeModelOriginal = roweaAssetType("AssetTypeModel",System.Data.DataRowVersion.original)
            m__AssetTypeLengthOriginal = roweaAssetType("AssetTypeLength",System.Data.DataRowVersion.original)
            m__AssetTypeWidthOriginal = roweaAssetType("AssetTypeWidth",System.Data.DataRowVersion.original)
            m__AssetTypeHeightOriginal = roweaAssetType("AssetTypeHeight",System.Data.DataRowVersion.original)
            m__AssetTypeWeightOriginal = roweaAssetType("AssetTypeWeight",System.Data.DataRowVersion.original)
            m__AssetTypeCheckoutLengthOriginal = roweaAssetType("AssetTypeCheckoutLength",System.Data.DataRowVersion.original)
            m__AssetManufacturerIDOriginal = roweaAssetType("AssetManufacturerID",System.Data.DataRowVersion.original)
            m__AssetTypeIsActiveOriginal = roweaAssetType("AssetTypeIsActive",System.Data.DataRowVersion.original)
            m__AssetCategoryIDOriginal = roweaAssetType("AssetCategoryID",System.Data.DataRowVersion.original)
            m__CompanyIDOriginal = roweaAssetType("CompanyID",System.Data.DataRowVersion.original)
        Else
            m__AssetTypeNameOriginal = roweaAssetType("AssetTypeName")
            m__AssetTypeDescriptionOriginal = roweaAssetType("AssetTypeDescription")
            m__AssetTypeModelOriginal = roweaAssetType("AssetTypeModel")
            m__AssetTypeLengthOriginal = roweaAssetType("AssetTypeLength")
            m__AssetTypeWidthOriginal = roweaAssetType("AssetTypeWidth")
            m__AssetTypeHeightOriginal = roweaAssetType("AssetTypeHeight")
            m__AssetTypeWeightOriginal = roweaAssetType("AssetTypeWeight")
            m__AssetTypeCheckoutLengthOriginal = roweaAssetType("AssetTypeCheckoutLength")
            m__AssetManufacturerIDOriginal = roweaAssetType("AssetManufacturerID")
            m__AssetTypeIsActiveOriginal = roweaAssetType("AssetTypeIsActive")
            m__AssetCategoryIDOriginal = roweaAssetType("AssetCategoryID")
            m__CompanyIDOriginal = roweaAssetType("CompanyID")
        End If
        ' A Deleted DataRow throws when its default version is read, yet Delete and the
        ' concurrency check read AssetTypeID from roweaAssetType; the row is therefore replaced by
        ' the clone returned by DataSetUtil.CloneOriginalDataRow.
        _Gxremove = (roweaAssetType.RowState = System.Data.DataRowState.Deleted)
        If _Gxremove Then
            roweaAssetType = DirectCast(DataSetUtil.CloneOriginalDataRow(roweaAssetType), eaAssetTypeDataSet.eaAssetTypeRow)
        End If

	End Sub

	''' <summary>
	''' Runs only after a write reported a foreign-key error, and it always ends by throwing. It
	''' throws the category exception if the category is missing, otherwise the company exception if
	''' the company is missing, and otherwise the generic ForeignKeyNotFoundException.
	''' </summary>
	Private Sub CheckIntegrityErrorsEaassettype()
		Dim cmeaAssetCategoryCheck As Deklarit.Data.ReadWriteCommand
        cmeaAssetCategoryCheck =  connDefault.GetCommand("SELECT [AssetCategoryID] FROM [eaAssetCategory] WITH (NOLOCK) WHERE [AssetCategoryID] = @AssetCategoryID ", False)

		If cmeaAssetCategoryCheck.IDbCommand.Parameters.Count = 0 Then
            cmeaAssetCategoryCheck.IDbCommand.Parameters.Add(Me.dsDefault.GetDbParameter("@AssetCategoryID", System.Data.DbType.Int64))
		End If

		' Binds the value taken from the working row, which is the same value that the failed
		' INSERT or UPDATE sent.
		cmeaAssetCategoryCheck.SetParameter(0, roweaAssetType("AssetCategoryID"))

		Dim eaAssetCategoryCheckReader As System.Data.IDataReader
		eaAssetCategoryCheckReader = cmeaAssetCategoryCheck.FetchData

		' No row back means the referenced category does not exist.
		If Not cmeaAssetCategoryCheck.HasMoreRows Then
			' The reader is closed before throwing so the connection is not left with an open
			' reader during rollback.
			eaAssetCategoryCheckReader.Close()
			Throw New eaAssetCategoryForeignKeyNotFoundException(string.Format(System.Globalization.CultureInfo.InvariantCulture, resourceManager.GetString("inex"), resourceManagerTables.GetString("eaAssetCategory")))
		End If

		eaAssetCategoryCheckReader.Close()

		Dim cmxCompaniesCheck As Deklarit.Data.ReadWriteCommand
        cmxCompaniesCheck =  connDefault.GetCommand("SELECT [CompanyID] FROM [xCompanies] WITH (NOLOCK) WHERE [CompanyID] = @CompanyID ", False)

		If cmxCompaniesCheck.IDbCommand.Parameters.Count = 0 Then
            cmxCompaniesCheck.IDbCommand.Parameters.Add(Me.dsDefault.GetDbParameter("@CompanyID", System.Data.DbType.Int64))
		End If

		cmxCompaniesCheck.SetParameter(0, roweaAssetType("CompanyID"))

		Dim xCompaniesCheckReader As System.Data.IDataReader
		xCompaniesCheckReader = cmxCompaniesCheck.FetchData

		' No row back means the referenced company does not exist.
		If Not cmxCompaniesCheck.HasMoreRows Then
			xCompaniesCheckReader.Close()
			Throw New xCompaniesForeignKeyNotFoundException(string.Format(System.Globalization.CultureInfo.InvariantCulture, resourceManager.GetString("inex"), resourceManagerTables.GetString("xCompanies")))
		End If

		xCompaniesCheckReader.Close()

		' Reached when both parent rows exist, so the reported foreign-key error came from some
		' other constraint. Inside this class the unqualified name resolves to the nested
		' ForeignKeyNotFoundException.
		Throw New ForeignKeyNotFoundException(resourceManager.GetString("refinterror"))
	End Sub

    ''' <summary>
    ''' GetByPrimaryKey eaAssetType by primary key.
    ''' Loads the eaAssetType row from the database.
    ''' </summary>
	Private Sub GetByPrimaryKey()
        ' Reads one row by the key in roweaAssetType, overwrites every column of that row from the
        ' reader and sets RcdFound27 to 1 or 0.
        Dim localeaAssetType As Deklarit.Data.ReadWriteCommand
		Dim eaAssetTypeSelectReader As System.Data.IDataReader
        localeaAssetType = connDefault.GetCommand("SELECT [AssetTypeID], [AssetTypeName], [AssetTypeDescription], [AssetTypeModel], [AssetTypeLength], [AssetTypeWidth], [AssetTypeHeight], [AssetTypeWeight], [AssetTypeCheckoutLength], [AssetManufacturerID], [AssetTypeIsActive], [AssetCategoryID], [CompanyID] FROM [eaAssetType] WITH (NOLOCK) WHERE [AssetTypeID] = @AssetTypeID ", False)

        If localeaAssetType.IDbCommand.Parameters.Count = 0 Then
            localeaAssetType.IDbCommand.Parameters.Add(Me.dsDefault.GetDbParameter("@AssetTypeID", System.Data.DbType.Int64))

        End If

        localeaAssetType.SetParameter(0, roweaAssetType("AssetTypeID"))

        eaAssetTypeSelectReader = localeaAssetType.FetchData

        ' HasMoreRows reflects whether FetchData found a record, so the columns are read only when
        ' one exists.
        If localeaAssetType.HasMoreRows Then
            Me.RcdFound27 = 1
            roweaAssetType("AssetTypeID") = Me.dsDefault.Db.GetInt64(eaAssetTypeSelectReader, 0)
            roweaAssetType("AssetTypeName") = Me.dsDefault.Db.GetString(eaAssetTypeSelectReader, 1)
            roweaAssetType("AssetTypeDescription") = Me.dsDefault.Db.GetString(eaAssetTypeSelectReader, 2)
            roweaAssetType("AssetTypeModel") = Me.dsDefault.Db.GetString(eaAssetTypeSelectReader, 3)
            roweaAssetType("AssetTypeLength") = Me.dsDefault.Db.GetInt32(eaAssetTypeSelectReader, 4)
            roweaAssetType("AssetTypeWidth") = Me.dsDefault.Db.GetInt32(eaAssetTypeSelectReader, 5)
            roweaAssetType("AssetTypeHeight") = Me.dsDefault.Db.GetInt32(eaAssetTypeSelectReader, 6)
            roweaAssetType("AssetTypeWeight") = Me.dsDefault.Db.GetInt32(eaAssetTypeSelectReader, 7)
            roweaAssetType("AssetTypeCheckoutLength") = Me.dsDefault.Db.GetInt32(eaAssetTypeSelectReader, 8)
            roweaAssetType("AssetManufacturerID") = Me.dsDefault.Db.GetInt32(eaAssetTypeSelectReader, 9)
            roweaAssetType("AssetTypeIsActive") = Me.dsDefault.Db.GetBoolean(eaAssetTypeSelectReader, 10)
            roweaAssetType("AssetCategoryID") = Me.dsDefault.Db.GetInt64(eaAssetTypeSelectReader, 11)
            roweaAssetType("CompanyID") = Me.dsDefault.Db.GetInt64(eaAssetTypeSelectReader, 12)
            sMode27 = GX_mode
            GX_mode = System.Data.StatementType.Select
            GX_mode = sMode27
        Else
            RcdFound27 = 0
        End If
        eaAssetTypeSelectReader.Close()
    End Sub

    ''' <summary>
    ''' CheckOptimisticConcurrencyeaAssetType Check if data has been modified
    ''' since data was last read from database
    ''' </summary>
	Private Sub CheckOptimisticConcurrencyEaassettype()
        ' Re-reads the stored row and throws when it no longer matches the captured original
        ' values, so an edit or delete never overwrites changes made by someone else since the
        ' load. In Insert mode there is nothing to compare, and the method does nothing.
        Dim localeaAssetType As Deklarit.Data.ReadWriteCommand
        Dim eaAssetTypeSelectReader As System.Data.IDataReader
        If Not GX_mode = System.Data.StatementType.Insert Then
            ' UPDLOCK keeps an update lock on the row until the surrounding transaction ends, so
            ' the row cannot change between this check and the write that follows.
            localeaAssetType = connDefault.GetCommand("SELECT [AssetTypeID], [AssetTypeName], [AssetTypeDescription], [AssetTypeModel], [AssetTypeLength], [AssetTypeWidth], [AssetTypeHeight], [AssetTypeWeight], [AssetTypeCheckoutLength], [AssetManufacturerID], [AssetTypeIsActive], [AssetCategoryID], [CompanyID] FROM [eaAssetType] WITH (UPDLOCK) WHERE [AssetTypeID] = @AssetTypeID ", False)

            If localeaAssetType.IDbCommand.Parameters.Count = 0 Then
                localeaAssetType.IDbCommand.Parameters.Add(Me.dsDefault.GetDbParameter("@AssetTypeID", System.Data.DbType.Int64))

            End If

            localeaAssetType.SetParameter(0, roweaAssetType("AssetTypeID"))

            eaAssetTypeSelectReader = localeaAssetType.FetchData

            ' RecordEaassettype will be locked. Will wait if locked by other user ----------
            If localeaAssetType.Locked Then
                eaAssetTypeSelectReader.Close()
                ' The reader is closed before throwing, which frees the connection for the
                ' rollback in Update.
                Throw New eaAssetTypeDataLockedException(string.Format(System.Globalization.CultureInfo.InvariantCulture, resourceManager.GetString("lock"), resourceManagerTables.GetString("eaAssetType")))

            End If
            _Condition = False
            ' A missing row counts as changed, and OrElse stops before any column is read from an
            ' empty reader. Strings are compared through StringUtil.ObjectStringEquals, and
            ' numbers through Object.Equals on boxed values, which also compares types, so a
            ' dataset column typed Int64 would never equal the Int32 read here. For example, an
            ' original length of 120 against 125 in the database sets _Condition.
            If Not localeaAssetType.HasMoreRows OrElse Not StringUtil.ObjectStringEquals(Me.m__AssetTypeNameOriginal, Me.dsDefault.Db.GetString(eaAssetTypeSelectReader, 1)) OrElse Not StringUtil.ObjectStringEquals(Me.m__AssetTypeDescriptionOriginal, Me.dsDefault.Db.GetString(eaAssetTypeSelectReader, 2)) OrElse Not StringUtil.ObjectStringEquals(Me.m__AssetTypeModelOriginal, Me.dsDefault.Db.GetString(eaAssetTypeSelectReader, 3)) OrElse Not Me.m__AssetTypeLengthOriginal.Equals(Me.dsDefault.Db.GetInt32(eaAssetTypeSelectReader, 4)) OrElse Not Me.m__AssetTypeWidthOriginal.Equals(Me.dsDefault.Db.GetInt32(eaAssetTypeSelectReader, 5)) Then
                _Condition = True
            End If

            ' The second group only runs its comparisons when the first found no difference,
            ' because OrElse returns at the first True.
            If _Condition OrElse Not Me.m__AssetTypeHeightOriginal.Equals(Me.dsDefault.Db.GetInt32(eaAssetTypeSelectReader, 6)) OrElse Not Me.m__AssetTypeWeightOriginal.Equals(Me.dsDefault.Db.GetInt32(eaAssetTypeSelectReader, 7)) OrElse Not Me.m__AssetTypeCheckoutLengthOriginal.Equals(Me.dsDefault.Db.GetInt32(eaAssetTypeSelectReader, 8)) OrElse Not Me.m__AssetManufacturerIDOriginal.Equals(Me.dsDefault.Db.GetInt32(eaAssetTypeSelectReader, 9)) OrElse Not Me.m__AssetTypeIsActiveOriginal.Equals(Me.dsDefault.Db.GetBoolean(eaAssetTypeSelectReader, 10)) Then
                _Condition = True
            End If

            ' Any mismatch from any of the three groups ends here with DataChangedException.
            If _Condition OrElse Not Me.m__AssetCategoryIDOriginal.Equals(Me.dsDefault.Db.GetInt64(eaAssetTypeSelectReader, 11)) OrElse Not Me.m__CompanyIDOriginal.Equals(Me.dsDefault.Db.GetInt64(eaAssetTypeSelectReader, 12)) Then
                eaAssetTypeSelectReader.Close()
                Throw New eaAssetTypeDataChangedException(string.Format(System.Globalization.CultureInfo.InvariantCulture,resourceManager.GetString("waschg"), resourceManagerTables.GetString("eaAssetType")))
            End If
            eaAssetTypeSelectReader.Close()
        End If
    End Sub


	''' <summary>
	''' The order of steps is: concurrency check, Updating event, INSERT, error mapping, Updated
	''' event. A handler on Updating can still edit the row's columns, because the parameters are
	''' read from roweaAssetType afterwards.
	''' </summary>
	Private Sub InsertEaassettype()
		CheckOptimisticConcurrencyEaassettype()
		AfterConfirmEaassettype()
        Dim localInsert As Deklarit.Data.ReadWriteCommand
        Dim localReader As System.Data.IDataReader
        ' AssetTypeID is left out of the column list so that the database generates it, and the
        ' trailing SELECT SCOPE_IDENTITY() returns that value in the same batch.
        localInsert = connDefault.GetCommand("INSERT INTO [eaAssetType] ([AssetTypeName], [AssetTypeDescription], [AssetTypeModel], [AssetTypeLength], [AssetTypeWidth], [AssetTypeHeight], [AssetTypeWeight], [AssetTypeCheckoutLength], [AssetManufacturerID], [AssetTypeIsActive], [AssetCategoryID], [CompanyID]) VALUES (@AssetTypeName, @AssetTypeDescription, @AssetTypeModel, @AssetTypeLength, @AssetTypeWidth, @AssetTypeHeight, @AssetTypeWeight, @AssetTypeCheckoutLength, @AssetManufacturerID, @AssetTypeIsActive, @AssetCategoryID, @CompanyID); SELECT SCOPE_IDENTITY()", False)

		' The twelve parameters are added in the same order as the VALUES list, because
		' SetParameter binds them by index.
		If localInsert.IDbCommand.Parameters.Count = 0 Then
            localInsert.IDbCommand.Parameters.Add(Me.dsDefault.GetDbParameter("@AssetTypeName", System.Data.DbType.String, 50))

            localInsert.IDbCommand.Parameters.Add(Me.dsDefault.GetDbParameter("@AssetTypeDescription", System.Data.DbType.String, 50))

            localInsert.IDbCommand.Parameters.Add(Me.dsDefault.GetDbParameter("@AssetTypeModel", System.Data.DbType.String, 50))

            localInsert.IDbCommand.Parameters.Add(Me.dsDefault.GetDbParameter("@AssetTypeLength", System.Data.DbType.Int32))

            localInsert.IDbCommand.Parameters.Add(Me.dsDefault.GetDbParameter("@AssetTypeWidth", System.Data.DbType.Int32))

            localInsert.IDbCommand.Parameters.Add(Me.dsDefault.GetDbParameter("@AssetTypeHeight", System.Data.DbType.Int32))

            localInsert.IDbCommand.Parameters.Add(Me.dsDefault.GetDbParameter("@AssetTypeWeight", System.Data.DbType.Int32))

            localInsert.IDbCommand.Parameters.Add(Me.dsDefault.GetDbParameter("@AssetTypeCheckoutLength", System.Data.DbType.Int32))

            localInsert.IDbCommand.Parameters.Add(Me.dsDefault.GetDbParameter("@AssetManufacturerID", System.Data.DbType.Int32))

            localInsert.IDbCommand.Parameters.Add(Me.dsDefault.GetDbParameter("@AssetTypeIsActive", System.Data.DbType.Boolean))

            localInsert.IDbCommand.Parameters.Add(Me.dsDefault.GetDbParameter("@AssetCategoryID", System.Data.DbType.Int64))

            localInsert.IDbCommand.Parameters.Add(Me.dsDefault.GetDbParameter("@CompanyID", System.Data.DbType.Int64))

		End If
		' These mask bits go with the ForeignKeyError and DupKey checks made after execution,
		' which take the place of an exception at this point.
		localInsert.ErrorMask  = localInsert.ErrorMask  Or Deklarit.Data.ErrorMask.DBMS
        localInsert.ErrorMask  = localInsert.ErrorMask  Or Deklarit.Data.ErrorMask.DupKey
        ' Each index below must match the position of its parameter added above; index 0 is
        ' AssetTypeName and index 11 is CompanyID.
        localInsert.SetParameter(0, roweaAssetType("AssetTypeName"))

        localInsert.SetParameter(1, roweaAssetType("AssetTypeDescription"))

        localInsert.SetParameter(2, roweaAssetType("AssetTypeModel"))

        localInsert.SetParameter(3, roweaAssetType("AssetTypeLength"))

        localInsert.SetParameter(4, roweaAssetType("AssetTypeWidth"))

        localInsert.SetParameter(5, roweaAssetType("AssetTypeHeight"))

        localInsert.SetParameter(6, roweaAssetType("AssetTypeWeight"))

        localInsert.SetParameter(7, roweaAssetType("AssetTypeCheckoutLength"))

        localInsert.SetParameter(8, roweaAssetType("AssetManufacturerID"))

        localInsert.SetParameter(9, roweaAssetType("AssetTypeIsActive"))

        localInsert.SetParameter(10, roweaAssetType("AssetCategoryID"))

        localInsert.SetParameter(11, roweaAssetType("CompanyID"))

        localReader = localInsert.FetchData
        If Not(localInsert.ForeignKeyError OrElse localInsert.DupKey) Then
            ' SCOPE_IDENTITY() returns a numeric value that is read as Decimal and converted; for
            ' example, a generated 57 becomes 57D and then the Long 57 in the caller's row. The
            ' read is skipped when the insert failed, since no identity is returned then.
            roweaAssetType.AssetTypeID = System.Convert.ToInt64(localReader.GetDecimal(0))
        End If
        ' The reader is closed first so that the lookups in CheckIntegrityErrorsEaassettype can
        ' run on the same connection.
        localReader.Close()
        If localInsert.ForeignKeyError Then
            ' This call never returns normally, so a foreign-key failure always ends the whole
            ' Update.
            CheckIntegrityErrorsEaassettype()
        End If
        If localInsert.DupKey Then
            ' Built with a fixed English format string plus the table's display name.
            Throw New System.Data.ConstraintException(String.Format(System.Globalization.CultureInfo.InvariantCulture, "Duplicate key in {0}", resourceManagerTables.GetString("eaAssetType")))
        End If
        ' RecordEaassettype has been inserted.

        OneaAssetTypeUpdated(New eaAssetTypeEventArgs(roweaAssetType, System.Data.StatementType.insert))


		' Resets IsModified once the row has been written.
		EndLevelEaassettype()
	End Sub

	''' <summary>
	''' Same order of steps as the insert: concurrency check under UPDLOCK, Updating event, then an
	''' UPDATE of all twelve non-key columns keyed by AssetTypeID. Only foreign-key errors are
	''' mapped here.
	''' </summary>
	Private Sub UpdateEaassettype()
		CheckOptimisticConcurrencyEaassettype()
		AfterConfirmEaassettype()

        Dim localUpdate As Deklarit.Data.ReadWriteCommand
        ' Every non-key column is written whether it changed or not, so values a handler set on
        ' the row during Updating are saved as well.
        localUpdate = connDefault.GetCommand("UPDATE [eaAssetType] SET [AssetTypeName]=@AssetTypeName, [AssetTypeDescription]=@AssetTypeDescription, [AssetTypeModel]=@AssetTypeModel, [AssetTypeLength]=@AssetTypeLength, [AssetTypeWidth]=@AssetTypeWidth, [AssetTypeHeight]=@AssetTypeHeight, [AssetTypeWeight]=@AssetTypeWeight, [AssetTypeCheckoutLength]=@AssetTypeCheckoutLength, [AssetManufacturerID]=@AssetManufacturerID, [AssetTypeIsActive]=@AssetTypeIsActive, [AssetCategoryID]=@AssetCategoryID, [CompanyID]=@CompanyID  WHERE [AssetTypeID] = @AssetTypeID", False)

		If localUpdate.IDbCommand.Parameters.Count = 0 Then
            localUpdate.IDbCommand.Parameters.Add(Me.dsDefault.GetDbParameter("@AssetTypeName", System.Data.DbType.String, 50))

            localUpdate.IDbCommand.Parameters.Add(Me.dsDefault.GetDbParameter("@AssetTypeDescription", System.Data.DbType.String, 50))

            localUpdate.IDbCommand.Parameters.Add(Me.dsDefault.GetDbParameter("@AssetTypeModel", System.Data.DbType.String, 50))

            localUpdate.IDbCommand.Parameters.Add(Me.dsDefault.GetDbParameter("@AssetTypeLength", System.Data.DbType.Int32))

            localUpdate.IDbCommand.Parameters.Add(Me.dsDefault.GetDbParameter("@AssetTypeWidth", System.Data.DbType.Int32))

            localUpdate.IDbCommand.Parameters.Add(Me.dsDefault.GetDbParameter("@AssetTypeHeight", System.Data.DbType.Int32))

            localUpdate.IDbCommand.Parameters.Add(Me.dsDefault.GetDbParameter("@AssetTypeWeight", System.Data.DbType.Int32))

            localUpdate.IDbCommand.Parameters.Add(Me.dsDefault.GetDbParameter("@AssetTypeCheckoutLength", System.Data.DbType.Int32))

            localUpdate.IDbCommand.Parameters.Add(Me.dsDefault.GetDbParameter("@AssetManufacturerID", System.Data.DbType.Int32))

            localUpdate.IDbCommand.Parameters.Add(Me.dsDefault.GetDbParameter("@AssetTypeIsActive", System.Data.DbType.Boolean))

            localUpdate.IDbCommand.Parameters.Add(Me.dsDefault.GetDbParameter("@AssetCategoryID", System.Data.DbType.Int64))

            localUpdate.IDbCommand.Parameters.Add(Me.dsDefault.GetDbParameter("@CompanyID", System.Data.DbType.Int64))

            ' The key parameter is added last to match the WHERE clause, and it is bound at index
            ' 12.
            localUpdate.IDbCommand.Parameters.Add(Me.dsDefault.GetDbParameter("@AssetTypeID", System.Data.DbType.Int64))

		End If
		localUpdate.ErrorMask  = localUpdate.ErrorMask  Or Deklarit.Data.ErrorMask.DBMS
        localUpdate.SetParameter(0, roweaAssetType("AssetTypeName"))

        localUpdate.SetParameter(1, roweaAssetType("AssetTypeDescription"))

        localUpdate.SetParameter(2, roweaAssetType("AssetTypeModel"))

        localUpdate.SetParameter(3, roweaAssetType("AssetTypeLength"))

        localUpdate.SetParameter(4, roweaAssetType("AssetTypeWidth"))

        localUpdate.SetParameter(5, roweaAssetType("AssetTypeHeight"))

        localUpdate.SetParameter(6, roweaAssetType("AssetTypeWeight"))

        localUpdate.SetParameter(7, roweaAssetType("AssetTypeCheckoutLength"))

        localUpdate.SetParameter(8, roweaAssetType("AssetManufacturerID"))

        localUpdate.SetParameter(9, roweaAssetType("AssetTypeIsActive"))

        localUpdate.SetParameter(10, roweaAssetType("AssetCategoryID"))

        localUpdate.SetParameter(11, roweaAssetType("CompanyID"))

        localUpdate.SetParameter(12, roweaAssetType("AssetTypeID"))

        localUpdate.ExecuteStmt
		' Only the DBMS mask is set for the update, and a foreign-key failure goes to the same
		' parent checks as the insert, which always throw.
		If localUpdate.ForeignKeyError Then
			CheckIntegrityErrorsEaassettype()
		End If

        OneaAssetTypeUpdated(New eaAssetTypeEventArgs(roweaAssetType, System.Data.StatementType.update))


		EndLevelEaassettype()
	End Sub

	''' <summary>
	''' Gx_mode is forced to Delete so that the concurrency check runs and the Updating event
	''' reports a delete. roweaAssetType is the clone set up by ReadRowEaassettype at this point.
	''' </summary>
	Private Sub Delete()
        Gx_mode = System.Data.StatementType.Delete
        CheckOptimisticConcurrencyEaassettype()
        AfterConfirmEaassettype()
        Dim localDelete As Deklarit.Data.ReadWriteCommand
        localDelete =  connDefault.GetCommand("DELETE FROM [eaAssetType]  WHERE [AssetTypeID] = @AssetTypeID", False)

        If localDelete.IDbCommand.Parameters.Count = 0 Then
            localDelete.IDbCommand.Parameters.Add(Me.dsDefault.GetDbParameter("@AssetTypeID", System.Data.DbType.Int64))

        End If
        localDelete.ErrorMask  = localDelete.ErrorMask  Or Deklarit.Data.ErrorMask.DBMS
        localDelete.SetParameter(0, roweaAssetType("AssetTypeID"))


        ' Deletes by key only; a changed or missing row has already been rejected by the
        ' concurrency check.
        localDelete.ExecuteStmt
        If localDelete.ForeignKeyError Then
            ' A foreign-key failure means other rows still reference this type, and
            ' CheckDeleteErrorsEaassettype looks for a referencing asset.
            CheckDeleteErrorsEaassettype()
        End If


        ' The Updated event receives the working row with StatementType Delete.
        OneaAssetTypeUpdated(New eaAssetTypeEventArgs(roweaAssetType, System.Data.StatementType.delete))


		roweaAssetType.Delete()
		sMode27 = GX_mode
		GX_mode = System.Data.StatementType.Delete
			EndLevelEaassettype()
		GX_mode = sMode27
	End Sub

	''' <summary>
	''' Looks for any eaAsset row that references this AssetTypeID; TOP 1 is enough, since only the
	''' existence of such a row matters.
	''' </summary>
	Private Sub CheckDeleteErrorsEaassettype()
        'Check parent level dependencies
        Dim eaAssetcheck As Deklarit.Data.ReadWriteCommand
		eaAssetcheck = connDefault.GetCommand("SELECT TOP 1 [AssetID] FROM [eaAsset] WITH (NOLOCK) WHERE [AssetTypeID] = @AssetTypeID ", False)

        If eaAssetcheck.IDbCommand.Parameters.Count = 0 Then
			eaAssetcheck.IDbCommand.Parameters.Add(Me.dsDefault.GetDbParameter("@AssetTypeID", System.Data.DbType.Int64))
		End If

		eaAssetcheck.SetParameter(0, roweaAssetType("AssetTypeID"))

		Dim eaAssetcheckReader As System.Data.IDataReader
		eaAssetcheckReader = eaAssetcheck.FetchData
		If eaAssetcheck.HasMoreRows Then
			eaAssetcheckReader.Close()
			' The message is formatted with the current culture from the resource string under
			' "del" and the literal table name.
			Throw New eaAssetInvalidDeleteException(String.Format(resourceManager.GetString("del"),"eaAsset"))
		End If

		eaAssetcheckReader.Close()
	End Sub

	''' <summary>
	''' Resets IsModified; it is called after each insert, update and delete.
	''' </summary>
	Private Sub EndLevelEaassettype()
		Me.IsModified  = 0
	End Sub

	''' <summary>
	''' Builds one of three SQL shapes for the key filter. When maxRows is negative every match is
	''' selected. When maxRows is 0 or more and startRow is 0, TOP maxRows is used. Otherwise a
	''' ROW_NUMBER window over AssetTypeID is used; for example, startRow 5 with maxRows 3 gives
	''' DK_PAGENUM BETWEEN 6 AND 8.
	''' </summary>
	Private Sub ScanByAssetTypeID(ByVal startRow As Integer, ByVal maxRows As Integer)

		Me.m_WhereString  = " WHERE TM1.[AssetTypeID] = @AssetTypeID"

        If maxRows >= 0 Then
            If startRow = 0 Then
			    ' maxRows is an Integer turned to text, so only digits are spliced in; the filter
			    ' value itself always goes through a parameter.
			    Me.scmdbuf = "SELECT TOP " & maxRows.ToString() & "  " & m_SelectString27 & "  FROM [eaAssetType] TM1 WITH (NOLOCK)" & Me.m_WhereString  & " ORDER BY TM1.[AssetTypeID]"
		    Else
			    ' The extra DK_PAGENUM column comes after the thirteen listed columns, so reading
			    ' by indexes 0 to 12 ignores it.
			    Me.scmdbuf = " SELECT * FROM ( SELECT  " & m_SelectString27 & ", ROW_NUMBER() OVER  (  ORDER BY TM1.[AssetTypeID] ) AS DK_PAGENUM   FROM [eaAssetType] TM1 WITH (NOLOCK) " & Me.m_WhereString  & " ) AS DK_PAGE WHERE DK_PAGENUM BETWEEN " & (startRow + 1).ToString() & " AND " & (startRow + maxRows).ToString()
            End If
		Else
			Me.scmdbuf = "SELECT " & m_SelectString27 & " FROM [eaAssetType] TM1 WITH (NOLOCK)" & Me.m_WhereString  & " ORDER BY TM1.[AssetTypeID] "
		End If

		Me.cmeaAssetTypeSelect6 = connDefault.GetCommand(Me.scmdbuf, False)

		If cmeaAssetTypeSelect6.IDbCommand.Parameters.Count  = 0 Then
            cmeaAssetTypeSelect6.IDbCommand.Parameters.Add(Me.dsDefault.GetDbParameter("@AssetTypeID", System.Data.DbType.Int64))

		End If

		' The key is bound from the working row the caller prepared.
		cmeaAssetTypeSelect6.SetParameter(0, roweaAssetType("AssetTypeID"))

		eaAssetTypeSelect6 = cmeaAssetTypeSelect6.FetchData

		' RcdFound27 is cleared so that ScanLoadEaassettype alone decides whether a first record
		' exists.
		Me.RcdFound27 = 0
		ScanLoadEaassettype()
		' maxRows is passed on so the loop also stops at the page size under the ROW_NUMBER shape.
		LoadDataEaassettype(maxRows)
	End Sub

	''' <summary>
	''' Same three SQL shapes as ScanByAssetTypeID, filtered on CompanyID and still ordered by
	''' AssetTypeID.
	''' </summary>
	Private Sub ScanByCompanyID(ByVal startRow As Integer, ByVal maxRows As Integer)

		Me.m_WhereString  = " WHERE TM1.[CompanyID] = @CompanyID"

        If maxRows >= 0 Then
            If startRow = 0 Then
			    Me.scmdbuf = "SELECT TOP " & maxRows.ToString() & "  " & m_SelectString27 & "  FROM [eaAssetType] TM1 WITH (NOLOCK)" & Me.m_WhereString  & " ORDER BY TM1.[AssetTypeID]"
		    Else
			    Me.scmdbuf = " SELECT * FROM ( SELECT  " & m_SelectString27 & ", ROW_NUMBER() OVER  (  ORDER BY TM1.[AssetTypeID] ) AS DK_PAGENUM   FROM [eaAssetType] TM1 WITH (NOLOCK) " & Me.m_WhereString  & " ) AS DK_PAGE WHERE DK_PAGENUM BETWEEN " & (startRow + 1).ToString() & " AND " & (startRow + maxRows).ToString()
            End If
		Else
			Me.scmdbuf = "SELECT " & m_SelectString27 & " FROM [eaAssetType] TM1 WITH (NOLOCK)" & Me.m_WhereString  & " ORDER BY TM1.[AssetTypeID] "
		End If

		Me.cmeaAssetTypeSelect6 = connDefault.GetCommand(Me.scmdbuf, False)

		If cmeaAssetTypeSelect6.IDbCommand.Parameters.Count  = 0 Then
            cmeaAssetTypeSelect6.IDbCommand.Parameters.Add(Me.dsDefault.GetDbParameter("@CompanyID", System.Data.DbType.Int64))

		End If

		' The company value was placed on the detached working row by FillByCompanyID or
		' FillPageByCompanyID.
		cmeaAssetTypeSelect6.SetParameter(0, roweaAssetType("CompanyID"))

		eaAssetTypeSelect6 = cmeaAssetTypeSelect6.FetchData

		Me.RcdFound27 = 0
		ScanLoadEaassettype()
		LoadDataEaassettype(maxRows)
	End Sub

	''' <summary>
	''' Same three SQL shapes as ScanByAssetTypeID, filtered on AssetCategoryID and still ordered by
	''' AssetTypeID.
	''' </summary>
	Private Sub ScanByAssetCategoryID(ByVal startRow As Integer, ByVal maxRows As Integer)

		Me.m_WhereString  = " WHERE TM1.[AssetCategoryID] = @AssetCategoryID"

        If maxRows >= 0 Then
            If startRow = 0 Then
			    Me.scmdbuf = "SELECT TOP " & maxRows.ToString() & "  " & m_SelectString27 & "  FROM [eaAssetType] TM1 WITH (NOLOCK)" & Me.m_WhereString  & " ORDER BY TM1.[AssetTypeID]"
		    Else
			    Me.scmdbuf = " SELECT * FROM ( SELECT  " & m_SelectString27 & ", ROW_NUMBER() OVER  (  ORDER BY TM1.[AssetTypeID] ) AS DK_PAGENUM   FROM [eaAssetType] TM1 WITH (NOLOCK) " & Me.m_WhereString  & " ) AS DK_PAGE WHERE DK_PAGENUM BETWEEN " & (startRow + 1).ToString() & " AND " & (startRow + maxRows).ToString()
            End If
		Else
			Me.scmdbuf = "SELECT " & m_SelectString27 & " FROM [eaAssetType] TM1 WITH (NOLOCK)" & Me.m_WhereString  & " ORDER BY TM1.[AssetTypeID] "
		End If

		Me.cmeaAssetTypeSelect6 = connDefault.GetCommand(Me.scmdbuf, False)

		If cmeaAssetTypeSelect6.IDbCommand.Parameters.Count  = 0 Then
            cmeaAssetTypeSelect6.IDbCommand.Parameters.Add(Me.dsDefault.GetDbParameter("@AssetCategoryID", System.Data.DbType.Int64))

		End If

		cmeaAssetTypeSelect6.SetParameter(0, roweaAssetType("AssetCategoryID"))

		eaAssetTypeSelect6 = cmeaAssetTypeSelect6.FetchData

		Me.RcdFound27 = 0
		ScanLoadEaassettype()
		LoadDataEaassettype(maxRows)
	End Sub

	''' <summary>
	''' Unfiltered scan: m_WhereString stays empty, so no WHERE clause appears and no parameter is
	''' bound.
	''' </summary>
	Private Sub ScanStartEaassettype(ByVal startRow As Integer, ByVal maxRows As Integer)

		Me.m_WhereString  = ""

		If maxRows >= 0 Then
            If startRow = 0 Then
			    Me.scmdbuf = "SELECT TOP " & maxRows.ToString() & "  " & m_SelectString27 & "  FROM [eaAssetType] TM1 WITH (NOLOCK)" & Me.m_WhereString  & " ORDER BY TM1.[AssetTypeID]"
            Else
                ' For example, startRow 100 with maxRows 50 selects rows 101 to 150 of the whole
                ' table by AssetTypeID.
                Me.scmdbuf = " SELECT * FROM ( SELECT  " & m_SelectString27 & ", ROW_NUMBER() OVER  (  ORDER BY TM1.[AssetTypeID] ) AS DK_PAGENUM   FROM [eaAssetType] TM1 WITH (NOLOCK) " & Me.m_WhereString  & " ) AS DK_PAGE WHERE DK_PAGENUM BETWEEN " & (startRow + 1).ToString() & " AND " & (startRow + maxRows).ToString()
            End If
		Else
			Me.scmdbuf = "SELECT " & m_SelectString27 & " FROM [eaAssetType] TM1 WITH (NOLOCK)" & Me.m_WhereString  & " ORDER BY TM1.[AssetTypeID] "
		End If

		Me.cmeaAssetTypeSelect6 = connDefault.GetCommand(Me.scmdbuf, False)

		eaAssetTypeSelect6 = cmeaAssetTypeSelect6.FetchData

		Me.RcdFound27 = 0
		ScanLoadEaassettype()
		LoadDataEaassettype(maxrows)
	End Sub

	''' <summary>
	''' Advances the shared reader and stores the result in HasMoreRows, which ScanLoadEaassettype
	''' checks next.
	''' </summary>
	Private Sub ScanNextEaassettype()
		cmeaAssetTypeSelect6.HasMoreRows = eaAssetTypeSelect6.Read()
		Me.RcdFound27 = 0
		ScanLoadEaassettype()
	End Sub

	''' <summary>
	''' Copies the current record into the working row by index, following the order of
	''' m_SelectString27. When there is no record, the row is left unchanged and RcdFound27 keeps
	''' the 0 set by the caller.
	''' </summary>
	Private Sub ScanLoadEaassettype()
		Me.Gx_mode  = System.Data.StatementType.Select
		If cmeaAssetTypeSelect6.HasMoreRows = true Then
			Me.RcdFound27 = 1
            roweaAssetType("AssetTypeID") = Me.dsDefault.Db.GetInt64(eaAssetTypeSelect6, 0)
            roweaAssetType("AssetTypeName") = Me.dsDefault.Db.GetString(eaAssetTypeSelect6, 1)
            roweaAssetType("AssetTypeDescription") = Me.dsDefault.Db.GetString(eaAssetTypeSelect6, 2)
            roweaAssetType("AssetTypeModel") = Me.dsDefault.Db.GetString(eaAssetTypeSelect6, 3)
            roweaAssetType("AssetTypeLength") = Me.dsDefault.Db.GetInt32(eaAssetTypeSelect6, 4)
            roweaAssetType("AssetTypeWidth") = Me.dsDefault.Db.GetInt32(eaAssetTypeSelect6, 5)
            roweaAssetType("AssetTypeHeight") = Me.dsDefault.Db.GetInt32(eaAssetTypeSelect6, 6)
            roweaAssetType("AssetTypeWeight") = Me.dsDefault.Db.GetInt32(eaAssetTypeSelect6, 7)
            roweaAssetType("AssetTypeCheckoutLength") = Me.dsDefault.Db.GetInt32(eaAssetTypeSelect6, 8)
            roweaAssetType("AssetManufacturerID") = Me.dsDefault.Db.GetInt32(eaAssetTypeSelect6, 9)
            roweaAssetType("AssetTypeIsActive") = Me.dsDefault.Db.GetBoolean(eaAssetTypeSelect6, 10)
            roweaAssetType("AssetCategoryID") = Me.dsDefault.Db.GetInt64(eaAssetTypeSelect6, 11)
            roweaAssetType("CompanyID") = Me.dsDefault.Db.GetInt64(eaAssetTypeSelect6, 12)
		End If
	End Sub


	''' <summary>
	''' Closes the shared reader that the Scan method opened.
	''' </summary>
	Private Sub ScanEndEaassettype()
		eaAssetTypeSelect6.Close
	End Sub

    Private Sub AfterConfirmEaassettype()

        ' Raised before any SQL for the row; an exception thrown by a handler stops the Update and
        ' rolls back the transaction.
        OneaAssetTypeUpdating(New eaAssetTypeEventArgs(roweaAssetType, Gx_mode))

    End Sub

    ''' <summary>
    ''' The new row is detached and only joins the table when AddRowEaassettype runs.
    ''' </summary>
    Private Sub CreateNewRowEaassettype()
        roweaAssetType = eaAssetTypeSet.eaAssetType.NeweaAssetTypeRow()
    End Sub

    ''' <summary>
    ''' Load eaAssetType table starting from a specific row
    ''' <para> MaxRows may specify the maximum number of rows</para>
    ''' </summary>
    ''' <param name="startRow">The first record to be selected</param>
    ''' <param name="maxRows">The maximum number of records to select (-1 selects all)</param>
    Private Sub LoadChildEaassettype(ByVal startRow As Integer, ByVal maxRows As Integer)
        ' A fresh working row is needed first, because the unfiltered scan writes the first record
        ' straight into roweaAssetType.
        CreateNewRowEaassettype()

        ' The EnforceConstraints setting is saved here and put back after loading, so the caller's
        ' setting survives the load.
        Dim ec As Boolean = eaAssetTypeSet.EnforceConstraints

        ' BeginLoadData suspends notifications, index upkeep and constraints while rows are added,
        ' and EndLoadData checks the constraints again.
        eaAssetTypeSet.eaAssetType.BeginLoadData()
        ScanStartEaassettype(startRow, maxRows)
        eaAssetTypeSet.eaAssetType.EndLoadData()

        eaAssetTypeSet.EnforceConstraints = ec
    End Sub

    ''' <summary>
    ''' Attaches the record already loaded, then repeats: start a new row, read the next record,
    ''' attach it. With maxRows 2 and five matches, two rows are attached and the loop stops at
    ''' count = 2. With -1 the count never matches, so every record is attached.
    ''' </summary>
    Private Sub LoadDataEaassettype(ByVal maxRows As Integer)
        Dim count As Integer = 0

        If RcdFound27 <> 0 Then
            ' Copies the current record again into the same working row; the values are those
            ' already loaded by the Scan method.
            ScanLoadEaassettype()

            While (RcdFound27 <> 0) AndAlso (count <> maxRows)
                count = count + 1
                LoadRowEaassettype()
                ' After the last record this new row is left detached and is dropped when
                ' roweaAssetType is repointed below.
                CreateNewRowEaassettype()
                ScanNextEaassettype()
            End While

            ' Restores the found flag, because the final failed read cleared it even though rows
            ' were attached.
            If count > 0 Then
                RcdFound27 = 1
            End If
        End If

        ScanEndEaassettype()

        ' The dataset is the caller's and may already hold rows, so the last row is not always one
        ' loaded by this call.
        If eaAssetTypeSet.eaAssettype.Count > 0 Then
            roweaAssetType = eaAssetTypeSet.eaAssettype(eaAssetTypeSet.eaAssettype.Count - 1)
        End If
    End Sub

    ''' <summary>
    ''' Loads by AssetTypeID returning a typed eaAssetType dataset.
    ''' <para>MaxRows may specify the maximum number of rows</para>
    ''' </summary>
    ''' <param name="startRow">The first record to be selected</param>
    ''' <param name="maxRows">The maximum number of records to select (-1 selects all)</param>
    Private Sub LoadByAssetTypeID(ByVal startRow As Integer, ByVal maxRows As Integer)
        ' The saved setting is restored after EndLoadData, as in LoadChildEaassettype.
        Dim ec As Boolean = eaAssetTypeSet.EnforceConstraints

        eaAssetTypeSet.eaAssetType.BeginLoadData()
        ScanByAssetTypeID(startRow, maxRows)
        eaAssetTypeSet.eaAssetType.EndLoadData()

        eaAssetTypeSet.EnforceConstraints = ec


        If eaAssetTypeSet.eaAssettype.Count > 0 Then
            roweaAssetType = eaAssetTypeSet.eaAssettype(eaAssetTypeSet.eaAssettype.Count - 1)
        End If
    End Sub

    ''' <summary>
    ''' Loads by AssetCategoryID returning a typed eaAssetType dataset.
    ''' <para>MaxRows may specify the maximum number of rows</para>
    ''' </summary>
    ''' <param name="startRow">The first record to be selected</param>
    ''' <param name="maxRows">The maximum number of records to select (-1 selects all)</param>
    Private Sub LoadByAssetCategoryID(ByVal startRow As Integer, ByVal maxRows As Integer)
        Dim ec As Boolean = eaAssetTypeSet.EnforceConstraints

        eaAssetTypeSet.eaAssetType.BeginLoadData()
        ScanByAssetCategoryID(startRow, maxRows)
        eaAssetTypeSet.eaAssetType.EndLoadData()

        eaAssetTypeSet.EnforceConstraints = ec


        If eaAssetTypeSet.eaAssettype.Count > 0 Then
            roweaAssetType = eaAssetTypeSet.eaAssettype(eaAssetTypeSet.eaAssettype.Count - 1)
        End If
    End Sub

    ''' <summary>
    ''' Loads by CompanyID returning a typed eaAssetType dataset.
    ''' <para>MaxRows may specify the maximum number of rows</para>
    ''' </summary>
    ''' <param name="startRow">The first record to be selected</param>
    ''' <param name="maxRows">The maximum number of records to select (-1 selects all)</param>
    Private Sub LoadByCompanyID(ByVal startRow As Integer, ByVal maxRows As Integer)
        Dim ec As Boolean = eaAssetTypeSet.EnforceConstraints

        eaAssetTypeSet.eaAssetType.BeginLoadData()
        ScanByCompanyID(startRow, maxRows)
        eaAssetTypeSet.eaAssetType.EndLoadData()

        eaAssetTypeSet.EnforceConstraints = ec


        If eaAssetTypeSet.eaAssettype.Count > 0 Then
            roweaAssetType = eaAssetTypeSet.eaAssettype(eaAssetTypeSet.eaAssettype.Count - 1)
        End If
    End Sub


	''' <summary>
	''' Adds the working row to the typed table.
	''' </summary>
	Private Sub AddRowEaassettype()
		eaAssetTypeSet.eaAssettype.AddeaAssetTypeRow(roweaAssetType)
	End Sub

#End Region

#Region "UpdateEvents"

   ''' <summary>
   ''' Defines the Event signature which carries the eaAssetTypeEventArgs
   ''' </summary>
   ''' <param name="sender">The Event sender</param>
   ''' <param name="e">The Event's arguments</param>
    Public Delegate Sub eaAssetTypeUpdateEventHandler(ByVal sender As Object, ByVal e As eaAssetTypeEventArgs)

   ''' <summary>
   ''' Defines the Event carrying the information about an inserted, updated or deleted record
   ''' </summary>
    Public Class eaAssetTypeEventArgs
        Inherits System.EventArgs

        Private m_statementType As System.Data.StatementType
        Private m_dataRow As eaAssetTypeDataSet.eaAssetTypeRow

        ''' <summary>
        ''' The row passed in is the adapter's working row itself, so a handler that edits its
        ''' columns during Updating changes the values written.
        ''' </summary>
        Public Sub New(ByVal row As eaAssetTypeDataSet.eaAssetTypeRow, ByVal statementType As System.Data.StatementType)
            m_dataRow = row
            m_statementType = statementType
        End Sub

        Public ReadOnly Property StatementType() As System.Data.StatementType
            Get
                StatementType = m_statementType
            End Get
        End Property

        ''' <summary>
        ''' Assigning a different row here changes only this argument object; the adapter keeps
        ''' writing from roweaAssetType.
        ''' </summary>
        Public Property Row() As eaAssetTypeDataSet.eaAssetTypeRow
            Get
                Row = m_dataRow
            End Get

            Set(ByVal Value As eaAssetTypeDataSet.eaAssetTypeRow)
                m_dataRow = Value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Raised after each row's statement succeeds but before the commit, so a later failure in the
    ''' same Update can still roll that change back.
    ''' </summary>
    Public Event eaAssetTypeUpdated As eaAssetTypeUpdateEventHandler

    Private Sub OneaAssetTypeUpdated(ByVal e As eaAssetTypeEventArgs)
        ' The backing field is Nothing when there are no subscribers, and the event is raised only
        ' when it is not.
        If Not (eaAssetTypeUpdatedEvent Is Nothing) Then
            RaiseEvent eaAssetTypeUpdated(Me, e)
        End If
    End Sub

    ''' <summary>
    ''' Raised before each row's statement through AfterConfirmEaassettype, carrying the statement
    ''' kind from Gx_mode.
    ''' </summary>
    Public Event eaAssetTypeUpdating As eaAssetTypeUpdateEventHandler

    Private Sub OneaAssetTypeUpdating(ByVal e As eaAssetTypeEventArgs)
        If Not (eaAssetTypeUpdatingEvent Is Nothing) Then
            RaiseEvent eaAssetTypeUpdating(Me, e)
        End If
    End Sub
#End Region

#Region "Custom Exceptions"

    ''' <summary>
    ''' Thrown by Fill(dataSet, assetTypeID) when no row has the requested key.
    ''' </summary>
    <Serializable()> Public Class eaAssetTypeNotFoundException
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
        ''' Serialization constructor, which lets this Serializable exception be rebuilt when it is
        ''' deserialized.
        ''' </summary>
        Protected Sub New(ByVal info As System.Runtime.Serialization.SerializationInfo, ByVal context As System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
        End Sub
    End Class

    ''' <summary>
    ''' Thrown from CheckIntegrityErrorsEaassettype when the referenced category row is missing.
    ''' </summary>
    <Serializable()> Public Class eaAssetCategoryForeignKeyNotFoundException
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

        Protected Sub New(ByVal info As System.Runtime.Serialization.SerializationInfo, ByVal context As System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
        End Sub
    End Class

    ''' <summary>
    ''' Thrown from CheckIntegrityErrorsEaassettype when the referenced company row is missing.
    ''' </summary>
    <Serializable()> Public Class xCompaniesForeignKeyNotFoundException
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

        Protected Sub New(ByVal info As System.Runtime.Serialization.SerializationInfo, ByVal context As System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
        End Sub
    End Class

    ''' <summary>
    ''' Thrown from CheckIntegrityErrorsEaassettype when both parents exist but the foreign-key
    ''' error remains; inside this class it hides the Deklarit type of the same name.
    ''' </summary>
    <Serializable()> Public Class ForeignKeyNotFoundException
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

        Protected Sub New(ByVal info As System.Runtime.Serialization.SerializationInfo, ByVal context As System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
        End Sub
    End Class

    ''' <summary>
    ''' Thrown by the concurrency check when the row is reported as locked.
    ''' </summary>
    <Serializable()> Public Class eaAssetTypeDataLockedException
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

        Protected Sub New(ByVal info As System.Runtime.Serialization.SerializationInfo, ByVal context As System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
        End Sub
    End Class

    ''' <summary>
    ''' Thrown by the concurrency check when the row is missing or any captured value differs from
    ''' the database.
    ''' </summary>
    <Serializable()> Public Class eaAssetTypeDataChangedException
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

        Protected Sub New(ByVal info As System.Runtime.Serialization.SerializationInfo, ByVal context As System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
        End Sub
    End Class

    ''' <summary>
    ''' Thrown from CheckDeleteErrorsEaassettype when an eaAsset row still references the type being
    ''' deleted.
    ''' </summary>
    <Serializable()> Public Class eaAssetInvalidDeleteException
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

        Protected Sub New(ByVal info As System.Runtime.Serialization.SerializationInfo, ByVal context As System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
        End Sub
    End Class

#End Region

#Region "Helper Functions"
    ''' <summary>
    ''' Called in Finally by every public operation; the next call builds a new DataStore through
    ''' InitializeMembers.
    ''' </summary>
    Protected Sub Cleanup()
        dsDefault.Dispose()
    End Sub


    Private Sub Initialize()

        resourceManager = Deklarit.Utils.ResourceManager.Instance
        ' Table display names for exception messages come from the "Tables" resources of the
        ' running assembly.
        resourceManagerTables = new System.Resources.ResourceManager("Tables", System.Reflection.Assembly.GetExecutingAssembly)

        RcdFound27 = 0
        scmdbuf = ""
        recordCount = 0
        _Gxremove = false
        ' These placeholders are replaced by ReadRowEaassettype before any comparison uses them.
        m__AssetTypeNameOriginal = New Object
        m__AssetTypeDescriptionOriginal = New Object
        m__AssetTypeModelOriginal = New Object
        m__AssetTypeLengthOriginal = New Object
        m__AssetTypeWidthOriginal = New Object
        m__AssetTypeHeightOriginal = New Object
        m__AssetTypeWeightOriginal = New Object
        m__AssetTypeCheckoutLengthOriginal = New Object
        m__AssetManufacturerIDOriginal = New Object
        m__AssetTypeIsActiveOriginal = New Object
        m__AssetCategoryIDOriginal = New Object
        m__CompanyIDOriginal = New Object
        _Condition = False
        IsModified  = 0
        m_WhereString  = ""
        ' A transaction assigned explicitly takes precedence; otherwise the adapter picks up
        ' whatever object is in the thread's named slot, which may be Nothing.
        If Transaction Is Nothing Then
            Transaction = System.Threading.Thread.GetData(System.Threading.Thread.GetNamedDataSlot(DeklaritTransaction.TransactionSlotName))
        End If
    End Sub
#End Region

End Class
