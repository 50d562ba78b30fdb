Imports Deklarit.Data
Imports System.Resources

''' <summary>
''' DataAdapter class for eaMissingStock tabela.
''' </summary>
Public Class eaMissingStockDataAdapter
    Implements System.Data.IDataAdapter, IeaMissingStockDataAdapter

#Region "Private variables"

    ' The DataSet loaded by this DataAdapter instance
    Private eaMissingStockSet As eaMissingStockDataSet

    ' Transaction in which commands for the data adapter should run
    Private daCurrentTransaction As System.Data.IDbTransaction

    ' A reference to the current row of data used in the DataAdapter
    Private roweaMissingStock As eaMissingStockDataSet.eaMissingStockRow

    ' Array of data parameters (used in "Fill" static function)
    Private fillDataParameters As System.Data.Common.DbParameter()

    ' Gets data from table eaMissingStock tabela.
    Private ReadOnly m_SelectString44 As String = "TM1.[MissingStockID], T2.[AssetNo], TM1.[MissingStockLocationID], TM1.[AssetID]"

    ''' <summary>
    ''' This is 1 when the last lookup or scan read a record and 0 otherwise.
    ''' </summary>
    Private RcdFound44 As Short
    Private IsModified As Short
    Private recordCount As Integer
    Private scmdbuf As String
    Private m_WhereString As String
    Private _Gxremove As Boolean
    Private dsDefault As DataStore
    Private resourceManager As ResourceManager
    Private resourceManagerTables As ResourceManager
    Private connDefault As ReadWriteConnection

#Region "Command object declarations"

    ' Command used to count the records of an asset
    Private cmeaMissingStockSelect1 As ReadWriteCommand

    ' DataReader used to count the records of an asset
    Private eaMissingStockSelect1 As System.Data.IDataReader

    ' Command used to count all records
    Private cmeaMissingStockSelect2 As ReadWriteCommand

    ' DataReader used to count all records
    Private eaMissingStockSelect2 As System.Data.IDataReader

    ' Command used by the Scan methods
    Private cmeaMissingStockSelect5 As ReadWriteCommand

    ' DataReader used by the Scan methods
    Private eaMissingStockSelect5 As System.Data.IDataReader
#End Region

    ' Current mode of the dataadapter (INSERT, UPDATE, DELETE or SELECT)
    Private Gx_mode As System.Data.StatementType
    ''' <summary>
    ''' This holds the mode during a temporary switch, so the mode can be restored afterwards.
    ''' </summary>
    Private sMode44 As System.Data.StatementType

    ' Optimistic concurrency members
    Private m__MissingStockLocationIDOriginal As Object
    Private m__AssetIDOriginal As Object

#End Region

#Region "Event related variables"

    ' Delegate for updating and updated rows
    Public Delegate Sub eaMissingStockUpdateEventHandler(ByVal sender As Object, ByVal e As eaMissingStockEventArgs)

    ' Event for updated rows
    Public Event eaMissingStockUpdated As eaMissingStockUpdateEventHandler

    ' Event for updating rows
    Public Event eaMissingStockUpdating As eaMissingStockUpdateEventHandler

#End Region

#Region "Constructors"

    ''' <summary>
    ''' Every public entry point calls this, replacing the DataSet reference and the DataStore,
    ''' and Cleanup disposes the DataStore afterwards. Because all state is kept in fields, one
    ''' instance must not serve overlapping calls.
    ''' </summary>
    Private Sub InitializeMembers()
        ' Initialize DataSet
        eaMissingStockSet = New eaMissingStockDataSet

        ' Initialize members (e.g. SQL commands, parameters, etc.)
        Initialize()

        ' Initialize the data store
        dsDefault = New DataStore(New Deklarit.Data.SqlServer2005Handler, "System.Data.SqlClient", Configuration.ConnectionString, DeklaritTransaction.TransactionSlotName)
    End Sub

#End Region

