' Reads and writes rows of the SQL Server DiscrepancyStatus table through a typed
' eaDiscrepancyStatusDataSet, using Deklarit DataStore and ReadWriteCommand objects. Each public
' operation follows the same order: InitializeMembers builds a fresh DataStore and resets shared
' state, the working dataset field is pointed at the caller's dataset, the connection is taken for
' the current transaction, and Cleanup disposes the store at the end. Loads go through the Scan
' methods, which build the SELECT text and copy reader columns into the shared
' rowDiscrepancyStatus field, which LoadDataDiscrepancystatus then adds to the table. Update walks
' the changed rows inside one database transaction, checks each against the database under an
' update lock, and raises DiscrepancyStatusUpdating before and DiscrepancyStatusUpdated after each
' statement.
Option Strict Off
Option Explicit On

Public Class eaDiscrepancyStatusDataAdapter
	Implements System.Data.IDataAdapter, IeaDiscrepancyStatusDataAdapter

#Region " IDataAdapter Interface implementation "

	''' <summary>
	''' Working dataset for the current call; it is replaced by InitializeMembers, so every public
	''' method reassigns it to the caller's dataset only after that call.
	''' </summary>
	Private eaDiscrepancyStatusSet As eaDiscrepancyStatusDataSet
	Private daCurrentTransaction As System.Data.IDbTransaction

	''' <summary>
	''' Row being filled or saved: a detached key carrier for lookups, the next row to add during a
	''' scan, or the changed row (or its original-value clone) during Update.
	''' </summary>
	Private rowDiscrepancyStatus As eaDiscrepancyStatusDataSet.DiscrepancyStatusRow

	''' <summary>
	''' When left as Nothing, Initialize fills it from the thread's named transaction slot, and that
	''' value then stays in place for later calls on this instance.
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
	''' The getter always reports Passthrough and the setter discards its value, so this setting
	''' cannot be changed.
	''' </summary>
	Property MissingMappingAction() As System.Data.MissingMappingAction Implements System.Data.IDataAdapter.MissingMappingAction
		Get
			Return System.Data.MissingMappingAction.Passthrough
		End Get
		Set(ByVal Value As System.Data.MissingMappingAction)
		End Set
	End Property

	''' <summary>
	''' Always reports Ignore; assigned values are discarded.
	''' </summary>
	Property MissingSchemaAction() As System.Data.MissingSchemaAction Implements System.Data.IDataAdapter.MissingSchemaAction
		Get
			Return System.Data.MissingSchemaAction.Ignore
		End Get
		Set(ByVal Value As System.Data.MissingSchemaAction)
		End Set
	End Property

	''' <summary>
	''' A new empty collection is built on each read, so mappings added to it are not kept.
	''' </summary>
	ReadOnly Property TableMappings() As System.Data.ITableMappingCollection Implements System.Data.IDataAdapter.TableMappings
		Get
			Return New System.Data.Common.DataTableMappingCollection
		End Get
	End Property

	''' <summary>
	''' Returns the tables already in the dataset without reading the database; schemaType plays no
	''' part. An empty dataset gives an array of length zero.
	''' </summary>
	Public Overridable Function FillSchema(ByVal dataSet As System.Data.DataSet, ByVal schemaType As System.Data.SchemaType) As System.Data.DataTable() Implements System.Data.IDataAdapter.FillSchema
		Dim adt(dataSet.Tables.Count - 1) As DataTable
		dataSet.Tables.CopyTo(adt, 0)
		Return adt
	End Function

#End Region

#Region " Default Data Store "

	Private dsDefault As Deklarit.Data.DataStore

