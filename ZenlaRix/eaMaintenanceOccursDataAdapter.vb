' Reads and writes rows of the eaMaintenanceOccurs SQL Server table through a typed
' eaMaintenanceOccursDataSet, acting as an IDataAdapter. Each public data operation builds a fresh
' DataStore and connection in InitializeMembers and disposes of it in Cleanup. The Fill methods
' build a SELECT, and a scan loop then copies each reader row into a buffer row, adds it to the
' table and creates the next buffer. Update walks the table's changed rows inside one transaction,
' capturing their original values and rechecking them against a locked read of the database row
' before each update or delete, with Updating and Updated events raised around each write. The
' class-level fields hold per-call state shared by all these steps, so calls on one instance must
' not overlap.
Imports Deklarit
Imports Deklarit.Data
Imports Deklarit.Data.DataStore
Imports System.Data.SqlClient
Imports System.Globalization
Imports System.Reflection
Imports System.Resources
''' <summary>
''' Implements both the standard IDataAdapter and the table-specific interface; several Fill
''' overloads satisfy both at once through multiple Implements clauses.
''' </summary>
Public Class eaMaintenanceOccursDataAdapter
	Implements System.Data.IDataAdapter, IeaMaintenanceOccursDataAdapter

	''' <summary>
	''' Event data passed to eaMaintenanceOccursUpdating and eaMaintenanceOccursUpdated: the row
	''' being written and the kind of statement applied to it.
	''' </summary>
	Public Class eaMaintenanceOccursEventArgs
		Inherits EventArgs
		Private m_statementType As StatementType
		Private m_dataRow As eaMaintenanceOccursDataSet.eaMaintenanceOccursRow

		Public Sub New(ByVal row As eaMaintenanceOccursDataSet.eaMaintenanceOccursRow, ByVal statementType As StatementType)
			m_dataRow = row
			m_statementType = statementType
		End Sub

		Public ReadOnly Property StatementType() As StatementType
			Get
				Return Me.m_statementType
			End Get
		End Property

		''' <summary>
		''' The setter exists, but the adapter builds a new instance for each event and never reads
		''' Row back after raising it.
		''' </summary>
		Public Property Row() As eaMaintenanceOccursDataSet.eaMaintenanceOccursRow
			Get
				Return Me.m_dataRow
			End Get
			Set(ByVal value As eaMaintenanceOccursDataSet.eaMaintenanceOccursRow)
				Me.m_dataRow = value
			End Set
		End Property
	End Class
	''' <summary>
	''' The data set that the current call reads into or writes from; callers replace the empty one
	''' made in InitializeMembers with their own.
	''' </summary>
	Private eaMaintenanceOccursSet As eaMaintenanceOccursDataSet
	''' <summary>
	''' Transaction handed to GetReadWriteConnection; when it is still Nothing at initialization, it
	''' is taken from the thread's named data slot.
	''' </summary>
	Private daCurrentTransaction As System.Data.IDbTransaction
	''' <summary>
	''' Current row buffer: scans copy reader values into it before it is added to the table, and
	''' Update points it at each changed row in turn.
	''' </summary>
	Private roweaMaintenanceOccurs As eaMaintenanceOccursDataSet.eaMaintenanceOccursRow
	''' <summary>
	''' Created lazily by GetFillParameters; once it is set, the typed Fill(dataSet) switches to a
	''' keyed fill using its first value.
	''' </summary>
	Private fillDataParameters() As System.Data.Common.DbParameter

	Public Sub New()
		MyBase.New()
	End Sub

	''' <summary>
	''' Runs at the start of each data operation and replaces the DataStore disposed of by the
	''' previous Cleanup. The data set made here is only a placeholder until the caller's set is
	''' assigned.
	''' </summary>
	Private Sub InitializeMembers()
		eaMaintenanceOccursSet = New eaMaintenanceOccursDataSet
		Initialize()
		dsDefault = New Deklarit.Data.DataStore(New Deklarit.Data.SqlServer2005Handler, "System.Data.SqlClient", Configuration.ConnectionString, DeklaritTransaction.TransactionSlotName)
	End Sub

	Public Property Transaction() As System.Data.IDbTransaction
		Get
			Return daCurrentTransaction
		End Get
		Set(ByVal Value As System.Data.IDbTransaction)
			daCurrentTransaction = Value
		End Set
	End Property

	''' <summary>
	''' Always reports Passthrough, and the setter discards the value, so this adapter applies no
	''' column mapping.
	''' </summary>
	Public Property MissingMappingAction() As System.Data.MissingMappingAction Implements System.Data.IDataAdapter.MissingMappingAction
		Get
			Return System.Data.MissingMappingAction.Passthrough
		End Get
		Set(ByVal Value As System.Data.MissingMappingAction)
		End Set
	End Property

	''' <summary>
	''' Always reports Ignore; assignments are discarded.
	''' </summary>
	Public Property MissingSchemaAction() As System.Data.MissingSchemaAction Implements System.Data.IDataAdapter.MissingSchemaAction
		Get
			Return System.Data.MissingSchemaAction.Ignore
		End Get
		Set(ByVal Value As System.Data.MissingSchemaAction)
		End Set
	End Property

	''' <summary>
	''' Returns a new empty collection on each get, so mappings added to it are not kept between
	''' calls.
	''' </summary>
	Public ReadOnly Property TableMappings() As System.Data.ITableMappingCollection Implements System.Data.IDataAdapter.TableMappings
		Get
			Return New System.Data.Common.DataTableMappingCollection()
		End Get
	End Property

	''' <summary>
	''' Neither touches the database nor uses schemaType: it returns the tables already in dataSet
	''' as an array. For a data set with no tables the upper bound is -1, which gives an empty
	''' array.
	''' </summary>
	Public Overridable Function FillSchema(ByVal dataSet As System.Data.DataSet, ByVal schemaType As SchemaType) As System.Data.DataTable() Implements System.Data.IDataAdapter.FillSchema
		Dim dt(dataSet.Tables.Count - 1) As DataTable

		dataSet.Tables.CopyTo(dt, 0)

		Return dt
	End Function

	''' <summary>
	''' Fills by the record's MaintenanceOccursID column; CLng converts it, so a DBNull value fails
	''' here before any query runs.
	''' </summary>
	Public Overridable Function Fill(ByVal dataSet As eaMaintenanceOccursDataSet, ByVal dataRecord As System.Data.IDataRecord) As Integer
		Return Fill(dataSet, CLng(dataRecord("MaintenanceOccursID")))
	End Function

	Public Overridable Function Fill(ByVal dataSet As eaMaintenanceOccursDataSet, ByVal dataRecord As System.Data.DataRow) As Integer
		Return Fill(dataSet, CLng(dataRecord("MaintenanceOccursID")))
	End Function

	''' <summary>
	''' Loads the single row with this key and throws eaMaintenanceOccursNotFoundException when none
	''' exists, with the message built from resource lookups. The return value is always 0, not a
	''' row count.
	''' </summary>
	Public Overridable Function Fill(ByVal dataSet As eaMaintenanceOccursDataSet, ByVal maintenanceOccursID As Long) As Integer Implements IeaMaintenanceOccursDataAdapter.Fill
		If Not FillByMaintenanceOccursID(dataSet, maintenanceOccursID) Then
			Throw New eaMaintenanceOccursNotFoundException(String.Format(CultureInfo.InvariantCulture, resourceManager.GetString("inex"), resourceManagerTables.GetString("eaMaintenanceOccurs")))
		End If

		Return 0
	End Function

	''' <summary>
	''' If GetFillParameters has been called earlier, the first parameter's value is parsed as a
	''' Long and this becomes a keyed fill that throws when the row is missing. Otherwise every row
	''' is loaded: startRow 0 with maxRows -1 means no TOP clause and no row limit.
	''' </summary>
	Public Overridable Function Fill(ByVal dataSet As eaMaintenanceOccursDataSet) As Integer Implements IeaMaintenanceOccursDataAdapter.Fill
		If Not fillDataParameters Is Nothing Then
			Fill(dataSet, Long.Parse(fillDataParameters(0).Value.ToString()))
			Return 0
		End If

		Try
			InitializeMembers()
			connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)
			eaMaintenanceOccursSet = dataSet
			LoadChildEamaintenanceoccurs(0, -1)
			' AcceptChanges marks the loaded rows Unchanged, so a later Update does not write them
			' back as inserts.
			dataSet.AcceptChanges()
		Finally
			Cleanup()
		End Try

		Return 0
	End Function

	''' <summary>
	''' Seeds a new detached buffer row with the key, because ScanByMaintenanceOccursID reads its
	''' query parameter from that row. The Boolean result comes from RcdFound32 after the load, and
	''' Cleanup runs even when the load throws.
	''' </summary>
	Public Overridable Function FillByMaintenanceOccursID(ByVal dataSet As eaMaintenanceOccursDataSet, ByVal maintenanceOccursID As Long) As Boolean Implements IeaMaintenanceOccursDataAdapter.FillByMaintenanceOccursID
		InitializeMembers()
		connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)
		eaMaintenanceOccursSet = dataSet
		roweaMaintenanceOccurs = eaMaintenanceOccursSet.eaMaintenanceOccurs.NeweaMaintenanceOccursRow()
		roweaMaintenanceOccurs.MaintenanceOccursID = maintenanceOccursID
		Try
			LoadByMaintenanceOccursID(0, -1)
			dataSet.AcceptChanges()
		Finally
			Cleanup()
		End Try
		If (RcdFound32 = CShort(0)) Then
			Return False
		Else
			Return True
		End If
	End Function
	''' <summary>
	''' Column list shared by all scan queries; its order must match the ordinals 0 to 8 read in
	''' ScanLoadEamaintenanceoccurs.
	''' </summary>
	Private ReadOnly m_SelectString32 As String = "TM1.[MaintenanceOccursID], TM1.[MaintenanceOccursDescription], TM1.[MaintenanceOccursNoOfDays], TM1.[MaintenanceOccursNoOfMonths], TM1.[MaintenanceOccursIsActive], TM1.[MaintenanceOccursDayOfTheWeek], TM1.[MaintenanceOccursNoOfWeeks], TM1.[MaintenanceOccursUseMonthMethod1], TM1.[MaintenanceOccursTabSelected]"
	''' <summary>
	''' Reader and command pairs. Select1 serves the record count. Select4 serves the row scans, and
	''' its reader stays open across ScanNext calls until ScanEnd closes it.
	''' </summary>
	Private eaMaintenanceOccursSelect1 As System.Data.IDataReader
	Private cmeaMaintenanceOccursSelect1 As ReadWriteCommand
	Private eaMaintenanceOccursSelect4 As System.Data.IDataReader
	Private cmeaMaintenanceOccursSelect4 As ReadWriteCommand
	''' <summary>
	''' A typed data set is filled in place. Any other DataSet gets a temporary typed set, which is
	''' filled and then merged into it.
	''' </summary>
	Public Overridable Function Fill(ByVal dataSet As System.Data.DataSet) As Integer Implements System.Data.IDataAdapter.Fill, IeaMaintenanceOccursDataAdapter.Fill
		eaMaintenanceOccursSet = TryCast(dataSet, eaMaintenanceOccursDataSet)
		If Not (eaMaintenanceOccursSet Is Nothing) Then
			Fill(eaMaintenanceOccursSet)
			Return 0
		End If
		eaMaintenanceOccursSet = New eaMaintenanceOccursDataSet
		Fill(eaMaintenanceOccursSet)
		dataSet.Merge(eaMaintenanceOccursSet)
		Return 0
	End Function

	''' <summary>
	''' Loads one page of rows ordered by key, with no not-found exception. Example: startRow 20 and
	''' maxRows 10 fetch row numbers 21 to 30, while startRow 0 uses a plain TOP 10 instead.
	''' </summary>
	Public Overridable Function FillPage(ByVal dataSet As eaMaintenanceOccursDataSet, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer Implements IeaMaintenanceOccursDataAdapter.FillPage
		InitializeMembers()
		connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)
		eaMaintenanceOccursSet = dataSet
		Try
			LoadChildEamaintenanceoccurs(startRow, maxRows)
			dataSet.AcceptChanges()
		Finally
			Cleanup()
		End Try
		Return 0
	End Function

	''' <summary>
	''' The count uses its own DataStore and connection, and the Finally disposes of them even when
	''' the query fails.
	''' </summary>
	Public Overridable Function GetRecordCount() As Integer Implements IeaMaintenanceOccursDataAdapter.GetRecordCount
		Try
			InitializeMembers()
			Return GetInternalRecordCount()
		Finally
			Cleanup()
		End Try
	End Function
	Private recordCount As Integer

	Private Function GetInternalRecordCount() As Integer
		connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)
		' NOLOCK reads without taking shared locks, so the count can include rows from uncommitted
		' transactions.
		cmeaMaintenanceOccursSelect1 = connDefault.GetCommand("SELECT COUNT(*) FROM [eaMaintenanceOccurs] WITH (NOLOCK) ", False)
		eaMaintenanceOccursSelect1 = cmeaMaintenanceOccursSelect1.FetchData()
		' A NULL first column is treated as a count of zero.
		If (eaMaintenanceOccursSelect1.IsDBNull(0)) Then
			recordCount = 0
		Else
			recordCount = eaMaintenanceOccursSelect1.GetInt32(0)
		End If
		eaMaintenanceOccursSelect1.Close()
		Return recordCount
	End Function

	''' <summary>
	''' The array is created only once, using the SqlClient factory, and the same array is returned
	''' afterwards. A caller can therefore set the Value and have the typed Fill use it. The
	''' parameter has a name and Int64 type but holds no value until the caller sets one.
	''' </summary>
	Public Overridable Function GetFillParameters() As System.Data.IDataParameter() Implements System.Data.IDataAdapter.GetFillParameters
		If (fillDataParameters Is Nothing) Then
			Dim factory As System.Data.Common.DbProviderFactory = System.Data.Common.DbProviderFactories.GetFactory("System.Data.SqlClient")
			Dim maintenanceOccursIDParameter As System.Data.Common.DbParameter = factory.CreateParameter()
			maintenanceOccursIDParameter.ParameterName = "MaintenanceOccursID"
			maintenanceOccursIDParameter.DbType = DbType.Int64

			fillDataParameters = New System.Data.Common.DbParameter() {maintenanceOccursIDParameter}

		End If
		Return fillDataParameters
	End Function

	''' <summary>
	''' Applies every changed row in one database transaction: added rows are inserted, deleted rows
	''' are deleted and the rest are updated. Any exception rolls the transaction back and is
	''' rethrown, leaving the row states as they were; only after Commit does AcceptChanges clear
	''' them. A data set of another type fails the CType cast, while Nothing takes the
	''' ArgumentException branch.
	''' </summary>
	Public Overridable Function Update(ByVal dataSet As System.Data.DataSet) As Integer Implements System.Data.IDataAdapter.Update, IeaMaintenanceOccursDataAdapter.Update
		InitializeMembers()
		eaMaintenanceOccursSet = CType(dataSet, eaMaintenanceOccursDataSet)
		connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)
		Dim row As eaMaintenanceOccursDataSet.eaMaintenanceOccursRow
		If (Not (eaMaintenanceOccursSet Is Nothing)) Then
			Try
				connDefault.BeginTransaction()
				' For Each over a DataTable also yields rows marked Deleted, which is how
				' deletions reach Delete.
				For Each row In eaMaintenanceOccursSet.eaMaintenanceOccurs
					roweaMaintenanceOccurs = row
					If (Helpers.IsRowChanged(roweaMaintenanceOccurs)) Then
						' Must run before the branch: it sets Gx_mode, captures the original
						' values for the concurrency check and sets _Gxremove.
						ReadRowEamaintenanceoccurs()
						If (roweaMaintenanceOccurs.RowState = DataRowState.Added) Then
							InsertEamaintenanceoccurs()
						ElseIf _Gxremove Then
							Delete()
						Else
							UpdateEamaintenanceoccurs()
						End If
					End If

				Next
				connDefault.Commit()
				dataSet.AcceptChanges()
			Catch ex As Exception
				connDefault.Rollback()
				Throw (ex)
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
	''' Holds 1 while a scan or key lookup is positioned on a row and 0 otherwise;
	''' FillByMaintenanceOccursID reports its final value.
	''' </summary>
	Private RcdFound32 As Short
	Private IsModified As Short
	''' <summary>
	''' Statement kind for the row being processed. The concurrency check skips Insert, and
	''' AfterConfirm passes this value to the Updating event.
	''' </summary>
	Private Gx_mode As System.Data.StatementType
	Private sMode32 As System.Data.StatementType
	Private scmdbuf As String
	Private m_WhereString As String
	''' <summary>
	''' Original column values captured by ReadRowEamaintenanceoccurs and compared with the database
	''' row before each write.
	''' </summary>
	Private m__MaintenanceOccursDescriptionOriginal As Object
	Private m__MaintenanceOccursNoOfDaysOriginal As Object
	Private m__MaintenanceOccursNoOfMonthsOriginal As Object
	Private m__MaintenanceOccursIsActiveOriginal As Object
	Private m__MaintenanceOccursDayOfTheWeekOriginal As Object
	Private m__MaintenanceOccursNoOfWeeksOriginal As Object
	Private m__MaintenanceOccursUseMonthMethod1Original As Object
	Private m__MaintenanceOccursTabSelectedOriginal As Object
	Private _Gxremove As Boolean

	''' <summary>
	''' Holds the outcome of the first half of the concurrency comparison, which is split over two
	''' If statements.
	''' </summary>
	Private _Condition As Boolean

	Private Sub LoadRowEamaintenanceoccurs()
		AddRowEamaintenanceoccurs()
	End Sub

	''' <summary>
	''' Reads the Original version of rows that are not Added, because an Added row has no original
	''' version; for Added rows the current values stand in. The current values of a Deleted row
	''' cannot be read, so that row is replaced by a clone holding its original values, which the
	''' DELETE and its checks then use.
	''' </summary>
	Private Sub ReadRowEamaintenanceoccurs()
		Gx_mode = Deklarit.Utils.Mode.FromRowState(roweaMaintenanceOccurs.RowState)
		If (roweaMaintenanceOccurs.RowState <> DataRowState.Added) Then
			m__MaintenanceOccursDescriptionOriginal = roweaMaintenanceOccurs("MaintenanceOccursDescription", DataRowVersion.Original)
			m__MaintenanceOccursNoOfDaysOriginal = roweaMaintenanceOccurs("MaintenanceOccursNoOfDays", DataRowVersion.Original)
			m__MaintenanceOccursNoOfMonthsOriginal = roweaMaintenanceOccurs("MaintenanceOccursNoOfMonths", DataRowVersion.Original)
			m__MaintenanceOccursIsActiveOriginal = roweaMaintenanceOccurs("MaintenanceOccursIsActive", DataRowVersion.Original)
			m__MaintenanceOccursDayOfTheWeekOriginal = roweaMaintenanceOccurs("MaintenanceOccursDayOfTheWeek", DataRowVersion.Original)
			m__MaintenanceOccursNoOfWeeksOriginal = roweaMaintenanceOccurs("MaintenanceOccursNoOfWeeks", DataRowVersion.Original)
			m__MaintenanceOccursUseMonthMethod1Original = roweaMaintenanceOccurs("MaintenanceOccursUseMonthMethod1", DataRowVersion.Original)
			m__MaintenanceOccursTabSelectedOriginal = roweaMaintenanceOccurs("MaintenanceOccursTabSelected", DataRowVersion.Original)
		Else
			m__MaintenanceOccursDescriptionOriginal = roweaMaintenanceOccurs("MaintenanceOccursDescription")
			m__MaintenanceOccursNoOfDaysOriginal = roweaMaintenanceOccurs("MaintenanceOccursNoOfDays")
			m__MaintenanceOccursNoOfMonthsOriginal = roweaMaintenanceOccurs("MaintenanceOccursNoOfMonths")
			m__MaintenanceOccursIsActiveOriginal = roweaMaintenanceOccurs("MaintenanceOccursIsActive")
			m__MaintenanceOccursDayOfTheWeekOriginal = roweaMaintenanceOccurs("MaintenanceOccursDayOfTheWeek")
			m__MaintenanceOccursNoOfWeeksOriginal = roweaMaintenanceOccurs("MaintenanceOccursNoOfWeeks")
			m__MaintenanceOccursUseMonthMethod1Original = roweaMaintenanceOccurs("MaintenanceOccursUseMonthMethod1")
			m__MaintenanceOccursTabSelectedOriginal = roweaMaintenanceOccurs("MaintenanceOccursTabSelected")
		End If
		_Gxremove = (roweaMaintenanceOccurs.RowState = DataRowState.Deleted)
		If (_Gxremove) Then
			roweaMaintenanceOccurs = CType(Deklarit.Utils.DataSetUtil.CloneOriginalDataRow(roweaMaintenanceOccurs), eaMaintenanceOccursDataSet.eaMaintenanceOccursRow)
		End If
	End Sub

	''' <summary>
	''' Looks up one row by the buffer row's key and copies its columns into the buffer, setting
	''' RcdFound32 to 1, or to 0 when no row matches.
	''' </summary>
	Private Sub GetByPrimaryKey()
		Dim cmGetByPK1 As ReadWriteCommand
		cmGetByPK1 = connDefault.GetCommand("SELECT [MaintenanceOccursID], [MaintenanceOccursDescription], [MaintenanceOccursNoOfDays], [MaintenanceOccursNoOfMonths], [MaintenanceOccursIsActive], [MaintenanceOccursDayOfTheWeek], [MaintenanceOccursNoOfWeeks], [MaintenanceOccursUseMonthMethod1], [MaintenanceOccursTabSelected] FROM [eaMaintenanceOccurs] WITH (NOLOCK) WHERE [MaintenanceOccursID] = @MaintenanceOccursID ", False)
		' Parameters are added only when the command has none, so a command object that is used
		' again keeps a single parameter list.
		If (cmGetByPK1.IDbCommand.Parameters.Count = 0) Then
			cmGetByPK1.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@MaintenanceOccursID", DbType.Int64))
		End If
		cmGetByPK1.SetParameter(0, roweaMaintenanceOccurs("MaintenanceOccursID"))
		Dim getByPkDataReader1 As System.Data.IDataReader = cmGetByPK1.FetchData()
		If (cmGetByPK1.HasMoreRows()) Then
			RcdFound32 = 1
			roweaMaintenanceOccurs("MaintenanceOccursID") = dsDefault.Db.GetInt64(getByPkDataReader1, 0)
			roweaMaintenanceOccurs("MaintenanceOccursDescription") = dsDefault.Db.GetString(getByPkDataReader1, 1)
			roweaMaintenanceOccurs("MaintenanceOccursNoOfDays") = dsDefault.Db.GetInt32(getByPkDataReader1, 2)
			roweaMaintenanceOccurs("MaintenanceOccursNoOfMonths") = dsDefault.Db.GetInt32(getByPkDataReader1, 3)
			roweaMaintenanceOccurs("MaintenanceOccursIsActive") = dsDefault.Db.GetBoolean(getByPkDataReader1, 4)
			roweaMaintenanceOccurs("MaintenanceOccursDayOfTheWeek") = dsDefault.Db.GetInt32(getByPkDataReader1, 5)
			roweaMaintenanceOccurs("MaintenanceOccursNoOfWeeks") = dsDefault.Db.GetInt32(getByPkDataReader1, 6)
			roweaMaintenanceOccurs("MaintenanceOccursUseMonthMethod1") = dsDefault.Db.GetBoolean(getByPkDataReader1, 7)
			roweaMaintenanceOccurs("MaintenanceOccursTabSelected") = dsDefault.Db.GetInt32(getByPkDataReader1, 8)
			sMode32 = Gx_mode
			Gx_mode = StatementType.Select
			Gx_mode = sMode32
		Else
			RcdFound32 = 0
		End If
		getByPkDataReader1.Close()
	End Sub

	''' <summary>
	''' Guards writes against lost updates. It reads the current database row WITH (UPDLOCK) inside
	''' the Update transaction, and that lock is held until commit or rollback, so the row cannot
	''' change between this check and the write. A missing row, or any column that differs from the
	''' captured originals, throws eaMaintenanceOccursDataChangedException.
	''' </summary>
	Private Sub CheckOptimisticConcurrencyEamaintenanceoccurs()
		Dim cmOptimisticConcurrency1 As ReadWriteCommand
		Dim resultDataReader1 As System.Data.IDataReader
		If Not (Gx_mode = StatementType.Insert) Then
			cmOptimisticConcurrency1 = connDefault.GetCommand("SELECT [MaintenanceOccursID], [MaintenanceOccursDescription], [MaintenanceOccursNoOfDays], [MaintenanceOccursNoOfMonths], [MaintenanceOccursIsActive], [MaintenanceOccursDayOfTheWeek], [MaintenanceOccursNoOfWeeks], [MaintenanceOccursUseMonthMethod1], [MaintenanceOccursTabSelected] FROM [eaMaintenanceOccurs] WITH (UPDLOCK) WHERE [MaintenanceOccursID] = @MaintenanceOccursID ", False)
			If (cmOptimisticConcurrency1.IDbCommand.Parameters.Count = 0) Then
				cmOptimisticConcurrency1.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@MaintenanceOccursID", DbType.Int64))
			End If
			cmOptimisticConcurrency1.SetParameter(0, roweaMaintenanceOccurs("MaintenanceOccursID"))
			resultDataReader1 = cmOptimisticConcurrency1.FetchData()

			' When the command reports Locked, the row is not compared, and
			' eaMaintenanceOccursDataLockedException is thrown after the reader is closed.
			If (cmOptimisticConcurrency1.Locked) Then
				resultDataReader1.Close()
				Throw New eaMaintenanceOccursDataLockedException(String.Format(CultureInfo.InvariantCulture, resourceManager.GetString("lock"), resourceManagerTables.GetString("eaMaintenanceOccurs")))
			End If
			_Condition = False

			' OrElse short-circuits, so when no row comes back the column reads never run. The
			' description is compared as a string; the other columns use Equals against typed
			' reads at the same ordinal.
			If Not cmOptimisticConcurrency1.HasMoreRows OrElse Not Deklarit.Utils.StringUtil.ObjectStringEquals(m__MaintenanceOccursDescriptionOriginal, dsDefault.Db.GetString(resultDataReader1, 1)) OrElse Not m__MaintenanceOccursNoOfDaysOriginal.Equals(dsDefault.Db.GetInt32(resultDataReader1, 2)) OrElse Not m__MaintenanceOccursNoOfMonthsOriginal.Equals(dsDefault.Db.GetInt32(resultDataReader1, 3)) OrElse Not m__MaintenanceOccursIsActiveOriginal.Equals(dsDefault.Db.GetBoolean(resultDataReader1, 4)) OrElse Not m__MaintenanceOccursDayOfTheWeekOriginal.Equals(dsDefault.Db.GetInt32(resultDataReader1, 5)) Then
				_Condition = True
			End If

			' A mismatch in either half throws the same exception; the reader is closed first
			' because the throw leaves the method.
			If _Condition OrElse Not m__MaintenanceOccursNoOfWeeksOriginal.Equals(dsDefault.Db.GetInt32(resultDataReader1, 6)) OrElse Not m__MaintenanceOccursUseMonthMethod1Original.Equals(dsDefault.Db.GetBoolean(resultDataReader1, 7)) OrElse Not m__MaintenanceOccursTabSelectedOriginal.Equals(dsDefault.Db.GetInt32(resultDataReader1, 8)) Then
				resultDataReader1.Close()
				Throw New eaMaintenanceOccursDataChangedException(String.Format(CultureInfo.InvariantCulture, resourceManager.GetString("waschg"), resourceManagerTables.GetString("eaMaintenanceOccurs")))
			End If
			resultDataReader1.Close()
		End If
	End Sub

	''' <summary>
	''' Inserts an Added row. The INSERT omits MaintenanceOccursID, and the batch ends with SELECT
	''' SCOPE_IDENTITY(), so the database assigns the key and the same round trip returns it.
	''' </summary>
	Private Sub InsertEamaintenanceoccurs()
		' Does nothing when Gx_mode is Insert; AfterConfirm then raises Updating before any SQL is
		' sent.
		CheckOptimisticConcurrencyEamaintenanceoccurs()
		AfterConfirmEamaintenanceoccurs()
		Dim cmInsert1 As ReadWriteCommand
		cmInsert1 = connDefault.GetCommand("INSERT INTO [eaMaintenanceOccurs] ([MaintenanceOccursDescription], [MaintenanceOccursNoOfDays], [MaintenanceOccursNoOfMonths], [MaintenanceOccursIsActive], [MaintenanceOccursDayOfTheWeek], [MaintenanceOccursNoOfWeeks], [MaintenanceOccursUseMonthMethod1], [MaintenanceOccursTabSelected]) VALUES (@MaintenanceOccursDescription, @MaintenanceOccursNoOfDays, @MaintenanceOccursNoOfMonths, @MaintenanceOccursIsActive, @MaintenanceOccursDayOfTheWeek, @MaintenanceOccursNoOfWeeks, @MaintenanceOccursUseMonthMethod1, @MaintenanceOccursTabSelected); SELECT SCOPE_IDENTITY()", False)
		If (cmInsert1.IDbCommand.Parameters.Count = 0) Then
			cmInsert1.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@MaintenanceOccursDescription", DbType.String, 50))
			cmInsert1.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@MaintenanceOccursNoOfDays", DbType.Int32))
			cmInsert1.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@MaintenanceOccursNoOfMonths", DbType.Int32))
			cmInsert1.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@MaintenanceOccursIsActive", DbType.Boolean))
			cmInsert1.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@MaintenanceOccursDayOfTheWeek", DbType.Int32))
			cmInsert1.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@MaintenanceOccursNoOfWeeks", DbType.Int32))
			cmInsert1.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@MaintenanceOccursUseMonthMethod1", DbType.Boolean))
			cmInsert1.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@MaintenanceOccursTabSelected", DbType.Int32))
		End If
		' With DuplicateKeyError in the mask, a duplicate key is reported through DupKey, checked
		' below, where it becomes a ConstraintException naming the table.
		cmInsert1.ErrorMask = cmInsert1.ErrorMask Or ErrorMask.DuplicateKeyError
		cmInsert1.SetParameter(0, roweaMaintenanceOccurs("MaintenanceOccursDescription"))
		cmInsert1.SetParameter(1, roweaMaintenanceOccurs("MaintenanceOccursNoOfDays"))
		cmInsert1.SetParameter(2, roweaMaintenanceOccurs("MaintenanceOccursNoOfMonths"))
		cmInsert1.SetParameter(3, roweaMaintenanceOccurs("MaintenanceOccursIsActive"))
		cmInsert1.SetParameter(4, roweaMaintenanceOccurs("MaintenanceOccursDayOfTheWeek"))
		cmInsert1.SetParameter(5, roweaMaintenanceOccurs("MaintenanceOccursNoOfWeeks"))
		cmInsert1.SetParameter(6, roweaMaintenanceOccurs("MaintenanceOccursUseMonthMethod1"))
		cmInsert1.SetParameter(7, roweaMaintenanceOccurs("MaintenanceOccursTabSelected"))
		Dim identityReader1 As System.Data.IDataReader = cmInsert1.FetchData()
		If cmInsert1.DupKey Then
			identityReader1.Close()
			Throw New System.Data.ConstraintException(String.Format(CultureInfo.InvariantCulture, "Duplicate key in {0}", resourceManagerTables.GetString("eaMaintenanceOccurs")))
		End If
		' SCOPE_IDENTITY() returns a numeric value read as decimal, hence GetDecimal and the
		' conversion to Int64. Writing the key into the row lets callers see the new ID after
		' Update.
		roweaMaintenanceOccurs.MaintenanceOccursID = Convert.ToInt64(identityReader1.GetDecimal(0))
		identityReader1.Close()
		' Updated is raised after the SQL succeeds but before the transaction commits, so a
		' handler that throws rolls back the whole batch.
		OneaMaintenanceOccursUpdated(New eaMaintenanceOccursEventArgs(roweaMaintenanceOccurs, StatementType.Insert))
		EndLevelEamaintenanceoccurs()
	End Sub

	''' <summary>
	''' Writes all eight non-key columns by key; the concurrency check before it has already
	''' confirmed that the row exists with its original values.
	''' </summary>
	Private Sub UpdateEamaintenanceoccurs()
		CheckOptimisticConcurrencyEamaintenanceoccurs()
		AfterConfirmEamaintenanceoccurs()
		Dim cmUpdate1 As ReadWriteCommand
		cmUpdate1 = connDefault.GetCommand("UPDATE [eaMaintenanceOccurs] SET [MaintenanceOccursDescription]=@MaintenanceOccursDescription, [MaintenanceOccursNoOfDays]=@MaintenanceOccursNoOfDays, [MaintenanceOccursNoOfMonths]=@MaintenanceOccursNoOfMonths, [MaintenanceOccursIsActive]=@MaintenanceOccursIsActive, [MaintenanceOccursDayOfTheWeek]=@MaintenanceOccursDayOfTheWeek, [MaintenanceOccursNoOfWeeks]=@MaintenanceOccursNoOfWeeks, [MaintenanceOccursUseMonthMethod1]=@MaintenanceOccursUseMonthMethod1, [MaintenanceOccursTabSelected]=@MaintenanceOccursTabSelected  WHERE [MaintenanceOccursID] = @MaintenanceOccursID", False)
		If (cmUpdate1.IDbCommand.Parameters.Count = 0) Then
			cmUpdate1.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@MaintenanceOccursDescription", DbType.String, 50))
			cmUpdate1.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@MaintenanceOccursNoOfDays", DbType.Int32))
			cmUpdate1.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@MaintenanceOccursNoOfMonths", DbType.Int32))
			cmUpdate1.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@MaintenanceOccursIsActive", DbType.Boolean))
			cmUpdate1.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@MaintenanceOccursDayOfTheWeek", DbType.Int32))
			cmUpdate1.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@MaintenanceOccursNoOfWeeks", DbType.Int32))
			cmUpdate1.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@MaintenanceOccursUseMonthMethod1", DbType.Boolean))
			cmUpdate1.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@MaintenanceOccursTabSelected", DbType.Int32))
			cmUpdate1.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@MaintenanceOccursID", DbType.Int64))
		End If
		cmUpdate1.SetParameter(0, roweaMaintenanceOccurs("MaintenanceOccursDescription"))
		cmUpdate1.SetParameter(1, roweaMaintenanceOccurs("MaintenanceOccursNoOfDays"))
		cmUpdate1.SetParameter(2, roweaMaintenanceOccurs("MaintenanceOccursNoOfMonths"))
		cmUpdate1.SetParameter(3, roweaMaintenanceOccurs("MaintenanceOccursIsActive"))
		cmUpdate1.SetParameter(4, roweaMaintenanceOccurs("MaintenanceOccursDayOfTheWeek"))
		cmUpdate1.SetParameter(5, roweaMaintenanceOccurs("MaintenanceOccursNoOfWeeks"))
		cmUpdate1.SetParameter(6, roweaMaintenanceOccurs("MaintenanceOccursUseMonthMethod1"))
		cmUpdate1.SetParameter(7, roweaMaintenanceOccurs("MaintenanceOccursTabSelected"))
		' The key is parameter 8, matching the ninth parameter added above for the WHERE clause.
		cmUpdate1.SetParameter(8, roweaMaintenanceOccurs("MaintenanceOccursID"))
		cmUpdate1.ExecuteStmt()

		OneaMaintenanceOccursUpdated(New eaMaintenanceOccursEventArgs(roweaMaintenanceOccurs, StatementType.Update))
		EndLevelEamaintenanceoccurs()
	End Sub

	''' <summary>
	''' Deletes the row by key after the concurrency check. Gx_mode is forced to Delete so that the
	''' check runs and the Updating event reports Delete.
	''' </summary>
	Private Sub Delete()
		Gx_mode = StatementType.Delete
		CheckOptimisticConcurrencyEamaintenanceoccurs()
		AfterConfirmEamaintenanceoccurs()
		Dim cmdelete1 As ReadWriteCommand
		cmdelete1 = connDefault.GetCommand("DELETE FROM [eaMaintenanceOccurs]  WHERE [MaintenanceOccursID] = @MaintenanceOccursID", False)
		If (cmdelete1.IDbCommand.Parameters.Count = 0) Then
			cmdelete1.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@MaintenanceOccursID", DbType.Int64))
		End If
		' With ForeignKeyError in the mask, a reference from another table is reported through the
		' command's ForeignKeyError flag, which is checked after the statement runs.
		cmdelete1.ErrorMask = cmdelete1.ErrorMask Or ErrorMask.ForeignKeyError
		cmdelete1.SetParameter(0, roweaMaintenanceOccurs("MaintenanceOccursID"))
		cmdelete1.ExecuteStmt()
		If (cmdelete1.ForeignKeyError) Then
			CheckDeleteErrorsEamaintenanceoccurs()
		End If

		OneaMaintenanceOccursUpdated(New eaMaintenanceOccursEventArgs(roweaMaintenanceOccurs, StatementType.Delete))
		' The buffer here is the clone made in ReadRowEamaintenanceoccurs, so this Delete acts on
		' that clone.
		roweaMaintenanceOccurs.Delete()
		sMode32 = Gx_mode
		Gx_mode = StatementType.Delete
		EndLevelEamaintenanceoccurs()
		Gx_mode = sMode32
	End Sub

	''' <summary>
	''' Looks for any eaMaintenance row that still references this key, and throws
	''' eaMaintenanceInvalidDeleteException naming eaMaintenance when one is found. If none is
	''' found, the method returns without throwing.
	''' </summary>
	Private Sub CheckDeleteErrorsEamaintenanceoccurs()
		Dim cmdeletechk1 As ReadWriteCommand
		Dim chkDataReader1 As System.Data.IDataReader
		cmdeletechk1 = connDefault.GetCommand("SELECT TOP 1 [MaintenanceID] FROM [eaMaintenance] WITH (NOLOCK) WHERE [MaintenanceOccursID] = @MaintenanceOccursID ", False)
		If (cmdeletechk1.IDbCommand.Parameters.Count = 0) Then
			cmdeletechk1.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@MaintenanceOccursID", DbType.Int64))
		End If
		cmdeletechk1.SetParameter(0, roweaMaintenanceOccurs("MaintenanceOccursID"))
		chkDataReader1 = cmdeletechk1.FetchData()
		If (cmdeletechk1.HasMoreRows()) Then
			chkDataReader1.Close()
			Throw New eaMaintenanceInvalidDeleteException(String.Format(resourceManager.GetString("del"), "eaMaintenance"))

		End If
		chkDataReader1.Close()
		Return
	End Sub

	''' <summary>
	''' Clears IsModified after each row's write.
	''' </summary>
	Private Sub EndLevelEamaintenanceoccurs()
		IsModified = CShort(0)
	End Sub

	''' <summary>
	''' Builds the keyed scan: the same three query shapes as ScanStartEamaintenanceoccurs, plus a
	''' WHERE on the key, whose value is read from the buffer row. With maxRows below zero the query
	''' has no row limit.
	''' </summary>
	Private Sub ScanByMaintenanceOccursID(ByVal startRow As Integer, ByVal maxRows As Integer)
		m_WhereString = " WHERE TM1.[MaintenanceOccursID] = @MaintenanceOccursID"
		' When maxRows is zero or more, the rows are limited. From the first row a TOP clause is
		' enough; later pages number the rows with ROW_NUMBER ordered by key and keep numbers
		' startRow+1 through startRow+maxRows.
		If (Not (maxRows < 0)) Then
			If (startRow = 0) Then
				scmdbuf = "SELECT TOP " + maxRows.ToString() + "  " + m_SelectString32 + "  FROM [eaMaintenanceOccurs] TM1 WITH (NOLOCK)" + m_WhereString + " ORDER BY TM1.[MaintenanceOccursID]"
			Else
				' SELECT * adds DK_PAGENUM as a tenth column, and ScanLoad reads only ordinals 0
				' to 8, so that column is ignored.
				scmdbuf = " SELECT * FROM ( SELECT  " + m_SelectString32 + ", ROW_NUMBER() OVER  (  ORDER BY TM1.[MaintenanceOccursID] ) AS DK_PAGENUM   FROM [eaMaintenanceOccurs] TM1 WITH (NOLOCK) " + m_WhereString + " ) AS DK_PAGE WHERE DK_PAGENUM BETWEEN " + (startRow + 1).ToString() + " AND " + (startRow + maxRows).ToString()
			End If
		Else
			scmdbuf = "SELECT " + m_SelectString32 + " FROM [eaMaintenanceOccurs] TM1 WITH (NOLOCK)" + m_WhereString + " ORDER BY TM1.[MaintenanceOccursID] "
		End If
		cmeaMaintenanceOccursSelect4 = connDefault.GetCommand(scmdbuf, False)
		If (cmeaMaintenanceOccursSelect4.IDbCommand.Parameters.Count = 0) Then
			cmeaMaintenanceOccursSelect4.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@MaintenanceOccursID", DbType.Int64))
		End If
		cmeaMaintenanceOccursSelect4.SetParameter(0, roweaMaintenanceOccurs("MaintenanceOccursID"))
		eaMaintenanceOccursSelect4 = cmeaMaintenanceOccursSelect4.FetchData()
		' RcdFound32 starts at 0, and ScanLoad sets it to 1 only when a first row exists; LoadData
		' uses it to decide whether to loop.
		RcdFound32 = CShort(0)
		ScanLoadEamaintenanceoccurs()
		LoadDataEamaintenanceoccurs(maxRows)
	End Sub

	''' <summary>
	''' Same as the keyed scan but without a WHERE clause, so it reads the whole table or one page
	''' of it.
	''' </summary>
	Private Sub ScanStartEamaintenanceoccurs(ByVal startRow As Integer, ByVal maxRows As Integer)
		m_WhereString = ""
		If (Not (maxRows < 0)) Then
			If (startRow = 0) Then
				scmdbuf = "SELECT TOP " + maxRows.ToString() + "  " + m_SelectString32 + "  FROM [eaMaintenanceOccurs] TM1 WITH (NOLOCK)" + m_WhereString + " ORDER BY TM1.[MaintenanceOccursID]"
			Else
				scmdbuf = " SELECT * FROM ( SELECT  " + m_SelectString32 + ", ROW_NUMBER() OVER  (  ORDER BY TM1.[MaintenanceOccursID] ) AS DK_PAGENUM   FROM [eaMaintenanceOccurs] TM1 WITH (NOLOCK) " + m_WhereString + " ) AS DK_PAGE WHERE DK_PAGENUM BETWEEN " + (startRow + 1).ToString() + " AND " + (startRow + maxRows).ToString()
			End If
		Else
			scmdbuf = "SELECT " + m_SelectString32 + " FROM [eaMaintenanceOccurs] TM1 WITH (NOLOCK)" + m_WhereString + " ORDER BY TM1.[MaintenanceOccursID] "
		End If
		cmeaMaintenanceOccursSelect4 = connDefault.GetCommand(scmdbuf, False)
		eaMaintenanceOccursSelect4 = cmeaMaintenanceOccursSelect4.FetchData()
		RcdFound32 = CShort(0)
		ScanLoadEamaintenanceoccurs()
		LoadDataEamaintenanceoccurs(maxRows)
	End Sub

	''' <summary>
	''' Advances the open reader. RcdFound32 drops to 0, and ScanLoad raises it back to 1 only if
	''' Read found another row, which ends the loop in LoadData at the end of the data.
	''' </summary>
	Private Sub ScanNextEamaintenanceoccurs()
		cmeaMaintenanceOccursSelect4.HasMoreRows = eaMaintenanceOccursSelect4.Read()
		RcdFound32 = 0
		ScanLoadEamaintenanceoccurs()
	End Sub

	''' <summary>
	''' Copies the reader's current row into the buffer row by ordinal, in the order of
	''' m_SelectString32, and sets RcdFound32 to 1. When HasMoreRows is false the buffer is left
	''' untouched.
	''' </summary>
	Private Sub ScanLoadEamaintenanceoccurs()
		Gx_mode = StatementType.Select

		If (cmeaMaintenanceOccursSelect4.HasMoreRows) Then
			RcdFound32 = 1
			roweaMaintenanceOccurs("MaintenanceOccursID") = dsDefault.Db.GetInt64(eaMaintenanceOccursSelect4, 0)
			roweaMaintenanceOccurs("MaintenanceOccursDescription") = dsDefault.Db.GetString(eaMaintenanceOccursSelect4, 1)
			roweaMaintenanceOccurs("MaintenanceOccursNoOfDays") = dsDefault.Db.GetInt32(eaMaintenanceOccursSelect4, 2)
			roweaMaintenanceOccurs("MaintenanceOccursNoOfMonths") = dsDefault.Db.GetInt32(eaMaintenanceOccursSelect4, 3)
			roweaMaintenanceOccurs("MaintenanceOccursIsActive") = dsDefault.Db.GetBoolean(eaMaintenanceOccursSelect4, 4)
			roweaMaintenanceOccurs("MaintenanceOccursDayOfTheWeek") = dsDefault.Db.GetInt32(eaMaintenanceOccursSelect4, 5)
			roweaMaintenanceOccurs("MaintenanceOccursNoOfWeeks") = dsDefault.Db.GetInt32(eaMaintenanceOccursSelect4, 6)
			roweaMaintenanceOccurs("MaintenanceOccursUseMonthMethod1") = dsDefault.Db.GetBoolean(eaMaintenanceOccursSelect4, 7)
			roweaMaintenanceOccurs("MaintenanceOccursTabSelected") = dsDefault.Db.GetInt32(eaMaintenanceOccursSelect4, 8)
		End If
	End Sub

	''' <summary>
	''' Closes the scan reader; LoadData calls it whether or not any rows were read.
	''' </summary>
	Private Sub ScanEndEamaintenanceoccurs()
		eaMaintenanceOccursSelect4.Close()
	End Sub

	''' <summary>
	''' Raises Updating with the current Gx_mode before each write; a handler that throws stops the
	''' write and, through Update's Catch, rolls back the batch.
	''' </summary>
	Private Sub AfterConfirmEamaintenanceoccurs()
		OneaMaintenanceOccursUpdating(New eaMaintenanceOccursEventArgs(roweaMaintenanceOccurs, Gx_mode))
	End Sub

	Private Sub CreateNewRowEamaintenanceoccurs()
		roweaMaintenanceOccurs = eaMaintenanceOccursSet.eaMaintenanceOccurs.NeweaMaintenanceOccursRow()
	End Sub

	''' <summary>
	''' Loads all rows or one page, creating a fresh buffer row first because the scan copies values
	''' into it. BeginLoadData suspends notifications, index maintenance and constraints while rows
	''' are added, and EndLoadData turns them back on. The data set's EnforceConstraints setting is
	''' saved before the load and put back afterwards.
	''' </summary>
	Private Sub LoadChildEamaintenanceoccurs(ByVal startRow As Integer, ByVal maxRows As Integer)
		CreateNewRowEamaintenanceoccurs()
		Dim eC As Boolean = eaMaintenanceOccursSet.EnforceConstraints
		eaMaintenanceOccursSet.eaMaintenanceOccurs.BeginLoadData()
		ScanStartEamaintenanceoccurs(startRow, maxRows)
		eaMaintenanceOccursSet.eaMaintenanceOccurs.EndLoadData()
		eaMaintenanceOccursSet.EnforceConstraints = eC
	End Sub

	''' <summary>
	''' Adds rows while the scan has a row and the counter has not reached maxRows; each pass adds
	''' the filled buffer, creates a new one and reads the next record. A maxRows of -1 never equals
	''' the counter, so every row is read. With maxRows 2 and five rows, two rows are added and
	''' RcdFound32 stays 1.
	''' </summary>
	Private Sub LoadDataEamaintenanceoccurs(ByVal maxRows As Integer)
		Dim rowCounter As Integer = 0
		If (RcdFound32 <> CShort(0)) Then
			ScanLoadEamaintenanceoccurs()
			While ((RcdFound32 <> CShort(0)) AndAlso (Not (rowCounter = maxRows)))
				rowCounter = rowCounter + 1
				LoadRowEamaintenanceoccurs()
				CreateNewRowEamaintenanceoccurs()
				ScanNextEamaintenanceoccurs()
			End While
		End If
		' At the end of the data RcdFound32 has fallen to 0, so it is set back to 1 when at least
		' one row was added.
		If (rowCounter > 0) Then
			RcdFound32 = CShort(1)
		End If
		ScanEndEamaintenanceoccurs()
		' Leaves the buffer pointing at the last row in the table, which may be a row that was
		' already there before this load.
		If (eaMaintenanceOccursSet.eaMaintenanceOccurs.Count > 0) Then
			roweaMaintenanceOccurs = eaMaintenanceOccursSet.eaMaintenanceOccurs(eaMaintenanceOccursSet.eaMaintenanceOccurs.Count - 1)
		End If
	End Sub

	''' <summary>
	''' Keyed counterpart of LoadChildEamaintenanceoccurs; it uses the buffer row that
	''' FillByMaintenanceOccursID already seeded with the key instead of creating a new one.
	''' </summary>
	Private Sub LoadByMaintenanceOccursID(ByVal startRow As Integer, ByVal maxRows As Integer)
		Dim eC As Boolean = eaMaintenanceOccursSet.EnforceConstraints
		eaMaintenanceOccursSet.eaMaintenanceOccurs.BeginLoadData()
		ScanByMaintenanceOccursID(startRow, maxRows)
		eaMaintenanceOccursSet.eaMaintenanceOccurs.EndLoadData()
		eaMaintenanceOccursSet.EnforceConstraints = eC
		If (eaMaintenanceOccursSet.eaMaintenanceOccurs.Count > 0) Then
			roweaMaintenanceOccurs = eaMaintenanceOccursSet.eaMaintenanceOccurs(eaMaintenanceOccursSet.eaMaintenanceOccurs.Count - 1)
		End If
	End Sub

	Private Sub AddRowEamaintenanceoccurs()
		eaMaintenanceOccursSet.eaMaintenanceOccurs.AddeaMaintenanceOccursRow(roweaMaintenanceOccurs)
	End Sub

	''' <summary>
	''' Raised after each insert, update or delete succeeds, while the transaction is still open.
	''' </summary>
	Public Event eaMaintenanceOccursUpdated As eaMaintenanceOccursUpdateEventHandler

	Private Sub OneaMaintenanceOccursUpdated(ByVal e As eaMaintenanceOccursEventArgs)
		RaiseEvent eaMaintenanceOccursUpdated(Me, e)
	End Sub

	''' <summary>
	''' Raised before each insert, update or delete is sent to the database.
	''' </summary>
	Public Event eaMaintenanceOccursUpdating As eaMaintenanceOccursUpdateEventHandler

	Private Sub OneaMaintenanceOccursUpdating(ByVal e As eaMaintenanceOccursEventArgs)
		RaiseEvent eaMaintenanceOccursUpdating(Me, e)
	End Sub
	''' <summary>
	''' Connection obtained from the current DataStore using daCurrentTransaction; it is replaced at
	''' the start of every data operation.
	''' </summary>
	Private connDefault As Deklarit.Data.ReadWriteConnection

	''' <summary>
	''' Disposes of the DataStore created by InitializeMembers; each data operation ends with this
	''' call, mostly through Finally blocks.
	''' </summary>
	Protected Sub Cleanup()
		dsDefault.Dispose()
	End Sub

	Private dsDefault As Deklarit.Data.DataStore
	Private resourceManager As System.Resources.ResourceManager
	Private resourceManagerTables As System.Resources.ResourceManager

	''' <summary>
	''' Resets per-call state. The Original fields start as new Object instances, which are
	''' placeholders that ReadRow overwrites before any comparison. When no Transaction was set, the
	''' one stored in the thread's named data slot is adopted and kept for later calls on this
	''' instance.
	''' </summary>
	Private Sub Initialize()
		resourceManager = Deklarit.Utils.ResourceManager.Instance
		' Table display names come from the Tables resources of the executing assembly and fill in
		' the not-found, locked, changed and duplicate-key messages.
		resourceManagerTables = New System.Resources.ResourceManager("Tables", System.Reflection.Assembly.GetExecutingAssembly())
		RcdFound32 = 0
		scmdbuf = ""
		recordCount = 0
		_Gxremove = False
		m__MaintenanceOccursDescriptionOriginal = New Object
		m__MaintenanceOccursNoOfDaysOriginal = New Object
		m__MaintenanceOccursNoOfMonthsOriginal = New Object
		m__MaintenanceOccursIsActiveOriginal = New Object
		m__MaintenanceOccursDayOfTheWeekOriginal = New Object
		m__MaintenanceOccursNoOfWeeksOriginal = New Object
		m__MaintenanceOccursUseMonthMethod1Original = New Object
		m__MaintenanceOccursTabSelectedOriginal = New Object
		_Condition = False
		IsModified = CShort(0)
		m_WhereString = ""
		If (Me.Transaction Is Nothing) Then
			Me.Transaction = CType(System.Threading.Thread.GetData(System.Threading.Thread.GetNamedDataSlot(DeklaritTransaction.TransactionSlotName)), System.Data.IDbTransaction)
		End If
	End Sub

	''' <summary>
	''' Thrown by the keyed Fill when no row has the requested key.
	''' </summary>
	<Serializable()> _
	Public Class eaMaintenanceOccursNotFoundException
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
		''' Serialization constructor, which lets the exception be deserialized.
		''' </summary>
		Protected Sub New(ByVal info As Runtime.Serialization.SerializationInfo, ByVal context As Runtime.Serialization.StreamingContext)
			MyBase.New(info, context)
		End Sub
	End Class

	''' <summary>
	''' Thrown when the locked read in the concurrency check reports the row as locked.
	''' </summary>
	<Serializable()> _
	Public Class eaMaintenanceOccursDataLockedException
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

		Protected Sub New(ByVal info As Runtime.Serialization.SerializationInfo, ByVal context As Runtime.Serialization.StreamingContext)
			MyBase.New(info, context)
		End Sub
	End Class

	''' <summary>
	''' Thrown when the database row is missing or differs from the values the data set loaded.
	''' </summary>
	<Serializable()> _
	Public Class eaMaintenanceOccursDataChangedException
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

		Protected Sub New(ByVal info As Runtime.Serialization.SerializationInfo, ByVal context As Runtime.Serialization.StreamingContext)
			MyBase.New(info, context)
		End Sub
	End Class

	''' <summary>
	''' Thrown when a delete is refused because eaMaintenance rows still reference the key.
	''' </summary>
	<Serializable()> _
	Public Class eaMaintenanceInvalidDeleteException
		Inherits InvalidDeleteException

		Public Sub New()
			MyBase.New()
		End Sub

		Public Sub New(ByVal message As String)
			MyBase.New(message)
		End Sub

		Public Sub New(ByVal message As String, ByVal inner As Exception)
			MyBase.New(message, inner)
		End Sub

		Protected Sub New(ByVal info As Runtime.Serialization.SerializationInfo, ByVal context As Runtime.Serialization.StreamingContext)
			MyBase.New(info, context)
		End Sub
	End Class

	''' <summary>
	''' Handler signature shared by the Updating and Updated events.
	''' </summary>
	Public Delegate Sub eaMaintenanceOccursUpdateEventHandler(ByVal sender As Object, ByVal e As eaMaintenanceOccursEventArgs)

End Class