#Region "Connnection and transaction handling"

    ''' <summary>
    ''' Enables the user to set a transaction in which commands on the data adapter should run.
    ''' </summary>
    Public Property Transaction() As System.Data.IDbTransaction
        Get
            Return daCurrentTransaction
        End Get
        Set(ByVal Value As System.Data.IDbTransaction)
            daCurrentTransaction = Value
        End Set
    End Property

#End Region

#Region "IDataAdapter implementations"

    ''' <summary>
    ''' The setter ignores its value; passthrough is always reported.
    ''' </summary>
    Public Property MissingMappingAction() As System.Data.MissingMappingAction Implements System.Data.IDataAdapter.MissingMappingAction
        Get
            Return System.Data.MissingMappingAction.Passthrough
        End Get
        Set(ByVal Value As System.Data.MissingMappingAction)
            ' Empty
        End Set
    End Property

    ''' <summary>
    ''' The setter ignores its value; Ignore is always reported.
    ''' </summary>
    Public Property MissingSchemaAction() As System.Data.MissingSchemaAction Implements System.Data.IDataAdapter.MissingSchemaAction
        Get
            Return System.Data.MissingSchemaAction.Ignore
        End Get
        Set(ByVal Value As System.Data.MissingSchemaAction)
            ' Empty
        End Set
    End Property

    Public ReadOnly Property TableMappings() As System.Data.ITableMappingCollection Implements System.Data.IDataAdapter.TableMappings
        Get
            ' A new empty collection is returned on each call, so mappings added to it are
            ' discarded.
            Return New System.Data.Common.DataTableMappingCollection
        End Get
    End Property

    ''' <summary>
    ''' Required by the IDataAdapter interface
    ''' </summary>
    Public Overridable Function FillSchema(ByVal dataSet As System.Data.DataSet, ByVal schemaType As System.Data.SchemaType) As System.Data.DataTable() Implements System.Data.IDataAdapter.FillSchema
        Dim dt(dataSet.Tables.Count - 1) As DataTable
        dataSet.Tables.CopyTo(dt, 0)
        Return dt
    End Function

    ''' <summary>
    ''' Pass in a DataRecord and update the supplied DataSet with the find row.
    ''' </summary>
    Public Overridable Function Fill(ByVal dataSet As eaMissingStockDataSet, ByVal dataRecord As System.Data.IDataRecord) As Integer
        ' The record's MissingStockID must convert to Long; a DBNull value throws before any
        ' query runs.
        Return Fill(dataSet, CType(dataRecord("MissingStockID"), Long))
    End Function

    ''' <summary>
    ''' Pass in a DataRecord and update the supplied DataSet with the find row.
    ''' </summary>
    Public Overridable Function Fill(ByVal dataSet As eaMissingStockDataSet, ByVal dataRecord As System.Data.DataRow) As Integer
        Return Fill(dataSet, CType(dataRecord("MissingStockID"), Long))
    End Function

    ''' <summary>
    ''' Find and update the supplied dataset with the found row.
    ''' </summary>
    Public Overridable Function Fill(ByVal dataSet As eaMissingStockDataSet, ByVal missingStockID As Long) As Integer Implements IeaMissingStockDataAdapter.Fill
        ' Unlike FillByMissingStockID, which returns False, this throws when no record has the
        ' given key.
        If Not FillByMissingStockID(dataSet, missingStockID) Then
            ' Record not found
            Throw New eaMissingStockNotFoundException(String.Format(System.Globalization.CultureInfo.InvariantCulture, resourceManager.GetString("inex"), resourceManagerTables.GetString("eaMissingStock")))
        End If
        Return 0
    End Function

    ''' <summary>
    ''' Find and update the supplied dataset with the found row.
    ''' </summary>
    Public Overridable Function Fill(ByVal dataSet As eaMissingStockDataSet) As Integer Implements IeaMissingStockDataAdapter.Fill
        If Not fillDataParameters Is Nothing Then
            ' fillDataParameters is set only by GetFillParameters. A Nothing or non-numeric
            ' Value in its single parameter makes this throw before any load. A valid value
            ' loads just that record, and a missing record throws not-found.
            Fill(dataSet, Long.Parse(fillDataParameters(0).Value.ToString))
        Else
            Try
                ' Initialize members
                InitializeMembers()

                ' Get connection
                connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)

                ' Set DataSet
                eaMissingStockSet = dataSet

                ' Load ALL records from all levels
                LoadChildEamissingstock(0, -1)

                ' Accept changes made to DataSet
                dataSet.AcceptChanges()
            Finally
                ' Clean up resources (SQL connections, commands, parameters...)
                Cleanup()
            End Try
        End If
        Return 0
    End Function

    Public Overridable Function FillByMissingStockID(ByVal dataSet As eaMissingStockDataSet, ByVal missingStockID As Long) As Boolean Implements IeaMissingStockDataAdapter.FillByMissingStockID
        ' Initialize members
        InitializeMembers()

        ' Get connection
        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)

        ' Set DataSet
        eaMissingStockSet = dataSet
        ' This detached row carries the key into the scan as its parameter, then receives the
        ' first record read and is added to the table. It is not added if nothing matches.
        roweaMissingStock = eaMissingStockSet.eaMissingStock.NeweaMissingStockRow()
        roweaMissingStock.MissingStockID = missingStockID

        Try
            ' Load records at first level
            LoadByMissingStockID(0, -1)

            ' Accept changes made to DataSet
            dataSet.AcceptChanges()
        Finally
            ' Clean up resources (SQL connections, commands, parameters...)
            Cleanup()
        End Try
        If RcdFound44 = 0 Then
            Return False
        End If
        Return True
    End Function

    Public Overridable Function FillByAssetID(ByVal dataSet As eaMissingStockDataSet, ByVal assetID As Long) As Integer Implements IeaMissingStockDataAdapter.FillByAssetID
        ' Initialize members
        InitializeMembers()

        ' Get connection
        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)

        ' Set DataSet
        eaMissingStockSet = dataSet
        roweaMissingStock = eaMissingStockSet.eaMissingStock.NeweaMissingStockRow()
        roweaMissingStock.AssetID = assetID

        Try
            ' Load records at first level
            LoadByAssetID(0, -1)

            ' Accept changes made to DataSet
            dataSet.AcceptChanges()
        Finally
            ' Clean up resources (SQL connections, commands, parameters...)
            Cleanup()
        End Try
        ' This returns 0 however many rows were loaded. Use GetRecordCountByAssetID for a
        ' count.
        Return 0
    End Function

    ''' <summary>
    ''' startRow is the number of rows to skip, and maxRows is the page size; a negative maxRows
    ''' loads all rows of the asset.
    ''' </summary>
    Public Overridable Function FillPageByAssetID(ByVal dataSet As eaMissingStockDataSet, _
        ByVal assetID As Long, _
        ByVal startRow As Integer, _
        ByVal maxRows As Integer) As Integer Implements IeaMissingStockDataAdapter.FillPageByAssetID

        ' Initialize members
        InitializeMembers()

        ' Get connection
        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)

        ' Set DataSet
        eaMissingStockSet = dataSet
        roweaMissingStock = eaMissingStockSet.eaMissingStock.NeweaMissingStockRow()
        roweaMissingStock.AssetID = assetID

        Try
            ' Load records at first level
            LoadByAssetID(startRow, maxRows)

            ' Accept changes made to DataSet
            dataSet.AcceptChanges()
        Finally
            ' Clean up resources (SQL connections, commands, parameters...)
            Cleanup()
        End Try
        Return 0
    End Function

    Public Overridable Function GetRecordCountByAssetID(ByVal assetID As Long) As Integer Implements IeaMissingStockDataAdapter.GetRecordCountByAssetID
        Try
            ' Initialize members
            InitializeMembers()
            Return GetInternalRecordCountByAssetID(assetID)
        Finally
            ' Clean up resources (SQL connections, commands, parameters...)
            Cleanup()
        End Try
    End Function

    Private Function GetInternalRecordCountByAssetID(ByVal assetID As Long) As Integer
        ' Get connection
        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)
        ' NOLOCK reads uncommitted data, so this count can differ from what a following page
        ' fill returns.
        cmeaMissingStockSelect1 = connDefault.GetCommand("SELECT COUNT(*) FROM [eaMissingStock] WITH (NOLOCK) WHERE [AssetID] = @AssetID ", False)
        ' Parameters are added only when the command has none. A command that already carries
        ' them only has its value reset.
        If cmeaMissingStockSelect1.IDbCommand.Parameters.Count = 0 Then
            cmeaMissingStockSelect1.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@AssetID", System.Data.DbType.Int64))
        End If
        cmeaMissingStockSelect1.SetParameter(0, assetID)
        eaMissingStockSelect1 = cmeaMissingStockSelect1.FetchData
        ' A NULL result is treated as a count of 0.
        If eaMissingStockSelect1.IsDBNull(0) Then
            recordCount = 0
        Else
            recordCount = eaMissingStockSelect1.GetInt32(0)
        End If
        eaMissingStockSelect1.Close()
        Return recordCount
    End Function

