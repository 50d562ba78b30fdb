' Reads and writes rows of the eaMaintenance table in SQL Server through a typed
' eaMaintenanceDataSet. Each public fill, count or update call runs InitializeMembers to reset
' shared fields and build a fresh DataStore, then takes a connection tied to the current
' transaction, and ends by disposing the store through Cleanup. Fills build a SELECT, and a scan
' loop copies each reader row into the detached row held in roweaMaintenance and adds it to the
' table. Update walks the changed rows in one transaction, checks each one for concurrent changes,
' and raises Updating and Updated events around each statement.
Imports System.Globalization
Imports System.Data.Common
Imports Deklarit.Data
Imports Deklarit.Utils

''' <summary>
''' The typed overloads do the work and the untyped IDataAdapter members forward to them. The
''' current row, open reader, statement mode and concurrency snapshot all live in instance fields
''' shared by every method, so one instance can serve only one call at a time.
''' </summary>
Public Class eaMaintenanceDataAdapter
    Implements System.Data.IDataAdapter, IeaMaintenanceDataAdapter


    ''' <summary>
    ''' Carries the row and the statement kind (Insert, Update or Delete) to handlers of
    ''' eaMaintenanceUpdating and eaMaintenanceUpdated. The adapter builds a new instance for each
    ''' event and never reads Row back afterwards. Assigning a different row to it therefore has no
    ''' effect, while changing the columns of the row it holds does change what is written.
    ''' </summary>
    Public Class eaMaintenanceEventArgs
        Inherits System.EventArgs
    
        Private m_statementType As System.Data.StatementType
        Private m_dataRow As eaMaintenanceDataSet.eaMaintenanceRow
        
        Public Sub New(row As eaMaintenanceDataSet.eaMaintenanceRow, statementType As System.Data.StatementType)
            m_dataRow = row
            m_statementType = statementType
        End Sub

        Public ReadOnly Property StatementType() As System.Data.StatementType
            Get
                Return m_statementType
            End Get
        End Property
        
        Public Property Row() As eaMaintenanceDataSet.eaMaintenanceRow
            Get
				Return m_dataRow
			End Get
			
            Set (Value As eaMaintenanceDataSet.eaMaintenanceRow)
                m_dataRow = Value
           End Set
        End Property
    End Class

    ''' <summary>
    ''' Holds the typed dataset being filled or updated. Fill and Update point it at the caller's
    ''' dataset after InitializeMembers, so loaded rows land directly in the caller's tables.
    ''' </summary>
    Private eaMaintenanceSet As eaMaintenanceDataSet


    ''' <summary>
    ''' Holds the transaction the connection joins. If it is still Nothing when Initialize runs, it
    ''' is taken from the thread's named data slot.
    ''' </summary>
    Private daCurrentTransaction As IDbTransaction
	
	''' <summary>
	''' Holds the current row: the detached row a scan is copying into, or the changed row Update is
	''' writing. The scan, concurrency and statement helpers read and write through this field
	''' instead of taking a row parameter.
	''' </summary>
	Private roweaMaintenance As eaMaintenanceDataSet.eaMaintenanceRow
    '***  PreparedStatement variables 
    Private fillDataParameters As DbParameter() = Nothing
	
    ''' <summary>
    ''' Column list shared by every scan query. Its order is the ordinal order that
    ''' ScanLoadEamaintenance reads, from 0 = MaintenanceID through 8 = MaintenanceOccursID, so
    ''' adding or moving a column here must be matched there.
    ''' </summary>
    Private ReadOnly m_SelectString31 As String = "TM1.[MaintenanceID], TM1.[MaintenanceInstructions], TM1.[MaintenanceStartDate], TM1.[MaintenanceAssignedToID], TM1.[MaintenanceWarrantyEnds], TM1.[MaintenanceWarrantyBegins], TM1.[MaintenanceWarrantyProvider], TM1.[MaintenanceIsActive], TM1.[MaintenanceOccursID]"
	
	''' <summary>
	''' Resets all per-call state and builds a new DataStore for the SqlClient provider with the
	''' configured connection string. A fresh store is needed because Cleanup disposes the previous
	''' one at the end of each call. The empty eaMaintenanceSet created here is replaced by the
	''' caller's dataset in the fill and update paths.
	''' </summary>
	Private Sub InitializeMembers()
		eaMaintenanceSet = New eaMaintenanceDataSet
		Initialize
		dsDefault = New DataStore(New Deklarit.Data.SqlServer2005Handler(), "System.Data.SqlClient", Configuration.ConnectionString, DeklaritTransaction.TransactionSlotName)
	End Sub
	''' <summary>
	''' Set this before a call to run that call in an existing transaction. If left Nothing,
	''' Initialize fills it from the thread slot, and that value then stays for later calls on this
	''' instance.
	''' </summary>
	Public Property Transaction As IDbTransaction
		Get
			Return daCurrentTransaction
		End Get
		Set(Value As IDbTransaction)
			daCurrentTransaction = Value
		End Set
	End Property


	''' <summary>
	''' Fixed at Passthrough. The setter discards its value, so IDataAdapter callers cannot change
	''' how mappings are handled.
	''' </summary>
	Public Property MissingMappingAction() As System.Data.MissingMappingAction Implements System.Data.IDataAdapter.MissingMappingAction
		Get
			'always passthrough
			Return System.Data.MissingMappingAction.Passthrough
		End Get
		Set(Value As System.Data.MissingMappingAction)
			'not implemented 
		End Set
	End Property

	'*** Missing schema action 
	Public Property MissingSchemaAction As System.Data.MissingSchemaAction Implements System.Data.IDataAdapter.MissingSchemaAction
		Get
			'always ignore
			Return System.Data.MissingSchemaAction.Ignore
		End Get
		Set(Value As System.Data.MissingSchemaAction)
			'not implemented 
		End Set
	End Property

	''' <summary>
	''' Returns a new, empty collection on every get. Mappings added through it are therefore not
	''' kept, and no fill consults them.
	''' </summary>
	Public ReadOnly Property TableMappings As ITableMappingCollection Implements System.Data.IDataAdapter.TableMappings
		Get
			Return New DataTableMappingCollection()
		End Get
	End Property

	''' <summary>
	''' Reports the tables already in the dataset without reading any schema from the database, and
	''' ignores schemaType. For a dataset with 2 tables it returns a 2-element array of those same
	''' table objects; for a dataset with no tables, Dim with upper bound -1 gives a zero-length
	''' array.
	''' </summary>
	Public Overridable Function FillSchema(dataSet As DataSet, schemaType As SchemaType) As DataTable() Implements System.Data.IDataAdapter.FillSchema
		' *** Add tables actually present in dataset to the returned DataTable() 
		' just force the acceptance of primitive types 
		Dim tables1(dataSet.Tables.Count - 1) As DataTable
		dataSet.Tables.CopyTo(tables1, 0)
		Return tables1
	End Function

#Region " DataSet Single Fill "

	'*** New fill methods 
	Public Overridable Function Fill(dataSet As eaMaintenanceDataSet, dataRecord As IDataRecord) As Integer
		'when filling from record of different type, use primary key only
		Return Fill(dataSet, CLng(dataRecord("MaintenanceID")))
	End Function

	''' <summary>
	''' Like the IDataRecord overload above, this uses only the MaintenanceID column of the given
	''' record. CLng throws if that column is DBNull or not numeric; otherwise the call behaves
	''' exactly like the keyed Fill below.
	''' </summary>
	Public Overridable Function Fill(dataSet As eaMaintenanceDataSet, dataRecord As DataRow) As Integer
		'when filling from record of different type, use primary key only
		Return Fill(dataSet, CLng(dataRecord("MaintenanceID")))
	End Function

	''' <summary>
	''' Loads a single row by key and turns a miss into eaMaintenanceNotFoundException. The
	''' exception text is the 'inex' resource formatted with the table's display name. The return
	''' value is 0 whenever no exception is thrown.
	''' </summary>
	Public Overridable Function Fill(dataSet As eaMaintenanceDataSet, maintenanceID As Long) As Integer Implements IeaMaintenanceDataAdapter.Fill
		'* Use fill by primary key
		If Not Me.FillByMaintenanceID(dataSet, maintenanceID) Then
			Throw New eaMaintenanceNotFoundException(String.Format(CultureInfo.InvariantCulture, resourceManager.GetString("inex"), resourceManagerTables.GetString("eaMaintenance")))
		End If
		Return 0
	End Function

