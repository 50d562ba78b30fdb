Option Explicit On 
Option Strict On

Imports System.Globalization
Imports System.Data.Common
Imports System.Resources
Imports Deklarit 
Imports Deklarit.Data
Imports System.Runtime.Serialization

''' <summary>
''' The eaDiscrepancyDataAdapter Adapter object 
''' </summary>
Public Class eaDiscrepancyDataAdapter
    Implements System.Data.IDataAdapter
    Implements IeaDiscrepancyDataAdapter

    Private eaDiscrepancySet As eaDiscrepancyDataSet

    ''' <summary>
    ''' The Transaction property specifies that all SQL Statements will be invoked in the context of that transaction
    ''' </summary>
    Private daCurrentTransaction As System.Data.IDbTransaction
    ''' <summary>
    ''' Initialize also fills this from the thread's named data slot when it is still Nothing,
    ''' and every connection in this class is opened with it.
    ''' </summary>
    Public Property Transaction() As IDbTransaction
        Get
            Return daCurrentTransaction
        End Get
        Set(ByVal Value As IDbTransaction)
            daCurrentTransaction = Value
        End Set
    End Property

    ' * Row Data Structure
    Private roweaDiscrepancy As eaDiscrepancyDataSet.eaDiscrepancyRow
    ' * Specifies an array of parameters to be used when doing a User Defined Select
    Private fillDataParameters() As DbParameter

    ''' <summary>
    ''' ScanLoadEadiscrepancy reads these columns by ordinal 0 to 4, so this order
    ''' (DiscrepancyID, DiscrepancyAssetNo, LocationID, SiteID, DiscrepancyStatusID) must not
    ''' change unless those reads change with it. The paging query adds DK_PAGENUM after these
    ''' columns, so ordinals 0 to 4 stay the same.
    ''' </summary>
    Private ReadOnly m_SelectString43 As String = "TM1.[DiscrepancyID], TM1.[DiscrepancyAssetNo], TM1.[LocationID], T2.[SiteID], TM1.[DiscrepancyStatusID]"

    Public Property MissingMappingAction() As System.Data.MissingMappingAction Implements System.Data.IDataAdapter.MissingMappingAction
        Get
            ' This always returns Passthrough, and the setter discards any assigned value.
            Return System.Data.MissingMappingAction.Passthrough
        End Get
        Set(ByVal Value As System.Data.MissingMappingAction)
            ' Not Implemented
        End Set
    End Property

    Public Property MissingSchemaAction() As MissingSchemaAction Implements System.Data.IDataAdapter.MissingSchemaAction
        Get
            ' This always returns Ignore, and the setter discards any assigned value.
            Return System.Data.MissingSchemaAction.Ignore
        End Get
        Set(ByVal Value As System.Data.MissingSchemaAction)
            ' Not Implemented
        End Set
    End Property

    Public ReadOnly Property TableMappings() As ITableMappingCollection Implements IDataAdapter.TableMappings
        Get
            ' A new empty collection is returned on every get, so any mappings added to it are
            ' lost.
            Return New DataTableMappingCollection
        End Get
    End Property

    ''' <summary>
    ''' Creates or configures a DataTable to mirror the schema in a DataSet.
    ''' </summary>
    ''' <param name="dataSet">The DataSet to be filled.</param>
    ''' <param name="schemaType">A System.Data.SchemaType. This is ignored</param>
    ''' <returns>The DataTable[] that contains the schema.</returns>
    Public Overridable Function FillSchema(ByVal dataSet As DataSet, ByVal schemaType As SchemaType) As DataTable() Implements IDataAdapter.FillSchema
        ' Only the existing tables are returned; schemaType is ignored and nothing is created.
        ' An empty dataset gives an upper bound of -1 and therefore a zero-length array.
        Dim dataTables(dataSet.Tables.Count - 1) As DataTable
        dataSet.Tables.CopyTo(dataTables, 0)
        Return dataTables
    End Function

    ''' <summary>
    ''' Fills a DataTable with data from the eaDiscrepancy Table.
    ''' </summary>
    ''' <param name="dataSet">The eaDiscrepancyDataSet containing the rows destined to hold the data.</param>
    ''' <param name="dataRecord">The IDataRecord to read the values from.</param>
    ''' <returns>The number of rows successfully added to or refreshed in the eaDiscrepancy Table.</returns>
    Public Overridable Function Fill(ByVal dataSet As eaDiscrepancyDataSet, ByVal dataRecord As IDataRecord) As Integer
        ' CLng throws when DiscrepancyID is DBNull or cannot be converted to a Long.
        Return Me.Fill(dataSet, CLng(dataRecord("DiscrepancyID")))
    End Function

    ''' <summary>
    ''' Fills a DataTable with data from the eaDiscrepancy Table.
    ''' </summary>
    ''' <param name="dataSet">The eaDiscrepancyDataSet containing the rows destined to hold the data.</param>
    ''' <param name="dataRecord">The DataRow to read the values from.</param>
    ''' <returns>The number of rows successfully added to or refreshed in the eaDiscrepancy Table.</returns>
    Public Overridable Function Fill(ByVal dataSet As eaDiscrepancyDataSet, ByVal dataRecord As DataRow) As Integer
        Return Me.Fill(dataSet, CLng(dataRecord("DiscrepancyID")))
    End Function

    ''' <summary>
    ''' Fills a DataTable with data from the eaDiscrepancy Table.
    ''' </summary>
    ''' <param name="dataSet">The eaDiscrepancyDataSet containing the rows destined to hold the data.</param>
    ''' <param name="discrepancyID">The DiscrepancyID value used to retrieve data.</param>
    ''' <returns>The number of rows successfully added to or refreshed in the eaDiscrepancy Table.</returns>
    Public Overridable Function Fill(ByVal dataSet As eaDiscrepancyDataSet, ByVal discrepancyID As Long) As Integer Implements IeaDiscrepancyDataAdapter.Fill
        If Not Me.FillByDiscrepancyID(dataSet, discrepancyID) Then
            ' The return value is always 0, so a missing record is reported only through this
            ' exception. Its message is the "inex" resource formatted with the localized table
            ' name.
            Throw New eaDiscrepancyNotFoundException(String.Format(CultureInfo.InvariantCulture, resourceManager.GetString("inex"), resourceManagerTables.GetString("eaDiscrepancy")))
        End If
        Return 0
    End Function

    ''' <summary>
    ''' Fills a DataTable with data from the eaDiscrepancy Table.
    ''' </summary>
    ''' <param name="dataSet">The eaDiscrepancyDataSet containing the rows destined to hold the data.</param>
    ''' <returns>The number of rows successfully added to or refreshed in the eaDiscrepancy Table.</returns>
    Public Overridable Function Fill(ByVal dataSet As eaDiscrepancyDataSet) As Integer Implements IeaDiscrepancyDataAdapter.Fill
        ' When GetFillParameters has been called, the first parameter's Value is parsed as a
        ' DiscrepancyID and only that record is loaded. A Value of Nothing, or one that is not
        ' numeric, makes this throw.
        If Not Me.fillDataParameters Is Nothing Then
            Me.Fill(dataSet, Long.Parse(Me.fillDataParameters(0).Value.ToString()))
        Else
            Try
                ' Load the initialized dataset with data from the eaDiscrepancy Table.
                Me.InitializeMembers()

                connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)
                eaDiscrepancySet = dataSet

                ' startRow 0 and maxRows -1 load every row.
                LoadChildEadiscrepancy(0, -1)

                dataSet.AcceptChanges()
            Finally
                ' Release the Rowset Objects with all their resources
                Me.Cleanup()
            End Try
        End If
        Return 0
    End Function



    ''' <summary>
    ''' Fills a DataTable with data from the eaDiscrepancy Table. Returns False if no record exists with the specified key values.
    ''' </summary>
    ''' <param name="dataSet">The eaDiscrepancyDataSet containing the rows destined to hold the data.</param>
    ''' <param name="discrepancyID">The DiscrepancyID value used to retrieve data.</param>
    ''' <returns>False if no record exists with the specified key values.</returns>
    Public Overridable Function FillByDiscrepancyID(ByVal dataSet As eaDiscrepancyDataSet, ByVal discrepancyID As Long) As Boolean Implements IeaDiscrepancyDataAdapter.FillByDiscrepancyID
        InitializeMembers()

        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)
        eaDiscrepancySet = dataSet

        ' This detached row only carries the key into ScanByDiscrepancyID. It is filled from
        ' the reader and added to the table only when a record comes back.
        roweaDiscrepancy = eaDiscrepancySet.eaDiscrepancy.NeweaDiscrepancyRow
        roweaDiscrepancy.DiscrepancyID = discrepancyID

        Try
            LoadByDiscrepancyID(0, -1)
            dataSet.AcceptChanges()
        Finally
            Cleanup()
        End Try
        ' RcdFound43 survives Cleanup, so it can still be checked after the Finally. The scan
        ' uses an inner join on eaLocation, so a record whose LocationID has no eaLocation row
        ' also counts as not found.
        If RcdFound43 = 0 Then Return False

        Return True
    End Function

    ''' <summary>
    ''' Fills a DataTable with data from the eaDiscrepancy Table.
    ''' </summary>
    ''' <param name="dataSet">The eaDiscrepancyDataSet containing the rows destined to hold the data.</param>
    ''' <param name="discrepancyStatusID">The DiscrepancyStatusID value used to retrieve data.</param>
    ''' <returns>The number of rows successfully added to or refreshed in the eaDiscrepancy Table.</returns>
    Public Overridable Function FillByDiscrepancyStatusID(ByVal dataSet As eaDiscrepancyDataSet, ByVal discrepancyStatusID As Long) As Integer Implements IeaDiscrepancyDataAdapter.FillByDiscrepancyStatusID
        InitializeMembers()

        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)
        eaDiscrepancySet = dataSet

        roweaDiscrepancy = eaDiscrepancySet.eaDiscrepancy.NeweaDiscrepancyRow
        roweaDiscrepancy.DiscrepancyStatusID = discrepancyStatusID

        Try
            LoadByDiscrepancyStatusID(0, -1)
            dataSet.AcceptChanges()
        Finally
            Cleanup()
        End Try


        Return 0
    End Function


    ''' <summary>
    ''' Loads up to maxRows rows with this status, skipping the first startRow rows in
    ''' DiscrepancyID order. The return value is always 0.
    ''' </summary>
    Public Overridable Function FillPageByDiscrepancyStatusID(ByVal dataSet As eaDiscrepancyDataSet, ByVal discrepancyStatusID As Long, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer Implements IeaDiscrepancyDataAdapter.FillPageByDiscrepancyStatusID
        InitializeMembers()

        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)
        eaDiscrepancySet = dataSet

        roweaDiscrepancy = eaDiscrepancySet.eaDiscrepancy.NeweaDiscrepancyRow
        roweaDiscrepancy.DiscrepancyStatusID = discrepancyStatusID

        Try
            LoadByDiscrepancyStatusID(startRow, maxRows)
            dataSet.AcceptChanges()
        Finally
            Cleanup()
        End Try


        Return 0
    End Function

    ''' <summary>
    ''' Returns the total number of records that can be retrieved with a call to FillPageByDiscrepancyStatusID
    ''' </summary>
    ''' <param name="discrepancyStatusID">The DiscrepancyStatusID value used to retrieve data.</param>
    ''' <returns>The number of records that can be retrieved with a call to FillPageByDiscrepancyStatusID</returns>
    Public Overridable Function GetRecordCountByDiscrepancyStatusID(ByVal discrepancyStatusID As Long) As Integer Implements IeaDiscrepancyDataAdapter.GetRecordCountByDiscrepancyStatusID
        ' InitializeMembers runs inside the Try, so Cleanup disposes the store even when the
        ' count fails.
        Dim recordCount As Integer

        Try
            Me.InitializeMembers()
            recordCount = Me.GetInternalRecordCountByDiscrepancyStatusID(discrepancyStatusID)
        Finally
            Me.Cleanup()
        End Try
        Return recordCount
    End Function

    ''' <summary>
    ''' Returns the total number of records that can be retrieved with a call to FillPageByDiscrepancyStatusID
    ''' </summary>
    ''' <param name="discrepancyStatusID">The DiscrepancyStatusID value used to retrieve data.</param>
    ''' <returns>The number of records that can be retrieved with a call to FillPageByDiscrepancyStatusID</returns>
    Private Function GetInternalRecordCountByDiscrepancyStatusID(ByVal discrepancyStatusID As Long) As Integer
        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)

        ' This count does not join eaLocation, while the page queries use an inner join on it.
        ' The count can therefore exceed what the pages return when a LocationID has no
        ' eaLocation row. NOLOCK also lets uncommitted rows be counted.
        cmeaDiscrepancySelect1 = connDefault.GetCommand( _
            "SELECT COUNT(*) FROM [eaDiscrepancy] WITH (NOLOCK) WHERE [DiscrepancyStatusID] = @DiscrepancyStatusID ", _
            False)

        If cmeaDiscrepancySelect1.IDbCommand.Parameters.Count = 0 Then
            cmeaDiscrepancySelect1.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@DiscrepancyStatusID", DbType.Int64))
        End If


        cmeaDiscrepancySelect1.SetParameter(0, discrepancyStatusID)


        eaDiscrepancySelect1 = cmeaDiscrepancySelect1.FetchData

        ' COUNT(*) yields an int, so it is read with GetInt32, and a null result counts as 0.
        If eaDiscrepancySelect1.IsDBNull(0) Then
            recordCount = 0
        Else
            recordCount = eaDiscrepancySelect1.GetInt32(0)
        End If

        eaDiscrepancySelect1.Close()

        Return recordCount
    End Function

    ''' <summary>
    ''' Fills a DataTable with data from the eaDiscrepancy Table.
    ''' </summary>
    ''' <param name="dataSet">The eaDiscrepancyDataSet containing the rows destined to hold the data.</param>
    ''' <param name="locationID">The LocationID value used to retrieve data.</param>
    ''' <returns>The number of rows successfully added to or refreshed in the eaDiscrepancy Table.</returns>
    Public Overridable Function FillByLocationID(ByVal dataSet As eaDiscrepancyDataSet, ByVal locationID As Long) As Integer Implements IeaDiscrepancyDataAdapter.FillByLocationID
        InitializeMembers()

        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)
        eaDiscrepancySet = dataSet

        roweaDiscrepancy = eaDiscrepancySet.eaDiscrepancy.NeweaDiscrepancyRow
        roweaDiscrepancy.LocationID = locationID

        Try
            LoadByLocationID(0, -1)
            dataSet.AcceptChanges()
        Finally
            Cleanup()
        End Try


        Return 0
    End Function


    ''' <summary>
    ''' Loads up to maxRows rows for this location, skipping the first startRow rows in
    ''' DiscrepancyID order. The return value is always 0.
    ''' </summary>
    Public Overridable Function FillPageByLocationID(ByVal dataSet As eaDiscrepancyDataSet, ByVal locationID As Long, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer Implements IeaDiscrepancyDataAdapter.FillPageByLocationID
        InitializeMembers()

        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)
        eaDiscrepancySet = dataSet

        roweaDiscrepancy = eaDiscrepancySet.eaDiscrepancy.NeweaDiscrepancyRow
        roweaDiscrepancy.LocationID = locationID

        Try
            LoadByLocationID(startRow, maxRows)
            dataSet.AcceptChanges()
        Finally
            Cleanup()
        End Try


        Return 0
    End Function

    ''' <summary>
    ''' Returns the total number of records that can be retrieved with a call to FillPageByLocationID
    ''' </summary>
    ''' <param name="locationID">The LocationID value used to retrieve data.</param>
    ''' <returns>The number of records that can be retrieved with a call to FillPageByLocationID</returns>
    Public Overridable Function GetRecordCountByLocationID(ByVal locationID As Long) As Integer Implements IeaDiscrepancyDataAdapter.GetRecordCountByLocationID
        Dim recordCount As Integer

        Try
            Me.InitializeMembers()
            recordCount = Me.GetInternalRecordCountByLocationID(locationID)
        Finally
            Me.Cleanup()
        End Try
        Return recordCount
    End Function

    ''' <summary>
    ''' Returns the total number of records that can be retrieved with a call to FillPageByLocationID
    ''' </summary>
    ''' <param name="locationID">The LocationID value used to retrieve data.</param>
    ''' <returns>The number of records that can be retrieved with a call to FillPageByLocationID</returns>
    Private Function GetInternalRecordCountByLocationID(ByVal locationID As Long) As Integer
        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)

        ' The same rules as the status count apply: there is no join on eaLocation, and NOLOCK
        ' reads uncommitted rows.
        cmeaDiscrepancySelect2 = connDefault.GetCommand( _
            "SELECT COUNT(*) FROM [eaDiscrepancy] WITH (NOLOCK) WHERE [LocationID] = @LocationID ", _
            False)

        If cmeaDiscrepancySelect2.IDbCommand.Parameters.Count = 0 Then
            cmeaDiscrepancySelect2.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@LocationID", DbType.Int64))
        End If


        cmeaDiscrepancySelect2.SetParameter(0, locationID)


        eaDiscrepancySelect2 = cmeaDiscrepancySelect2.FetchData

        If eaDiscrepancySelect2.IsDBNull(0) Then
            recordCount = 0
        Else
            recordCount = eaDiscrepancySelect2.GetInt32(0)
        End If

        eaDiscrepancySelect2.Close()

        Return recordCount
    End Function

    ''' <summary>
    ''' IDataAdapter Interface Method
    ''' </summary>
    ''' <param name="dataSet">The eaDiscrepancyDataSet containing the rows destined to hold the data.</param>
    ''' <returns>The number of rows successfully added to or refreshed in the eaDiscrepancy Table.</returns>
    Public Overridable Function Fill(ByVal dataSet As System.Data.DataSet) As Integer Implements System.Data.IDataAdapter.Fill, IeaDiscrepancyDataAdapter.Fill

        ' A dataset that is not an eaDiscrepancyDataSet is filled through a temporary typed
        ' dataset, and that dataset's rows are then merged into it.
        eaDiscrepancySet = TryCast(dataSet, eaDiscrepancyDataSet)

        If Not eaDiscrepancySet Is Nothing Then
            Return Me.Fill(eaDiscrepancySet)
        Else
            eaDiscrepancySet = New eaDiscrepancyDataSet
            Me.Fill(eaDiscrepancySet)
            dataSet.Merge(eaDiscrepancySet)
            Return 0
        End If

    End Function


    ''' <summary>
    ''' Loads up to maxRows rows of the whole table, skipping the first startRow rows in
    ''' DiscrepancyID order. The return value is always 0.
    ''' </summary>
    Public Overridable Function FillPage(ByVal dataSet As eaDiscrepancyDataSet, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer Implements IeaDiscrepancyDataAdapter.FillPage

        InitializeMembers()

        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)
        eaDiscrepancySet = dataSet

        Try
            LoadChildEadiscrepancy(startRow, maxRows)
            dataSet.AcceptChanges()
        Finally
            Cleanup()
        End Try


        Return 0
    End Function

    ''' <summary>
    ''' Returns the total number of records that can be retrieved with a call to FillPage
    ''' </summary>
    ''' <returns>The number of records that can be retrieved with a call to FillPage</returns>
    Public Overridable Function GetRecordCount() As Integer Implements IeaDiscrepancyDataAdapter.GetRecordCount
        Dim recordCount As Integer
        Try
            Me.InitializeMembers()
            recordCount = Me.GetInternalRecordCount()
        Finally
            Me.Cleanup()
        End Try
        Return recordCount
    End Function

    ''' <summary>
    ''' Returns the total number of records that can be retrieved with a call to FillPage
    ''' </summary>
    ''' <returns>The number of records that can be retrieved with a call to FillPage</returns>
    Private Function GetInternalRecordCount() As Integer
        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)

        ' This counts every row with no join on eaLocation, so it can exceed the total that
        ' FillPage can return.
        cmeaDiscrepancySelect3 = connDefault.GetCommand( _
            "SELECT COUNT(*) FROM [eaDiscrepancy] WITH (NOLOCK) ", _
            False)

        eaDiscrepancySelect3 = cmeaDiscrepancySelect3.FetchData

        If eaDiscrepancySelect3.IsDBNull(0) Then
            recordCount = 0
        Else
            recordCount = eaDiscrepancySelect3.GetInt32(0)
        End If

        eaDiscrepancySelect3.Close()

        Return recordCount
    End Function

    ''' <summary>
    ''' Gets a collection of DataParameter objects used in the User Defined Data Access Method
    ''' </summary>
    ''' <returns>An array of DataParameter objects</returns>
    Public Overridable Function GetFillParameters() As IDataParameter() Implements IDataAdapter.GetFillParameters
        ' The parameter array is created once and the same array is returned afterwards, so a
        ' Value set by the caller is what Fill(dataSet) later parses. GetFactory throws if the
        ' SqlClient provider is not registered.
        If fillDataParameters Is Nothing Then
            Dim dbFactory As DbProviderFactory = DbProviderFactories.GetFactory("System.Data.SqlClient")
            Dim param As DbParameter

            param = dbFactory.CreateParameter()
            param.ParameterName = "DiscrepancyID"
            param.DbType = System.Data.DbType.Int64
            Me.fillDataParameters = New DbParameter() {param}

        End If
        Return Me.fillDataParameters
    End Function

    ''' <summary>
    ''' Saves all the changes made to the eaDiscrepancy Table.
    ''' </summary>
    ''' <param name="dataSet">The eaDiscrepancyDataSet containing the changes.</param>
    ''' <returns>The number of rows affected.</returns>
    Public Overridable Function Update(ByVal dataSet As System.Data.DataSet) As Integer Implements System.Data.IDataAdapter.Update, IeaDiscrepancyDataAdapter.Update

        InitializeMembers()

        ' DirectCast throws InvalidCastException for a dataset of any other type, so only
        ' Nothing reaches the ArgumentException below.
        eaDiscrepancySet = DirectCast(dataSet, eaDiscrepancyDataSet)

        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)

        If Not eaDiscrepancySet Is Nothing Then

            Try

                ' Every insert, update and delete below runs in this one transaction. Any
                ' exception, including one thrown by an event handler, rolls all of them back
                ' and is rethrown.
                connDefault.BeginTransaction()

                For Each roweaDiscrepancy In eaDiscrepancySet.eaDiscrepancy

                    Me.roweaDiscrepancy = roweaDiscrepancy

                    ' Persist the row if it has been modified
                    If Helpers.IsRowChanged(Me.roweaDiscrepancy) Then

                        ' Read the row to fill properties
                        ReadRowEadiscrepancy()

                        ' Added rows are inserted, rows that ReadRowEadiscrepancy flagged as
                        ' Deleted are deleted, and every other changed row is updated.
                        If roweaDiscrepancy.RowState = DataRowState.Added Then
                            InsertEadiscrepancy()
                        ElseIf _Gxremove Then
                            Delete()
                        Else
                            UpdateEadiscrepancy()
                        End If

                    End If

                Next

                ' AcceptChanges runs only after every row has been written. When a row fails,
                ' the rollback therefore leaves the dataset's pending changes in place.
                connDefault.Commit()

                dataSet.AcceptChanges()

            Catch ex As Exception
                connDefault.Rollback()
                Throw ex
            Finally

                Me.Cleanup()

            End Try

        Else

            Me.Cleanup()
            Throw New ArgumentException(resourceManager.GetString("nulldset"))

        End If

        Return 0

    End Function

    ''' <summary>
    ''' Loads data in fields of current row of eaDiscrepancy
    ''' Table Adapter 
    ''' </summary>
    Private Sub LoadRowEadiscrepancy()

        Me.AddRowEadiscrepancy()
    End Sub

    ''' <summary>
    ''' Gets the current row of eaDiscrepancy Table
    ''' </summary>
    Private Sub ReadRowEadiscrepancy()

        Gx_mode = Deklarit.Utils.Mode.FromRowState(roweaDiscrepancy.RowState)

        ' Added rows have no Original version, so their current values are used instead. These
        ' originals are what CheckOptimisticConcurrencyEadiscrepancy compares against the
        ' stored row.
        If roweaDiscrepancy.RowState <> DataRowState.Added Then
            m__DiscrepancyAssetNoOriginal = roweaDiscrepancy("DiscrepancyAssetNo", DataRowVersion.Original)
            m__LocationIDOriginal = roweaDiscrepancy("LocationID", DataRowVersion.Original)
            m__DiscrepancyStatusIDOriginal = roweaDiscrepancy("DiscrepancyStatusID", DataRowVersion.Original)
        Else
            m__DiscrepancyAssetNoOriginal = roweaDiscrepancy("DiscrepancyAssetNo")
            m__LocationIDOriginal = roweaDiscrepancy("LocationID")
            m__DiscrepancyStatusIDOriginal = roweaDiscrepancy("DiscrepancyStatusID")
        End If

        _Gxremove = roweaDiscrepancy.RowState = DataRowState.Deleted

        ' The current values of a Deleted row cannot be read, so the row is replaced by a copy
        ' holding its original values. The delete statement and its events then use that copy.
        If _Gxremove Then
            roweaDiscrepancy = CType(Deklarit.Utils.DataSetUtil.CloneOriginalDataRow(roweaDiscrepancy), eaDiscrepancyDataSet.eaDiscrepancyRow)
        End If

        Return

    End Sub

    ''' <summary>
    ''' Loads eaDiscrepancy Table
    ''' </summary>
    Private Sub LoadEadiscrepancy()

        Dim cmdT2 As Deklarit.Data.ReadWriteCommand
        Dim rdrT2 As System.Data.IDataReader

        ' SiteID is copied only when the location exists; a missing location leaves it
        ' unchanged without throwing.
        cmdT2 = connDefault.GetCommand("SELECT [SiteID] FROM [eaLocation] WITH (NOLOCK) WHERE [LocationID] = @LocationID ", False)

        If (cmdT2.IDbCommand.Parameters.Count = 0) Then

            cmdT2.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@LocationID", DbType.Int64))

        End If

        cmdT2.SetParameter(0, roweaDiscrepancy("LocationID"))

        rdrT2 = cmdT2.FetchData

        If cmdT2.HasMoreRows Then
            roweaDiscrepancy("SiteID") = dsDefault.Db.GetInt64(rdrT2, 0)
        End If

        rdrT2.Close()

    End Sub

    ''' <summary>
    ''' Checks for referential column in eaDiscrepancy Table Adapter.
    ''' </summary>
    Private Sub CheckExtendedTableEadiscrepancy()
        '* Using cursor Deklarit.SiteID
        Dim cmdT2 As Deklarit.Data.ReadWriteCommand
        Dim rdrT2 As System.Data.IDataReader

        cmdT2 = connDefault.GetCommand("SELECT [SiteID] FROM [eaLocation] WITH (NOLOCK) WHERE [LocationID] = @LocationID ", False)

        If cmdT2.IDbCommand.Parameters.Count = 0 Then

            cmdT2.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@LocationID", System.Data.DbType.Int64))

        End If

        cmdT2.SetParameter(0, roweaDiscrepancy("LocationID"))

        rdrT2 = cmdT2.FetchData

        ' A missing location aborts the insert or update before its statement runs.
        If Not cmdT2.HasMoreRows Then
            rdrT2.Close()
            Throw New eaLocationForeignKeyNotFoundException(String.Format(CultureInfo.InvariantCulture, resourceManager.GetString("inex"), resourceManagerTables.GetString("eaLocation")))
        End If

        '* Load extended field(s)
        roweaDiscrepancy("SiteID") = dsDefault.Db.GetInt64(rdrT2, 0)

        rdrT2.Close()

        Return
    End Sub

    ''' <summary>
    ''' This is called only after a write has flagged a foreign key error, and it never returns
    ''' normally. A missing DiscrepancyStatus row raises
    ''' DiscrepancyStatusForeignKeyNotFoundException; any other case raises the generic
    ''' ForeignKeyNotFoundException with the "refinterror" message.
    ''' </summary>
    Private Sub CheckIntegrityErrorsEadiscrepancy()

        '* Using cursor DiscrepancyStatus
        Dim cmdT3 As Deklarit.Data.ReadWriteCommand
        Dim rdrT3 As System.Data.IDataReader

        cmdT3 = connDefault.GetCommand("SELECT [DiscrepancyStatusID] FROM [DiscrepancyStatus] WITH (NOLOCK) WHERE [DiscrepancyStatusID] = @DiscrepancyStatusID ", False)

        If cmdT3.IDbCommand.Parameters.Count = 0 Then

            cmdT3.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@DiscrepancyStatusID", System.Data.DbType.Int64))

        End If

        cmdT3.SetParameter(0, roweaDiscrepancy("DiscrepancyStatusID"))

        rdrT3 = cmdT3.FetchData

        If Not cmdT3.HasMoreRows Then
            rdrT3.Close()
            Throw New eaDiscrepancyDataAdapter.DiscrepancyStatusForeignKeyNotFoundException(String.Format(CultureInfo.InvariantCulture, resourceManager.GetString("inex"), resourceManagerTables.GetString("DiscrepancyStatus")))
        End If

        rdrT3.Close()

        Throw New eaDiscrepancyDataAdapter.ForeignKeyNotFoundException(resourceManager.GetString("refinterror"))

    End Sub

    ''' <summary>
    ''' Retrieves the defined primary keys into the appropriate columns of the table 
    ''' </summary>
    Private Sub GetByPrimaryKey()

        ' Retrieve primary keys columns 
        Dim rdrBC As System.Data.IDataReader
        ' Loads the stored row for roweaDiscrepancy's DiscrepancyID and sets RcdFound43 to 1
        ' when the row is found and 0 otherwise.
        Dim cmdBC As Deklarit.Data.ReadWriteCommand

        cmdBC = connDefault.GetCommand("SELECT [DiscrepancyID], [DiscrepancyAssetNo], [LocationID], [DiscrepancyStatusID] FROM [eaDiscrepancy] WITH (NOLOCK) WHERE [DiscrepancyID] = @DiscrepancyID ", False)

        If cmdBC.IDbCommand.Parameters.Count = 0 Then
            cmdBC.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@DiscrepancyID", System.Data.DbType.Int64))
        End If

        cmdBC.SetParameter(0, roweaDiscrepancy("DiscrepancyID"))

        rdrBC = cmdBC.FetchData

        If (cmdBC.HasMoreRows) Then

            RcdFound43 = 1

            roweaDiscrepancy("DiscrepancyID") = dsDefault.Db.GetInt64(rdrBC, 0)
            roweaDiscrepancy("DiscrepancyAssetNo") = dsDefault.Db.GetString(rdrBC, 1)
            roweaDiscrepancy("LocationID") = dsDefault.Db.GetInt64(rdrBC, 2)
            roweaDiscrepancy("DiscrepancyStatusID") = dsDefault.Db.GetInt64(rdrBC, 3)

            ' The mode is saved and restored so that LoadEadiscrepancy runs as a Select
            ' without changing the caller's mode.
            sMode43 = Gx_mode
            Gx_mode = StatementType.Select
            LoadEadiscrepancy()
            Gx_mode = sMode43
        Else

            RcdFound43 = 0

        End If

        rdrBC.Close()

    End Sub

    ''' <summary>
    ''' * Checks for optimistic concurrency control
    ''' </summary>
    Private Sub CheckOptimisticConcurrencyEadiscrepancy()

        '* Optimistic concurrency control
        Dim bc As Deklarit.Data.ReadWriteCommand
        Dim rdrBC As System.Data.IDataReader

        ' An insert has no stored row to compare against, so only updates and deletes are
        ' checked and locked.
        If (Gx_mode <> StatementType.Insert) Then

            ' Retrieve the row and lock it 
            bc = connDefault.GetCommand("SELECT [DiscrepancyID], [DiscrepancyAssetNo], [LocationID], [DiscrepancyStatusID] FROM [eaDiscrepancy] WITH (UPDLOCK) WHERE [DiscrepancyID] = @DiscrepancyID ", False)

            If bc.IDbCommand.Parameters.Count = 0 Then
                bc.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@DiscrepancyID", System.Data.DbType.Int64))
            End If

            bc.SetParameter(0, roweaDiscrepancy("DiscrepancyID"))

            ' The UPDLOCK hint keeps the stored row locked until the transaction ends, so it
            ' cannot change between this check and the write that follows.
            rdrBC = bc.FetchData

            If bc.Locked Then
                rdrBC.Close()
                Throw New eaDiscrepancyDataLockedException(String.Format(CultureInfo.InvariantCulture, resourceManager.GetString("lock"), resourceManagerTables.GetString("eaDiscrepancy")))
            End If

            ' The row must still exist, and its asset number, location and status must equal
            ' the originals captured in ReadRowEadiscrepancy. A missing row or any difference
            ' raises eaDiscrepancyDataChangedException. The IDs are compared with Equals on
            ' Object values, so an original only matches when it holds an Int64 of the same
            ' value.
            If ((bc.HasMoreRows) AndAlso (Deklarit.Utils.StringUtil.ObjectStringEquals((m__DiscrepancyAssetNoOriginal), (dsDefault.Db.GetString(rdrBC, 1)))) AndAlso (m__LocationIDOriginal.Equals(dsDefault.Db.GetInt64(rdrBC, 2))) AndAlso (m__DiscrepancyStatusIDOriginal.Equals(dsDefault.Db.GetInt64(rdrBC, 3)))) Then
            Else

                rdrBC.Close()
                Throw New eaDiscrepancyDataChangedException(String.Format(CultureInfo.InvariantCulture, resourceManager.GetString("waschg"), resourceManagerTables.GetString("eaDiscrepancy")))

            End If

            rdrBC.Close()

        End If

    End Sub

    ''' <summary>
    ''' * Inserts a new row into the eaDiscrepancy Table 
    ''' </summary>
    Private Sub InsertEadiscrepancy()

        ' The checks run first, then the Updating event, then the write. A failing check or a
        ' handler that throws therefore stops the insert before any SQL changes the table.
        CheckOptimisticConcurrencyEadiscrepancy()
        ' A missing eaLocation row throws here. Otherwise SiteID is copied onto the row, so
        ' handlers of both events see it.
        CheckExtendedTableEadiscrepancy()
        AfterConfirmEadiscrepancy()

        ' Insert record into eaDiscrepancy Table 
        Dim bc As Deklarit.Data.ReadWriteCommand
        Dim rdr As System.Data.IDataReader

        ' SCOPE_IDENTITY returns the identity created by this INSERT as a decimal, which is
        ' why it is read with GetDecimal and converted with CLng below.
        bc = connDefault.GetCommand("INSERT INTO [eaDiscrepancy] ([DiscrepancyAssetNo], [LocationID], [DiscrepancyStatusID]) VALUES (@DiscrepancyAssetNo, @LocationID, @DiscrepancyStatusID); SELECT SCOPE_IDENTITY()", False)

        ' Parameters are added only when the command has none, so it never carries two sets.
        ' Their order must match the SetParameter indexes below.
        If bc.IDbCommand.Parameters.Count = 0 Then

            bc.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@DiscrepancyAssetNo", System.Data.DbType.String, 50))
            bc.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@LocationID", System.Data.DbType.Int64))
            bc.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@DiscrepancyStatusID", System.Data.DbType.Int64))

        End If

        ' The ForeignKeyError and DupKey flags read after the fetch are tied to these mask
        ' bits.
        bc.ErrorMask = bc.ErrorMask Or ErrorMask.RI
        bc.ErrorMask = bc.ErrorMask Or ErrorMask.DuplicateKey

        bc.SetParameter(0, roweaDiscrepancy("DiscrepancyAssetNo"))
        bc.SetParameter(1, roweaDiscrepancy("LocationID"))
        bc.SetParameter(2, roweaDiscrepancy("DiscrepancyStatusID"))

        rdr = bc.FetchData
        ' The generated key is read only when neither error was flagged. Otherwise
        ' DiscrepancyID keeps the value it had before the insert.
        If Not (bc.ForeignKeyError OrElse bc.DupKey) Then

            roweaDiscrepancy.DiscrepancyID = CLng(rdr.GetDecimal(0))

        End If
        rdr.Close()

        If bc.DupKey Then
            Throw New System.Data.ConstraintException(String.Format(CultureInfo.InvariantCulture, "Duplicate key in {0}", resourceManagerTables.GetString("eaDiscrepancy")))
        End If


        ' Reference errors are turned into typed exceptions by
        ' CheckIntegrityErrorsEadiscrepancy, which always throws.
        If bc.ForeignKeyError Then
            Me.CheckIntegrityErrorsEadiscrepancy()
        End If

        OneaDiscrepancyUpdated(New eaDiscrepancyEventArgs(roweaDiscrepancy, StatementType.Insert))

        EndLevelEadiscrepancy()

    End Sub

    ' * End of method InsertEadiscrepancy

    ''' <summary>
    ''' Updates Row in eaDiscrepancy 
    ''' </summary>
    Private Sub UpdateEadiscrepancy()

        CheckOptimisticConcurrencyEadiscrepancy()
        CheckExtendedTableEadiscrepancy()

        AfterConfirmEadiscrepancy()

        ' Update record in eaDiscrepancy 
        Dim bc As Deklarit.Data.ReadWriteCommand

        bc = connDefault.GetCommand("UPDATE [eaDiscrepancy] SET [DiscrepancyAssetNo]=@DiscrepancyAssetNo, [LocationID]=@LocationID, [DiscrepancyStatusID]=@DiscrepancyStatusID  WHERE [DiscrepancyID] = @DiscrepancyID", False)

        If bc.IDbCommand.Parameters.Count = 0 Then

            bc.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@DiscrepancyAssetNo", System.Data.DbType.String, 50))
            bc.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@LocationID", System.Data.DbType.Int64))
            bc.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@DiscrepancyStatusID", System.Data.DbType.Int64))
            bc.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@DiscrepancyID", System.Data.DbType.Int64))

        End If

        ' Only the RI bit is set for updates, so only ForeignKeyError is checked after the
        ' statement.
        bc.ErrorMask = bc.ErrorMask Or ErrorMask.RI

        bc.SetParameter(0, roweaDiscrepancy("DiscrepancyAssetNo"))
        bc.SetParameter(1, roweaDiscrepancy("LocationID"))
        bc.SetParameter(2, roweaDiscrepancy("DiscrepancyStatusID"))
        bc.SetParameter(3, roweaDiscrepancy("DiscrepancyID"))

        bc.ExecuteStmt()


        If bc.ForeignKeyError Then
            CheckIntegrityErrorsEadiscrepancy()
        End If

        OneaDiscrepancyUpdated(New eaDiscrepancyEventArgs(roweaDiscrepancy, StatementType.Update))

        EndLevelEadiscrepancy()

        Return
    End Sub

    ''' <summary>
    ''' Deletes Row in eaDiscrepancy 
    ''' </summary>
    Private Sub Delete()

        ' Setting Delete before the check makes CheckOptimisticConcurrencyEadiscrepancy
        ' compare and lock the stored row.
        Gx_mode = StatementType.Delete
        CheckOptimisticConcurrencyEadiscrepancy()
        ' Unlike CheckExtendedTableEadiscrepancy, this only refreshes SiteID and does not
        ' throw when the location is missing.
        OnDeleteControlsEadiscrepancy()
        AfterConfirmEadiscrepancy()

        ' Delete record from eaDiscrepancy 
        Dim bc As Deklarit.Data.ReadWriteCommand

        bc = connDefault.GetCommand("DELETE FROM [eaDiscrepancy]  WHERE [DiscrepancyID] = @DiscrepancyID", False)

        If bc.IDbCommand.Parameters.Count = 0 Then

            bc.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@DiscrepancyID", System.Data.DbType.Int64))

        End If

        bc.ErrorMask = bc.ErrorMask Or ErrorMask.RI

        bc.SetParameter(0, roweaDiscrepancy("DiscrepancyID"))


        bc.ExecuteStmt()


        ' The event is raised before the row's Delete call, while its values can still be
        ' read.
        OneaDiscrepancyUpdated(New eaDiscrepancyEventArgs(roweaDiscrepancy, StatementType.Delete))

        roweaDiscrepancy.Delete()

        ' The mode is saved and restored around EndLevelEadiscrepancy so the caller's Gx_mode
        ' is unchanged.
        sMode43 = Gx_mode
        Gx_mode = StatementType.Delete
        EndLevelEadiscrepancy()
        Gx_mode = sMode43

    End Sub

    Private Sub OnDeleteControlsEadiscrepancy()

        Dim cmdT2 As Deklarit.Data.ReadWriteCommand
        Dim rdrT2 As System.Data.IDataReader

        cmdT2 = connDefault.GetCommand("SELECT [SiteID] FROM [eaLocation] WITH (NOLOCK) WHERE [LocationID] = @LocationID ", False)

        If cmdT2.IDbCommand.Parameters.Count = 0 Then

            cmdT2.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@LocationID", System.Data.DbType.Int64))

        End If

        cmdT2.SetParameter(0, roweaDiscrepancy("LocationID"))

        rdrT2 = cmdT2.FetchData

        If cmdT2.HasMoreRows Then
            roweaDiscrepancy("SiteID") = dsDefault.Db.GetInt64(rdrT2, 0)
        End If

        rdrT2.Close()
    End Sub

    ''' <summary>
    ''' Resets IsModified after each row write.
    ''' </summary>
    Private Sub EndLevelEadiscrepancy()

        IsModified = 0

        Return

    End Sub

    ''' <summary>
    ''' Scans eaDiscrepancy Table by key
    ''' </summary>
    Private Sub ScanByDiscrepancyID(ByVal startRow As Integer, ByVal maxRows As Integer)

        ' Declares cursor Deklarit.DiscrepancyID
        m_WhereString = " WHERE TM1.[DiscrepancyID] = @DiscrepancyID"

        ' A negative maxRows means no limit. With startRow 0 the page is a TOP query.
        ' Otherwise ROW_NUMBER numbers the rows by DiscrepancyID and keeps rows startRow + 1
        ' through startRow + maxRows; for example, startRow 20 and maxRows 10 keep rows 21 to
        ' 30. A maxRows of 0 loads nothing in either form.
        If maxRows >= 0 Then
            If startRow = 0 Then
                scmdbuf = "SELECT TOP " & maxRows.ToString & "  " & m_SelectString43 & "  FROM ([eaDiscrepancy] TM1 WITH (NOLOCK) INNER JOIN [eaLocation] T2 WITH (NOLOCK) ON T2.[LocationID] = TM1.[LocationID])" & m_WhereString & " ORDER BY TM1.[DiscrepancyID]"
            Else
                scmdbuf = " SELECT * FROM ( SELECT  " & m_SelectString43 & _
            ", ROW_NUMBER() OVER  (  ORDER BY TM1.[DiscrepancyID] ) AS DK_PAGENUM   FROM ([eaDiscrepancy] TM1 WITH (NOLOCK) INNER JOIN [eaLocation] T2 WITH (NOLOCK) ON T2.[LocationID] = TM1.[LocationID]) " & _
                m_WhereString & " ) AS DK_PAGE WHERE DK_PAGENUM BETWEEN " & (startRow + 1).ToString & " AND " & (startRow + maxRows).ToString
            End If
        Else
            scmdbuf = "SELECT " + m_SelectString43 + " FROM ([eaDiscrepancy] TM1 WITH (NOLOCK) INNER JOIN [eaLocation] T2 WITH (NOLOCK) ON T2.[LocationID] = TM1.[LocationID])" + m_WhereString + " ORDER BY TM1.[DiscrepancyID] "
        End If

        cmeaDiscrepancySelect6 = connDefault.GetCommand(scmdbuf, False)

        If cmeaDiscrepancySelect6.IDbCommand.Parameters.Count = 0 Then
            cmeaDiscrepancySelect6.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@DiscrepancyID", System.Data.DbType.Int64))
        End If
        cmeaDiscrepancySelect6.SetParameter(0, roweaDiscrepancy("DiscrepancyID"))

        eaDiscrepancySelect6 = cmeaDiscrepancySelect6.FetchData

        RcdFound43 = 0

        ScanLoadEadiscrepancy()
        LoadDataEadiscrepancy(maxRows)

    End Sub

    ''' <summary>
    ''' Scans eaDiscrepancy Table by key
    ''' </summary>
    Private Sub ScanByLocationID(ByVal startRow As Integer, ByVal maxRows As Integer)

        ' Declares cursor Deklarit.LocationID
        m_WhereString = " WHERE TM1.[LocationID] = @LocationID"

        If maxRows >= 0 Then
            If startRow = 0 Then
                scmdbuf = "SELECT TOP " & maxRows.ToString & "  " & m_SelectString43 & "  FROM ([eaDiscrepancy] TM1 WITH (NOLOCK) INNER JOIN [eaLocation] T2 WITH (NOLOCK) ON T2.[LocationID] = TM1.[LocationID])" & m_WhereString & " ORDER BY TM1.[DiscrepancyID]"
            Else
                scmdbuf = " SELECT * FROM ( SELECT  " & m_SelectString43 & _
            ", ROW_NUMBER() OVER  (  ORDER BY TM1.[DiscrepancyID] ) AS DK_PAGENUM   FROM ([eaDiscrepancy] TM1 WITH (NOLOCK) INNER JOIN [eaLocation] T2 WITH (NOLOCK) ON T2.[LocationID] = TM1.[LocationID]) " & _
                m_WhereString & " ) AS DK_PAGE WHERE DK_PAGENUM BETWEEN " & (startRow + 1).ToString & " AND " & (startRow + maxRows).ToString
            End If
        Else
            scmdbuf = "SELECT " + m_SelectString43 + " FROM ([eaDiscrepancy] TM1 WITH (NOLOCK) INNER JOIN [eaLocation] T2 WITH (NOLOCK) ON T2.[LocationID] = TM1.[LocationID])" + m_WhereString + " ORDER BY TM1.[DiscrepancyID] "
        End If

        cmeaDiscrepancySelect6 = connDefault.GetCommand(scmdbuf, False)

        If cmeaDiscrepancySelect6.IDbCommand.Parameters.Count = 0 Then
            cmeaDiscrepancySelect6.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@LocationID", System.Data.DbType.Int64))
        End If
        cmeaDiscrepancySelect6.SetParameter(0, roweaDiscrepancy("LocationID"))

        eaDiscrepancySelect6 = cmeaDiscrepancySelect6.FetchData

        RcdFound43 = 0

        ScanLoadEadiscrepancy()
        LoadDataEadiscrepancy(maxRows)

    End Sub

    Private Sub ScanByDiscrepancyStatusID(ByVal startRow As Integer, ByVal maxRows As Integer)

        ' Declares cursor Deklarit.DiscrepancyStatusID
        m_WhereString = " WHERE TM1.[DiscrepancyStatusID] = @DiscrepancyStatusID"

        If maxRows >= 0 Then
            If startRow = 0 Then
                scmdbuf = "SELECT TOP " & maxRows.ToString & "  " & m_SelectString43 & "  FROM ([eaDiscrepancy] TM1 WITH (NOLOCK) INNER JOIN [eaLocation] T2 WITH (NOLOCK) ON T2.[LocationID] = TM1.[LocationID])" & m_WhereString & " ORDER BY TM1.[DiscrepancyID]"
            Else
                scmdbuf = " SELECT * FROM ( SELECT  " & m_SelectString43 & _
            ", ROW_NUMBER() OVER  (  ORDER BY TM1.[DiscrepancyID] ) AS DK_PAGENUM   FROM ([eaDiscrepancy] TM1 WITH (NOLOCK) INNER JOIN [eaLocation] T2 WITH (NOLOCK) ON T2.[LocationID] = TM1.[LocationID]) " & _
                m_WhereString & " ) AS DK_PAGE WHERE DK_PAGENUM BETWEEN " & (startRow + 1).ToString & " AND " & (startRow + maxRows).ToString
            End If
        Else
            scmdbuf = "SELECT " + m_SelectString43 + " FROM ([eaDiscrepancy] TM1 WITH (NOLOCK) INNER JOIN [eaLocation] T2 WITH (NOLOCK) ON T2.[LocationID] = TM1.[LocationID])" + m_WhereString + " ORDER BY TM1.[DiscrepancyID] "
        End If

        cmeaDiscrepancySelect6 = connDefault.GetCommand(scmdbuf, False)

        If cmeaDiscrepancySelect6.IDbCommand.Parameters.Count = 0 Then
            cmeaDiscrepancySelect6.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@DiscrepancyStatusID", System.Data.DbType.Int64))
        End If
        cmeaDiscrepancySelect6.SetParameter(0, roweaDiscrepancy("DiscrepancyStatusID"))

        eaDiscrepancySelect6 = cmeaDiscrepancySelect6.FetchData

        RcdFound43 = 0

        ScanLoadEadiscrepancy()
        LoadDataEadiscrepancy(maxRows)

    End Sub

    ''' <summary>
    ''' Scans eaDiscrepancy Table
    ''' </summary>
    Private Sub ScanStartEadiscrepancy(ByVal startRow As Integer, ByVal maxRows As Integer)

        ' Declares cursor Deklarit.
        m_WhereString = ""
        If maxRows >= 0 Then
            If startRow = 0 Then
                scmdbuf = "SELECT TOP " & maxRows.ToString & "  " & m_SelectString43 & "  FROM ([eaDiscrepancy] TM1 WITH (NOLOCK) INNER JOIN [eaLocation] T2 WITH (NOLOCK) ON T2.[LocationID] = TM1.[LocationID])" & m_WhereString & " ORDER BY TM1.[DiscrepancyID]"
            Else
                scmdbuf = " SELECT * FROM ( SELECT  " & m_SelectString43 & _
            ", ROW_NUMBER() OVER  (  ORDER BY TM1.[DiscrepancyID] ) AS DK_PAGENUM   FROM ([eaDiscrepancy] TM1 WITH (NOLOCK) INNER JOIN [eaLocation] T2 WITH (NOLOCK) ON T2.[LocationID] = TM1.[LocationID]) " & _
                m_WhereString & " ) AS DK_PAGE WHERE DK_PAGENUM BETWEEN " & (startRow + 1).ToString & " AND " & (startRow + maxRows).ToString
            End If
        Else
            scmdbuf = "SELECT " + m_SelectString43 + " FROM ([eaDiscrepancy] TM1 WITH (NOLOCK) INNER JOIN [eaLocation] T2 WITH (NOLOCK) ON T2.[LocationID] = TM1.[LocationID])" + m_WhereString + " ORDER BY TM1.[DiscrepancyID] "
        End If

        cmeaDiscrepancySelect6 = connDefault.GetCommand(scmdbuf, False)

        eaDiscrepancySelect6 = cmeaDiscrepancySelect6.FetchData

        RcdFound43 = 0

        ScanLoadEadiscrepancy()
        LoadDataEadiscrepancy(maxRows)

    End Sub

    ''' <summary>
    ''' Gets next row from eaDiscrepancy
    ''' </summary>
    Private Sub ScanNextEadiscrepancy()

        '* Get Next record
        cmeaDiscrepancySelect6.HasMoreRows = eaDiscrepancySelect6.Read()
        ' This is cleared before the load so that RcdFound43 is 1 only when Read returned a
        ' row, which is what ends the loop in LoadDataEadiscrepancy.
        RcdFound43 = 0

        ScanLoadEadiscrepancy()
    End Sub

    ''' <summary>
    ''' Gx_mode is set to Select so that loaded rows are not treated as pending writes.
    ''' </summary>
    Private Sub ScanLoadEadiscrepancy()

        '* Load Record from dataReader
        Gx_mode = StatementType.Select

        If cmeaDiscrepancySelect6.HasMoreRows Then

            RcdFound43 = 1
            roweaDiscrepancy("DiscrepancyID") = dsDefault.Db.GetInt64(eaDiscrepancySelect6, 0)
            roweaDiscrepancy("DiscrepancyAssetNo") = dsDefault.Db.GetString(eaDiscrepancySelect6, 1)
            roweaDiscrepancy("LocationID") = dsDefault.Db.GetInt64(eaDiscrepancySelect6, 2)
            roweaDiscrepancy("SiteID") = dsDefault.Db.GetInt64(eaDiscrepancySelect6, 3)
            roweaDiscrepancy("DiscrepancyStatusID") = dsDefault.Db.GetInt64(eaDiscrepancySelect6, 4)
            roweaDiscrepancy("SiteID") = dsDefault.Db.GetInt64(eaDiscrepancySelect6, 3)

        End If


    End Sub

    ''' <summary>
    ''' Ends Scan of eaDiscrepancy Table
    ''' </summary>
    Private Sub ScanEndEadiscrepancy()
        eaDiscrepancySelect6.Close()

    End Sub

    ''' <summary>
    ''' Raises the eaDiscrepancyUpdating Event before an eventual 
    ''' record confirm
    ''' </summary>
    Private Sub AfterConfirmEadiscrepancy()


        ' The Updating event is raised inside Update's transaction and before the write. A
        ' handler that throws cancels the write and rolls back the whole batch.
        OneaDiscrepancyUpdating(New eaDiscrepancyEventArgs(roweaDiscrepancy, Gx_mode))

    End Sub
    ''' <summary>
    ''' The new row stays detached until AddRowEadiscrepancy adds it.
    ''' </summary>
    Private Sub CreateNewRowEadiscrepancy()
        roweaDiscrepancy = Me.eaDiscrepancySet.eaDiscrepancy.NeweaDiscrepancyRow
    End Sub


    Private Sub LoadChildEadiscrepancy(ByVal startRow As Integer, ByVal maxRows As Integer)

        CreateNewRowEadiscrepancy()
        ' EnforceConstraints is saved before BeginLoadData and restored after EndLoadData.
        ' Those calls suspend notifications, index maintenance and constraint checks during
        ' the load. EndLoadData can throw ConstraintException when the loaded rows violate the
        ' table's constraints.
        Dim enforceConstraints As Boolean = Me.eaDiscrepancySet.EnforceConstraints
        Me.eaDiscrepancySet.eaDiscrepancy.BeginLoadData()
        ScanStartEadiscrepancy(startRow, maxRows)
        Me.eaDiscrepancySet.eaDiscrepancy.EndLoadData()
        Me.eaDiscrepancySet.EnforceConstraints = enforceConstraints

    End Sub

    Private Sub LoadDataEadiscrepancy(ByVal maxRows As Integer)

        Dim rowsLoaded As Integer = 0

        If RcdFound43 <> 0 Then
            ScanLoadEadiscrepancy()
            ' rowsLoaded is compared with maxRows for equality, so a negative maxRows never
            ' stops the loop and every row is loaded. In all other cases the loop also ends
            ' when ScanNextEadiscrepancy finds no further record.
            Do While (RcdFound43 <> 0) AndAlso (rowsLoaded <> maxRows)
                rowsLoaded = rowsLoaded + 1
                ' Each pass adds the row just filled from the reader and then creates a fresh
                ' detached row for the next record. After the loop, one row that was never
                ' added remains in roweaDiscrepancy.
                LoadRowEadiscrepancy()

                '* Create another row in eaDiscrepancy Table 
                CreateNewRowEadiscrepancy()


                '* Get Next record
                ScanNextEadiscrepancy()

            Loop
        End If

        ' After the final read RcdFound43 is 0, so it is set back to 1 whenever at least one
        ' row was loaded. FillByDiscrepancyID relies on this value.
        If (rowsLoaded > 0) Then
            RcdFound43 = 1
        End If

        ScanEndEadiscrepancy()

        ' roweaDiscrepancy is pointed back at the last row actually in the table. If the table
        ' is empty, it keeps the detached row.
        If eaDiscrepancySet.eaDiscrepancy.Count > 0 Then
            roweaDiscrepancy = eaDiscrepancySet.eaDiscrepancy(eaDiscrepancySet.eaDiscrepancy.Count - 1)
        End If

    End Sub

    Private Sub LoadByDiscrepancyID(ByVal startRow As Integer, ByVal maxRows As Integer)

        ' This follows the same load bracket as LoadChildEadiscrepancy.
        Dim enforceConstraints As Boolean = Me.eaDiscrepancySet.EnforceConstraints
        Me.eaDiscrepancySet.eaDiscrepancy.BeginLoadData()

        ScanByDiscrepancyID(startRow, maxRows)

        Me.eaDiscrepancySet.eaDiscrepancy.EndLoadData()
        Me.eaDiscrepancySet.EnforceConstraints = enforceConstraints

        If eaDiscrepancySet.eaDiscrepancy.Count > 0 Then
            roweaDiscrepancy = eaDiscrepancySet.eaDiscrepancy(eaDiscrepancySet.eaDiscrepancy.Count - 1)
        End If

    End Sub

    Private Sub LoadByDiscrepancyStatusID(ByVal startRow As Integer, ByVal maxRows As Integer)

        Dim enforceConstraints As Boolean = Me.eaDiscrepancySet.EnforceConstraints
        Me.eaDiscrepancySet.eaDiscrepancy.BeginLoadData()

        ScanByDiscrepancyStatusID(startRow, maxRows)

        Me.eaDiscrepancySet.eaDiscrepancy.EndLoadData()
        Me.eaDiscrepancySet.EnforceConstraints = enforceConstraints

        If eaDiscrepancySet.eaDiscrepancy.Count > 0 Then
            roweaDiscrepancy = eaDiscrepancySet.eaDiscrepancy(eaDiscrepancySet.eaDiscrepancy.Count - 1)
        End If

    End Sub

    Private Sub LoadByLocationID(ByVal startRow As Integer, ByVal maxRows As Integer)

        Dim enforceConstraints As Boolean = Me.eaDiscrepancySet.EnforceConstraints
        Me.eaDiscrepancySet.eaDiscrepancy.BeginLoadData()

        ScanByLocationID(startRow, maxRows)

        Me.eaDiscrepancySet.eaDiscrepancy.EndLoadData()
        Me.eaDiscrepancySet.EnforceConstraints = enforceConstraints

        If eaDiscrepancySet.eaDiscrepancy.Count > 0 Then
            roweaDiscrepancy = eaDiscrepancySet.eaDiscrepancy(eaDiscrepancySet.eaDiscrepancy.Count - 1)
        End If

    End Sub

    Private Sub AddRowEadiscrepancy()

        eaDiscrepancySet.eaDiscrepancy.AddeaDiscrepancyRow(roweaDiscrepancy)

    End Sub

    ''' <summary>
    ''' The eaDiscrepancyUpdated event is fired after a row has been successfully updated in the eaDiscrepancy Table.
    ''' </summary>
    Public Class eaDiscrepancyEventArgs
        Inherits EventArgs

        Private m_statementType As StatementType
        Private m_dataRow As eaDiscrepancyDataSet.eaDiscrepancyRow

        ''' <summary>
        ''' For deletes, the row passed in is the copy holding original values, not the row in
        ''' the caller's dataset.
        ''' </summary>
        Public Sub New(ByVal row As eaDiscrepancyDataSet.eaDiscrepancyRow, ByVal statementType As System.Data.StatementType)
            MyBase.New()
            m_dataRow = row
            m_statementType = statementType
        End Sub

        Public ReadOnly Property StatementType() As StatementType
            Get
                Return m_statementType
            End Get
        End Property

        Public Property Row() As eaDiscrepancyDataSet.eaDiscrepancyRow
            Get
                Return m_dataRow
            End Get
            Set(ByVal Value As eaDiscrepancyDataSet.eaDiscrepancyRow)
                m_dataRow = Value
            End Set
        End Property

    End Class

    ''' <summary>
    ''' Error generated by attempting to access a row of the eaDiscrepancy Table using a key value that does not exist.
    ''' </summary>
    <Serializable()> _
    Public Class eaDiscrepancyNotFoundException
        Inherits DataNotFoundException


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
        ''' This deserialization constructor lets the Serializable exception be rebuilt from
        ''' serialized data.
        ''' </summary>
        Protected Sub New(ByVal info As SerializationInfo, ByVal context As StreamingContext)
            MyBase.New(info, context)
        End Sub

    End Class


    ''' <summary>
    ''' Thrown before an insert or update when LocationID has no eaLocation row.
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
    ''' Thrown when a write reports a reference error and DiscrepancyStatusID has no
    ''' DiscrepancyStatus row.
    ''' </summary>
    <Serializable()> _
    Public Class DiscrepancyStatusForeignKeyNotFoundException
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
    ''' Thrown when a write reports a reference error but the status row exists.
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
    ''' Error generated by attempting to access a locked row of the eaDiscrepancy Table.
    ''' </summary>
    <Serializable()> _
    Public Class eaDiscrepancyDataLockedException
        Inherits DataLockedException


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
    ''' Error generated by attempting to access a row of the eaDiscrepancy Table that was changed by another user.
    ''' </summary>
    <Serializable()> _
    Public Class eaDiscrepancyDataChangedException
        Inherits DataChangedException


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
    ''' Updated is raised after each statement but before Commit, so a later failure can still
    ''' roll back a row that a handler has already seen.
    ''' </summary>
    Public Event eaDiscrepancyUpdated As eaDiscrepancyUpdateEventHandler
    Private Sub OneaDiscrepancyUpdated(ByVal e As eaDiscrepancyEventArgs)
        RaiseEvent eaDiscrepancyUpdated(Me, e)
    End Sub

    Public Event eaDiscrepancyUpdating As eaDiscrepancyUpdateEventHandler
    Private Sub OneaDiscrepancyUpdating(ByVal e As eaDiscrepancyEventArgs)
        RaiseEvent eaDiscrepancyUpdating(Me, e)
    End Sub

    Public Delegate Sub eaDiscrepancyUpdateEventHandler(ByVal sender As Object, ByVal e As eaDiscrepancyEventArgs)


    ' * InitializeMembers initializes the Gx_ variables and instantiates Eventhandlers
    '      as well as some important objects that needs to be instantiated always
    Private Sub InitializeMembers()

        ' The new dataset created here replaces whatever eaDiscrepancySet held. Every caller
        ' therefore assigns its own dataset after calling this method, never before, or the
        ' rows would go into this throwaway set.
        eaDiscrepancySet = New eaDiscrepancyDataSet
        Initialize()
        ' Each public call builds a new DataStore for SQL Server with the configured
        ' connection string. Cleanup disposes it, so it lasts for one call.
        dsDefault = New DataStore(New SqlServer2005Handler, "System.Data.SqlClient", Configuration.ConnectionString, DeklaritTransaction.TransactionSlotName)

    End Sub

    ' * Cleanup method
    Protected Sub Cleanup()
        dsDefault.Dispose()
    End Sub

    ' * Initializes Members
    Private Sub Initialize()

        resourceManager = Deklarit.Utils.ResourceManager.Instance
        ' Localized table names come from this assembly's "Tables" resources and appear in
        ' exception messages.
        resourceManagerTables = New System.Resources.ResourceManager("Tables", System.Reflection.Assembly.GetExecutingAssembly())

        RcdFound43 = 0
        scmdbuf = ""
        recordCount = 0
        _Gxremove = False
        m__DiscrepancyAssetNoOriginal = New Object
        m__LocationIDOriginal = New Object
        m__DiscrepancyStatusIDOriginal = New Object
        IsModified = 0
        m_WhereString = ""

        ' When no Transaction has been set, the one stored in the thread's named data slot is
        ' used. Once set, it stays on this instance for later calls.
        If Transaction Is Nothing Then
            Transaction = CType(System.Threading.Thread.GetData(System.Threading.Thread.GetNamedDataSlot(DeklaritTransaction.TransactionSlotName)), System.Data.IDbTransaction)
        End If

    End Sub


    ' * Cleanup statements
    Private dsDefault As DataStore
    Private resourceManager As System.Resources.ResourceManager
    Private resourceManagerTables As System.Resources.ResourceManager
    Private connDefault As Deklarit.Data.ReadWriteConnection
    Private cmeaDiscrepancySelect1 As Deklarit.Data.ReadWriteCommand
    Private eaDiscrepancySelect1 As System.Data.IDataReader
    Private cmeaDiscrepancySelect2 As Deklarit.Data.ReadWriteCommand
    Private eaDiscrepancySelect2 As System.Data.IDataReader
    Private cmeaDiscrepancySelect3 As Deklarit.Data.ReadWriteCommand
    Private eaDiscrepancySelect3 As System.Data.IDataReader
    Private cmeaDiscrepancySelect6 As Deklarit.Data.ReadWriteCommand
    Private eaDiscrepancySelect6 As System.Data.IDataReader
    Private Gx_mode As System.Data.StatementType
    Private RcdFound43 As Int16
    Private scmdbuf As String
    Private recordCount As Integer
    Private _Gxremove As Boolean
    Private sMode43 As System.Data.StatementType
    Private m__DiscrepancyAssetNoOriginal As Object
    Private m__LocationIDOriginal As Object
    Private m__DiscrepancyStatusIDOriginal As Object
    Private IsModified As Int16
    Private m_WhereString As String

End Class