#End Region

#Region "Interface IeaMissingStockDataAdapter implementations"

    ''' <summary>
    ''' Find and update the supplied dataset with the found row.
    ''' </summary>
    Public Overridable Function Fill(ByVal dataSet As System.Data.DataSet) As Integer Implements System.Data.IDataAdapter.Fill, IeaMissingStockDataAdapter.Fill
        ' Set DataSet
        eaMissingStockSet = TryCast(dataSet, eaMissingStockDataSet)

        ' Cast to the appropriate DataSet and do Fill.
        If Not eaMissingStockSet Is Nothing Then
            Return Fill(eaMissingStockSet)
        Else
            eaMissingStockSet = New eaMissingStockDataSet
            Fill(eaMissingStockSet)

            ' Copy the loaded rows into the supplied DataSet.
            dataSet.Merge(eaMissingStockSet)

            Return 0
        End If
    End Function

    ''' <summary>
    ''' Do a "page fill" on the supplied dataset. First pass in a start row. Then pass
    ''' in a dataset, the start row and max number of rows. The find statement will find
    ''' all the rows in sorted order and add the correct number of rows to the dataset.
    '''
    ''' Please note that FillPage() only fills the first level of FK related data eaMissingStock. 
    ''' </summary>
    Public Overridable Function FillPage(ByVal dataSet As eaMissingStockDataSet, _
     ByVal startRow As Integer, _
     ByVal maxRows As Integer) As Integer Implements IeaMissingStockDataAdapter.FillPage

        ' Initialize members
        InitializeMembers()

        ' Get connection
        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)

        ' Set DataSet
        eaMissingStockSet = dataSet
        ' Unlike the AssetID variants, this pages across all assets.
        Try
            ' Load ALL records from all levels
            LoadChildEamissingstock(startRow, maxRows)

            ' Accept changes made to DataSet
            dataSet.AcceptChanges()
        Finally
            ' Clean up resources (SQL connections, commands, parameters...)
            Cleanup()
        End Try
        Return 0
    End Function

    Public Overridable Function GetRecordCount() As Integer Implements IeaMissingStockDataAdapter.GetRecordCount
        Try
            ' Initialize members
            InitializeMembers()
            Return GetInternalRecordCount()
        Finally
            ' Clean up resources (SQL connections, commands, parameters...)
            Cleanup()
        End Try
    End Function

    Private Function GetInternalRecordCount() As Integer
        ' Get connection
        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)
        cmeaMissingStockSelect2 = connDefault.GetCommand("SELECT COUNT(*) FROM [eaMissingStock] WITH (NOLOCK) ", False)
        eaMissingStockSelect2 = cmeaMissingStockSelect2.FetchData
        If eaMissingStockSelect2.IsDBNull(0) Then
            recordCount = 0
        Else
            recordCount = eaMissingStockSelect2.GetInt32(0)
        End If
        eaMissingStockSelect2.Close()
        Return recordCount
    End Function

#End Region

#Region "Static Data Update Functions"

    Public Overridable Function GetFillParameters() As System.Data.IDataParameter() Implements System.Data.IDataAdapter.GetFillParameters
        If fillDataParameters Is Nothing Then
            ' A single Int64 parameter named MissingStockID is created once and then kept. The
            ' caller sets its Value, and a later Fill(dataSet) then loads only that record.
            Dim fact As System.Data.Common.DbProviderFactory = System.Data.Common.DbProviderFactories.GetFactory("System.Data.SqlClient")
            Dim dataParameter As System.Data.Common.DbParameter = fact.CreateParameter()
            dataParameter.ParameterName = "MissingStockID"
            dataParameter.DbType = System.Data.DbType.Int64
            fillDataParameters = New System.Data.Common.DbParameter() {dataParameter}
        End If
        Return fillDataParameters
    End Function

#End Region