#End Region

	''' <summary>
	''' Takes the key from the record's DiscrepancyStatusID column; a DBNull there fails the
	''' conversion to Long.
	''' </summary>
	Public Overloads Overridable Function Fill(ByVal dataSet As eaDiscrepancyStatusDataSet, ByVal dataRecord As IDataRecord) As Integer
		Return Fill(dataSet, CType(dataRecord("DiscrepancyStatusID"), Long))
	End Function

	Public Overloads Overridable Function Fill(ByVal dataSet As eaDiscrepancyStatusDataSet, ByVal dataRecord As DataRow) As Integer
		Return Fill(dataSet, CType(dataRecord("DiscrepancyStatusID"), Long))
	End Function

	''' <summary>
	''' Loads one row by key and throws DiscrepancyStatusNotFoundException when no row matches; the
	''' return value is always 0.
	''' </summary>
	Public Overloads Overridable Function Fill(ByVal dataSet As eaDiscrepancyStatusDataSet, ByVal discrepancyStatusID As Long) As Integer Implements IeaDiscrepancyStatusDataAdapter.Fill
		If Not FillByDiscrepancyStatusID(dataSet, discrepancyStatusID) Then
			Throw New DiscrepancyStatusNotFoundException(System.String.Format(System.Globalization.CultureInfo.InvariantCulture, resourceManager.GetString("inex"), resourceManagerTables.GetString("DiscrepancyStatus")))
		End If
		Return 0
	End Function

	''' <summary>
	''' With parameters obtained from GetFillParameters, the first parameter's Value is parsed as a
	''' 64-bit key and the single-row Fill is used, so that Value must hold a number. Without them,
	''' every row is loaded in key order, since maxRows of -1 means no limit.
	''' </summary>
	Public Overloads Overridable Function Fill(ByVal dataSet As eaDiscrepancyStatusDataSet) As Integer Implements IeaDiscrepancyStatusDataAdapter.Fill
		If Not fillDataParameters Is Nothing Then
			Fill(dataSet, System.Int64.Parse(fillDataParameters(0).Value.ToString()))
		Else
			Try
				InitializeMembers()
				connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)

				eaDiscrepancyStatusSet = dataSet

				Me.LoadChildDiscrepancystatus(0, -1)
				dataSet.AcceptChanges()
			Finally
				Cleanup()
			End Try
		End If
		Return 0
	End Function

	''' <summary>
	''' InitializeMembers must run before the dataset is assigned, because it overwrites the working
	''' dataset field.
	''' </summary>
	Public Overloads Overridable Function FillByDiscrepancyStatusID(ByVal dataSet As eaDiscrepancyStatusDataSet, ByVal discrepancyStatusID As Long) As Boolean Implements IeaDiscrepancyStatusDataAdapter.FillByDiscrepancyStatusID
		InitializeMembers()
		connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)

		eaDiscrepancyStatusSet = dataSet


		' The new row is never added to the table here; it only carries the key that
		' ScanByDiscrepancyStatusID binds to its parameter.
		rowDiscrepancyStatus = eaDiscrepancyStatusSet.DiscrepancyStatus.NewDiscrepancyStatusRow()
		rowDiscrepancyStatus.DiscrepancyStatusID = discrepancyStatusID

		Try
			Me.LoadByDiscrepancyStatusID(0, -1)
			dataSet.AcceptChanges()
		Finally
			Cleanup()
		End Try
		' RcdFound42 is left at 1 by LoadDataDiscrepancystatus whenever at least one row was
		' loaded, so this reports whether the key exists.
		If RcdFound42 = 0 Then
			Return False
		Else
			Return True
		End If
	End Function

	''' <summary>
	''' A typed dataset is filled directly; any other DataSet receives the rows by Merge from a
	''' temporary typed dataset, and that path returns 0.
	''' </summary>
	Public Overridable Overloads Function Fill(ByVal dataSet As DataSet) As Integer Implements System.Data.IDataAdapter.Fill, IeaDiscrepancyStatusDataAdapter.Fill
		eaDiscrepancyStatusSet = TryCast(dataSet, eaDiscrepancyStatusDataSet)
		If Not eaDiscrepancyStatusSet Is Nothing Then
			Return Fill(eaDiscrepancyStatusSet)
		Else
			eaDiscrepancyStatusSet = New eaDiscrepancyStatusDataSet()
			Fill(eaDiscrepancyStatusSet)
			dataSet.Merge(eaDiscrepancyStatusSet)
			Return 0
		End If
	End Function

	''' <summary>
	''' Rows are numbered from zero in key order. For example, startRow 20 and maxRows 10 loads rows
	''' 21 to 30 of the ROW_NUMBER sequence; startRow 0 uses a TOP query; a negative maxRows loads
	''' everything.
	''' </summary>
	Public Overridable Function FillPage(ByVal dataSet As eaDiscrepancyStatusDataSet, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer Implements IeaDiscrepancyStatusDataAdapter.FillPage
		InitializeMembers()
		connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)
		eaDiscrepancyStatusSet = dataSet
		Try
			LoadChildDiscrepancystatus(startRow, maxRows)
			dataSet.AcceptChanges()
		Finally
			Cleanup()
		End Try
		Return 0
	End Function

	''' <summary>
	''' Counts every row in the table, without any filter, and disposes the store afterwards.
	''' </summary>
	Public Overridable Function GetRecordCount() As Integer Implements IeaDiscrepancyStatusDataAdapter.GetRecordCount
		Dim getRecordCntRetVal As Integer

		Try
			InitializeMembers()
			getRecordCntRetVal = GetInternalRecordCount()
		Finally
			Cleanup()
		End Try

		Return getRecordCntRetVal
	End Function

	Private Function GetInternalRecordCount() As Integer
		connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)
		cmDiscrepancyStatusSelect1 = connDefault.GetCommand("SELECT COUNT(*) FROM [DiscrepancyStatus] WITH (NOLOCK) ", False)
		DiscrepancyStatusSelect1 = cmDiscrepancyStatusSelect1.FetchData()
		' A DBNull count is treated as 0.
		If DiscrepancyStatusSelect1.IsDBNull(0) Then
			recordCount = 0
		Else
			recordCount = DiscrepancyStatusSelect1.GetInt32(0)
		End If

		DiscrepancyStatusSelect1.Close()

		Return recordCount
	End Function

	Private recordCount As Integer
	Private scmdbuf As String

	Private cmDiscrepancyStatusSelect1 As Deklarit.Data.ReadWriteCommand
	Private DiscrepancyStatusSelect1 As IDataReader

	Private cmDiscrepancyStatusSelect4 As Deklarit.Data.ReadWriteCommand
	Private DiscrepancyStatusSelect4 As IDataReader

#Region " Fill Parameters "

	Private fillDataParameters() As System.Data.Common.DbParameter

	''' <summary>
	''' The parameter is built once, through the SqlClient provider factory, and the same array is
	''' returned on every call, so a Value set on it by the caller is what the parameterless Fill
	''' reads later.
	''' </summary>
	Public Overridable Function GetFillParameters() As IDataParameter() Implements System.Data.IDataAdapter.GetFillParameters
		If fillDataParameters Is Nothing Then
			Dim factory As System.Data.Common.DbProviderFactory = System.Data.Common.DbProviderFactories.GetFactory("System.Data.SqlClient")
			Dim parameter As System.Data.Common.DbParameter

			parameter = factory.CreateParameter()
			parameter.ParameterName = "DiscrepancyStatusID"
			parameter.DbType = DbType.Int64

			fillDataParameters = New System.Data.Common.DbParameter() {parameter}
		End If

		Return fillDataParameters
	End Function