#End Region

#Region "DataSet Multiple fill"

	''' <summary>
	''' With no fill parameters set, loads every row of the table into the caller's dataset in
	''' MaintenanceID order. If GetFillParameters has been called, the first parameter's value is
	''' parsed as a Long and the call becomes a single-row fill that throws when the key is absent.
	''' For example, a parameter Value of 42 loads row 42 only.
	''' </summary>
	Public Overridable Function Fill(dataSet As eaMaintenanceDataSet) As Integer Implements IeaMaintenanceDataAdapter.Fill
		' *** First check if the the fill command was specified or not 
		' *** If not, load from the sequential Selects commnads else, with Fill Parameters 
		If fillDataParameters IsNot Nothing Then
			'*** We will use a predefined parameter structure from a stored procedure 
			Return Fill(dataSet, Long.Parse(fillDataParameters(0).Value.ToString()))
		End If
		'*** Default: Load from sequential Selects 
		Try
			InitializeMembers()
			connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)
			' Must be assigned after InitializeMembers, because InitializeMembers replaces
			' eaMaintenanceSet with a new empty dataset.
			Me.eaMaintenanceSet = dataSet
			' *** Begin load data 
			LoadChildEamaintenance(0, -1)
			' Marks the loaded rows Unchanged, so a later Update on the same dataset does not try
			' to insert them again.
			dataSet.AcceptChanges()
		Finally
			Cleanup()
		End Try
		Return 0
	End Function

	' *** Fill by PK: MaintenanceID 
	Public Overridable Function FillByMaintenanceID(dataSet As eaMaintenanceDataSet, maintenanceID As Long) As Boolean Implements IeaMaintenanceDataAdapter.FillByMaintenanceID
		' Returns True when the key matched a row. The detached row created below carries the key
		' into ScanByMaintenanceID, which binds its MaintenanceID as the query parameter; the same
		' row object then receives the fetched columns.
		InitializeMembers()
		connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)
		Me.eaMaintenanceSet = dataSet
		Me.roweaMaintenance = eaMaintenanceSet.eaMaintenance.NeweaMaintenanceRow
		roweaMaintenance.MaintenanceID = maintenanceID
		Try
			' Passing 0 and -1 removes the paging limit, so every row with this key is read.
			LoadByMaintenanceID(0, -1)
			dataSet.AcceptChanges()
		Finally
			Cleanup()
		End Try
		' RcdFound31 is left by the scan at 1 when at least one row was loaded and at 0 otherwise.
		' The keyed Fill overload turns 0 into a not-found exception.
		If RcdFound31 = 0 Then
			Return False
		Else
			Return True
		End If
	End Function

	' *** Fill by referencing foreign key MaintenanceOccursID 
	Public Overridable Function FillByMaintenanceOccursID(dataSet As eaMaintenanceDataSet, maintenanceOccursID As Long) As Integer Implements IeaMaintenanceDataAdapter.FillByMaintenanceOccursID
		' Loads every row whose MaintenanceOccursID matches, in MaintenanceID order. Finding no
		' rows is not an error, and the result is 0 either way. The key reaches the query through
		' the MaintenanceOccursID column of the new detached row.
		InitializeMembers()
		connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)
		Me.eaMaintenanceSet = dataSet
		Me.roweaMaintenance = eaMaintenanceSet.eaMaintenance.NeweaMaintenanceRow
		roweaMaintenance.MaintenanceOccursID = maintenanceOccursID
		Try
			LoadByMaintenanceOccursID(0, -1)
			dataSet.AcceptChanges()
		Finally
			Cleanup()
		End Try
		Return 0
	End Function

	' *** Fill by key (page) by referencing foreign key MaintenanceOccursID 
	Public Overridable Function FillPageByMaintenanceOccursID(dataSet As eaMaintenanceDataSet, maintenanceOccursID As Long, startRow As Integer, maxRows As Integer) As Integer Implements IeaMaintenanceDataAdapter.FillPageByMaintenanceOccursID
		' Uses the same filter as FillByMaintenanceOccursID but loads only a window: startRow rows
		' are skipped and at most maxRows are loaded. For startRow 20 and maxRows 10, the query
		' keeps ROW_NUMBER 21 through 30. A negative maxRows removes the limit and ignores
		' startRow.
		InitializeMembers()
		connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)
		Me.eaMaintenanceSet = dataSet
		Me.roweaMaintenance = eaMaintenanceSet.eaMaintenance.NeweaMaintenanceRow
		roweaMaintenance.MaintenanceOccursID = maintenanceOccursID
		Try
			LoadByMaintenanceOccursID(startRow, maxRows)
			dataSet.AcceptChanges()
		Finally
			Cleanup()
		End Try
		Return 0
	End Function

	' *** Get record count of table filtered by foreign key MaintenanceOccursID 
	Public Overridable Function GetRecordCountByMaintenanceOccursID(maintenanceOccursID As Long) As Integer Implements IeaMaintenanceDataAdapter.GetRecordCountByMaintenanceOccursID
		Dim recordCount1 As Integer
		' Counts without touching any dataset. InitializeMembers still has to run so that a fresh
		' DataStore exists, and the Finally block disposes that store even if the query throws.
		Try
			InitializeMembers()
			recordCount1 = GetInternalRecordCountByMaintenanceOccursID(maintenanceOccursID)
		Finally
			Cleanup()
		End Try
		Return recordCount1
	End Function

	''' <summary>
	''' Runs COUNT(*) with NOLOCK, so the figure can include uncommitted rows from other
	''' transactions. The parameter is added only when the command comes back without one. A DBNull
	''' result is read as 0.
	''' </summary>
	Private Function GetInternalRecordCountByMaintenanceOccursID(maintenanceOccursID As Long) As Integer
		connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)
		cmeaMaintenanceSelect1 = connDefault.GetCommand("SELECT COUNT(*) FROM [eaMaintenance] WITH (NOLOCK) WHERE [MaintenanceOccursID] = @MaintenanceOccursID ", False)
		If cmeaMaintenanceSelect1.IDbCommand.Parameters.Count = 0 Then
			cmeaMaintenanceSelect1.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@MaintenanceOccursID", DbType.Int64))
		End If
		cmeaMaintenanceSelect1.SetParameter(0, maintenanceOccursID)
		eaMaintenanceSelect1 = cmeaMaintenanceSelect1.FetchData()
		If eaMaintenanceSelect1.IsDBNull(0) Then
			recordCount = 0
		Else
			recordCount = eaMaintenanceSelect1.GetInt32(0)
		End If
		eaMaintenanceSelect1.Close()
		Return recordCount
	End Function


#Region " DataSet Single Fill "

	''' <summary>
	''' Entry point for plain IDataAdapter callers. A typed dataset goes straight to the typed Fill;
	''' overload resolution picks the eaMaintenanceDataSet version, so this is not recursion. Any
	''' other dataset gets a temporary typed dataset that is filled and then merged in, which brings
	''' the eaMaintenance table and its rows into the caller's dataset.
	''' </summary>
	Public Overridable Function Fill(dataSet As DataSet) As Integer Implements System.Data.IDataAdapter.Fill, IeaMaintenanceDataAdapter.Fill
		eaMaintenanceSet = TryCast(dataSet, eaMaintenanceDataSet)

		'*** no Fill by primary key with no parameters because there are no constant primary key elements 

		'*** no fill by foreign key with no parameters because there are no constant foreign key elements 

		'*** Reserved or single record filling method arrives with the specialized dataset loaded with just one record 
		If eaMaintenanceSet IsNot Nothing Then
			Return Fill(eaMaintenanceSet)
		End If

		'*** Not specialized dataset... must create!!!  
		eaMaintenanceSet = New eaMaintenanceDataSet()
		Fill(eaMaintenanceSet)

		'***  Migrate to the standard dataset 
		dataSet.Merge(eaMaintenanceSet)

		' Returns 0 rather than a row count, like the other fill methods.
		Return 0
	End Function

#End Region

	''' <summary>
	''' Pages through the whole table in MaintenanceID order. A startRow of 0 uses SELECT TOP
	''' maxRows, and any other start uses the ROW_NUMBER window built in ScanStartEamaintenance.
	''' </summary>
	Public Overridable Function FillPage(dataSet As eaMaintenanceDataSet, startRow As Integer, maxRows As Integer) As Integer Implements IeaMaintenanceDataAdapter.FillPage
		InitializeMembers()
		connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)
		Me.eaMaintenanceSet = dataSet
		Try
			LoadChildEamaintenance(startRow, maxRows)
			dataSet.AcceptChanges()
		Finally
			Cleanup()
		End Try
		Return 0
	End Function
#End Region

#Region "Get record count"

	''' <summary>
	''' Returns the total number of rows in eaMaintenance. Like the other public calls, it builds
	''' and disposes its own DataStore.
	''' </summary>
	Public Overridable Function GetRecordCount() As Integer Implements IeaMaintenanceDataAdapter.GetRecordCount
		Dim recordCount1 As Integer
		Try
			InitializeMembers()
			recordCount1 = GetInternalRecordCount()
		Finally
			Cleanup()
		End Try
		Return recordCount1
	End Function

	''' <summary>
	''' Uses the same read pattern as the filtered count, but has no parameter to bind, so the
	''' command is executed straight away.
	''' </summary>
	Private Function GetInternalRecordCount() As Integer
		connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)
		cmeaMaintenanceSelect2 = connDefault.GetCommand("SELECT COUNT(*) FROM [eaMaintenance] WITH (NOLOCK) ", False)
		eaMaintenanceSelect2 = cmeaMaintenanceSelect2.FetchData()
		If eaMaintenanceSelect2.IsDBNull(0) Then
			recordCount = 0
		Else
			recordCount = eaMaintenanceSelect2.GetInt32(0)
		End If
		eaMaintenanceSelect2.Close()
		Return recordCount
	End Function
#End Region

	''' <summary>
	''' Creates the single MaintenanceID parameter on the first call and returns the same array on
	''' every later call. Setting its Value switches the parameterless Fill(eaMaintenanceDataSet) to
	''' a keyed single-row fill, and that switch lasts for the life of this adapter.
	''' </summary>
	Public Overridable Function GetFillParameters() As IDataParameter() Implements System.Data.IDataAdapter.GetFillParameters
		If fillDataParameters Is Nothing Then
			Dim dbFactory As DbProviderFactory = DbProviderFactories.GetFactory("System.Data.SqlClient")

			Dim param1 As DbParameter = dbFactory.CreateParameter()
			param1.ParameterName = "MaintenanceID"
			param1.DbType = DbType.Int64

			fillDataParameters = New DbParameter() {param1}
		End If
		Return fillDataParameters
	End Function