#Region "Methods for executing different DML operations"

    ''' <summary>
    ''' Saves the changes of the supplied DataSet to the database.
    ''' </summary>
    Public Overridable Function Update(ByVal dataSet As System.Data.DataSet) As Integer Implements System.Data.IDataAdapter.Update, IeaMissingStockDataAdapter.Update
        ' Initialize members
        InitializeMembers()

        ' Set DataSet
        eaMissingStockSet = CType(dataSet, eaMissingStockDataSet)

        ' Get connection
        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)

        ' Save set and all child sets below
        If Not eaMissingStockSet Is Nothing Then
            ' All changed rows are saved in one transaction. Any exception, including one
            ' thrown by an event handler, rolls back every row and is rethrown. AcceptChanges
            ' is not reached in that case, so the DataSet keeps its pending changes.
            Try
                ' Begin Transaction
                connDefault.BeginTransaction()

                ' Start with eaMissingStock table
                For Each roweaMissingStock In eaMissingStockSet.eaMissingStock
                    ' Update only modified rows
                    If Helpers.IsRowChanged(roweaMissingStock) Then
                        ' Read values from roweaMissingStock into member variables
                        ReadRowEamissingstock()

                        ' Depending on rowstate, perform insert, update or delete
                        If roweaMissingStock.RowState = DataRowState.Added Then
                            InsertEamissingstock()
                        Else
                            ' A deleted row reaches this branch because its RowState is not
                            ' Added. _Gxremove was set from that state in
                            ' ReadRowEamissingstock.
                            If _Gxremove Then
                                Delete()
                            Else
                                UpdateEamissingstock()
                            End If
                        End If
                    End If
                Next

                connDefault.Commit()

                ' Accept changes made to DataSets
                dataSet.AcceptChanges()
            Catch e As Exception
                connDefault.Rollback()
                Throw e
            Finally
                ' Clean up resources (SQL connections, commands, parameters...)
                Cleanup()
            End Try
        Else
            ' This is reached only when dataSet is Nothing; a DataSet of another type already
            ' failed the cast above.
            Cleanup()
            Throw New ArgumentException(resourceManager.GetString("nulldset"))
        End If
        Return 0
    End Function

#End Region

#Region "Methods to load member variables with values from new or updated rows"

    Private Sub LoadRowEamissingstock()
        AddRowEamissingstock()
    End Sub

    ''' <summary>
    ''' Read values from a row into member variables (primary keys values are read from the
    ''' original row to find the record).
    ''' </summary>
    Private Sub ReadRowEamissingstock()
        ' The mode decides whether the concurrency check runs and which statement type the
        ' Updating event reports.
        Gx_mode = Deklarit.Utils.Mode.FromRowState(roweaMissingStock.RowState)

        ' Read original primary key values into member variables
        If roweaMissingStock.RowState <> DataRowState.Added Then
            ' The original versions are captured for the concurrency check, so edits made in
            ' the DataSet do not hide changes made by others. Added rows have no original
            ' version, so their current values are used instead.
            m__MissingStockLocationIDOriginal = roweaMissingStock("MissingStockLocationID", DataRowVersion.Original)
            m__AssetIDOriginal = roweaMissingStock("AssetID", DataRowVersion.Original)
        Else
            m__MissingStockLocationIDOriginal = roweaMissingStock("MissingStockLocationID")
            m__AssetIDOriginal = roweaMissingStock("AssetID")
        End If

        ' Store remove flag value in a member variable
        _Gxremove = (roweaMissingStock.RowState = DataRowState.Deleted)

        ' Get original values of deleted rows
        If _Gxremove Then
            ' A deleted row cannot return its current values, so it is replaced by a copy
            ' holding the original version. Later steps, including the delete statement and
            ' the events, read the key and AssetID from that copy.
            roweaMissingStock = DirectCast(Deklarit.Utils.DataSetUtil.CloneOriginalDataRow(roweaMissingStock), eaMissingStockDataSet.eaMissingStockRow)
        End If
    End Sub
#End Region

#Region "Methods to load child tables"

    Private Sub LoadEamissingstock()
        ' When the asset is missing, AssetNo is left as it was, and no error is raised.
        Dim MasterCursor44 As ReadWriteCommand = connDefault.GetCommand("SELECT [AssetNo] FROM [eaAsset] WITH (NOLOCK) WHERE [AssetID] = @AssetID ", False)
        If MasterCursor44.IDbCommand.Parameters.Count = 0 Then MasterCursor44.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@AssetID", System.Data.DbType.Int64))
        MasterCursor44.SetParameter(0, roweaMissingStock("AssetID"))
        Dim dr10 As System.Data.IDataReader = MasterCursor44.FetchData()
        If MasterCursor44.HasMoreRows Then
            roweaMissingStock("AssetNo") = dsDefault.Db.GetString(dr10, 0)
        End If
        dr10.Close()
    End Sub
#End Region

#Region "ForeignKey methods for checking foreign keys"

    Private Sub CheckExtendedTableEamissingstock()
        Dim MasterCursor44 As ReadWriteCommand = connDefault.GetCommand("SELECT [AssetNo] FROM [eaAsset] WITH (NOLOCK) WHERE [AssetID] = @AssetID ", False)
        If MasterCursor44.IDbCommand.Parameters.Count = 0 Then MasterCursor44.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@AssetID", System.Data.DbType.Int64))
        MasterCursor44.SetParameter(0, roweaMissingStock("AssetID"))
        Dim dr10 As System.Data.IDataReader = MasterCursor44.FetchData()
        If Not MasterCursor44.HasMoreRows Then
            dr10.Close()
            Throw New eaAssetForeignKeyNotFoundException(String.Format(System.Globalization.CultureInfo.InvariantCulture, resourceManager.GetString("inex"), resourceManagerTables.GetString("eaAsset")))
        End If
        roweaMissingStock("AssetNo") = dsDefault.Db.GetString(dr10, 0)
        dr10.Close()
    End Sub
#End Region

#Region "Get By Primary Key method used to retrieve data from database"

    Private Sub GetByPrimaryKey()
        Dim MasterCursor44 As ReadWriteCommand = connDefault.GetCommand("SELECT [MissingStockID], [MissingStockLocationID], [AssetID] FROM [eaMissingStock] WITH (NOLOCK) WHERE [MissingStockID] = @MissingStockID ", False)
        If MasterCursor44.IDbCommand.Parameters.Count = 0 Then MasterCursor44.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@MissingStockID", System.Data.DbType.Int64))
        MasterCursor44.SetParameter(0, roweaMissingStock("MissingStockID"))
        Dim dr10 As System.Data.IDataReader = MasterCursor44.FetchData()
        If MasterCursor44.HasMoreRows Then
            RcdFound44 = 1
            roweaMissingStock("MissingStockID") = dsDefault.Db.GetInt64(dr10, 0)
            roweaMissingStock("MissingStockLocationID") = dsDefault.Db.GetInt32(dr10, 1)
            roweaMissingStock("AssetID") = dsDefault.Db.GetInt64(dr10, 2)
            ' The mode is switched to Select while the lookup runs and then restored, so the
            ' pending insert, update or delete mode is not lost.
            sMode44 = Gx_mode
            Gx_mode = System.Data.StatementType.Select
            LoadEamissingstock()
            Gx_mode = sMode44
        Else
            RcdFound44 = 0
        End If
        dr10.Close()
    End Sub

#End Region

#Region "Methods to do the insert, update, delete and select actions"

    ''' <summary>
    ''' This method checks from that the records is not changed or deleted since last load from database.
    ''' </summary>
    Private Sub CheckOptimisticConcurrencyEamissingstock()
        If Gx_mode <> System.Data.StatementType.Insert Then
            ' UPDLOCK keeps the row locked until the save transaction ends, so no other writer
            ' can change it between this check and the UPDATE or DELETE that follows. The
            ' check is skipped for inserts because no stored row exists yet.
            Dim MasterCursor44 As ReadWriteCommand = connDefault.GetCommand("SELECT [MissingStockID], [MissingStockLocationID], [AssetID] FROM [eaMissingStock] WITH (UPDLOCK) WHERE [MissingStockID] = @MissingStockID ", False)
            If MasterCursor44.IDbCommand.Parameters.Count = 0 Then MasterCursor44.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@MissingStockID", System.Data.DbType.Int64))
            MasterCursor44.SetParameter(0, roweaMissingStock("MissingStockID"))
            Dim dr44 As System.Data.IDataReader = MasterCursor44.FetchData()

            ' Check if the record is locked
            If MasterCursor44.Locked Then
                dr44.Close()
                Throw New eaMissingStockDataLockedException(System.String.Format(System.Globalization.CultureInfo.InvariantCulture, resourceManager.GetString("lock"), resourceManagerTables.GetString("eaMissingStock")))
            End If
            ' The row fails the check when it no longer exists or when its
            ' MissingStockLocationID or AssetID differs from the value captured at load time;
            ' either case throws the changed-data exception. Equals on the boxed originals
            ' also compares types, so these columns must stay Int32 and Int64 to match the
            ' reader calls here.
            If (Not MasterCursor44.HasMoreRows) OrElse (Not m__MissingStockLocationIDOriginal.Equals(dsDefault.Db.GetInt32(dr44, 1))) OrElse Not m__AssetIDOriginal.Equals(dsDefault.Db.GetInt64(dr44, 2)) Then
                dr44.Close()
                Throw New eaMissingStockDataChangedException(System.String.Format(System.Globalization.CultureInfo.InvariantCulture, resourceManager.GetString("waschg"), resourceManagerTables.GetString("eaMissingStock")))
            End If
            dr44.Close()
        End If
    End Sub

    Private Sub InsertEamissingstock()
        ' The order is: concurrency check, then asset existence check, then the Updating
        ' event, then the statement, then the Updated event. Both events run inside the open
        ' transaction.
        CheckOptimisticConcurrencyEamissingstock()
        ' Throws when the linked asset does not exist, and otherwise copies its AssetNo into
        ' the row so that event handlers see it.
        CheckExtendedTableEamissingstock()
        AfterConfirmEamissingstock()
        Dim command As ReadWriteCommand = connDefault.GetCommand("INSERT INTO [eaMissingStock] ([MissingStockLocationID], [AssetID]) VALUES (@MissingStockLocationID, @AssetID); SELECT SCOPE_IDENTITY()", False)
        If command.IDbCommand.Parameters.Count = 0 Then
            command.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@MissingStockLocationID", System.Data.DbType.Int32))
            command.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@AssetID", System.Data.DbType.Int64))
        End If
        command.ErrorMask = command.ErrorMask Or Deklarit.Data.ErrorMask.NullConstraint
        command.SetParameter(0, roweaMissingStock("MissingStockLocationID"))
        command.SetParameter(1, roweaMissingStock("AssetID"))
        Dim reader As System.Data.IDataReader = command.FetchData()
        ' SCOPE_IDENTITY returns a numeric value, so it is read as Decimal and converted. The
        ' new key is written back into the row, so the DataSet holds the server-generated
        ' MissingStockID once changes are accepted.
        roweaMissingStock.MissingStockID = Convert.ToInt64(reader.GetDecimal(0))
        reader.Close()
        OneaMissingStockUpdated(New eaMissingStockEventArgs(Me.roweaMissingStock, System.Data.StatementType.Insert))
        EndLevelEamissingstock()
    End Sub

    Private Sub UpdateEamissingstock()
        CheckOptimisticConcurrencyEamissingstock()
        CheckExtendedTableEamissingstock()
        AfterConfirmEamissingstock()
        Dim command As ReadWriteCommand = connDefault.GetCommand("UPDATE [eaMissingStock] SET [MissingStockLocationID]=@MissingStockLocationID, [AssetID]=@AssetID  WHERE [MissingStockID] = @MissingStockID", False)
        If command.IDbCommand.Parameters.Count = 0 Then
            command.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@MissingStockLocationID", System.Data.DbType.Int32))
            command.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@AssetID", System.Data.DbType.Int64))
            command.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@MissingStockID", System.Data.DbType.Int64))
        End If
        command.SetParameter(0, roweaMissingStock("MissingStockLocationID"))
        command.SetParameter(1, roweaMissingStock("AssetID"))
        command.SetParameter(2, roweaMissingStock("MissingStockID"))
        command.ExecuteStmt()
        OneaMissingStockUpdated(New eaMissingStockEventArgs(Me.roweaMissingStock, System.Data.StatementType.Update))
        EndLevelEamissingstock()
    End Sub

    Private Sub Delete()
        ' The mode is set to Delete here so that the concurrency check runs and the Updating
        ' event reports a delete.
        Gx_mode = System.Data.StatementType.Delete
        CheckOptimisticConcurrencyEamissingstock()
        ' Unlike the insert and update checks, this only refreshes AssetNo. A delete goes
        ' ahead even when the asset is gone.
        OnDeleteControlsEamissingstock()
        AfterConfirmEamissingstock()
        Dim command As ReadWriteCommand = connDefault.GetCommand("DELETE FROM [eaMissingStock]  WHERE [MissingStockID] = @MissingStockID", False)
        If command.IDbCommand.Parameters.Count = 0 Then
            command.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@MissingStockID", System.Data.DbType.Int64))
        End If
        command.ErrorMask = command.ErrorMask Or Deklarit.Data.ErrorMask.FKConstraint
        command.SetParameter(0, roweaMissingStock("MissingStockID"))
        command.ExecuteStmt()
        OneaMissingStockUpdated(New eaMissingStockEventArgs(Me.roweaMissingStock, System.Data.StatementType.Delete))
        roweaMissingStock.Delete()
        sMode44 = Gx_mode
        Gx_mode = System.Data.StatementType.Delete
        EndLevelEamissingstock()
        Gx_mode = sMode44
    End Sub

    Private Sub OnDeleteControlsEamissingstock()
        Dim MasterCursor44 As ReadWriteCommand = connDefault.GetCommand("SELECT [AssetNo] FROM [eaAsset] WITH (NOLOCK) WHERE [AssetID] = @AssetID ", False)
        If MasterCursor44.IDbCommand.Parameters.Count = 0 Then MasterCursor44.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@AssetID", System.Data.DbType.Int64))
        MasterCursor44.SetParameter(0, roweaMissingStock("AssetID"))
        Dim dr10 As System.Data.IDataReader = MasterCursor44.FetchData()
        If MasterCursor44.HasMoreRows Then
            roweaMissingStock("AssetNo") = dsDefault.Db.GetString(dr10, 0)
        End If
        dr10.Close()
    End Sub

    Private Sub EndLevelEamissingstock()
        IsModified = 0
    End Sub