#End Region


#Region " Update methods "

	''' <summary>
	''' Statement kind of the row being handled; the concurrency check is skipped when it is Insert,
	''' and it is passed as the statement type of the Updating event.
	''' </summary>
	Private Gx_mode As System.Data.StatementType

	''' <summary>
	''' The whole batch runs in one transaction: any exception from a statement, a concurrency check
	''' or an event handler rolls back every row saved so far and is thrown again. A non-typed
	''' DataSet fails the CType cast before the transaction starts, while Nothing gives an
	''' ArgumentException.
	''' </summary>
	Public Overridable Function Update(ByVal dataSet As System.Data.DataSet) As Integer Implements System.Data.IDataAdapter.Update, IeaDiscrepancyStatusDataAdapter.Update
		InitializeMembers()
		eaDiscrepancyStatusSet = CType(dataSet, eaDiscrepancyStatusDataSet)
		connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)
		If Not eaDiscrepancyStatusSet Is Nothing Then

			Try
				connDefault.BeginTransaction()
				' The loop variable is the shared rowDiscrepancyStatus field, so the insert,
				' update and delete helpers work on it without parameters.
				For Each rowDiscrepancyStatus In eaDiscrepancyStatusSet.DiscrepancyStatus
					If Deklarit.Data.Helpers.IsRowChanged(rowDiscrepancyStatus) Then
						ReadRowDiscrepancystatus()
						' Added rows are inserted, Deleted rows (flagged by
						' ReadRowDiscrepancystatus) are deleted, and other changed rows are
						' updated.
						If rowDiscrepancyStatus.RowState = System.Data.DataRowState.Added Then
							InsertDiscrepancystatus()
						ElseIf _Gxremove Then
							Delete()
						Else
							UpdateDiscrepancystatus()

						End If
					End If
				Next
				connDefault.Commit()
				' AcceptChanges runs only after a successful commit, so a failed save leaves the
				' row states in place for another attempt.
				dataSet.AcceptChanges()

			Catch ex As System.Exception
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

	Private Sub LoadRowDiscrepancystatus()
		AddRowDiscrepancystatus()
	End Sub

	Private IsModified As Short

	Private _Gxremove As Boolean

	''' <summary>
	''' Records the statement mode and the description as last read from the database, which the
	''' optimistic concurrency check compares against.
	''' </summary>
	Private Sub ReadRowDiscrepancystatus()
		Gx_mode = Deklarit.Utils.Mode.FromRowState(rowDiscrepancyStatus.RowState)
		If rowDiscrepancyStatus.RowState <> System.Data.DataRowState.Added Then
			' Non-added rows supply their Original version, the value this caller saw before
			' editing.
			m__DiscrepancyStatusDescriptionOriginal = rowDiscrepancyStatus.Item("DiscrepancyStatusDescription", System.Data.DataRowVersion.Original)
		Else
			m__DiscrepancyStatusDescriptionOriginal = rowDiscrepancyStatus.Item("DiscrepancyStatusDescription")
		End If

		_Gxremove = (rowDiscrepancyStatus.RowState = System.Data.DataRowState.Deleted)
		' A deleted DataRow's current values cannot be read, so the row is swapped for a clone of
		' its original values, which keeps the key available for the DELETE.
		If _Gxremove Then
			rowDiscrepancyStatus = CType((Deklarit.Utils.DataSetUtil.CloneOriginalDataRow(rowDiscrepancyStatus)), eaDiscrepancyStatusDataSet.DiscrepancyStatusRow)
		End If
	End Sub

	''' <summary>
	''' Reloads the current row's columns by key and sets RcdFound42 to 1 or 0 depending on whether
	''' the key exists.
	''' </summary>
	Private Sub GetByPrimaryKey()
		Dim cmDiscrepancyStatusSelect As Deklarit.Data.ReadWriteCommand
		Dim DiscrepancyStatusSelect As IDataReader

		cmDiscrepancyStatusSelect = connDefault.GetCommand("SELECT [DiscrepancyStatusID], [DiscrepancyStatusDescription] FROM [DiscrepancyStatus] WITH (NOLOCK) WHERE [DiscrepancyStatusID] = @DiscrepancyStatusID ", False)
		If cmDiscrepancyStatusSelect.IDbCommand.Parameters.Count = 0 Then
			cmDiscrepancyStatusSelect.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@DiscrepancyStatusID", System.Data.DbType.Int64))
		End If
		cmDiscrepancyStatusSelect.SetParameter(0, rowDiscrepancyStatus("DiscrepancyStatusID"))

		DiscrepancyStatusSelect = cmDiscrepancyStatusSelect.FetchData()

		If cmDiscrepancyStatusSelect.HasMoreRows Then
			RcdFound42 = 1
			rowDiscrepancyStatus("DiscrepancyStatusID") = dsDefault.Db.GetInt64(DiscrepancyStatusSelect, 0)
			rowDiscrepancyStatus("DiscrepancyStatusDescription") = dsDefault.Db.GetString(DiscrepancyStatusSelect, 1)
			sMode42 = Gx_mode
			Gx_mode = System.Data.StatementType.Select
			Gx_mode = sMode42
		Else
			RcdFound42 = 0
		End If
		DiscrepancyStatusSelect.Close()

	End Sub

	Private sMode42 As System.Data.StatementType

	Private m__DiscrepancyStatusDescriptionOriginal As Object

	''' <summary>
	''' Rereads the row under UPDLOCK inside the open transaction, so it stays locked until commit.
	''' Only the description is compared: if this caller loaded "Open" and the database now holds
	''' "Closed", DiscrepancyStatusDataChangedException is thrown; a missing row is treated the same
	''' way.
	''' </summary>
	Private Sub CheckOptimisticConcurrencyDiscrepancystatus()
		Dim cmDiscrepancyStatusSelect2 As Deklarit.Data.ReadWriteCommand
		Dim DiscrepancyStatusSelect2 As IDataReader

		If Gx_mode <> System.Data.StatementType.Insert Then
			cmDiscrepancyStatusSelect2 = connDefault.GetCommand("SELECT [DiscrepancyStatusID], [DiscrepancyStatusDescription] FROM [DiscrepancyStatus] WITH (UPDLOCK) WHERE [DiscrepancyStatusID] = @DiscrepancyStatusID ", False)
			If cmDiscrepancyStatusSelect2.IDbCommand.Parameters.Count = 0 Then
				cmDiscrepancyStatusSelect2.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@DiscrepancyStatusID", System.Data.DbType.Int64))
			End If
			cmDiscrepancyStatusSelect2.SetParameter(0, rowDiscrepancyStatus("DiscrepancyStatusID"))
			DiscrepancyStatusSelect2 = cmDiscrepancyStatusSelect2.FetchData()

			' A lock held elsewhere is reported as DiscrepancyStatusDataLockedException; the
			' reader is closed before each throw.
			If cmDiscrepancyStatusSelect2.Locked Then
				DiscrepancyStatusSelect2.Close()
				Throw New DiscrepancyStatusDataLockedException(System.String.Format(System.Globalization.CultureInfo.InvariantCulture, resourceManager.GetString("lock"), resourceManagerTables.GetString("DiscrepancyStatus")))
			End If

			If cmDiscrepancyStatusSelect2.HasMoreRows = False OrElse (Not Deklarit.Utils.StringUtil.ObjectStringEquals(m__DiscrepancyStatusDescriptionOriginal, dsDefault.Db.GetString(DiscrepancyStatusSelect2, 1))) Then
				DiscrepancyStatusSelect2.Close()
				Throw New DiscrepancyStatusDataChangedException(System.String.Format(System.Globalization.CultureInfo.InvariantCulture, resourceManager.GetString("waschg"), resourceManagerTables.GetString("DiscrepancyStatus")))
			End If
			DiscrepancyStatusSelect2.Close()
		End If
	End Sub

	''' <summary>
	''' Order: Updating event, INSERT, identity read-back, Updated event. The database assigns the
	''' key, so the row's DiscrepancyStatusID is overwritten with the generated value.
	''' </summary>
	Private Sub InsertDiscrepancystatus()
		CheckOptimisticConcurrencyDiscrepancystatus()
		AfterConfirmDiscrepancystatus()
		Dim cmDiscrepancyStatusInsert As Deklarit.Data.ReadWriteCommand
		cmDiscrepancyStatusInsert = connDefault.GetCommand("INSERT INTO [DiscrepancyStatus] ([DiscrepancyStatusDescription]) VALUES (@DiscrepancyStatusDescription); SELECT SCOPE_IDENTITY()", False)
		If cmDiscrepancyStatusInsert.IDbCommand.Parameters.Count = 0 Then
			cmDiscrepancyStatusInsert.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@DiscrepancyStatusDescription", System.Data.DbType.String, 50))
		End If
		' Adding STMT_DUPLICATE_KEY lets the command report a duplicate key through DupKey, which
		' is then raised as a ConstraintException.
		cmDiscrepancyStatusInsert.ErrorMask = cmDiscrepancyStatusInsert.ErrorMask Or Deklarit.Data.ErrorMask.STMT_DUPLICATE_KEY
		cmDiscrepancyStatusInsert.SetParameter(0, rowDiscrepancyStatus("DiscrepancyStatusDescription"))
		Dim dr As IDataReader = cmDiscrepancyStatusInsert.FetchData
		If cmDiscrepancyStatusInsert.DupKey Then
			dr.Close()
			Throw New System.Data.ConstraintException(System.String.Format(System.Globalization.CultureInfo.InvariantCulture, "Duplicate key in {0}", resourceManagerTables.GetString("DiscrepancyStatus")))
		End If
		' SCOPE_IDENTITY returns a decimal value, hence GetDecimal followed by conversion to Long.
		rowDiscrepancyStatus.DiscrepancyStatusID = Convert.ToInt64(dr.GetDecimal(0))
		dr.Close()


		OnDiscrepancyStatusUpdated(New DiscrepancyStatusEventArgs(rowDiscrepancyStatus, System.Data.StatementType.Insert))
		EndLevelDiscrepancystatus()
	End Sub

	''' <summary>
	''' Parameters are added only when the command has none, and their positions match the
	''' placeholders: description first, key second.
	''' </summary>
	Private Sub UpdateDiscrepancystatus()
		CheckOptimisticConcurrencyDiscrepancystatus()
		AfterConfirmDiscrepancystatus()
		Dim cmDiscrepancyStatusUpdate As Deklarit.Data.ReadWriteCommand
		cmDiscrepancyStatusUpdate = connDefault.GetCommand("UPDATE [DiscrepancyStatus] SET [DiscrepancyStatusDescription]=@DiscrepancyStatusDescription  WHERE [DiscrepancyStatusID] = @DiscrepancyStatusID", False)
		If cmDiscrepancyStatusUpdate.IDbCommand.Parameters.Count = 0 Then
			cmDiscrepancyStatusUpdate.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@DiscrepancyStatusDescription", System.Data.DbType.String, 50))
			cmDiscrepancyStatusUpdate.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@DiscrepancyStatusID", System.Data.DbType.Int64))
		End If
		cmDiscrepancyStatusUpdate.SetParameter(0, rowDiscrepancyStatus("DiscrepancyStatusDescription"))
		cmDiscrepancyStatusUpdate.SetParameter(1, rowDiscrepancyStatus("DiscrepancyStatusID"))
		cmDiscrepancyStatusUpdate.ExecuteStmt()
		OnDiscrepancyStatusUpdated(New DiscrepancyStatusEventArgs(rowDiscrepancyStatus, System.Data.StatementType.Update))
		EndLevelDiscrepancystatus()
	End Sub

	''' <summary>
	''' The mode is forced to Delete so the concurrency check runs and the Updating event reports a
	''' delete.
	''' </summary>
	Private Sub Delete()
		Gx_mode = System.Data.StatementType.Delete

		CheckOptimisticConcurrencyDiscrepancystatus()
		AfterConfirmDiscrepancystatus()

		Dim cmDiscrepancyStatusDelete As Deklarit.Data.ReadWriteCommand

		cmDiscrepancyStatusDelete = connDefault.GetCommand("DELETE FROM [DiscrepancyStatus]  WHERE [DiscrepancyStatusID] = @DiscrepancyStatusID", False)
		If cmDiscrepancyStatusDelete.IDbCommand.Parameters.Count = 0 Then
			cmDiscrepancyStatusDelete.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@DiscrepancyStatusID", System.Data.DbType.Int64))
		End If
		' STMT_FK lets a foreign-key failure surface through ForeignKeyError, which
		' CheckDeleteErrorsDiscrepancystatus turns into a named exception.
		cmDiscrepancyStatusDelete.ErrorMask = cmDiscrepancyStatusDelete.ErrorMask Or Deklarit.Data.ErrorMask.STMT_FK
		cmDiscrepancyStatusDelete.SetParameter(0, rowDiscrepancyStatus("DiscrepancyStatusID"))
		cmDiscrepancyStatusDelete.ExecuteStmt()
		If cmDiscrepancyStatusDelete.ForeignKeyError Then
			CheckDeleteErrorsDiscrepancystatus()
		End If

		OnDiscrepancyStatusUpdated(New DiscrepancyStatusEventArgs(rowDiscrepancyStatus, System.Data.StatementType.Delete))
		' This acts on the original-value clone set up by ReadRowDiscrepancystatus.
		rowDiscrepancyStatus.Delete()
		sMode42 = Gx_mode
		Gx_mode = System.Data.StatementType.Delete
		EndLevelDiscrepancystatus()
		Gx_mode = sMode42

	End Sub

	''' <summary>
	''' Looks for any eaDiscrepancy row that still refers to this status and throws
	''' eaDiscrepancyInvalidDeleteException when one is found.
	''' </summary>
	Private Sub CheckDeleteErrorsDiscrepancystatus()
		Dim cmDiscrepancyStatusSelect3 As Deklarit.Data.ReadWriteCommand
		Dim DiscrepancyStatusSelect3 As IDataReader

		cmDiscrepancyStatusSelect3 = connDefault.GetCommand("SELECT TOP 1 [DiscrepancyID] FROM [eaDiscrepancy] WITH (NOLOCK) WHERE [DiscrepancyStatusID] = @DiscrepancyStatusID ", False)
		If cmDiscrepancyStatusSelect3.IDbCommand.Parameters.Count = 0 Then
			cmDiscrepancyStatusSelect3.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@DiscrepancyStatusID", System.Data.DbType.Int64))
		End If
		cmDiscrepancyStatusSelect3.SetParameter(0, rowDiscrepancyStatus("DiscrepancyStatusID"))
		DiscrepancyStatusSelect3 = cmDiscrepancyStatusSelect3.FetchData()

		If cmDiscrepancyStatusSelect3.HasMoreRows Then
			DiscrepancyStatusSelect3.Close()
			Throw New eaDiscrepancyInvalidDeleteException(System.String.Format(resourceManager.GetString("del"), "eaDiscrepancy"))
		End If
		DiscrepancyStatusSelect3.Close()
	End Sub

	Private Sub EndLevelDiscrepancystatus()
		IsModified = 0
	End Sub