#Region "Update Method "

	' *** Updates a typed changed dataset 
	Public Overridable Function Update(dataSet As DataSet) As Integer Implements System.Data.IDataAdapter.Update, IeaMaintenanceDataAdapter.Update

		' Writes every changed row back to eaMaintenance inside one transaction begun on the
		' connection. After the commit, it accepts the changes so the dataset matches the
		' database. Any exception rolls back every statement issued so far in this call and is
		' rethrown, and AcceptChanges is then not called.
		InitializeMembers()
		' CType throws InvalidCastException for a dataset of another type. Only a Nothing argument
		' reaches the ArgumentException branch below.
		eaMaintenanceSet = CType(dataSet, eaMaintenanceDataSet)

		connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)
		If eaMaintenanceSet IsNot Nothing Then
			Try
				connDefault.BeginTransaction()
				For Each row As eaMaintenanceDataSet.eaMaintenanceRow In eaMaintenanceSet.eaMaintenance
					roweaMaintenance = row
					If Helpers.IsRowChanged(roweaMaintenance) Then
						' Sets the statement mode and captures the original column values for the
						' concurrency check. For a deleted row it also swaps in a clone that holds
						' the original values.
						ReadRowEamaintenance()
						If roweaMaintenance.RowState = DataRowState.Added Then
							'Insert the main table
							Me.InsertEamaintenance()

						Else
							' _Gxremove is True only for rows in Deleted state. Every other
							' changed row that is not Added is written as an update.
							If _Gxremove Then
								Me.Delete()
							Else
								'Update the main table
								Me.UpdateEamaintenance()
							End If
						End If
					End If
				Next row

				connDefault.Commit()
				' AcceptChanges runs only after a successful commit. A failed call therefore
				' leaves the rows in their changed states, so the same dataset can be submitted
				' again.
				dataSet.AcceptChanges()

			Catch ex As System.Exception
				' Any failure undoes every statement of this call, including the concurrency, lock
				' and foreign-key exceptions raised by the helpers and exceptions thrown by event
				' handlers.
				connDefault.Rollback()
				Throw ex
			Finally
				Cleanup()
			End Try
		Else
			Cleanup()
			Throw New System.ArgumentException(resourceManager.GetString("nulldset"))
		End If
		Return 0
	End Function

#End Region

