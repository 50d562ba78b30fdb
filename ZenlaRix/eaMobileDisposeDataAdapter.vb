' Maps the eaMobileDispose table in SQL Server to and from a typed eaMobileDisposeDataSet, behind
' the standard IDataAdapter contract and its own IeaMobileDisposeDataAdapter interface. Every
' public entry point first calls InitializeMembers to get a fresh data store and state, then opens
' a connection bound to the current transaction, then ends with Cleanup. Reads share one scan
' pipeline: a Scan method builds the SELECT, LoadDataEamobiledispose copies each reader row into
' the detached row held in roweaMobileDispose and appends it. Update walks the changed rows inside
' one transaction and sends each to the insert, update or delete path, raising Updating and
' Updated events around each statement.
Option Strict On
Option Explicit On

Imports Deklarit.Utils
Imports Deklarit.Data
Imports System.Data.Common
Imports System.Threading
Imports System.Globalization
Imports System.Runtime.Serialization

Public Class eaMobileDisposeDataAdapter
	Implements IDataAdapter
	Implements IeaMobileDisposeDataAdapter

	#Region "Private member variables"
	''' <summary>
	''' Target set for the current call; fills and updates point it at the caller's set.
	''' </summary>
	Private eaMobileDisposeSet As eaMobileDisposeDataSet
	''' <summary>
	''' Transaction passed to GetReadWriteConnection; if none is set, Initialize takes one from the
	''' thread's named data slot.
	''' </summary>
	Private daCurrentTransaction As IDbTransaction
	''' <summary>
	''' Working row shared by all private steps. Scans fill it before it is added to the table.
	''' Update points it at the row being saved. Key lookups use a detached row here to carry the
	''' key value into the query.
	''' </summary>
	Private roweaMobileDispose As eaMobileDisposeDataSet.eaMobileDisposeRow 
	''' <summary>
	''' Created by GetFillParameters. Once set, Fill(dataSet) loads the single row whose key is in
	''' its first element, not the whole table.
	''' </summary>
	Private fillDataParameters() As DbParameter
	''' <summary>
	''' Column list shared by all three scan queries, so the reader column order is 0 =
	''' MobileDisposeID, 1 = MobileDisposeAssetNo, 2 = ReasonID.
	''' </summary>
	Private ReadOnly m_SelectString59 As String = "TM1.[MobileDisposeID], TM1.[MobileDisposeAssetNo], TM1.[ReasonID]"
	''' <summary>
	''' 1 while the scan is positioned on a record, 0 once it runs out; FillByMobileDisposeID
	''' returns it as found or not found.
	''' </summary>
	Private RcdFound59 As Short
	Private IsModified As Short
	Private recordCount As Integer
	Private scmdbuf As String
	Private m_WhereString As String
	''' <summary>
	''' True when the row being saved is in Deleted state; chooses Delete over UpdateEamobiledispose
	''' in Update.
	''' </summary>
	Private _Gxremove As Boolean
	Private dsDefault As Deklarit.Data.DataStore
	Private resourceManager As System.Resources.ResourceManager
	Private resourceManagerTables As System.Resources.ResourceManager
	Private connDefault As Deklarit.Data.ReadWriteConnection

	#End Region

	''' <summary>
	''' Rebuilds per-call state: a new empty set, reset fields and a new data store. Every public
	''' method calls this first, so no state leaks between calls. Initialize must run before the
	''' store is built because it resolves the transaction.
	''' </summary>
	Private Sub InitializeMembers()
		eaMobileDisposeSet = New eaMobileDisposeDataSet
		Initialize
		dsDefault = New DataStore(New Deklarit.Data.SqlServer2005Handler, "System.Data.SqlClient", Configuration.ConnectionString, DeklaritTransaction.TransactionSlotName)
	End Sub

	Public Property Transaction As IDbTransaction
		Get
			Return daCurrentTransaction
		End Get
		Set
            daCurrentTransaction = Value
        End Set
    End Property

    ''' <summary>
    ''' The getter always returns Passthrough and the setter discards its value, so callers cannot
    ''' change mapping behaviour.
    ''' </summary>
    Public Property MissingMappingAction As System.Data.MissingMappingAction Implements System.Data.IDataAdapter.MissingMappingAction
        Get
            Return System.Data.MissingMappingAction.Passthrough
        End Get
        Set
        End Set
    End Property

    ''' <summary>
    ''' The getter always returns Ignore and assignments are discarded.
    ''' </summary>
    Public Property MissingSchemaAction As System.Data.MissingSchemaAction Implements System.Data.IDataAdapter.MissingSchemaAction
        Get
            Return System.Data.MissingSchemaAction.Ignore
		End Get
		Set
        End Set
    End Property

    ''' <summary>
    ''' Returns a new empty collection on each call, so any mappings a caller adds are lost.
    ''' </summary>
    Public ReadOnly Property TableMappings As System.Data.ITableMappingCollection Implements System.Data.IDataAdapter.TableMappings
        Get
            Return New DataTableMappingCollection()
        End Get
    End Property

    ''' <summary>
    ''' Returns the tables the set already has, without reading schema from the database; schemaType
    ''' is ignored. An empty set gives a zero-length array, because the upper bound is Count - 1 =
    ''' -1.
    ''' </summary>
    Public Overridable Function FillSchema(dataSet As DataSet, schemaType As SchemaType) As DataTable() Implements System.Data.IDataAdapter.FillSchema
        Dim dataTables = New DataTable(dataSet.Tables.Count - 1) {}
        dataSet.Tables.CopyTo(dataTables, 0)
        Return dataTables
    End Function

    ''' <summary>
    ''' Reads the key from the record's MobileDisposeID field. A DBNull there makes CLng throw
    ''' before any query runs.
    ''' </summary>
    Public Overloads Overridable Function Fill(dataSet As eaMobileDisposeDataSet, dataRecord As System.Data.IDataRecord) As Integer
        Return Fill(dataSet, CLng(dataRecord("MobileDisposeID")))
	End Function

	Public Overloads Overridable Function Fill(dataSet As eaMobileDisposeDataSet, dataRecord As System.Data.DataRow) As Integer
		Return Fill(dataSet, CLng(dataRecord("MobileDisposeID")))
	End Function

	''' <summary>
	''' Loads one row by key and throws eaMobileDisposeNotFoundException when no row matches. It
	''' returns 0 even when a row was loaded.
	''' </summary>
	Public Overloads Overridable Function Fill(dataSet As eaMobileDisposeDataSet, mobileDisposeID As Long) As Integer Implements IeaMobileDisposeDataAdapter.Fill
		If Not FillByMobileDisposeID(dataSet, mobileDisposeID) Then
			Throw New eaMobileDisposeNotFoundException(String.Format(CultureInfo.InvariantCulture, resourceManager.GetString("inex"), resourceManagerTables.GetString("eaMobileDispose")))
		End If
		Return 0
	End Function

	''' <summary>
	''' Without fill parameters this loads the whole table with no row limit (maxRows -1). With
	''' parameters it loads the one row whose key is the first parameter's Value. A null Value or
	''' one that is not a whole number makes Long.Parse throw.
	''' </summary>
	Public Overloads Overridable Function Fill(dataSet As eaMobileDisposeDataSet) As Integer Implements IeaMobileDisposeDataAdapter.Fill
		If fillDataParameters Is Nothing Then
			Try
				InitializeMembers()
				connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)
				eaMobileDisposeSet = dataSet
				' startRow 0 with maxRows -1 selects every row, ordered by MobileDisposeID.
				LoadChildEamobiledispose(0,-1)
				dataSet.AcceptChanges()
			Finally
				Cleanup()
			End Try
		Else
			Fill(dataSet, Long.Parse(fillDataParameters(0).Value.ToString()))
		End If
		Return 0
	End Function

	''' <summary>
	''' Returns True if at least one row matched. The working row is detached; it only carries the
	''' key that ScanByMobileDisposeID reads.
	''' </summary>
	Public Overridable Function FillByMobileDisposeID(dataSet As eaMobileDisposeDataSet, mobileDisposeID As Long) As Boolean Implements IeaMobileDisposeDataAdapter.FillByMobileDisposeID
		InitializeMembers()
		connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)
		eaMobileDisposeSet = dataSet
		roweaMobileDispose = eaMobileDisposeSet.eaMobileDispose.NeweaMobileDisposeRow()
		roweaMobileDispose.MobileDisposeID = mobileDisposeID
		Try
			LoadByMobileDisposeID(0,-1)
			dataSet.AcceptChanges()
		Finally
			Cleanup
		End Try
		If RcdFound59 = 0 Then
			Return False
		End If
		Return True
	End Function
		
	''' <summary>
	''' Appends every row with the given ReasonID to the set; the return value is always 0.
	''' </summary>
	Public Overloads Overridable Function FillByReasonID(dataSet As eaMobileDisposeDataSet, reasonID As Long) As Integer Implements IeaMobileDisposeDataAdapter.FillByReasonID
		InitializeMembers()
		connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)
		eaMobileDisposeSet = dataSet
		roweaMobileDispose = eaMobileDisposeSet.eaMobileDispose.NeweaMobileDisposeRow()
		roweaMobileDispose.ReasonID = reasonID
		Try
			LoadByReasonID(0,-1)
			dataSet.AcceptChanges()
		Finally
			Cleanup
		End Try
		Return 0
	End Function

	''' <summary>
	''' For example, startRow 20 and maxRows 10 load the rows ranked 21 to 30 by MobileDisposeID
	''' among those with this ReasonID.
	''' </summary>
	Public Overloads Overridable Function FillPageByReasonID(dataSet As eaMobileDisposeDataSet, reasonID As Long, startRow As Integer, maxRows As Integer) As Integer Implements IeaMobileDisposeDataAdapter.FillPageByReasonID
		InitializeMembers()
		connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)
		eaMobileDisposeSet = dataSet
		roweaMobileDispose = eaMobileDisposeSet.eaMobileDispose.NeweaMobileDisposeRow()
		roweaMobileDispose.ReasonID = reasonID
		Try
			LoadByReasonID(startRow, maxRows)
			dataSet.AcceptChanges()
		Finally
			Cleanup()
		End Try
		Return 0
	End Function

	''' <summary>
	''' Counts with a NOLOCK read, so the result can include rows from transactions that have not
	''' committed.
	''' </summary>
	Public Overridable Function GetRecordCountByReasonID(reasonID As Long) As Integer Implements IeaMobileDisposeDataAdapter.GetRecordCountByReasonID
		Try
			InitializeMembers()
			Return GetInternalRecordCountByReasonID(reasonID)
		Finally
			Cleanup
		End Try
	End Function

	Private Function GetInternalRecordCountByReasonID(reasonID As Long) As Integer
		connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)
		' The parameter is added only when the returned command has none. This keeps a command
		' that already carries its parameter from getting a duplicate.
		cmeaMobileDisposeSelect1 = connDefault.GetCommand("SELECT COUNT(*) FROM [eaMobileDispose] WITH (NOLOCK) WHERE [ReasonID] = @ReasonID ", false)
		If cmeaMobileDisposeSelect1.IDbCommand.Parameters.Count = 0 Then
			cmeaMobileDisposeSelect1.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@ReasonID", System.Data.DbType.Int64))
		End If
		cmeaMobileDisposeSelect1.SetParameter(0, reasonID)
		eaMobileDisposeSelect1 = cmeaMobileDisposeSelect1.FetchData()
		' Guards against a NULL result by reporting 0.
		If eaMobileDisposeSelect1.IsDBNull(0) Then
			recordCount = 0
		Else
			recordCount = eaMobileDisposeSelect1.GetInt32(0)
		End If
		eaMobileDisposeSelect1.Close()
		Return recordCount
	End Function

	''' <summary>
	''' A typed set is filled directly. Any other DataSet gets a fresh typed set filled and then
	''' merged into it. The merge adds the eaMobileDispose table to the caller's set if it is
	''' missing.
	''' </summary>
	Public Overloads Overridable Function Fill(dataSet As DataSet) As Integer Implements System.Data.IDataAdapter.Fill, IeaMobileDisposeDataAdapter.Fill
		eaMobileDisposeSet = TryCast(dataSet, eaMobileDisposeDataSet)
		If eaMobileDisposeSet IsNot Nothing Then
			Return Fill(eaMobileDisposeSet)
		End If
		eaMobileDisposeSet = New eaMobileDisposeDataSet
		Fill(eaMobileDisposeSet)
		dataSet.Merge(eaMobileDisposeSet)
		Return 0
	End Function

	''' <summary>
	''' Same paging rules as ScanStartEamobiledispose. A negative maxRows loads every row, and
	''' startRow 0 uses TOP instead of ROW_NUMBER.
	''' </summary>
	Public Overloads Overridable Function FillPage(dataSet As eaMobileDisposeDataSet, startRow As Integer, maxRows As Integer) As Integer Implements IeaMobileDisposeDataAdapter.FillPage
		InitializeMembers()
		connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)
		eaMobileDisposeSet = dataSet
		Try
			LoadChildEamobiledispose(startRow, maxRows)
			dataSet.AcceptChanges()
		Finally
			Cleanup
		End Try
		Return 0
	End Function

	Public Overridable Function GetRecordCount() As Integer Implements IeaMobileDisposeDataAdapter.GetRecordCount
		Try
			InitializeMembers()
			Return GetInternalRecordCount()
		Finally
			Cleanup
		End Try
	End Function

	Private Function GetInternalRecordCount() As Integer
		connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)
		cmeaMobileDisposeSelect2 = connDefault.GetCommand("SELECT COUNT(*) FROM [eaMobileDispose] WITH (NOLOCK) ", false)
		eaMobileDisposeSelect2 = cmeaMobileDisposeSelect2.FetchData()
		If eaMobileDisposeSelect2.IsDBNull(0) Then
			recordCount = 0
		Else
			recordCount = eaMobileDisposeSelect2.GetInt32(0)
		End If
		eaMobileDisposeSelect2.Close()
		Return recordCount
	End Function

	''' <summary>
	''' Builds the parameter list once and returns the same array afterwards. Setting its Value
	''' switches Fill(dataSet) to a load by key.
	''' </summary>
	Public Overridable Function GetFillParameters() As IDataParameter() Implements System.Data.IDataAdapter.GetFillParameters
		If fillDataParameters Is Nothing Then 
			Dim dbFactory = DbProviderFactories.GetFactory("System.Data.SqlClient")
			Dim param As DbParameter
			param = dbFactory.CreateParameter
			param.ParameterName = "MobileDisposeID"
			param.DbType = System.Data.DbType.Int64
			fillDataParameters=New DbParameter(){param} 
		End If
		Return fillDataParameters
	End Function

	''' <summary>
	''' Saves every changed row in one transaction and commits only if all rows succeed. Any
	''' exception rolls back the whole batch and is thrown again. AcceptChanges runs only after the
	''' commit, so a failed save leaves the caller's row states untouched for a retry.
	''' </summary>
	Public Overridable Function Update(dataSet As DataSet) As Integer Implements IDataAdapter.Update, IeaMobileDisposeDataAdapter.Update
		InitializeMembers()

		' A null argument leads to the ArgumentException below. A DataSet of another type makes
		' this cast throw instead.
		eaMobileDisposeSet = CType(DataSet, eaMobileDisposeDataSet)
		connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)

		If eaMobileDisposeSet Is Nothing = False Then
			Try
				connDefault.BeginTransaction
				For Each rowCurrent As eaMobileDisposeDataSet.eaMobileDisposeRow In eaMobileDisposeSet.eaMobileDispose					
					roweaMobileDispose = rowCurrent
					' Unchanged rows are skipped without touching the database.
					If Not Helpers.IsRowChanged(roweaMobileDispose) Then
						Continue For
					End If
					' Must run before the branch: it sets Gx_mode, captures the original values
					' for the concurrency check, and swaps deleted rows for readable copies.
					ReadRowEamobiledispose()
					If roweaMobileDispose.RowState = DataRowState.Added Then
						InsertEamobiledispose()
					Else
						If _Gxremove Then
							Delete()
						Else
							UpdateEamobiledispose()
						End If
					End If
				Next
				connDefault.Commit
				dataSet.AcceptChanges()
			Catch ex As Exception
				connDefault.Rollback
				Throw ex
			Finally
				Cleanup
			End Try
		Else
			Cleanup
			Throw New System.ArgumentException(resourceManager.GetString("nulldset"))
		End If
		Return 0
	End Function