#End Region

#Region "Methods to scan through data records in the database"

    ''' <summary>
    ''' Subroutine defining the query and opening the cursor.
    ''' </summary>
    Private Sub ScanByMissingStockID(ByVal startRow As Integer, _
                  ByVal maxRows As Integer)
        m_WhereString = " WHERE TM1.[MissingStockID] = @MissingStockID"
        ' A negative maxRows means no limit; the Fill methods pass -1. When startRow is 0, TOP
        ' is used, and maxRows 0 returns no rows.
        If maxRows >= 0 Then
            If startRow = 0 Then
                scmdbuf = "SELECT TOP " & maxRows.ToString() & _
                          "  " & m_SelectString44 & _
                          "  FROM ([eaMissingStock] TM1 WITH (NOLOCK) INNER JOIN [eaAsset] T2 WITH (NOLOCK) ON T2.[AssetID] = TM1.[AssetID])" & m_WhereString & _
                          " ORDER BY TM1.[MissingStockID]"
            Else
                ' ROW_NUMBER counts from 1, while startRow is the number of rows to skip. For
                ' example, startRow 20 with maxRows 10 returns rows 21 to 30. The extra
                ' DK_PAGENUM column comes after the four selected columns, so the ordinals
                ' used in ScanLoadEamissingstock do not change.
                scmdbuf = " SELECT * FROM ( SELECT  " & m_SelectString44 & _
                          ", ROW_NUMBER() OVER  (  ORDER BY TM1.[MissingStockID] ) AS DK_PAGENUM  " & _
                          " FROM ([eaMissingStock] TM1 WITH (NOLOCK) INNER JOIN [eaAsset] T2 WITH (NOLOCK) ON T2.[AssetID] = TM1.[AssetID]) " & m_WhereString & _
                          " ) AS DK_PAGE WHERE DK_PAGENUM BETWEEN " & (startRow + 1).ToString() & " AND " & (startRow + maxRows).ToString()
            End If
        Else
            scmdbuf = "SELECT " & m_SelectString44 & " FROM ([eaMissingStock] TM1 WITH (NOLOCK) INNER JOIN [eaAsset] T2 WITH (NOLOCK) ON T2.[AssetID] = TM1.[AssetID])" & m_WhereString & " ORDER BY TM1.[MissingStockID] "
        End If
        cmeaMissingStockSelect5 = connDefault.GetCommand(scmdbuf, False)
        If cmeaMissingStockSelect5.IDbCommand.Parameters.Count = 0 Then
            cmeaMissingStockSelect5.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@MissingStockID", System.Data.DbType.Int64))
        End If
        cmeaMissingStockSelect5.SetParameter(0, roweaMissingStock("MissingStockID"))

        eaMissingStockSelect5 = cmeaMissingStockSelect5.FetchData()
        RcdFound44 = 0
        ScanLoadEamissingstock()
        LoadDataEamissingstock(maxRows)
    End Sub

    ''' <summary>
    ''' Subroutine defining the query and opening the cursor.
    ''' </summary>
    Private Sub ScanByAssetID(ByVal startRow As Integer, _
                  ByVal maxRows As Integer)
        m_WhereString = " WHERE TM1.[AssetID] = @AssetID"
        If maxRows >= 0 Then
            If startRow = 0 Then
                scmdbuf = "SELECT TOP " & maxRows.ToString() & _
                          "  " & m_SelectString44 & _
                          "  FROM ([eaMissingStock] TM1 WITH (NOLOCK) INNER JOIN [eaAsset] T2 WITH (NOLOCK) ON T2.[AssetID] = TM1.[AssetID])" & m_WhereString & _
                          " ORDER BY TM1.[MissingStockID]"
            Else
                scmdbuf = " SELECT * FROM ( SELECT  " & m_SelectString44 & _
                          ", ROW_NUMBER() OVER  (  ORDER BY TM1.[MissingStockID] ) AS DK_PAGENUM  " & _
                          " FROM ([eaMissingStock] TM1 WITH (NOLOCK) INNER JOIN [eaAsset] T2 WITH (NOLOCK) ON T2.[AssetID] = TM1.[AssetID]) " & m_WhereString & _
                          " ) AS DK_PAGE WHERE DK_PAGENUM BETWEEN " & (startRow + 1).ToString() & " AND " & (startRow + maxRows).ToString()
            End If
        Else
            scmdbuf = "SELECT " & m_SelectString44 & " FROM ([eaMissingStock] TM1 WITH (NOLOCK) INNER JOIN [eaAsset] T2 WITH (NOLOCK) ON T2.[AssetID] = TM1.[AssetID])" & m_WhereString & " ORDER BY TM1.[MissingStockID] "
        End If
        cmeaMissingStockSelect5 = connDefault.GetCommand(scmdbuf, False)
        If cmeaMissingStockSelect5.IDbCommand.Parameters.Count = 0 Then
            cmeaMissingStockSelect5.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@AssetID", System.Data.DbType.Int64))
        End If
        cmeaMissingStockSelect5.SetParameter(0, roweaMissingStock("AssetID"))

        eaMissingStockSelect5 = cmeaMissingStockSelect5.FetchData()
        RcdFound44 = 0
        ScanLoadEamissingstock()
        LoadDataEamissingstock(maxRows)
    End Sub

    ''' <summary>
    ''' Subroutine defining the query and opening the cursor.
    ''' </summary>
    Private Sub ScanStartEamissingstock(ByVal startRow As Integer, _
                  ByVal maxRows As Integer)
        ' There is no filter here, so the command takes no parameters. This loads rows of
        ' every asset, ordered by MissingStockID.
        m_WhereString = ""

        If maxRows >= 0 Then
            If startRow = 0 Then
                scmdbuf = "SELECT TOP " & maxRows.ToString() & _
                          "  " & m_SelectString44 & _
                          "  FROM ([eaMissingStock] TM1 WITH (NOLOCK) INNER JOIN [eaAsset] T2 WITH (NOLOCK) ON T2.[AssetID] = TM1.[AssetID])" & m_WhereString & _
                          " ORDER BY TM1.[MissingStockID]"
            Else
                scmdbuf = " SELECT * FROM ( SELECT  " & m_SelectString44 & _
                          ", ROW_NUMBER() OVER  (  ORDER BY TM1.[MissingStockID] ) AS DK_PAGENUM  " & _
                          " FROM ([eaMissingStock] TM1 WITH (NOLOCK) INNER JOIN [eaAsset] T2 WITH (NOLOCK) ON T2.[AssetID] = TM1.[AssetID]) " & m_WhereString & _
                          " ) AS DK_PAGE WHERE DK_PAGENUM BETWEEN " & (startRow + 1).ToString() & " AND " & (startRow + maxRows).ToString()
            End If
        Else
            scmdbuf = "SELECT " & m_SelectString44 & " FROM ([eaMissingStock] TM1 WITH (NOLOCK) INNER JOIN [eaAsset] T2 WITH (NOLOCK) ON T2.[AssetID] = TM1.[AssetID])" & m_WhereString & " ORDER BY TM1.[MissingStockID] "
        End If
        cmeaMissingStockSelect5 = connDefault.GetCommand(scmdbuf, False)


        eaMissingStockSelect5 = cmeaMissingStockSelect5.FetchData()
        RcdFound44 = 0
        ScanLoadEamissingstock()
        LoadDataEamissingstock(maxRows)
    End Sub

    ''' <summary>
    ''' Subroutine that reads next record with the cursor.
    ''' </summary>
    Private Sub ScanNextEamissingstock()
        ' HasMoreRows is refreshed from Read, so ScanLoadEamissingstock sees the end of the
        ' cursor.
        cmeaMissingStockSelect5.HasMoreRows = eaMissingStockSelect5.Read()
        RcdFound44 = 0
        ScanLoadEamissingstock()
    End Sub

    ''' <summary>
    ''' This subroutine load the variables with the values of current cursor or for delete mode
    ''' with the last update value of the same key.
    ''' </summary>
    Private Sub ScanLoadEamissingstock()
        Gx_mode = System.Data.StatementType.Select
        If cmeaMissingStockSelect5.HasMoreRows Then
            RcdFound44 = 1
            ' These ordinals follow the column order in m_SelectString44: 0 is MissingStockID,
            ' 1 is AssetNo, 2 is MissingStockLocationID and 3 is AssetID. Reordering that
            ' string requires changing these lines too.
            roweaMissingStock("MissingStockID") = dsDefault.Db.GetInt64(eaMissingStockSelect5, 0)
            roweaMissingStock("AssetNo") = dsDefault.Db.GetString(eaMissingStockSelect5, 1)
            roweaMissingStock("MissingStockLocationID") = dsDefault.Db.GetInt32(eaMissingStockSelect5, 2)
            roweaMissingStock("AssetID") = dsDefault.Db.GetInt64(eaMissingStockSelect5, 3)
            roweaMissingStock("AssetNo") = dsDefault.Db.GetString(eaMissingStockSelect5, 1)
        End If
    End Sub

    ''' <summary>
    ''' Finish housekeeping if required.
    ''' </summary>
    Private Sub ScanEndEamissingstock()
        eaMissingStockSelect5.Close()
    End Sub


    ''' <summary>
    ''' This subroutine does after confirm validation.
    ''' </summary>
    Private Sub AfterConfirmEamissingstock()
        OneaMissingStockUpdating(New eaMissingStockEventArgs(Me.roweaMissingStock, Gx_mode))
    End Sub

