''' <summary>
''' Loads rows of the eaMobileMove table from SQL Server into the typed eaMobileMoveDataSet and
''' writes changed rows back, behind the IDataAdapter contract. Each public Fill, FillPage, Update
''' or record-count call first builds a fresh DataStore through InitializeMembers, then binds the
''' caller's data set to eaMobileMoveSet, and disposes the store in Cleanup when it finishes. Reads
''' go through a scan pipeline: it builds a SELECT, which can be unfiltered, filtered by key or
''' paged, and then copies each fetched record into roweaMobileMove before adding that row to the
''' table. Update walks the changed rows inside one transaction and checks each against the
''' database's current values under UPDLOCK before it inserts, updates or deletes, raising Updating
''' and Updated events around each statement. Fields such as roweaMobileMove, Gx_mode and RcdFound58
''' carry state between these private steps, so one instance serves one call at a time.
''' </summary>
Public Class eaMobileMoveDataAdapter
	Implements System.Data.IDataAdapter, IeaMobileMoveDataAdapter

	' Private variable to hold a reference to the data set
	Private eaMobileMoveSet As eaMobileMoveDataSet

	' Holds the current transaction for the adapter
	Private daCurrentTransaction As System.Data.IDbTransaction

	' Private variables to hold references to database objects
	Private roweaMobileMove As eaMobileMoveDataSet.eaMobileMoveRow

	' Holds the parameters for the Fill method(s)
	Private fillDataParameters() As System.Data.Common.DbParameter
	
	''' <summary>
	''' Replaces eaMobileMoveSet with an empty set, so every caller must assign its own data set
	''' only after calling this, as the Fill and Update methods do. The new DataStore pairs the
	''' SqlClient provider with the configured connection string and the named thread slot from
	''' which Initialize reads an ambient transaction.
	''' </summary>
	Private Sub InitializeMembers()
    eaMobileMoveSet = new eaMobileMoveDataSet()
		Initialize()
		dsDefault = New Deklarit.Data.DataStore(New Deklarit.Data.SqlServer2005Handler(), "System.Data.SqlClient", Configuration.ConnectionString, DeklaritTransaction.TransactionSlotName)
	End Sub

	' Gets or sets IDbTransaction for the DataAdapter.
    Public Property Transaction() As System.Data.IDbTransaction
		Get
			Return daCurrentTransaction
		End Get
		Set(ByVal Value As System.Data.IDbTransaction)
			daCurrentTransaction = Value
		End Set
	End Property

	Property MissingMappingAction() As System.Data.MissingMappingAction Implements System.Data.IDataAdapter.MissingMappingAction
		Get
			' The getter always reports Passthrough, and the setter discards whatever value it is
			' given.
			Return System.Data.MissingMappingAction.Passthrough
		End Get
		Set(ByVal Value As System.Data.MissingMappingAction)

		End Set
	End Property

	Property MissingSchemaAction() As System.Data.MissingSchemaAction Implements System.Data.IDataAdapter.MissingSchemaAction
		Get
			' The getter always reports Ignore, and the setter discards its value.
			Return System.Data.MissingSchemaAction.Ignore
		End Get
		Set(ByVal Value As System.Data.MissingSchemaAction)

		End Set
	End Property

	ReadOnly Property TableMappings() As System.Data.ITableMappingCollection Implements System.Data.IDataAdapter.TableMappings
		Get
			' Each read returns a new, empty collection, so the adapter keeps none of the mappings
			' added to it.
			Return New System.Data.Common.DataTableMappingCollection
		End Get
	End Property

	''' <summary>
	''' Adds no schema and ignores schemaType; it only copies the tables already present in the data
	''' set into an array and returns it.
	''' </summary>
	Public Overridable Function FillSchema(ByVal dataSet As System.Data.DataSet, ByVal schemaType As SchemaType) As System.Data.DataTable() Implements System.Data.IDataAdapter.FillSchema
		Dim arr(dataSet.Tables.Count - 1) As System.Data.DataTable
		dataSet.Tables.CopyTo(arr, 0)
		Return arr
	End Function

	' Fill method(s)
    Overridable Function Fill(ByVal dataSet As eaMobileMoveDataSet, ByVal dataRecord As IDataRecord) As Integer
        ' Takes the key from the record's eaMobileMoveID column and converts it with CLng, then
        ' defers to the Long overload, which throws when no row has that key.
        Return [Fill](dataSet, CLng(dataRecord("eaMobileMoveID")))
    End Function

    Overridable Function Fill(ByVal dataSet As eaMobileMoveDataSet, ByVal dataRecord As DataRow) As Integer
        Return [Fill](dataSet, CLng(dataRecord("eaMobileMoveID")))
    End Function
    
    Overridable Function Fill(ByVal dataSet As eaMobileMoveDataSet, ByVal eaMobileMoveID As Long) As Integer Implements IeaMobileMoveDataAdapter.Fill
		' FillByeaMobileMoveID reports a missing key by returning False, and this overload turns
		' that into eaMobileMoveNotFoundException; on success it returns 0 rather than a row
		' count.
		If Not FillByeaMobileMoveID(dataSet, eaMobileMoveID) Then
			Throw New eaMobileMoveNotFoundException(String.Format(System.Globalization.CultureInfo.InvariantCulture, resourceManager.GetString("inex"), resourceManagerTables.GetString("eaMobileMove")))
		End If
		Return 0
	End Function

	Overridable Function Fill(ByVal dataSet As eaMobileMoveDataSet) As Integer Implements IeaMobileMoveDataAdapter.Fill
		' When GetFillParameters has already created the parameter array, the first parameter's
		' value is parsed as a key and only that record is loaded; otherwise every row is loaded.
		If (Not (fillDataParameters) Is Nothing) Then
			Fill(dataSet, Long.Parse(fillDataParameters(0).Value.ToString()))
		Else
			Try
				' InitializeMembers runs before eaMobileMoveSet is assigned, because it resets
				' that field to an empty set.
				InitializeMembers()
				connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)
				eaMobileMoveSet = dataSet
				' A start of 0 with maxRows of -1 makes ScanStartEamobilemove build an unpaged
				' SELECT of the whole table ordered by ID.
				LoadChildEamobilemove(0, -1)
				' Accepting changes marks the loaded rows Unchanged, so a later Update call skips
				' them until they are edited.
				dataSet.AcceptChanges()
			Finally
				Cleanup()
			End Try
		End If
		Return 0
	End Function

	Overridable Function FillByeaMobileMoveID(ByVal dataSet As eaMobileMoveDataSet, ByVal eaMobileMoveID As Long) As Boolean Implements IeaMobileMoveDataAdapter.FillByeaMobileMoveID
		InitializeMembers()
		Try
		connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)
		eaMobileMoveSet = dataSet
		' The new row stays detached here; it only carries the key that ScanByeaMobileMoveID binds
		' to its @eaMobileMoveID parameter, and the scan then overwrites it with the fetched
		' values.
		roweaMobileMove = eaMobileMoveSet.eaMobileMove.NeweaMobileMoveRow()
		roweaMobileMove.eaMobileMoveID = eaMobileMoveID
			LoadByeaMobileMoveID(0, -1)
			dataSet.AcceptChanges()
		Finally
			Cleanup()
		End Try
		' LoadDataEamobilemove leaves RcdFound58 at 1 when at least one row was added and at 0
		' when none matched, and that value decides the result after Cleanup has run.
		If (RcdFound58 = 0) Then
			Return False
		End If
		Return True
	End Function

	Overridable Function Fill(ByVal dataSet As System.Data.DataSet) As Integer Implements System.Data.IDataAdapter.Fill, IeaMobileMoveDataAdapter.Fill
		' A typed set is filled in place; any other DataSet gets a fresh typed set filled and
		' merged into it, so the caller's set receives the eaMobileMove table and its rows through
		' Merge.
		eaMobileMoveSet = TryCast(dataSet,eaMobileMoveDataSet)
		If eaMobileMoveSet IsNot Nothing Then
			Return Fill(eaMobileMoveSet)
		Else
			eaMobileMoveSet = new eaMobileMoveDataSet()
			Me.Fill(eaMobileMoveSet)
			dataSet.Merge(eaMobileMoveSet)
			Return 0
		End If
	End Function

	''' <summary>
	''' startRow is zero-based; for example, startRow 20 with maxRows 10 numbers the rows by ID and
	''' keeps rows 21 to 30, while startRow 0 with maxRows 10 becomes a TOP 10 query.
	''' </summary>
	Overridable Function FillPage(ByVal dataSet As eaMobileMoveDataSet, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer Implements IeaMobileMoveDataAdapter.FillPage
		InitializeMembers()
		Try
		connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)
		eaMobileMoveSet = dataSet
			LoadChildEamobilemove(startRow, maxRows)
			dataSet.AcceptChanges()
		Finally
			Cleanup()
		End Try
		Return 0
	End Function

	Public Overridable Function GetRecordCount() As Integer Implements IeaMobileMoveDataAdapter.GetRecordCount
		Try
			InitializeMembers()
			' The count is returned from inside Try, and Finally still disposes the DataStore
			' afterwards.
			Return GetInternalRecordCount()
		Finally
			Cleanup()
		End Try
	End Function

	Private Function GetInternalRecordCount() As Integer
		connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)
		' The WITH (NOLOCK) hint lets the count read rows that other transactions have not yet
		' committed.
		cmeaMobileMoveSelect1 = connDefault.GetCommand("SELECT COUNT(*) FROM [eaMobileMove] WITH (NOLOCK) ",false)
		eaMobileMoveSelect1 = cmeaMobileMoveSelect1.FetchData()
		' A NULL result is treated as 0; otherwise the first column is read as a 32-bit integer.
		If eaMobileMoveSelect1.IsDBNull(0) Then
            recordCount = 0
		Else
            recordCount = eaMobileMoveSelect1.GetInt32(0)
        End If
        eaMobileMoveSelect1.Close()
        Return recordCount
	End Function

	Public Overridable Function GetFillParameters() As System.Data.IDataParameter() Implements System.Data.IDataAdapter.GetFillParameters
		' The single Int64 parameter is created once and cached in fillDataParameters; from then
		' on the parameterless typed Fill switches to loading one record by key.
		If fillDataParameters Is Nothing Then
			Dim dbParamFactory As System.Data.Common.DbProviderFactory
			dbParamFactory = System.Data.Common.DbProviderFactories.GetFactory("System.Data.SqlClient")
			Dim param As System.Data.Common.DbParameter
			param = dbParamFactory.CreateParameter()
			
			param.ParameterName= "eaMobileMoveID"
			param.DbType = System.Data.DbType.Int64
			fillDataParameters = New System.Data.Common.DbParameter() {param}
		End If
		Return fillDataParameters
	End Function

	' Update method(s)
	Overridable Function Update(ByVal dataSet As System.Data.DataSet) As Integer Implements System.Data.IDataAdapter.Update, IeaMobileMoveDataAdapter.Update
        InitializeMembers()
        Try
		' CType throws when given a DataSet that is not the typed set, while a Nothing argument
		' falls through to the ArgumentException below.
		eaMobileMoveSet = CType(dataSet,eaMobileMoveDataSet)
        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)
        If Not (eaMobileMoveSet Is Nothing) Then
			Try
				' All row changes share one transaction: any exception rolls every row back and is
				' rethrown, and AcceptChanges runs only after the commit succeeds.
				connDefault.BeginTransaction()
				For Each currentRow As eaMobileMoveDataSet.eaMobileMoveRow In eaMobileMoveSet.eaMobileMove
					Me.roweaMobileMove = currentRow
					' Unchanged rows are skipped; ReadRowEamobilemove must run first because it
					' sets Gx_mode, the original values and _Gxremove that the insert, update and
					' delete steps rely on.
					If (Deklarit.Data.Helpers.IsRowChanged(roweaMobileMove)) Then
						ReadRowEamobilemove()
						' Added rows are inserted, rows that ReadRowEamobilemove flagged as
						' deleted go to Delete, and every other changed row is updated.
						If (roweaMobileMove.RowState = System.Data.DataRowState.Added) Then
							InsertEamobilemove()
              		  	Else
							If (_Gxremove) Then
								Delete()
							Else
								UpdateEamobilemove()
							End If
						End If
					End If
				Next
				connDefault.Commit()
				dataSet.AcceptChanges()
			Catch ex As System.Exception
				connDefault.Rollback()
				Throw ex
			End Try
        Else
            Throw new System.ArgumentException(resourceManager.GetString("nulldset"))
        End If
        Finally
            Cleanup()
        End Try
        Return 0
    End Function


    Private Sub LoadRowEamobilemove()
        ' Loading a row means adding the current roweaMobileMove to the table.
        AddRowEamobilemove()
        
    End Sub

    Private Sub ReadRowEamobilemove()
        ' Gx_mode is derived from the row state; CheckOptimisticConcurrencyEamobilemove skips its
        ' check when this gives Insert.
        Gx_mode = Deklarit.Utils.Mode.FromRowState(roweaMobileMove.RowState)
        If (Not roweaMobileMove.RowState = System.Data.DataRowState.Added) Then
            ' Modified and deleted rows keep the values as first loaded, which the concurrency
            ' check compares with the database.
            m__eaMobileMoveAssetNoOriginal = roweaMobileMove("eaMobileMoveAssetNo", System.Data.DataRowVersion.Original)
            m__eaMobileMoveLocationCodeOriginal = roweaMobileMove("eaMobileMoveLocationCode", System.Data.DataRowVersion.Original)
            m__eaMobileMoveSiteCodeOriginal = roweaMobileMove("eaMobileMoveSiteCode", System.Data.DataRowVersion.Original)
        Else
            ' Added rows have no original version, so their current values are stored; the
            ' concurrency check never compares them, because inserts skip it.
            m__eaMobileMoveAssetNoOriginal = roweaMobileMove("eaMobileMoveAssetNo")
            m__eaMobileMoveLocationCodeOriginal = roweaMobileMove("eaMobileMoveLocationCode")
            m__eaMobileMoveSiteCodeOriginal = roweaMobileMove("eaMobileMoveSiteCode")
        End If
        _gxremove = roweaMobileMove.RowState = System.Data.DataRowState.Deleted
        If _gxremove Then
            ' The current values of a deleted row cannot be read, so the row is replaced by a copy
            ' built from its original values, from which Delete takes the key.
            roweaMobileMove = CType(Deklarit.Utils.DataSetUtil.CloneOriginalDataRow(roweaMobileMove),eaMobileMoveDataSet.eaMobileMoveRow)
        End If
    End Sub

    Private Sub GetByPrimaryKey()

        Dim cmdLocal As Deklarit.Data.ReadWriteCommand
        ' Reads one record by key into roweaMobileMove and sets RcdFound58 to 1 on a hit or 0 on a
        ' miss.
        cmdLocal = connDefault.GetCommand("SELECT [eaMobileMoveID], [eaMobileMoveAssetNo], [eaMobileMoveLocationCode], [eaMobileMoveSiteCode] FROM [eaMobileMove] WITH (NOLOCK) WHERE [eaMobileMoveID] = @eaMobileMoveID ",false)

        ' Parameters are added only when the command has none yet, so a command that GetCommand
        ' hands back again does not get duplicates.
        If cmdLocal.iDbCommand.Parameters.Count = 0 then
            cmdLocal.iDbCommand.Parameters.Add(dsDefault.GetDbParameter("@eaMobileMoveID", System.Data.DbType.Int64))
        End If
        cmdLocal.SetParameter(0, roweaMobileMove("eaMobileMoveID"))
        Dim eaMobileMoveSelect1 As System.Data.IDataReader
        eaMobileMoveSelect1 = cmdLocal.FetchData()
        If cmdLocal.HasMoreRows Then
            RcdFound58 = 1
            roweaMobileMove("eaMobileMoveID") = dsDefault.Db.GetInt64(eaMobileMoveSelect1, 0)
            roweaMobileMove("eaMobileMoveAssetNo") = dsDefault.Db.GetString(eaMobileMoveSelect1, 1)
            roweaMobileMove("eaMobileMoveLocationCode") = dsDefault.Db.GetString(eaMobileMoveSelect1, 2)
            roweaMobileMove("eaMobileMoveSiteCode") = dsDefault.Db.GetString(eaMobileMoveSelect1, 3)
            sMode58 = Gx_mode
            Gx_mode = System.Data.StatementType.Select
            Gx_mode = sMode58
        Else
            RcdFound58 = 0
        End If
        eaMobileMoveSelect1.Close()
    End Sub

    Private m__eaMobileMoveAssetNoOriginal As Object
    Private m__eaMobileMoveLocationCodeOriginal As Object
    Private m__eaMobileMoveSiteCodeOriginal As Object
    ''' <summary>
    ''' Runs for updates and deletes only: it re-reads the record under UPDLOCK and throws when it
    ''' is locked, missing, or differs in any of the three text columns from the stored originals.
    ''' For example, if a row was loaded with site code A and another user has since changed it to
    ''' B, DataChanged is thrown and Update rolls back all rows.
    ''' </summary>
    Private Sub CheckOptimisticConcurrencyEamobilemove()
        Dim cmdLocal As Deklarit.Data.ReadWriteCommand
        Dim eaMobileMoveSelect2 As System.Data.IDataReader
        If Not (Gx_mode = System.Data.StatementType.Insert) Then
            cmdLocal = connDefault.GetCommand("SELECT [eaMobileMoveID], [eaMobileMoveAssetNo], [eaMobileMoveLocationCode], [eaMobileMoveSiteCode] FROM [eaMobileMove] WITH (UPDLOCK) WHERE [eaMobileMoveID] = @eaMobileMoveID ",false)

            If cmdLocal.iDbCommand.Parameters.Count = 0 then
                cmdLocal.iDbCommand.Parameters.Add(dsDefault.GetDbParameter("@eaMobileMoveID", System.Data.DbType.Int64))
            End If
            cmdLocal.SetParameter(0, roweaMobileMove("eaMobileMoveID"))
            eaMobileMoveSelect2 = cmdLocal.FetchData()
            If cmdLocal.Locked Then
                eaMobileMoveSelect2.Close()
                Throw new eaMobileMoveDataLockedException(String.Format(System.Globalization.CultureInfo.InvariantCulture,resourceManager.GetString("lock"),resourceManagerTables.GetString("eaMobileMove")))
            End If
            ' OrElse stops at the first failing test, so the column reads are skipped when no row
            ' came back.
            If (Not cmdLocal.HasMoreRows) OrElse  (Not Deklarit.Utils.StringUtil.ObjectStringEquals(m__eaMobileMoveAssetNoOriginal, dsDefault.Db.GetString(eaMobileMoveSelect2, 1) )) OrElse  (Not Deklarit.Utils.StringUtil.ObjectStringEquals(m__eaMobileMoveLocationCodeOriginal, dsDefault.Db.GetString(eaMobileMoveSelect2, 2) )) OrElse  (Not Deklarit.Utils.StringUtil.ObjectStringEquals(m__eaMobileMoveSiteCodeOriginal, dsDefault.Db.GetString(eaMobileMoveSelect2, 3) )) Then
                eaMobileMoveSelect2.Close()
                Throw new eaMobileMoveDataChangedException(String.Format(System.Globalization.CultureInfo.InvariantCulture,resourceManager.GetString("waschg"),resourceManagerTables.GetString("eaMobileMove")))
            End If
            eaMobileMoveSelect2.Close()
        End If
    End Sub

    Private Sub InsertEamobilemove()
	    CheckOptimisticConcurrencyEamobilemove()
        AfterConfirmEamobilemove() 
        Dim cmdLocal As Deklarit.Data.ReadWriteCommand
        ' The ID column is left out of the INSERT; the database generates it, and the SELECT
        ' SCOPE_IDENTITY() on the same command returns the value generated here.
        cmdLocal = connDefault.GetCommand("INSERT INTO [eaMobileMove] ([eaMobileMoveAssetNo], [eaMobileMoveLocationCode], [eaMobileMoveSiteCode]) VALUES (@eaMobileMoveAssetNo, @eaMobileMoveLocationCode, @eaMobileMoveSiteCode); SELECT SCOPE_IDENTITY()",false)
        If cmdLocal.iDbCommand.Parameters.Count = 0 Then
            cmdLocal.iDbCommand.Parameters.Add(dsDefault.GetDbParameter("@eaMobileMoveAssetNo", System.Data.DbType.String, 50))
            cmdLocal.iDbCommand.Parameters.Add(dsDefault.GetDbParameter("@eaMobileMoveLocationCode", System.Data.DbType.String, 50))
            cmdLocal.iDbCommand.Parameters.Add(dsDefault.GetDbParameter("@eaMobileMoveSiteCode", System.Data.DbType.String, 50))
        End If
        ' The duplicate-key flag is OR'd into the mask so any flags already set are kept, and
        ' DupKey is checked right after the fetch.
        cmdLocal.ErrorMask = cmdLocal.ErrorMask Or  Deklarit.Data.ErrorMask.EMDuplicatesAreErrors
        cmdLocal.SetParameter(0, roweaMobileMove("eaMobileMoveAssetNo"))
        cmdLocal.SetParameter(1, roweaMobileMove("eaMobileMoveLocationCode"))
        cmdLocal.SetParameter(2, roweaMobileMove("eaMobileMoveSiteCode"))
        Dim eaMobileMoveSelect3 As System.Data.IDataReader
        eaMobileMoveSelect3 = cmdLocal.FetchData()
        If cmdLocal.DupKey Then
            eaMobileMoveSelect3.Close()
            Throw New System.Data.ConstraintException(String.Format(System.Globalization.CultureInfo.InvariantCulture, "Duplicate key in {0}", resourceManagerTables.GetString("eaMobileMove")))
        End If
        ' The identity value comes back as a decimal, so it is read with GetDecimal and converted
        ' to Int64; it is written back onto the row so the data set holds the key the database
        ' assigned.
        Me.roweaMobileMove.eaMobileMoveID = Convert.ToInt64(eaMobileMoveSelect3.GetDecimal(0))
        eaMobileMoveSelect3.Close()
        ' Updating is raised before the statement, through AfterConfirmEamobilemove, and Updated
        ' is raised after it, so handlers see the row both before and after the write.
        OneaMobileMoveUpdated(new eaMobileMoveEventArgs(roweaMobileMove,System.Data.StatementType.Insert))
        EndLevelEamobilemove()
    End Sub

    Private Sub UpdateEamobilemove()
	    CheckOptimisticConcurrencyEamobilemove()
        AfterConfirmEamobilemove() 
        Dim cmdLocal As Deklarit.Data.ReadWriteCommand
        ' The UPDATE writes all three text columns, whether or not they changed, for the row whose
        ' ID matches.
        cmdLocal = connDefault.GetCommand("UPDATE [eaMobileMove] SET [eaMobileMoveAssetNo]=@eaMobileMoveAssetNo, [eaMobileMoveLocationCode]=@eaMobileMoveLocationCode, [eaMobileMoveSiteCode]=@eaMobileMoveSiteCode  WHERE [eaMobileMoveID] = @eaMobileMoveID",false)

        If cmdLocal.iDbCommand.Parameters.Count = 0 then
            cmdLocal.iDbCommand.Parameters.Add(dsDefault.GetDbParameter("@eaMobileMoveAssetNo", System.Data.DbType.String, 50))
            cmdLocal.iDbCommand.Parameters.Add(dsDefault.GetDbParameter("@eaMobileMoveLocationCode", System.Data.DbType.String, 50))
            cmdLocal.iDbCommand.Parameters.Add(dsDefault.GetDbParameter("@eaMobileMoveSiteCode", System.Data.DbType.String, 50))
            cmdLocal.iDbCommand.Parameters.Add(dsDefault.GetDbParameter("@eaMobileMoveID", System.Data.DbType.Int64))
        End If
        cmdLocal.SetParameter(0, roweaMobileMove("eaMobileMoveAssetNo"))
        cmdLocal.SetParameter(1, roweaMobileMove("eaMobileMoveLocationCode"))
        cmdLocal.SetParameter(2, roweaMobileMove("eaMobileMoveSiteCode"))
        cmdLocal.SetParameter(3, roweaMobileMove("eaMobileMoveID"))
        cmdLocal.ExecuteStmt()
        OneaMobileMoveUpdated(new eaMobileMoveEventArgs(roweaMobileMove,System.Data.StatementType.Update))
        EndLevelEamobilemove()
    End Sub


    Private Sub Delete()
        ' Setting Delete mode makes the concurrency check run and lets the Updating event report a
        ' delete.
        Gx_mode = System.Data.StatementType.Delete
        
        
        CheckOptimisticConcurrencyEamobilemove()
        AfterConfirmEamobilemove() 
        Dim cmdLocal As Deklarit.Data.ReadWriteCommand
        cmdLocal = connDefault.GetCommand("DELETE FROM [eaMobileMove]  WHERE [eaMobileMoveID] = @eaMobileMoveID",false)

        If cmdLocal.iDbCommand.Parameters.Count = 0 then
            cmdLocal.iDbCommand.Parameters.Add(dsDefault.GetDbParameter("@eaMobileMoveID", System.Data.DbType.Int64))
        End If
        cmdLocal.ErrorMask = cmdLocal.ErrorMask Or Deklarit.Data.ErrorMask.EMAlreadyDeletedIsError
        cmdLocal.SetParameter(0, roweaMobileMove("eaMobileMoveID"))
        cmdLocal.ExecuteStmt()
        OneaMobileMoveUpdated(new eaMobileMoveEventArgs(roweaMobileMove,System.Data.StatementType.Delete))
        ' The row marked here is the copy made from the original values in ReadRowEamobilemove.
        roweaMobileMove.Delete()
        sMode58 = Gx_mode
        Gx_mode = System.Data.StatementType.Delete
        EndLevelEamobilemove()
        Gx_mode = sMode58
        
    End Sub


    Private Sub EndLevelEamobilemove()
        ' Clears the modified flag once a row's statement has been handled.
        IsModified = 0
    End Sub

    ''' <summary>
    ''' Builds the same three query shapes as ScanStartEamobilemove but filters on the key held in
    ''' roweaMobileMove, then loads the results.
    ''' </summary>
    Private Sub ScanByeaMobileMoveID(ByVal startRow As Integer, ByVal maxRows As Integer)
        m_WhereString =" WHERE TM1.[eaMobileMoveID] = @eaMobileMoveID"
        ' A negative maxRows means no limit; otherwise startRow 0 uses TOP and any other start
        ' uses a ROW_NUMBER window from startRow + 1 to startRow + maxRows.
        If maxRows >= 0 Then
            If startRow = 0 Then
            scmdbuf = "SELECT TOP " + maxRows.ToString() + "  " + m_SelectString58 + "  FROM [eaMobileMove] TM1 WITH (NOLOCK)" + m_WhereString +" ORDER BY TM1.[eaMobileMoveID]"
        Else
                scmdbuf = " SELECT * FROM ( SELECT  " + m_SelectString58 + ", ROW_NUMBER() OVER " _
                & " ( " _
                & " ORDER BY TM1.[eaMobileMoveID] ) AS DK_PAGENUM  " _
                & " FROM [eaMobileMove] TM1 WITH (NOLOCK) " + m_WhereString + " ) AS DK_PAGE WHERE DK_PAGENUM BETWEEN " + (startRow + 1).ToString() + " AND " + (startRow + maxRows).ToString()
            End If
        Else
        scmdbuf = "SELECT " + m_SelectString58 + " FROM [eaMobileMove] TM1 WITH (NOLOCK)" + m_WhereString +" ORDER BY TM1.[eaMobileMoveID] "
        End If
        cmeaMobileMoveSelect4 = connDefault.GetCommand(scmdbuf,false)
        If cmeaMobileMoveSelect4.iDbCommand.Parameters.Count = 0 then
            cmeaMobileMoveSelect4.iDbCommand.Parameters.Add(dsDefault.GetDbParameter("@eaMobileMoveID", System.Data.DbType.Int64))
        End If
        cmeaMobileMoveSelect4.SetParameter(0, roweaMobileMove("eaMobileMoveID"))
        eaMobileMoveSelect4 = cmeaMobileMoveSelect4.FetchData()
        ' RcdFound58 is cleared before ScanLoadEamobilemove, so it ends up at 1 only when the
        ' reader has a row.
        RcdFound58 = 0
        ScanLoadEamobilemove()
        LoadDataEamobilemove(maxRows)
    End Sub

    Private Sub ScanStartEamobilemove(ByVal startRow As Integer, ByVal maxRows As Integer)
			' An empty WHERE clause means the whole table is read, in the same paging shapes as
			' the keyed scan.
			m_WhereString = ""
            If maxRows >= 0 Then
                If startRow = 0 Then
                scmdbuf = "SELECT TOP " + maxRows.ToString() + "  " + m_SelectString58 + "  FROM [eaMobileMove] TM1 WITH (NOLOCK)" + m_WhereString +" ORDER BY TM1.[eaMobileMoveID]"
            Else
                    scmdbuf = " SELECT * FROM ( SELECT  " + m_SelectString58 + ", ROW_NUMBER() OVER " _
                    & " ( " _
                    & " ORDER BY TM1.[eaMobileMoveID] ) AS DK_PAGENUM  " _
                    & " FROM [eaMobileMove] TM1 WITH (NOLOCK) " + m_WhereString + " ) AS DK_PAGE WHERE DK_PAGENUM BETWEEN " + (startRow + 1).ToString() + " AND " + (startRow + maxRows).ToString()
                End If
            Else
            scmdbuf = "SELECT " + m_SelectString58 + " FROM [eaMobileMove] TM1 WITH (NOLOCK)" + m_WhereString +" ORDER BY TM1.[eaMobileMoveID] "
            End If
            cmeaMobileMoveSelect4 = connDefault.GetCommand(scmdbuf,false)

            eaMobileMoveSelect4 = cmeaMobileMoveSelect4.FetchData()
        RcdFound58 = 0
        ScanLoadEamobilemove()
        LoadDataEamobilemove(maxRows)
    End Sub

    Private Sub ScanNextEamobilemove()
        ' Advances the shared reader; HasMoreRows takes the result of Read, which then drives
        ' ScanLoadEamobilemove and the load loop.
        cmeaMobileMoveSelect4.HasMoreRows = eaMobileMoveSelect4.Read
        RcdFound58 = 0
        ScanLoadEamobilemove()
    End Sub

    Private Sub ScanLoadEamobilemove()
        Gx_mode = System.Data.StatementType.Select
        ' Columns are read by ordinal 0 to 3, which relies on m_SelectString58 listing ID, asset
        ' number, location code and site code in that order.
        If cmeaMobileMoveSelect4.HasMoreRows Then
            RcdFound58 = 1
            roweaMobileMove("eaMobileMoveID") = dsDefault.Db.GetInt64(eaMobileMoveSelect4, 0)
            roweaMobileMove("eaMobileMoveAssetNo") = dsDefault.Db.GetString(eaMobileMoveSelect4, 1)
            roweaMobileMove("eaMobileMoveLocationCode") = dsDefault.Db.GetString(eaMobileMoveSelect4, 2)
            roweaMobileMove("eaMobileMoveSiteCode") = dsDefault.Db.GetString(eaMobileMoveSelect4, 3)
        End If
    End Sub

    Private Sub ScanEndEamobilemove()
        eaMobileMoveSelect4.Close()
    End Sub

    Private Sub AfterConfirmEamobilemove()
        ' Raises Updating with the current Gx_mode, so handlers learn whether an insert, update or
        ' delete is about to run.
        OneaMobileMoveUpdating(new eaMobileMoveEventArgs(roweaMobileMove,Gx_mode))
    End Sub
    
    Private Sub CreateNewRowEamobilemove()
        roweaMobileMove = eaMobileMoveSet.eaMobileMove.NeweaMobileMoveRow()

    End Sub
    
    Private Sub LoadChildEamobilemove(ByVal startRow As Integer, ByVal maxRows As Integer)
        ' A fresh detached row is needed, because the scan writes each fetched record into
        ' roweaMobileMove before adding it.
        CreateNewRowEamobilemove()

        ' BeginLoadData suspends notifications and constraints while rows are added; the data
        ' set's EnforceConstraints setting is saved first and put back after EndLoadData.
        Dim _eaMobileMoveEnforceConstraints As Boolean = eaMobileMoveSet.EnforceConstraints
        eaMobileMoveSet.eaMobileMove.BeginLoadData
        ScanStartEamobilemove(startRow, maxRows)
        eaMobileMoveSet.eaMobileMove.EndLoadData
        eaMobileMoveSet.EnforceConstraints = _eaMobileMoveEnforceConstraints
    End Sub

    Private Sub LoadDataEamobilemove(ByVal maxRows As Integer)
        Dim nRowCount As Integer = 0
        If Not (RcdFound58 = 0) Then
            ScanLoadEamobilemove()
            ' Each pass adds the filled row, makes a new empty one and advances the reader. For
            ' example, with maxRows 2 and five matching rows the loop stops once nRowCount reaches
            ' 2, while with -1 it never equals maxRows and runs until the reader is exhausted.
            Do While (Not (RcdFound58 = 0)) AndAlso (Not (nRowCount = maxRows))
                nRowCount = nRowCount + 1
                LoadRowEamobilemove()
                CreateNewRowEamobilemove()
                ScanNextEamobilemove()
            Loop 
        End If
        ' The loop ends with RcdFound58 at 0, so it is set back to 1 when any row was loaded,
        ' which FillByeaMobileMoveID depends on.
        If nRowCount > 0 Then
            RcdFound58 = 1
        End If
        ScanEndEamobilemove()
        ' After the scan, roweaMobileMove points at the last row in the table rather than the
        ' empty row created in the final pass.
        If eaMobileMoveSet.eaMobileMove.Count > 0 Then
            roweaMobileMove = eaMobileMoveSet.eaMobileMove(eaMobileMoveSet.eaMobileMove.Count - 1)
        End If
    End Sub

    Private Sub LoadByeaMobileMoveID(ByVal startRow As Integer, ByVal maxRows As Integer)
        ' Saves and restores EnforceConstraints around BeginLoadData and EndLoadData in the same
        ' way as LoadChildEamobilemove.
        Dim _eaMobileMoveEnforceConstraints As Boolean = eaMobileMoveSet.EnforceConstraints
        eaMobileMoveSet.eaMobileMove.BeginLoadData
        ScanByeaMobileMoveID(startRow, maxRows)
        eaMobileMoveSet.eaMobileMove.EndLoadData
        eaMobileMoveSet.EnforceConstraints = _eaMobileMoveEnforceConstraints
        If eaMobileMoveSet.eaMobileMove.Count > 0 Then
            roweaMobileMove = eaMobileMoveSet.eaMobileMove( eaMobileMoveSet.eaMobileMove.Count - 1)
        End If
    End Sub

    Private Sub AddRowEamobilemove()
        eaMobileMoveSet.eaMobileMove.AddeaMobileMoveRow(roweaMobileMove)
    End Sub

    Public Event eaMobileMoveUpdated As eaMobileMoveUpdateEventHandler
    Private Sub OneaMobileMoveUpdated(ByVal e As eaMobileMoveEventArgs)
        ' eaMobileMoveUpdatedEvent is the backing field that Visual Basic generates for the event;
        ' it is Nothing when no handler is attached.
        If Not (eaMobileMoveUpdatedEvent Is Nothing) Then
            RaiseEvent eaMobileMoveUpdated(Me, e)
        End If
    End Sub

    Public Event eaMobileMoveUpdating As eaMobileMoveUpdateEventHandler
    Private Sub OneaMobileMoveUpdating(ByVal e As eaMobileMoveEventArgs)
        If Not (eaMobileMoveUpdatingEvent Is Nothing) Then
            RaiseEvent eaMobileMoveUpdating(Me, e)
        End If
    End Sub

	Protected Sub Cleanup()
		' Disposes the DataStore built by InitializeMembers; every public entry point builds a new
		' one, so the adapter can be called again after Cleanup.
		dsDefault.Dispose
	End Sub

	Private dsDefault As Deklarit.Data.DataStore
	Private resourceManager As System.Resources.ResourceManager
	Private resourceManagerTables As System.Resources.ResourceManager
    Private connDefault As Deklarit.Data.ReadWriteConnection
    Private RcdFound58 As Int16
    Private scmdbuf As System.String
    Private cmeaMobileMoveSelect1 As Deklarit.Data.ReadWriteCommand
    Private eaMobileMoveSelect1 As System.Data.IDataReader
    Private recordCount As Int32
    ''' <summary>
    ''' This shared column list fixes the ordinals that ScanLoadEamobilemove and GetByPrimaryKey
    ''' read from.
    ''' </summary>
    Private ReadOnly m_SelectString58 As String = "TM1.[eaMobileMoveID], TM1.[eaMobileMoveAssetNo], TM1.[eaMobileMoveLocationCode], TM1.[eaMobileMoveSiteCode]"
    Private IsModified As Int16
    Private Gx_mode As System.Data.StatementType
    Private m_WhereString As String
    Private sMode58 As System.Data.StatementType
    Private _Gxremove As Boolean
    Private cmeaMobileMoveSelect4 As Deklarit.Data.ReadWriteCommand
    Private eaMobileMoveSelect4 As System.Data.IDataReader
	''' <summary>
	''' Resets the per-call state and loads the two resource managers that supply the exception
	''' message formats and table names.
	''' </summary>
	Private Sub Initialize()
        resourceManager = Deklarit.Utils.ResourceManager.Instance
        resourceManagerTables = new System.Resources.ResourceManager("Tables", System.Reflection.Assembly.GetExecutingAssembly())
		RcdFound58 = 0
		scmdbuf = ""
		recordCount = 0
		_Gxremove = false
		m__eaMobileMoveAssetNoOriginal = New Object()
		m__eaMobileMoveLocationCodeOriginal = New Object()
		m__eaMobileMoveSiteCodeOriginal = New Object()
		IsModified = 0
		m_WhereString = ""
		' When no transaction has been set explicitly, one stored in the named thread data slot is
		' picked up, so calls can join a transaction begun elsewhere on the same thread.
		If Transaction is Nothing Then
			 Transaction = CType(System.Threading.Thread.GetData(System.Threading.Thread.GetNamedDataSlot(DeklaritTransaction.TransactionSlotName)), System.Data.IDbTransaction)
        End If
    End Sub


    ''' <summary>
    ''' Carries the affected row and its statement type to handlers of the Updating and Updated
    ''' events.
    ''' </summary>
    Public Class eaMobileMoveEventArgs
        
        Inherits EventArgs

        Public Sub New(ByVal row As eaMobileMoveDataSet.eaMobileMoveRow, ByVal statementType As System.Data.StatementType)
            m_dataRow = row
            m_statementType = statementType
            
        End Sub

        Private m_statementType As StatementType
        Public ReadOnly Property StatementType() As StatementType
            Get
                Return m_statementType
            End Get
        End Property

        Private m_dataRow As eaMobileMoveDataSet.eaMobileMoveRow
        Public Property Row() As eaMobileMoveDataSet.eaMobileMoveRow
            Get
                Return m_dataRow
            End Get
            Set(ByVal Value As eaMobileMoveDataSet.eaMobileMoveRow)
                m_dataRow = Value
            End Set
        End Property

    End Class 'eaMobileMoveEventArgs

    ''' <summary>
    ''' Thrown by the key-based Fill when no row has the requested ID.
    ''' </summary>
    <Serializable()>  Public Class eaMobileMoveNotFoundException
        Inherits Deklarit.DataNotFoundException

        Public Sub New()
            MyBase.new()
        End Sub 

        Public Sub New(ByVal message As String)
            MyBase.new(message)
        End Sub 'New

        Public Sub New(ByVal message As String, ByVal inner As Exception)
            MyBase.new(message, inner)
        End Sub 'New

        ' this constructor is needed for serialization.
        Protected Sub New(ByVal info As System.Runtime.Serialization.SerializationInfo, ByVal context As System.Runtime.Serialization.StreamingContext)
            MyBase.new(info, context)
        End Sub 'New
    End Class 'eaMobileMoveNotFoundException
    
    ''' <summary>
    ''' Thrown by the concurrency check when the UPDLOCK read reports that the record is locked.
    ''' </summary>
    <Serializable()>  Public Class eaMobileMoveDataLockedException
        Inherits Deklarit.DataLockedException

        Public Sub New()
            MyBase.new()
        End Sub 

        Public Sub New(ByVal message As String)
            MyBase.new(message)
        End Sub 'New

        Public Sub New(ByVal message As String, ByVal inner As Exception)
            MyBase.new(message, inner)
        End Sub 'New

        ' this constructor is needed for serialization.
        Protected Sub New(ByVal info As System.Runtime.Serialization.SerializationInfo, ByVal context As System.Runtime.Serialization.StreamingContext)
            MyBase.new(info, context)
        End Sub 'New
    End Class 'eaMobileMoveDataLockedException


    ''' <summary>
    ''' Thrown by the concurrency check when the record is missing or its stored values differ from
    ''' the originals held in the data set.
    ''' </summary>
    <Serializable()>  Public Class eaMobileMoveDataChangedException
        Inherits Deklarit.DataChangedException

        Public Sub New()
            MyBase.new()
        End Sub 

        Public Sub New(ByVal message As String)
            MyBase.new(message)
        End Sub 'New

        Public Sub New(ByVal message As String, ByVal inner As Exception)
            MyBase.new(message, inner)
        End Sub 'New

        ' this constructor is needed for serialization.
        Protected Sub New(ByVal info As System.Runtime.Serialization.SerializationInfo, ByVal context As System.Runtime.Serialization.StreamingContext)
            MyBase.new(info, context)
        End Sub 'New
    End Class 'eaMobileMoveDataChangedException

    ''' <summary>
    ''' Signature shared by the eaMobileMoveUpdating and eaMobileMoveUpdated events.
    ''' </summary>
    Public Delegate Sub eaMobileMoveUpdateEventHandler(ByVal sender As Object, ByVal e As eaMobileMoveEventArgs)

End Class 'eaMobileMoveDataAdapter