#Region "Row based operations"

	'*** LoadRow method 
	Private Sub LoadRowEamaintenance()
		AddRowEamaintenance()
	End Sub

	'*** ReadRow Method 
	Private Sub ReadRowEamaintenance()
		' Gx_mode follows the row state through Mode.FromRowState. It is what
		' CheckOptimisticConcurrencyEamaintenance tests and what the Updating event reports.
		Gx_mode = Mode.FromRowState(Me.roweaMaintenance.RowState)

		' The current values of a deleted row cannot be read or written, so the date handling is
		' skipped for such rows. The three date columns go through DateTimeUtil.ResetTimeObject
		' before they are captured below and sent as DbType.Date parameters.
		If Not roweaMaintenance.RowState = DataRowState.Deleted Then
			roweaMaintenance("MaintenanceStartDate") = DateTimeUtil.ResetTimeObject(roweaMaintenance("MaintenanceStartDate"))
			roweaMaintenance("MaintenanceWarrantyEnds") = DateTimeUtil.ResetTimeObject(roweaMaintenance("MaintenanceWarrantyEnds"))
			roweaMaintenance("MaintenanceWarrantyBegins") = DateTimeUtil.ResetTimeObject(roweaMaintenance("MaintenanceWarrantyBegins"))
		End If

		' Added rows have no Original version, so their current values are captured instead. For
		' modified and deleted rows, the Original values are what the database is expected to
		' still hold, and the concurrency check compares against them.
		If Not roweaMaintenance.RowState = DataRowState.Added Then
			m__MaintenanceInstructionsOriginal = roweaMaintenance("MaintenanceInstructions", DataRowVersion.Original)
			m__MaintenanceStartDateOriginal = roweaMaintenance("MaintenanceStartDate", DataRowVersion.Original)
			m__MaintenanceAssignedToIDOriginal = roweaMaintenance("MaintenanceAssignedToID", DataRowVersion.Original)
			m__MaintenanceWarrantyEndsOriginal = roweaMaintenance("MaintenanceWarrantyEnds", DataRowVersion.Original)
			m__MaintenanceWarrantyBeginsOriginal = roweaMaintenance("MaintenanceWarrantyBegins", DataRowVersion.Original)
			m__MaintenanceWarrantyProviderOriginal = roweaMaintenance("MaintenanceWarrantyProvider", DataRowVersion.Original)
			m__MaintenanceIsActiveOriginal = roweaMaintenance("MaintenanceIsActive", DataRowVersion.Original)
			m__MaintenanceOccursIDOriginal = roweaMaintenance("MaintenanceOccursID", DataRowVersion.Original)
		Else
			m__MaintenanceInstructionsOriginal = roweaMaintenance("MaintenanceInstructions")
			m__MaintenanceStartDateOriginal = roweaMaintenance("MaintenanceStartDate")
			m__MaintenanceAssignedToIDOriginal = roweaMaintenance("MaintenanceAssignedToID")
			m__MaintenanceWarrantyEndsOriginal = roweaMaintenance("MaintenanceWarrantyEnds")
			m__MaintenanceWarrantyBeginsOriginal = roweaMaintenance("MaintenanceWarrantyBegins")
			m__MaintenanceWarrantyProviderOriginal = roweaMaintenance("MaintenanceWarrantyProvider")
			m__MaintenanceIsActiveOriginal = roweaMaintenance("MaintenanceIsActive")
			m__MaintenanceOccursIDOriginal = roweaMaintenance("MaintenanceOccursID")
		End If


		' Set record to be deleted
		_Gxremove = (roweaMaintenance.RowState = DataRowState.Deleted)
		' This is done to preserve values when the row is to be deleted on the DB and
		' we need a natural key from an alternate index.
		If _Gxremove Then
			' Later code reads roweaMaintenance("MaintenanceID") for the DELETE, the
			' referencing-row check and the events. On the deleted row itself that read would
			' throw; on the clone it returns the original key.
			roweaMaintenance = CType(DataSetUtil.CloneOriginalDataRow(roweaMaintenance), eaMaintenanceDataSet.eaMaintenanceRow)
		End If


	End Sub

	' Check foreign keys
	Private Sub CheckIntegrityErrorsEamaintenance()
		' Runs after an insert or update reports a foreign-key error, and looks for the referenced
		' eaMaintenanceOccurs row. If that row is missing, it throws
		' eaMaintenanceOccursForeignKeyNotFoundException with the 'inex' message. If the row
		' exists, it throws the nested ForeignKeyNotFoundException with the 'refinterror' message,
		' so the call always ends in an exception.
		Dim getCommand As ReadWriteCommand = connDefault.GetCommand("SELECT [MaintenanceOccursID] FROM [eaMaintenanceOccurs] WITH (NOLOCK) WHERE [MaintenanceOccursID] = @MaintenanceOccursID ", False)
		If getCommand.IDbCommand.Parameters.Count = 0 Then
			getCommand.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@MaintenanceOccursID", DbType.Int64))
		End If
		getCommand.SetParameter(0, roweaMaintenance("MaintenanceOccursID"))
		Dim getCursor As System.Data.IDataReader = getCommand.FetchData()
		If Not getCommand.HasMoreRows Then
			getCursor.Close()
			Throw New eaMaintenanceOccursForeignKeyNotFoundException(String.Format(CultureInfo.InvariantCulture, resourceManager.GetString("inex"), resourceManagerTables.GetString("eaMaintenanceOccurs")))
		End If
		getCursor.Close()

		Throw New ForeignKeyNotFoundException(resourceManager.GetString("refinterror"))

	End Sub

	' *** get by primary key  
	Private Sub GetByPrimaryKey()
		Dim getCommand As ReadWriteCommand = connDefault.GetCommand("SELECT [MaintenanceID], [MaintenanceInstructions], [MaintenanceStartDate], [MaintenanceAssignedToID], [MaintenanceWarrantyEnds], [MaintenanceWarrantyBegins], [MaintenanceWarrantyProvider], [MaintenanceIsActive], [MaintenanceOccursID] FROM [eaMaintenance] WITH (NOLOCK) WHERE [MaintenanceID] = @MaintenanceID ", False)
		If getCommand.IDbCommand.Parameters.Count = 0 Then
			getCommand.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@MaintenanceID", DbType.Int64))
		End If
		getCommand.SetParameter(0, roweaMaintenance("MaintenanceID"))
		Dim getCursor As System.Data.IDataReader = getCommand.FetchData()
		If getCommand.HasMoreRows Then
			RcdFound31 = 1
			roweaMaintenance("MaintenanceID") = dsDefault.Db.GetInt64(getCursor, 0)
			roweaMaintenance("MaintenanceInstructions") = dsDefault.Db.GetString(getCursor, 1)
			roweaMaintenance("MaintenanceStartDate") = dsDefault.Db.GetDateTime(getCursor, 2)
			roweaMaintenance("MaintenanceAssignedToID") = dsDefault.Db.GetInt32(getCursor, 3)
			roweaMaintenance("MaintenanceWarrantyEnds") = dsDefault.Db.GetDateTime(getCursor, 4)
			roweaMaintenance("MaintenanceWarrantyBegins") = dsDefault.Db.GetDateTime(getCursor, 5)
			roweaMaintenance("MaintenanceWarrantyProvider") = dsDefault.Db.GetString(getCursor, 6)
			roweaMaintenance("MaintenanceIsActive") = dsDefault.Db.GetBoolean(getCursor, 7)
			roweaMaintenance("MaintenanceOccursID") = dsDefault.Db.GetInt64(getCursor, 8)
			sMode31 = Gx_mode
			Gx_mode = StatementType.Select
			Gx_mode = sMode31
		Else
			RcdFound31 = 0
		End If
		getCursor.Close()
	End Sub


	''' <summary>
	''' Does nothing for inserts. For updates and deletes, it re-reads the row by MaintenanceID with
	''' UPDLOCK, which holds an update lock until the transaction ends, so no other writer can
	''' change the row between this check and the statement. A lock reported by the command raises
	''' eaMaintenanceDataLockedException. A missing row, or any of the eight non-key columns
	''' differing from the captured values, raises eaMaintenanceDataChangedException.
	''' </summary>
	Private Sub CheckOptimisticConcurrencyEamaintenance()
		If Not (Gx_mode = StatementType.Insert) Then
			Dim getCommand As ReadWriteCommand = connDefault.GetCommand("SELECT [MaintenanceID], [MaintenanceInstructions], [MaintenanceStartDate], [MaintenanceAssignedToID], [MaintenanceWarrantyEnds], [MaintenanceWarrantyBegins], [MaintenanceWarrantyProvider], [MaintenanceIsActive], [MaintenanceOccursID] FROM [eaMaintenance] WITH (UPDLOCK) WHERE [MaintenanceID] = @MaintenanceID ", False)
			If getCommand.IDbCommand.Parameters.Count = 0 Then
				getCommand.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@MaintenanceID", DbType.Int64))
			End If
			getCommand.SetParameter(0, roweaMaintenance("MaintenanceID"))
			Dim getCursor As System.Data.IDataReader = getCommand.FetchData()
			If getCommand.Locked Then
				getCursor.Close()
				Throw New eaMaintenanceDataLockedException(String.Format(CultureInfo.InvariantCulture, resourceManager.GetString("lock"), resourceManagerTables.GetString("eaMaintenance")))
			End If
			_Condition = False
			' The comparison is split into two conditions, and _Condition carries the result for
			' the first five columns into the second. OrElse short-circuits, so when no row came
			' back the reader's columns are never read.
			If (Not getCommand.HasMoreRows OrElse Not (StringUtil.ObjectStringEquals(m__MaintenanceInstructionsOriginal, dsDefault.Db.GetString(getCursor, 1)) AndAlso DateTimeUtil.ObjectDateEquals(m__MaintenanceStartDateOriginal, dsDefault.Db.GetDateTime(getCursor, 2)) AndAlso m__MaintenanceAssignedToIDOriginal.Equals(dsDefault.Db.GetInt32(getCursor, 3)) AndAlso DateTimeUtil.ObjectDateEquals(m__MaintenanceWarrantyEndsOriginal, dsDefault.Db.GetDateTime(getCursor, 4)) AndAlso DateTimeUtil.ObjectDateEquals(m__MaintenanceWarrantyBeginsOriginal, dsDefault.Db.GetDateTime(getCursor, 5)))) Then
				_Condition = True
			End If
			If (_Condition OrElse Not (StringUtil.ObjectStringEquals(m__MaintenanceWarrantyProviderOriginal, dsDefault.Db.GetString(getCursor, 6)) AndAlso m__MaintenanceIsActiveOriginal.Equals(dsDefault.Db.GetBoolean(getCursor, 7)) AndAlso m__MaintenanceOccursIDOriginal.Equals(dsDefault.Db.GetInt64(getCursor, 8)))) Then
				getCursor.Close()
				Throw New eaMaintenanceDataChangedException(String.Format(CultureInfo.InvariantCulture, resourceManager.GetString("waschg"), resourceManagerTables.GetString("eaMaintenance")))
			End If
			getCursor.Close()
		End If
	End Sub

	''' <summary>
	''' The order of steps matters. First comes the concurrency check, which does nothing for
	''' inserts. Next the Updating event fires while handlers can still change the row, then the
	''' INSERT runs, and finally the Updated event fires with the row now holding its new key.
	''' </summary>
	Private Sub InsertEamaintenance()

		'*** Optimistic concurrency control 
		CheckOptimisticConcurrencyEamaintenance()
		AfterConfirmEamaintenance()
		' *** Insert record 
		Dim insertCommand As ReadWriteCommand = connDefault.GetCommand("INSERT INTO [eaMaintenance] ([MaintenanceInstructions], [MaintenanceStartDate], [MaintenanceAssignedToID], [MaintenanceWarrantyEnds], [MaintenanceWarrantyBegins], [MaintenanceWarrantyProvider], [MaintenanceIsActive], [MaintenanceOccursID]) VALUES (@MaintenanceInstructions, @MaintenanceStartDate, @MaintenanceAssignedToID, @MaintenanceWarrantyEnds, @MaintenanceWarrantyBegins, @MaintenanceWarrantyProvider, @MaintenanceIsActive, @MaintenanceOccursID); SELECT SCOPE_IDENTITY()", False)
		If insertCommand.IDbCommand.Parameters.Count = 0 Then
			insertCommand.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@MaintenanceInstructions", DbType.String, 250))
			insertCommand.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@MaintenanceStartDate", DbType.Date))
			insertCommand.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@MaintenanceAssignedToID", DbType.Int32))
			insertCommand.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@MaintenanceWarrantyEnds", DbType.Date))
			insertCommand.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@MaintenanceWarrantyBegins", DbType.Date))
			insertCommand.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@MaintenanceWarrantyProvider", DbType.String, 50))
			insertCommand.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@MaintenanceIsActive", DbType.Boolean))
			insertCommand.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@MaintenanceOccursID", DbType.Int64))
		End If
		' These mask bits make integrity and duplicate-key failures show up as the ForeignKeyError
		' and DupKey flags that are checked below.
		insertCommand.ErrorMask = insertCommand.ErrorMask Or ErrorMask.IntegrityError
		insertCommand.ErrorMask = insertCommand.ErrorMask Or ErrorMask.DupKey
		insertCommand.SetParameter(0, roweaMaintenance("MaintenanceInstructions"))
		insertCommand.SetParameterDateObject(1, roweaMaintenance("MaintenanceStartDate"))
		insertCommand.SetParameter(2, roweaMaintenance("MaintenanceAssignedToID"))
		insertCommand.SetParameterDateObject(3, roweaMaintenance("MaintenanceWarrantyEnds"))
		insertCommand.SetParameterDateObject(4, roweaMaintenance("MaintenanceWarrantyBegins"))
		insertCommand.SetParameter(5, roweaMaintenance("MaintenanceWarrantyProvider"))
		insertCommand.SetParameter(6, roweaMaintenance("MaintenanceIsActive"))
		insertCommand.SetParameter(7, roweaMaintenance("MaintenanceOccursID"))
		' The batch ends with SELECT SCOPE_IDENTITY(), which returns the identity generated by
		' this INSERT as a decimal. It is read only when neither error flag is set, then converted
		' to Long and stored in the row, so the caller sees the MaintenanceID the database
		' assigned.
		Dim insertCursor As System.Data.IDataReader = insertCommand.FetchData()
		If Not insertCommand.ForeignKeyError AndAlso Not insertCommand.DupKey Then
			roweaMaintenance.MaintenanceID = CLng(insertCursor.GetDecimal(0))
			insertCursor.Close()
		Else
			insertCursor.Close()
		End If

		' A foreign-key failure always ends in an exception from
		' CheckIntegrityErrorsEamaintenance, so the Updated event is not raised for that row.
		If insertCommand.ForeignKeyError Then
			CheckIntegrityErrorsEamaintenance()
		End If

		If insertCommand.DupKey Then
			Throw New System.Data.ConstraintException(String.Format(CultureInfo.InvariantCulture, "Duplicate key in {0}", resourceManagerTables.GetString("eaMaintenance")))
		End If

		OneaMaintenanceUpdated(New eaMaintenanceDataAdapter.eaMaintenanceEventArgs(roweaMaintenance, StatementType.Insert))

		EndLevelEamaintenance()
	End Sub

	''' <summary>
	''' Follows the same sequence as the insert, but runs the statement without reading a result and
	''' binds MaintenanceID as the ninth parameter for the WHERE clause. The preceding check has
	''' already confirmed, under UPDLOCK, that the row exists and is unchanged.
	''' </summary>
	Private Sub UpdateEamaintenance()

		'*** Optimistic concurrency control 
		CheckOptimisticConcurrencyEamaintenance()
		AfterConfirmEamaintenance()
		Dim updateCommand As ReadWriteCommand = connDefault.GetCommand("UPDATE [eaMaintenance] SET [MaintenanceInstructions]=@MaintenanceInstructions, [MaintenanceStartDate]=@MaintenanceStartDate, [MaintenanceAssignedToID]=@MaintenanceAssignedToID, [MaintenanceWarrantyEnds]=@MaintenanceWarrantyEnds, [MaintenanceWarrantyBegins]=@MaintenanceWarrantyBegins, [MaintenanceWarrantyProvider]=@MaintenanceWarrantyProvider, [MaintenanceIsActive]=@MaintenanceIsActive, [MaintenanceOccursID]=@MaintenanceOccursID  WHERE [MaintenanceID] = @MaintenanceID", False)
		If updateCommand.IDbCommand.Parameters.Count = 0 Then
			updateCommand.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@MaintenanceInstructions", DbType.String, 250))
			updateCommand.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@MaintenanceStartDate", DbType.Date))
			updateCommand.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@MaintenanceAssignedToID", DbType.Int32))
			updateCommand.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@MaintenanceWarrantyEnds", DbType.Date))
			updateCommand.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@MaintenanceWarrantyBegins", DbType.Date))
			updateCommand.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@MaintenanceWarrantyProvider", DbType.String, 50))
			updateCommand.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@MaintenanceIsActive", DbType.Boolean))
			updateCommand.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@MaintenanceOccursID", DbType.Int64))
			updateCommand.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@MaintenanceID", DbType.Int64))
		End If

		updateCommand.ErrorMask = updateCommand.ErrorMask Or ErrorMask.IntegrityError
		updateCommand.SetParameter(0, roweaMaintenance("MaintenanceInstructions"))
		updateCommand.SetParameterDateObject(1, roweaMaintenance("MaintenanceStartDate"))
		updateCommand.SetParameter(2, roweaMaintenance("MaintenanceAssignedToID"))
		updateCommand.SetParameterDateObject(3, roweaMaintenance("MaintenanceWarrantyEnds"))
		updateCommand.SetParameterDateObject(4, roweaMaintenance("MaintenanceWarrantyBegins"))
		updateCommand.SetParameter(5, roweaMaintenance("MaintenanceWarrantyProvider"))
		updateCommand.SetParameter(6, roweaMaintenance("MaintenanceIsActive"))
		updateCommand.SetParameter(7, roweaMaintenance("MaintenanceOccursID"))
		updateCommand.SetParameter(8, roweaMaintenance("MaintenanceID"))
		updateCommand.ExecuteStmt()
		If updateCommand.ForeignKeyError Then
			CheckIntegrityErrorsEamaintenance()
		End If

		OneaMaintenanceUpdated(New eaMaintenanceDataAdapter.eaMaintenanceEventArgs(roweaMaintenance, StatementType.Update))

		EndLevelEamaintenance()
	End Sub

	' *** Delete record 
	Private Sub [Delete]()
		' Gx_mode is forced to Delete so that the concurrency check runs and the Updating event
		' reports a delete.
		Gx_mode = StatementType.Delete

		'*** Optimistic concurrency control 
		CheckOptimisticConcurrencyEamaintenance()
		AfterConfirmEamaintenance()
		Dim deleteCommand As ReadWriteCommand = connDefault.GetCommand("DELETE FROM [eaMaintenance]  WHERE [MaintenanceID] = @MaintenanceID", False)
		If deleteCommand.IDbCommand.Parameters.Count = 0 Then
			deleteCommand.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@MaintenanceID", DbType.Int64))
		End If
		deleteCommand.ErrorMask = deleteCommand.ErrorMask Or ErrorMask.IntegrityError
		deleteCommand.SetParameter(0, roweaMaintenance("MaintenanceID"))
		deleteCommand.ExecuteStmt()
		' A foreign-key error on DELETE means another table still refers to this row.
		' CheckDeleteErrorsEamaintenance looks for such a row in eaAsset and throws
		' eaAssetInvalidDeleteException if it finds one.
		If deleteCommand.ForeignKeyError Then
			CheckDeleteErrorsEamaintenance()
		End If


		OneaMaintenanceUpdated(New eaMaintenanceDataAdapter.eaMaintenanceEventArgs(roweaMaintenance, StatementType.Delete))

		' Here roweaMaintenance is the clone made in ReadRowEamaintenance, not the row still held
		' in the caller's dataset. That row is already in Deleted state, and the AcceptChanges
		' call after the commit removes it from the table.
		roweaMaintenance.Delete()
		sMode31 = Gx_mode
		Gx_mode = StatementType.Delete
		EndLevelEamaintenance()
		Gx_mode = sMode31
	End Sub

	' *** Check for referencing records 
	Private Sub CheckDeleteErrorsEamaintenance()
		' TOP 1 is enough, because a single referencing asset is enough to refuse the delete. The
		' exception message comes from the 'del' resource formatted with eaAsset.
		Dim getCommand As ReadWriteCommand = connDefault.GetCommand("SELECT TOP 1 [AssetID] FROM [eaAsset] WITH (NOLOCK) WHERE [MaintenanceID] = @MaintenanceID ", False)
		If getCommand.IDbCommand.Parameters.Count = 0 Then
			getCommand.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@MaintenanceID", DbType.Int64))
		End If
		getCommand.SetParameter(0, roweaMaintenance("MaintenanceID"))
		Dim getCursor As System.Data.IDataReader = getCommand.FetchData()
		If getCommand.HasMoreRows Then
			getCursor.Close()
			Throw New eaAssetInvalidDeleteException(String.Format(resourceManager.GetString("del"), "eaAsset"))
		End If
		getCursor.Close()
	End Sub

	Private Sub EndLevelEamaintenance()
		Me.IsModified = 0
	End Sub

#End Region

#Region " Scan commands"
	Private Sub ScanByMaintenanceID(startRow As Integer, maxRows As Integer)
		m_WhereString = " WHERE TM1.[MaintenanceID] = @MaintenanceID"
		If Not maxRows < 0 Then
			If startRow = 0 Then
				' With startRow 0, maxRows 0 produces SELECT TOP 0, which returns no rows.
				Me.scmdbuf = "SELECT TOP " & maxRows.ToString() & "  " & m_SelectString31 & "  FROM [eaMaintenance] TM1 WITH (NOLOCK)" & m_WhereString & " ORDER BY TM1.[MaintenanceID]"
			Else
				' Example: startRow 5 and maxRows 3 give DK_PAGENUM BETWEEN 6 AND 8, with rows
				' numbered from 1 in MaintenanceID order.
				Me.scmdbuf = " SELECT * FROM ( SELECT  " & m_SelectString31 & ", ROW_NUMBER() OVER  (  ORDER BY TM1.[MaintenanceID] ) AS DK_PAGENUM   FROM [eaMaintenance] TM1 WITH (NOLOCK) " & m_WhereString & " ) AS DK_PAGE WHERE DK_PAGENUM BETWEEN " & (startRow + 1).ToString() & " AND " & (startRow + maxRows).ToString()
			End If
		Else
			Me.scmdbuf = "SELECT " & m_SelectString31 & " FROM [eaMaintenance] TM1 WITH (NOLOCK)" & m_WhereString & " ORDER BY TM1.[MaintenanceID] "
		End If
		cmeaMaintenanceSelect5 = connDefault.GetCommand(scmdbuf, False)
		If cmeaMaintenanceSelect5.IDbCommand.Parameters.Count = 0 Then
			cmeaMaintenanceSelect5.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@MaintenanceID", DbType.Int64))
		End If
		cmeaMaintenanceSelect5.SetParameter(0, roweaMaintenance("MaintenanceID"))
		Me.eaMaintenanceSelect5 = cmeaMaintenanceSelect5.FetchData()
		Me.RcdFound31 = 0
		ScanLoadEamaintenance()
		LoadDataEamaintenance(maxRows)
	End Sub

	''' <summary>
	''' Identical to ScanByMaintenanceID except for the filter column and its parameter, which is
	''' taken from the row's MaintenanceOccursID.
	''' </summary>
	Private Sub ScanByMaintenanceOccursID(startRow As Integer, maxRows As Integer)
		m_WhereString = " WHERE TM1.[MaintenanceOccursID] = @MaintenanceOccursID"
		If Not maxRows < 0 Then
			If startRow = 0 Then
				Me.scmdbuf = "SELECT TOP " & maxRows.ToString() & "  " & m_SelectString31 & "  FROM [eaMaintenance] TM1 WITH (NOLOCK)" & m_WhereString & " ORDER BY TM1.[MaintenanceID]"
			Else
				Me.scmdbuf = " SELECT * FROM ( SELECT  " & m_SelectString31 & ", ROW_NUMBER() OVER  (  ORDER BY TM1.[MaintenanceID] ) AS DK_PAGENUM   FROM [eaMaintenance] TM1 WITH (NOLOCK) " & m_WhereString & " ) AS DK_PAGE WHERE DK_PAGENUM BETWEEN " & (startRow + 1).ToString() & " AND " & (startRow + maxRows).ToString()
			End If
		Else
			Me.scmdbuf = "SELECT " & m_SelectString31 & " FROM [eaMaintenance] TM1 WITH (NOLOCK)" & m_WhereString & " ORDER BY TM1.[MaintenanceID] "
		End If
		cmeaMaintenanceSelect5 = connDefault.GetCommand(scmdbuf, False)
		If cmeaMaintenanceSelect5.IDbCommand.Parameters.Count = 0 Then
			cmeaMaintenanceSelect5.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@MaintenanceOccursID", DbType.Int64))
		End If
		cmeaMaintenanceSelect5.SetParameter(0, roweaMaintenance("MaintenanceOccursID"))
		Me.eaMaintenanceSelect5 = cmeaMaintenanceSelect5.FetchData()
		Me.RcdFound31 = 0
		ScanLoadEamaintenance()
		LoadDataEamaintenance(maxRows)
	End Sub

	''' <summary>
	''' Unfiltered form of the same query builder. m_WhereString is empty, so no parameter is bound.
	''' </summary>
	Private Sub ScanStartEamaintenance(startRow As Integer, maxRows As Integer)
		m_WhereString = ""
		If Not maxRows < 0 Then
			If startRow = 0 Then
				Me.scmdbuf = "SELECT TOP " & maxRows.ToString() & "  " & m_SelectString31 & "  FROM [eaMaintenance] TM1 WITH (NOLOCK)" & m_WhereString & " ORDER BY TM1.[MaintenanceID]"
			Else
				Me.scmdbuf = " SELECT * FROM ( SELECT  " & m_SelectString31 & ", ROW_NUMBER() OVER  (  ORDER BY TM1.[MaintenanceID] ) AS DK_PAGENUM   FROM [eaMaintenance] TM1 WITH (NOLOCK) " & m_WhereString & " ) AS DK_PAGE WHERE DK_PAGENUM BETWEEN " & (startRow + 1).ToString() & " AND " & (startRow + maxRows).ToString()
			End If
		Else
			Me.scmdbuf = "SELECT " & m_SelectString31 & " FROM [eaMaintenance] TM1 WITH (NOLOCK)" & m_WhereString & " ORDER BY TM1.[MaintenanceID] "
		End If
		cmeaMaintenanceSelect5 = connDefault.GetCommand(scmdbuf, False)
		Me.eaMaintenanceSelect5 = cmeaMaintenanceSelect5.FetchData()
		Me.RcdFound31 = 0
		ScanLoadEamaintenance()
		LoadDataEamaintenance(maxRows)
	End Sub

	''' <summary>
	''' Advances the reader and records in HasMoreRows whether a row is available.
	''' ScanLoadEamaintenance uses that flag to decide whether to copy columns and set RcdFound31.
	''' </summary>
	Private Sub ScanNextEamaintenance()
		cmeaMaintenanceSelect5.HasMoreRows = eaMaintenanceSelect5.Read()
		Me.RcdFound31 = 0
		ScanLoadEamaintenance()
	End Sub

	''' <summary>
	''' Copies reader columns 0 to 8 into roweaMaintenance by ordinal, in the order of
	''' m_SelectString31, and sets RcdFound31 to 1. Once the reader is exhausted, the row is left
	''' alone and RcdFound31 stays at 0, which is how the load loop stops.
	''' </summary>
	Private Sub ScanLoadEamaintenance()
		Gx_mode = StatementType.Select
		If cmeaMaintenanceSelect5.HasMoreRows Then
			Me.RcdFound31 = 1
			roweaMaintenance("MaintenanceID") = dsDefault.Db.GetInt64(eaMaintenanceSelect5, 0)
			roweaMaintenance("MaintenanceInstructions") = dsDefault.Db.GetString(eaMaintenanceSelect5, 1)
			roweaMaintenance("MaintenanceStartDate") = dsDefault.Db.GetDateTime(eaMaintenanceSelect5, 2)
			roweaMaintenance("MaintenanceAssignedToID") = dsDefault.Db.GetInt32(eaMaintenanceSelect5, 3)
			roweaMaintenance("MaintenanceWarrantyEnds") = dsDefault.Db.GetDateTime(eaMaintenanceSelect5, 4)
			roweaMaintenance("MaintenanceWarrantyBegins") = dsDefault.Db.GetDateTime(eaMaintenanceSelect5, 5)
			roweaMaintenance("MaintenanceWarrantyProvider") = dsDefault.Db.GetString(eaMaintenanceSelect5, 6)
			roweaMaintenance("MaintenanceIsActive") = dsDefault.Db.GetBoolean(eaMaintenanceSelect5, 7)
			roweaMaintenance("MaintenanceOccursID") = dsDefault.Db.GetInt64(eaMaintenanceSelect5, 8)
		End If
	End Sub

	Private Sub ScanEndEamaintenance()
		Me.eaMaintenanceSelect5.Close()
	End Sub
#End Region

	'*** Change function 
	Private Sub AfterConfirmEamaintenance()
		' Raises eaMaintenanceUpdating with the current row and mode just before each INSERT,
		' UPDATE or DELETE. Parameters are read from the row after this event, so column changes
		' made by a handler are what gets written. An exception thrown by a handler aborts and
		' rolls back the whole Update.
		OneaMaintenanceUpdating(New eaMaintenanceDataAdapter.eaMaintenanceEventArgs(roweaMaintenance, Gx_mode))
	End Sub

	''' <summary>
	''' Each record needs its own row object, because the previous one has already been added to the
	''' table.
	''' </summary>
	Private Sub CreateNewRowEamaintenance()
		Me.roweaMaintenance = eaMaintenanceSet.eaMaintenance.NeweaMaintenanceRow
	End Sub

	''' <summary>
	''' Creates the first detached row, then scans the whole table, or one page of it, into the
	''' dataset. BeginLoadData and EndLoadData surround the scan, which suspends notifications,
	''' index maintenance and constraints while rows are added. EnforceConstraints is saved
	''' beforehand and restored afterwards.
	''' </summary>
	Private Sub LoadChildEamaintenance(startRow As Integer, maxRows As Integer)
		CreateNewRowEamaintenance()
		Dim prevEC As Boolean = eaMaintenanceSet.EnforceConstraints
		eaMaintenanceSet.eaMaintenance.BeginLoadData()
		ScanStartEamaintenance(startRow, maxRows)
		eaMaintenanceSet.eaMaintenance.EndLoadData()
		eaMaintenanceSet.EnforceConstraints = prevEC
	End Sub

	''' <summary>
	''' Each pass adds the current row, creates a new detached row and reads the next reader row
	''' into it. The loop stops when the reader runs out or count reaches maxRows; with maxRows -1,
	''' count never equals it, so there is no limit. Example: with maxRows 2 and 5 matching rows,
	''' rows 1 and 2 are added, and row 3 is read into a new row that is never added.
	''' </summary>
	Private Sub LoadDataEamaintenance(maxRows As Integer)
		Dim count As Integer = 0
		If Not (RcdFound31 = 0) Then
			' Load records
			ScanLoadEamaintenance()
			While RcdFound31 <> 0 AndAlso count <> maxRows
				count += 1
				LoadRowEamaintenance()
				CreateNewRowEamaintenance()
				ScanNextEamaintenance()
			End While
		End If
		' If the loop ran out of reader rows, it ends with RcdFound31 at 0, so a count above zero
		' sets it back to 1. FillByMaintenanceID relies on this to report success.
		If count > 0 Then
			RcdFound31 = 1
		End If

		ScanEndEamaintenance()

		' Set row as current record. ***
		If eaMaintenanceSet.eaMaintenance.Count > 0 Then
			roweaMaintenance = eaMaintenanceSet.eaMaintenance(eaMaintenanceSet.eaMaintenance.Count - 1)
		End If

	End Sub

	''' <summary>
	''' Same load wrapper as LoadChildEamaintenance, but it creates no row, because
	''' FillByMaintenanceID has already created one holding the key to search for.
	''' </summary>
	Private Sub LoadByMaintenanceID(startRow As Integer, maxRows As Integer)
		Dim prevEC As Boolean = eaMaintenanceSet.EnforceConstraints
		eaMaintenanceSet.eaMaintenance.BeginLoadData()
		ScanByMaintenanceID(startRow, maxRows)

		eaMaintenanceSet.eaMaintenance.EndLoadData()
		eaMaintenanceSet.EnforceConstraints = prevEC
		' set record as current ***
		If eaMaintenanceSet.eaMaintenance.Count > 0 Then
			roweaMaintenance = eaMaintenanceSet.eaMaintenance(eaMaintenanceSet.eaMaintenance.Count - 1)
		End If
	End Sub

	Private Sub LoadByMaintenanceOccursID(startRow As Integer, maxRows As Integer)
		Dim prevEC As Boolean = eaMaintenanceSet.EnforceConstraints
		eaMaintenanceSet.eaMaintenance.BeginLoadData()
		ScanByMaintenanceOccursID(startRow, maxRows)

		eaMaintenanceSet.eaMaintenance.EndLoadData()
		eaMaintenanceSet.EnforceConstraints = prevEC
		' set record as current ***
		If eaMaintenanceSet.eaMaintenance.Count > 0 Then
			roweaMaintenance = eaMaintenanceSet.eaMaintenance(eaMaintenanceSet.eaMaintenance.Count - 1)
		End If
	End Sub

	' *** Add dataRow in dataSet ***
	Private Sub AddRowEamaintenance()
		eaMaintenanceSet.eaMaintenance.AddeaMaintenanceRow(roweaMaintenance)
	End Sub


	''' <summary>
	''' Raised after each successful INSERT, UPDATE or DELETE. This happens inside the transaction
	''' and before the commit, so an exception thrown by a handler still rolls back the whole
	''' Update.
	''' </summary>
	Public Event eaMaintenanceUpdated As eaMaintenanceUpdateEventHandler
	Private Sub OneaMaintenanceUpdated(e As eaMaintenanceEventArgs)
		RaiseEvent eaMaintenanceUpdated(Me, e)
	End Sub

	Public Event eaMaintenanceUpdating As eaMaintenanceUpdateEventHandler
	Private Sub OneaMaintenanceUpdating(e As eaMaintenanceEventArgs)
		RaiseEvent eaMaintenanceUpdating(Me, e)
	End Sub

	Public Delegate Sub eaMaintenanceUpdateEventHandler(sender As Object, e As eaMaintenanceEventArgs)

	''' <summary>
	''' Disposes the DataStore built by InitializeMembers. A new store must be built before any
	''' further database work, and each public method does that on entry.
	''' </summary>
	Protected Sub Cleanup()
		dsDefault.Dispose()
	End Sub

	''' <summary>
	''' Resets the per-call flags, the SQL buffer and the Original snapshot fields, and loads the
	''' message resources. When no transaction has been set, it adopts the transaction stored in the
	''' thread's named data slot.
	''' </summary>
	Private Sub Initialize()
		resourceManager = Deklarit.Utils.ResourceManager.Instance
		' The table display names used in error messages come from the 'Tables' resource of this
		' assembly.
		resourceManagerTables = New System.Resources.ResourceManager("Tables", System.Reflection.Assembly.GetExecutingAssembly())
		Me.RcdFound31 = 0
		Me.scmdbuf = ""
		Me.recordCount = 0
		_Gxremove = False
		m__MaintenanceInstructionsOriginal = New Object()
		m__MaintenanceStartDateOriginal = New Object()
		m__MaintenanceAssignedToIDOriginal = New Object()
		m__MaintenanceWarrantyEndsOriginal = New Object()
		m__MaintenanceWarrantyBeginsOriginal = New Object()
		m__MaintenanceWarrantyProviderOriginal = New Object()
		m__MaintenanceIsActiveOriginal = New Object()
		m__MaintenanceOccursIDOriginal = New Object()
		_Condition = False
		IsModified = 0
		m_WhereString = ""
		If Transaction Is Nothing Then
			' Thread.GetData returns Nothing when the slot is empty, which leaves the adapter
			' without a transaction.
			Transaction = CType(System.Threading.Thread.GetData(System.Threading.Thread.GetNamedDataSlot(DeklaritTransaction.TransactionSlotName)), IDbTransaction)
		End If
	End Sub

	Private recordCount As Integer
	''' <summary>
	''' scmdbuf holds the SQL text built by the scan methods, and m_WhereString holds the filter
	''' appended to that text.
	''' </summary>
	Private scmdbuf As String
	Private m_WhereString As String

	''' <summary>
	''' _Gxremove is True while the row being written is a deletion.
	''' </summary>
	Private _Gxremove As Boolean
	''' <summary>
	''' _Condition holds the result of the first half of the concurrency comparison.
	''' </summary>
	Private _Condition As Boolean
	''' <summary>
	''' RcdFound31 is 1 when the last scan step loaded a row and 0 otherwise. IsModified is cleared
	''' after each written row.
	''' </summary>
	Private RcdFound31, IsModified As Short


	Private connDefault As ReadWriteConnection

	Private cmeaMaintenanceSelect1 As ReadWriteCommand
	Private eaMaintenanceSelect1 As System.Data.IDataReader


	Private cmeaMaintenanceSelect2 As ReadWriteCommand
	Private eaMaintenanceSelect2 As System.Data.IDataReader


	''' <summary>
	''' Command and reader shared by all scan methods. The reader stays open across the ScanLoad and
	''' ScanNext calls until ScanEndEamaintenance closes it.
	''' </summary>
	Private cmeaMaintenanceSelect5 As ReadWriteCommand
	Private eaMaintenanceSelect5 As System.Data.IDataReader

	''' <summary>
	''' Gx_mode is the statement kind for the current row, and sMode31 is a slot used to save and
	''' restore it.
	''' </summary>
	Private Gx_mode, sMode31 As System.Data.StatementType


	''' <summary>
	''' These fields hold the column values the database is expected to hold for the current row.
	''' ReadRowEamaintenance captures them, and CheckOptimisticConcurrencyEamaintenance compares
	''' against them.
	''' </summary>
	Private m__MaintenanceInstructionsOriginal As Object
	Private m__MaintenanceStartDateOriginal As Object
	Private m__MaintenanceAssignedToIDOriginal As Object
	Private m__MaintenanceWarrantyEndsOriginal As Object
	Private m__MaintenanceWarrantyBeginsOriginal As Object
	Private m__MaintenanceWarrantyProviderOriginal As Object
	Private m__MaintenanceIsActiveOriginal As Object
	Private m__MaintenanceOccursIDOriginal As Object
    
	' [ClassFactory class field] ***
	Private dsDefault As DataStore

	' [Resources class field] 
	Private resourceManager As System.Resources.ResourceManager
	Private resourceManagerTables As System.Resources.ResourceManager


	''' <summary>
	''' Thrown by the keyed Fill when no row has the requested MaintenanceID. Its constructors,
	''' including the serialization one, only pass their arguments to the base class.
	''' </summary>
	<Serializable()> _
	Public Class eaMaintenanceNotFoundException
		Inherits Deklarit.DataNotFoundException
		Public Sub New()
			MyBase.New()
		End Sub
		Public Sub New(message As String)
			MyBase.New(message)
		End Sub
		Public Sub New(message As String, inner As System.Exception)
			MyBase.New(message, inner)
		End Sub
		Protected Sub New(info As System.Runtime.Serialization.SerializationInfo, context As System.Runtime.Serialization.StreamingContext)
			MyBase.New(info, context)
		End Sub
	End Class

	''' <summary>
	''' Thrown after a foreign-key error on insert or update when the referenced eaMaintenanceOccurs
	''' row does not exist.
	''' </summary>
	<Serializable()> _
	Public Class eaMaintenanceOccursForeignKeyNotFoundException
		Inherits Deklarit.ForeignKeyNotFoundException
		Public Sub New()
			MyBase.New()
		End Sub
		Public Sub New(message As String)
			MyBase.New(message)
		End Sub
		Public Sub New(message As String, inner As System.Exception)
			MyBase.New(message, inner)
		End Sub
		Protected Sub New(info As System.Runtime.Serialization.SerializationInfo, context As System.Runtime.Serialization.StreamingContext)
			MyBase.New(info, context)
		End Sub
	End Class

	''' <summary>
	''' Thrown after a foreign-key error when the eaMaintenanceOccurs row does exist. It has the
	''' same name as its base type but is nested inside this adapter.
	''' </summary>
	<Serializable()> _
	Public Class ForeignKeyNotFoundException
		Inherits Deklarit.ForeignKeyNotFoundException
		Public Sub New()
			MyBase.New()
		End Sub
		Public Sub New(message As String)
			MyBase.New(message)
		End Sub
		Public Sub New(message As String, inner As System.Exception)
			MyBase.New(message, inner)
		End Sub
		Protected Sub New(info As System.Runtime.Serialization.SerializationInfo, context As System.Runtime.Serialization.StreamingContext)
			MyBase.New(info, context)
		End Sub
	End Class

	''' <summary>
	''' Thrown by the concurrency check when the command reports the row as locked.
	''' </summary>
	<Serializable()> _
	Public Class eaMaintenanceDataLockedException
		Inherits Deklarit.DataLockedException
		Public Sub New()
			MyBase.New()
		End Sub
		Public Sub New(message As String)
			MyBase.New(message)
		End Sub
		Public Sub New(message As String, inner As System.Exception)
			MyBase.New(message, inner)
		End Sub
		Protected Sub New(info As System.Runtime.Serialization.SerializationInfo, context As System.Runtime.Serialization.StreamingContext)
			MyBase.New(info, context)
		End Sub
	End Class

	''' <summary>
	''' Thrown when the row to update or delete is gone, or when any compared column differs from
	''' the Original value held in the dataset.
	''' </summary>
	<Serializable()> _
	Public Class eaMaintenanceDataChangedException
		Inherits Deklarit.DataChangedException
		Public Sub New()
			MyBase.New()
		End Sub
		Public Sub New(message As String)
			MyBase.New(message)
		End Sub
		Public Sub New(message As String, inner As System.Exception)
			MyBase.New(message, inner)
		End Sub
		Protected Sub New(info As System.Runtime.Serialization.SerializationInfo, context As System.Runtime.Serialization.StreamingContext)
			MyBase.New(info, context)
		End Sub
	End Class

	''' <summary>
	''' Thrown when a delete is refused because at least one eaAsset row still references the
	''' MaintenanceID.
	''' </summary>
	<Serializable()> _
	Public Class eaAssetInvalidDeleteException
		Inherits Deklarit.InvalidDeleteException
		Public Sub New()
			MyBase.New()
		End Sub
		Public Sub New(message As String)
			MyBase.New(message)
		End Sub
		Public Sub New(message As String, inner As System.Exception)
			MyBase.New(message, inner)
		End Sub
		Protected Sub New(info As System.Runtime.Serialization.SerializationInfo, context As System.Runtime.Serialization.StreamingContext)
			MyBase.New(info, context)
		End Sub
	End Class


End Class 