#Region "Load Row methods"

	Private Sub LoadRowEamobiledispose()
		AddRowEamobiledispose
	End Sub

	''' <summary>
	''' The mode comes from the row state. Original values are captured for the concurrency check
	''' that runs later. Added rows have no Original version, so their current values are used
	''' instead.
	''' </summary>
	Private Sub ReadRowEamobiledispose()
		Gx_mode = deklarit.Utils.Mode.FromRowState(roweaMobileDispose.RowState)
		If roweaMobileDispose.RowState <> DataRowState.Added Then
			m__MobileDisposeAssetNoOriginal = roweaMobileDispose("MobileDisposeAssetNo", DataRowVersion.Original)
			m__ReasonIDOriginal = roweaMobileDispose("ReasonID", DataRowVersion.Original)
		Else
			m__MobileDisposeAssetNoOriginal = roweaMobileDispose("MobileDisposeAssetNo")
			m__ReasonIDOriginal = roweaMobileDispose("ReasonID")
		End If

		_Gxremove = roweaMobileDispose.RowState = DataRowState.Deleted
		If _Gxremove Then
			' A deleted DataRow cannot be read through its current version. A copy of its original
			' values is used, so the key and originals can still be read.
			roweaMobileDispose = CType(DataSetUtil.CloneOriginalDataRow(roweaMobileDispose), eaMobileDisposeDataSet.eaMobileDisposeRow)
		End If
	End Sub
#End Region

#Region "Check Foreign Keys"

	''' <summary>
	''' Runs after a statement reports a foreign key error, and always throws. It throws
	''' eaReasonForeignKeyNotFoundException when no eaReason row has this ReasonID. If that row
	''' exists, the error came from another constraint, so it throws the general
	''' ForeignKeyNotFoundException.
	''' </summary>
	Private Sub CheckIntegrityErrorsEamobiledispose() 

		Dim eaReasoncmd = connDefault.GetCommand("SELECT [ReasonID] FROM [eaReason] WITH (NOLOCK) WHERE [ReasonID] = @ReasonID ", false)
		If eaReasoncmd.IDbCommand.Parameters.Count = 0 Then
			eaReasoncmd.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@ReasonID", System.Data.DbType.Int64))
		End If

		eaReasoncmd.SetParameter(0, roweaMobileDispose("ReasonID"))

		Dim eaReasonDataReader = eaReasoncmd.FetchData()

		If eaReasoncmd.HasMoreRows = False Then
			eaReasonDataReader.Close
			Throw New eaReasonForeignKeyNotFoundException(String.Format(CultureInfo.InvariantCulture, resourceManager.GetString("inex"), resourceManagerTables.GetString("eaReason")))
		End If

		eaReasonDataReader.Close
		Throw New ForeignKeyNotFoundException(resourceManager.GetString("refinterror")) ' Other non existing FK in eaReason
	End Sub
#End Region

#Region "Private GetByPrimaryKey methods"

	''' <summary>
	''' Reloads the working row's columns from the database by its MobileDisposeID. RcdFound59 is
	''' set to 1 if the row exists and 0 if not.
	''' </summary>
	Private Sub GetByPrimaryKey()
		Dim GetByPrimaryKeycmd = connDefault.GetCommand("SELECT [MobileDisposeID], [MobileDisposeAssetNo], [ReasonID] FROM [eaMobileDispose] WITH (NOLOCK) WHERE [MobileDisposeID] = @MobileDisposeID ", false)

		If GetByPrimaryKeycmd.IDbCommand.Parameters.Count = 0 Then
			GetByPrimaryKeycmd.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@MobileDisposeID", System.Data.DbType.Int64))
		End If

		GetByPrimaryKeycmd.SetParameter(0, roweaMobileDispose("MobileDisposeID"))

		Dim GetByPrimaryKeyRows = GetByPrimaryKeycmd.FetchData()

		If GetByPrimaryKeycmd.HasMoreRows Then
			RcdFound59 = 1
			roweaMobileDispose("MobileDisposeID") = dsDefault.Db.GetInt64(GetByPrimaryKeyRows, 0)
			roweaMobileDispose("MobileDisposeAssetNo") = dsDefault.Db.GetString(GetByPrimaryKeyRows, 1)
			roweaMobileDispose("ReasonID") = dsDefault.Db.GetInt64(GetByPrimaryKeyRows, 2)
			sMode59 = Gx_mode
			Gx_mode = StatementType.Select
			Gx_mode = sMode59
		Else
			RcdFound59 = 0
		End If

		GetByPrimaryKeyRows.Close
	End Sub
#End Region

#Region "Check Optimistic Concurrency"

	''' <summary>
	''' Skipped for inserts as long as Gx_mode holds Insert. For other modes it reads the stored row
	''' under UPDLOCK, so the row stays locked until the transaction ends. It throws DataLocked if
	''' the row cannot be locked. It throws DataChanged if the row is gone or its
	''' MobileDisposeAssetNo or ReasonID differ from the values captured when the row was read.
	''' </summary>
	Private Sub CheckOptimisticConcurrencyEamobiledispose()
		If Gx_mode <> StatementType.Insert Then

			Dim eaMobileDisposecmd = connDefault.GetCommand("SELECT [MobileDisposeID], [MobileDisposeAssetNo], [ReasonID] FROM [eaMobileDispose] WITH (UPDLOCK) WHERE [MobileDisposeID] = @MobileDisposeID ", false)

			If eaMobileDisposecmd.IDbCommand.Parameters.Count = 0 Then
				eaMobileDisposecmd.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@MobileDisposeID", System.Data.DbType.Int64))
			End If

			eaMobileDisposecmd.SetParameter(0, roweaMobileDispose("MobileDisposeID"))

			Dim eaMobileDisposeDr = eaMobileDisposecmd.FetchData()

			If eaMobileDisposecmd.Locked Then
				eaMobileDisposeDr.Close
				Throw New eaMobileDisposeDataLockedException(String.Format(CultureInfo.InvariantCulture, resourceManager.GetString("lock"),resourceManagerTables.GetString("eaMobileDispose")))
			End If

			If (eaMobileDisposecmd.HasMoreRows = False) OrElse ((StringUtil.ObjectStringEquals(m__MobileDisposeAssetNoOriginal, dsDefault.Db.GetString(eaMobileDisposeDr, 1)) = False) OrElse (Not m__ReasonIDOriginal.Equals(dsDefault.Db.GetInt64(eaMobileDisposeDr, 2)))) Then
				eaMobileDisposeDr.Close
				Throw New eaMobileDisposeDataChangedException(String.Format(CultureInfo.InvariantCulture, resourceManager.GetString("waschg"),resourceManagerTables.GetString("eaMobileDispose")))
			End If

			eaMobileDisposeDr.Close()

		End If
	End Sub
#End Region

#Region "Insert Records"

	''' <summary>
	''' Updating handlers run before the parameters are read, so their changes to the row reach the
	''' database. The error mask bits make the command report foreign key and duplicate key failures
	''' through its flags. These flags are checked below.
	''' </summary>
	Private Sub InsertEamobiledispose()
		CheckOptimisticConcurrencyEamobiledispose
		AfterConfirmEamobiledispose()
		Dim eaMobileDisposeInsertCmd = connDefault.GetCommand(
		  "INSERT INTO [eaMobileDispose] ([MobileDisposeAssetNo], [ReasonID]) " +
		  "VALUES (@MobileDisposeAssetNo, @ReasonID); SELECT SCOPE_IDENTITY()",false)

		If eaMobileDisposeInsertCmd.IDbCommand.Parameters.Count = 0 Then
			eaMobileDisposeInsertCmd.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@MobileDisposeAssetNo", System.Data.DbType.String, 50))
			eaMobileDisposeInsertCmd.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@ReasonID", System.Data.DbType.Int64))
		End If

		eaMobileDisposeInsertCmd.ErrorMask = eaMobileDisposeInsertCmd.ErrorMask Or Deklarit.Data.ErrorMask.Foreignkey
		eaMobileDisposeInsertCmd.ErrorMask = eaMobileDisposeInsertCmd.ErrorMask Or Deklarit.Data.ErrorMask.Duplicatekey

		eaMobileDisposeInsertCmd.SetParameter(0,roweaMobileDispose("MobileDisposeAssetNo"))
		eaMobileDisposeInsertCmd.SetParameter(1,roweaMobileDispose("ReasonID"))

		Dim eaMobileDisposeInsertReader As System.Data.IDataReader = eaMobileDisposeInsertCmd.FetchData()
		If (eaMobileDisposeInsertCmd.ForeignKeyError OrElse eaMobileDisposeInsertCmd.DupKey) = False Then
			' SCOPE_IDENTITY returns a numeric value that the reader yields as Decimal, so it is
			' converted to Long. The new identity is written back into the caller's row. It is
			' skipped on failure because no value was produced.
			roweaMobileDispose.MobileDisposeID = CLng(eaMobileDisposeInsertReader.GetDecimal(0))
		End If
		eaMobileDisposeInsertReader.Close()

		If eaMobileDisposeInsertCmd.ForeignKeyError Then
			CheckIntegrityErrorsEamobiledispose()
		End If
		If eaMobileDisposeInsertCmd.DupKey Then
			' The row is not inserted, and the exception rolls back the enclosing Update.
			Throw New System.Data.ConstraintException(String.Format(CultureInfo.InvariantCulture, "Duplicate key in {0}", resourceManagerTables.GetString("eaMobileDispose")))
		End If

		OneaMobileDisposeUpdated(New eaMobileDisposeEventArgs(roweaMobileDispose, StatementType.Insert))
		EndLevelEamobiledispose()
	End Sub
