' Loads rows of the xAttachment table into a typed xContactAttachmentDataSet and writes changed
' rows back to SQL Server, acting as an IDataAdapter for that dataset. Each fill, count and update
' call builds a fresh DataStore and connection through InitializeMembers, takes the transaction
' from a thread data slot when none is set, and releases the store in Cleanup. Reads go through a
' Load method that builds a SELECT, optionally paged with TOP or ROW_NUMBER, in a Scan method. The
' shared command and reader then copy each record into rowxAttachment, which is added to the
' table. Update walks the changed rows inside one connection transaction and checks each against
' the database with an UPDLOCK read. It then runs INSERT, UPDATE or DELETE, raises Updating and
' Updated events around the statement, and rolls back on any exception.
Imports Deklarit.Data
Imports System.Data.Common


Public Class xContactAttachmentDataAdapter

	Implements IxContactAttachmentDataAdapter, IDataAdapter	
	'
	' Private data members.
	Private xContactAttachmentSet As xContactAttachmentDataSet
	''' <summary>
	''' Passed to GetReadWriteConnection on every call; when left Nothing, Initialize fills it from
	''' the thread's named data slot, and once set it stays set for later calls on this instance.
	''' </summary>
	Private daCurrentTransaction As IDbTransaction
	''' <summary>
	''' Current row. In the fill paths it is a detached new row that carries the filter value into a
	''' Scan method and then receives each fetched record before being added. In Update it is the
	''' row being saved, replaced by a copy of its original values when that row is deleted.
	''' </summary>
	Private rowxAttachment As xContactAttachmentDataSet.xAttachmentRow
	''' <summary>
	''' Created by GetFillParameters; once present, the parameterless Fill reads its first value as
	''' an AttachmentID and loads that single attachment instead of the whole table.
	''' </summary>
	Private fillDataParameters() As System.Data.Common.DbParameter
	'
	' Strings for SELECT statements
	Private ReadOnly m_SelectString25 As String = "TM1.[AttachmentID], TM1.[AttachmentFileName], TM1.[AttachmentTypeID], TM1.[ContactID]"
	''' <summary>
	''' Raised by OnxAttachmentUpdated after the INSERT, UPDATE or DELETE for a row has run, with
	''' the statement type of that operation.
	''' </summary>
	Public Event xAttachmentUpdated As xAttachmentUpdateEventHandler
	''' <summary>
	''' Raised through AfterConfirmXattachment after the concurrency check and before the SQL
	''' statement, with the current Gx_mode as the statement type.
	''' </summary>
	Public Event xAttachmentUpdating As xAttachmentUpdateEventHandler
	'
	Private RcdFound25 As Short
	''' <summary>
	''' Set to 0 by Initialize and EndLevelXattachment and not read anywhere else in this class.
	''' </summary>
	Private IsModified As Short
	''' <summary>
	''' Result holder shared by the three count queries.
	''' </summary>
	Private recordCount As Integer
	''' <summary>
	''' SQL text assembled by the Scan methods before the command is obtained.
	''' </summary>
	Private scmdbuf As String
	''' <summary>
	''' WHERE clause chosen by the current Scan method, empty for the unfiltered scan.
	''' </summary>
	Private m_WhereString As String

	''' <summary>
	''' True while the current row in Update is a deleted row; set in ReadRowXattachment and used to
	''' route the row to Delete.
	''' </summary>
	Private _Gxremove As Boolean
	''' <summary>
	''' New per call in InitializeMembers and disposed in Cleanup, so each operation works with its
	''' own store.
	''' </summary>
	Private dsDefault As DataStore

	''' <summary>
	''' Shared library messages, looked up by key for exception texts.
	''' </summary>
	Private resourceManager As System.Resources.ResourceManager
	''' <summary>
	''' Table display names from the "Tables" resources of this assembly, inserted into the library
	''' messages.
	''' </summary>
	Private resourceManagerTables As System.Resources.ResourceManager
	''' <summary>
	''' Connection from dsDefault for the current transaction, obtained again at the start of each
	''' operation.
	''' </summary>
	Private connDefault As ReadWriteConnection
	''' <summary>
	''' Each count query has its own command and reader pair, numbered 1 to 3.
	''' </summary>
	Private cmxAttachmentSelect1 As ReadWriteCommand
	Private xAttachmentSelect1 As IDataReader
	Private cmxAttachmentSelect2 As ReadWriteCommand
	Private xAttachmentSelect2 As IDataReader
	Private cmxAttachmentSelect3 As ReadWriteCommand
	Private xAttachmentSelect3 As IDataReader
	''' <summary>
	''' The scan command and reader shared by the Scan, ScanLoad, ScanNext and ScanEnd methods,
	''' which must run in that order against the same open reader.
	''' </summary>
	Private cmxAttachmentSelect6 As ReadWriteCommand
	Private xAttachmentSelect6 As IDataReader
	'
	Private Gx_mode As System.Data.StatementType
	''' <summary>
	''' Holds Gx_mode while it is switched for a moment, so it can be put back.
	''' </summary>
	Private sMode25 As System.Data.StatementType
	'-------------------------------------------------------------------------------
	Private Sub InitializeMembers()
		' The internal dataset is replaced here, but every fill path assigns the caller's dataset
		' right afterwards.
		xContactAttachmentSet = New xContactAttachmentDataSet()
		Initialize()
		' A new DataStore bound to SQL Server through the SqlClient provider and the configured
		' connection string; it also receives the slot name that Initialize reads the transaction
		' from.
		dsDefault = New DataStore(New SqlServer2005Handler(), "System.Data.SqlClient", Configuration.ConnectionString, DeklaritTransaction.TransactionSlotName)
	End Sub 'InitializeMembers
	'-------------------------------------------------------------------------------
	Public Property Transaction() As IDbTransaction
		Get
			Return daCurrentTransaction
		End Get
		Set(ByVal Value As IDbTransaction)
			daCurrentTransaction = Value
		End Set
	End Property
	'-------------------------------------------------------------------------------
	Public Property MissingMappingAction() As System.Data.MissingMappingAction Implements System.Data.IDataAdapter.MissingMappingAction
		Get
			' Always Passthrough; the setter below does not store its value.
			Return System.Data.MissingMappingAction.Passthrough
		End Get
		Set(ByVal Value As System.Data.MissingMappingAction)
		End Set
	End Property
	'-------------------------------------------------------------------------------
	Public Property MissingSchemaAction() As System.Data.MissingSchemaAction Implements System.Data.IDataAdapter.MissingSchemaAction
		Get
			' Always Ignore; the setter below does not store its value.
			Return System.Data.MissingSchemaAction.Ignore
		End Get
		Set(ByVal Value As System.Data.MissingSchemaAction)
		End Set
	End Property
	'-------------------------------------------------------------------------------
	Public ReadOnly Property TableMappings() As System.Data.ITableMappingCollection Implements System.Data.IDataAdapter.TableMappings
		Get
			' A new empty collection on every read, so mappings added to it are not kept.
			Return New DataTableMappingCollection()
		End Get
	End Property
	'-------------------------------------------------------------------------------
	Public Overridable Function FillSchema(ByVal dataSet As DataSet, ByVal schemaType As SchemaType) As DataTable() Implements System.Data.IDataAdapter.FillSchema
		' Returns the tables already defined in the dataset without touching the database; an
		' empty dataset gives a zero-length array because the upper bound is Count - 1, that is
		' -1.
		Dim tables() As DataTable = New DataTable(dataSet.Tables.Count - 1) {}
		dataSet.Tables.CopyTo(tables, 0)
		Return tables
	End Function
	'-------------------------------------------------------------------------------

	'-------------------------------------------------------------------------------
	Public Overridable Function Fill(ByVal dataSet As xContactAttachmentDataSet, ByVal dataRecord As System.Data.IDataRecord) As Integer
		' Reads the AttachmentID column of the record and converts it with CLng, so the column
		' must exist and hold a non-null integer value.
		Return Fill(dataSet, CLng(dataRecord("AttachmentID")))
	End Function
	'-------------------------------------------------------------------------------
	Public Overridable Function Fill(ByVal dataSet As xContactAttachmentDataSet, ByVal dataRecord As DataRow) As Integer
		' Same as the IDataRecord overload, taking the key from a DataRow.
		Return Fill(dataSet, CLng(dataRecord("AttachmentID")))
	End Function

	'-------------------------------------------------------------------------------
	Public Overridable Function Fill(ByVal dataSet As xContactAttachmentDataSet, ByVal attachmentID As Long) As Integer
		' A miss becomes xAttachmentNotFoundException, its message built from the library text
		' under key "inex" and the table's display name.
		If Not FillByAttachmentID(dataSet, attachmentID) Then
			Throw New xAttachmentNotFoundException(String.Format(System.Globalization.CultureInfo.InvariantCulture, resourceManager.GetString("inex"), resourceManagerTables.GetString("xAttachment")))
		End If
	End Function
	'-------------------------------------------------------------------------------
	Public Overridable Function Fill(ByVal dataSet As xContactAttachmentDataSet) As Integer
		' Parameters exist only after GetFillParameters has run; the first value goes through
		' ToString and Long.Parse, so it must hold an integer. For example, 42 loads attachment
		' 42.
		If fillDataParameters IsNot Nothing Then
			Fill(dataSet, Long.Parse(fillDataParameters(0).Value.ToString()))
		Else
			Try
				' Without parameters the whole table is loaded: startRow 0 and maxRows -1 mean no
				' TOP and no paging.
				InitializeMembers()
				connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)
				xContactAttachmentSet = dataSet
				LoadChildXattachment(0, -1)
				' AcceptChanges marks the loaded rows Unchanged, so a later Update sees only edits
				' made after the fill.
				dataSet.AcceptChanges()
			Finally
				Cleanup()
			End Try
		End If
		Return 0
	End Function
	'-------------------------------------------------------------------------------
	Public Overridable Function FillByAttachmentID(ByVal dataSet As xContactAttachmentDataSet, ByVal attachmentID As Long) As Boolean
		InitializeMembers()
		connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)
		xContactAttachmentSet = dataSet
		' This row is never added by itself; it only carries the key that ScanByAttachmentID binds
		' to @AttachmentID.
		rowxAttachment = xContactAttachmentSet.xAttachment.NewxAttachmentRow()
		rowxAttachment.AttachmentID = attachmentID
		Try
			LoadByAttachmentID(0, -1)
			dataSet.AcceptChanges()
		Finally
			Cleanup()
		End Try
		' RcdFound25 is 1 when LoadDataXattachment loaded at least one row and 0 when the query
		' returned none.
		If (RcdFound25 = 0) Then
			Return False
		End If
		Return True
	End Function
	'-------------------------------------------------------------------------------
	Public Overridable Function FillByAttachmentTypeID(ByVal dataSet As xContactAttachmentDataSet, ByVal attachmentTypeID As Long) As Integer
		' Loads every attachment with the given type; LoadByAttachmentTypeID gets maxRows -1, so
		' there is no row limit.
		InitializeMembers()
		connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)
		xContactAttachmentSet = dataSet
		rowxAttachment = xContactAttachmentSet.xAttachment.NewxAttachmentRow()
		rowxAttachment.AttachmentTypeID = attachmentTypeID
		Try
			LoadByAttachmentTypeID(0, -1)
			dataSet.AcceptChanges()
		Finally
			Cleanup()
		End Try
	End Function
	'-------------------------------------------------------------------------------
	Public Overridable Function FillPageByAttachmentTypeID(ByVal dataSet As xContactAttachmentDataSet, ByVal attachmentTypeID As Long, _
			ByVal startRow As Integer, ByVal maxRows As Integer) As Integer
		InitializeMembers()
		connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)
		xContactAttachmentSet = dataSet
		rowxAttachment = xContactAttachmentSet.xAttachment.NewxAttachmentRow()
		rowxAttachment.AttachmentTypeID = attachmentTypeID
		Try
			' Loads one page in AttachmentID order: startRow rows are skipped and at most maxRows
			' are returned; ScanByAttachmentTypeID picks the SQL shape.
			LoadByAttachmentTypeID(startRow, maxRows)
			dataSet.AcceptChanges()
		Finally
			Cleanup()
		End Try
	End Function
	'-------------------------------------------------------------------------------
	Public Overridable Function GetRecordCountByAttachmentTypeID(ByVal attachmentTypeID As Long) As Integer
		Try
			' Count calls still need InitializeMembers for the DataStore and resources, and the
			' Finally below releases the store.
			InitializeMembers()
			Return GetInternalRecordCountByAttachmentTypeID(attachmentTypeID)
		Finally
			Cleanup()
		End Try
	End Function
	'-------------------------------------------------------------------------------

	Private Function GetInternalRecordCountByAttachmentTypeID(ByVal attachmentTypeID As Long) As Integer
		connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)
		' WITH (NOLOCK) lets the count read without waiting on locks, so rows changed by open
		' transactions elsewhere may be counted.
		cmxAttachmentSelect1 = connDefault.GetCommand("SELECT COUNT(*) FROM [xAttachment] WITH (NOLOCK) WHERE [AttachmentTypeID] = @AttachmentTypeID ", False)

		' The parameter is added only when the command has none, so a command that comes back with
		' its parameter list already built does not get a second @AttachmentTypeID.
		If cmxAttachmentSelect1.IDbCommand.Parameters.Count = 0 Then
			cmxAttachmentSelect1.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@AttachmentTypeID", DbType.Int64))
		End If
		cmxAttachmentSelect1.SetParameter(0, attachmentTypeID)
        xAttachmentSelect1 = cmxAttachmentSelect1.FetchData()
        ' Column 0 is read right after FetchData, with no Read call here; a null count is taken as
        ' 0.
        If xAttachmentSelect1.IsDBNull(0) Then
            recordCount = 0
        Else
            recordCount = xAttachmentSelect1.GetInt32(0)
        End If
        xAttachmentSelect1.Close()

		Return (recordCount)
	End Function
	'-------------------------------------------------------------------------------
	Public Overridable Function FillByContactID(ByVal dataSet As xContactAttachmentDataSet, ByVal contactID As Long) As Integer
		InitializeMembers()
		connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)
		xContactAttachmentSet = dataSet
		rowxAttachment = xContactAttachmentSet.xAttachment.NewxAttachmentRow()
		rowxAttachment.ContactID = contactID
		Try
			' Loads every attachment of one contact, with no row limit since maxRows is -1.
			LoadByContactID(0, -1)
			dataSet.AcceptChanges()
		Finally
			Cleanup()
		End Try
	End Function
	'-------------------------------------------------------------------------------
	Public Overridable Function FillPageByContactID(ByVal dataSet As xContactAttachmentDataSet, ByVal contactID As Long, _
			ByVal startRow As Integer, ByVal maxRows As Integer) As Integer
		InitializeMembers()
		connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)
		xContactAttachmentSet = dataSet
		rowxAttachment = xContactAttachmentSet.xAttachment.NewxAttachmentRow()
		rowxAttachment.ContactID = contactID
		Try
			' Same paging as FillPageByAttachmentTypeID, filtered by contact.
			LoadByContactID(startRow, maxRows)
			dataSet.AcceptChanges()
		Finally
			Cleanup()
		End Try
	End Function
	'-------------------------------------------------------------------------------
	Public Overridable Function GetRecordCountByContactID(ByVal contactID As Long) As Integer
		Try
			InitializeMembers()
			Return GetInternalRecordCountByContactID(contactID)
		Finally
			Cleanup()
		End Try
	End Function
	'-------------------------------------------------------------------------------

	Private Function GetInternalRecordCountByContactID(ByVal contactID As Long) As Integer
		connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)
		' Same count pattern as the type count, filtered by ContactID.
		cmxAttachmentSelect2 = connDefault.GetCommand("SELECT COUNT(*) FROM [xAttachment] WITH (NOLOCK) WHERE [ContactID] = @ContactID ", False)

		If cmxAttachmentSelect2.IDbCommand.Parameters.Count = 0 Then
			cmxAttachmentSelect2.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@ContactID", DbType.Int64))
		End If
		cmxAttachmentSelect2.SetParameter(0, contactID)
        xAttachmentSelect2 = cmxAttachmentSelect2.FetchData()
        If xAttachmentSelect2.IsDBNull(0) Then
            recordCount = 0
        Else
            recordCount = xAttachmentSelect2.GetInt32(0)
        End If
        xAttachmentSelect2.Close()

		Return (recordCount)
	End Function
	'-------------------------------------------------------------------------------
	Public Overridable Function Fill(ByVal dataSet As DataSet) As Integer Implements IxContactAttachmentDataAdapter.Fill, IDataAdapter.Fill
		' A DataSet of any other type is filled through a new typed dataset and merged.
		xContactAttachmentSet = TryCast(dataSet, xContactAttachmentDataSet)
		' A typed dataset is filled directly, and the result of the typed Fill is returned.
		If Not xContactAttachmentSet Is Nothing Then
			Return Fill(xContactAttachmentSet)
		End If
		xContactAttachmentSet = New xContactAttachmentDataSet()
		Fill(xContactAttachmentSet)
		' Merge copies the loaded xAttachment table and its rows into the caller's untyped
		' dataset.
		dataSet.Merge(xContactAttachmentSet)
		Return 0
	End Function
	'-------------------------------------------------------------------------------
	Public Overridable Function FillPage(ByVal dataSet As xContactAttachmentDataSet, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer
		InitializeMembers()
		connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)
		xContactAttachmentSet = dataSet
		Try
			' Pages over the whole table; for example, startRow 20 and maxRows 10 returns rows 21
			' to 30 by AttachmentID.
			LoadChildXattachment(startRow, maxRows)
			dataSet.AcceptChanges()
		Finally
			Cleanup()
		End Try
	End Function
	'-------------------------------------------------------------------------------
	Public Overridable Function GetRecordCount() As Integer
		Try
			InitializeMembers()
			Return GetInternalRecordCount()
		Finally
			Cleanup()
		End Try
	End Function
	'-------------------------------------------------------------------------------

	Private Function GetInternalRecordCount() As Integer
		connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)
		' There is no WHERE clause, so nothing is bound to the command before fetching.
		cmxAttachmentSelect3 = connDefault.GetCommand("SELECT COUNT(*) FROM [xAttachment] WITH (NOLOCK) ", False)

        xAttachmentSelect3 = cmxAttachmentSelect3.FetchData()

        If xAttachmentSelect3.IsDBNull(0) Then
            recordCount = 0
        Else
            recordCount = xAttachmentSelect3.GetInt32(0)
        End If
        xAttachmentSelect3.Close()

		Return (recordCount)
	End Function
	'-------------------------------------------------------------------------------
	Public Overridable Function GetFillParameters() As System.Data.IDataParameter() Implements System.Data.IDataAdapter.GetFillParameters
		' Built once and kept; later calls return the same array, and its presence changes what
		' the parameterless Fill does.
		If fillDataParameters Is Nothing Then
			Dim factory As System.Data.Common.DbProviderFactory = System.Data.Common.DbProviderFactories.GetFactory("System.Data.SqlClient")
			Dim parameter As System.Data.Common.DbParameter
			parameter = factory.CreateParameter()
			' The name has no @ prefix; Fill reads only this parameter's value, by position.
			parameter.ParameterName = "AttachmentID"
			parameter.DbType = DbType.Int64
			fillDataParameters = New DbParameter() {parameter}
		End If
		Return fillDataParameters
	End Function

	'-------------------------------------------------------------------------------
	Public Overridable Function Update(ByVal dataSet As DataSet) As Integer Implements IxContactAttachmentDataAdapter.Update, IDataAdapter.Update
		InitializeMembers()
		' CType throws InvalidCastException for a dataset of another type, so only Nothing reaches
		' the ArgumentException branch below.
		xContactAttachmentSet = CType(dataSet, xContactAttachmentDataSet)
		connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)
		If Not (xContactAttachmentSet Is Nothing) Then
			Try
				' All rows are written in one transaction, so a failure on any row rolls back the
				' rows written before it.
				connDefault.BeginTransaction()
				For Each row As xContactAttachmentDataSet.xAttachmentRow In xContactAttachmentSet.xAttachment
					rowxAttachment = row
					' IsRowChanged skips unchanged rows. For the rest, ReadRowXattachment must run
					' first, because it sets Gx_mode, the original values and _Gxremove, which the
					' branch and the concurrency check use.
					If Deklarit.Data.Helpers.IsRowChanged(rowxAttachment) Then
						ReadRowXattachment()
						' Added rows are inserted; other changed rows are deleted when _Gxremove
						' is set and updated otherwise.
						If rowxAttachment.RowState = DataRowState.Added Then
							InsertXattachment()
						Else
							If _Gxremove Then
								Delete()
							Else
								UpdateXattachment()
							End If
						End If
					End If
				Next
				' AcceptChanges runs only after Commit, so after a failure the dataset keeps its
				' pending changes and can be saved again.
				connDefault.Commit()
				dataSet.AcceptChanges()
			Catch ex As Exception
				' An exception from any row, or from an event handler, rolls back the whole
				' transaction before it is thrown to the caller.
				connDefault.Rollback()
				Throw ex
			Finally
				Cleanup()	
			End Try

		Else
			' Cleanup is called here as well, because the Finally above covers only the branch
			' that has a dataset.
			Cleanup()
			Throw New ArgumentException(resourceManager.GetString("nulldset"))
		End If
	End Function
	'-------------------------------------------------------------------------------
	Private Sub LoadRowXattachment()
		AddRowXattachment()
	End Sub
	'-------------------------------------------------------------------------------
	Private m__AttachmentFileNameOriginal As Object
	''' <summary>
	''' The row's values as they were when read from the database, captured by ReadRowXattachment
	''' and compared field by field with the locked database row in
	''' CheckOptimisticConcurrencyXattachment.
	''' </summary>
	Private m__AttachmentTypeIDOriginal As Object
	Private m__ContactIDOriginal As Object

	Private Sub ReadRowXattachment()
		' Gx_mode comes from the row state and drives the concurrency check and the statement type
		' passed to the Updating event.
		Gx_mode = Deklarit.Utils.Mode.FromRowState(rowxAttachment.RowState)
		' Modified and deleted rows give their Original version, which holds the loaded values; an
		' Added row has no Original version, so its current values are used instead.
		If rowxAttachment.RowState <> DataRowState.Added Then
			m__AttachmentFileNameOriginal = rowxAttachment("AttachmentFileName", DataRowVersion.Original)
			m__AttachmentTypeIDOriginal = rowxAttachment("AttachmentTypeID", DataRowVersion.Original)
			m__ContactIDOriginal = rowxAttachment("ContactID", DataRowVersion.Original)
		Else
			m__AttachmentFileNameOriginal = rowxAttachment("AttachmentFileName")
			m__AttachmentTypeIDOriginal = rowxAttachment("AttachmentTypeID")
			m__ContactIDOriginal = rowxAttachment("ContactID")
		End If

		' A deleted row's current values cannot be read in ADO.NET, so the row is swapped for a
		' copy built from its original values, which Delete then uses for the key and the events.
		_Gxremove = rowxAttachment.RowState = DataRowState.Deleted
		If _Gxremove Then
			rowxAttachment = DirectCast(Deklarit.Utils.DataSetUtil.CloneOriginalDataRow(rowxAttachment), xContactAttachmentDataSet.xAttachmentRow)
		End If
	End Sub
	'-------------------------------------------------------------------------------

	Private Sub CheckIntegrityErrorsXattachment()
		' Called only after an INSERT or UPDATE reports a foreign-key error; it looks up each
		' parent in turn to tell which reference failed.
		Dim aryObjParms(0) As Object

		Dim cm As ReadWriteCommand = connDefault.GetCommand("SELECT [AttachmentTypeID] FROM [xAttachmentType] WITH (NOLOCK) WHERE [AttachmentTypeID] = @AttachmentTypeID ", False)
		If cm.IDbCommand.Parameters.Count = 0 Then cm.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@AttachmentTypeID", DbType.Int64))
		cm.SetParameter(0, rowxAttachment("AttachmentTypeID"))
		Dim rdr As IDataReader = cm.FetchData()
		' No row for the AttachmentTypeID means the type reference is the one that failed.
		If Not cm.HasMoreRows Then
			rdr.Close()
			aryObjParms(0) = resourceManagerTables.GetString("xAttachmentType")
			Throw New xAttachmentTypeForeignKeyNotFoundException(String.Format(System.Globalization.CultureInfo.InvariantCulture, resourceManager.GetString("inex"), aryObjParms))
		End If
		rdr.Close()
		Dim cm1 As ReadWriteCommand = connDefault.GetCommand("SELECT [ContactID] FROM [xContacts] WITH (NOLOCK) WHERE [ContactID] = @ContactID ", False)
		If cm1.IDbCommand.Parameters.Count = 0 Then cm1.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@ContactID", DbType.Int64))
		cm1.SetParameter(0, rowxAttachment("ContactID"))
		Dim rdr1 As IDataReader = cm1.FetchData()
		' Same lookup for the ContactID in xContacts.
		If Not cm1.HasMoreRows Then
			rdr1.Close()
			aryObjParms(0) = resourceManagerTables.GetString("xContacts")
			Throw New xContactsForeignKeyNotFoundException(String.Format(System.Globalization.CultureInfo.InvariantCulture, resourceManager.GetString("inex"), aryObjParms))
		End If
		rdr1.Close()
		' When both parents exist, the failure is still raised, as the general
		' ForeignKeyNotFoundException with the library message under key "refinterror".
		Throw New ForeignKeyNotFoundException(resourceManager.GetString("refinterror"))
	End Sub
	'-------------------------------------------------------------------------------

	Private Sub GetByPrimaryKey()
        ' Reads one row by AttachmentID into rowxAttachment and sets RcdFound25 to 1 when found
        ' and 0 when not.
        Dim cm As ReadWriteCommand = connDefault.GetCommand("SELECT [AttachmentID], [AttachmentFileName], [AttachmentTypeID], [ContactID] FROM [xAttachment] WITH (NOLOCK) WHERE [AttachmentID] = @AttachmentID ", False)
        If cm.IDbCommand.Parameters.Count = 0 Then cm.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@AttachmentID", DbType.Int64))
        cm.SetParameter(0, rowxAttachment("AttachmentID"))
        Dim rdr As IDataReader = cm.FetchData()
		If cm.HasMoreRows Then
			RcdFound25 = 1
			rowxAttachment("AttachmentID") = dsDefault.Db.GetInt64(rdr, 0)
			rowxAttachment("AttachmentFileName") = dsDefault.Db.GetString(rdr, 1)
			rowxAttachment("AttachmentTypeID") = dsDefault.Db.GetInt64(rdr, 2)
			rowxAttachment("ContactID") = dsDefault.Db.GetInt64(rdr, 3)
			' Gx_mode is saved, set to Select and put back, so it is unchanged when the method
			' returns.
			sMode25 = Gx_mode
			Gx_mode = StatementType.Select
			Gx_mode = sMode25
		Else
			RcdFound25 = 0
		End If
		rdr.Close()

	End Sub
	'-------------------------------------------------------------------------------

	Private Sub CheckOptimisticConcurrencyXattachment()
		Dim rdr As IDataReader
		Dim aryObjParms(0) As Object

		' Skipped when Gx_mode is Insert. Otherwise the stored row is read WITH (UPDLOCK), so it
		' stays locked against other writers until the transaction ends.
		If (Gx_mode <> StatementType.Insert) Then

            Dim cm As ReadWriteCommand = connDefault.GetCommand("SELECT [AttachmentID], [AttachmentFileName], [AttachmentTypeID], [ContactID] FROM [xAttachment] WITH (UPDLOCK) WHERE [AttachmentID] = @AttachmentID ", False)

            If cm.IDbCommand.Parameters.Count = 0 Then cm.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@AttachmentID", DbType.Int64))
            cm.SetParameter(0, rowxAttachment("AttachmentID"))
            rdr = cm.FetchData()
            ' The command reports the lock; it becomes xAttachmentDataLockedException with the
            ' library message under key "lock".
            If cm.Locked Then
                rdr.Close()
                aryObjParms(0) = resourceManagerTables.GetString("xAttachment")
                Throw New xAttachmentDataLockedException(String.Format(System.Globalization.CultureInfo.InvariantCulture, resourceManager.GetString("lock"), aryObjParms))
            Else
                ' OrElse stops at the missing-row test, so no columns are read when nothing came
                ' back. Any difference in file name, type or contact means the row changed since
                ' it was loaded. For example, ContactID loaded as 7 but stored as 9 fails Equals
                ' and throws xAttachmentDataChangedException.
                If Not cm.HasMoreRows OrElse Not Deklarit.Utils.StringUtil.ObjectStringEquals(m__AttachmentFileNameOriginal, (dsDefault.Db.GetString(rdr, 1))) OrElse Not m__AttachmentTypeIDOriginal.Equals(dsDefault.Db.GetInt64(rdr, 2)) OrElse Not m__ContactIDOriginal.Equals(dsDefault.Db.GetInt64(rdr, 3)) Then
                    rdr.Close()
                    aryObjParms(0) = resourceManagerTables.GetString("xAttachment")
                    Throw New xAttachmentDataChangedException(String.Format(System.Globalization.CultureInfo.InvariantCulture, resourceManager.GetString("waschg"), aryObjParms))
                End If
            End If
            rdr.Close()
        End If
    End Sub
    '-------------------------------------------------------------------------------

    Private Sub InsertXattachment()
		Dim rdr As IDataReader

		' Order for every write: concurrency check, then the Updating event, then the SQL
		' statement, then the Updated event.
		CheckOptimisticConcurrencyXattachment()

		AfterConfirmXattachment()

        ' AttachmentID is not inserted; SCOPE_IDENTITY() in the same batch returns the value the
        ' table generated for it.
        Dim cm As ReadWriteCommand = connDefault.GetCommand("INSERT INTO [xAttachment] ([AttachmentFileName], [AttachmentTypeID], [ContactID]) VALUES (@AttachmentFileName, @AttachmentTypeID, @ContactID); SELECT SCOPE_IDENTITY()", False)
		If cm.IDbCommand.Parameters.Count = 0 Then
			cm.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@AttachmentFileName", DbType.String, 250))
			cm.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@AttachmentTypeID", DbType.Int64))
			cm.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@ContactID", DbType.Int64))
		End If
		' With these flags set, foreign-key and duplicate-key failures are read from
		' ForeignKeyError and DupKey below rather than handled by this method.
		cm.ErrorMask = cm.ErrorMask Or ErrorMask.ForeignKey
        cm.ErrorMask = cm.ErrorMask Or ErrorMask.DupKey
        cm.SetParameter(0, rowxAttachment("AttachmentFileName"))
        cm.SetParameter(1, rowxAttachment("AttachmentTypeID"))
        cm.SetParameter(2, rowxAttachment("ContactID"))
        rdr = cm.FetchData()
        If Not (cm.ForeignKeyError OrElse cm.DupKey) Then
            ' SCOPE_IDENTITY() returns a decimal, so it is read with GetDecimal and converted; for
            ' example, 1005D becomes 1005L in the row.
            rowxAttachment.AttachmentID = Convert.ToInt64(rdr.GetDecimal(0))
            rdr.Close()
        Else
            rdr.Close()
        End If
        ' A foreign-key failure becomes a specific exception through
        ' CheckIntegrityErrorsXattachment; a duplicate key becomes ConstraintException.
        If cm.ForeignKeyError Then CheckIntegrityErrorsXattachment()
        If cm.DupKey Then
            Throw New System.Data.ConstraintException()
        End If
		' Updated is raised with the row now holding its generated AttachmentID.
		OnxAttachmentUpdated(New xAttachmentEventArgs(rowxAttachment, System.Data.StatementType.Insert))

        EndLevelXattachment()
	End Sub
	'-------------------------------------------------------------------------------

	Private Sub UpdateXattachment()
		CheckOptimisticConcurrencyXattachment()

		AfterConfirmXattachment()

        ' Every non-key column is rewritten from the row's current values, whether or not it
        ' changed.
        Dim cm As ReadWriteCommand = connDefault.GetCommand("UPDATE [xAttachment] SET [AttachmentFileName]=@AttachmentFileName, [AttachmentTypeID]=@AttachmentTypeID, [ContactID]=@ContactID " & " WHERE [AttachmentID] = @AttachmentID", False)
		If cm.IDbCommand.Parameters.Count = 0 Then
			cm.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@AttachmentFileName", DbType.String, 250))
			cm.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@AttachmentTypeID", DbType.Int64))
			cm.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@ContactID", DbType.Int64))
			cm.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@AttachmentID", DbType.Int64))
		End If
		cm.ErrorMask = cm.ErrorMask Or ErrorMask.ForeignKey
		cm.SetParameter(0, rowxAttachment("AttachmentFileName"))
		cm.SetParameter(1, rowxAttachment("AttachmentTypeID"))
		cm.SetParameter(2, rowxAttachment("ContactID"))
		cm.SetParameter(3, rowxAttachment("AttachmentID"))
		cm.ExecuteStmt()
		' The same foreign-key handling as the insert; no duplicate-key flag is set for updates.
		If cm.ForeignKeyError Then CheckIntegrityErrorsXattachment()
		OnxAttachmentUpdated(New xAttachmentEventArgs(rowxAttachment, System.Data.StatementType.Update))

		EndLevelXattachment()
	End Sub
	'-------------------------------------------------------------------------------

	Private Sub Delete()
		' Gx_mode is forced to Delete, so the concurrency check runs and the Updating event
		' reports a delete.
		Gx_mode = StatementType.Delete

		CheckOptimisticConcurrencyXattachment()

		AfterConfirmXattachment()

        Dim cm As ReadWriteCommand = connDefault.GetCommand("DELETE FROM [xAttachment]  WHERE [AttachmentID] = @AttachmentID", False)
		If cm.IDbCommand.Parameters.Count = 0 Then
			cm.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@AttachmentID", DbType.Int64))
		End If
		cm.ErrorMask = cm.ErrorMask Or ErrorMask.ForeignKey
		cm.SetParameter(0, rowxAttachment("AttachmentID"))
		cm.ExecuteStmt()
		OnxAttachmentUpdated(New xAttachmentEventArgs(rowxAttachment, System.Data.StatementType.Delete))
		' Marks rowxAttachment, the row built from original values in ReadRowXattachment, as
		' deleted.
		rowxAttachment.Delete()
		' Gx_mode is saved and restored around EndLevelXattachment, leaving it at Delete as set
		' above.
		sMode25 = Gx_mode
		Gx_mode = StatementType.Delete
		EndLevelXattachment()
		Gx_mode = sMode25

	End Sub
	'-------------------------------------------------------------------------------
	Private Sub EndLevelXattachment()
		IsModified = 0
	End Sub
	'-------------------------------------------------------------------------------

    Private Sub ScanByAttachmentID(ByVal startRow As Integer, ByVal maxRows As Integer)
		' Three query shapes. If maxRows is below 0, every match is read. If startRow is 0, TOP
		' maxRows is used. Otherwise ROW_NUMBER over AttachmentID keeps rows startRow+1 to
		' startRow+maxRows; for example, startRow 20 and maxRows 10 gives BETWEEN 21 AND 30.
		m_WhereString = " WHERE TM1.[AttachmentID] = @AttachmentID"
		If maxRows >= 0 Then
			If (startRow = 0) Then
				scmdbuf = "SELECT TOP " & maxRows.ToString() & "  " & m_SelectString25 & "  FROM [xAttachment] TM1 WITH (NOLOCK)" & m_WhereString & " ORDER BY TM1.[AttachmentID]"
			Else
				scmdbuf = " SELECT * FROM ( SELECT  " & m_SelectString25 & ", ROW_NUMBER() OVER  (  ORDER BY TM1.[AttachmentID] ) AS DK_PAGENUM   FROM [xAttachment] TM1 WITH (NOLOCK) " & m_WhereString & " ) AS DK_PAGE WHERE DK_PAGENUM BETWEEN " & (startRow + 1).ToString() & " AND " & (startRow + maxRows).ToString()
			End If
		Else
			scmdbuf = "SELECT " & m_SelectString25 & " FROM [xAttachment] TM1 WITH (NOLOCK)" & m_WhereString & " ORDER BY TM1.[AttachmentID] "
		End If

		cmxAttachmentSelect6 = connDefault.GetCommand(scmdbuf, False)

		If cmxAttachmentSelect6.IDbCommand.Parameters.Count = 0 Then
			cmxAttachmentSelect6.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@AttachmentID", DbType.Int64))
		End If
		' The filter value is read from the detached row that the calling Fill method set up.
		cmxAttachmentSelect6.SetParameter(0, rowxAttachment("AttachmentID"))
        xAttachmentSelect6 = cmxAttachmentSelect6.FetchData()

        ' RcdFound25 starts at 0, so ScanLoadXattachment sets it to 1 only when the reader has a
        ' first record.
        RcdFound25 = 0
		' The first record is copied into rowxAttachment here and again at the start of
		' LoadDataXattachment.
		ScanLoadXattachment()
		LoadDataXattachment(maxRows)
	End Sub

	'-------------------------------------------------------------------------------
    Private Sub ScanByContactID(ByVal startRow As Integer, ByVal maxRows As Integer)
		' Same three shapes as ScanByAttachmentID, filtered by ContactID; ordering is always by
		' AttachmentID, so pages follow one fixed order.
		m_WhereString = " WHERE TM1.[ContactID] = @ContactID"
		If maxRows >= 0 Then
			If (startRow = 0) Then
				scmdbuf = "SELECT TOP " & maxRows.ToString() & "  " & m_SelectString25 & "  FROM [xAttachment] TM1 WITH (NOLOCK)" & m_WhereString & " ORDER BY TM1.[AttachmentID]"
			Else
				scmdbuf = " SELECT * FROM ( SELECT  " & m_SelectString25 & ", ROW_NUMBER() OVER  (  ORDER BY TM1.[AttachmentID] ) AS DK_PAGENUM   FROM [xAttachment] TM1 WITH (NOLOCK) " & m_WhereString & " ) AS DK_PAGE WHERE DK_PAGENUM BETWEEN " & (startRow + 1).ToString() & " AND " & (startRow + maxRows).ToString()
			End If
		Else
			scmdbuf = "SELECT " & m_SelectString25 & " FROM [xAttachment] TM1 WITH (NOLOCK)" & m_WhereString & " ORDER BY TM1.[AttachmentID] "
		End If

		cmxAttachmentSelect6 = connDefault.GetCommand(scmdbuf, False)

		If cmxAttachmentSelect6.IDbCommand.Parameters.Count = 0 Then
			cmxAttachmentSelect6.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@ContactID", DbType.Int64))
		End If
		cmxAttachmentSelect6.SetParameter(0, rowxAttachment("ContactID"))
        xAttachmentSelect6 = cmxAttachmentSelect6.FetchData()

        RcdFound25 = 0
		ScanLoadXattachment()
		LoadDataXattachment(maxRows)
	End Sub

	'-------------------------------------------------------------------------------
    Private Sub ScanByAttachmentTypeID(ByVal startRow As Integer, ByVal maxRows As Integer)
		' Same three shapes, filtered by AttachmentTypeID.
		m_WhereString = " WHERE TM1.[AttachmentTypeID] = @AttachmentTypeID"
		If maxRows >= 0 Then
			If (startRow = 0) Then
				scmdbuf = "SELECT TOP " & maxRows.ToString() & "  " & m_SelectString25 & "  FROM [xAttachment] TM1 WITH (NOLOCK)" & m_WhereString & " ORDER BY TM1.[AttachmentID]"
			Else
				scmdbuf = " SELECT * FROM ( SELECT  " & m_SelectString25 & ", ROW_NUMBER() OVER  (  ORDER BY TM1.[AttachmentID] ) AS DK_PAGENUM   FROM [xAttachment] TM1 WITH (NOLOCK) " & m_WhereString & " ) AS DK_PAGE WHERE DK_PAGENUM BETWEEN " & (startRow + 1).ToString() & " AND " & (startRow + maxRows).ToString()
			End If
		Else
			scmdbuf = "SELECT " & m_SelectString25 & " FROM [xAttachment] TM1 WITH (NOLOCK)" & m_WhereString & " ORDER BY TM1.[AttachmentID] "
		End If

		cmxAttachmentSelect6 = connDefault.GetCommand(scmdbuf, False)

		If cmxAttachmentSelect6.IDbCommand.Parameters.Count = 0 Then
			cmxAttachmentSelect6.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@AttachmentTypeID", DbType.Int64))
		End If
		cmxAttachmentSelect6.SetParameter(0, rowxAttachment("AttachmentTypeID"))
        xAttachmentSelect6 = cmxAttachmentSelect6.FetchData()

        RcdFound25 = 0
		ScanLoadXattachment()
		LoadDataXattachment(maxRows)
	End Sub

	'-------------------------------------------------------------------------------
    Private Sub ScanStartXattachment(ByVal startRow As Integer, ByVal maxRows As Integer)
		' Empty filter, so every shape reads the whole table; for example, startRow 0 and maxRows
		' 25 becomes SELECT TOP 25 ordered by TM1.[AttachmentID].
		m_WhereString = ""
        If maxRows >= 0 Then
            If (startRow = 0) Then
                scmdbuf = "SELECT TOP " & maxRows.ToString() & "  " & m_SelectString25 & "  FROM [xAttachment] TM1 WITH (NOLOCK)" & m_WhereString & " ORDER BY TM1.[AttachmentID]"
            Else
                scmdbuf = " SELECT * FROM ( SELECT  " & m_SelectString25 & ", ROW_NUMBER() OVER  (  ORDER BY TM1.[AttachmentID] ) AS DK_PAGENUM   FROM [xAttachment] TM1 WITH (NOLOCK) " & m_WhereString & " ) AS DK_PAGE WHERE DK_PAGENUM BETWEEN " & (startRow + 1).ToString() & " AND " & (startRow + maxRows).ToString()
            End If
        Else
            scmdbuf = "SELECT " & m_SelectString25 & " FROM [xAttachment] TM1 WITH (NOLOCK)" & m_WhereString & " ORDER BY TM1.[AttachmentID] "
        End If
        cmxAttachmentSelect6 = connDefault.GetCommand(scmdbuf, False)
		' No parameters are bound, since there is no WHERE clause.
		xAttachmentSelect6 = cmxAttachmentSelect6.FetchData()
		RcdFound25 = 0
		ScanLoadXattachment()
		LoadDataXattachment(maxRows)
	End Sub

	'-------------------------------------------------------------------------------
    Private Sub ScanNextXattachment()

        ' Moves the shared reader forward; after the last record, HasMoreRows becomes False and
        ' RcdFound25 stays 0.
        cmxAttachmentSelect6.HasMoreRows = xAttachmentSelect6.Read()
        RcdFound25 = 0
        ScanLoadXattachment()
    End Sub

	'-------------------------------------------------------------------------------
    Private Sub ScanLoadXattachment()
		' Gx_mode is set to Select for each record; rowxAttachment is overwritten only when a
		' record is available.
		Gx_mode = StatementType.Select
        If cmxAttachmentSelect6.HasMoreRows Then
            RcdFound25 = 1
            rowxAttachment("AttachmentID") = dsDefault.Db.GetInt64(xAttachmentSelect6, 0)
            rowxAttachment("AttachmentFileName") = dsDefault.Db.GetString(xAttachmentSelect6, 1)
            rowxAttachment("AttachmentTypeID") = dsDefault.Db.GetInt64(xAttachmentSelect6, 2)
            rowxAttachment("ContactID") = dsDefault.Db.GetInt64(xAttachmentSelect6, 3)
        End If
    End Sub

	'-------------------------------------------------------------------------------
    Private Sub ScanEndXattachment()
        ' Closes the shared reader; LoadDataXattachment calls this once, after its loop.
        xAttachmentSelect6.Close()
    End Sub

	'-------------------------------------------------------------------------------
	Private Sub AfterConfirmXattachment()
		' Handlers get the row before the statement runs; because this is raised inside Update's
		' transaction, an exception from a handler rolls back the whole save.
		OnxAttachmentUpdating(New xAttachmentEventArgs(rowxAttachment, Gx_mode))
	End Sub

	'-------------------------------------------------------------------------------
	Private Sub CreateNewRowXattachment()
		' Each fetched record needs its own detached row, since the previous one has just been
		' added to the table.
		rowxAttachment = xContactAttachmentSet.xAttachment.NewxAttachmentRow()
	End Sub

	'-------------------------------------------------------------------------------
	Private Sub LoadChildXattachment(ByVal startRow As Integer, ByVal maxRows As Integer)
		CreateNewRowXattachment()
		' EnforceConstraints is saved here and written back after loading.
		Dim enforceConstraints As Boolean = xContactAttachmentSet.EnforceConstraints
		' BeginLoadData suspends notifications, index upkeep and constraints while rows are added;
		' EndLoadData turns them back on.
		xContactAttachmentSet.xAttachment.BeginLoadData()
		ScanStartXattachment(startRow, maxRows)
		xContactAttachmentSet.xAttachment.EndLoadData()
		xContactAttachmentSet.EnforceConstraints = enforceConstraints
	End Sub

	'-------------------------------------------------------------------------------
	Private Sub LoadDataXattachment(ByVal maxRows As Integer)
		Dim rowCount As Integer = 0
		' Each pass adds the filled row, starts a new detached row and reads the next record. The
		' loop stops when the reader runs out or rowCount reaches maxRows; with maxRows -1 the
		' count never matches, so every row is read.
		If (Not (RcdFound25 = 0)) Then
			ScanLoadXattachment()
			Do While ((Not (RcdFound25 = 0)) AndAlso (Not (rowCount = maxRows)))
				rowCount = (rowCount + 1)
				LoadRowXattachment()
				CreateNewRowXattachment()
				ScanNextXattachment()
			Loop
		End If
		' The last ScanNext left RcdFound25 at 0, so it is raised back to 1 when any row was
		' loaded. For example, 3 rows leave rowCount 3 and RcdFound25 1, which FillByAttachmentID
		' reports as found.
		If (rowCount > 0) Then
			RcdFound25 = 1
		End If
		ScanEndXattachment()
		' rowxAttachment ends on the last row of the table rather than on the spare detached row.
		If (xContactAttachmentSet.xAttachment.Count > 0) Then
			rowxAttachment = xContactAttachmentSet.xAttachment.Item((xContactAttachmentSet.xAttachment.Count - 1))
		End If

	End Sub
	'-------------------------------------------------------------------------------
	Private Sub LoadByAttachmentID(ByVal startRow As Integer, ByVal maxRows As Integer)
		' Unlike LoadChildXattachment, no new row is created here: the scan fills the detached row
		' the caller built with the filter value.
		Dim enforceConstraints As Boolean = xContactAttachmentSet.EnforceConstraints
		xContactAttachmentSet.xAttachment.BeginLoadData()
		ScanByAttachmentID(startRow, maxRows)
		xContactAttachmentSet.xAttachment.EndLoadData()
		xContactAttachmentSet.EnforceConstraints = enforceConstraints
		If (xContactAttachmentSet.xAttachment.Count > 0) Then
			rowxAttachment = xContactAttachmentSet.xAttachment.Item((xContactAttachmentSet.xAttachment.Count - 1))
		End If
	End Sub
	'-------------------------------------------------------------------------------
	Private Sub LoadByAttachmentTypeID(ByVal startRow As Integer, ByVal maxRows As Integer)
		Dim enforceConstraints As Boolean = xContactAttachmentSet.EnforceConstraints
		xContactAttachmentSet.xAttachment.BeginLoadData()
		ScanByAttachmentTypeID(startRow, maxRows)
		xContactAttachmentSet.xAttachment.EndLoadData()
		xContactAttachmentSet.EnforceConstraints = enforceConstraints
		If (xContactAttachmentSet.xAttachment.Count > 0) Then
			rowxAttachment = xContactAttachmentSet.xAttachment.Item((xContactAttachmentSet.xAttachment.Count - 1))
		End If
	End Sub

	'-------------------------------------------------------------------------------
	Private Sub LoadByContactID(ByVal startRow As Integer, ByVal maxRows As Integer)
		Dim enforceConstraints As Boolean = xContactAttachmentSet.EnforceConstraints
		xContactAttachmentSet.xAttachment.BeginLoadData()
		ScanByContactID(startRow, maxRows)
		xContactAttachmentSet.xAttachment.EndLoadData()
		xContactAttachmentSet.EnforceConstraints = enforceConstraints
		If (xContactAttachmentSet.xAttachment.Count > 0) Then
			rowxAttachment = xContactAttachmentSet.xAttachment.Item((xContactAttachmentSet.xAttachment.Count - 1))
		End If
	End Sub

	'-------------------------------------------------------------------------------
    Private Sub AddRowXattachment()
        ' Adding a row that already belongs to the table fails in ADO.NET, which is why
        ' LoadDataXattachment creates a new row after each add.
        xContactAttachmentSet.xAttachment.AddxAttachmentRow(rowxAttachment)
    End Sub

    '-------------------------------------------------------------------------------
    Private Sub OnxAttachmentUpdated(ByVal e As xAttachmentEventArgs)
		RaiseEvent xAttachmentUpdated(Me, e)
	End Sub
	'-------------------------------------------------------------------------------
	Private Sub OnxAttachmentUpdating(ByVal e As xAttachmentEventArgs)
		RaiseEvent xAttachmentUpdating(Me, e)
	End Sub
	'-------------------------------------------------------------------------------
    Protected Sub Cleanup()
		' Disposes the DataStore created by InitializeMembers; the next operation creates a new
		' one.
		dsDefault.Dispose()
	End Sub
	'-------------------------------------------------------------------------------
	Private Sub Initialize()
		' Resets the per-call state, so values from an earlier operation do not carry into this
		' one.
		resourceManager = Deklarit.Utils.ResourceManager.Instance
		resourceManagerTables = New System.Resources.ResourceManager("Tables", System.Reflection.Assembly.GetExecutingAssembly())
		RcdFound25 = 0
		scmdbuf = ""
		recordCount = 0
		_Gxremove = False
		' Placeholder objects until ReadRowXattachment captures real values.
		m__AttachmentFileNameOriginal = New Object()
		m__AttachmentTypeIDOriginal = New Object()
		m__ContactIDOriginal = New Object()
		IsModified = 0
		m_WhereString = ""
		' An explicitly set Transaction takes precedence; otherwise the transaction stored in the
		' thread's named data slot is used, which is Nothing when the slot is empty.
		If Transaction Is Nothing Then
			Transaction = CType(System.Threading.Thread.GetData(System.Threading.Thread.GetNamedDataSlot(DeklaritTransaction.TransactionSlotName)), IDbTransaction)
		End If
	End Sub
	'-------------------------------------------------------------------------------
    Public Class xAttachmentEventArgs
        Inherits System.EventArgs

        Private m_statementType As System.Data.StatementType
		Private m_dataRow As xContactAttachmentDataSet.xAttachmentRow

        ''' <summary>
        ''' Carries the row and the operation to Updating and Updated handlers; a handler can
        ''' replace Row, but the adapter does not read the argument back.
        ''' </summary>
        Public Sub New(ByVal row As xContactAttachmentDataSet.xAttachmentRow, ByVal statementType As System.Data.StatementType)
            m_dataRow = row
            m_statementType = statementType
        End Sub
        Public ReadOnly Property StatementType() As System.Data.StatementType
            Get
                Return m_statementType
            End Get
        End Property
        Public Property Row() As xContactAttachmentDataSet.xAttachmentRow
            Get
                Return m_dataRow
            End Get
            Set(ByVal Value As xContactAttachmentDataSet.xAttachmentRow)
                m_dataRow = Value
            End Set
        End Property
    End Class
	'-------------------------------------------------------------------------------
    <Serializable()> _
    Public Class xAttachmentNotFoundException
		Inherits Deklarit.DataNotFoundException
		''' <summary>
		''' Thrown by Fill with an attachmentID when no row has the requested key.
		''' </summary>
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
		''' Serialization constructor that lets this Serializable exception be rebuilt from
		''' serialized data.
		''' </summary>
		Protected Sub New(ByVal info As System.Runtime.Serialization.SerializationInfo, ByVal context As System.Runtime.Serialization.StreamingContext)
			MyBase.New(info, context)
		End Sub
	End Class
	'-------------------------------------------------------------------------------
    <Serializable()> _
    Public Class xAttachmentTypeForeignKeyNotFoundException
		Inherits Deklarit.ForeignKeyNotFoundException
		''' <summary>
		''' Thrown by CheckIntegrityErrorsXattachment when the AttachmentTypeID has no row in
		''' xAttachmentType.
		''' </summary>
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
	'-------------------------------------------------------------------------------
    <Serializable()> _
    Public Class xContactsForeignKeyNotFoundException
		Inherits Deklarit.ForeignKeyNotFoundException
		''' <summary>
		''' Thrown by CheckIntegrityErrorsXattachment when the ContactID has no row in xContacts.
		''' </summary>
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
	'-------------------------------------------------------------------------------
    <Serializable()> _
    Public Class ForeignKeyNotFoundException
		Inherits Deklarit.ForeignKeyNotFoundException
		''' <summary>
		''' Nested type with the same name as its base; thrown when both parent lookups succeed
		''' after a foreign-key error.
		''' </summary>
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
	'-------------------------------------------------------------------------------
    <Serializable()> _
    Public Class xAttachmentDataLockedException
		Inherits Deklarit.DataLockedException
		''' <summary>
		''' Thrown when the UPDLOCK read reports the stored row as locked.
		''' </summary>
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
	'-------------------------------------------------------------------------------
    <Serializable()> _
    Public Class xAttachmentDataChangedException
		Inherits Deklarit.DataChangedException
		''' <summary>
		''' Thrown when the stored row is missing or differs from the original values captured for
		''' the row being saved.
		''' </summary>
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
	'-------------------------------------------------------------------------------
	Public Delegate Sub xAttachmentUpdateEventHandler(ByVal sender As Object, ByVal e As xAttachmentEventArgs)
End Class
'-------------------------------------------------------------------------------
