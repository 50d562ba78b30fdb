' Moves rows of the eaMobileCheckIn table between SQL Server and a typed eaMobileCheckInDataSet
' through the IDataAdapter contract. The Fill variants build a SELECT that is optionally paged or
' filtered by ID. They stream each reader row into the shared roweaMobileCheckIn field and append
' it to the set. Update walks the changed rows inside one transaction and sends each to insert,
' update or delete, after an optimistic concurrency check against the row's original values. Each
' public entry point first calls InitializeMembers, which opens a fresh DataStore and resets
' per-call state, and ends with Cleanup, so the instance fields only carry meaning within a single
' call.
Imports Deklarit.Data
Imports Deklarit.Utils

Public Class eaMobileCheckInDataAdapter
	Implements System.Data.IDataAdapter, IeaMobileCheckInDataAdapter

#Region "declarations"
	''' <summary>
	''' The set being filled or saved; each entry point replaces it with the caller's set after
	''' InitializeMembers has put an empty one here.
	''' </summary>
	Private eaMobileCheckInSet as eaMobileCheckInDataSet
	''' <summary>
	''' Passed to every GetReadWriteConnection call; when the caller leaves it Nothing, Initialize
	''' takes one from a named thread data slot, and it then stays set for later calls on this
	''' instance.
	''' </summary>
	Private daCurrentTransaction as System.Data.IDbTransaction
	''' <summary>
	''' Cursor row shared by every private step: scans write reader values into it, Update points it
	''' at each changed row, and after a load it refers to the last row of the table.
	''' </summary>
	Private roweaMobileCheckIn as eaMobileCheckInDataSet.eaMobileCheckInRow
	''' <summary>
	''' Created only by GetFillParameters; once it exists, Fill(dataSet) loads just the row whose ID
	''' equals the value of parameter 0.
	''' </summary>
	Private fillDataParameters() As System.Data.Common.DbParameter

	''' <summary>
	''' Column order here fixes the reader ordinals 0, 1 and 2 that ScanLoadeaMobileCheckIn and
	''' GetByPrimaryKey read.
	''' </summary>
	Private ReadOnly m_SelectString60 As String = "TM1.[MobileCheckInID], TM1.[MobileCheckInAssetNo], TM1.[MobileCheckInScannedDate]"
	''' <summary>
	''' 1 after a read produced a row, 0 otherwise; FillByMobileCheckInID turns it into its found
	''' flag.
	''' </summary>
	Private RcdFound60 As Int16
	Private IsModified As Int16
	Private recordCount As Integer
	Private scmdbuf As String
	Private m_WhereString As String
	''' <summary>
	''' True while the current row in Update is Deleted, which sends it to Delete instead of
	''' UpdateeaMobileCheckIn.
	''' </summary>
	Private _Gxremove As Boolean

	Private dsDefault As Deklarit.Data.DataStore
	Private messageResourceManager As System.Resources.ResourceManager
	Private resourceManagerTables As System.Resources.ResourceManager

	Private connDefault As Deklarit.Data.ReadWriteConnection

	Private cmeaMobileCheckInSelect1 As Deklarit.Data.ReadWriteCommand
	Private eaMobileCheckInSelect1 As IDataReader

	''' <summary>
	''' Scan command whose HasMoreRows flag ScanNexteaMobileCheckIn overwrites with each Read
	''' result.
	''' </summary>
	Private cmeaMobileCheckInSelect4 As Deklarit.Data.ReadWriteCommand
	Private eaMobileCheckInSelect4 As IDataReader
	''' <summary>
	''' Statement kind of the current row; it goes into the Updating event args and decides whether
	''' the concurrency check queries the database.
	''' </summary>
	Private Gx_mode As StatementType
	Private sMode60 As StatementType

	''' <summary>
	''' Column values as they were loaded, compared with the stored row by
	''' CheckOptimisticConcurrencyeaMobileCheckIn.
	''' </summary>
	Private m__MobileCheckInAssetNoOriginal As Object
	Private m__MobileCheckInScannedDateOriginal As Object
#End Region

	''' <summary>
	''' Must run before any connection use and pairs with Cleanup. The empty set it creates is
	''' replaced by the entry point's set right after.
	''' </summary>
	Private Sub InitializeMembers()
		eaMobileCheckInSet = New eaMobileCheckInDataSet
		Initialize()
		dsDefault = new Deklarit.Data.DataStore(new Deklarit.Data.SqlServer2005Handler(), "System.Data.SqlClient", Configuration.ConnectionString, DeklaritTransaction.TransactionSlotName)
	End Sub

	Public Property Transaction() As System.Data.IDbTransaction
		Get
			Return Me.daCurrentTransaction
		End Get
		Set(ByVal Value As System.Data.IDbTransaction)
			Me.daCurrentTransaction = Value
		End Set
	End Property

	''' <summary>
	''' The setter discards its value, so the getter always reports Passthrough.
	''' </summary>
	Public Property MissingMappingAction() As System.Data.MissingMappingAction Implements System.Data.IDataAdapter.MissingMappingAction
		Get
			Return System.Data.MissingMappingAction.Passthrough
		End Get
		Set(ByVal Value As System.Data.MissingMappingAction)
		End Set
	End Property

	''' <summary>
	''' The setter discards its value, so the getter always reports Ignore.
	''' </summary>
	Public Property MissingSchemaAction() As System.Data.MissingSchemaAction Implements System.Data.IDataAdapter.MissingSchemaAction
		Get
			Return System.Data.MissingSchemaAction.Ignore
		End Get
		Set(ByVal Value As System.Data.MissingSchemaAction)
		End Set
	End Property

	''' <summary>
	''' A new empty collection is built on every read, so mappings a caller adds to it are lost.
	''' </summary>
	Public ReadOnly Property TableMappings() As System.Data.ITableMappingCollection Implements System.Data.IDataAdapter.TableMappings
		Get
			Return New System.Data.Common.DataTableMappingCollection()
		End Get
	End Property

	''' <summary>
	''' No database access: it copies the set's existing tables into an array and ignores
	''' schemaType. For example, a set holding one table yields a one-element array.
	''' </summary>
	Public Overridable Function FillSchema(ByVal dataSet As System.Data.DataSet, ByVal schemaType As System.Data.SchemaType) As System.Data.DataTable() Implements System.Data.IDataAdapter.FillSchema
		Dim tables(dataSet.Tables.Count - 1) As System.Data.DataTable
		dataSet.Tables.CopyTo(tables, 0)
		Return tables
	End Function


	''' <summary>
	''' The key is read from the MobileCheckInID column, converted with CLng and passed to the keyed
	''' Fill; CLng throws on a DBNull value.
	''' </summary>
	Public Overridable Function Fill(ByVal dataSet As eaMobileCheckInDataSet, ByVal dataRecord As System.Data.IDataRecord) As Integer
		Return Fill(dataSet, CLng(dataRecord("MobileCheckInID")))
	End Function

	Public Overridable Function Fill(ByVal dataSet As eaMobileCheckInDataSet, ByVal dataRecord As System.Data.DataRow) As Integer
		Return Fill(dataSet, CLng(dataRecord("MobileCheckInID")))
	End Function

	''' <summary>
	''' Turns a False from FillByMobileCheckInID into an exception whose message is resource "inex"
	''' formatted with the table's resource name; it returns 0 on success.
	''' </summary>
	Public Overridable Function Fill(ByVal dataSet As eaMobileCheckInDataSet, ByVal mobileCheckInID As Long) As Integer Implements IeaMobileCheckInDataAdapter.Fill
		If Not FillByMobileCheckInID(dataSet, mobileCheckInID) Then
			Throw New eaMobileCheckInNotFoundException(System.String.Format(System.Globalization.CultureInfo.InvariantCulture, messageResourceManager.GetString("inex"), resourceManagerTables.GetString("eaMobileCheckIn")))
		End If
		Return 0
	End Function


	''' <summary>
	''' With fill parameters present, the key is parsed from the value's text, so a DBNull value
	''' gives an empty string and Long.Parse throws.
	''' </summary>
	Public Overridable Function Fill(ByVal dataSet As eaMobileCheckInDataSet) As Integer Implements IeaMobileCheckInDataAdapter.Fill
		If (Not fillDataParameters Is Nothing) Then
			Fill(dataSet, Long.Parse(fillDataParameters(0).Value.ToString))
			Return 0
		End If

		Try
			' Inside the Try, so Cleanup disposes the store even when opening or reading fails.
			InitializeMembers()
			connDefault = dsDefault.GetReadWriteConnection(Me.daCurrentTransaction)
			eaMobileCheckInSet = dataSet
			' Start row 0 with maxRows -1 selects the unpaged query with no TOP clause.
			LoadChildeaMobileCheckIn(0, -1)
			' Marks the loaded rows Unchanged so a later Update does not insert them again.
			dataSet.AcceptChanges()
		Finally
			Cleanup()
		End Try
		Return 0   ' call returns OK
	End Function

	''' <summary>
	''' Returns False when no row has this ID; the key-carrying row is then never added to the
	''' table.
	''' </summary>
	Public Overridable Function FillByMobileCheckInID(ByVal dataSet As eaMobileCheckInDataSet, ByVal mobileCheckInID As Long) as Boolean Implements IeaMobileCheckInDataAdapter.FillByMobileCheckInID
		InitializeMembers()
		connDefault = dsDefault.GetReadWriteConnection(Me.daCurrentTransaction)
		eaMobileCheckInSet = dataSet

		' Built detached: it only carries the key into the scan query and receives the result, and
		' LoadDataeaMobileCheckIn adds it to the table once a match is read.
		roweaMobileCheckIn = eaMobileCheckInSet.eaMobileCheckIn.NeweaMobileCheckInRow()
		roweaMobileCheckIn.MobileCheckInID = mobileCheckInID
		Try
			LoadByMobileCheckInID(0, -1)
			dataSet.AcceptChanges()
		Finally
			Cleanup()
		End Try

		' LoadDataeaMobileCheckIn leaves this at 1 once at least one row was added.
		If RcdFound60 = 0 Then
			Return False
		End If
		Return True
	End Function

	''' <summary>
	''' A typed set is filled directly. Any other DataSet is filled through a temporary typed set
	''' that is then merged into it.
	''' </summary>
	Public Overridable Function Fill(ByVal dataSet As System.Data.DataSet) As Integer Implements System.Data.IDataAdapter.Fill, IeaMobileCheckInDataAdapter.Fill
		eaMobileCheckInSet = TryCast(dataSet, eaMobileCheckInDataSet)

		If Not eaMobileCheckInSet Is Nothing Then
			Return Fill(eaMobileCheckInSet)
		Else
			eaMobileCheckInSet = new eaMobileCheckInDataSet
			Fill(eaMobileCheckInSet)
			dataSet.Merge(eaMobileCheckInSet)
			Return 0
		End If
	End Function

	''' <summary>
	''' startRow counts rows to skip in ID order, and maxRows caps how many are loaded. For example,
	''' startRow 20 and maxRows 10 load rows 21 to 30; a negative maxRows loads everything from the
	''' start.
	''' </summary>
	Public Overridable Function FillPage(ByVal dataSet As eaMobileCheckInDataSet, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer Implements IeaMobileCheckInDataAdapter.FillPage
		InitializeMembers()
		connDefault = dsDefault.GetReadWriteConnection(Me.daCurrentTransaction)
		eaMobileCheckInSet = dataSet
		Try
			LoadChildeaMobileCheckIn(startRow, maxRows)
			dataSet.AcceptChanges()
		Finally
			Cleanup()
		End Try
		Return 0 ' call returns OK
	End Function

	Public Overridable Function GetRecordCount() As Integer Implements IeaMobileCheckInDataAdapter.GetRecordCount
		Try
			InitializeMembers()
			Return GetInternalRecordCount()
		Finally
			Cleanup()
		End Try
	End Function

	''' <summary>
	''' Counts with NOLOCK, so rows from uncommitted transactions can be included. A DBNull result
	''' is reported as 0.
	''' </summary>
	Private Function GetInternalRecordCount() As Integer
		connDefault = dsDefault.GetReadWriteConnection(Me.daCurrentTransaction)
		cmeaMobileCheckInSelect1 = connDefault.GetCommand("SELECT COUNT(*) FROM [eaMobileCheckIn] WITH (NOLOCK) ", False)
		eaMobileCheckInSelect1 = cmeaMobileCheckInSelect1.FetchData()
		If eaMobileCheckInSelect1.IsDBNull(0) Then
			recordCount = 0
		Else
			recordCount = eaMobileCheckInSelect1.GetInt32(0)
		End If
		eaMobileCheckInSelect1.Close()
		Return recordCount
	End Function

	''' <summary>
	''' Builds one Int64 parameter named MobileCheckInID through the SqlClient factory and returns
	''' the same array on later calls, so a value the caller sets on it is seen by Fill(dataSet).
	''' </summary>
	Public Overridable Function GetFillParameters() As System.Data.IDataParameter() Implements System.Data.IDataAdapter.GetFillParameters
		If (fillDataParameters Is Nothing) Then
			Dim factory as System.Data.Common.DbProviderFactory = System.Data.Common.DbProviderFactories.GetFactory("System.Data.SqlClient")
			Dim cMobileCheckInID As System.Data.Common.DbParameter = factory.CreateParameter()
			cMobileCheckInID.ParameterName = "MobileCheckInID"
			cMobileCheckInID.DbType = DbType.Int64

			fillDataParameters = New System.Data.Common.DbParameter () {cMobileCheckInID}
		End If
		Return fillDataParameters
	End Function

	''' <summary>
	''' CType throws for a DataSet that is not an eaMobileCheckInDataSet. All writes share one
	''' transaction: any failure rolls every row back and rethrows, and AcceptChanges runs only
	''' after the commit. The return value is always 0, not a row count.
	''' </summary>
	Public Overridable Function Update(ByVal dataSet As System.Data.DataSet) As Integer Implements System.Data.IDataAdapter.Update, IeaMobileCheckInDataAdapter.Update

		Dim typedSet As eaMobileCheckInDataSet = CType(dataSet, eaMobileCheckInDataSet)
		InitializeMembers()
		eaMobileCheckInSet = typedSet
		connDefault = dsDefault.GetReadWriteConnection(Me.daCurrentTransaction)
		if Not eaMobileCheckInSet Is Nothing Then
			Try
				connDefault.BeginTransaction()
				' Deleted rows are still enumerated here; ReadRoweaMobileCheckIn swaps them for a
				' readable copy before they are used.
				For Each currentRow As eaMobileCheckInDataSet.eaMobileCheckInRow In eaMobileCheckInSet.eaMobileCheckIn
					Me.roweaMobileCheckIn = currentRow
					' Rows the helper reports as unchanged are skipped without any SQL.
					If Helpers.IsRowChanged(roweaMobileCheckIn) Then
						ReadRoweaMobileCheckIn()
						If roweaMobileCheckIn.RowState = DataRowState.Added Then
							InserteaMobileCheckIn()
						Else
							If _Gxremove Then
								Delete()
							Else
								UpdateeaMobileCheckIn()
							End If
						End If
					End If
				Next

				connDefault.Commit()
				dataSet.AcceptChanges()
			Catch e as Exception
				connDefault.Rollback()
				Throw e
			Finally
				Cleanup()
			End Try

		Else
			Cleanup()
			Throw new System.ArgumentException(messageResourceManager.GetString("nulldset"))
		End If
		Return 0
	End Function

	Private Sub LoadRoweaMobileCheckIn()
		AddRoweaMobileCheckIn()
	End Sub

	''' <summary>
	''' For an Added row there is no Original version, so its current values stand in as the
	''' originals; the concurrency check skips inserts anyway. For example, a Modified row whose
	''' asset number went from "A1" to "B2" records "A1", which the database must still hold.
	''' </summary>
	Private Sub ReadRoweaMobileCheckIn()
		Gx_mode = Deklarit.Utils.Mode.FromRowState(roweaMobileCheckIn.RowState)
		' Deleted rows are excluded because reading their current version throws.
		If roweaMobileCheckIn.RowState <> System.Data.DataRowState.Deleted Then roweaMobileCheckIn("MobileCheckInScannedDate") = Deklarit.Utils.DateTimeUtil.ResetMillisecondsObject(roweaMobileCheckIn("MobileCheckInScannedDate"))
		If roweaMobileCheckIn.RowState <> System.Data.DataRowState.Added Then
			me.m__MobileCheckInAssetNoOriginal = roweaMobileCheckIn("MobileCheckInAssetNo", System.Data.DataRowVersion.Original)
			me.m__MobileCheckInScannedDateOriginal = roweaMobileCheckIn("MobileCheckInScannedDate", System.Data.DataRowVersion.Original)
		Else
			me.m__MobileCheckInAssetNoOriginal = roweaMobileCheckIn("MobileCheckInAssetNo")
			me.m__MobileCheckInScannedDateOriginal = roweaMobileCheckIn("MobileCheckInScannedDate")
		End If
		_Gxremove = roweaMobileCheckIn.RowState = System.Data.DataRowState.Deleted
		' A Deleted row's values can only be read through a copy of its original version; later
		' steps, including the Delete call in Delete, act on this copy rather than on the table
		' row.
		If _Gxremove Then roweaMobileCheckIn = CType(Deklarit.Utils.DataSetUtil.CloneOriginalDataRow(roweaMobileCheckIn), eaMobileCheckInDataSet.eaMobileCheckInRow)
	End Sub

	''' <summary>
	''' Reads one row by the current row's ID into it and sets RcdFound60; Gx_mode is saved and
	''' restored, so it ends unchanged.
	''' </summary>
	Private Sub GetByPrimaryKey()
		Dim command as Deklarit.Data.ReadWriteCommand
		Dim dataReader as IDataReader

		command = connDefault.GetCommand("SELECT [MobileCheckInID], [MobileCheckInAssetNo], [MobileCheckInScannedDate] FROM [eaMobileCheckIn] WITH (NOLOCK) WHERE [MobileCheckInID] = @MobileCheckInID ", False)
		' The count check keeps the parameter from being added a second time when the returned
		' command already has it.
		If command.IDbCommand.Parameters.Count = 0 Then
			command.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@MobileCheckInID", System.Data.DbType.Int64))
		End If
		command.SetParameter(0, roweaMobileCheckIn("MobileCheckInID"))
		dataReader = command.FetchData()
		If command.HasMoreRows Then
			RcdFound60 = 1
			roweaMobileCheckIn("MobileCheckInID") = dsDefault.Db.GetInt64(dataReader, 0)
			roweaMobileCheckIn("MobileCheckInAssetNo") = dsDefault.Db.GetString(dataReader, 1)
			roweaMobileCheckIn("MobileCheckInScannedDate") = dsDefault.Db.GetDateTime(dataReader, 2)
			sMode60 = Gx_mode
			Gx_mode = StatementType.Select
			Gx_mode = sMode60
		Else
			RcdFound60 = 0
		End If
		dataReader.Close()
	End Sub

	''' <summary>
	''' Skipped for inserts. The row is read WITH (UPDLOCK) inside Update's transaction, so it stays
	''' locked until commit or rollback. A missing row, or a difference in asset number or scanned
	''' date, throws DataChanged. For example, loaded "A1" against stored "C3" aborts the whole
	''' Update.
	''' </summary>
	Private Sub CheckOptimisticConcurrencyeaMobileCheckIn()
		If Gx_mode <> StatementType.Insert Then
			Dim command as Deklarit.Data.ReadWriteCommand
			Dim dataReader as IDataReader
			command = connDefault.GetCommand("SELECT [MobileCheckInID], [MobileCheckInAssetNo], [MobileCheckInScannedDate] FROM [eaMobileCheckIn] WITH (UPDLOCK) WHERE [MobileCheckInID] = @MobileCheckInID ", False)
			If command.IDbCommand.Parameters.Count = 0 Then
				command.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@MobileCheckInID", System.Data.DbType.Int64))
			End If
			command.SetParameter(0, roweaMobileCheckIn("MobileCheckInID"))
			dataReader = command.FetchData()
			' A locked result is reported before any column is read.
			If command.Locked Then
				dataReader.Close()
				Throw New eaMobileCheckInDataLockedException(System.String.Format(System.Globalization.CultureInfo.InvariantCulture, messageResourceManager.GetString("lock"), resourceManagerTables.GetString("eaMobileCheckIn")))
			End If
			If (Not command.HasMoreRows) OrElse (Not Deklarit.Utils.StringUtil.ObjectStringEquals(me.m__MobileCheckInAssetNoOriginal , dsDefault.Db.GetString(dataReader, 1) )) OrElse (Not Deklarit.Utils.DateTimeUtil.ObjectDateTimeEquals(me.m__MobileCheckInScannedDateOriginal , dsDefault.Db.GetDateTime(dataReader, 2) )) Then
				dataReader.Close()
				Throw New eaMobileCheckInDataChangedException(System.String.Format(System.Globalization.CultureInfo.InvariantCulture, messageResourceManager.GetString("waschg"), resourceManagerTables.GetString("eaMobileCheckIn")))
			End If
			dataReader.Close()
		End If
	End Sub

	''' <summary>
	''' The ID column is not sent because the database assigns it. SCOPE_IDENTITY returns a decimal,
	''' which is converted to Int64 and written back into the row so the caller sees the new key.
	''' Updating fires before the INSERT and Updated after it.
	''' </summary>
	Private Sub InserteaMobileCheckIn()
		CheckOptimisticConcurrencyeaMobileCheckIn()
		AfterConfirmeaMobileCheckIn()
		Dim command as Deklarit.Data.ReadWriteCommand
		Dim dataReader as IDataReader
		command = connDefault.GetCommand("INSERT INTO [eaMobileCheckIn] ([MobileCheckInAssetNo], [MobileCheckInScannedDate]) VALUES (@MobileCheckInAssetNo, @MobileCheckInScannedDate); SELECT SCOPE_IDENTITY()", False)
		If command.IDbCommand.Parameters.Count = 0 Then
			command.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@MobileCheckInAssetNo", System.Data.DbType.String, 50))
			command.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@MobileCheckInScannedDate", System.Data.DbType.DateTime))
		End If
		command.ErrorMask = command.ErrorMask Or ErrorMask.SelectIdentity
		command.SetParameter(0, roweaMobileCheckIn("MobileCheckInAssetNo"))
		command.SetParameterDateTimeObject(1, roweaMobileCheckIn("MobileCheckInScannedDate"))
		dataReader = command.FetchData()
		roweaMobileCheckIn.MobileCheckInID = System.Convert.ToInt64(dataReader.GetDecimal(0))
		dataReader.Close()
		OneaMobileCheckInUpdated(New eaMobileCheckInEventArgs(roweaMobileCheckIn, System.Data.StatementType.Insert))
		EndLeveleaMobileCheckIn()
	End Sub

	''' <summary>
	''' The WHERE clause tests only the ID; protection against concurrent edits comes from the
	''' locked comparison just before.
	''' </summary>
	Private Sub UpdateeaMobileCheckIn()
		CheckOptimisticConcurrencyeaMobileCheckIn()
		AfterConfirmeaMobileCheckIn()
		Dim command as Deklarit.Data.ReadWriteCommand
		command = connDefault.GetCommand("UPDATE [eaMobileCheckIn] SET [MobileCheckInAssetNo]=@MobileCheckInAssetNo, [MobileCheckInScannedDate]=@MobileCheckInScannedDate  WHERE [MobileCheckInID] = @MobileCheckInID", False )
		If command.IDbCommand.Parameters.Count = 0 Then
			command.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@MobileCheckInAssetNo", System.Data.DbType.String, 50))
			command.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@MobileCheckInScannedDate", System.Data.DbType.DateTime))
			command.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@MobileCheckInID", System.Data.DbType.Int64))
		End If
		command.SetParameter(0, roweaMobileCheckIn("MobileCheckInAssetNo"))
		command.SetParameterDateTimeObject(1, roweaMobileCheckIn("MobileCheckInScannedDate"))
		command.SetParameter(2, roweaMobileCheckIn("MobileCheckInID"))
		command.ExecuteStmt()
		OneaMobileCheckInUpdated(New eaMobileCheckInEventArgs(roweaMobileCheckIn, System.Data.StatementType.Update))
		EndLeveleaMobileCheckIn()
	End Sub

	''' <summary>
	''' The mode is forced to Delete so the Updating args and the concurrency check treat the row as
	''' a delete. The mode is saved and restored around EndLeveleaMobileCheckIn.
	''' </summary>
	Private Sub Delete()
		Dim command as Deklarit.Data.ReadWriteCommand

		Gx_mode = StatementType.Delete
		CheckOptimisticConcurrencyeaMobileCheckIn()
		AfterConfirmeaMobileCheckIn()

		command = connDefault.GetCommand("DELETE FROM [eaMobileCheckIn]  WHERE [MobileCheckInID] = @MobileCheckInID", False)
		If command.IDbCommand.Parameters.Count = 0 Then command.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@MobileCheckInID", DbType.Int64))
		' Adds the DeleteInexistentRecord flag to the command's error mask before executing.
		command.ErrorMask = command.ErrorMask Or Deklarit.Data.ErrorMask.DeleteInexistentRecord

		command.SetParameter(0, roweaMobileCheckIn("MobileCheckInID"))
		command.ExecuteStmt()

		OneaMobileCheckInUpdated(New eaMobileCheckInEventArgs(roweaMobileCheckIn, StatementType.Delete))

		' Acts on the clone made in ReadRoweaMobileCheckIn, not on the row in the caller's table.
		roweaMobileCheckIn.Delete()
		sMode60 = Gx_mode
		Gx_mode = StatementType.Delete
		EndLeveleaMobileCheckIn()
		Gx_mode = sMode60
	End Sub

	Private Sub EndLeveleaMobileCheckIn()
		IsModified = 0
	End Sub

	''' <summary>
	''' Builds the same three query shapes as ScanStarteaMobileCheckIn, restricted to the ID held in
	''' the current row.
	''' </summary>
	Private Sub ScanByMobileCheckInID(ByVal startRow As Integer, ByVal maxRows As Integer)
		m_WhereString = " WHERE TM1.[MobileCheckInID] = @MobileCheckInID"
		If maxRows >= 0 Then
			If startRow = 0 Then
				' TOP uses maxRows as given, so maxRows 0 returns no rows.
				scmdbuf = "SELECT TOP " & maxRows.ToString() & "  " & m_SelectString60 & "  FROM [eaMobileCheckIn] TM1 WITH (NOLOCK)" &  m_WhereString & " ORDER BY TM1.[MobileCheckInID]"
			Else
				' ROW_NUMBER is 1-based, hence the +1. For example, startRow 20 and maxRows 10
				' give BETWEEN 21 AND 30.
				scmdbuf = " SELECT * FROM ( SELECT  " & m_SelectString60 & ", ROW_NUMBER() OVER " & " ( " & " ORDER BY TM1.[MobileCheckInID] ) AS DK_PAGENUM  " & " FROM [eaMobileCheckIn] TM1 WITH (NOLOCK) " &  m_WhereString & " ) AS DK_PAGE WHERE DK_PAGENUM BETWEEN " & (startRow + 1).ToString() &  " AND " & (startRow + maxRows).ToString()
			End If
		Else
			scmdbuf = "SELECT " & m_SelectString60 & " FROM [eaMobileCheckIn] TM1 WITH (NOLOCK)" &  m_WhereString & " ORDER BY TM1.[MobileCheckInID] "
		End If
		cmeaMobileCheckInSelect4 = connDefault.GetCommand(scmdbuf, False)
		If cmeaMobileCheckInSelect4.IDbCommand.Parameters.Count = 0 Then cmeaMobileCheckInSelect4.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@MobileCheckInID", System.Data.DbType.Int64))
		cmeaMobileCheckInSelect4.SetParameter(0, roweaMobileCheckIn("MobileCheckInID"))
		eaMobileCheckInSelect4 = cmeaMobileCheckInSelect4.FetchData()
		' Reset so that ScanLoadeaMobileCheckIn alone decides whether the first row exists.
		RcdFound60 = 0
		ScanLoadeaMobileCheckIn()
		LoadDataeaMobileCheckIn(maxRows)
	End Sub

	''' <summary>
	''' Unfiltered scan, so the command needs no parameters.
	''' </summary>
	Private Sub ScanStarteaMobileCheckIn(ByVal startRow As Integer, ByVal maxRows As Integer)
		m_WhereString = ""
		If maxRows >= 0 Then
			If startRow = 0 Then
				scmdbuf = "SELECT TOP " & maxRows.ToString() & "  " & m_SelectString60 & "  FROM [eaMobileCheckIn] TM1 WITH (NOLOCK)" &  m_WhereString & " ORDER BY TM1.[MobileCheckInID]"
			Else
				scmdbuf = " SELECT * FROM ( SELECT  " & m_SelectString60 & ", ROW_NUMBER() OVER " & " ( " & " ORDER BY TM1.[MobileCheckInID] ) AS DK_PAGENUM  " & " FROM [eaMobileCheckIn] TM1 WITH (NOLOCK) " &  m_WhereString & " ) AS DK_PAGE WHERE DK_PAGENUM BETWEEN " & (startRow + 1).ToString() &  " AND " & (startRow + maxRows).ToString()
			End If
		Else
			scmdbuf = "SELECT " & m_SelectString60 & " FROM [eaMobileCheckIn] TM1 WITH (NOLOCK)" &  m_WhereString & " ORDER BY TM1.[MobileCheckInID] "
		End If
		cmeaMobileCheckInSelect4 = connDefault.GetCommand(scmdbuf, False)
		eaMobileCheckInSelect4 = cmeaMobileCheckInSelect4.FetchData()
		RcdFound60 = 0
		ScanLoadeaMobileCheckIn()
		LoadDataeaMobileCheckIn(maxRows)
	End Sub

	''' <summary>
	''' Stores the Read result in HasMoreRows, which ScanLoadeaMobileCheckIn tests, and then copies
	''' the new row's columns.
	''' </summary>
	Private Sub ScanNexteaMobileCheckIn()
		cmeaMobileCheckInSelect4.HasMoreRows = eaMobileCheckInSelect4.Read()
		RcdFound60 = 0
		ScanLoadeaMobileCheckIn()
	End Sub

	''' <summary>
	''' Copies columns by ordinal into the current row. When the reader is exhausted, the row is
	''' left untouched and RcdFound60 stays 0.
	''' </summary>
	Private Sub ScanLoadeaMobileCheckIn()
		Gx_mode = StatementType.Select

		If cmeaMobileCheckInSelect4.HasMoreRows Then
			RcdFound60 = 1
			roweaMobileCheckIn("MobileCheckInID") = dsDefault.Db.GetInt64(eaMobileCheckInSelect4, 0)
			roweaMobileCheckIn("MobileCheckInAssetNo") = dsDefault.Db.GetString(eaMobileCheckInSelect4, 1)
			roweaMobileCheckIn("MobileCheckInScannedDate") = dsDefault.Db.GetDateTime(eaMobileCheckInSelect4, 2)
		End If
	End Sub

	Private Sub ScanEndeaMobileCheckIn()
		eaMobileCheckInSelect4.Close()
	End Sub

	''' <summary>
	''' Raised before the SQL statement runs; an exception from a handler propagates into Update's
	''' Catch and rolls the transaction back.
	''' </summary>
	Private Sub AfterConfirmeaMobileCheckIn()
		OneaMobileCheckInUpdating(new eaMobileCheckInEventArgs(roweaMobileCheckIn, Gx_mode ))
	End Sub

	''' <summary>
	''' Created detached; it joins the table only through AddRoweaMobileCheckIn.
	''' </summary>
	Private Sub CreateNewRoweaMobileCheckIn()
		roweaMobileCheckIn = eaMobileCheckInSet.eaMobileCheckIn.NeweaMobileCheckInRow()
	End Sub

	''' <summary>
	''' BeginLoadData and EndLoadData bracket the scan to suspend notifications and constraint
	''' checks while rows are added. EnforceConstraints is saved beforehand and restored afterwards.
	''' </summary>
	Private Sub LoadChildeaMobileCheckIn(ByVal startRow As Integer, ByVal maxRows As Integer)
		CreateNewRoweaMobileCheckIn()
		Dim prevEnforceConstraints As Boolean  = eaMobileCheckInSet.EnforceConstraints()
		eaMobileCheckInSet.eaMobileCheckIn.BeginLoadData()
		ScanStarteaMobileCheckIn(startRow, maxRows)
		eaMobileCheckInSet.eaMobileCheckIn.EndLoadData()
		eaMobileCheckInSet.EnforceConstraints = prevEnforceConstraints
	End Sub

	''' <summary>
	''' Each pass adds the filled row, makes a fresh detached row and reads the next record into it,
	''' so the row left over when the reader ends is never added. For example, maxRows 2 over 5
	''' matching rows adds 2 rows and stops.
	''' </summary>
	Private Sub LoadDataeaMobileCheckIn(ByVal maxRows As Integer)
		Dim loadCount As Integer = 0
		If RcdFound60 <> 0 Then
			ScanLoadeaMobileCheckIn()
			' loadCount starts at 0 and only grows, so with a negative maxRows it never equals
			' maxRows and the loop runs until the reader is exhausted.
			Do While (RcdFound60 <> 0) AndAlso (loadCount <> maxRows)
				loadCount += 1
				LoadRoweaMobileCheckIn()
				CreateNewRoweaMobileCheckIn()
				ScanNexteaMobileCheckIn()
			Loop
		End If
		' When the loop ends because the reader ran out, RcdFound60 is 0, so it is set back to 1
		' to report that rows were added.
		If loadCount > 0 Then
			RcdFound60 = 1
		End If
		ScanEndeaMobileCheckIn()
		' Points the cursor at the last row of the table, which may be a row the caller already
		' had.
		If eaMobileCheckInSet.eaMobileCheckIn.Count > 0 Then roweaMobileCheckIn = eaMobileCheckInSet.eaMobileCheckIn(eaMobileCheckInSet.eaMobileCheckIn.Count - 1)
	End Sub

	''' <summary>
	''' No new row is created here because FillByMobileCheckInID already built the row that carries
	''' the key.
	''' </summary>
	Private Sub LoadByMobileCheckInID(ByVal startRow As Integer, ByVal maxRows As Integer)
		Dim prevEnforceConstraints As Boolean  = eaMobileCheckInSet.EnforceConstraints()
		eaMobileCheckInSet.eaMobileCheckIn.BeginLoadData()
		ScanByMobileCheckInID(startRow, maxRows)
		eaMobileCheckInSet.eaMobileCheckIn.EndLoadData()
		eaMobileCheckInSet.EnforceConstraints = prevEnforceConstraints
		If eaMobileCheckInSet.eaMobileCheckIn.Count > 0 Then roweaMobileCheckIn = eaMobileCheckInSet.eaMobileCheckIn(eaMobileCheckInSet.eaMobileCheckIn.Count - 1)
	End Sub


	Private Sub AddRoweaMobileCheckIn()
		eaMobileCheckInSet.eaMobileCheckIn.AddeaMobileCheckInRow(roweaMobileCheckIn)
	End Sub


	''' <summary>
	''' Setting Row changes only this args object; the adapter keeps working with its own
	''' roweaMobileCheckIn field.
	''' </summary>
	Public Class eaMobileCheckInEventArgs
		Inherits System.EventArgs

		Private m_statementType as StatementType
		Private m_dataRow As eaMobileCheckInDataSet.eaMobileCheckInRow

		Public Sub New(ByVal row As eaMobileCheckInDataSet.eaMobileCheckInRow, ByVal statementType As System.Data.StatementType)
			MyBase.New()
			m_dataRow = row
			m_statementType = statementType
		End Sub

		Public ReadOnly Property StatementType as StatementType
			Get
				Return m_statementType
			End Get
		End Property

		Public Property Row as eaMobileCheckInDataSet.eaMobileCheckInRow
			Get
				Return m_dataRow
			End Get
			Set(ByVal Value As eaMobileCheckInDataSet.eaMobileCheckInRow)
				m_dataRow = Value
			End Set
		End Property
	End Class

	''' <summary>
	''' Raised after each INSERT, UPDATE or DELETE, carrying the row and the statement kind.
	''' </summary>
	Public Event eaMobileCheckInUpdated As eaMobileCheckInUpdateEventHandler
	Public Delegate Sub eaMobileCheckInUpdateEventHandler(ByVal sender As Object, ByVal e As eaMobileCheckInEventArgs)
	Private Sub OneaMobileCheckInUpdated(ByVal e As eaMobileCheckInEventArgs)
		If Not eaMobileCheckInUpdatedEvent Is Nothing Then
			RaiseEvent eaMobileCheckInUpdated(Me, e)
		End If
	End Sub

	''' <summary>
	''' Raised before each write through AfterConfirmeaMobileCheckIn, carrying the current mode.
	''' </summary>
	Public Event eaMobileCheckInUpdating As eaMobileCheckInUpdateEventHandler
	Private Sub OneaMobileCheckInUpdating(ByVal e As eaMobileCheckInEventArgs)
		If Not eaMobileCheckInUpdatingEvent Is Nothing Then
			RaiseEvent eaMobileCheckInUpdating(Me, e)
		End If
	End Sub

	''' <summary>
	''' Disposes the store opened by InitializeMembers; connDefault must not be used again until the
	''' next InitializeMembers.
	''' </summary>
	Protected Sub Cleanup()
		dsDefault.Dispose()
	End Sub

	''' <summary>
	''' The fresh Object placeholders for the originals match no stored value until
	''' ReadRoweaMobileCheckIn sets them.
	''' </summary>
	Private Sub Initialize()
		messageResourceManager = Deklarit.Utils.ResourceManager.Instance
		resourceManagerTables =  new System.Resources.ResourceManager("Tables", System.Reflection.Assembly.GetExecutingAssembly())
		RcdFound60 = 0
		scmdbuf = ""
		recordCount = 0
		_Gxremove = False
		m__MobileCheckInAssetNoOriginal = new Object()
		m__MobileCheckInScannedDateOriginal = new Object()
		IsModified = 0
		m_WhereString = ""
		If Transaction Is Nothing Then Transaction = CType(System.Threading.Thread.GetData(System.Threading.Thread.GetNamedDataSlot(DeklaritTransaction.TransactionSlotName)), System.Data.IDbTransaction)
	End Sub

	''' <summary>
	''' Thrown by the keyed Fill when no row has the requested ID.
	''' </summary>
	<Serializable()> _
	Public Class eaMobileCheckInNotFoundException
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

		Protected Sub New(ByVal info As System.Runtime.Serialization.SerializationInfo, ByVal context As System.Runtime.Serialization.StreamingContext)
			MyBase.New(info, context)
		End Sub
	End Class

	''' <summary>
	''' Thrown by the concurrency check when the locking read reports the row as locked.
	''' </summary>
	<Serializable()> _
	Public Class eaMobileCheckInDataLockedException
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
	''' Thrown by the concurrency check when the stored row is gone or its values differ from those
	''' originally loaded.
	''' </summary>
	<Serializable()> _
	Public Class eaMobileCheckInDataChangedException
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
End Class