#End Region

#Region "Update Records"

	''' <summary>
	''' Writes both non-key columns by MobileDisposeID after the concurrency check passes. Only
	''' foreign key errors are requested here, and they are sent to
	''' CheckIntegrityErrorsEamobiledispose.
	''' </summary>
	Private Sub UpdateEamobiledispose()
		CheckOptimisticConcurrencyEamobiledispose
		AfterConfirmEamobiledispose()
        Dim eaMobileDisposeUpdateCmd = connDefault.GetCommand("UPDATE [eaMobileDispose] SET [MobileDisposeAssetNo]=@MobileDisposeAssetNo, [ReasonID]=@ReasonID  WHERE [MobileDisposeID] = @MobileDisposeID", false)

		If eaMobileDisposeUpdateCmd.IDbCommand.Parameters.Count = 0 Then
			eaMobileDisposeUpdateCmd.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@MobileDisposeAssetNo", System.Data.DbType.String, 50))
			eaMobileDisposeUpdateCmd.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@ReasonID", System.Data.DbType.Int64))
			eaMobileDisposeUpdateCmd.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@MobileDisposeID", System.Data.DbType.Int64))
		End If

		eaMobileDisposeUpdateCmd.ErrorMask = eaMobileDisposeUpdateCmd.ErrorMask Or Deklarit.Data.ErrorMask.Foreignkey

		eaMobileDisposeUpdateCmd.SetParameter(0,roweaMobileDispose("MobileDisposeAssetNo"))
		eaMobileDisposeUpdateCmd.SetParameter(1,roweaMobileDispose("ReasonID"))
		eaMobileDisposeUpdateCmd.SetParameter(2,roweaMobileDispose("MobileDisposeID"))

		eaMobileDisposeUpdateCmd.ExecuteStmt()
		If eaMobileDisposeUpdateCmd.ForeignKeyError Then
			CheckIntegrityErrorsEamobiledispose()
		End If
		OneaMobileDisposeUpdated(New eaMobileDisposeEventArgs(roweaMobileDispose, StatementType.Update))
		EndLevelEamobiledispose()
	End Sub
#End Region

#Region "Delete Records"

	''' <summary>
	''' Deletes by key after the concurrency check. A foreign key error means other rows still
	''' reference this one; it is raised as ForeignKeyNotFoundException.
	''' </summary>
	Private Sub Delete()
		Gx_mode = StatementType.Delete
		CheckOptimisticConcurrencyEamobiledispose
		AfterConfirmEamobiledispose()
        Dim eaMobileDisposeDeleteCmd = connDefault.GetCommand("DELETE FROM [eaMobileDispose]  WHERE [MobileDisposeID] = @MobileDisposeID", false)
		If eaMobileDisposeDeleteCmd.IDbCommand.Parameters.Count = 0 Then
			eaMobileDisposeDeleteCmd.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@MobileDisposeID", System.Data.DbType.Int64))
		End If
		eaMobileDisposeDeleteCmd.ErrorMask = eaMobileDisposeDeleteCmd.ErrorMask Or Deklarit.Data.ErrorMask.Foreignkey
		eaMobileDisposeDeleteCmd.SetParameter(0,roweaMobileDispose("MobileDisposeID"))
		eaMobileDisposeDeleteCmd.ExecuteStmt()
		If eaMobileDisposeDeleteCmd.ForeignKeyError Then
			Throw New ForeignKeyNotFoundException(resourceManager.GetString("refinterror"))
		End If
		OneaMobileDisposeUpdated(New eaMobileDisposeEventArgs(roweaMobileDispose, StatementType.Delete))
		' Applies to the copy made in ReadRowEamobiledispose, not to the caller's row, which is
		' already marked Deleted.
		roweaMobileDispose.Delete()
		sMode59 = Gx_mode
		Gx_mode = StatementType.Delete
		EndLevelEamobiledispose()
		Gx_mode = sMode59
	End Sub
#End Region

	''' <summary>
	''' Resets the modified flag after each row finishes its save.
	''' </summary>
	Private Sub EndLevelEamobiledispose()
		IsModified = 0
	End Sub
