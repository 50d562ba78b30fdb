' Reads and writes rows of the eaTransaction SQL Server table for a typed eaTransactionDataSet,
' using the Deklarit DataStore and ReadWriteCommand layer. Each public Fill, FillPage or
' GetRecordCount call first runs InitializeMembers, which builds a new DataStore and resets
' per-call state. It then gets a connection that joins the caller's or the thread's transaction
' and runs a Scan query that streams records through the shared working row roweaTransaction into
' the table. Cleanup disposes the DataStore at the end. Update saves each changed row inside one
' database transaction through InsertEatransaction, UpdateEatransaction or Delete, checking the
' original values captured by ReadRowEatransaction and raising the Updating and Updated events
' around each statement. Calls share fields such as roweaTransaction, RcdFound39 and the command
' and reader pairs, so two calls running at once on one instance would overwrite each other's
' state.
Imports Deklarit
Imports Deklarit.Logging
Imports Deklarit.Data
Imports System
Imports System.Reflection.Assembly
Imports System.Configuration.ConfigurationSettings
Imports System.Resources
Imports System.Globalization
Imports System.Data
Imports System.Data.SqlTypes
Imports System.Threading

Imports Deklarit.Utils


''' <summary>
''' Implements two contracts: the standard IDataAdapter, whose properties and FillSchema are mostly
''' fixed or pass-through, and the typed IeaTransactionDataAdapter, which adds the per-column Fill,
''' FillPage and record count methods.
''' </summary>
Public Class eaTransactionDataAdapter
	Implements IDataAdapter
	Implements IeaTransactionDataAdapter
    
	''' <summary>
	''' Typed data set being filled or saved. InitializeMembers first creates a throwaway set, and
	''' each entry point then replaces it with the caller's set.
	''' </summary>
	Private eaTransactionSet As eaTransactionDataSet 
	''' <summary>
	''' Transaction set by the caller, or taken from the thread data slot in Initialize; it is
	''' passed to GetReadWriteConnection so that commands join it.
	''' </summary>
	Private daCurrentTransaction As IDbTransaction
    
	''' <summary>
	''' Working row shared by all steps. Fill methods seed it with the filter value, Scan methods
	''' overwrite it with each fetched record before it is added to the table, and Update points it
	''' at the row being saved.
	''' </summary>
	Private roweaTransaction As eaTransactionDataSet.eaTransactionRow 
    
	''' <summary>
	''' Created lazily by GetFillParameters. While it is set, Fill(eaTransactionDataSet) loads only
	''' the row whose TransactionID equals the first parameter's value.
	''' </summary>
	Private fillDataParameters As Common.DbParameter()
	''' <summary>
	''' Column list used by every Scan query. Its order fixes the reader ordinals 0 to 15 that
	''' ScanLoadEatransaction reads, so adding or moving a column means changing both together.
	''' </summary>
	Private ReadOnly m_SelectString39 As String = "TM1.[TransactionID], TM1.[TransactionDate], TM1.[TransactionLocationToID], TM1.[TransactionLocationFromID], TM1.[TransactionComments], TM1.[TransactionPO], TM1.[TransactionInvoice], TM1.[TransactionAssignedTo], TM1.[TransactionCost], TM1.[TransactionAssignedType], TM1.[TransactionIsCurrent], TM1.[AssetID], TM1.[UserID], TM1.[ReasonID], TM1.[TransactionTypeID], TM1.[ContactID]"
	''' <summary>
	''' Raised after an insert, update or delete statement has run for a row, while the surrounding
	''' database transaction is still uncommitted.
	''' </summary>
	Public Event eaTransactionUpdated As eaTransactionUpdateEventHandler
    ''' <summary>
    ''' Raised just before the insert, update or delete statement runs, after the concurrency check
    ''' has passed; handlers receive the working row and the statement type.
    ''' </summary>
    Public Event eaTransactionUpdating As eaTransactionUpdateEventHandler
    
    ''' <summary>
    ''' Set to 1 while the scan position holds a record and 0 once the reader is exhausted;
    ''' FillByTransactionID uses it to report whether the key was found.
    ''' </summary>
    Private RcdFound39 As Short
    Private IsModified As Short
    
    ''' <summary>
    ''' Last count read by the GetInternalRecordCount functions.
    ''' </summary>
    Private recordCount As Integer
    ''' <summary>
    ''' SQL text built by the Scan methods before the command is requested.
    ''' </summary>
    Private scmdbuf As String
    ''' <summary>
    ''' WHERE clause of the current scan; it is empty for the unfiltered scan.
    ''' </summary>
    Private m_WhereString As String
    
    ''' <summary>
    ''' True when the row being saved is a deleted row. ReadRowEatransaction sets it, and Update
    ''' uses it to send the row to Delete.
    ''' </summary>
    Private _Gxremove As Boolean
    ''' <summary>
    ''' Carries a mismatch found by one block of CheckOptimisticConcurrencyEatransaction into the
    ''' next, because the column comparisons are split over three If statements.
    ''' </summary>
    Private _Condition As Boolean
    
	' Data Store for direct SQL Data Access
	Private dsDefault As DataStore
	''' <summary>
	''' Message templates looked up by key for exception texts; resourceManagerTables supplies the
	''' table display name that is inserted into them.
	''' </summary>
	Private resourceManager As Resources.ResourceManager
	Private resourceManagerTables As Resources.ResourceManager
	''' <summary>
	''' Connection obtained from dsDefault for the current call, bound to daCurrentTransaction when
	''' one is set.
	''' </summary>
	Private connDefault As ReadWriteConnection
	
	''' <summary>
	''' Command and reader pairs. Pairs 1 to 6 serve the count queries, and pair 9 serves every Scan
	''' query; the pair 9 reader stays open across ScanNextEatransaction calls until
	''' ScanEndEatransaction closes it.
	''' </summary>
	Private cmeaTransactionSelect1 As ReadWriteCommand
	Private eaTransactionSelect1 As IDataReader
	Private cmeaTransactionSelect2 As ReadWriteCommand
	Private eaTransactionSelect2 As IDataReader
	Private cmeaTransactionSelect3 As ReadWriteCommand
	Private eaTransactionSelect3 As IDataReader
	Private cmeaTransactionSelect4 As ReadWriteCommand
	Private eaTransactionSelect4 As IDataReader
	Private cmeaTransactionSelect5 As ReadWriteCommand
	Private eaTransactionSelect5 As IDataReader
    Private cmeaTransactionSelect6 As ReadWriteCommand
	Private eaTransactionSelect6 As IDataReader
	Private cmeaTransactionSelect9 As ReadWriteCommand
	Private eaTransactionSelect9 As IDataReader
	''' <summary>
	''' Statement type of the operation in progress. ReadRowEatransaction derives it from the row
	''' state, and it is passed to the Updating event; CheckOptimisticConcurrencyEatransaction skips
	''' its check when it is Insert.
	''' </summary>
	Private Gx_mode As StatementType
	''' <summary>
	''' Holds Gx_mode while it is temporarily replaced, so it can be restored afterwards.
	''' </summary>
	Private sMode39 As StatementType
    
	
	''' <summary>
	''' Called at the start of every public data call, so each call starts with a new data set,
	''' reset fields and a new DataStore. The DataStore is built from the configured connection
	''' string with the SQL Server handler and the thread slot name used for the ambient
	''' transaction.
	''' </summary>
	Private Sub InitializeMembers()
		eaTransactionSet = new eaTransactionDataSet()
		Initialize()
		dsDefault = new DataStore(new SqlServer2005Handler(), "System.Data.SqlClient", Configuration.ConnectionString, DeklaritTransaction.TransactionSlotName)
	End Sub

	' Transaction support
	Public Property Transaction() As IDbTransaction
		Get 
			Return daCurrentTransaction
		End Get
		Set (ByVal Value As IDbTransaction )
			' A transaction set here before a Fill or Update is kept by Initialize, which reads
			' the thread slot only when this is Nothing.
			daCurrentTransaction = Value
		End Set
	End Property

	' ****************************************************************************
	' *************************** Data adapter properties
	' ****************************************************************************
	Public Property MissingMappingAction As MissingMappingAction Implements IDataAdapter.MissingMappingAction
		Get
			' Fixed value; the setter below discards whatever it is given.
			Return System.Data.MissingMappingAction.Passthrough
		End Get
		Set 
		End Set
	End Property

	Public Property MissingSchemaAction As MissingSchemaAction Implements IDataAdapter.MissingSchemaAction
		Get
			' Fixed at Ignore, and the setter discards its value, so callers cannot change how
			' missing schema is handled.
			Return System.Data.MissingSchemaAction.Ignore
		End Get
		Set 
		End Set

	End Property

	Public ReadOnly Property TableMappings As ITableMappingCollection Implements IDataAdapter.TableMappings
		Get
            ' A new, empty mapping collection is built on every call, so mappings added through it
            ' are not retained; column names are fixed in this class's SQL.
            Return New Common.DataTableMappingCollection()
		End Get
	End Property

	' ****************************************************************************
	' *************************** FillSchema methods
	' ****************************************************************************
	Public Overridable Function FillSchema(ByVal dataSet As DataSet, ByVal schemaType As SchemaType) As DataTable() Implements IDataAdapter.FillSchema

		' FillSchema reads no schema from the database. Whatever schemaType is, it returns the
		' tables the data set already holds, in order.
		Dim dataTables As DataTable()
		' An upper bound of Count - 1 gives exactly Count slots, so a data set with no tables
		' gives bound -1, an empty array.
		dataTables = New DataTable(dataSet.Tables.Count - 1) {}

		dataSet.Tables.CopyTo(dataTables, 0)
		return dataTables
	End Function            


	' ****************************************************************************
	' *************************** Fill methods
	' ****************************************************************************
    Public Overridable Function Fill(ByVal dataSet As eaTransactionDataSet, ByVal dataRecord As IDataRecord) As Integer
        ' Reads the key from the record's TransactionID column and passes it to the key-based
        ' Fill, which throws when no row matches.
        Return Fill(dataSet, CType(dataRecord("TransactionID"), Long))
    End Function

	''' <summary>
	''' Same as the IDataRecord overload, for a DataRow source.
	''' </summary>
	Public Overridable Function Fill(ByVal dataSet As eaTransactionDataSet, ByVal dataRecord As DataRow) As Integer
		Return Fill(dataSet, CType(dataRecord("TransactionID"), Long))
	End Function

	''' <summary>
	''' Loads the single row with this key into dataSet and throws eaTransactionNotFoundException
	''' when none exists; otherwise it returns 0.
	''' </summary>
	Public Overridable Function Fill(ByVal dataSet As eaTransactionDataSet, ByVal transactionID As Long) As Integer Implements IeaTransactionDataAdapter.Fill
		If Not FillByTransactionID(dataSet, transactionID) Then
			Throw New eaTransactionNotFoundException(String.Format(CultureInfo.InvariantCulture, _
                                                            resourceManager.GetString("inex"), _
                                                            resourceManagerTables.GetString("eaTransaction")))
		End If
		return 0
	End Function 

	''' <summary>
	''' Loads every row, or only one row once GetFillParameters has been called and
	''' fillDataParameters is set. Both branches return 0.
	''' </summary>
	Public Overridable Function Fill(ByVal dataSet As eaTransactionDataSet) As Integer Implements IeaTransactionDataAdapter.Fill

		If Not fillDataParameters Is nothing Then
			' The parameter value is converted through its string form: a value of 42 becomes "42"
			' and then 42L. A value of another type must still print as a whole number.
			Fill(dataSet, Int64.Parse(fillDataParameters(0).Value.ToString()))
		Else
			Try
				' Inside the Try, so Cleanup also runs when initialization or the connection
				' request fails.
				InitializeMembers()

				connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction) 
				eaTransactionSet = dataSet

				' Start row 0 with max rows -1 means no TOP and no paging, so the whole table is
				' read in TransactionID order.
				LoadChildEatransaction(0,-1)

				' Marks the loaded rows Unchanged, so a later Update on the same data set does not
				' insert them again.
				dataSet.AcceptChanges()

			Finally
				' close opened datareaders for this table
				Cleanup()
			End Try
		End If

		return 0
	End Function

	''' <summary>
	''' Returns True when at least one row was read. The key reaches the query through a new
	''' detached row whose TransactionID is set here, and the scan then fills that same row object
	''' and adds it to the table.
	''' </summary>
	Public Overridable Function FillByTransactionID(ByVal dataSet As eaTransactionDataSet, ByVal transactionID As Long) As Boolean Implements IeaTransactionDataAdapter.FillByTransactionID
        
		InitializeMembers()

		connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction) 
		eaTransactionSet = dataSet

		' NeweaTransactionRow creates the row without adding it to the table; ScanByTransactionID
		' reads its TransactionID as the query parameter.
		roweaTransaction = eaTransactionSet.eaTransaction.NeweaTransactionRow()
		roweaTransaction.TransactionID = TransactionID
        
		Try			
			LoadByTransactionID(0, -1)			
			dataSet.AcceptChanges()
		Finally 
			' close opened datareaders for this table
			Cleanup()
		End Try
        
		' RcdFound39 is 1 after LoadDataEatransaction has loaded at least one row, so 0 here means
		' no row has this key.
		If (RcdFound39 = 0) Then
			Return false
		End If
		Return true
	End Function
    
	''' <summary>
	''' Loads all rows for one UserID. It always returns 0, so use GetRecordCountByUserID to get the
	''' number of matches.
	''' </summary>
	Public Overridable Function FillByUserID(ByVal dataSet As eaTransactionDataSet, ByVal userID As Long) As Integer Implements IeaTransactionDataAdapter.FillByUserID
        
		InitializeMembers()

		connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction) 
		eaTransactionSet = dataSet

		roweaTransaction = eaTransactionSet.eaTransaction.NeweaTransactionRow()
		' UserID on this unattached row is the filter value that ScanByUserID passes as @UserID.
		roweaTransaction.UserID = UserID
        
		Try			
			LoadByUserID(0, -1)			
			dataSet.AcceptChanges()
		Finally 
			' close opened datareaders for this table
			Cleanup()
		End Try
        
		Return 0
	End Function

    ''' <summary>
    ''' Loads one page for a UserID, ordered by TransactionID: startRow rows are skipped and at most
    ''' maxRows are loaded. For startRow 20 and maxRows 10 the query keeps row numbers 21 to 30.
    ''' </summary>
    Public Overridable Function FillPageByUserID(ByVal dataSet As eaTransactionDataSet, ByVal userID As Long, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer Implements IeaTransactionDataAdapter.FillPageByUserID
        
		InitializeMembers()

		connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction) 
		eaTransactionSet = dataSet

		roweaTransaction = eaTransactionSet.eaTransaction.NeweaTransactionRow()
		roweaTransaction.UserID = UserID
        
		Try
            LoadByUserID(startRow, maxRows)
            dataSet.AcceptChanges()
        Finally
            ' close opened datareaders for this table
            Cleanup()
        End Try
        
        Return 0
    End Function


    ''' <summary>
    ''' Counts rows with this UserID without loading them; the Finally block disposes the DataStore
    ''' even when the query fails.
    ''' </summary>
    Public Overridable Function GetRecordCountByUserID(ByVal userID As Long) As Integer Implements IeaTransactionDataAdapter.GetRecordCountByUserID

        ' InternalRecordCount 
        Dim count As Integer 

        Try
            InitializeMembers()
            count = GetInternalRecordCountByUserID(UserID)
        Finally
            ' close opened datareaders for this table
            Cleanup()
        End Try

        Return count

    End Function        

    ''' <summary>
    ''' Runs the COUNT query WITH (NOLOCK), so it does not wait on locks held by other transactions
    ''' and can count their uncommitted rows.
    ''' </summary>
    Private Function GetInternalRecordCountByUserID(ByVal userID As Long) As Integer
        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction) 
        cmeaTransactionSelect1 = connDefault.GetCommand("SELECT COUNT(*) FROM [eaTransaction] WITH (NOLOCK) WHERE [UserID] = @UserID ", False)

        ' Adds the parameter only when the command has none, so a command that already carries it
        ' is not given a second one; the value is then set at position 0.
        If cmeaTransactionSelect1.IDbCommand.Parameters.Count = 0 Then
            cmeaTransactionSelect1.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@UserID", DbType.Int64))
        End If
        cmeaTransactionSelect1.SetParameter(0, UserID)        
        eaTransactionSelect1 = cmeaTransactionSelect1.FetchData()

        ' A NULL result is treated as a count of 0.
        If eaTransactionSelect1.IsDBNull(0) Then
            recordCount = 0
        Else
            recordCount = eaTransactionSelect1.GetInt32(0)
        End If

        ' The reader is closed before returning, so the connection has no open reader when the
        ' next command runs.
        eaTransactionSelect1.Close()
        ' end standalone select

        Return recordCount
    End Function

    ''' <summary>
    ''' Loads all rows for one ReasonID in TransactionID order; it always returns 0.
    ''' </summary>
    Public Overridable Function FillByReasonID(ByVal dataSet As eaTransactionDataSet, ByVal reasonID As Long) As Integer Implements IeaTransactionDataAdapter.FillByReasonID
        
		InitializeMembers()

		connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction) 
		eaTransactionSet = dataSet

		roweaTransaction = eaTransactionSet.eaTransaction.NeweaTransactionRow()
		roweaTransaction.ReasonID = ReasonID
        
		Try			
			LoadByReasonID(0, -1)			
			dataSet.AcceptChanges()
		Finally 
			' close opened datareaders for this table
			Cleanup()
		End Try
        
		Return 0
	End Function

    ''' <summary>
    ''' Paged form of FillByReasonID. With startRow 0 and maxRows 25, ScanByReasonID issues SELECT
    ''' TOP 25 instead of the ROW_NUMBER query.
    ''' </summary>
    Public Overridable Function FillPageByReasonID(ByVal dataSet As eaTransactionDataSet, ByVal reasonID As Long, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer Implements IeaTransactionDataAdapter.FillPageByReasonID
        
		InitializeMembers()

		connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction) 
		eaTransactionSet = dataSet

		roweaTransaction = eaTransactionSet.eaTransaction.NeweaTransactionRow()
		roweaTransaction.ReasonID = ReasonID
        
		Try
            LoadByReasonID(startRow, maxRows)
            dataSet.AcceptChanges()
        Finally
            ' close opened datareaders for this table
            Cleanup()
        End Try
        
        Return 0
    End Function


    ''' <summary>
    ''' Returns the number of rows whose ReasonID matches, using command pair 2.
    ''' </summary>
    Public Overridable Function GetRecordCountByReasonID(ByVal reasonID As Long) As Integer Implements IeaTransactionDataAdapter.GetRecordCountByReasonID

        ' InternalRecordCount 
        Dim count As Integer 

        Try
            InitializeMembers()
            count = GetInternalRecordCountByReasonID(ReasonID)
        Finally
            ' close opened datareaders for this table
            Cleanup()
        End Try

        Return count

    End Function        

    Private Function GetInternalRecordCountByReasonID(ByVal reasonID As Long) As Integer
        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction) 
        cmeaTransactionSelect2 = connDefault.GetCommand("SELECT COUNT(*) FROM [eaTransaction] WITH (NOLOCK) WHERE [ReasonID] = @ReasonID ", False)

        If cmeaTransactionSelect2.IDbCommand.Parameters.Count = 0 Then
            cmeaTransactionSelect2.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@ReasonID", DbType.Int64))
        End If
        cmeaTransactionSelect2.SetParameter(0, ReasonID)        
        eaTransactionSelect2 = cmeaTransactionSelect2.FetchData()

        If eaTransactionSelect2.IsDBNull(0) Then
            recordCount = 0
        Else
            recordCount = eaTransactionSelect2.GetInt32(0)
        End If

        eaTransactionSelect2.Close()
        ' end standalone select

        Return recordCount
    End Function

    ''' <summary>
    ''' Loads all rows with this TransactionTypeID; it always returns 0.
    ''' </summary>
    Public Overridable Function FillByTransactionTypeID(ByVal dataSet As eaTransactionDataSet, ByVal transactionTypeID As Long) As Integer Implements IeaTransactionDataAdapter.FillByTransactionTypeID
        
		InitializeMembers()

		connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction) 
		eaTransactionSet = dataSet

		roweaTransaction = eaTransactionSet.eaTransaction.NeweaTransactionRow()
		roweaTransaction.TransactionTypeID = TransactionTypeID
        
		Try			
			LoadByTransactionTypeID(0, -1)			
			dataSet.AcceptChanges()
		Finally 
			' close opened datareaders for this table
			Cleanup()
		End Try
        
		Return 0
	End Function

    ''' <summary>
    ''' Loads one page of rows for a TransactionTypeID. A negative maxRows loads every match from
    ''' the start and ignores startRow, because the unpaged query is chosen and the load loop never
    ''' reaches the cap.
    ''' </summary>
    Public Overridable Function FillPageByTransactionTypeID(ByVal dataSet As eaTransactionDataSet, ByVal transactionTypeID As Long, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer Implements IeaTransactionDataAdapter.FillPageByTransactionTypeID
        
		InitializeMembers()

		connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction) 
		eaTransactionSet = dataSet

		roweaTransaction = eaTransactionSet.eaTransaction.NeweaTransactionRow()
		roweaTransaction.TransactionTypeID = TransactionTypeID
        
		Try
            LoadByTransactionTypeID(startRow, maxRows)
            dataSet.AcceptChanges()
        Finally
            ' close opened datareaders for this table
            Cleanup()
        End Try
        
        Return 0
    End Function


    ''' <summary>
    ''' Counts rows with this TransactionTypeID using command pair 3, then disposes the DataStore.
    ''' </summary>
    Public Overridable Function GetRecordCountByTransactionTypeID(ByVal transactionTypeID As Long) As Integer Implements IeaTransactionDataAdapter.GetRecordCountByTransactionTypeID

        ' InternalRecordCount 
        Dim count As Integer 

        Try
            InitializeMembers()
            count = GetInternalRecordCountByTransactionTypeID(TransactionTypeID)
        Finally
            ' close opened datareaders for this table
            Cleanup()
        End Try

        Return count

    End Function        

    ''' <summary>
    ''' Reads the single COUNT value; no row is added to any data set.
    ''' </summary>
    Private Function GetInternalRecordCountByTransactionTypeID(ByVal transactionTypeID As Long) As Integer
        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction) 
        cmeaTransactionSelect3 = connDefault.GetCommand("SELECT COUNT(*) FROM [eaTransaction] WITH (NOLOCK) WHERE [TransactionTypeID] = @TransactionTypeID ", False)

        If cmeaTransactionSelect3.IDbCommand.Parameters.Count = 0 Then
            cmeaTransactionSelect3.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@TransactionTypeID", DbType.Int64))
        End If
        cmeaTransactionSelect3.SetParameter(0, TransactionTypeID)        
        eaTransactionSelect3 = cmeaTransactionSelect3.FetchData()

        If eaTransactionSelect3.IsDBNull(0) Then
            recordCount = 0
        Else
            recordCount = eaTransactionSelect3.GetInt32(0)
        End If

        eaTransactionSelect3.Close()
        ' end standalone select

        Return recordCount
    End Function

    ''' <summary>
    ''' Loads all transactions for one AssetID in TransactionID order; it always returns 0.
    ''' </summary>
    Public Overridable Function FillByAssetID(ByVal dataSet As eaTransactionDataSet, ByVal assetID As Long) As Integer Implements IeaTransactionDataAdapter.FillByAssetID
        
		InitializeMembers()

		connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction) 
		eaTransactionSet = dataSet

		roweaTransaction = eaTransactionSet.eaTransaction.NeweaTransactionRow()
		roweaTransaction.AssetID = AssetID
        
		Try			
			LoadByAssetID(0, -1)			
			dataSet.AcceptChanges()
		Finally 
			' close opened datareaders for this table
			Cleanup()
		End Try
        
		Return 0
	End Function

    ''' <summary>
    ''' Loads one page of rows for an AssetID. For startRow 5 and maxRows 0 the query asks for row
    ''' numbers 6 to 5, which selects nothing.
    ''' </summary>
    Public Overridable Function FillPageByAssetID(ByVal dataSet As eaTransactionDataSet, ByVal assetID As Long, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer Implements IeaTransactionDataAdapter.FillPageByAssetID
        
		InitializeMembers()

		connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction) 
		eaTransactionSet = dataSet

		roweaTransaction = eaTransactionSet.eaTransaction.NeweaTransactionRow()
		roweaTransaction.AssetID = AssetID
        
		Try
            LoadByAssetID(startRow, maxRows)
            dataSet.AcceptChanges()
        Finally
            ' close opened datareaders for this table
            Cleanup()
        End Try
        
        Return 0
    End Function


    ''' <summary>
    ''' Counts rows with this AssetID using command pair 4.
    ''' </summary>
    Public Overridable Function GetRecordCountByAssetID(ByVal assetID As Long) As Integer Implements IeaTransactionDataAdapter.GetRecordCountByAssetID

        ' InternalRecordCount 
        Dim count As Integer 

        Try
            InitializeMembers()
            count = GetInternalRecordCountByAssetID(AssetID)
        Finally
            ' close opened datareaders for this table
            Cleanup()
        End Try

        Return count

    End Function        

    Private Function GetInternalRecordCountByAssetID(ByVal assetID As Long) As Integer
        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction) 
        cmeaTransactionSelect4 = connDefault.GetCommand("SELECT COUNT(*) FROM [eaTransaction] WITH (NOLOCK) WHERE [AssetID] = @AssetID ", False)

        If cmeaTransactionSelect4.IDbCommand.Parameters.Count = 0 Then
            cmeaTransactionSelect4.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@AssetID", DbType.Int64))
        End If
        cmeaTransactionSelect4.SetParameter(0, AssetID)        
        eaTransactionSelect4 = cmeaTransactionSelect4.FetchData()

        If eaTransactionSelect4.IsDBNull(0) Then
            recordCount = 0
        Else
            recordCount = eaTransactionSelect4.GetInt32(0)
        End If

        eaTransactionSelect4.Close()
        ' end standalone select

        Return recordCount
    End Function

    ''' <summary>
    ''' Loads all rows for one ContactID; it always returns 0.
    ''' </summary>
    Public Overridable Function FillByContactID(ByVal dataSet As eaTransactionDataSet, ByVal contactID As Long) As Integer Implements IeaTransactionDataAdapter.FillByContactID
        
		InitializeMembers()

		connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction) 
		eaTransactionSet = dataSet

		roweaTransaction = eaTransactionSet.eaTransaction.NeweaTransactionRow()
		roweaTransaction.ContactID = ContactID
        
		Try			
			LoadByContactID(0, -1)			
			dataSet.AcceptChanges()
		Finally 
			' close opened datareaders for this table
			Cleanup()
		End Try
        
		Return 0
	End Function

    ''' <summary>
    ''' Loads one page of rows for a ContactID, with the same startRow and maxRows rules as the
    ''' other FillPage methods.
    ''' </summary>
    Public Overridable Function FillPageByContactID(ByVal dataSet As eaTransactionDataSet, ByVal contactID As Long, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer Implements IeaTransactionDataAdapter.FillPageByContactID
        
		InitializeMembers()

		connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction) 
		eaTransactionSet = dataSet

		roweaTransaction = eaTransactionSet.eaTransaction.NeweaTransactionRow()
		roweaTransaction.ContactID = ContactID
        
		Try
            LoadByContactID(startRow, maxRows)
            dataSet.AcceptChanges()
        Finally
            ' close opened datareaders for this table
            Cleanup()
        End Try
        
        Return 0
    End Function


    ''' <summary>
    ''' Counts rows with this ContactID using command pair 5.
    ''' </summary>
    Public Overridable Function GetRecordCountByContactID(ByVal contactID As Long) As Integer Implements IeaTransactionDataAdapter.GetRecordCountByContactID

        ' InternalRecordCount 
        Dim count As Integer 

        Try
            InitializeMembers()
            count = GetInternalRecordCountByContactID(ContactID)
        Finally
            ' close opened datareaders for this table
            Cleanup()
        End Try

        Return count

    End Function        

    Private Function GetInternalRecordCountByContactID(ByVal contactID As Long) As Integer
        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction) 
        cmeaTransactionSelect5 = connDefault.GetCommand("SELECT COUNT(*) FROM [eaTransaction] WITH (NOLOCK) WHERE [ContactID] = @ContactID ", False)

        If cmeaTransactionSelect5.IDbCommand.Parameters.Count = 0 Then
            cmeaTransactionSelect5.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@ContactID", DbType.Int64))
        End If
        cmeaTransactionSelect5.SetParameter(0, ContactID)        
        eaTransactionSelect5 = cmeaTransactionSelect5.FetchData()

        If eaTransactionSelect5.IsDBNull(0) Then
            recordCount = 0
        Else
            recordCount = eaTransactionSelect5.GetInt32(0)
        End If

        eaTransactionSelect5.Close()
        ' end standalone select

        Return recordCount
    End Function


    ''' <summary>
    ''' Entry point of the untyped IDataAdapter contract. A typed eaTransactionDataSet is filled
    ''' directly; any other DataSet receives a freshly filled typed set through Merge.
    ''' </summary>
    Public Overridable Function Fill(ByVal dataSet As DataSet) As Integer Implements IeaTransactionDataAdapter.Fill, IDataAdapter.Fill
		eaTransactionSet = TryCast(dataSet, eaTransactionDataSet)

		If not eaTransactionSet Is Nothing Then
			Return Fill(eaTransactionSet)
		Else
			eaTransactionSet = new eaTransactionDataSet()
			Fill(eaTransactionSet)
			' Merge copies the eaTransaction table and its rows into the caller's set, adding the
			' table when the caller's set lacks it.
			dataSet.Merge(eaTransactionSet)
			return 0
		End If
	End Function 

	''' <summary>
	''' Loads one page of the whole table, ordered by TransactionID. startRow is the number of rows
	''' to skip and maxRows caps the number loaded; a negative value means no cap.
	''' </summary>
	Public Overridable Function FillPage(ByVal dataSet As eaTransactionDataSet, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer Implements IeaTransactionDataAdapter.FillPage

		InitializeMembers()

		connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction) 
		eaTransactionSet = dataSet

		Try
	        LoadChildEatransaction(startRow, maxRows)
	        dataSet.AcceptChanges()
		Finally
			' close opened datareaders for this table
			Cleanup()
        End Try
        
        Return 0
    End Function


    ''' <summary>
    ''' Counts all rows in the table. The local recordCount hides the field of the same name, which
    ''' GetInternalRecordCount sets and returns.
    ''' </summary>
    Public Overridable Function GetRecordCount() As Integer Implements IeaTransactionDataAdapter.GetRecordCount

        ' InternalRecordCount 
        Dim recordCount As Integer 

        Try
            InitializeMembers()
            recordCount = GetInternalRecordCount()
        Finally
            ' close opened datareaders for this table
            Cleanup()
        End Try

        Return recordCount

    End Function        

    ''' <summary>
    ''' Uses command pair 6, which takes no parameters.
    ''' </summary>
    Private Function GetInternalRecordCount() As Integer
        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction) 
        cmeaTransactionSelect6 = connDefault.GetCommand("SELECT COUNT(*) FROM [eaTransaction] WITH (NOLOCK) ", False)
        eaTransactionSelect6 = cmeaTransactionSelect6.FetchData()

        If eaTransactionSelect6.IsDBNull(0) Then
            recordCount = 0
        Else
            recordCount = eaTransactionSelect6.GetInt32(0)
        End If

        eaTransactionSelect6.Close()
        ' end standalone select

        Return recordCount
    End Function


	' ****************************************************************************
	' *************************** GetFillParameters Method
	' ****************************************************************************

	Public Overridable Function GetFillParameters() As IDataParameter() Implements IDataAdapter.GetFillParameters
		' Built once, after which the same array is returned on every call; its single Int64
		' parameter named TransactionID is read by Fill(eaTransactionDataSet).
		If fillDataParameters Is Nothing Then
			Dim parameter As Common.DbParameter
            Dim dbProviderFactory As Common.DbProviderFactory
            ' The parameter comes from the SqlClient provider factory, matching the provider name
            ' given to the DataStore.
            dbProviderFactory = common.DbProviderFactories.GetFactory("System.Data.SqlClient")

            parameter = dbProviderFactory.CreateParameter
            parameter.ParameterName = "TransactionID"
            parameter.DbType = DbType.Int64

            fillDataParameters = New Common.DbParameter() {parameter}
		End If

		GetFillParameters = fillDataParameters
	End Function


	' ****************************************************************************
	' *************************** Update methods
	' ****************************************************************************

    Public Overridable Function Update(ByVal dataSet As DataSet) As Integer Implements IeaTransactionDataAdapter.Update, IDataAdapter.Update

        ' Saves every changed row of the typed set inside one database transaction. Any exception
        ' rolls back all earlier statements of the call and is rethrown, and the set's changes are
        ' accepted only after Commit.
        InitializeMembers()
        ' CType throws InvalidCastException for a DataSet of another type, so only a Nothing
        ' argument reaches the ArgumentException branch below.
        eaTransactionSet = CType(dataSet, eaTransactionDataSet)
        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)
        If (Not eaTransactionSet Is Nothing) Then
            Try
                ' start transaction 
                connDefault.BeginTransaction()
                Dim roweaTransaction_ As eaTransactionDataSet.eaTransactionRow
                For Each roweaTransaction_ In eaTransactionSet.eaTransaction
                    Me.roweaTransaction = roweaTransaction_

                    ' Rows that IsRowChanged does not report are skipped, so unchanged rows issue
                    ' no SQL.
                    If (Helpers.IsRowChanged(Me.roweaTransaction)) Then
                        ' Must run before the routing below: it sets Gx_mode and _Gxremove and
                        ' saves the original column values that the concurrency check compares
                        ' against.
                        ReadRowEatransaction()
                        ' Added rows become INSERTs, deleted rows DELETEs, and all other changed
                        ' rows UPDATEs. A row that was edited and then deleted in memory is
                        ' Deleted, so it goes to Delete with its original values.
                        If (Me.roweaTransaction.RowState = DataRowState.Added) Then
                            InsertEatransaction()
                        Else
                            If (_Gxremove) Then
                                Delete()
                            Else
                                UpdateEatransaction()
                            End If
                        End If
                    End If

                Next
                ' Commit comes before AcceptChanges, so a failed commit skips AcceptChanges and
                ' leaves the row states as they were.
                connDefault.Commit()
                dataSet.AcceptChanges()
                ' success

            Catch ex As System.Exception
                connDefault.Rollback()
                Throw ex
            Finally
                ' close opened datareaders for this table
                Cleanup()
            End Try

        Else
            ' Cleanup is called here because this branch lies outside the Try whose Finally would
            ' dispose the DataStore.
            Cleanup()
            Throw New ArgumentException(resourceManager.GetString("nulldset"))
        End If
        Return 0
    End Function

    ''' <summary>
    ''' Adds the filled working row to the table; LoadDataEatransaction calls it once per fetched
    ''' record.
    ''' </summary>
    Private Sub LoadRowEatransaction()
        AddRowEatransaction()
    End Sub

	''' <summary>
	''' Prepares the working row for saving. It derives Gx_mode from the row state, trims
	''' milliseconds from TransactionDate, copies the values the concurrency check compares, and
	''' swaps a deleted row for a copy whose values can still be read.
	''' </summary>
	Private Sub ReadRowEatransaction()

        Gx_mode = Utils.Mode.FromRowState(roweaTransaction.RowState)

        ' Correct fractional seconds bug for all smalldatetime and datetime fields
		If Not (roweaTransaction.RowState = DataRowState.Deleted) Then
            roweaTransaction("TransactionDate") = DateTimeUtil.ResetMillisecondsObject(roweaTransaction("TransactionDate"))
        End If

        ' Added rows have no Original version, so their current values are stored instead; the
        ' concurrency check never compares them because it skips Insert.
        If Not (roweaTransaction.RowState = DataRowState.Added) Then
	        m__TransactionDateOriginal = roweaTransaction("TransactionDate", DataRowVersion.Original)
	        m__TransactionLocationToIDOriginal = roweaTransaction("TransactionLocationToID", DataRowVersion.Original)
	        m__TransactionLocationFromIDOriginal = roweaTransaction("TransactionLocationFromID", DataRowVersion.Original)
	        m__TransactionCommentsOriginal = roweaTransaction("TransactionComments", DataRowVersion.Original)
	        m__TransactionPOOriginal = roweaTransaction("TransactionPO", DataRowVersion.Original)
	        m__TransactionInvoiceOriginal = roweaTransaction("TransactionInvoice", DataRowVersion.Original)
	        m__TransactionAssignedToOriginal = roweaTransaction("TransactionAssignedTo", DataRowVersion.Original)
	        m__TransactionCostOriginal = roweaTransaction("TransactionCost", DataRowVersion.Original)
	        m__TransactionAssignedTypeOriginal = roweaTransaction("TransactionAssignedType", DataRowVersion.Original)
	        m__TransactionIsCurrentOriginal = roweaTransaction("TransactionIsCurrent", DataRowVersion.Original)
	        m__AssetIDOriginal = roweaTransaction("AssetID", DataRowVersion.Original)
	        m__UserIDOriginal = roweaTransaction("UserID", DataRowVersion.Original)
	        m__ReasonIDOriginal = roweaTransaction("ReasonID", DataRowVersion.Original)
	        m__TransactionTypeIDOriginal = roweaTransaction("TransactionTypeID", DataRowVersion.Original)
	        m__ContactIDOriginal = roweaTransaction("ContactID", DataRowVersion.Original)
	    Else
	        m__TransactionDateOriginal = roweaTransaction("TransactionDate")
	        m__TransactionLocationToIDOriginal = roweaTransaction("TransactionLocationToID")
	        m__TransactionLocationFromIDOriginal = roweaTransaction("TransactionLocationFromID")
	        m__TransactionCommentsOriginal = roweaTransaction("TransactionComments")
	        m__TransactionPOOriginal = roweaTransaction("TransactionPO")
	        m__TransactionInvoiceOriginal = roweaTransaction("TransactionInvoice")
	        m__TransactionAssignedToOriginal = roweaTransaction("TransactionAssignedTo")
	        m__TransactionCostOriginal = roweaTransaction("TransactionCost")
	        m__TransactionAssignedTypeOriginal = roweaTransaction("TransactionAssignedType")
	        m__TransactionIsCurrentOriginal = roweaTransaction("TransactionIsCurrent")
	        m__AssetIDOriginal = roweaTransaction("AssetID")
	        m__UserIDOriginal = roweaTransaction("UserID")
	        m__ReasonIDOriginal = roweaTransaction("ReasonID")
	        m__TransactionTypeIDOriginal = roweaTransaction("TransactionTypeID")
	        m__ContactIDOriginal = roweaTransaction("ContactID")
	    End If

		' After the clone, roweaTransaction no longer refers to the row inside the table, and
		' later steps read TransactionID from the copy.
		_Gxremove = (roweaTransaction.RowState = DataRowState.Deleted)
		If _Gxremove Then
			roweaTransaction = CType(DataSetUtil.CloneOriginalDataRow(roweaTransaction), eaTransactionDataSet.eaTransactionRow)
		End If
        
	End Sub

	''' <summary>
	''' Called only after a statement reports a foreign key error, to name the missing parent. Each
	''' referenced table is probed in turn, and the first key not found raises that table's
	''' exception. If every parent exists, the generic ForeignKeyNotFoundException is raised, so
	''' this method always ends by throwing.
	''' </summary>
	Private Sub CheckIntegrityErrorsEatransaction()
		Dim cmeaTransaction As ReadWriteCommand
		Dim cmeaAsset As ReadWriteCommand
		Dim cmxUsers As ReadWriteCommand
		Dim cmeaReason As ReadWriteCommand
		Dim cmxContacts As ReadWriteCommand
		Dim eaTransactionTypesReader As IDataReader
		Dim eaAssetReader As IDataReader
		Dim xUsersReader As IDataReader
		Dim eaReasonReader As IDataReader
		Dim xContactsReader As IDataReader
        
		' Parents are checked in this order: transaction type, asset, user, reason, contact. A row
		' missing both its asset and its contact therefore reports the asset.
		cmeaTransaction = connDefault.GetCommand("SELECT [TransactionTypeID] FROM [eaTransactionTypes] WITH (NOLOCK) WHERE [TransactionTypeID] = @TransactionTypeID ", False)

		If (cmeaTransaction.IDbCommand.Parameters.Count = 0) Then
			cmeaTransaction.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@TransactionTypeID", DbType.Int64))
		End If
		cmeaTransaction.SetParameter(0, roweaTransaction("TransactionTypeID"))
		eaTransactionTypesReader = cmeaTransaction.FetchData()

		' The reader is closed before throwing, so the connection is not left with an open reader.
		If Not cmeaTransaction.HasMoreRows Then
		    eaTransactionTypesReader.Close()
			Throw New eaTransactionTypesForeignKeyNotFoundException(String.Format(CultureInfo.InvariantCulture, _
                                                                resourceManager.GetString("inex"), _
                                                                resourceManagerTables.GetString("eaTransactionTypes")))
		End If
		' Closed before the next probe, because every lookup runs on the same connection.
		eaTransactionTypesReader.Close()
		cmeaAsset = connDefault.GetCommand("SELECT [AssetID] FROM [eaAsset] WITH (NOLOCK) WHERE [AssetID] = @AssetID ", False)

		If (cmeaAsset.IDbCommand.Parameters.Count = 0) Then
			cmeaAsset.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@AssetID", DbType.Int64))
		End If
		cmeaAsset.SetParameter(0, roweaTransaction("AssetID"))
		eaAssetReader = cmeaAsset.FetchData()

		If Not cmeaAsset.HasMoreRows Then
		    eaAssetReader.Close()
			Throw New eaAssetForeignKeyNotFoundException(String.Format(CultureInfo.InvariantCulture, _
                                                                resourceManager.GetString("inex"), _
                                                                resourceManagerTables.GetString("eaAsset")))
		End If
		eaAssetReader.Close()
		cmxUsers = connDefault.GetCommand("SELECT [UserID] FROM [xUsers] WITH (NOLOCK) WHERE [UserID] = @UserID ", False)

		If (cmxUsers.IDbCommand.Parameters.Count = 0) Then
			cmxUsers.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@UserID", DbType.Int64))
		End If
		cmxUsers.SetParameter(0, roweaTransaction("UserID"))
		xUsersReader = cmxUsers.FetchData()

		If Not cmxUsers.HasMoreRows Then
		    xUsersReader.Close()
			Throw New xUsersForeignKeyNotFoundException(String.Format(CultureInfo.InvariantCulture, _
                                                                resourceManager.GetString("inex"), _
                                                                resourceManagerTables.GetString("xUsers")))
		End If
		xUsersReader.Close()
		cmeaReason = connDefault.GetCommand("SELECT [ReasonID] FROM [eaReason] WITH (NOLOCK) WHERE [ReasonID] = @ReasonID ", False)

		If (cmeaReason.IDbCommand.Parameters.Count = 0) Then
			cmeaReason.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@ReasonID", DbType.Int64))
		End If
		cmeaReason.SetParameter(0, roweaTransaction("ReasonID"))
		eaReasonReader = cmeaReason.FetchData()

		If Not cmeaReason.HasMoreRows Then
		    eaReasonReader.Close()
			Throw New eaReasonForeignKeyNotFoundException(String.Format(CultureInfo.InvariantCulture, _
                                                                resourceManager.GetString("inex"), _
                                                                resourceManagerTables.GetString("eaReason")))
		End If
		eaReasonReader.Close()
		cmxContacts = connDefault.GetCommand("SELECT [ContactID] FROM [xContacts] WITH (NOLOCK) WHERE [ContactID] = @ContactID ", False)

		If (cmxContacts.IDbCommand.Parameters.Count = 0) Then
			cmxContacts.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@ContactID", DbType.Int64))
		End If
		cmxContacts.SetParameter(0, roweaTransaction("ContactID"))
		xContactsReader = cmxContacts.FetchData()

		If Not cmxContacts.HasMoreRows Then
		    xContactsReader.Close()
			Throw New xContactsForeignKeyNotFoundException(String.Format(CultureInfo.InvariantCulture, _
                                                                resourceManager.GetString("inex"), _
                                                                resourceManagerTables.GetString("xContacts")))
		End If
		xContactsReader.Close()
		' Reached only when all five lookups found their parent row.
		Throw New ForeignKeyNotFoundException(resourceManager.GetString("refinterror"))
	End Sub

	Private Sub GetByPrimaryKey()
		Dim cmSelect1 As ReadWriteCommand
		Dim eaTransactionReader1 As IDataReader


		cmSelect1 = connDefault.GetCommand("SELECT [TransactionID], [TransactionDate], [TransactionLocationToID], [TransactionLocationFromID], [TransactionComments], [TransactionPO], [TransactionInvoice], [TransactionAssignedTo], [TransactionCost], [TransactionAssignedType], [TransactionIsCurrent], [AssetID], [UserID], [ReasonID], [TransactionTypeID], [ContactID] FROM [eaTransaction] WITH (NOLOCK) WHERE [TransactionID] = @TransactionID ", False)

		If (cmSelect1.IDbCommand.Parameters.Count = 0) Then
			cmSelect1.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@TransactionID", DbType.Int64))
		End If

		cmSelect1.SetParameter(0, roweaTransaction("TransactionID"))

		eaTransactionReader1 = cmSelect1.FetchData()
        If cmSelect1.HasMoreRows Then
			RcdFound39 = 1
			roweaTransaction("TransactionID") = dsDefault.Db.GetInt64(eaTransactionReader1, 0)
			roweaTransaction("TransactionDate") = dsDefault.Db.GetDateTime(eaTransactionReader1, 1)
			roweaTransaction("TransactionLocationToID") = dsDefault.Db.GetInt64(eaTransactionReader1, 2)
			roweaTransaction("TransactionLocationFromID") = dsDefault.Db.GetInt64(eaTransactionReader1, 3)
			roweaTransaction("TransactionComments") = dsDefault.Db.GetString(eaTransactionReader1, 4)
			roweaTransaction("TransactionPO") = dsDefault.Db.GetString(eaTransactionReader1, 5)
			roweaTransaction("TransactionInvoice") = dsDefault.Db.GetString(eaTransactionReader1, 6)
			roweaTransaction("TransactionAssignedTo") = dsDefault.Db.GetInt32(eaTransactionReader1, 7)
			roweaTransaction("TransactionCost") = dsDefault.Db.GetInt32(eaTransactionReader1, 8)
			roweaTransaction("TransactionAssignedType") = dsDefault.Db.GetString(eaTransactionReader1, 9)
			roweaTransaction("TransactionIsCurrent") = dsDefault.Db.GetBoolean(eaTransactionReader1, 10)
			roweaTransaction("AssetID") = dsDefault.Db.GetInt64(eaTransactionReader1, 11)
			roweaTransaction("UserID") = dsDefault.Db.GetInt64(eaTransactionReader1, 12)
			roweaTransaction("ReasonID") = dsDefault.Db.GetInt64(eaTransactionReader1, 13)
			roweaTransaction("TransactionTypeID") = dsDefault.Db.GetInt64(eaTransactionReader1, 14)
			roweaTransaction("ContactID") = dsDefault.Db.GetInt64(eaTransactionReader1, 15)
			sMode39 = Gx_mode 
			Gx_mode = StatementType.Select 
			Gx_mode = sMode39
		Else
			RcdFound39 = 0
		End If
		eaTransactionReader1.Close()
      
	End Sub
    
	''' <summary>
	''' Re-reads the stored row WITH (UPDLOCK), which holds an update lock on it for the rest of the
	''' database transaction. It throws eaTransactionDataChangedException if any column differs from
	''' the values captured by ReadRowEatransaction; inserts skip the check.
	''' </summary>
	Private Sub CheckOptimisticConcurrencyEatransaction()
		Dim cmSelect1 As ReadWriteCommand
		Dim eaTransactionReader1 As IDataReader

		If Gx_mode <> StatementType.Insert Then 
			cmSelect1 = connDefault.GetCommand("SELECT [TransactionID], [TransactionDate], [TransactionLocationToID], [TransactionLocationFromID], [TransactionComments], [TransactionPO], [TransactionInvoice], [TransactionAssignedTo], [TransactionCost], [TransactionAssignedType], [TransactionIsCurrent], [AssetID], [UserID], [ReasonID], [TransactionTypeID], [ContactID] FROM [eaTransaction] WITH (UPDLOCK) WHERE [TransactionID] = @TransactionID ", False)

			If (cmSelect1.IDbCommand.Parameters.Count = 0) Then
				cmSelect1.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@TransactionID", DbType.Int64))
			End If

			cmSelect1.SetParameter(0, roweaTransaction("TransactionID"))

			eaTransactionReader1 = cmSelect1.FetchData()

			' Locked means the read could not get its lock; this is reported as
			' eaTransactionDataLockedException before any comparison.
			If cmSelect1.Locked Then
				eaTransactionReader1.Close()
				Throw New eaTransactionDataLockedException(String.Format(CultureInfo.InvariantCulture, _
                                                                   resourceManager.GetString("lock"), _
                                                                   resourceManagerTables.GetString("eaTransaction")))
			End If
			_Condition = False
            ' If the row is gone, HasMoreRows is False, the first test is True and OrElse stops
            ' there, so no column is read from the empty reader. The next two blocks then
            ' short-circuit on _Condition, and the method throws DataChanged.
            If Not (cmSelect1.HasMoreRows AndAlso DateTimeUtil.ObjectDateTimeEquals(m__TransactionDateOriginal, dsDefault.Db.GetDateTime(eaTransactionReader1, 1))) OrElse _
                Not (m__TransactionLocationToIDOriginal.Equals(dsDefault.Db.GetInt64(eaTransactionReader1, 2))) OrElse _
                    Not (m__TransactionLocationFromIDOriginal.Equals(dsDefault.Db.GetInt64(eaTransactionReader1, 3))) OrElse _
                        Not (StringUtil.ObjectStringEquals(m__TransactionCommentsOriginal, dsDefault.Db.GetString(eaTransactionReader1, 4))) OrElse _
                            Not (StringUtil.ObjectStringEquals(m__TransactionPOOriginal, dsDefault.Db.GetString(eaTransactionReader1, 5))) Then
				_Condition = True
			End If
            ' Continues the comparison with columns 6 to 10; a True _Condition from the block
            ' above skips these reads.
            If (_Condition) OrElse Not (StringUtil.ObjectStringEquals(m__TransactionInvoiceOriginal, dsDefault.Db.GetString(eaTransactionReader1, 6))) OrElse _
                Not (m__TransactionAssignedToOriginal.Equals(dsDefault.Db.GetInt32(eaTransactionReader1, 7))) OrElse _
                    Not (m__TransactionCostOriginal.Equals(dsDefault.Db.GetInt32(eaTransactionReader1, 8))) OrElse _
                        Not (StringUtil.ObjectStringEquals(m__TransactionAssignedTypeOriginal, dsDefault.Db.GetString(eaTransactionReader1, 9))) OrElse _
                            Not (m__TransactionIsCurrentOriginal.Equals(dsDefault.Db.GetBoolean(eaTransactionReader1, 10))) Then
				_Condition = True
			End If
            ' Last group, the five foreign keys. Any difference found here, or carried in
            ' _Condition, throws: for example, an original AssetID of 7 against a stored AssetID
            ' of 9.
            If (_Condition) OrElse Not (m__AssetIDOriginal.Equals(dsDefault.Db.GetInt64(eaTransactionReader1, 11))) OrElse _
                Not (m__UserIDOriginal.Equals(dsDefault.Db.GetInt64(eaTransactionReader1, 12))) OrElse _
                    Not (m__ReasonIDOriginal.Equals(dsDefault.Db.GetInt64(eaTransactionReader1, 13))) OrElse _
                        Not (m__TransactionTypeIDOriginal.Equals(dsDefault.Db.GetInt64(eaTransactionReader1, 14))) OrElse _
                            Not (m__ContactIDOriginal.Equals(dsDefault.Db.GetInt64(eaTransactionReader1, 15))) Then
				eaTransactionReader1.Close()
				Throw New eaTransactionDataChangedException(String.Format(CultureInfo.InvariantCulture, _
                                                                resourceManager.GetString("waschg"), _
                                                                resourceManagerTables.GetString("eaTransaction")))
			End If
			eaTransactionReader1.Close()
		End If
	End Sub

	''' <summary>
	''' Saves an Added row. The concurrency call returns at once because Gx_mode is Insert, the
	''' Updating event fires, then the INSERT and SELECT SCOPE_IDENTITY run as one batch and the new
	''' key is written back to the row.
	''' </summary>
	Private Sub InsertEatransaction()
        
		CheckOptimisticConcurrencyEatransaction()
        
		AfterConfirmEatransaction ()
		Dim cmInsert1 As ReadWriteCommand
		cmInsert1 = connDefault.GetCommand("INSERT INTO [eaTransaction] ([TransactionDate], [TransactionLocationToID], [TransactionLocationFromID], [TransactionComments], [TransactionPO], [TransactionInvoice], [TransactionAssignedTo], [TransactionCost], [TransactionAssignedType], [TransactionIsCurrent], [AssetID], [UserID], [ReasonID], [TransactionTypeID], [ContactID]) VALUES (@TransactionDate, @TransactionLocationToID, @TransactionLocationFromID, @TransactionComments, @TransactionPO, @TransactionInvoice, @TransactionAssignedTo, @TransactionCost, @TransactionAssignedType, @TransactionIsCurrent, @AssetID, @UserID, @ReasonID, @TransactionTypeID, @ContactID); SELECT SCOPE_IDENTITY()", False)

        Dim r As IDataReader

		If (cmInsert1.IDbCommand.Parameters.Count = 0) Then
			cmInsert1.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@TransactionDate", DbType.DateTime))
			cmInsert1.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@TransactionLocationToID", DbType.Int64))
			cmInsert1.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@TransactionLocationFromID", DbType.Int64))
			cmInsert1.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@TransactionComments", DbType.String, 150))
			cmInsert1.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@TransactionPO", DbType.String, 50))
			cmInsert1.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@TransactionInvoice", DbType.String, 50))
			cmInsert1.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@TransactionAssignedTo", DbType.Int32))
			cmInsert1.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@TransactionCost", DbType.Int32))
			cmInsert1.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@TransactionAssignedType", DbType.String, 50))
			cmInsert1.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@TransactionIsCurrent", DbType.Boolean))
			cmInsert1.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@AssetID", DbType.Int64))
			cmInsert1.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@UserID", DbType.Int64))
			cmInsert1.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@ReasonID", DbType.Int64))
			cmInsert1.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@TransactionTypeID", DbType.Int64))
			cmInsert1.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@ContactID", DbType.Int64))
		End If
		' These ErrorMask bits make the command report foreign key and duplicate key failures
		' through its ForeignKeyError and DupKey flags, which are tested after FetchData.
		cmInsert1.ErrorMask = cmInsert1.ErrorMask Or ErrorMask.ForeignKeyError
		cmInsert1.ErrorMask = cmInsert1.ErrorMask Or ErrorMask.DupKeyError
		' Parameter indexes follow the order in which the parameters were added above. The date
		' goes through SetParameterDateTimeObject; every other column uses SetParameter.
		cmInsert1.SetParameterDateTimeObject(0, roweaTransaction("TransactionDate"))
		cmInsert1.SetParameter(1, roweaTransaction("TransactionLocationToID"))
		cmInsert1.SetParameter(2, roweaTransaction("TransactionLocationFromID"))
		cmInsert1.SetParameter(3, roweaTransaction("TransactionComments"))
		cmInsert1.SetParameter(4, roweaTransaction("TransactionPO"))
		cmInsert1.SetParameter(5, roweaTransaction("TransactionInvoice"))
		cmInsert1.SetParameter(6, roweaTransaction("TransactionAssignedTo"))
		cmInsert1.SetParameter(7, roweaTransaction("TransactionCost"))
		cmInsert1.SetParameter(8, roweaTransaction("TransactionAssignedType"))
		cmInsert1.SetParameter(9, roweaTransaction("TransactionIsCurrent"))
		cmInsert1.SetParameter(10, roweaTransaction("AssetID"))
		cmInsert1.SetParameter(11, roweaTransaction("UserID"))
		cmInsert1.SetParameter(12, roweaTransaction("ReasonID"))
		cmInsert1.SetParameter(13, roweaTransaction("TransactionTypeID"))
		cmInsert1.SetParameter(14, roweaTransaction("ContactID"))
        
		' FetchData runs the batch and returns a reader over the SCOPE_IDENTITY result.
		r = cmInsert1.FetchData()
		If Not cmInsert1.ForeignKeyError AndAlso Not cmInsert1.DupKey Then
			' SCOPE_IDENTITY returns a numeric value, which is read as Decimal and converted to
			' Long: 1052D becomes 1052L. The key is read only when neither error flag is set.
			roweaTransaction.TransactionID = CLng(r.GetDecimal(0))
		End If
		r.Close()
		' A foreign key failure goes to CheckIntegrityErrorsEatransaction, which always throws, so
		' the duplicate key test and the Updated event are not reached.
		If cmInsert1.ForeignKeyError Then
			CheckIntegrityErrorsEatransaction()
		End If
		If cmInsert1.DupKey Then
			Throw New ConstraintException(String.Format(CultureInfo.InvariantCulture, "Duplicate key in {0}", resourceManagerTables.GetString("eaTransaction")))
		End If
        ' Updated fires only when neither error was reported, and by then the row carries its
        ' database-assigned TransactionID.
        OneaTransactionUpdated(new eaTransactionEventArgs(roweaTransaction, StatementType.Insert))
        
		EndLevelEatransaction()
	End Sub

	''' <summary>
	''' Saves a Modified row. It checks concurrency under an update lock, raises Updating, then
	''' writes all fifteen data columns, with TransactionID as the last parameter selecting the row.
	''' </summary>
	Private Sub UpdateEatransaction()
		CheckOptimisticConcurrencyEatransaction()
		AfterConfirmEatransaction ()
		Dim cmUpdate As ReadWriteCommand
		cmUpdate = connDefault.GetCommand("UPDATE [eaTransaction] SET [TransactionDate]=@TransactionDate, [TransactionLocationToID]=@TransactionLocationToID, [TransactionLocationFromID]=@TransactionLocationFromID, [TransactionComments]=@TransactionComments, [TransactionPO]=@TransactionPO, [TransactionInvoice]=@TransactionInvoice, [TransactionAssignedTo]=@TransactionAssignedTo, [TransactionCost]=@TransactionCost, [TransactionAssignedType]=@TransactionAssignedType, [TransactionIsCurrent]=@TransactionIsCurrent, [AssetID]=@AssetID, [UserID]=@UserID, [ReasonID]=@ReasonID, [TransactionTypeID]=@TransactionTypeID, [ContactID]=@ContactID  WHERE [TransactionID] = @TransactionID", False)
		If cmUpdate.IDbCommand.Parameters.Count = 0 Then
			cmUpdate.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@TransactionDate", DbType.DateTime))
			cmUpdate.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@TransactionLocationToID", DbType.Int64))
			cmUpdate.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@TransactionLocationFromID", DbType.Int64))
			cmUpdate.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@TransactionComments", DbType.String, 150))
			cmUpdate.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@TransactionPO", DbType.String, 50))
			cmUpdate.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@TransactionInvoice", DbType.String, 50))
			cmUpdate.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@TransactionAssignedTo", DbType.Int32))
			cmUpdate.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@TransactionCost", DbType.Int32))
			cmUpdate.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@TransactionAssignedType", DbType.String, 50))
			cmUpdate.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@TransactionIsCurrent", DbType.Boolean))
			cmUpdate.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@AssetID", DbType.Int64))
			cmUpdate.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@UserID", DbType.Int64))
			cmUpdate.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@ReasonID", DbType.Int64))
			cmUpdate.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@TransactionTypeID", DbType.Int64))
			cmUpdate.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@ContactID", DbType.Int64))
			' TransactionID is added last because it feeds the WHERE clause and is set at index
			' 15.
			cmUpdate.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@TransactionID", DbType.Int64))
		End If
		' Only foreign key errors are reported through flags here; this statement does not write
		' the key column.
		cmUpdate.ErrorMask = cmUpdate.ErrorMask Or ErrorMask.ForeignKeyError
		
		cmUpdate.SetParameterDateTimeObject(0, roweaTransaction("TransactionDate"))
		cmUpdate.SetParameter(1, roweaTransaction("TransactionLocationToID"))
		cmUpdate.SetParameter(2, roweaTransaction("TransactionLocationFromID"))
		cmUpdate.SetParameter(3, roweaTransaction("TransactionComments"))
		cmUpdate.SetParameter(4, roweaTransaction("TransactionPO"))
		cmUpdate.SetParameter(5, roweaTransaction("TransactionInvoice"))
		cmUpdate.SetParameter(6, roweaTransaction("TransactionAssignedTo"))
		cmUpdate.SetParameter(7, roweaTransaction("TransactionCost"))
		cmUpdate.SetParameter(8, roweaTransaction("TransactionAssignedType"))
		cmUpdate.SetParameter(9, roweaTransaction("TransactionIsCurrent"))
		cmUpdate.SetParameter(10, roweaTransaction("AssetID"))
		cmUpdate.SetParameter(11, roweaTransaction("UserID"))
		cmUpdate.SetParameter(12, roweaTransaction("ReasonID"))
		cmUpdate.SetParameter(13, roweaTransaction("TransactionTypeID"))
		cmUpdate.SetParameter(14, roweaTransaction("ContactID"))
		cmUpdate.SetParameter(15, roweaTransaction("TransactionID"))
		' ExecuteStmt returns no reader; the outcome is read from the command's flags.
		cmUpdate.ExecuteStmt()
		' A foreign key failure throws through CheckIntegrityErrorsEatransaction before the
		' Updated event is raised.
		If cmUpdate.ForeignKeyError Then
			CheckIntegrityErrorsEatransaction()
		End If
        OneaTransactionUpdated(new eaTransactionEventArgs(roweaTransaction, StatementType.Update))
        
		EndLevelEatransaction()
	End Sub

	''' <summary>
	''' Deletes the stored row by key after the concurrency check. Gx_mode is set to Delete first,
	''' so the check runs instead of being skipped as it is for inserts.
	''' </summary>
	Private Sub Delete()
		Gx_mode = StatementType.Delete 
		CheckOptimisticConcurrencyEatransaction()

		AfterConfirmEatransaction ()
		Dim cmDelete As ReadWriteCommand

		cmDelete = connDefault.GetCommand( _
                    "DELETE FROM [eaTransaction] " _
                    + " WHERE [TransactionID] = @TransactionID" _
                    , False)

		If (cmDelete.IDbCommand.Parameters.Count = 0) Then
			cmDelete.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@TransactionID", DbType.Int64))
		End If

		' A foreign key failure on delete throws the generic ForeignKeyNotFoundException directly,
		' without probing the parent tables.
		cmDelete.ErrorMask = cmDelete.ErrorMask Or ErrorMask.ForeignKeyError

		cmDelete.SetParameter(0, roweaTransaction("TransactionID"))
		cmDelete.ExecuteStmt()
		If cmDelete.ForeignKeyError Then
			Throw New ForeignKeyNotFoundException(resourceManager.GetString("refinterror"))
		End If
		OneaTransactionUpdated(new eaTransactionEventArgs(roweaTransaction, StatementType.Delete))
        
		' Called on the copy made in ReadRowEatransaction, not on the row held by the table.
		roweaTransaction.Delete()
		sMode39 = Gx_mode 
		Gx_mode = StatementType.Delete 
		EndLevelEatransaction()
		Gx_mode = sMode39

	End Sub

	Private Sub EndLevelEatransaction()
		IsModified = 0
	End Sub

	''' <summary>
	''' Builds and opens the key query for FillByTransactionID. With maxRows &gt;= 0 and startRow 0
	''' it uses TOP, a positive startRow wraps the query in ROW_NUMBER paging, and a negative
	''' maxRows reads every match. The reader is left open for LoadDataEatransaction.
	''' </summary>
	Private Sub ScanByTransactionID(ByVal startRow As Integer, ByVal maxRows As Integer)
        m_WhereString = " WHERE TM1.[TransactionID] = @TransactionID"
        If maxRows >= 0 Then
        If startRow = 0 Then
            scmdbuf = "SELECT TOP " + maxRows.ToString() + "  " + m_SelectString39 + "  FROM [eaTransaction] TM1 WITH (NOLOCK)" + m_WhereString + " ORDER BY TM1.[TransactionID]"
        Else
            ' Row numbers start at 1, so skipping startRow rows means keeping rows startRow+1 to
            ' startRow+maxRows: startRow 40 with maxRows 20 keeps rows 41 to 60.
            scmdbuf = " SELECT * FROM ( SELECT  " + m_SelectString39 + ", ROW_NUMBER() OVER  (  ORDER BY TM1.[TransactionID] ) AS DK_PAGENUM   FROM [eaTransaction] TM1 WITH (NOLOCK) " + m_WhereString + " ) AS DK_PAGE WHERE DK_PAGENUM BETWEEN " + (startRow + 1).ToString() + " AND " + (startRow + maxRows).ToString()
        End If
        Else
        scmdbuf = "SELECT " + m_SelectString39 + " FROM [eaTransaction] TM1 WITH (NOLOCK)" + m_WhereString + " ORDER BY TM1.[TransactionID] "
        End If
        cmeaTransactionSelect9 = connDefault.GetCommand(scmdbuf, False)
        
        If (cmeaTransactionSelect9.IDbCommand.Parameters.Count = 0) Then
            cmeaTransactionSelect9.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@TransactionID", DbType.Int64))
        End If
        ' The filter value comes from the working row that the caller seeded.
        cmeaTransactionSelect9.SetParameter(0, roweaTransaction("TransactionID"))
        eaTransactionSelect9 = cmeaTransactionSelect9.FetchData()
        ' Reset so that ScanLoadEatransaction alone decides whether a first record exists.
        RcdFound39 = 0
        ScanLoadEatransaction()
        ' Copies the rows into the table, stopping after maxRows, and closes the reader.
        LoadDataEatransaction(maxRows)
	End Sub

	''' <summary>
	''' Same query shapes as ScanByTransactionID, filtered on ContactID, which is read from the
	''' seeded working row.
	''' </summary>
	Private Sub ScanByContactID(ByVal startRow As Integer, ByVal maxRows As Integer)
        m_WhereString = " WHERE TM1.[ContactID] = @ContactID"
        If maxRows >= 0 Then
        If startRow = 0 Then
            scmdbuf = "SELECT TOP " + maxRows.ToString() + "  " + m_SelectString39 + "  FROM [eaTransaction] TM1 WITH (NOLOCK)" + m_WhereString + " ORDER BY TM1.[TransactionID]"
        Else
            scmdbuf = " SELECT * FROM ( SELECT  " + m_SelectString39 + ", ROW_NUMBER() OVER  (  ORDER BY TM1.[TransactionID] ) AS DK_PAGENUM   FROM [eaTransaction] TM1 WITH (NOLOCK) " + m_WhereString + " ) AS DK_PAGE WHERE DK_PAGENUM BETWEEN " + (startRow + 1).ToString() + " AND " + (startRow + maxRows).ToString()
        End If
        Else
        scmdbuf = "SELECT " + m_SelectString39 + " FROM [eaTransaction] TM1 WITH (NOLOCK)" + m_WhereString + " ORDER BY TM1.[TransactionID] "
        End If
        cmeaTransactionSelect9 = connDefault.GetCommand(scmdbuf, False)
        
        If (cmeaTransactionSelect9.IDbCommand.Parameters.Count = 0) Then
            cmeaTransactionSelect9.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@ContactID", DbType.Int64))
        End If
        cmeaTransactionSelect9.SetParameter(0, roweaTransaction("ContactID"))
        eaTransactionSelect9 = cmeaTransactionSelect9.FetchData()
        RcdFound39 = 0
        ScanLoadEatransaction()
        LoadDataEatransaction(maxRows)
	End Sub

	''' <summary>
	''' Same query shapes as ScanByTransactionID, filtered on AssetID.
	''' </summary>
	Private Sub ScanByAssetID(ByVal startRow As Integer, ByVal maxRows As Integer)
        m_WhereString = " WHERE TM1.[AssetID] = @AssetID"
        If maxRows >= 0 Then
        If startRow = 0 Then
            scmdbuf = "SELECT TOP " + maxRows.ToString() + "  " + m_SelectString39 + "  FROM [eaTransaction] TM1 WITH (NOLOCK)" + m_WhereString + " ORDER BY TM1.[TransactionID]"
        Else
            scmdbuf = " SELECT * FROM ( SELECT  " + m_SelectString39 + ", ROW_NUMBER() OVER  (  ORDER BY TM1.[TransactionID] ) AS DK_PAGENUM   FROM [eaTransaction] TM1 WITH (NOLOCK) " + m_WhereString + " ) AS DK_PAGE WHERE DK_PAGENUM BETWEEN " + (startRow + 1).ToString() + " AND " + (startRow + maxRows).ToString()
        End If
        Else
        scmdbuf = "SELECT " + m_SelectString39 + " FROM [eaTransaction] TM1 WITH (NOLOCK)" + m_WhereString + " ORDER BY TM1.[TransactionID] "
        End If
        cmeaTransactionSelect9 = connDefault.GetCommand(scmdbuf, False)
        
        If (cmeaTransactionSelect9.IDbCommand.Parameters.Count = 0) Then
            cmeaTransactionSelect9.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@AssetID", DbType.Int64))
        End If
        cmeaTransactionSelect9.SetParameter(0, roweaTransaction("AssetID"))
        eaTransactionSelect9 = cmeaTransactionSelect9.FetchData()
        RcdFound39 = 0
        ScanLoadEatransaction()
        LoadDataEatransaction(maxRows)
	End Sub

	''' <summary>
	''' Same query shapes as ScanByTransactionID, filtered on TransactionTypeID.
	''' </summary>
	Private Sub ScanByTransactionTypeID(ByVal startRow As Integer, ByVal maxRows As Integer)
        m_WhereString = " WHERE TM1.[TransactionTypeID] = @TransactionTypeID"
        If maxRows >= 0 Then
        If startRow = 0 Then
            scmdbuf = "SELECT TOP " + maxRows.ToString() + "  " + m_SelectString39 + "  FROM [eaTransaction] TM1 WITH (NOLOCK)" + m_WhereString + " ORDER BY TM1.[TransactionID]"
        Else
            scmdbuf = " SELECT * FROM ( SELECT  " + m_SelectString39 + ", ROW_NUMBER() OVER  (  ORDER BY TM1.[TransactionID] ) AS DK_PAGENUM   FROM [eaTransaction] TM1 WITH (NOLOCK) " + m_WhereString + " ) AS DK_PAGE WHERE DK_PAGENUM BETWEEN " + (startRow + 1).ToString() + " AND " + (startRow + maxRows).ToString()
        End If
        Else
        scmdbuf = "SELECT " + m_SelectString39 + " FROM [eaTransaction] TM1 WITH (NOLOCK)" + m_WhereString + " ORDER BY TM1.[TransactionID] "
        End If
        cmeaTransactionSelect9 = connDefault.GetCommand(scmdbuf, False)
        
        If (cmeaTransactionSelect9.IDbCommand.Parameters.Count = 0) Then
            cmeaTransactionSelect9.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@TransactionTypeID", DbType.Int64))
        End If
        cmeaTransactionSelect9.SetParameter(0, roweaTransaction("TransactionTypeID"))
        eaTransactionSelect9 = cmeaTransactionSelect9.FetchData()
        RcdFound39 = 0
        ScanLoadEatransaction()
        LoadDataEatransaction(maxRows)
	End Sub

	''' <summary>
	''' Same query shapes as ScanByTransactionID, filtered on ReasonID.
	''' </summary>
	Private Sub ScanByReasonID(ByVal startRow As Integer, ByVal maxRows As Integer)
        m_WhereString = " WHERE TM1.[ReasonID] = @ReasonID"
        If maxRows >= 0 Then
        If startRow = 0 Then
            scmdbuf = "SELECT TOP " + maxRows.ToString() + "  " + m_SelectString39 + "  FROM [eaTransaction] TM1 WITH (NOLOCK)" + m_WhereString + " ORDER BY TM1.[TransactionID]"
        Else
            scmdbuf = " SELECT * FROM ( SELECT  " + m_SelectString39 + ", ROW_NUMBER() OVER  (  ORDER BY TM1.[TransactionID] ) AS DK_PAGENUM   FROM [eaTransaction] TM1 WITH (NOLOCK) " + m_WhereString + " ) AS DK_PAGE WHERE DK_PAGENUM BETWEEN " + (startRow + 1).ToString() + " AND " + (startRow + maxRows).ToString()
        End If
        Else
        scmdbuf = "SELECT " + m_SelectString39 + " FROM [eaTransaction] TM1 WITH (NOLOCK)" + m_WhereString + " ORDER BY TM1.[TransactionID] "
        End If
        cmeaTransactionSelect9 = connDefault.GetCommand(scmdbuf, False)
        
        If (cmeaTransactionSelect9.IDbCommand.Parameters.Count = 0) Then
            cmeaTransactionSelect9.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@ReasonID", DbType.Int64))
        End If
        cmeaTransactionSelect9.SetParameter(0, roweaTransaction("ReasonID"))
        eaTransactionSelect9 = cmeaTransactionSelect9.FetchData()
        RcdFound39 = 0
        ScanLoadEatransaction()
        LoadDataEatransaction(maxRows)
	End Sub

    ''' <summary>
    ''' Same query shapes as ScanByTransactionID, filtered on UserID.
    ''' </summary>
    Private Sub ScanByUserID(ByVal startRow As Integer, ByVal maxRows As Integer)
        m_WhereString = " WHERE TM1.[UserID] = @UserID"
        If maxRows >= 0 Then
        If startRow = 0 Then
            scmdbuf = "SELECT TOP " + maxRows.ToString() + "  " + m_SelectString39 + "  FROM [eaTransaction] TM1 WITH (NOLOCK)" + m_WhereString + " ORDER BY TM1.[TransactionID]"
        Else
            scmdbuf = " SELECT * FROM ( SELECT  " + m_SelectString39 + ", ROW_NUMBER() OVER  (  ORDER BY TM1.[TransactionID] ) AS DK_PAGENUM   FROM [eaTransaction] TM1 WITH (NOLOCK) " + m_WhereString + " ) AS DK_PAGE WHERE DK_PAGENUM BETWEEN " + (startRow + 1).ToString() + " AND " + (startRow + maxRows).ToString()
        End If
        Else
        scmdbuf = "SELECT " + m_SelectString39 + " FROM [eaTransaction] TM1 WITH (NOLOCK)" + m_WhereString + " ORDER BY TM1.[TransactionID] "
        End If
        cmeaTransactionSelect9 = connDefault.GetCommand(scmdbuf, False)
        
        If (cmeaTransactionSelect9.IDbCommand.Parameters.Count = 0) Then
            cmeaTransactionSelect9.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@UserID", DbType.Int64))
        End If
        cmeaTransactionSelect9.SetParameter(0, roweaTransaction("UserID"))
        eaTransactionSelect9 = cmeaTransactionSelect9.FetchData()
        RcdFound39 = 0
        ScanLoadEatransaction()
        LoadDataEatransaction(maxRows)
    End Sub

	''' <summary>
	''' Scans the whole table with no WHERE clause; Fill and FillPage reach it through
	''' LoadChildEatransaction. No parameter is added because the query has none.
	''' </summary>
	Private Sub ScanStartEatransaction(ByVal startRow As Integer, ByVal maxRows As Integer)

        ' Empty, so the shared templates build an unfiltered query; the other Scan methods put
        ' their WHERE clause here.
        m_WhereString = ""
        If maxRows >= 0 Then
            If startRow = 0 Then
                scmdbuf = "SELECT TOP " + maxRows.ToString() + "  " + m_SelectString39 + "  FROM [eaTransaction] TM1 WITH (NOLOCK)" + m_WhereString + " ORDER BY TM1.[TransactionID]"
            Else
                scmdbuf = " SELECT * FROM ( SELECT  " + m_SelectString39 + ", ROW_NUMBER() OVER  (  ORDER BY TM1.[TransactionID] ) AS DK_PAGENUM   FROM [eaTransaction] TM1 WITH (NOLOCK) " + m_WhereString + " ) AS DK_PAGE WHERE DK_PAGENUM BETWEEN " + (startRow + 1).ToString() + " AND " + (startRow + maxRows).ToString()
            End If
        Else
            scmdbuf = "SELECT " + m_SelectString39 + " FROM [eaTransaction] TM1 WITH (NOLOCK)" + m_WhereString + " ORDER BY TM1.[TransactionID] "
        End If
        cmeaTransactionSelect9 = connDefault.GetCommand(scmdbuf, False)
        
        eaTransactionSelect9 = cmeaTransactionSelect9.FetchData()
        RcdFound39 = 0
        ScanLoadEatransaction()
        LoadDataEatransaction(maxRows)

	End Sub

	''' <summary>
	''' Advances the open reader by one record and reloads the working row. RcdFound39 is reset
	''' first, so it stays 0 when Read returns False.
	''' </summary>
	Private Sub ScanNextEatransaction()
        cmeaTransactionSelect9.HasMoreRows = eaTransactionSelect9.Read()
		RcdFound39 = 0
		ScanLoadEatransaction()
	End Sub

	''' <summary>
	''' Copies the current reader record into the working row by ordinal, in the column order of
	''' m_SelectString39. When the reader has no current record, nothing is copied and RcdFound39
	''' keeps its value.
	''' </summary>
	Private Sub ScanLoadEatransaction()
		Gx_mode = StatementType.Select 
		If cmeaTransactionSelect9.HasMoreRows Then
			RcdFound39 = 1
			roweaTransaction("TransactionID") = dsDefault.Db.GetInt64(eaTransactionSelect9, 0)
			roweaTransaction("TransactionDate") = dsDefault.Db.GetDateTime(eaTransactionSelect9, 1)
			roweaTransaction("TransactionLocationToID") = dsDefault.Db.GetInt64(eaTransactionSelect9, 2)
			roweaTransaction("TransactionLocationFromID") = dsDefault.Db.GetInt64(eaTransactionSelect9, 3)
			roweaTransaction("TransactionComments") = dsDefault.Db.GetString(eaTransactionSelect9, 4)
			roweaTransaction("TransactionPO") = dsDefault.Db.GetString(eaTransactionSelect9, 5)
			roweaTransaction("TransactionInvoice") = dsDefault.Db.GetString(eaTransactionSelect9, 6)
			roweaTransaction("TransactionAssignedTo") = dsDefault.Db.GetInt32(eaTransactionSelect9, 7)
			roweaTransaction("TransactionCost") = dsDefault.Db.GetInt32(eaTransactionSelect9, 8)
			roweaTransaction("TransactionAssignedType") = dsDefault.Db.GetString(eaTransactionSelect9, 9)
			roweaTransaction("TransactionIsCurrent") = dsDefault.Db.GetBoolean(eaTransactionSelect9, 10)
			roweaTransaction("AssetID") = dsDefault.Db.GetInt64(eaTransactionSelect9, 11)
			roweaTransaction("UserID") = dsDefault.Db.GetInt64(eaTransactionSelect9, 12)
			roweaTransaction("ReasonID") = dsDefault.Db.GetInt64(eaTransactionSelect9, 13)
			roweaTransaction("TransactionTypeID") = dsDefault.Db.GetInt64(eaTransactionSelect9, 14)
			roweaTransaction("ContactID") = dsDefault.Db.GetInt64(eaTransactionSelect9, 15)
		End If
	End Sub

	Private Sub ScanEndEatransaction()
		eaTransactionSelect9.Close()
	End Sub

	''' <summary>
	''' Raises the Updating event with the mode of the pending statement; Delete sets Gx_mode to
	''' Delete before calling this.
	''' </summary>
	Private Sub AfterConfirmEatransaction()
		OneaTransactionUpdating(new eaTransactionEventArgs(roweaTransaction, Gx_mode))
	End Sub
	
	''' <summary>
	''' The new row stays detached until AddRowEatransaction adds it, so the row created after the
	''' last record is never added to the table.
	''' </summary>
	Private Sub CreateNewRowEatransaction()
		Me.roweaTransaction = eaTransactionSet.eaTransaction.NeweaTransactionRow() 
	End Sub
	
	''' <summary>
	''' Loads the unfiltered scan into the table between BeginLoadData and EndLoadData, which
	''' suspend notifications, index maintenance and constraint checks during the load. EndLoadData
	''' can throw a ConstraintException if the loaded rows break a constraint.
	''' </summary>
	Private Sub LoadChildEatransaction(ByVal startRow As Integer, ByVal maxRows As Integer)
		CreateNewRowEatransaction()
		Dim originalEnforce As Boolean
		' The saved EnforceConstraints value is written back after the load.
		originalEnforce = eaTransactionSet.EnforceConstraints
		eaTransactionSet.eaTransaction.BeginLoadData()
		ScanStartEatransaction(startRow, maxRows)
		eaTransactionSet.eaTransaction.EndLoadData()
		eaTransactionSet.EnforceConstraints = originalEnforce
	End Sub
	
	''' <summary>
	''' Moves records from the open reader into the table: each pass adds the filled working row,
	''' creates a fresh one and reads the next record. The loop ends when the reader is exhausted or
	''' rowCount reaches maxRows; with maxRows -1 only exhaustion ends it. The reader is then
	''' closed, and the working row points at the last row in the table.
	''' </summary>
	Private Sub LoadDataEatransaction(ByVal maxRows As Integer)
		Dim rowCount As Integer
		rowCount = 0
		If RcdFound39 <> 0 Then
			' Copies the record that the Scan method already loaded again; the values are the
			' same.
			ScanLoadEatransaction()
			' Example: maxRows 2 with five matching records adds two rows. After the second add
			' the third record is read into a fresh detached row, rowCount equals 2, and the loop
			' exits without adding it.
			Do While Not (RcdFound39 = 0) AndAlso Not (rowCount = maxRows) 
                rowCount += 1
				LoadRowEatransaction()
				CreateNewRowEatransaction()
				ScanNextEatransaction()
			Loop
		End If
		' Keeps RcdFound39 at 1 when rows were loaded, even though the final read cleared it.
		If rowCount > 0 Then
			RcdFound39 = 1
		End If
		ScanEndEatransaction()
		' Points the working row back at a row inside the table instead of the spare detached row;
		' if no row was loaded, it stays on the detached row.
		If eaTransactionSet.eaTransaction.Count > 0 Then
			Me.roweaTransaction = eaTransactionSet.eaTransaction.Item(eaTransactionSet.eaTransaction.Count - 1)
		End If
	End Sub 

	''' <summary>
	''' Wraps ScanByTransactionID in the same load-mode bracket as LoadChildEatransaction, but keeps
	''' the working row the caller seeded because it holds the key filter.
	''' </summary>
	Private Sub LoadByTransactionID ( ByVal startRow As Integer, ByVal maxRows As Integer)
		Dim originalEnforce As Boolean
		originalEnforce = eaTransactionSet.EnforceConstraints
		eaTransactionSet.eaTransaction.BeginLoadData()
		ScanByTransactionID (startRow, maxRows)
		eaTransactionSet.eaTransaction.EndLoadData()
		eaTransactionSet.EnforceConstraints = originalEnforce
		If eaTransactionSet.eaTransaction.Count > 0 Then
			Me.roweaTransaction = eaTransactionSet.eaTransaction.Item(eaTransactionSet.eaTransaction.Count - 1)
		End If
	End Sub

	''' <summary>
	''' Same bracket around ScanByContactID; the working row must already hold the ContactID.
	''' </summary>
	Private Sub LoadByContactID ( ByVal startRow As Integer, ByVal maxRows As Integer)
		Dim originalEnforce As Boolean
		originalEnforce = eaTransactionSet.EnforceConstraints
		eaTransactionSet.eaTransaction.BeginLoadData()
		ScanByContactID (startRow, maxRows)
		eaTransactionSet.eaTransaction.EndLoadData()
		eaTransactionSet.EnforceConstraints = originalEnforce
		If eaTransactionSet.eaTransaction.Count > 0 Then
			Me.roweaTransaction = eaTransactionSet.eaTransaction.Item(eaTransactionSet.eaTransaction.Count - 1)
		End If
	End Sub

	''' <summary>
	''' Same bracket around ScanByAssetID; the working row must already hold the AssetID.
	''' </summary>
	Private Sub LoadByAssetID ( ByVal startRow As Integer, ByVal maxRows As Integer)
		Dim originalEnforce As Boolean
		originalEnforce = eaTransactionSet.EnforceConstraints
		eaTransactionSet.eaTransaction.BeginLoadData()
		ScanByAssetID (startRow, maxRows)
		eaTransactionSet.eaTransaction.EndLoadData()
		eaTransactionSet.EnforceConstraints = originalEnforce
		If eaTransactionSet.eaTransaction.Count > 0 Then
			Me.roweaTransaction = eaTransactionSet.eaTransaction.Item(eaTransactionSet.eaTransaction.Count - 1)
		End If
	End Sub

	''' <summary>
	''' Same bracket around ScanByTransactionTypeID; the working row must already hold the
	''' TransactionTypeID.
	''' </summary>
	Private Sub LoadByTransactionTypeID ( ByVal startRow As Integer, ByVal maxRows As Integer)
		Dim originalEnforce As Boolean
		originalEnforce = eaTransactionSet.EnforceConstraints
		eaTransactionSet.eaTransaction.BeginLoadData()
		ScanByTransactionTypeID (startRow, maxRows)
		eaTransactionSet.eaTransaction.EndLoadData()
		eaTransactionSet.EnforceConstraints = originalEnforce
		If eaTransactionSet.eaTransaction.Count > 0 Then
			Me.roweaTransaction = eaTransactionSet.eaTransaction.Item(eaTransactionSet.eaTransaction.Count - 1)
		End If
	End Sub

	''' <summary>
	''' Same bracket around ScanByReasonID; the working row must already hold the ReasonID.
	''' </summary>
	Private Sub LoadByReasonID ( ByVal startRow As Integer, ByVal maxRows As Integer)
		Dim originalEnforce As Boolean
		originalEnforce = eaTransactionSet.EnforceConstraints
		eaTransactionSet.eaTransaction.BeginLoadData()
		ScanByReasonID (startRow, maxRows)
		eaTransactionSet.eaTransaction.EndLoadData()
		eaTransactionSet.EnforceConstraints = originalEnforce
		If eaTransactionSet.eaTransaction.Count > 0 Then
			Me.roweaTransaction = eaTransactionSet.eaTransaction.Item(eaTransactionSet.eaTransaction.Count - 1)
		End If
	End Sub

	''' <summary>
	''' Same bracket around ScanByUserID; the working row must already hold the UserID.
	''' </summary>
	Private Sub LoadByUserID ( ByVal startRow As Integer, ByVal maxRows As Integer)
        Dim originalEnforce As Boolean
        originalEnforce = eaTransactionSet.EnforceConstraints
        eaTransactionSet.eaTransaction.BeginLoadData()
        ScanByUserID(startRow, maxRows)
        eaTransactionSet.eaTransaction.EndLoadData()
        eaTransactionSet.EnforceConstraints = originalEnforce
        If eaTransactionSet.eaTransaction.Count > 0 Then
            Me.roweaTransaction = eaTransactionSet.eaTransaction.Item(eaTransactionSet.eaTransaction.Count - 1)
        End If
    End Sub

	''' <summary>
	''' Adds the row to the table whose NeweaTransactionRow created it.
	''' </summary>
	Private Sub AddRowEatransaction()
		eaTransactionSet.eaTransaction.AddeaTransactionRow(roweaTransaction)
    End Sub

	''' <summary>
	''' Raises eaTransactionUpdated with this adapter as sender.
	''' </summary>
	Private Sub OneaTransactionUpdated(ByVal e As eaTransactionEventArgs)
		RaiseEvent eaTransactionUpdated(Me, e)
	End Sub

	''' <summary>
	''' Raises eaTransactionUpdating with this adapter as sender.
	''' </summary>
	Private Sub OneaTransactionUpdating(ByVal e As eaTransactionEventArgs)
		RaiseEvent eaTransactionUpdating(Me, e)
	End Sub
    

	''' <summary>
	''' Values of the row as loaded, or its current values for a new row, captured by
	''' ReadRowEatransaction. They are typed as Object so that DBNull and boxed values compare
	''' through Equals and the String and DateTime helpers.
	''' </summary>
	Private m__TransactionDateOriginal As Object
	Private m__TransactionLocationToIDOriginal As Object
	Private m__TransactionLocationFromIDOriginal As Object
	Private m__TransactionCommentsOriginal As Object
	Private m__TransactionPOOriginal As Object
	Private m__TransactionInvoiceOriginal As Object
	Private m__TransactionAssignedToOriginal As Object
	Private m__TransactionCostOriginal As Object
	Private m__TransactionAssignedTypeOriginal As Object
	Private m__TransactionIsCurrentOriginal As Object
	Private m__AssetIDOriginal As Object
	Private m__UserIDOriginal As Object
	Private m__ReasonIDOriginal As Object
	Private m__TransactionTypeIDOriginal As Object
	Private m__ContactIDOriginal As Object
	

	' ****************************************************************************
	' ***************************** Exception classes ****************************
	' ****************************************************************************

	<SerializableAttribute()> _
    Public Class eaTransactionNotFoundException
        Inherits DataNotFoundException
	
		''' <summary>
		''' Thrown by Fill(dataSet, transactionID) when no row has the key. Every constructor passes
		''' straight to DataNotFoundException, including the protected serialization constructor
		''' used when the exception is deserialized.
		''' </summary>
		Public Sub New()
            MyBase.New()
        End Sub
	
		Public Sub New(ByVal message As String)
            MyBase.New(message)
        End Sub        
	
		Public Sub New(ByVal message As String, ByVal inner As System.Exception)
            MyBase.New(message, inner)
        End Sub

		Protected Sub New(ByVal info As System.Runtime.Serialization.SerializationInfo, ByVal context As System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
		End Sub
	End Class    

	<SerializableAttribute()> _
	Public Class eaTransactionTypesForeignKeyNotFoundException 
        Inherits Deklarit.ForeignKeyNotFoundException

		''' <summary>
		''' Thrown by CheckIntegrityErrorsEatransaction when TransactionTypeID has no matching row
		''' in eaTransactionTypes; this parameterless constructor calls the base parameterless
		''' constructor implicitly.
		''' </summary>
		Public Sub New()
		End Sub

		Public Sub New(ByVal message As String)
            MyBase.New(message)
		End Sub

        Public Sub New(ByVal message As String, ByVal inner As System.Exception)
            MyBase.New(message, inner)
		End Sub        
        
		Protected Sub New(ByVal info As System.Runtime.Serialization.SerializationInfo, ByVal context As System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
		End Sub
	End Class

	<SerializableAttribute()> _
	Public Class eaAssetForeignKeyNotFoundException 
        Inherits Deklarit.ForeignKeyNotFoundException

		''' <summary>
		''' Thrown when AssetID has no matching eaAsset row.
		''' </summary>
		Public Sub New()
		End Sub

		Public Sub New(ByVal message As String)
            MyBase.New(message)
		End Sub

		Public Sub New(ByVal message As String, ByVal inner As System.Exception )
            MyBase.New(message, inner)
		End Sub

		Protected Sub New(ByVal info As System.Runtime.Serialization.SerializationInfo, ByVal context As System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
		End Sub
	End Class

	<SerializableAttribute()> _
	Public Class xUsersForeignKeyNotFoundException
        Inherits Deklarit.ForeignKeyNotFoundException

		''' <summary>
		''' Thrown when UserID has no matching xUsers row.
		''' </summary>
		Public Sub New()
            MyBase.New()
        End Sub

		Public Sub New(ByVal message As String)
            MyBase.New(message)
		End Sub

		Public Sub New(ByVal message As String, ByVal inner As System.Exception)
            MyBase.New(message, inner)
		End Sub

		Protected Sub New(ByVal info As System.Runtime.Serialization.SerializationInfo, ByVal context As System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
		End Sub
	End Class

	<SerializableAttribute()> _
	Public Class eaReasonForeignKeyNotFoundException 
        Inherits Deklarit.ForeignKeyNotFoundException

		''' <summary>
		''' Thrown when ReasonID has no matching eaReason row.
		''' </summary>
		Public Sub New()
            MyBase.New()
        End Sub

        Public Sub New(ByVal message As String)
            MyBase.New(message)
        End Sub

		Public Sub New(ByVal message As String, ByVal inner As System.Exception)
            MyBase.New(message, inner)
		End Sub

		Protected Sub New(ByVal info As System.Runtime.Serialization.SerializationInfo, ByVal context As System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
		End Sub
	End Class

	<SerializableAttribute()> _
	Public Class xContactsForeignKeyNotFoundException 
        Inherits Deklarit.ForeignKeyNotFoundException

		''' <summary>
		''' Thrown when ContactID has no matching xContacts row.
		''' </summary>
		Public Sub New()
            MyBase.New()
        End Sub

		Public Sub New(ByVal message As String)
            MyBase.New(message)
		End Sub

		Public Sub New(ByVal message As String, ByVal inner As System.Exception )
            MyBase.New(message, inner)
		End Sub

		Protected Sub New(ByVal info As System.Runtime.Serialization.SerializationInfo, ByVal context As System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
		End Sub
	End Class
    
	<SerializableAttribute()> _
	Public Class ForeignKeyNotFoundException
		Inherits Deklarit.ForeignKeyNotFoundException

		''' <summary>
		''' Thrown when a delete hits a foreign key error, or when all five parent lookups succeed.
		''' Catching Deklarit.ForeignKeyNotFoundException catches this class and the five specific
		''' variants, which derive from that base rather than from this class.
		''' </summary>
		Public Sub New()
		End Sub

		Public Sub New(ByVal message As String)
            MyBase.New(message)
		End Sub

		Public Sub New(ByVal message As String, ByVal inner As System.Exception )
            MyBase.New(message, inner)
		End Sub

		Protected Sub New(ByVal info As System.Runtime.Serialization.SerializationInfo, ByVal context As System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
		End Sub
	End Class
    
	<SerializableAttribute()> _
	Public Class eaTransactionDataLockedException
		Inherits DataLockedException
		
		''' <summary>
		''' Thrown when the UPDLOCK read in the concurrency check reports the row as locked.
		''' </summary>
		Public Sub New()
            MyBase.New()
		End Sub
        
		Public Sub New(ByVal message As String)
            MyBase.New(message)
        End Sub        
        
		Public Sub New(ByVal message As String, ByVal inner As System.Exception)
            MyBase.New(message, inner)
		End Sub        
        
		Protected Sub New(ByVal info As System.Runtime.Serialization.SerializationInfo, ByVal context As System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
		End Sub
	End Class

	<SerializableAttribute()> _
	Public Class eaTransactionDataChangedException
		Inherits DataChangedException

		''' <summary>
		''' Thrown when the stored row differs from the captured original values or no longer
		''' exists.
		''' </summary>
		Public Sub New()
            MyBase.New()
        End Sub

		Public Sub New(ByVal message As String)
            MyBase.New(message)
        End Sub

		Public Sub New(ByVal message As String, ByVal inner As System.Exception )
            MyBase.New(message, inner)
		End Sub

		Protected Sub New(ByVal info As System.Runtime.Serialization.SerializationInfo, ByVal context As System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
		End Sub
	End Class

	''' <summary>
	''' Disposes the DataStore created by InitializeMembers. The public data methods call it from a
	''' Finally block, or directly in Update's null-argument branch.
	''' </summary>
	Protected Sub Cleanup()
		dsDefault.Dispose()
	End Sub
	
	''' <summary>
	''' Resets per-call state: the resource managers, flags and saved originals are set afresh so
	''' nothing carries over from a previous call. A Transaction already set on the adapter is kept;
	''' otherwise the value in the thread's named data slot, possibly Nothing, is used.
	''' </summary>
	Private Sub Initialize()
		resourceManager = Deklarit.Utils.ResourceManager.Instance
        ' Table display names come from the Tables resource in this assembly.
        resourceManagerTables = New System.Resources.ResourceManager("Tables", GetExecutingAssembly())
        RcdFound39 = 0
		scmdbuf = ""
        recordCount = 0

		_Gxremove = false

		' Placeholders only; ReadRowEatransaction overwrites each of them before the concurrency
		' check reads them.
		m__TransactionDateOriginal = new Object()
		m__TransactionLocationToIDOriginal = new Object()
		m__TransactionLocationFromIDOriginal = new Object()
		m__TransactionCommentsOriginal = new Object()
		m__TransactionPOOriginal = new Object()
		m__TransactionInvoiceOriginal = new Object()
		m__TransactionAssignedToOriginal = new Object()
		m__TransactionCostOriginal = new Object()
		m__TransactionAssignedTypeOriginal = new Object()
		m__TransactionIsCurrentOriginal = new Object()
		m__AssetIDOriginal = new Object()
		m__UserIDOriginal = new Object()
		m__ReasonIDOriginal = new Object()
		m__TransactionTypeIDOriginal = new Object()
		m__ContactIDOriginal = new Object()
		_Condition = false
		IsModified = 0

        m_WhereString = "" 

 		If Transaction Is Nothing Then
			Transaction = CType(Thread.GetData(Thread.GetNamedDataSlot(DeklaritTransaction.TransactionSlotName)), IDbTransaction)
		End If
	End Sub

	''' <summary>
	''' Event data for eaTransactionUpdating and eaTransactionUpdated: the row being saved and
	''' whether it is an insert, update or delete.
	''' </summary>
	Public Class eaTransactionEventArgs 
		Inherits EventArgs
		Private m_statementType As StatementType
		Private m_dataRow As eaTransactionDataSet.eaTransactionRow
        
		Public Sub New (ByVal row As eaTransactionDataSet.eaTransactionRow, ByVal statementType As StatementType)
			m_dataRow = row
			m_statementType = statementType
		End Sub       
        
		Public ReadOnly Property StatementType As StatementType
			Get 
				Return m_statementType
			End Get
		End Property        
        
		''' <summary>
		''' Settable, but the adapter does not read this property back after raising an event, so
		''' replacing the row here changes nothing that is saved. Changing the row's column values
		''' in an Updating handler does affect the statement, because the same row object is then
		''' written.
		''' </summary>
		Public Property Row As eaTransactionDataSet.eaTransactionRow
			Get
				Return m_dataRow
			End Get
			Set
				m_dataRow = value
			End Set
		End Property
	End Class			

	''' <summary>
	''' Signature shared by both events; sender is the adapter instance.
	''' </summary>
	Public Delegate Sub eaTransactionUpdateEventHandler(ByVal sender As Object, ByVal e As eaTransactionEventArgs)
End Class