#End Region

	Private m_WhereString As String

	''' <summary>
	''' Builds the same three query shapes as ScanStartDiscrepancystatus, filtered to the key held
	''' in rowDiscrepancyStatus, then copies the first result and loads the rest.
	''' </summary>
	Private Sub ScanByDiscrepancyStatusID(ByVal startRow As Integer, ByVal maxRows As Integer)

		m_WhereString = " WHERE TM1.[DiscrepancyStatusID] = @DiscrepancyStatusID"
		' A negative maxRows selects every match; zero or more chooses TOP when starting at row 0,
		' otherwise a ROW_NUMBER window from startRow+1 to startRow+maxRows.
		If maxRows >= 0 Then
			If startRow = 0 Then
				scmdbuf = "SELECT TOP " & (maxRows).ToString() & "  " & m_SelectString42 & "  FROM [DiscrepancyStatus] TM1 WITH (NOLOCK)" & m_WhereString & " ORDER BY TM1.[DiscrepancyStatusID]"
			Else
				scmdbuf = " SELECT * FROM ( SELECT  " & m_SelectString42 & ", ROW_NUMBER() OVER  (  ORDER BY TM1.[DiscrepancyStatusID] ) AS DK_PAGENUM   FROM [DiscrepancyStatus] TM1 WITH (NOLOCK) " & m_WhereString & " ) AS DK_PAGE WHERE DK_PAGENUM BETWEEN " & (startRow + 1).ToString() & " AND " & (startRow + maxRows).ToString()

			End If
		Else
			scmdbuf = "SELECT " & m_SelectString42 & " FROM [DiscrepancyStatus] TM1 WITH (NOLOCK)" & m_WhereString & " ORDER BY TM1.[DiscrepancyStatusID] "

		End If
		cmDiscrepancyStatusSelect4 = connDefault.GetCommand(scmdbuf, False)
		If cmDiscrepancyStatusSelect4.IDbCommand.Parameters.Count = 0 Then
			cmDiscrepancyStatusSelect4.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@DiscrepancyStatusID", System.Data.DbType.Int64))
		End If
		cmDiscrepancyStatusSelect4.SetParameter(0, rowDiscrepancyStatus("DiscrepancyStatusID"))
		DiscrepancyStatusSelect4 = cmDiscrepancyStatusSelect4.FetchData()
		RcdFound42 = 0
		ScanLoadDiscrepancystatus()
		LoadDataDiscrepancystatus(maxRows)

	End Sub

	''' <summary>
	''' Same paging rules as the keyed scan but with no WHERE clause, so it reads the whole table in
	''' key order.
	''' </summary>
	Private Sub ScanStartDiscrepancystatus(ByVal startRow As Integer, ByVal maxRows As Integer)
		m_WhereString = ""

		If maxRows >= 0 Then
			If startRow = 0 Then
				scmdbuf = "SELECT TOP " & (maxRows).ToString() & "  " & m_SelectString42 & "  FROM [DiscrepancyStatus] TM1 WITH (NOLOCK)" & m_WhereString & " ORDER BY TM1.[DiscrepancyStatusID]"
			Else
				scmdbuf = " SELECT * FROM ( SELECT  " & m_SelectString42 & ", ROW_NUMBER() OVER  (  ORDER BY TM1.[DiscrepancyStatusID] ) AS DK_PAGENUM   FROM [DiscrepancyStatus] TM1 WITH (NOLOCK) " & m_WhereString & " ) AS DK_PAGE WHERE DK_PAGENUM BETWEEN " & (startRow + 1).ToString() & " AND " & (startRow + maxRows).ToString()

			End If
		Else
			scmdbuf = "SELECT " & m_SelectString42 & " FROM [DiscrepancyStatus] TM1 WITH (NOLOCK)" & m_WhereString & " ORDER BY TM1.[DiscrepancyStatusID] "

		End If
		cmDiscrepancyStatusSelect4 = connDefault.GetCommand(scmdbuf, False)
		DiscrepancyStatusSelect4 = cmDiscrepancyStatusSelect4.FetchData()
		RcdFound42 = 0
		ScanLoadDiscrepancystatus()
		LoadDataDiscrepancystatus(maxRows)
	End Sub

	''' <summary>
	''' Advances the reader and copies the next row, leaving RcdFound42 at 0 once the reader is
	''' exhausted.
	''' </summary>
	Private Sub ScanNextDiscrepancystatus()
		cmDiscrepancyStatusSelect4.HasMoreRows = DiscrepancyStatusSelect4.Read
		RcdFound42 = 0
		ScanLoadDiscrepancystatus()
	End Sub

	''' <summary>
	''' Column ordinals 0 and 1 depend on the column order in m_SelectString42.
	''' </summary>
	Private Sub ScanLoadDiscrepancystatus()
		Gx_mode = System.Data.StatementType.Select
		If cmDiscrepancyStatusSelect4.HasMoreRows Then
			RcdFound42 = 1
			rowDiscrepancyStatus("DiscrepancyStatusID") = dsDefault.Db.GetInt64(DiscrepancyStatusSelect4, 0)
			rowDiscrepancyStatus("DiscrepancyStatusDescription") = dsDefault.Db.GetString(DiscrepancyStatusSelect4, 1)
		End If
	End Sub

	Private Sub ScanEndDiscrepancystatus()
		DiscrepancyStatusSelect4.Close()
	End Sub

	Private Sub AfterConfirmDiscrepancystatus()
		OnDiscrepancyStatusUpdating(New DiscrepancyStatusEventArgs(rowDiscrepancyStatus, Gx_mode))
	End Sub

	Private Sub CreateNewRowDiscrepancystatus()
		rowDiscrepancyStatus = eaDiscrepancyStatusSet.DiscrepancyStatus.NewDiscrepancyStatusRow()
	End Sub

	''' <summary>
	''' A fresh row is created first because the scan writes the first result into
	''' rowDiscrepancyStatus. BeginLoadData suspends constraint checking during the load, and the
	''' earlier EnforceConstraints value is put back afterwards.
	''' </summary>
	Private Sub LoadChildDiscrepancystatus(ByVal startRow As Integer, ByVal maxRows As Integer)
		Me.CreateNewRowDiscrepancystatus()

		Dim enforce As Boolean = eaDiscrepancyStatusSet.EnforceConstraints
		eaDiscrepancyStatusSet.DiscrepancyStatus.BeginLoadData()
		Me.ScanStartDiscrepancystatus(startRow, maxRows)
		eaDiscrepancyStatusSet.DiscrepancyStatus.EndLoadData()
		eaDiscrepancyStatusSet.EnforceConstraints = enforce
	End Sub

	''' <summary>
	''' Adds the current row, creates the next one, then advances, until the reader ends or numRows
	''' reaches maxRows; with maxRows -1 the count never matches, so there is no limit. For example,
	''' three matching rows: after the third add, ScanNext finds no row and sets RcdFound42 to 0,
	''' the loop ends with numRows 3, and RcdFound42 is set back to 1.
	''' </summary>
	Private Sub LoadDataDiscrepancystatus(ByVal maxRows As Integer)
		Dim numRows As Integer = 0
		If Not (RcdFound42 = 0) Then
			ScanLoadDiscrepancystatus()
			Do While ((Not (RcdFound42 = 0)) AndAlso (Not (numRows = maxRows)))

				numRows = numRows + 1
				Me.LoadRowDiscrepancystatus()
				Me.CreateNewRowDiscrepancystatus()
				ScanNextDiscrepancystatus()
			Loop
		End If
		If numRows > 0 Then
			RcdFound42 = 1
		End If

		ScanEndDiscrepancystatus()
		' Leaves the shared row pointing at the last loaded row, so later steps see a row that is
		' in the table rather than the unused empty one.
		If eaDiscrepancyStatusSet.DiscrepancyStatus.Count > 0 Then
			rowDiscrepancyStatus = eaDiscrepancyStatusSet.DiscrepancyStatus(eaDiscrepancyStatusSet.DiscrepancyStatus.Count - 1)
		End If
	End Sub

	Private Sub LoadByDiscrepancyStatusID(ByVal startRow As Integer, ByVal maxRows As Integer)

		Dim enforce As Boolean = eaDiscrepancyStatusSet.EnforceConstraints
		eaDiscrepancyStatusSet.DiscrepancyStatus.BeginLoadData()
		Me.ScanByDiscrepancyStatusID(startRow, maxRows)
		eaDiscrepancyStatusSet.DiscrepancyStatus.EndLoadData()
		eaDiscrepancyStatusSet.EnforceConstraints = enforce

		If eaDiscrepancyStatusSet.DiscrepancyStatus.Count > 0 Then
			rowDiscrepancyStatus = eaDiscrepancyStatusSet.DiscrepancyStatus(eaDiscrepancyStatusSet.DiscrepancyStatus.Count - 1)
		End If
	End Sub

	Private Sub AddRowDiscrepancystatus()
		eaDiscrepancyStatusSet.DiscrepancyStatus.AddDiscrepancyStatusRow(rowDiscrepancyStatus)
	End Sub

	''' <summary>
	''' Event data for both the Updating and Updated events: the row affected and whether it is an
	''' insert, update or delete.
	''' </summary>
	Public Class DiscrepancyStatusEventArgs
		Inherits System.EventArgs
		Private m_statementType As System.Data.StatementType
		Private m_dataRow As eaDiscrepancyStatusDataSet.DiscrepancyStatusRow

		Public Sub New(ByVal row As eaDiscrepancyStatusDataSet.DiscrepancyStatusRow, ByVal statementType As System.Data.StatementType)
			m_dataRow = row
			m_statementType = statementType
		End Sub

		Public ReadOnly Property StatementType() As System.Data.StatementType
			Get
				Return m_statementType
			End Get
		End Property

		Public Property Row() As eaDiscrepancyStatusDataSet.DiscrepancyStatusRow
			Get
				Return m_dataRow
			End Get
			Set(ByVal Value As eaDiscrepancyStatusDataSet.DiscrepancyStatusRow)
				m_dataRow = Value
			End Set
		End Property
	End Class

	''' <summary>
	''' Thrown by the keyed Fill when no row has the requested ID.
	''' </summary>
	<Serializable()> _
	Public Class DiscrepancyStatusNotFoundException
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
		''' Serialization constructor, needed so the Serializable exception can be rebuilt on
		''' deserialization.
		''' </summary>
		Protected Sub New(ByVal info As Runtime.Serialization.SerializationInfo, ByVal context As Runtime.Serialization.StreamingContext)
			MyBase.New(info, context)
		End Sub
	End Class

	''' <summary>
	''' Thrown when the concurrency check finds the row locked.
	''' </summary>
	<Serializable()> _
	Public Class DiscrepancyStatusDataLockedException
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

		Protected Sub New(ByVal info As Runtime.Serialization.SerializationInfo, ByVal context As Runtime.Serialization.StreamingContext)
			MyBase.New(info, context)
		End Sub
	End Class

	''' <summary>
	''' Thrown when the row is gone or its description differs from the value originally read.
	''' </summary>
	<Serializable()> _
	Public Class DiscrepancyStatusDataChangedException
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

		Protected Sub New(ByVal info As Runtime.Serialization.SerializationInfo, ByVal context As Runtime.Serialization.StreamingContext)
			MyBase.New(info, context)
		End Sub
	End Class

	''' <summary>
	''' Thrown when a delete is refused because an eaDiscrepancy row still refers to the status.
	''' </summary>
	<Serializable()> _
	Public Class eaDiscrepancyInvalidDeleteException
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

		Protected Sub New(ByVal info As Runtime.Serialization.SerializationInfo, ByVal context As Runtime.Serialization.StreamingContext)
			MyBase.New(info, context)
		End Sub
	End Class

	Public Delegate Sub DiscrepancyStatusUpdateEventHandler(ByVal sender As Object, ByVal e As DiscrepancyStatusEventArgs)

	''' <summary>
	''' Raised after each insert, update or delete statement, inside the open transaction.
	''' </summary>
	Public Event DiscrepancyStatusUpdated As DiscrepancyStatusUpdateEventHandler

	Private Sub OnDiscrepancyStatusUpdated(ByVal e As DiscrepancyStatusEventArgs)
		If Not (DiscrepancyStatusUpdatedEvent Is Nothing) Then
			RaiseEvent DiscrepancyStatusUpdated(Me, e)
		End If
	End Sub

	''' <summary>
	''' Raised before each statement; an exception from a handler aborts the save and rolls back the
	''' whole batch.
	''' </summary>
	Public Event DiscrepancyStatusUpdating As DiscrepancyStatusUpdateEventHandler

	Private Sub OnDiscrepancyStatusUpdating(ByVal e As DiscrepancyStatusEventArgs)
		If Not (DiscrepancyStatusUpdatingEvent Is Nothing) Then
			RaiseEvent DiscrepancyStatusUpdating(Me, e)
		End If
	End Sub

	''' <summary>
	''' Disposes the DataStore made by InitializeMembers, so a new one must be created before the
	''' next database call.
	''' </summary>
	Protected Sub Cleanup()
		dsDefault.Dispose()

	End Sub

	Public Sub New()
	End Sub