#Region "Scan Records"

	''' <summary>
	''' Builds one of three queries from maxRows and startRow, all ordered by MobileDisposeID.
	''' maxRows 5 with startRow 0 gives TOP 5. maxRows 5 with startRow 10 gives ROW_NUMBER rows 11
	''' to 15. A negative maxRows gives no limit. The numbers are joined into the text as integers,
	''' and the key goes in as a parameter.
	''' </summary>
	Private Sub ScanByMobileDisposeID(startRow As Integer, maxRows As Integer)
		m_WhereString = " WHERE TM1.[MobileDisposeID] = @MobileDisposeID"
		If maxRows >= 0 Then
			If (startRow = 0) Then
				scmdbuf = "SELECT TOP " + maxRows.ToString + "  " + m_SelectString59 + "  FROM [eaMobileDispose] TM1 WITH (NOLOCK)"+m_WhereString+" ORDER BY TM1.[MobileDisposeID]"
			Else
				scmdbuf = " SELECT * FROM ( SELECT  " + m_SelectString59 + ", ROW_NUMBER() OVER  (  ORDER BY TM1.[MobileDisposeID] ) AS DK_PAGENUM   FROM [eaMobileDispose] TM1 WITH (NOLOCK) "+m_WhereString+" ) AS DK_PAGE WHERE DK_PAGENUM BETWEEN " + (startRow + 1).ToString + " AND " + (startRow + maxRows).ToString
			End If
		Else
			scmdbuf = "SELECT " + m_SelectString59 + " FROM [eaMobileDispose] TM1 WITH (NOLOCK)"+m_WhereString+" ORDER BY TM1.[MobileDisposeID] "
		End If
		cmeaMobileDisposeSelect5 = connDefault.GetCommand(scmdbuf,false)
		If cmeaMobileDisposeSelect5.IDbCommand.Parameters.Count = 0 Then
			cmeaMobileDisposeSelect5.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@MobileDisposeID", System.Data.DbType.Int64))
		End If
		cmeaMobileDisposeSelect5.SetParameter(0,roweaMobileDispose("MobileDisposeID"))
		eaMobileDisposeSelect5 = cmeaMobileDisposeSelect5.FetchData()
		' Cleared so that ScanLoadEamobiledispose alone decides whether a first record exists.
		RcdFound59 = 0
		ScanLoadEamobiledispose
		LoadDataEamobiledispose(maxRows)
	End Sub

	Private Sub ScanByReasonID(startRow As Integer, maxRows As Integer)
		m_WhereString = " WHERE TM1.[ReasonID] = @ReasonID"
		If maxRows >= 0 Then
			If (startRow = 0) Then
				scmdbuf = "SELECT TOP " + maxRows.ToString + "  " + m_SelectString59 + "  FROM [eaMobileDispose] TM1 WITH (NOLOCK)"+m_WhereString+" ORDER BY TM1.[MobileDisposeID]"
			Else
				scmdbuf = " SELECT * FROM ( SELECT  " + m_SelectString59 + ", ROW_NUMBER() OVER  (  ORDER BY TM1.[MobileDisposeID] ) AS DK_PAGENUM   FROM [eaMobileDispose] TM1 WITH (NOLOCK) "+m_WhereString+" ) AS DK_PAGE WHERE DK_PAGENUM BETWEEN " + (startRow + 1).ToString + " AND " + (startRow + maxRows).ToString
			End If
		Else
			scmdbuf = "SELECT " + m_SelectString59 + " FROM [eaMobileDispose] TM1 WITH (NOLOCK)"+m_WhereString+" ORDER BY TM1.[MobileDisposeID] "
		End If
		cmeaMobileDisposeSelect5 = connDefault.GetCommand(scmdbuf,false)
		If cmeaMobileDisposeSelect5.IDbCommand.Parameters.Count = 0 Then
			cmeaMobileDisposeSelect5.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@ReasonID", System.Data.DbType.Int64))
		End If
		cmeaMobileDisposeSelect5.SetParameter(0,roweaMobileDispose("ReasonID"))
		eaMobileDisposeSelect5 = cmeaMobileDisposeSelect5.FetchData()
		RcdFound59 = 0
		ScanLoadEamobiledispose
		LoadDataEamobiledispose(maxRows)
	End Sub

	''' <summary>
	''' Same paging rules as ScanByMobileDisposeID, with no WHERE clause, so it covers the whole
	''' table.
	''' </summary>
	Private Sub ScanStartEamobiledispose(startRow As Integer, maxRows As Integer)
		m_WhereString = ""
		If maxRows >= 0 Then
			If (startRow = 0) Then
				scmdbuf = "SELECT TOP " + maxRows.ToString + "  " + m_SelectString59 + "  FROM [eaMobileDispose] TM1 WITH (NOLOCK)"+m_WhereString+" ORDER BY TM1.[MobileDisposeID]"
			Else
				scmdbuf = " SELECT * FROM ( SELECT  " + m_SelectString59 + ", ROW_NUMBER() OVER  (  ORDER BY TM1.[MobileDisposeID] ) AS DK_PAGENUM   FROM [eaMobileDispose] TM1 WITH (NOLOCK) "+m_WhereString+" ) AS DK_PAGE WHERE DK_PAGENUM BETWEEN " + (startRow + 1).ToString + " AND " + (startRow + maxRows).ToString
			End If
		Else
			scmdbuf = "SELECT " + m_SelectString59 + " FROM [eaMobileDispose] TM1 WITH (NOLOCK)"+m_WhereString+" ORDER BY TM1.[MobileDisposeID] "
		End If
		cmeaMobileDisposeSelect5 = connDefault.GetCommand(scmdbuf,false)
		eaMobileDisposeSelect5 = cmeaMobileDisposeSelect5.FetchData()
		RcdFound59 = 0
		ScanLoadEamobiledispose
		LoadDataEamobiledispose(maxRows)
	End Sub

	''' <summary>
	''' Moves the reader forward and stores the result in HasMoreRows, which ScanLoadEamobiledispose
	''' checks.
	''' </summary>
	Private Sub ScanNextEamobiledispose()
		cmeaMobileDisposeSelect5.HasMoreRows = eaMobileDisposeSelect5.Read()
		RcdFound59 = 0
		ScanLoadEamobiledispose()
	End Sub

	''' <summary>
	''' HasMoreRows is treated as meaning the reader is on a row. The three columns are copied into
	''' the detached working row, which is not yet in the table.
	''' </summary>
	Private Sub ScanLoadEamobiledispose()
		Gx_mode = StatementType.Select
		If cmeaMobileDisposeSelect5.HasMoreRows Then
			RcdFound59 = 1
			roweaMobileDispose("MobileDisposeID") = dsDefault.Db.GetInt64(eaMobileDisposeSelect5, 0)
			roweaMobileDispose("MobileDisposeAssetNo") = dsDefault.Db.GetString(eaMobileDisposeSelect5, 1)
			roweaMobileDispose("ReasonID") = dsDefault.Db.GetInt64(eaMobileDisposeSelect5, 2)
		End If
	End Sub

	Private Sub ScanEndEamobiledispose()
		eaMobileDisposeSelect5.Close()
	End Sub
