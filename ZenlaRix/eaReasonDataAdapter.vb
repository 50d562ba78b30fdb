' Loads rows of the eaReason table into an eaReasonDataSet and writes that dataset's changes back,
' through a Deklarit DataStore on SQL Server. Each public database call first runs
' InitializeMembers to build a fresh DataStore, takes a connection bound to the current
' transaction and points eaReasonSet at the caller's dataset. It then either scans rows into
' roweaReason one by one, adding each to the table, or walks the changed rows inside one
' transaction. It then calls Cleanup to dispose the DataStore. Per-call state (current row, found
' flag, mode, open command and reader) lives in instance fields shared by the private helpers, so
' an instance serves one call at a time. Writes raise eaReasonUpdating before and eaReasonUpdated
' after each row's statement.
Imports Deklarit.Data
Imports DeklaritUtils = Deklarit.Utils
Imports Deklarit.dbUtils
Imports Deklarit.Templates
Imports System.Configuration
Imports System.Data.Common
Imports System.Resources
Imports System.Reflection
Imports Deklarit.Security

''' <summary>
''' DataAdapter for the eaReason table.
''' </summary>
''' <remarks></remarks>
Public Class eaReasonDataAdapter
	Implements System.Data.IDataAdapter, IeaReasonDataAdapter
	''' <summary>
	''' Target dataset of the current call; the scan and save helpers read and write it through this
	''' field instead of taking it as a parameter.
	''' </summary>
	Dim eaReasonSet As eaReasonDataSet
	Dim daCurrentTransaction As System.Data.IDbTransaction
	''' <summary>
	''' The row currently being loaded or saved; every SQL helper takes its parameter values from it
	''' and the scan helpers write reader values into it.
	''' </summary>
	Dim roweaReason As eaReasonDataSet.eaReasonRow
	''' <summary>
	''' Created lazily by GetFillParameters; once present, the parameterless typed Fill loads only
	''' the row whose key is in its first element.
	''' </summary>
	Private fillDataParameters() As DbParameter
	Public Delegate Sub eaReasonUpdateEventHandler(ByVal sender As Object, ByVal e As eaReasonEventArgs)
	Public Event eaReasonUpdated As eaReasonUpdateEventHandler
	Public Event eaReasonUpdating As eaReasonUpdateEventHandler
	''' <summary>
	''' Set to 1 when the last lookup or scan step found a row and 0 otherwise; FillByReasonID turns
	''' it into its Boolean result.
	''' </summary>
	Dim RcdFound40 As Int16
	Dim IsModified As Int16
	Dim recordCount As Int32
	Dim scmdbuf As String
	Dim m_WhereString As String
	Dim _Gxremove As Boolean
	Dim dsDefault As DataStore
	Dim resourceManager As ResourceManager
	Dim resourceManagerTables As ResourceManager
	Dim connDefault As ReadWriteConnection
	Dim cmeaReasonSelect1 As ReadWriteCommand
	Dim eaReasonSelect1 As IDataReader
	Dim cmeaReasonSelect4 As ReadWriteCommand
	Dim eaReasonSelect4 As IDataReader
	Public Class eaReasonEventArgs
		Inherits System.EventArgs
		Private m_statementType As StatementType
		Private m_dataRow as eaReasonDataSet.eaReasonRow

		Sub New(ByVal row As eaReasonDataSet.eaReasonRow ,ByVal statementType as StatementType)
			m_dataRow = row
			m_statementType = statementType
		End Sub
		Public ReadOnly Property StatementType As StatementType
			Get
				Return m_statementType
			End Get
		End Property
		Public Property Row As eaReasonDataSet.eaReasonRow
			Get
				Return m_dataRow
			End Get
			Set
				m_dataRow = Value
			End Set
		End Property
	End Class
	Dim m_SelectString40 As String
	''' <summary>
	''' Statement kind of the row being processed, taken from its RowState;
	''' CheckOptimisticConcurrencyEareason skips its check when this is Insert, and it is passed to
	''' eaReasonUpdating.
	''' </summary>
	Dim Gx_mode As StatementType
	Dim sMode40 As StatementType
	Private Sub InitializeMembers()
		eaReasonSet = New eaReasonDataSet
        Initialize
		dsDefault = New DataStore( _
			New Deklarit.Data.SqlServer2005Handler, _
			"System.Data.SqlClient", _
			Configuration.ConnectionString, _
			DeklaritTransaction.TransactionSlotName _
		)
	End Sub
	Public Sub New()
		' The column order here fixes the reader ordinals 0, 1 and 2 that ScanLoadEareason reads
		' as ReasonID, ReasonDescription and ReasonNo.
		m_SelectString40 = "TM1." & "[ReasonID], " & "TM1." & "[ReasonDescription], " & "TM1." & "[ReasonNo]"
	End Sub
	Public Property Transaction() As System.Data.IDbTransaction
		Get
			Return daCurrentTransaction
		End Get
		Set
			daCurrentTransaction = Value
		End Set
	End Property
	''' <summary>
	''' The setter discards its value, so the getter always returns Passthrough.
	''' </summary>
	Property MissingMappingAction() As MissingMappingAction Implements System.Data.IDataAdapter.MissingMappingAction
		Get
			Return System.Data.MissingMappingAction.Passthrough
		End Get
		Set
		End Set
	End Property
	Property MissingSchemaAction() As MissingSchemaAction Implements System.Data.IDataAdapter.MissingSchemaAction
		Get
			Return System.Data.MissingSchemaAction.Ignore
		End Get
		Set
		End Set
	End Property
	''' <summary>
	''' A new empty collection is returned on every read, so mappings added to it are not kept.
	''' </summary>
	ReadOnly Property TableMappings() As System.Data.ITableMappingCollection Implements System.Data.IDataAdapter.TableMappings
		Get
			Return New System.Data.Common.DataTableMappingCollection
		End Get
	End Property
	''' <summary>
	''' Returns the dataset's existing tables without querying the database; schemaType is not used.
	''' </summary>
	Public Overridable Function FillSchema(ByVal dataSet As DataSet, ByVal schemaType As SchemaType) As DataTable() Implements System.Data.IDataAdapter.FillSchema
		Dim tables(dataSet.Tables.Count - 1) As DataTable
        dataSet.Tables.CopyTo(tables, 0)
		Return tables
	End Function
	''' <summary>
	''' Takes only the ReasonID column of the record and defers to the key-based Fill, which throws
	''' when no row has that key.
	''' </summary>
	Public Overridable Function Fill(ByVal dataSet As eaReasonDataSet, ByVal dataRecord As IDataRecord) As Integer     
		Return Fill(dataSet, CLng(dataRecord.Item("ReasonID")))
	End Function
	Public Overridable Function Fill(ByVal dataSet As eaReasonDataSet, ByVal dataRecord As DataRow) As Integer     
		Return Fill(dataSet, CLng(dataRecord.Item("ReasonID")))
	End Function
    ''' <summary>
    ''' Returns 0 rather than a row count; a missing key surfaces as eaReasonNotFoundException, with
    ''' a message built from the "inex" resource and the table's display name.
    ''' </summary>
    Public Overridable Function Fill(ByVal dataSet As eaReasonDataSet, ByVal reasonID As Int64) As Integer Implements IeaReasonDataAdapter.Fill
		If Not Me.FillByReasonID(dataSet, reasonID) Then
			Throw New eaReasonNotFoundException(String.Format(System.Globalization.CultureInfo.InvariantCulture, resourceManager.GetString("inex"), resourceManagerTables.GetString("eaReason")))
		End If
		Return 0
	End Function
    Public Overridable Function Fill(ByVal dataSet As eaReasonDataSet) As Integer Implements IeaReasonDataAdapter.Fill
        ' When fill parameters exist, their first Value is parsed as the key, so it must be set to
        ' text Long.Parse accepts before this call; otherwise every row of the table is loaded.
        If Not fillDataParameters Is Nothing Then
            Fill(dataSet, Long.Parse(fillDataParameters(0).Value.ToString()))
        Else
            Try
                InitializeMembers()
                connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)
                eaReasonSet = dataSet
                ' startRow 0 with maxRows -1 selects the unpaged query, and LoadDataEareason's
                ' counter never equals -1, so all rows are loaded.
                LoadChildEareason(0, -1)
                dataSet.AcceptChanges()
            Finally
                Cleanup()
            End Try
        End If

        Return 0
    End Function
	''' <summary>
	''' Loads at most the one row with this key and returns True only if it was found.
	''' </summary>
	Public Overridable Function FillByReasonID(ByVal dataSet As eaReasonDataSet, ByVal reasonID as Int64) As Boolean Implements IeaReasonDataAdapter.FillByReasonID
		InitializeMembers()
		connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)

		eaReasonSet = dataSet
		' This new row is never added to the table; it only carries the key that ScanByReasonID
		' passes as @ReasonID, and the scan then overwrites it with the row read.
		roweaReason = eaReasonSet.eaReason.NeweaReasonRow()
		roweaReason.ReasonID = reasonID

		Try    
			LoadByReasonID(0,-1)
			dataSet.AcceptChanges()
		Finally
			Cleanup()
		End Try
		' RcdFound40 was set to 1 by LoadDataEareason when at least one row was added to the
		' table.
		If RcdFound40 = 0 Then
			Return false
		Else
			Return true
		End If
	End Function
	Public Overridable Function Fill(ByVal dataSet As System.Data.DataSet) As Integer Implements System.Data.IDataAdapter.Fill, IeaReasonDataAdapter.Fill
		' A typed dataset is filled directly; any other DataSet gets a temporary typed one filled
		' and then merged in, so its tables end up shaped by the typed schema.
		eaReasonSet = TryCast(dataSet, eaReasonDataSet)
		If Not eaReasonSet Is Nothing Then
			Return Fill(eaReasonSet)
		Else
			eaReasonSet = New eaReasonDataSet
			Fill(eaReasonSet)
			dataSet.Merge(eaReasonSet)
			Return 0
		End If
	End Function
	''' <summary>
	''' startRow is zero-based: startRow 20 with maxRows 10 produces the ROW_NUMBER query for rows
	''' 21 to 30 in ReasonID order. maxRows below 0 loads everything, ignoring startRow.
	''' </summary>
	Public Overridable Function FillPage(ByVal dataSet As eaReasonDataSet, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer Implements IeaReasonDataAdapter.FillPage
		InitializeMembers()
		connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)

		eaReasonSet = dataSet

		Try
			LoadChildEareason(startRow, maxRows)
			dataSet.AcceptChanges()
		Finally
			Cleanup()
		End Try

		Return 0
	End Function

	Public Overridable Function GetRecordCount() As Integer Implements IeaReasonDataAdapter.GetRecordCount
		Dim iCount as Integer
		Try
			InitializeMembers()
			' InitializeMembers must come first because it creates the DataStore that
			' GetInternalRecordCount asks for a connection.
			iCount = GetInternalRecordCount()
		Finally
			Cleanup()
		End Try
		return iCount
	End Function
	Private Function GetInternalRecordCount() As Integer
		connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)
		' Counts with NOLOCK, so the result can include uncommitted rows of other transactions.
		cmeaReasonSelect1 = connDefault.GetCommand( _
			"SELECT COUNT(*) FROM [eaReason] WITH (NOLOCK) " _
			, _
			False)

		eaReasonSelect1 = cmeaReasonSelect1.FetchData()
		' A NULL count is reported as 0.
		If eaReasonSelect1.IsDBNull(0) then
			recordCount = 0
		Else
			recordCount = eaReasonSelect1.GetInt32(0)
		End If
		eaReasonSelect1.Close()
		return recordCount
	End Function
	Public Overridable Function GetFillParameters() As IDataParameter() Implements System.Data.IDataAdapter.GetFillParameters
		' Built once with the SqlClient provider factory and reused on later calls, so a Value set
		' by the caller persists until the adapter is discarded.
		If fillDataParameters Is Nothing Then
		Dim factory As DbProviderFactory = DbProviderFactories.GetFactory("System.Data.SqlClient")
		
		Dim _ReasonIDParameter As DbParameter = factory.CreateParameter()
		_ReasonIDParameter.ParameterName = "ReasonID"
		_ReasonIDParameter.DbType = DbType.Int64
		fillDataParameters = New DbParameter(){_ReasonIDParameter}
		End If
		return fillDataParameters
	End Function

	Public Overridable Function Update(ByVal dataSet As System.Data.DataSet) As Integer Implements System.Data.IDataAdapter.Update, IeaReasonDataAdapter.Update
		InitializeMembers()

		eaReasonSet = dataSet
		connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)
		
		If not eaReasonSet Is Nothing Then

			Try
				' All rows are written in one transaction, so a failure on any row rolls back
				' every earlier row of the same call.
				connDefault.BeginTransaction()
				Dim eaReasonrow As eaReasonDataSet.eaReasonRow
				
				For Each eaReasonrow In eaReasonSet.eaReason

					roweaReason = eaReasonrow
					' Unchanged rows are skipped without any database access.
					If Deklarit.Data.Helpers.IsRowChanged(roweaReason) Then
	
						' Must run before choosing the statement: it sets Gx_mode and _Gxremove,
						' records the original column values for the concurrency check, and swaps
						' deleted rows for a readable clone.
						ReadRowEareason
						If (roweaReason.RowState = System.Data.DataRowState.Added) Then
							InsertEareason
						ElseIf _Gxremove  Then
							Delete
						Else
							UpdateEareason
						End If
					End If

				Next eaReasonrow

				connDefault.Commit()
				' Accepted only after a successful commit; on failure the dataset keeps its
				' pending changes so the caller can retry.
				dataSet.AcceptChanges()
			Catch GXException As Exception
				connDefault.Rollback
				Throw GXException
			Finally
				Cleanup()
			End Try
		Else
			' Disposes the DataStore created above before rejecting a Nothing dataset with the
			' "nulldset" message.
			Cleanup()
			Throw New ArgumentException(resourceManager.GetString("nulldset"))
		End If
		Return 0
	End Function

	Private Sub LoadRowEareason()
		AddRowEareason()
	End Sub
	Private Sub ReadRowEareason()
		' For an added row the originals are its current values; they are not used then, because
		' the concurrency check is skipped for inserts.
		Gx_mode = Deklarit.Utils.Mode.FromRowState(roweaReason.RowState)
		If roweaReason.RowState <> System.Data.DataRowState.Added Then
			m__ReasonDescriptionOriginal = roweaReason.Item("ReasonDescription", System.Data.DataRowVersion.Original)
			m__ReasonNoOriginal = roweaReason.Item("ReasonNo", System.Data.DataRowVersion.Original)
		Else
			m__ReasonDescriptionOriginal = roweaReason.Item("ReasonDescription")
			m__ReasonNoOriginal = roweaReason.Item("ReasonNo")
		End If
		_Gxremove = roweaReason.RowState = System.Data.DataRowState.Deleted
		If _Gxremove Then
			' A deleted row's current version cannot be read, so the rest of the save works on a
			' copy holding the original values, including the key used by the DELETE.
			roweaReason=DirectCast(DeklaritUtils.DataSetUtil.CloneOriginalDataRow(roweaReason),eaReasonDataSet.eaReasonRow)

		End If


	End Sub
	Dim m__ReasonDescriptionOriginal As Object
		Dim m__ReasonNoOriginal As Object
	''' <summary>
	''' Reads one row by key into roweaReason and sets RcdFound40 to 1 or 0; it is not called by the
	''' other members of this class.
	''' </summary>
	Private Sub GetByPrimaryKey()
		Dim GXInsertTableGetByPrimaryKey As ReadWriteCommand = connDefault.GetCommand( _
			"SELECT [ReasonID], [ReasonDescription], [ReasonNo] " & _
			"FROM [eaReason] WITH (NOLOCK) " & _
			"WHERE [ReasonID] = @ReasonID " _
			, _
			False)
		' Parameters are added only when the command has none, so they are not added twice if the
		' same command object is handed back again; only their values are set each time.
		If (GXInsertTableGetByPrimaryKey.IDbCommand.Parameters.Count = 0) Then
			GXInsertTableGetByPrimaryKey.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@ReasonID", System.Data.DbType.Int64))
		End If
		GXInsertTableGetByPrimaryKey.SetParameter(0,roweaReason.Item("ReasonID"))

		Dim eaReasonSelectByPrimaryKey As System.Data.IDataReader = GXInsertTableGetByPrimaryKey.FetchData()
		If GXInsertTableGetByPrimaryKey.HasMoreRows Then
			RcdFound40 = 1
			roweaReason.Item("ReasonID") = dsDefault.Db.GetInt64(eaReasonSelectByPrimaryKey, 0)
			roweaReason.Item("ReasonDescription") = dsDefault.Db.GetString(eaReasonSelectByPrimaryKey, 1)
			roweaReason.Item("ReasonNo") = dsDefault.Db.GetInt32(eaReasonSelectByPrimaryKey, 2)
			sMode40 = Gx_mode
			Gx_mode = System.Data.StatementType.Select
			Gx_mode = sMode40
		Else
			RcdFound40 = 0
		End If
		eaReasonSelectByPrimaryKey.Close()
	End Sub
	Private Sub CheckOptimisticConcurrencyEareason()
		' For updates and deletes, the row is re-read under UPDLOCK, so it stays locked against
		' other writers until this transaction commits or rolls back.
		If Gx_mode <> System.Data.StatementType.Insert Then
			Dim GXCheckOptimisticConcurrencyEareason As ReadWriteCommand = connDefault.GetCommand( _
				"SELECT [ReasonID], [ReasonDescription], [ReasonNo] " & _
				"FROM [eaReason] WITH (UPDLOCK) " & _
				"WHERE [ReasonID] = @ReasonID " _
				, _
				False)
			If (GXCheckOptimisticConcurrencyEareason.IDbCommand.Parameters.Count = 0) Then
				GXCheckOptimisticConcurrencyEareason.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@ReasonID", System.Data.DbType.Int64))
			End If
			GXCheckOptimisticConcurrencyEareason.SetParameter(0,roweaReason.Item("ReasonID"))


		Dim eaReasonSelectCheck As System.Data.IDataReader = GXCheckOptimisticConcurrencyEareason.FetchData()
			' Verify if record was locked
			If GXCheckOptimisticConcurrencyEareason.Locked Then
				eaReasonSelectCheck.Close()
				Throw New eaReasonDataLockedException(String.Format(System.Globalization.CultureInfo.InvariantCulture, resourceManager.GetString("lock"), resourceManagerTables.GetString("eaReason")))
			End If
			' Throws eaReasonDataChangedException if the row is gone or either non-key column
			' differs from the value loaded earlier. Example: loaded as "Damaged" with ReasonNo 3,
			' then changed elsewhere to ReasonNo 4; 3 does not equal 4, so the whole batch is
			' rolled back.
			If (GXCheckOptimisticConcurrencyEareason.HasMoreRows = False) OrElse _
			   ( _
			   			(DeklaritUtils.StringUtil.ObjectStringEquals(Me.m__ReasonDescriptionOriginal, dsDefault.Db.GetString(eaReasonSelectCheck, 1)) = False) OrElse _ 
			   			(Me.m__ReasonNoOriginal.Equals(dsDefault.Db.GetInt32(eaReasonSelectCheck, 2))=False) _
			   ) _ 
			Then
			   ' Check if record was modified by other user
				eaReasonSelectCheck.Close()
				Throw New eaReasonDataChangedException(String.Format(System.Globalization.CultureInfo.InvariantCulture, resourceManager.GetString("waschg"), resourceManagerTables.GetString("eaReason")))
			End If
			eaReasonSelectCheck.Close()
		End If
	End Sub
	''' <summary>
	''' ReasonID is not sent; the database assigns it and SCOPE_IDENTITY returns it in the same
	''' batch.
	''' </summary>
	Private Sub InsertEareason()
		CheckOptimisticConcurrencyEareason
		AfterConfirmEareason
		Dim GXInsertTableInsertEareason As ReadWriteCommand = connDefault.GetCommand( _
			"INSERT INTO [eaReason] ([ReasonDescription], [ReasonNo]) VALUES (@ReasonDescription, @ReasonNo); SELECT SCOPE_IDENTITY()" _
			, _
			False)
		If (GXInsertTableInsertEareason.IDbCommand.Parameters.Count = 0) Then
			GXInsertTableInsertEareason.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@ReasonDescription", System.Data.DbType.String,50))
			GXInsertTableInsertEareason.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@ReasonNo", System.Data.DbType.Int32))
		End If
		GXInsertTableInsertEareason.ErrorMask = (GXInsertTableInsertEareason.ErrorMask Or Deklarit.Data.ErrorMask.ForeignKeyError)
		GXInsertTableInsertEareason.SetParameter(0,roweaReason.Item("ReasonDescription"))
		GXInsertTableInsertEareason.SetParameter(1,roweaReason.Item("ReasonNo"))
		Dim result As IDataReader = GXInsertTableInsertEareason.FetchData()
		' SCOPE_IDENTITY yields a decimal, so it is converted to Int64 and written back to the
		' row, and the caller sees the new key after AcceptChanges.
		roweaReason.ReasonID = Convert.ToInt64(result.GetDecimal(0))
		result.Close()
		' Raised after the INSERT but before commit, so a handler still runs inside the open
		' transaction.
		OneaReasonUpdated(New eaReasonEventArgs(roweaReason, System.Data.StatementType.Insert))
		EndLevelEareason
	End Sub
	Private Sub UpdateEareason()
		CheckOptimisticConcurrencyEareason
		AfterConfirmEareason
		Dim GXUpdateTableUpdateEareason As ReadWriteCommand = connDefault.GetCommand( _
			"UPDATE [eaReason] SET [ReasonDescription]=@ReasonDescription, [ReasonNo]=@ReasonNo  WHERE [ReasonID] = @ReasonID" _
			, _
			False)
		If (GXUpdateTableUpdateEareason.IDbCommand.Parameters.Count = 0) Then
			GXUpdateTableUpdateEareason.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@ReasonDescription", System.Data.DbType.String,50))
			GXUpdateTableUpdateEareason.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@ReasonNo", System.Data.DbType.Int32))
			GXUpdateTableUpdateEareason.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@ReasonID", System.Data.DbType.Int64))
		End If
		' The SetParameter indexes follow the order the parameters were added: description 0,
		' number 1, key 2.
		GXUpdateTableUpdateEareason.SetParameter(0,roweaReason.Item("ReasonDescription"))
		GXUpdateTableUpdateEareason.SetParameter(1,roweaReason.Item("ReasonNo"))
		GXUpdateTableUpdateEareason.SetParameter(2,roweaReason.Item("ReasonID"))
		GXUpdateTableUpdateEareason.ExecuteStmt()
		OneaReasonUpdated(New eaReasonEventArgs(roweaReason, System.Data.StatementType.Update))
		EndLevelEareason
	End Sub
	Private Sub Delete()
		' Set explicitly so the concurrency check, which only skips Insert, runs and
		' eaReasonUpdating reports Delete.
		Gx_mode = System.Data.StatementType.Delete
		CheckOptimisticConcurrencyEareason
		AfterConfirmEareason
		Dim GXDeleteEareason As ReadWriteCommand = connDefault.GetCommand( _
			"DELETE FROM [eaReason]  WHERE [ReasonID] = @ReasonID" _
			, _
			False)
		If GXDeleteEareason.IDbCommand.Parameters.Count = 0 Then
			GXDeleteEareason.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@ReasonID", System.Data.DbType.Int64))
		End If
		GXDeleteEareason.ErrorMask = (GXDeleteEareason.ErrorMask Or Deklarit.Data.ErrorMask.ReferentialError)
		GXDeleteEareason.SetParameter(0,roweaReason.Item("ReasonID"))
		GXDeleteEareason.ExecuteStmt()
		' When the delete fails on a reference from another table, the dependent tables are
		' queried to throw an exception naming the one that blocks it.
		If GXDeleteEareason.ForeignKeyError Then
			CheckDeleteErrorsEareason
		End If
		OneaReasonUpdated(New eaReasonEventArgs(roweaReason, System.Data.StatementType.Delete))
		' Marks the cloned row as deleted; the dataset's own deleted row is settled by
		' AcceptChanges after commit.
		roweaReason.Delete()
    	sMode40 = Gx_mode
		Gx_mode = System.Data.StatementType.Delete
		EndLevelEareason
		Gx_mode = sMode40
	End Sub
	''' <summary>
	''' Checks eaMobileDispose first, then eaTransaction, and throws on the first table that still
	''' has a row with this ReasonID; returns normally if neither does.
	''' </summary>
	Private Sub CheckDeleteErrorsEareason()
		Dim GXCheckDeleteEareasonC1 As ReadWriteCommand = connDefault.GetCommand( _
			"SELECT TOP 1 [MobileDisposeID] " & _
			"FROM [eaMobileDispose] WITH (NOLOCK) " & _
			"WHERE [ReasonID] = @ReasonID " _
			, _
				False)
		If GXCheckDeleteEareasonC1.IDbCommand.Parameters.Count = 0 Then
			GXCheckDeleteEareasonC1.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@ReasonID", System.Data.DbType.Int64))
		End If
        GXCheckDeleteEareasonC1.SetParameter(0,roweaReason.Item("ReasonID"))
		Dim eaMobileDispose As System.Data.IDataReader = GXCheckDeleteEareasonC1.FetchData()
		If GXCheckDeleteEareasonC1.HasMoreRows Then
			eaMobileDispose.Close()
			Throw New eaMobileDisposeInvalidDeleteException(String.Format(resourceManager.GetString("del"), "eaMobileDispose"))
		End If
		eaMobileDispose.Close()
		Dim GXCheckDeleteEareasonC2 As ReadWriteCommand = connDefault.GetCommand( _
			"SELECT TOP 1 [TransactionID] " & _
			"FROM [eaTransaction] WITH (NOLOCK) " & _
			"WHERE [ReasonID] = @ReasonID " _
			, _
				False)
		If GXCheckDeleteEareasonC2.IDbCommand.Parameters.Count = 0 Then
			GXCheckDeleteEareasonC2.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@ReasonID", System.Data.DbType.Int64))
		End If
        GXCheckDeleteEareasonC2.SetParameter(0,roweaReason.Item("ReasonID"))
		Dim eaTransaction As System.Data.IDataReader = GXCheckDeleteEareasonC2.FetchData()
		If GXCheckDeleteEareasonC2.HasMoreRows Then
			eaTransaction.Close()
			Throw New eaTransactionInvalidDeleteException(String.Format(resourceManager.GetString("del"), "eaTransaction"))
		End If
		eaTransaction.Close()
	End Sub
	Private Sub EndLevelEareason()
       IsModified = 0
	End Sub
	''' <summary>
	''' Same paging rules as ScanStartEareason, but filtered to the single key held in roweaReason.
	''' </summary>
	Private Sub ScanByReasonID(ByVal startRow As Integer, ByVal maxRows As Integer)
		m_WhereString = " WHERE TM1.[ReasonID] = @ReasonID"

		' maxRows -1 means no limit; with startRow 0 a TOP query suffices, otherwise ROW_NUMBER
		' numbers rows from 1, so the page is startRow+1 to startRow+maxRows.
		If Not maxRows<0 Then
			If startRow = 0 Then
	            scmdbuf = "SELECT TOP " & maxRows.ToString() & "  " & m_SelectString40 & " " & " FROM [eaReason] TM1 WITH (NOLOCK)" & m_WhereString & " ORDER BY TM1.[ReasonID]"
			Else
				scmdbuf = " SELECT * FROM ( SELECT  " & m_SelectString40 & ", ROW_NUMBER() OVER " & " ( " & " ORDER BY TM1.[ReasonID] ) AS DK_PAGENUM" & "   FROM [eaReason] TM1 WITH (NOLOCK) " & m_WhereString & " ) AS DK_PAGE WHERE DK_PAGENUM BETWEEN " & (startRow+1).ToString() & " AND " & (startRow+maxRows).ToString()
			End If
		Else
			scmdbuf = "SELECT " & m_SelectString40 & " FROM [eaReason] TM1 WITH (NOLOCK)" & m_WhereString & " ORDER BY TM1.[ReasonID] "
		End If
		cmeaReasonSelect4 = connDefault.GetCommand(scmdbuf, False)

		If cmeaReasonSelect4.IDbCommand.Parameters.Count = 0 Then
			cmeaReasonSelect4.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@ReasonID", System.Data.DbType.Int64))
		End If
		cmeaReasonSelect4.SetParameter(0, roweaReason.Item("ReasonID"))

		eaReasonSelect4 = cmeaReasonSelect4.FetchData()
		' Reset so ScanLoadEareason alone decides whether the first reader row exists.
		RcdFound40 = 0
		ScanLoadEareason
		LoadDataEareason(maxRows)
	End Sub
	Private Sub ScanStartEareason(ByVal startRow As Integer, ByVal maxRows As Integer)
		' No filter: the scan covers the whole table ordered by ReasonID.
		m_WhereString = ""

		If Not maxRows<0 Then
			If startRow = 0 Then
	            scmdbuf = "SELECT TOP " & maxRows.ToString() & "  " & m_SelectString40 & " " & " FROM [eaReason] TM1 WITH (NOLOCK)" & m_WhereString & " ORDER BY TM1.[ReasonID]"
			Else
				scmdbuf = " SELECT * FROM ( SELECT  " & m_SelectString40 & ", ROW_NUMBER() OVER " & " ( " & " ORDER BY TM1.[ReasonID] ) AS DK_PAGENUM" & "   FROM [eaReason] TM1 WITH (NOLOCK) " & m_WhereString & " ) AS DK_PAGE WHERE DK_PAGENUM BETWEEN " & (startRow+1).ToString() & " AND " & (startRow+maxRows).ToString()
			End If
		Else
			scmdbuf = "SELECT " & m_SelectString40 & " FROM [eaReason] TM1 WITH (NOLOCK)" & m_WhereString & " ORDER BY TM1.[ReasonID] "
		End If
		cmeaReasonSelect4 = connDefault.GetCommand(scmdbuf, False)

		eaReasonSelect4 = cmeaReasonSelect4.FetchData()
		RcdFound40 = 0
		ScanLoadEareason
		LoadDataEareason(maxRows)
	End Sub
	Private Sub ScanNextEareason()
		' Advances the reader and stores the result in HasMoreRows, which ScanLoadEareason tests
		' to decide whether a row was found.
		cmeaReasonSelect4.HasMoreRows = eaReasonSelect4.Read()		
		RcdFound40 = 0
		ScanLoadEareason
	End Sub
	Private Sub ScanLoadEareason()
		Gx_mode = System.Data.StatementType.Select
        ' Values are written into the pending roweaReason, which becomes a table row only when
        ' LoadRowEareason adds it.
        If cmeaReasonSelect4.HasMoreRows Then
			RcdFound40 = 1
        	
			roweaReason.Item("ReasonID")=dsDefault.Db.GetInt64(eaReasonSelect4, 0)
			roweaReason.Item("ReasonDescription")=dsDefault.Db.GetString(eaReasonSelect4, 1)
			roweaReason.Item("ReasonNo")=dsDefault.Db.GetInt32(eaReasonSelect4, 2)
    	End If
	End Sub
	Private Sub ScanEndEareason()
        eaReasonSelect4.Close()
	End Sub
	Private Sub AfterConfirmEareason()
		OneaReasonUpdating(New eaReasonEventArgs(roweaReason, Gx_mode))
	End Sub

	Private Sub CreateNewRowEareason()
		roweaReason = eaReasonSet.eaReason.NeweaReasonRow()
	End Sub
	Private Sub LoadChildEareason(ByVal startRow As Integer, ByVal maxRows As Integer)
        CreateNewRowEareason()
        ' BeginLoadData suspends notifications and constraints while rows are added;
        ' EnforceConstraints is saved first and put back after EndLoadData.
        Dim enforce As Boolean = eaReasonSet.EnforceConstraints
  		eaReasonSet.eaReason.BeginLoadData()
		ScanStartEareason(startRow, maxRows)
   		eaReasonSet.eaReason.EndLoadData()
		eaReasonSet.EnforceConstraints = enforce
    End Sub
	''' <summary>
	''' Adds the current row, makes a fresh empty row and reads the next, until rows run out or
	''' maxRows rows were added. Example: maxRows 2 over 5 rows adds 2; maxRows -1 never matches the
	''' counter, so all 5 are added.
	''' </summary>
	Private Sub LoadDataEareason(ByVal maxRows As Integer)
		Dim idLoad40 As Integer = 0
    	If RcdFound40 <> 0 Then
			ScanLoadEareason
			Do While RcdFound40 <> 0 AndAlso (idLoad40 <> maxRows)
				idLoad40 += 1
				LoadRowEareason
				CreateNewRowEareason
				ScanNextEareason
			Loop
		End If
    	' Reports success when any row was added, even though the final fresh row, left after the
    	' reader ran out, holds no data.
    	If idLoad40>0 Then RcdFound40 = 1
    	ScanEndEareason		
		' Leaves roweaReason on the last row actually added instead of the unused fresh row.
		If eaReasonSet.eaReason.Count > 0 then
			roweaReason = eaReasonSet.eaReason.Item(eaReasonSet.eaReason.Count-1)
		End If
    End Sub
	Private Sub LoadByReasonID(ByVal startRow As Integer, ByVal maxRows As Integer)
		Dim enforce As Boolean = eaReasonSet.EnforceConstraints
  		eaReasonSet.eaReason.BeginLoadData()
		ScanByReasonID(startRow,maxRows)
   		eaReasonSet.eaReason.EndLoadData()
  		eaReasonSet.EnforceConstraints = enforce
		If eaReasonSet.eaReason.Count > 0 then
			roweaReason = eaReasonSet.eaReason.Item(eaReasonSet.eaReason.Count-1)
		End If
	End Sub
	Private Sub AddRowEareason()
		' Each loaded row is appended; a key already in the table makes this add fail, because
		' AddeaReasonRow is an add, not a merge.
		eaReasonSet.eaReason.AddeaReasonRow(roweaReason)
	End Sub
	Private Sub OneaReasonUpdated(ByVal e as eaReasonEventArgs)
		RaiseEvent eaReasonUpdated(Me,e)
	End Sub
	Private Sub OneaReasonUpdating(ByVal e as eaReasonEventArgs)
		RaiseEvent eaReasonUpdating(Me, e)
	End Sub
	''' <summary>
	''' Serializable exception types; the protected SerializationInfo constructors let each be
	''' rebuilt when serialized across a boundary.
	''' </summary>
	<Serializable()> _
	Public Class eaReasonNotFoundException
		inherits Deklarit.DataNotFoundException
		Public Sub New()
			MyBase.New()
		End Sub
		Public Sub New(message As String)
			MyBase.New(message)
		End Sub
		Public Sub New(message As String, inner As Exception)
			MyBase.New(message, inner)
		End Sub
		
		Protected Sub New(info as System.Runtime.Serialization.SerializationInfo, _
								context As System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
        End Sub
	End Class
	<Serializable()> _
	Public Class eaReasonDataLockedException
		inherits Deklarit.DataLockedException
		Public Sub New()
			MyBase.New()
		End Sub
		Public Sub New(message As String)
			MyBase.New(message)
		End Sub
		Public Sub New(message As String, inner As Exception)
			MyBase.New(message, inner)
		End Sub
		
		Protected Sub New(info as System.Runtime.Serialization.SerializationInfo, _
								context As System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
        End Sub
	End Class
	<Serializable()> _
	Public Class eaReasonDataChangedException
		inherits Deklarit.DataChangedException
		Public Sub New()
			MyBase.New()
		End Sub
		Public Sub New(message As String)
			MyBase.New(message)
		End Sub
		Public Sub New(message As String, inner As Exception)
			MyBase.New(message, inner)
		End Sub
		
		Protected Sub New(info as System.Runtime.Serialization.SerializationInfo, _
								context As System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
        End Sub
	End Class
	<Serializable()> _
	Public Class eaMobileDisposeInvalidDeleteException
		inherits Deklarit.InvalidDeleteException
		Public Sub New()
			MyBase.New()
		End Sub
		Public Sub New(message As String)
			MyBase.New(message)
		End Sub
		Public Sub New(message As String, inner As Exception)
			MyBase.New(message, inner)
		End Sub
		
		Protected Sub New(info as System.Runtime.Serialization.SerializationInfo, _
								context As System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
        End Sub
	End Class
	<Serializable()> _
	Public Class eaTransactionInvalidDeleteException
		inherits Deklarit.InvalidDeleteException
		Public Sub New()
			MyBase.New()
		End Sub
		Public Sub New(message As String)
			MyBase.New(message)
		End Sub
		Public Sub New(message As String, inner As Exception)
			MyBase.New(message, inner)
		End Sub
		
		Protected Sub New(info as System.Runtime.Serialization.SerializationInfo, _
								context As System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
        End Sub
	End Class
    Protected Sub Cleanup()
        ' Each public call disposes the DataStore here; the next call builds a new one in
        ' InitializeMembers.
        dsDefault.Dispose()
    End Sub
    Private Sub Initialize()
    	resourceManager = Deklarit.Utils.ResourceManager.Instance
    	' Display names of tables, used in the not-found, lock and changed messages, come from the
    	' "Tables" resources of this assembly.
    	resourceManagerTables = New ResourceManager("Tables", Assembly.GetExecutingAssembly)
    	RcdFound40 = 0
    	scmdbuf = ""
    	recordCount = 0
    	_Gxremove = False
    	' Placeholders only; ReadRowEareason replaces them with the row's real original values
    	' before any concurrency check.
    	m__ReasonDescriptionOriginal = New Object
    	m__ReasonNoOriginal = New Object
    	IsModified = 0
    	m_WhereString = ""
    	
        ' With no transaction set by the caller, the adapter joins the transaction stored in the
        ' thread's named data slot, so its statements run inside that outer transaction.
        If Transaction Is Nothing Then
            Transaction = CType(System.Threading.Thread.GetData(System.Threading.Thread.GetNamedDataSlot(DeklaritTransaction.TransactionSlotName)), System.Data.IDbTransaction)
        End If
    End Sub
End Class