#Region " Private Methods and Members "

	Private resourceManager As Resources.ResourceManager
	Private resourceManagerTables As Resources.ResourceManager

	''' <summary>
	''' Called first by every public operation: it resets per-call state and builds a new DataStore
	''' on the configured connection string, tied to the thread's transaction slot name.
	''' </summary>
	Private Sub InitializeMembers()
		eaDiscrepancyStatusSet = New eaDiscrepancyStatusDataSet

		Initialize()
		dsDefault = New Deklarit.Data.DataStore(New Deklarit.Data.SqlServer2005Handler(), "System.Data.SqlClient", Configuration.ConnectionString, DeklaritTransaction.TransactionSlotName)

	End Sub

	''' <summary>
	''' Clears the scan flag, buffers and modification markers left by any earlier call on this
	''' instance.
	''' </summary>
	Private Sub Initialize()
		resourceManager = Deklarit.Utils.ResourceManager.Instance
		resourceManagerTables = New Resources.ResourceManager("Tables", System.Reflection.Assembly.GetExecutingAssembly)

		RcdFound42 = 0

		scmdbuf = ""
		recordCount = 0

		_Gxremove = False
		m__DiscrepancyStatusDescriptionOriginal = New Object()

		IsModified = 0

		m_WhereString = ""

		If Transaction Is Nothing Then
			Transaction = CType(System.Threading.Thread.GetData(System.Threading.Thread.GetNamedDataSlot(DeklaritTransaction.TransactionSlotName)), IDbTransaction)
		End If
	End Sub

	''' <summary>
	''' Shared column list for every scan; its order fixes the ordinals that
	''' ScanLoadDiscrepancystatus reads.
	''' </summary>
	Private ReadOnly m_SelectString42 As String = "TM1.[DiscrepancyStatusID], TM1.[DiscrepancyStatusDescription]"

	Private connDefault As Deklarit.Data.ReadWriteConnection
	''' <summary>
	''' 1 when the last scan or key lookup produced a row, otherwise 0; Fill and
	''' LoadDataDiscrepancystatus rely on it.
	''' </summary>
	Private RcdFound42 As Short
#End Region

End Class