#End Region

	''' <summary>
	''' Raises Updating with the current row and mode before each insert, update or delete
	''' statement.
	''' </summary>
	Private Sub AfterConfirmEamobiledispose()
		OneaMobileDisposeUpdating(New eaMobileDisposeEventArgs(roweaMobileDispose, Gx_mode))
	End Sub

#Region "Fill Childs"

	Private Sub CreateNewRowEamobiledispose()
		roweaMobileDispose = eaMobileDisposeSet.eaMobileDispose.NeweaMobileDisposeRow()
	End Sub


	''' <summary>
	''' EnforceConstraints is saved and restored around the bulk load. BeginLoadData and EndLoadData
	''' suspend notifications, index upkeep and constraint checks while rows are appended.
	''' </summary>
	Private Sub LoadChildEamobiledispose(startRow As Integer, maxRows As Integer)
		CreateNewRowEamobiledispose
		Dim enforceConstraints = eaMobileDisposeSet.EnforceConstraints
		eaMobileDisposeSet.eaMobileDispose.BeginLoadData
		ScanStartEamobiledispose(startRow, maxRows)
		eaMobileDisposeSet.eaMobileDispose.EndLoadData
		eaMobileDisposeSet.EnforceConstraints = enforceConstraints
	End Sub

	''' <summary>
	''' Adds the filled working row, then makes a fresh detached row for the next record, then reads
	''' on. The loop stops when records run out or totalRows reaches maxRows. A negative maxRows
	''' never equals the count, so all rows load. For example, maxRows 3 over 5 matches adds 3.
	''' RcdFound59 ends as 1 whenever at least one row was added.
	''' </summary>
	Private Sub LoadDataEamobiledispose(maxRows As Integer)
		Dim totalRows As Integer = 0
		If RcdFound59 <> 0 Then
			ScanLoadEamobiledispose
			Do While (RcdFound59 <> 0) AndAlso (totalRows <> maxRows)
				totalRows += 1
				LoadRowEamobiledispose
				CreateNewRowEamobiledispose
				ScanNextEamobiledispose
			Loop
		End If
		If totalRows > 0 Then
			RcdFound59 = 1
		End If
		ScanEndEamobiledispose
		If eaMobileDisposeSet.eaMobileDispose.Count > 0 Then
			' Leaves the working row on the last table row instead of the unused detached row made
			' last in the loop.
			roweaMobileDispose = eaMobileDisposeSet.eaMobileDispose(eaMobileDisposeSet.eaMobileDispose.Count - 1)
		End If
	End Sub