#End Region

#Region "Methods to create select and update records in the data records"

    ''' <summary>
    ''' Creates a new row for the current dataset.
    ''' </summary>
    Private Sub CreateNewRowEamissingstock()
        roweaMissingStock = eaMissingStockSet.eaMissingStock.NeweaMissingStockRow()
    End Sub

#End Region

#Region "LoadChild methods for loading records from database"

    Private Sub LoadChildEamissingstock(ByVal startRow As Integer, _
       ByVal maxRows As Integer)
        ' CreateNewRowEamissingstock has to be called here because a Scan..
        ' method is called (ScanStartEamissingstock)
        CreateNewRowEamissingstock()
        ' EndLoadData checks the table's constraints again, and it throws if the loaded rows
        ' break them. The caller's EnforceConstraints setting is restored afterwards.
        Dim enforceConstraints As Boolean = eaMissingStockSet.EnforceConstraints
        eaMissingStockSet.eaMissingStock.BeginLoadData()
        ScanStartEamissingstock(startRow, maxRows)
        eaMissingStockSet.eaMissingStock.EndLoadData()
        eaMissingStockSet.EnforceConstraints = enforceConstraints
    End Sub

    ''' <summary>
    ''' Subroutine that loads rows from the data records and stores the rows
    ''' in the dataset.
    ''' </summary>
    Private Sub LoadDataEamissingstock( _
       ByVal maxRows As Integer)
        Dim count As Integer = 0
        If RcdFound44 <> 0 Then
            ScanLoadEamissingstock()
            ' With maxRows at -1, count never equals it, so every row the query returns is
            ' loaded. Otherwise this stops at maxRows rows even if the reader holds more.
            While ((RcdFound44 <> 0) AndAlso (count <> maxRows))
                count = count + 1
                ' Create row Eamissingstock
                LoadRowEamissingstock()
                ' Create new row
                CreateNewRowEamissingstock()
                ScanNextEamissingstock()
            End While
        End If

        ' Save if any rec loaded
        If count > 0 Then
            ' ScanNextEamissingstock sets RcdFound44 back to 0 after the last row, so it is
            ' raised again here whenever anything was loaded. FillByMissingStockID depends on
            ' this flag to tell found from not found.
            RcdFound44 = 1
        End If

        ScanEndEamissingstock()

        ' After the loop, roweaMissingStock refers to a fresh row that was never added, so it
        ' is pointed back at the last loaded row. When nothing was loaded, it stays on that
        ' detached row.
        If eaMissingStockSet.eaMissingStock.Count > 0 Then
            roweaMissingStock = eaMissingStockSet.eaMissingStock(eaMissingStockSet.eaMissingStock.Count - 1)
        End If
    End Sub

#End Region

#Region "LoadBy methods for loading records from database"

    Private Sub LoadByMissingStockID(ByVal startRow As Integer, _
     ByVal maxRows As Integer)
        ' Load records from data records
        Dim enforceConstraints As Boolean = eaMissingStockSet.EnforceConstraints
        eaMissingStockSet.eaMissingStock.BeginLoadData()
        ScanByMissingStockID(startRow, maxRows)
        eaMissingStockSet.eaMissingStock.EndLoadData()
        eaMissingStockSet.EnforceConstraints = enforceConstraints
        If eaMissingStockSet.eaMissingStock.Count > 0 Then
            roweaMissingStock = eaMissingStockSet.eaMissingStock(eaMissingStockSet.eaMissingStock.Count - 1)
        End If
    End Sub

    Private Sub LoadByAssetID(ByVal startRow As Integer, _
     ByVal maxRows As Integer)
        ' Load records from data records
        Dim enforceConstraints As Boolean = eaMissingStockSet.EnforceConstraints
        eaMissingStockSet.eaMissingStock.BeginLoadData()
        ScanByAssetID(startRow, maxRows)
        eaMissingStockSet.eaMissingStock.EndLoadData()
        eaMissingStockSet.EnforceConstraints = enforceConstraints
        If eaMissingStockSet.eaMissingStock.Count > 0 Then
            roweaMissingStock = eaMissingStockSet.eaMissingStock(eaMissingStockSet.eaMissingStock.Count - 1)
        End If
    End Sub

#End Region

#Region "AddRow methods to add rows in the dataset"

    Private Sub AddRowEamissingstock()
        eaMissingStockSet.eaMissingStock.AddeaMissingStockRow(roweaMissingStock)
    End Sub

#End Region

#Region "On methods to fire events"

    Private Sub OneaMissingStockUpdated(ByVal e As eaMissingStockEventArgs)
        If Not eaMissingStockUpdatedEvent Is Nothing Then
            RaiseEvent eaMissingStockUpdated(Me, e)
        End If
    End Sub

    Private Sub OneaMissingStockUpdating(ByVal e As eaMissingStockEventArgs)
        If Not eaMissingStockUpdatingEvent Is Nothing Then
            RaiseEvent eaMissingStockUpdating(Me, e)
        End If
    End Sub

#End Region

    ''' <summary>
    ''' Releases the resources of the data store.
    ''' </summary>
    Protected Sub Cleanup()
        dsDefault.Dispose()
    End Sub

    ''' <summary>
    ''' Sets initial values.
    ''' </summary>
    Private Sub Initialize()
        resourceManager = Deklarit.Utils.ResourceManager.Instance
        resourceManagerTables = New ResourceManager("Tables", System.Reflection.Assembly.GetExecutingAssembly())
        RcdFound44 = 0
        scmdbuf = ""
        recordCount = 0
        _Gxremove = False
        If True Then
            m__MissingStockLocationIDOriginal = New Object()
        End If
        If True Then
            m__AssetIDOriginal = New Object()
        End If
        IsModified = 0
        m_WhereString = ""

        ' Set transaction if present in the current ThreadStaticData
        If Me.Transaction Is Nothing Then Me.Transaction = CType(System.Threading.Thread.GetData(System.Threading.Thread.GetNamedDataSlot(DeklaritTransaction.TransactionSlotName)), System.Data.IDbTransaction)
    End Sub

#Region "EventArgs"

    ''' <summary>
    ''' Event Arguments for updating updated Eamissingstocks.
    ''' </summary>
    Public Class eaMissingStockEventArgs
        Inherits EventArgs

        Private m_statementType As System.Data.StatementType
        Private m_dataRow As eaMissingStockDataSet.eaMissingStockRow

        ''' <summary>
        ''' For a delete, Row is the copy holding original values, not the row still in the
        ''' DataSet. For an insert, it already carries the new MissingStockID.
        ''' </summary>
        Public Sub New(ByVal row As eaMissingStockDataSet.eaMissingStockRow, ByVal statementType As System.Data.StatementType)
            m_dataRow = row
            m_statementType = statementType
        End Sub

        Public ReadOnly Property StatementType() As System.Data.StatementType
            Get
                Return m_statementType
            End Get
        End Property

        Public Property Row() As eaMissingStockDataSet.eaMissingStockRow
            Get
                Return m_dataRow
            End Get
            Set(ByVal Value As eaMissingStockDataSet.eaMissingStockRow)
                m_dataRow = Value
            End Set
        End Property

    End Class

