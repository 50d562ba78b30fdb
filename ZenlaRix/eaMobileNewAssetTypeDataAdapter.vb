' Reads and writes rows of the eaMobileNewAssetType SQL Server table through a typed
' eaMobileNewAssetTypeDataSet, and exposes them through IDataAdapter and its own adapter
' interface. The load, count and Update methods first call InitializeMembers, which resets the
' shared scan state and builds a fresh DataStore. They then open a connection tied to the current
' transaction and finish with Cleanup, which disposes that store. Reads build one of three SELECT
' shapes (plain, TOP or ROW_NUMBER paging) and copy each reader record into the shared current-row
' field before appending it to the table. Update walks the changed rows inside one transaction and
' sends each to insert, update or delete, checking concurrency for updates and deletes and raising
' Updating and Updated events around every write.
#Region "Option Statements"

Option Strict On
Option Explicit On

#End Region

#Region "Imports Statements"

Imports System
Imports System.Data
Imports System.Data.Common
Imports System.Data.SqlTypes
Imports System.Globalization
Imports System.Runtime.Serialization
Imports Deklarit.Utils
Imports Microsoft.VisualBasic
Imports System.Reflection
Imports System.Resources

Imports Deklarit.Data

#End Region

''' <summary>
''' All scan and save state lives in instance fields: the current row, readers, commands, mode flags
''' and DataStore. Two calls running at once on one instance would overwrite each other's state.
''' </summary>
Public Class eaMobileNewAssetTypeDataAdapter
	Implements System.Data.IDataAdapter, IeaMobileNewAssetTypeDataAdapter

    #Region "Private Members"

	''' <summary>
	''' Target set for the operation in progress; the load and Update methods point it at the
	''' caller's set, so loaded rows land in the caller's tables.
	''' </summary>
	Private eaMobileNewAssetTypeSet As eaMobileNewAssetTypeDataSet
	''' <summary>
	''' Passed to every GetReadWriteConnection call; when it is still Nothing, Initialize fills it
	''' from the thread's named data slot.
	''' </summary>
	Private daCurrentTransaction As IDbTransaction
	''' <summary>
	''' Row currently being loaded or saved: scans write reader columns into it, AddRow appends it,
	''' and a new blank row then takes its place.
	''' </summary>
	Private roweaMobileNewAssetType As eaMobileNewAssetTypeDataSet.eaMobileNewAssetTypeRow
	''' <summary>
	''' Created only by GetFillParameters; once it exists, Fill(dataSet) loads the single record
	''' whose ID is the first parameter's Value instead of the whole table.
	''' </summary>
	Private fillDataParameters() As DbParameter
	''' <summary>
	''' Column order fixes the reader ordinals 0 to 4 that ScanLoadEamobilenewassettype reads, so
	''' reordering this list breaks the column-to-field mapping.
	''' </summary>
	Private ReadOnly m_SelectString56 As String = "TM1.[MobileNewAssetTypeID], TM1.[NewAssetTypeBarcode], TM1.[NewAssetTypeDescription], TM1.[NewCODuration], TM1.[AssetCategoryID]"
	#End Region

	#Region "Constructors"

	''' <summary>
	''' Runs at the start of each load, count and Update call. A new DataStore is needed every time
	''' because Cleanup disposes the previous one when the operation ends.
	''' </summary>
	Private Sub InitializeMembers()
		eaMobileNewAssetTypeSet = New eaMobileNewAssetTypeDataSet()
		Initialize()
		' The transaction slot name given here matches the slot Initialize reads, so both refer to
		' the same per-thread transaction.
		dsDefault = New DataStore(new Deklarit.Data.SqlServer2005Handler(), "System.Data.SqlClient", Configuration.ConnectionString, DeklaritTransaction.TransactionSlotName)
	End Sub

	#End Region

	#Region "Public Overridable Properties"

	''' <summary>
	''' Set this before calling a Fill or Update method to have the connection obtained for that
	''' call bound to an outside transaction.
	''' </summary>
	Public Property Transaction() As IDbTransaction
		Get
			Return Me.daCurrentTransaction
		End Get
		Set
			Me.daCurrentTransaction = Value
		End Set
	End Property

	#End Region

	#Region "IDataAdapter Members"

	''' <summary>
	''' The getter always returns Passthrough and the setter discards its value, so column mappings
	''' play no part in how this adapter loads rows.
	''' </summary>
	Public Property MissingMappingAction() As MissingMappingAction Implements IDataAdapter.MissingMappingAction
		Get
			Return MissingMappingAction.Passthrough
		End Get
		Set(ByVal Value As MissingMappingAction)
		End Set
	End Property

	''' <summary>
	''' The getter always returns Ignore and the setter discards its value.
	''' </summary>
	Public Property MissingSchemaAction() As MissingSchemaAction Implements IDataAdapter.MissingSchemaAction
		Get
			Return MissingSchemaAction.Ignore
		End Get
		Set(ByVal Value As MissingSchemaAction)
		End Set
	End Property

	''' <summary>
	''' Each read returns a new empty collection, so mappings added to the result are not kept.
	''' </summary>
	Public ReadOnly Property TableMappings() As ITableMappingCollection Implements IDataAdapter.TableMappings
		Get
			Return New DataTableMappingCollection()
		End Get
	End Property

	''' <summary>
	''' Neither the database nor the schema is touched: the existing tables of the passed set are
	''' copied into an array and schemaType is ignored. A set with no tables gives a zero-length
	''' array, because the upper bound is -1.
	''' </summary>
	Public Overridable Function FillSchema(ByVal dataSet As DataSet, ByVal   schemaType As SchemaType) As DataTable() Implements IDataAdapter.FillSchema
		Dim dtArray(dataSet.Tables.Count - 1) As DataTable
		dataSet.Tables.CopyTo(dtArray, 0)
		Return dtArray
	End Function
	
	''' <summary>
	''' The key is read from the MobileNewAssetTypeID column and converted with CLng, so a DBNull
	''' key fails the conversion before any query runs.
	''' </summary>
	Public Overridable Function Fill(Byval dataSet As eaMobileNewAssetTypeDataSet, Byval dataRecord As System.Data.IDataRecord) As Integer
		Return Fill(dataSet, CLng(dataRecord("MobileNewAssetTypeID")))
	End Function
	
	Public Overridable Function Fill(Byval dataSet As eaMobileNewAssetTypeDataSet, Byval dataRecord As System.Data.DataRow) As Integer
		Return Fill(dataSet, CLng(dataRecord("MobileNewAssetTypeID")))
	End Function
	
	''' <summary>
	''' Returns 0 on success rather than a row count; a key with no match raises the not-found
	''' exception instead.
	''' </summary>
	Public Overridable Function Fill(ByVal dataSet As eaMobileNewAssetTypeDataSet, _
								ByVal mobileNewAssetTypeID As Long) As Integer Implements IeaMobileNewAssetTypeDataAdapter.Fill
		If (Not FillByMobileNewAssetTypeID(dataSet, mobileNewAssetTypeID)) Then
			' The message combines the "inex" resource template with the table's display name
			' taken from the Tables resources.
			Throw New eaMobileNewAssetTypeNotFoundException(String.Format(CultureInfo.InvariantCulture, resourceManager.GetString("inex"), new string(){resourceManagerTables.GetString("eaMobileNewAssetType")}))
		End If
		Return 0
	End Function
	
	''' <summary>
	''' Has two modes. If GetFillParameters has created the parameter array, the first parameter's
	''' Value is parsed as the ID and that single record is loaded; a Value that is Nothing or not
	''' numeric fails here. Otherwise the whole table is loaded.
	''' </summary>
	Public Overridable function Fill(ByVal dataSet As eaMobileNewAssetTypeDataSet) As Integer Implements IeaMobileNewAssetTypeDataAdapter.Fill
		If Not fillDataParameters Is Nothing Then
			Fill(dataSet, Long.Parse(fillDataParameters(0).Value.ToString()))
		Else
			Try
			InitializeMembers()
			connDefault = dsDefault.GetReadWriteConnection(Me.Transaction)
			eaMobileNewAssetTypeSet = dataSet
			' startRow 0 with maxRows -1 makes the scan use the unpaged SELECT and load every row.
			LoadChildEamobilenewassettype(0, -1)
			dataSet.AcceptChanges()
			Finally
				Cleanup()
			End Try
		End If

		Return 0
	End Function

	''' <summary>
	''' Returns True when at least one row was loaded. The row created below is never added itself;
	''' it carries the key that the scan binds as its parameter and becomes the first row filled.
	''' </summary>
	Public Overridable Function FillByMobileNewAssetTypeID(ByVal dataSet As eaMobileNewAssetTypeDataSet, _
								ByVal mobileNewAssetTypeID As Long) As Boolean Implements IeaMobileNewAssetTypeDataAdapter.FillByMobileNewAssetTypeID
		InitializeMembers()
		connDefault = dsDefault.GetReadWriteConnection(Me.Transaction)
		eaMobileNewAssetTypeSet = dataset
		roweaMobileNewAssetType = eaMobileNewAssetTypeSet.eaMobileNewAssetType. _
		NeweaMobileNewAssetTypeRow()
		roweaMobileNewAssetType.MobileNewAssetTypeID = mobileNewAssetTypeID
		Try
			LoadByMobileNewAssetTypeID(0, -1)
			dataSet.AcceptChanges()
		Finally
			Cleanup()
		End Try
		' LoadDataEamobilenewassettype leaves RcdFound56 at 1 when it appended any row, and at 0
		' when the query returned nothing.
		If (RcdFound56 = 0) Then
			Return False
		End If
		Return True
	End Function

	''' <summary>
	''' Loads every row of the category and returns 0 whatever the number of rows loaded.
	''' </summary>
	Public Overridable Function FillByAssetCategoryID(ByVal dataSet As eaMobileNewAssetTypeDataSet, _
								ByVal assetCategoryID As Long) As Integer Implements IeaMobileNewAssetTypeDataAdapter.FillByAssetCategoryID
		InitializeMembers()
		connDefault = dsDefault.GetReadWriteConnection(Me.Transaction)
		eaMobileNewAssetTypeSet = dataSet
		roweaMobileNewAssetType = eaMobileNewAssetTypeSet.eaMobileNewAssetType. _
		NeweaMobileNewAssetTypeRow()
		roweaMobileNewAssetType.AssetCategoryID = assetCategoryID
		Try
			LoadByAssetCategoryID(0, -1)
			dataSet.AcceptChanges()
		Finally
			Cleanup()
		End Try
		Return 0
	End Function

	''' <summary>
	''' startRow is a zero-based offset in MobileNewAssetTypeID order. For example, startRow 20 with
	''' maxRows 10 loads rows 21 through 30 of the category.
	''' </summary>
	Public Overridable Function FillPageByAssetCategoryID(ByVal dataSet As eaMobileNewAssetTypeDataSet, _
								ByVal assetCategoryID As Long, _
								ByVal startRow As Integer, _
								ByVal maxRows As Integer) As Integer Implements IeaMobileNewAssetTypeDataAdapter.FillPageByAssetCategoryID
		InitializeMembers()
		connDefault = dsDefault.GetReadWriteConnection(Me.Transaction)
		eaMobileNewAssetTypeSet = dataSet
		roweaMobileNewAssetType = eaMobileNewAssetTypeSet.eaMobileNewAssetType. _
		NeweaMobileNewAssetTypeRow()
		roweaMobileNewAssetType.AssetCategoryID = assetCategoryID
		Try
			LoadByAssetCategoryID(startRow, maxRows)
			dataSet.AcceptChanges()
		Finally
			Cleanup()
		End Try
		Return 0
	End Function

	''' <summary>
	''' Cleanup runs in Finally, so the DataStore is released even when the count query fails.
	''' </summary>
	Public Overridable Function GetRecordCountByAssetCategoryID(ByVal assetCategoryID As Long) As Integer Implements IeaMobileNewAssetTypeDataAdapter.GetRecordCountByAssetCategoryID
		Dim retVal As Integer
		try
			InitializeMembers()
			retVal = GetInternalRecordCountByAssetCategoryID(assetCategoryID)
		Finally
			Cleanup()
		End Try
		Return retVal
	End Function

	Private Function GetInternalRecordCountByAssetCategoryID(ByVal assetCategoryID As Long) As Integer
		connDefault = dsDefault.GetReadWriteConnection(Me.Transaction)
		' Parameters are added only when the command has none, so a command that already carries
		' them is not given a second copy.
		cmeaMobileNewAssetTypeSelect1 = connDefault.GetCommand("SELECT COUNT(*) FROM [eaMobileNewAssetType] WITH (NOLOCK) WHERE [AssetCategoryID] = @AssetCategoryID ", False)
		If (cmeaMobileNewAssetTypeSelect1.IDbCommand.Parameters.Count = 0) Then
			cmeaMobileNewAssetTypeSelect1.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@AssetCategoryID", DbType.Int64))
		End If
		cmeaMobileNewAssetTypeSelect1.SetParameter(0, assetCategoryID)
		eaMobileNewAssetTypeSelect1 = cmeaMobileNewAssetTypeSelect1.FetchData()
		' A null first column counts as zero.
		If eaMobileNewAssetTypeSelect1.IsDBNull(0) Then
			recordCount = 0
		Else
			recordCount = eaMobileNewAssetTypeSelect1.GetInt32(0)
		End If
		eaMobileNewAssetTypeSelect1.Close()
		Return recordCount
	End Function

	''' <summary>
	''' A typed set is filled in place. Any other DataSet gets a new typed set filled and merged
	''' into it, so the caller's tables receive the schema and rows through Merge.
	''' </summary>
	Public Overridable Function Fill(ByVal dataSet As DataSet) As Integer Implements IDataAdapter.Fill, IeaMobileNewAssetTypeDataAdapter.Fill
		eaMobileNewAssetTypeSet = TryCast(dataSet, eaMobileNewAssetTypeDataSet)
		If eaMobileNewAssetTypeSet IsNot Nothing Then
			Return Fill(eaMobileNewAssetTypeSet)
		Else
			eaMobileNewAssetTypeSet = New eaMobileNewAssetTypeDataSet()
			Fill(eaMobileNewAssetTypeSet)
			dataSet.Merge(eaMobileNewAssetTypeSet)
			return 0
		End If
	End function


	''' <summary>
	''' Same paging rules as FillPageByAssetCategoryID, but over the whole table; maxRows -1 loads
	''' all rows from the start.
	''' </summary>
	Public Overridable Function FillPage(ByVal dataSet As eaMobileNewAssetTypeDataSet, _
								ByVal startRow As Integer, _
								ByVal maxRows As Integer) As Integer Implements IeaMobileNewAssetTypeDataAdapter.FillPage
		InitializeMembers()
		connDefault = dsDefault.GetReadWriteConnection(Me.Transaction)
		eaMobileNewAssetTypeSet = dataSet
		Try
			LoadChildEamobilenewassettype(startRow, maxRows)
			dataSet.AcceptChanges()
		Finally
			Cleanup()
		End Try
		Return 0
	End Function


	''' <summary>
	''' Counts every row of the table, with no filter.
	''' </summary>
	Public Overridable Function GetRecordCount() As Integer Implements IeaMobileNewAssetTypeDataAdapter.GetRecordCount
		Dim retVal As Integer
		try
			InitializeMembers()
			retVal = GetInternalRecordCount()
		Finally
			Cleanup()
		End Try
		Return retVal
	End Function

	Private Function GetInternalRecordCount() As Integer
		connDefault = dsDefault.GetReadWriteConnection(Me.Transaction)
		cmeaMobileNewAssetTypeSelect2 = connDefault.GetCommand("SELECT COUNT(*) FROM [eaMobileNewAssetType] WITH (NOLOCK) ", False)
		eaMobileNewAssetTypeSelect2 = cmeaMobileNewAssetTypeSelect2.FetchData()
		If eaMobileNewAssetTypeSelect2.IsDBNull(0) Then
			recordCount = 0
		Else
			recordCount = eaMobileNewAssetTypeSelect2.GetInt32(0)
		End If
		eaMobileNewAssetTypeSelect2.Close()
		Return recordCount
	End Function

	''' <summary>
	''' On the first call, builds one Int64 parameter through the SqlClient provider factory; later
	''' calls return the same array. Setting its Value switches Fill(dataSet) to loading that single
	''' record.
	''' </summary>
	Public Overridable Function GetFillParameters() As IDataParameter() Implements IDataAdapter.GetFillParameters
		If fillDataParameters Is nothing Then
			Dim provider As DbProviderFactory
			provider = DbProviderFactories.GetFactory("System.Data.SqlClient")
			Dim p0 As DbParameter = provider.CreateParameter()
			p0.ParameterName = "MobileNewAssetTypeID"
			p0.DbType = DbType.Int64
			fillDataParameters = New DbParameter() {p0}
		End If
		Return fillDataParameters
	End Function

	''' <summary>
	''' CType throws for a DataSet that is not the typed set; a Nothing argument reaches the Else
	''' branch, which releases the store and raises ArgumentException.
	''' </summary>
	Public Overridable Function Update(ByVal dataSet As DataSet) As Integer Implements IDataAdapter.Update, IeaMobileNewAssetTypeDataAdapter.Update
		InitializeMembers()
		eaMobileNewAssetTypeSet = CType(dataSet, eaMobileNewAssetTypeDataSet)
		connDefault = dsDefault.GetReadWriteConnection(Me.Transaction)
		If (Not eaMobileNewAssetTypeSet Is Nothing) Then
			Try
				' All changed rows are saved in one transaction. The first exception on any
				' row rolls back every row already written and is rethrown. AcceptChanges runs
				' only after every row has succeeded, just after the commit.
				connDefault.BeginTransaction()
				Dim row As eaMobileNewAssetTypeDataSet.eaMobileNewAssetTypeRow
				' Rows are handled in table order, and unchanged rows are skipped.
				For Each row in eaMobileNewAssetTypeSet.eaMobileNewAssetType
					roweaMobileNewAssetType = row
					If (Deklarit.Data.Helpers.IsRowChanged(roweaMobileNewAssetType)) Then
						' Must run before the write: it sets Gx_mode from the row state, captures
						' the original column values for the concurrency check, and for a deleted
						' row swaps in a readable clone.
						Call ReadRowEamobilenewassettype()
						If (roweaMobileNewAssetType.RowState = DataRowState.Added) Then
							Call InsertEamobilenewassettype()
						Else
							' Set by ReadRowEamobilenewassettype when the row state is Deleted.
							If (_Gxremove) Then
								Call Delete()
							Else
								Call UpdateEamobilenewassettype()
							End If
						End If
					End If
					
				Next row
				connDefault.Commit()
				dataSet.AcceptChanges()
			Catch gex As Exception
				connDefault.Rollback()
				Throw gex
			Finally
				Cleanup()
			End Try
		Else
			' Cleanup runs here because the Try block, whose Finally would release the store, is
			' never entered.
			Cleanup()
			Throw New ArgumentException(resourceManager.GetString("nulldset"))
		End If
		Return 0
	End Function


	#End Region

	#Region "Load and Save Operations"

	Private Sub LoadRowEamobilenewassettype()

		' Loading a row only appends the current row object to the table.
		AddRowEamobilenewassettype()
	End Sub

	Private Sub ReadRowEamobilenewassettype()

		Gx_mode = Deklarit.Utils.Mode.FromRowState(roweaMobileNewAssetType.RowState)

		' Added rows have no Original version, and reading one would throw, so their current
		' values are stored as the originals.
		If roweaMobileNewAssetType.RowState <> DataRowState.Added Then
			m__NewAssetTypeBarcodeOriginal = roweaMobileNewAssetType("NewAssetTypeBarcode", DataRowVersion.Original)
			m__NewAssetTypeDescriptionOriginal = roweaMobileNewAssetType("NewAssetTypeDescription", DataRowVersion.Original)
			m__NewCODurationOriginal = roweaMobileNewAssetType("NewCODuration", DataRowVersion.Original)
			m__AssetCategoryIDOriginal = roweaMobileNewAssetType("AssetCategoryID", DataRowVersion.Original)
		Else
			m__NewAssetTypeBarcodeOriginal = roweaMobileNewAssetType("NewAssetTypeBarcode")
			m__NewAssetTypeDescriptionOriginal = roweaMobileNewAssetType("NewAssetTypeDescription")
			m__NewCODurationOriginal = roweaMobileNewAssetType("NewCODuration")
			m__AssetCategoryIDOriginal = roweaMobileNewAssetType("AssetCategoryID")
		End If
		_Gxremove = (roweaMobileNewAssetType.RowState = DataRowState.Deleted)
		If (_Gxremove) Then
			' Columns of a deleted row cannot be read, so a clone holding its original values
			' becomes the current row for the DELETE parameters and events.
			roweaMobileNewAssetType = CType(Deklarit.Utils.DataSetUtil.CloneOriginalDataRow(roweaMobileNewAssetType), eaMobileNewAssetTypeDataSet.eaMobileNewAssetTypeRow)
		End If
	End Sub

	''' <summary>
	''' Called only after a write reports a foreign key error. It throws the category-specific
	''' exception when the referenced eaAssetCategory row is missing, and otherwise throws
	''' ForeignKeyNotFoundException, so every path ends in an exception.
	''' </summary>
	Private Sub CheckIntegrityErrorsEamobilenewassettype()
		Dim rdrForeignKey As IDataReader
		Dim cmForeignKey As ReadWriteCommand
		cmForeignKey = connDefault.GetCommand("SELECT [AssetCategoryID] FROM [eaAssetCategory] WITH (NOLOCK) WHERE [AssetCategoryID] = @AssetCategoryID ", False)
		If (cmForeignKey.IDbCommand.Parameters.Count = 0) Then
			cmForeignKey.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@AssetCategoryID", DbType.Int64))
		End If
		cmForeignKey.SetParameter(0, roweaMobileNewAssetType("AssetCategoryID"))
		rdrForeignKey = cmForeignKey.FetchData()
		If (Not cmForeignKey.HasMoreRows) Then
			rdrForeignKey.Close()
			Throw New eaAssetCategoryForeignKeyNotFoundException(String.Format(CultureInfo.InvariantCulture, resourceManager.GetString("inex"), new string(){resourceManagerTables.GetString("eaAssetCategory")}))
		End If
		rdrForeignKey.Close()
		Throw New ForeignKeyNotFoundException(resourceManager.GetString("refinterror"))
	End Sub

	''' <summary>
	''' Loads one record by the current row's key into that row. RcdFound56 becomes 1 when the
	''' record exists and 0 when it does not.
	''' </summary>
	Private Sub GetByPrimaryKey()
		Dim rdrRow As System.Data.IDataReader
		Dim cmeaMobileNewAssetTypeSelect5 As ReadWriteCommand
		cmeaMobileNewAssetTypeSelect5 = connDefault.GetCommand("SELECT [MobileNewAssetTypeID], [NewAssetTypeBarcode], [NewAssetTypeDescription], [NewCODuration], [AssetCategoryID] FROM [eaMobileNewAssetType] WITH (NOLOCK) WHERE [MobileNewAssetTypeID] = @MobileNewAssetTypeID ", False)
		If (cmeaMobileNewAssetTypeSelect5.IDbCommand.Parameters.Count = 0) Then
			cmeaMobileNewAssetTypeSelect5.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@MobileNewAssetTypeID", DbType.Int64))
		End If
		cmeaMobileNewAssetTypeSelect5.SetParameter(0, roweaMobileNewAssetType("MobileNewAssetTypeID"))
		rdrRow = cmeaMobileNewAssetTypeSelect5.FetchData()
		If (cmeaMobileNewAssetTypeSelect5.HasMoreRows) Then
			RcdFound56 = 1
			roweaMobileNewAssetType("MobileNewAssetTypeID") = dsDefault.Db.GetInt64(rdrRow, 0)
			roweaMobileNewAssetType("NewAssetTypeBarcode") = dsDefault.Db.GetString(rdrRow, 1)
			roweaMobileNewAssetType("NewAssetTypeDescription") = dsDefault.Db.GetString(rdrRow, 2)
			roweaMobileNewAssetType("NewCODuration") = dsDefault.Db.GetInt32(rdrRow, 3)
			roweaMobileNewAssetType("AssetCategoryID") = dsDefault.Db.GetInt64(rdrRow, 4)
			sMode56 = Gx_mode
			Gx_Mode = StatementType.Select
			Gx_Mode = sMode56
		Else
			RcdFound56 = 0
		End If
		rdrRow.Close()
	End Sub

	''' <summary>
	''' Does nothing for inserts. For updates and deletes it re-reads the stored row WITH (UPDLOCK),
	''' which holds it until the transaction ends, and compares each column with the value captured
	''' by ReadRow. For example, an original barcode "A1" that another user has since saved as "A2"
	''' fails the comparison and raises the data-changed exception.
	''' </summary>
	Private Sub CheckOptimisticConcurrencyEamobilenewassettype()
		If Not(Gx_mode = StatementType.Insert) Then
			Dim rdrRow As System.Data.IDataReader
			Dim cmeaMobileNewAssetTypeSelect5 As ReadWriteCommand
			cmeaMobileNewAssetTypeSelect5 = connDefault.GetCommand("SELECT [MobileNewAssetTypeID], [NewAssetTypeBarcode], [NewAssetTypeDescription], [NewCODuration], [AssetCategoryID] FROM [eaMobileNewAssetType] WITH (UPDLOCK) WHERE [MobileNewAssetTypeID] = @MobileNewAssetTypeID ", False)
			If (cmeaMobileNewAssetTypeSelect5.IDbCommand.Parameters.Count = 0) Then
				cmeaMobileNewAssetTypeSelect5.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@MobileNewAssetTypeID", DbType.Int64))
			End If
			cmeaMobileNewAssetTypeSelect5.SetParameter(0, roweaMobileNewAssetType("MobileNewAssetTypeID"))
			rdrRow = cmeaMobileNewAssetTypeSelect5.FetchData()
			' The lock state is reported by the command after the fetch; a locked row stops the
			' save before any comparison.
			If (cmeaMobileNewAssetTypeSelect5.Locked) Then
				rdrRow.Close()
				Throw New eaMobileNewAssetTypeDataLockedException(String.Format(CultureInfo.InvariantCulture, resourceManager.GetString("lock"), new string(){resourceManagerTables.GetString("eaMobileNewAssetType")}))
			End If
			' A row that no longer exists is treated the same as a changed row.
			If (Not cmeaMobileNewAssetTypeSelect5.HasMoreRows) OrElse _
			(Not Deklarit.Utils.StringUtil.ObjectStringEquals(m__NewAssetTypeBarcodeOriginal, dsDefault.Db.GetString(rdrRow, 1))) OrElse _
						(Not Deklarit.Utils.StringUtil.ObjectStringEquals(m__NewAssetTypeDescriptionOriginal, dsDefault.Db.GetString(rdrRow, 2))) OrElse _
							(Not m__NewCODurationOriginal.Equals(dsDefault.Db.GetInt32(rdrRow, 3))) OrElse _
								(Not m__AssetCategoryIDOriginal.Equals(dsDefault.Db.GetInt64(rdrRow, 4))) Then
				rdrRow.Close()
				Throw New eaMobileNewAssetTypeDataChangedException(String.Format(CultureInfo.InvariantCulture, resourceManager.GetString("waschg"), new string(){resourceManagerTables.GetString("eaMobileNewAssetType")}))
			End If
			rdrRow.Close()
		End If
	End Sub

	''' <summary>
	''' The table's identity column supplies the key, so the INSERT is followed by SELECT
	''' SCOPE_IDENTITY() to fetch it. The ErrorMask bits set below enable the ForeignKeyError and
	''' DupKey flags that are checked after the fetch.
	''' </summary>
	Private Sub InsertEamobilenewassettype()
		CheckOptimisticConcurrencyEamobilenewassettype()
		AfterConfirmEamobilenewassettype()
		Dim cmeaMobileNewAssetTypeInsert As ReadWriteCommand
		cmeaMobileNewAssetTypeInsert = connDefault.GetCommand("INSERT INTO [eaMobileNewAssetType] ([NewAssetTypeBarcode], [NewAssetTypeDescription], [NewCODuration], [AssetCategoryID]) VALUES (@NewAssetTypeBarcode, @NewAssetTypeDescription, @NewCODuration, @AssetCategoryID); SELECT SCOPE_IDENTITY()", False)
		If (cmeaMobileNewAssetTypeInsert.IDbCommand.Parameters.Count = 0) Then
			cmeaMobileNewAssetTypeInsert.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@NewAssetTypeBarcode", DbType.String, 50))
			cmeaMobileNewAssetTypeInsert.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@NewAssetTypeDescription", DbType.String, 50))
			cmeaMobileNewAssetTypeInsert.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@NewCODuration", DbType.Int32))
			cmeaMobileNewAssetTypeInsert.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@AssetCategoryID", DbType.Int64))
		End If
		cmeaMobileNewAssetTypeInsert.ErrorMask = (cmeaMobileNewAssetTypeInsert.ErrorMask Or Errormask.ForeignKeyError)
		cmeaMobileNewAssetTypeInsert.ErrorMask = (cmeaMobileNewAssetTypeInsert.ErrorMask Or Errormask.DupKey)
		cmeaMobileNewAssetTypeInsert.SetParameter(0, roweaMobileNewAssetType("NewAssetTypeBarcode"))
		cmeaMobileNewAssetTypeInsert.SetParameter(1, roweaMobileNewAssetType("NewAssetTypeDescription"))
		cmeaMobileNewAssetTypeInsert.SetParameter(2, roweaMobileNewAssetType("NewCODuration"))
		cmeaMobileNewAssetTypeInsert.SetParameter(3, roweaMobileNewAssetType("AssetCategoryID"))
		Dim rdrId As System.Data.IDataReader
		rdrId = cmeaMobileNewAssetTypeInsert.FetchData()
		If Not (cmeaMobileNewAssetTypeInsert.ForeignKeyError OrElse _
						cmeaMobileNewAssetTypeInsert.DupKey) Then
			' SCOPE_IDENTITY comes back as decimal and is converted to Int64. Writing it back lets
			' the caller's row hold the database-assigned key after Update.
			roweaMobileNewAssetType.MobileNewAssetTypeID = System.Convert.ToInt64(rdrId.GetDecimal(0))
		End If
		rdrId.Close()
		If (cmeaMobileNewAssetTypeInsert.DupKey) Then
			Throw New ConstraintException(String.Format(CultureInfo.InvariantCulture, "Duplicate key in {0}", resourceManagerTables.GetString("eaMobileNewAssetType")))
		End If
		If (cmeaMobileNewAssetTypeInsert.ForeignKeyError) Then
			CheckIntegrityErrorsEamobilenewassettype()
		End If
		' Raised after the row is written, still inside the open transaction, so a later failure
		' rolls this write back as well.
		OneaMobileNewAssetTypeUpdated(new eaMobileNewAssetTypeEventArgs(roweaMobileNewAssetType, StatementType.Insert))
		EndLevelEamobilenewassettype()
	End Sub

	''' <summary>
	''' Writes all four data columns, keyed by MobileNewAssetTypeID. Only the foreign key error bit
	''' is enabled for this statement.
	''' </summary>
	Private Sub UpdateEamobilenewassettype()
		CheckOptimisticConcurrencyEamobilenewassettype()
		AfterConfirmEamobilenewassettype()
		Dim cmeaMobileNewAssetTypeUpdate As ReadWriteCommand
		cmeaMobileNewAssetTypeUpdate = connDefault.GetCommand("UPDATE [eaMobileNewAssetType] SET [NewAssetTypeBarcode]=@NewAssetTypeBarcode, [NewAssetTypeDescription]=@NewAssetTypeDescription, [NewCODuration]=@NewCODuration, [AssetCategoryID]=@AssetCategoryID  WHERE [MobileNewAssetTypeID] = @MobileNewAssetTypeID", False)
		If (cmeaMobileNewAssetTypeUpdate.IDbCommand.Parameters.Count = 0) Then
			cmeaMobileNewAssetTypeUpdate.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@NewAssetTypeBarcode", DbType.String, 50))
			cmeaMobileNewAssetTypeUpdate.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@NewAssetTypeDescription", DbType.String, 50))
			cmeaMobileNewAssetTypeUpdate.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@NewCODuration", DbType.Int32))
			cmeaMobileNewAssetTypeUpdate.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@AssetCategoryID", DbType.Int64))
			cmeaMobileNewAssetTypeUpdate.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@MobileNewAssetTypeID", DbType.Int64))
		End If
		cmeaMobileNewAssetTypeUpdate.ErrorMask = (cmeaMobileNewAssetTypeUpdate.ErrorMask Or Errormask.ForeignKeyError)
		cmeaMobileNewAssetTypeUpdate.SetParameter(0, roweaMobileNewAssetType("NewAssetTypeBarcode"))
		cmeaMobileNewAssetTypeUpdate.SetParameter(1, roweaMobileNewAssetType("NewAssetTypeDescription"))
		cmeaMobileNewAssetTypeUpdate.SetParameter(2, roweaMobileNewAssetType("NewCODuration"))
		cmeaMobileNewAssetTypeUpdate.SetParameter(3, roweaMobileNewAssetType("AssetCategoryID"))
		cmeaMobileNewAssetTypeUpdate.SetParameter(4, roweaMobileNewAssetType("MobileNewAssetTypeID"))
		cmeaMobileNewAssetTypeUpdate.ExecuteStmt()
		If (cmeaMobileNewAssetTypeUpdate.ForeignKeyError) Then
			CheckIntegrityErrorsEamobilenewassettype()
		End If
		OneaMobileNewAssetTypeUpdated(new eaMobileNewAssetTypeEventArgs(roweaMobileNewAssetType, StatementType.Update))
		EndLevelEamobilenewassettype()
	End Sub

	Private Sub Delete()
		' Setting Delete mode first makes the concurrency check below run instead of being skipped
		' as it is for inserts.
		Gx_Mode = StatementType.Delete
		CheckOptimisticConcurrencyEamobilenewassettype()
		AfterConfirmEamobilenewassettype()
		Dim cmeaMobileNewAssetTypeDelete As ReadWriteCommand
		cmeaMobileNewAssetTypeDelete = connDefault.GetCommand("DELETE FROM [eaMobileNewAssetType]  WHERE [MobileNewAssetTypeID] = @MobileNewAssetTypeID", False)
		If (cmeaMobileNewAssetTypeDelete.IDbCommand.Parameters.Count = 0) Then
			cmeaMobileNewAssetTypeDelete.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@MobileNewAssetTypeID", DbType.Int64))
		End If
		cmeaMobileNewAssetTypeDelete.ErrorMask = (cmeaMobileNewAssetTypeDelete.ErrorMask Or Errormask.ForeignKeyError)
		cmeaMobileNewAssetTypeDelete.SetParameter(0, roweaMobileNewAssetType("MobileNewAssetTypeID"))
		cmeaMobileNewAssetTypeDelete.ExecuteStmt()
		' Handlers receive the clone created in ReadRow, which carries the deleted row's original
		' values.
		OneaMobileNewAssetTypeUpdated(new eaMobileNewAssetTypeEventArgs(roweaMobileNewAssetType, StatementType.Delete))
		roweaMobileNewAssetType.Delete()
		sMode56 = Gx_mode
		Gx_Mode = StatementType.Delete
		EndLevelEamobilenewassettype()
		Gx_Mode = sMode56
	End Sub

	''' <summary>
	''' Clears the modified counter after each row is saved.
	''' </summary>
	Private Sub EndLevelEamobilenewassettype()

		IsModified = 0
	End Sub

	''' <summary>
	''' Chooses the query shape from maxRows and startRow. For example, maxRows 10 with startRow 0
	''' gives TOP 10, startRow 20 gives DK_PAGENUM BETWEEN 21 AND 30, and maxRows -1 gives every
	''' matching row. The page bounds are built from integers, while the key value goes through a
	''' parameter.
	''' </summary>
	Private Sub ScanByMobileNewAssetTypeID(ByVal startRow As Integer, ByVal maxRows As Integer)
		' Scan Start
		m_WhereString = " WHERE TM1.[MobileNewAssetTypeID] = @MobileNewAssetTypeID"
		If maxRows >= 0 Then
			If startRow = 0 Then
				scmdbuf = "SELECT TOP " & maxRows.ToString() & "  " & m_SelectString56 & "  FROM [eaMobileNewAssetType] TM1 WITH (NOLOCK)" & m_WhereString & " ORDER BY TM1.[MobileNewAssetTypeID]"
			Else
				scmdbuf = " SELECT * FROM ( SELECT  " & m_SelectString56 & ", ROW_NUMBER() OVER  (  ORDER BY TM1.[MobileNewAssetTypeID] ) AS DK_PAGENUM   FROM [eaMobileNewAssetType] TM1 WITH (NOLOCK) " & m_WhereString & " ) AS DK_PAGE WHERE DK_PAGENUM BETWEEN " & (startRow+1).ToString() & " AND " & (startRow + maxRows).ToString()
			End If
		Else
			scmdbuf = "SELECT " & m_SelectString56 & " FROM [eaMobileNewAssetType] TM1 WITH (NOLOCK)" & m_WhereString & " ORDER BY TM1.[MobileNewAssetTypeID] "
		End If
		cmeaMobileNewAssetTypeSelect5 = connDefault.GetCommand(scmdbuf, False)
		If cmeaMobileNewAssetTypeSelect5.IDbCommand.Parameters.Count = 0 Then
			cmeaMobileNewAssetTypeSelect5.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@MobileNewAssetTypeID",DbType.Int64))
		End If
		cmeaMobileNewAssetTypeSelect5.SetParameter(0, roweaMobileNewAssetType("MobileNewAssetTypeID"))
		eaMobileNewAssetTypeSelect5 = cmeaMobileNewAssetTypeSelect5.FetchData()
		' Cleared first so that ScanLoad alone decides from HasMoreRows whether a first record
		' exists.
		RcdFound56 = 0
		
		ScanLoadEamobilenewassettype()
		LoadDataEamobilenewassettype(maxRows)
	End Sub

		
	''' <summary>
	''' Same three query shapes as the ID scan, filtered by the current row's AssetCategoryID.
	''' </summary>
	Private Sub ScanByAssetCategoryID(ByVal startRow As Integer, ByVal maxRows As Integer)
		' Scan Start
		m_WhereString = " WHERE TM1.[AssetCategoryID] = @AssetCategoryID"
		If maxRows >= 0 Then
			If startRow = 0 Then
				scmdbuf = "SELECT TOP " & maxRows.ToString() & "  " & m_SelectString56 & "  FROM [eaMobileNewAssetType] TM1 WITH (NOLOCK)" & m_WhereString & " ORDER BY TM1.[MobileNewAssetTypeID]"
			Else
				scmdbuf = " SELECT * FROM ( SELECT  " & m_SelectString56 & ", ROW_NUMBER() OVER  (  ORDER BY TM1.[MobileNewAssetTypeID] ) AS DK_PAGENUM   FROM [eaMobileNewAssetType] TM1 WITH (NOLOCK) " & m_WhereString & " ) AS DK_PAGE WHERE DK_PAGENUM BETWEEN " & (startRow+1).ToString() & " AND " & (startRow + maxRows).ToString()
			End If
		Else
			scmdbuf = "SELECT " & m_SelectString56 & " FROM [eaMobileNewAssetType] TM1 WITH (NOLOCK)" & m_WhereString & " ORDER BY TM1.[MobileNewAssetTypeID] "
		End If
		cmeaMobileNewAssetTypeSelect5 = connDefault.GetCommand(scmdbuf, False)
		If cmeaMobileNewAssetTypeSelect5.IDbCommand.Parameters.Count = 0 Then
			cmeaMobileNewAssetTypeSelect5.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@AssetCategoryID",DbType.Int64))
		End If
		cmeaMobileNewAssetTypeSelect5.SetParameter(0, roweaMobileNewAssetType("AssetCategoryID"))
		eaMobileNewAssetTypeSelect5 = cmeaMobileNewAssetTypeSelect5.FetchData()
		RcdFound56 = 0
		
		ScanLoadEamobilenewassettype()
		LoadDataEamobilenewassettype(maxRows)
	End Sub

		
	''' <summary>
	''' Scans the whole table. The query has no parameter, so none is added to the command.
	''' </summary>
	Private Sub ScanStartEamobilenewassettype(ByVal startRow As Integer, ByVal maxRows As Integer)
		' Scan Start
		m_WhereString = ""
		If maxRows >= 0 Then
			If startRow = 0 Then
				scmdbuf = "SELECT TOP " & maxRows.ToString() & "  " & m_SelectString56 & "  FROM [eaMobileNewAssetType] TM1 WITH (NOLOCK)" & m_WhereString & " ORDER BY TM1.[MobileNewAssetTypeID]"
			Else
				scmdbuf = " SELECT * FROM ( SELECT  " & m_SelectString56 & ", ROW_NUMBER() OVER  (  ORDER BY TM1.[MobileNewAssetTypeID] ) AS DK_PAGENUM   FROM [eaMobileNewAssetType] TM1 WITH (NOLOCK) " & m_WhereString & " ) AS DK_PAGE WHERE DK_PAGENUM BETWEEN " & (startRow+1).ToString() & " AND " & (startRow + maxRows).ToString()
			End If
		Else
			scmdbuf = "SELECT " & m_SelectString56 & " FROM [eaMobileNewAssetType] TM1 WITH (NOLOCK)" & m_WhereString & " ORDER BY TM1.[MobileNewAssetTypeID] "
		End If
		cmeaMobileNewAssetTypeSelect5 = connDefault.GetCommand(scmdbuf, False)
		eaMobileNewAssetTypeSelect5 = cmeaMobileNewAssetTypeSelect5.FetchData()
		RcdFound56 = 0
		
		ScanLoadEamobilenewassettype()
		LoadDataEamobilenewassettype(maxRows)
	End Sub
	
	Private Sub ScanNextEamobilenewassettype()
		' The result of Read is stored on the command, where ScanLoadEamobilenewassettype tests
		' it.
		cmeaMobileNewAssetTypeSelect5.HasMoreRows = eaMobileNewAssetTypeSelect5.Read()
			RcdFound56 = 0

			ScanLoadEamobilenewassettype()
	End Sub

	''' <summary>
	''' Copies the reader's current record into the current row and sets RcdFound56 to 1. When the
	''' reader has no record, the row is left untouched and RcdFound56 keeps the value set by the
	''' caller.
	''' </summary>
	Private Sub ScanLoadEamobilenewassettype()
		Gx_mode = StatementType.Select
		If (cmeaMobileNewAssetTypeSelect5.HasMoreRows) Then
			RcdFound56 = 1

			roweaMobileNewAssetType("MobileNewAssetTypeID") = dsDefault.Db.GetInt64(eaMobileNewAssetTypeSelect5, 0)
			roweaMobileNewAssetType("NewAssetTypeBarcode") = dsDefault.Db.GetString(eaMobileNewAssetTypeSelect5, 1)
			roweaMobileNewAssetType("NewAssetTypeDescription") = dsDefault.Db.GetString(eaMobileNewAssetTypeSelect5, 2)
			roweaMobileNewAssetType("NewCODuration") = dsDefault.Db.GetInt32(eaMobileNewAssetTypeSelect5, 3)
			roweaMobileNewAssetType("AssetCategoryID") = dsDefault.Db.GetInt64(eaMobileNewAssetTypeSelect5, 4)
		End If
	End Sub

	Private Sub ScanEndEamobilenewassettype()
		eaMobileNewAssetTypeSelect5.Close()
	End Sub

	''' <summary>
	''' Raised before each write. Statement parameters are read from the row afterwards, so a
	''' handler's edits to e.Row's columns are what gets written.
	''' </summary>
	Private Sub AfterConfirmEamobilenewassettype()
		OneaMobileNewAssetTypeUpdating(new eaMobileNewAssetTypeEventArgs(roweaMobileNewAssetType, Gx_mode))
	End Sub
	
	Private Sub CreateNewRowEamobilenewassettype()
		roweaMobileNewAssetType = eaMobileNewAssetTypeSet.eaMobileNewAssetType. _
		NeweaMobileNewAssetTypeRow()
	End Sub

	''' <summary>
	''' Creates the first blank row before the scan fills it. BeginLoadData holds back index upkeep
	''' and constraint checks while rows are added, and the EnforceConstraints value saved here is
	''' written back after EndLoadData.
	''' </summary>
	Private Sub LoadChildEamobilenewassettype(ByVal startRow As Integer, ByVal maxRows As Integer)

		CreateNewRowEamobilenewassettype()
		Dim enforce As Boolean = eaMobileNewAssetTypeSet.EnforceConstraints
		eaMobileNewAssetTypeSet.eaMobileNewAssetType.BeginLoadData()
		ScanStartEamobilenewassettype(startRow, maxRows)
		eaMobileNewAssetTypeSet.eaMobileNewAssetType.EndLoadData()
		eaMobileNewAssetTypeSet.EnforceConstraints = enforce
	End Sub

	''' <summary>
	''' The first record is copied a second time into the current row. Each pass then appends that
	''' row, makes a new blank row and reads the next record. The loop stops at the end of the
	''' reader or when rowCount equals maxRows; with -1 it never equals, so every row loads. For
	''' example, maxRows 2 with three records returned adds two rows. The blank row made last is
	''' never added.
	''' </summary>
	Private Sub LoadDataEamobilenewassettype(ByVal maxRows As Integer)
		Dim rowCount As Integer = 0
		If (RcdFound56 <> 0) Then
			ScanLoadEamobilenewassettype()
			While RcdFound56 <> 0 AndAlso rowCount <> maxRows
				rowCount+=1
				LoadRowEamobilenewassettype()
				CreateNewRowEamobilenewassettype()
				ScanNextEamobilenewassettype()
			End While
		End If

		' The final read past the end set RcdFound56 to 0, so it is set back to 1 to tell callers
		' that rows were found.
		If rowCount > 0 Then
			RcdFound56 = 1
		End If

		ScanEndEamobilenewassettype()

		' The current row is left pointing at the table's last row.
		If (eaMobileNewAssetTypeSet.eaMobileNewAssetType.Count() > 0) Then
			roweaMobileNewAssetType = eaMobileNewAssetTypeSet.eaMobileNewAssetType( Me.eaMobileNewAssetTypeSet.eaMobileNewAssetType.Count() - 1)
		End If
	End Sub

	''' <summary>
	''' Unlike LoadChildEamobilenewassettype, this creates no row: the row the caller built with the
	''' key becomes the first row filled.
	''' </summary>
	Private Sub LoadByMobileNewAssetTypeID(ByVal startRow As Integer, _
												ByVal maxRows As Integer)
	
		Dim enforce As Boolean = eaMobileNewAssetTypeSet.EnforceConstraints
		eaMobileNewAssetTypeSet.eaMobileNewAssetType.BeginLoadData()
		ScanByMobileNewAssetTypeID(startRow, maxRows)
		eaMobileNewAssetTypeSet.eaMobileNewAssetType.EndLoadData()
		eaMobileNewAssetTypeSet.EnforceConstraints = enforce
		
		If (eaMobileNewAssetTypeSet.eaMobileNewAssetType.Count() > 0) Then
			roweaMobileNewAssetType = eaMobileNewAssetTypeSet.eaMobileNewAssetType( eaMobileNewAssetTypeSet.eaMobileNewAssetType.Count() - 1)
		End If
	End Sub
	Private Sub LoadByAssetCategoryID(ByVal startRow As Integer, _
												ByVal maxRows As Integer)
	
		Dim enforce As Boolean = eaMobileNewAssetTypeSet.EnforceConstraints
		eaMobileNewAssetTypeSet.eaMobileNewAssetType.BeginLoadData()
		ScanByAssetCategoryID(startRow, maxRows)
		eaMobileNewAssetTypeSet.eaMobileNewAssetType.EndLoadData()
		eaMobileNewAssetTypeSet.EnforceConstraints = enforce
		
		If (eaMobileNewAssetTypeSet.eaMobileNewAssetType.Count() > 0) Then
			roweaMobileNewAssetType = eaMobileNewAssetTypeSet.eaMobileNewAssetType( eaMobileNewAssetTypeSet.eaMobileNewAssetType.Count() - 1)
		End If
	End Sub


	Private Sub AddRowEamobilenewassettype()

		eaMobileNewAssetTypeSet.eaMobileNewAssetType.AddeaMobileNewAssetTypeRow(roweaMobileNewAssetType)
	End Sub


	''' <summary>
	''' Raised after each insert, update or delete.
	''' </summary>
	Event eaMobileNewAssetTypeUpdated As eaMobileNewAssetTypeUpdateEventHandler

	Private Sub OneaMobileNewAssetTypeUpdated(ByVal e As eaMobileNewAssetTypeEventArgs)

		' eaMobileNewAssetTypeUpdatedEvent is the backing field VB creates for the event; it is
		' Nothing while no handler is attached.
		If (Not eaMobileNewAssetTypeUpdatedEvent Is Nothing) Then
			RaiseEvent eaMobileNewAssetTypeUpdated(Me, e)
		End If
		
	End Sub

	''' <summary>
	''' Raised before each insert, update or delete.
	''' </summary>
	Event eaMobileNewAssetTypeUpdating As eaMobileNewAssetTypeUpdateEventHandler

	Private Sub OneaMobileNewAssetTypeUpdating(ByVal e As eaMobileNewAssetTypeEventArgs)

		If (Not eaMobileNewAssetTypeUpdatingEvent Is Nothing) Then
			RaiseEvent eaMobileNewAssetTypeUpdating(Me, e)
		End If 
		
	End Sub
	#End Region

	#Region "Cleanup function"

	''' <summary>
	''' Disposes the DataStore created by InitializeMembers. The load, count and Update methods call
	''' it in Finally blocks, so the store is released even when the operation fails.
	''' </summary>
	Protected Sub Cleanup()
		dsDefault.Dispose()
	End Sub

	#End Region

	#Region "Private definitions"

	''' <summary>
	''' Resets every per-operation field, so a value left by an earlier call cannot affect the next
	''' one. Each original-value field starts as a new Object until ReadRow fills it.
	''' </summary>
	Private Sub Initialize()
		resourceManager = Deklarit.Utils.ResourceManager.Instance
		resourceManagerTables = New System.Resources.ResourceManager("Tables", Assembly.GetExecutingAssembly())
		RcdFound56 = 0
		scmdbuf = ""
		recordCount = 0
		_Gxremove = false
		m__NewAssetTypeBarcodeOriginal = New Object()
		m__NewAssetTypeDescriptionOriginal = New Object()
		m__NewCODurationOriginal = New Object()
		m__AssetCategoryIDOriginal = New Object()
		IsModified = 0
		m_WhereString = ""

		If (Me.Transaction is nothing) Then
			' The slot name matches the one given to the DataStore, so a transaction already
			' placed on this thread is picked up when none was set explicitly.
			Me.Transaction = CType(System.Threading.Thread.GetData(System.Threading.Thread.GetNamedDataSlot(DeklaritTransaction.TransactionSlotName)), IDbTransaction)
		End If
		
	End Sub

	#End Region

	#Region "Private definitions from Database"
	Private dsDefault As DataStore
	Private connDefault As ReadWriteConnection
	Private resourceManager As System.Resources.ResourceManager
	Private resourceManagerTables As System.Resources.ResourceManager
	''' <summary>
	''' 1 while the scan holds a record, or after a load that added rows; 0 otherwise.
	''' </summary>
	Private RcdFound56 As Short
	Private IsModified As Short
	Private recordCount As Integer
	Private cmeaMobileNewAssetTypeSelect1 As ReadWriteCommand
	Private eaMobileNewAssetTypeSelect1 As System.Data.IDataReader
	Private cmeaMobileNewAssetTypeSelect2 As ReadWriteCommand
	Private eaMobileNewAssetTypeSelect2 As System.Data.IDataReader
	Private cmeaMobileNewAssetTypeSelect5 As ReadWriteCommand
	Private eaMobileNewAssetTypeSelect5 As System.Data.IDataReader
	''' <summary>
	''' Statement kind for the current row: set from the row state by ReadRow, set to Select during
	''' scans, and passed to the Updating event.
	''' </summary>
	Private Gx_mode As StatementType
	Private sMode56 As StatementType
	Private scmdbuf As String
	Private m_WhereString As String
	''' <summary>
	''' True while the row being saved is a deleted row; it sends Update down the delete path.
	''' </summary>
	Private _Gxremove As Boolean
	#End Region

	#Region "Delegate definitions"

	''' <summary>
	''' Handler signature shared by the Updating and Updated events.
	''' </summary>
	Public Delegate Sub eaMobileNewAssetTypeUpdateEventHandler(ByVal sender As Object, ByVal e As eaMobileNewAssetTypeEventArgs)
	#End Region

	#Region "Copy fields definitions"
	''' <summary>
	''' Values captured by ReadRowEamobilenewassettype and compared with the database by the
	''' concurrency check before an update or delete.
	''' </summary>
	Private m__NewAssetTypeBarcodeOriginal As Object
	Private m__NewAssetTypeDescriptionOriginal As Object
	Private m__NewCODurationOriginal As Object
	Private m__AssetCategoryIDOriginal As Object
	#End Region

	#Region "eaMobileNewAssetType : Event args"

	''' <summary>
	''' Carries the row and the statement kind to event handlers. The Row setter replaces only the
	''' args' reference, not the row the adapter writes.
	''' </summary>
	Public Class eaMobileNewAssetTypeEventArgs
		Inherits EventArgs
	    #Region "eaMobileNewAssetType : Constructors"

		Public Sub New( _
		ByVal row As eaMobileNewAssetTypeDataSet.eaMobileNewAssetTypeRow, _
		ByVal statementType As StatementType)
			m_dataRow = row
			m_statementType = statementType
		End Sub

		#End Region

		#Region "eaMobileNewAssetType : methods"

		Public ReadOnly Property StatementType() As StatementType
			Get
				Return Me.m_statementType
			End Get
		End Property

		Public Property Row() As eaMobileNewAssetTypeDataSet.eaMobileNewAssetTypeRow
			Get
				Return Me.m_dataRow
			End Get
			Set
				Me.m_dataRow = Value
			End Set
		End Property

		#End Region

		#Region "eaMobileNewAssetType : class members"
		
		Dim m_statementType As StatementType
		Dim m_dataRow As eaMobileNewAssetTypeDataSet.eaMobileNewAssetTypeRow
		
		#End Region
	End Class

	#End Region

	#Region "Custom Exception classes"
	''' <summary>
	''' Thrown by Fill when no row matches the requested MobileNewAssetTypeID.
	''' </summary>
	<serializable()> _
	Public Class eaMobileNewAssetTypeNotFoundException
		Inherits Deklarit.DataNotFoundException
	    #Region "CustomException() Constructors"

		Public Sub New()
			MyBase.New()
		End Sub

		Public Sub New(ByVal message As String) 
			MyBase.New(message)
		End Sub

		Public Sub New(ByVal message As String, _
			ByVal inner As System.Exception) 
			MyBase.New(message, inner)
		End Sub

		Protected Sub New(ByVal info As System.Runtime.Serialization.SerializationInfo, _
			ByVal context As System.Runtime.Serialization.StreamingContext) 
			MyBase.New(info, context)
			
		End Sub

		#End Region
	End Class

	''' <summary>
	''' Thrown when a write refers to an AssetCategoryID that has no row in eaAssetCategory.
	''' </summary>
	<serializable()> _
	Public Class eaAssetCategoryForeignKeyNotFoundException
		Inherits Deklarit.ForeignKeyNotFoundException
	    #Region "CustomException() Constructors"

		Public Sub New()
			MyBase.New()
		End Sub

		Public Sub New(ByVal message As String) 
			MyBase.New(message)
		End Sub

		Public Sub New(ByVal message As String, _
			ByVal inner As System.Exception) 
			MyBase.New(message, inner)
		End Sub

		Protected Sub New(ByVal info As System.Runtime.Serialization.SerializationInfo, _
			ByVal context As System.Runtime.Serialization.StreamingContext) 
			MyBase.New(info, context)
			
		End Sub

		#End Region
	End Class

	''' <summary>
	''' Thrown when a write reported a foreign key error even though the referenced category row
	''' exists.
	''' </summary>
	<serializable()> _
	Public Class ForeignKeyNotFoundException
		Inherits Deklarit.ForeignKeyNotFoundException
	    #Region "CustomException() Constructors"

		Public Sub New()
			MyBase.New()
		End Sub

		Public Sub New(ByVal message As String) 
			MyBase.New(message)
		End Sub

		Public Sub New(ByVal message As String, _
			ByVal inner As System.Exception) 
			MyBase.New(message, inner)
		End Sub

		Protected Sub New(ByVal info As System.Runtime.Serialization.SerializationInfo, _
			ByVal context As System.Runtime.Serialization.StreamingContext) 
			MyBase.New(info, context)
			
		End Sub

		#End Region
	End Class

	''' <summary>
	''' Thrown when the concurrency check finds the stored row locked.
	''' </summary>
	<serializable()> _
	Public Class eaMobileNewAssetTypeDataLockedException
		Inherits Deklarit.DataLockedException
	    #Region "CustomException() Constructors"

		Public Sub New()
			MyBase.New()
		End Sub

		Public Sub New(ByVal message As String) 
			MyBase.New(message)
		End Sub

		Public Sub New(ByVal message As String, _
			ByVal inner As System.Exception) 
			MyBase.New(message, inner)
		End Sub

		Protected Sub New(ByVal info As System.Runtime.Serialization.SerializationInfo, _
			ByVal context As System.Runtime.Serialization.StreamingContext) 
			MyBase.New(info, context)
			
		End Sub

		#End Region
	End Class

	''' <summary>
	''' Thrown when the stored row is missing or any column differs from the value captured before
	''' the edit.
	''' </summary>
	<serializable()> _
	Public Class eaMobileNewAssetTypeDataChangedException
		Inherits Deklarit.DataChangedException
	    #Region "CustomException() Constructors"

		Public Sub New()
			MyBase.New()
		End Sub

		Public Sub New(ByVal message As String) 
			MyBase.New(message)
		End Sub

		Public Sub New(ByVal message As String, _
			ByVal inner As System.Exception) 
			MyBase.New(message, inner)
		End Sub

		Protected Sub New(ByVal info As System.Runtime.Serialization.SerializationInfo, _
			ByVal context As System.Runtime.Serialization.StreamingContext) 
			MyBase.New(info, context)
			
		End Sub

		#End Region
	End Class


	#End Region
End Class