#End Region

#Region "Load Records based on PrimaryKey"

	''' <summary>
	''' Same load wrapper as LoadChildEamobiledispose, without creating a new row. The caller
	''' already put the key into the detached working row.
	''' </summary>
	Private Sub LoadByMobileDisposeID(startRow As Integer, maxRows As Integer)
		Dim enforceConstraints = eaMobileDisposeSet.EnforceConstraints
		eaMobileDisposeSet.eaMobileDispose.BeginLoadData
		ScanByMobileDisposeID(startRow, maxRows)
		eaMobileDisposeSet.eaMobileDispose.EndLoadData
		eaMobileDisposeSet.EnforceConstraints = enforceConstraints
		If eaMobileDisposeSet.eaMobileDispose.Count > 0 Then
			roweaMobileDispose = eaMobileDisposeSet.eaMobileDispose(eaMobileDisposeSet.eaMobileDispose.Count - 1)
		End If
	End Sub

	Private Sub LoadByReasonID(startRow As Integer, maxRows As Integer)
		Dim enforceConstraints = eaMobileDisposeSet.EnforceConstraints
		eaMobileDisposeSet.eaMobileDispose.BeginLoadData
		ScanByReasonID(startRow, maxRows)
		eaMobileDisposeSet.eaMobileDispose.EndLoadData
		eaMobileDisposeSet.EnforceConstraints = enforceConstraints
		If eaMobileDisposeSet.eaMobileDispose.Count > 0 Then
			roweaMobileDispose = eaMobileDisposeSet.eaMobileDispose(eaMobileDisposeSet.eaMobileDispose.Count - 1)
		End If
	End Sub