#End Region

#Region "Custom exceptions"

    ''' <summary>
    ''' Represents the exception thrown when row is not found in database.
    ''' </summary>
    <Serializable()>
    Public Class eaMissingStockNotFoundException
        Inherits Deklarit.DataNotFoundException

        Public Sub New()
            MyBase.New()
        End Sub 'New

        Public Sub New(ByVal message As String)
            MyBase.New(message)
        End Sub 'New 

        Public Sub New(ByVal message As String, ByVal inner As Exception)
            MyBase.New(message, inner)
        End Sub 'New 

        Protected Sub New(ByVal info As System.Runtime.Serialization.SerializationInfo, ByVal context As System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
        End Sub 'New 

    End Class 'eaMissingStockNotFoundException 

    <Serializable()>
    Public Class eaAssetForeignKeyNotFoundException
        Inherits Deklarit.ForeignKeyNotFoundException

        Public Sub New()
            MyBase.New()
        End Sub 'New

        Public Sub New(ByVal message As String)
            MyBase.New(message)
        End Sub 'New 

        Public Sub New(ByVal message As String, ByVal inner As Exception)
            MyBase.New(message, inner)
        End Sub 'New 

        Protected Sub New(ByVal info As System.Runtime.Serialization.SerializationInfo, ByVal context As System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
        End Sub 'New 

    End Class 'eaAssetForeignKeyNotFoundException 

    ''' <summary>
    ''' Represents the exception thrown when row is locked.
    ''' eaMissingStockDataLockedException.
    ''' </summary>
    <Serializable()>
    Public Class eaMissingStockDataLockedException
        Inherits Deklarit.DataLockedException

        Public Sub New()
            MyBase.New()
        End Sub 'New

        Public Sub New(ByVal message As String)
            MyBase.New(message)
        End Sub 'New 

        Public Sub New(ByVal message As String, ByVal inner As Exception)
            MyBase.New(message, inner)
        End Sub 'New

        Protected Sub New(ByVal info As System.Runtime.Serialization.SerializationInfo, ByVal context As System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
        End Sub 'New 

    End Class 'eaMissingStockDataLockedException 

    ''' <summary>
    ''' eaMissingStockDataChangedException.
    ''' </summary>
    <Serializable()>
    Public Class eaMissingStockDataChangedException
        Inherits Deklarit.DataChangedException

        Public Sub New()
            MyBase.New()
        End Sub 'New 

        Public Sub New(ByVal message As String)
            MyBase.New(message)
        End Sub 'New 

        Public Sub New(ByVal message As String, ByVal inner As Exception)
            MyBase.New(message, inner)
        End Sub 'New 

        Protected Sub New(ByVal info As System.Runtime.Serialization.SerializationInfo, ByVal context As System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
        End Sub 'New 

    End Class 'eaMissingStockDataChangedException

#End Region

End Class 'eaMissingStockDataAdapter