#End Region

	Private Sub AddRowEamobiledispose()
		eaMobileDisposeSet.eaMobileDispose.AddeaMobileDisposeRow(roweaMobileDispose)
	End Sub

	''' <summary>
	''' Raised after each row's statement succeeds, with the row and its statement type.
	''' </summary>
	Public Event eaMobileDisposeUpdated As eaMobileDisposeUpdateEventHandler

	Private Sub OneaMobileDisposeUpdated(e As eaMobileDisposeEventArgs)
		If Not eaMobileDisposeUpdatedEvent Is Nothing Then
			RaiseEvent eaMobileDisposeUpdated(Me, e)
		End If

	End Sub

	''' <summary>
	''' Raised before each row's statement; handlers see and may change the row before its values
	''' become parameters.
	''' </summary>
	Public Event eaMobileDisposeUpdating As eaMobileDisposeUpdateEventHandler

	Private Sub OneaMobileDisposeUpdating(e As eaMobileDisposeEventArgs)
		If Not eaMobileDisposeUpdatingEvent Is Nothing Then
			RaiseEvent eaMobileDisposeUpdating(Me, e)
		End If

	End Sub

	''' <summary>
	''' Disposes the data store made by InitializeMembers; every public method reaches this in a
	''' Finally or before throwing.
	''' </summary>
	Protected Sub Cleanup()
		dsDefault.Dispose()
	End Sub

	''' <summary>
	''' Resets per-call fields and loads the message resources used in exception texts. An
	''' explicitly set Transaction takes priority over the thread-slot transaction.
	''' </summary>
	Private Sub Initialize()
		resourceManager = Deklarit.Utils.ResourceManager.Instance
		resourceManagerTables = New System.Resources.ResourceManager("Tables", System.Reflection.Assembly.GetExecutingAssembly())
		RcdFound59 = 0
		scmdbuf = ""
		recordCount = 0
		_Gxremove = False
		m__MobileDisposeAssetNoOriginal = New Object
		m__ReasonIDOriginal = New Object
		IsModified = 0
		m_WhereString = ""
		If Transaction Is Nothing Then
			Transaction = CType(Thread.GetData(Thread.GetNamedDataSlot(DeklaritTransaction.TransactionSlotName)), IDbTransaction)
		End If
	End Sub

	''' <summary>
	''' Thrown by Fill(dataSet, mobileDisposeID) when no row has the requested key.
	''' </summary>
	<Serializable()> _
	Public Class eaMobileDisposeNotFoundException
		Inherits Deklarit.DataNotFoundException

		Public Sub New()
			MyBase.New
		End Sub

		Public Sub New(ByVal message As String)
			MyBase.New(message)
		End Sub

		Public Sub New(ByVal message As String, ByVal inner As Exception)
			MyBase.New(message, inner)
		End Sub

		''' <summary>
		''' Needed so the exception can be rebuilt during deserialization.
		''' </summary>
		Protected Sub New(ByVal info As SerializationInfo, ByVal context As StreamingContext)
			MyBase.New(info, context)
		End Sub

	End Class

	''' <summary>
	''' Thrown when a saved row's ReasonID matches no eaReason row.
	''' </summary>
	<Serializable()> _
	Public Class eaReasonForeignKeyNotFoundException
		Inherits Deklarit.ForeignKeyNotFoundException

		Public Sub New()
			MyBase.New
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
	''' Thrown for foreign key failures not explained by a missing eaReason row, including deletes
	''' of rows that are still referenced.
	''' </summary>
	<Serializable()> _
	Public Class ForeignKeyNotFoundException
		Inherits Deklarit.ForeignKeyNotFoundException

		Public Sub New()
			MyBase.New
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
	''' Thrown when the row cannot be locked for the concurrency check.
	''' </summary>
	<Serializable()> _
	Public Class eaMobileDisposeDataLockedException
		Inherits Deklarit.DataLockedException

		Public Sub New()
			MyBase.New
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
	''' Thrown when the stored row is gone or differs from the values it had when read.
	''' </summary>
	<Serializable()> _
	Public Class eaMobileDisposeDataChangedException
		Inherits Deklarit.DataChangedException

		Public Sub New()
			MyBase.New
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
	''' Carries the affected row and statement type to Updating and Updated handlers. Row is
	''' settable, but the adapter keeps using its own working row.
	''' </summary>
	Public Class eaMobileDisposeEventArgs
		Inherits EventArgs

		Public Sub New(ByVal row As eaMobileDisposeDataSet.eaMobileDisposeRow, ByVal statementType As System.Data.StatementType)
			m_dataRow = row
			m_statementType = statementType
		End Sub

		Public ReadOnly Property StatementType() As System.Data.StatementType
			Get
				Return m_statementType
			End Get
		End Property

		Public Property Row() As eaMobileDisposeDataSet.eaMobileDisposeRow
			Get
				Return m_dataRow
			End Get
			Set
				m_dataRow = Value
			End Set
		End Property

		Private m_statementType As System.Data.StatementType
		Private m_dataRow As eaMobileDisposeDataSet.eaMobileDisposeRow

	End Class

    Public Delegate Sub eaMobileDisposeUpdateEventHandler(sender As Object, e As eaMobileDisposeEventArgs)
    ''' <summary>
    ''' Reader and command pair for the count by ReasonID; the reader is closed before the count
    ''' returns.
    ''' </summary>
    Private eaMobileDisposeSelect1 As System.Data.IDataReader
	Private cmeaMobileDisposeSelect1 As Deklarit.Data.ReadWriteCommand
	Private cmeaMobileDisposeSelect2 As Deklarit.Data.ReadWriteCommand
	Private eaMobileDisposeSelect2 As System.Data.IDataReader
    ''' <summary>
    ''' Command and reader shared by every scan. The reader stays open across
    ''' ScanNextEamobiledispose calls until ScanEndEamobiledispose closes it.
    ''' </summary>
    Private cmeaMobileDisposeSelect5 As Deklarit.Data.ReadWriteCommand
    Private eaMobileDisposeSelect5 As System.Data.IDataReader
    Private Gx_mode As System.Data.StatementType ' Interpretation Mode
	''' <summary>
	''' Holds Gx_mode while Delete briefly switches it, so the mode can be restored afterwards.
	''' </summary>
	Private sMode59 As System.Data.StatementType
	''' <summary>
	''' Values captured by ReadRowEamobiledispose and compared with the stored row in
	''' CheckOptimisticConcurrencyEamobiledispose.
	''' </summary>
	Private m__MobileDisposeAssetNoOriginal As Object
	Private m__ReasonIDOriginal As Object

End Class
