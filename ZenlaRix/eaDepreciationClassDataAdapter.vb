' Reads and writes rows of the eaDepreciationClass SQL Server table for a typed
' eaDepreciationClassDataSet. The Fill, FillBy, FillPage and record-count entry points each build
' a fresh DataStore and connection, run a query and release the store in Cleanup. Every loading
' path works the same way: it opens a reader, copies each record into a detached working row, adds
' that row to the table and then reads the next record. Update walks the changed rows inside one
' transaction and sends each one to the insert, update or delete routine. Each of those routines
' first checks the row against the database under an update lock, then raises the Updating event,
' runs its SQL and raises the Updated event. Both events share mutable fields on the instance, so
' one adapter serves one call at a time.
Option Strict Off
Option Explicit On

Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports System.Data.SqlTypes
Imports System.Globalization
Imports Deklarit.Data
Imports Deklarit
Imports Deklarit.Utils
Imports System.Runtime.Serialization
Imports System.ComponentModel

''' <summary>
''' Represents a data adapter for the <c>eaDepreciationClass</c> table in the database.
''' </summary>
Public Class eaDepreciationClassDataAdapter
Implements IDataAdapter
Implements IeaDepreciationClassDataAdapter
       ''' <summary>
       ''' The dataset that the current call fills or saves. Every public entry point reassigns it,
       ''' so only the latest operation's dataset is held here.
       ''' </summary>
       Private eaDepreciationClassSet As eaDepreciationClassDataSet
	Private daCurrentTransaction As IDbTransaction
	''' <summary>
	''' The working row. During loads it is a detached row that ScanLoadEadepreciationclass fills
	''' from the reader before it is added to the table. In FillBy calls it also carries the search
	''' key into the query parameter. During Update it is the row being saved.
	''' </summary>
	Private roweaDepreciationClass As eaDepreciationClassDataSet.eaDepreciationClassRow
	''' <summary>
	''' Stays Nothing until GetFillParameters creates it. After that, Fill(dataSet) looks up the
	''' single key held in its first element instead of loading the whole table.
	''' </summary>
	Private fillDataParameters() As System.Data.Common.DbParameter
	''' <summary>
	''' The column order here fixes the reader ordinals 0 to 5 that ScanLoadEadepreciationclass
	''' reads. If you reorder or add columns, change those ordinals as well.
	''' </summary>
	Private ReadOnly m_SelectString37 As String = "TM1.[DepreciationClassID], TM1.[DepreciationClassName], TM1.[DepreciationClassPercentage], TM1.[DepreciationClassYears], TM1.[DepreciationClassMonths], TM1.[DepreciationClassMethodID]"
	''' <summary>
	''' Set to 1 when the last read produced a record and to 0 otherwise.
	''' LoadDataEadepreciationclass uses it to control its loop, and FillByDepreciationClassID turns
	''' it into its Boolean result.
	''' </summary>
	Private RcdFound37 As Short
	Private IsModified As Short
	''' <summary>
	''' Holds the SQL text that the scan routines build before they pass it to GetCommand.
	''' </summary>
	Private scmdbuf As String
	Private m_WhereString As String
	''' <summary>
	''' True while the row being saved was in the Deleted state. Update uses it to choose the Delete
	''' path.
	''' </summary>
	Private _Gxremove As Boolean
	''' <summary>
	''' Created anew in InitializeMembers and disposed in Cleanup, so it lasts for exactly one
	''' public call.
	''' </summary>
	Private dsDefault As DataStore
	Private resourceManagerErrors As System.Resources.ResourceManager
	Private resourceManagerTables As System.Resources.ResourceManager
	Private connDefault As ReadWriteConnection
	''' <summary>
	''' Command and reader for the count filtered by DepreciationClassMethodID.
	''' </summary>
	Private cmeaDepreciationClassSelect1 As ReadWriteCommand
	Private eaDepreciationClassSelect1 As IDataReader
	''' <summary>
	''' Command and reader for the unfiltered count.
	''' </summary>
	Private cmeaDepreciationClassSelect2 As ReadWriteCommand
	Private eaDepreciationClassSelect2 As IDataReader
	''' <summary>
	''' The kind of statement for the current row. It goes into the Updating event arguments, and
	''' CheckOptimisticConcurrencyEadepreciationclass skips its check when the value is Insert.
	''' </summary>
	Private Gx_mode As StatementType
	''' <summary>
	''' These five fields keep the column values as they were when the row was loaded.
	''' CheckOptimisticConcurrencyEadepreciationclass compares them with the values now stored in
	''' the database.
	''' </summary>
	Private m__DepreciationClassNameOriginal As Object
	Private m__DepreciationClassPercentageOriginal As Object
	Private m__DepreciationClassYearsOriginal As Object
	Private m__DepreciationClassMonthsOriginal As Object
	Private m__DepreciationClassMethodIDOriginal As Object

	''' <summary>
	''' Raised after a row's INSERT, UPDATE or DELETE has run, while the surrounding transaction is
	''' still open.
	''' </summary>
	Public Event eaDepreciationClassUpdated As eaDepreciationClassUpdateEventHandler
	''' <summary>
	''' Raised before the SQL runs. For inserts and updates, the statement parameters are read from
	''' the row only after this event, so any column values a handler changes on e.Row are the ones
	''' written.
	''' </summary>
	Public Event eaDepreciationClassUpdating As eaDepreciationClassUpdateEventHandler

       ''' <summary>
       ''' The constructor opens no connection. Resources are created per call in InitializeMembers.
       ''' </summary>
       Sub New()
           ' Start of custom code
           ' End of custom code
       End Sub

       ''' <summary>
       ''' Runs at the start of every public operation. It resets the per-call fields and opens a
       ''' DataStore on the configured connection string. Each call to this method must be matched
       ''' by a call to Cleanup.
       ''' </summary>
       Private Sub InitializeMembers()
           eaDepreciationClassSet = New eaDepreciationClassDataSet
           Initialize()
           dsDefault = New DataStore(New SqlServer2005Handler, "System.Data.SqlClient", Configuration.ConnectionString, DeklaritTransaction.TransactionSlotName)
       End Sub

	''' <summary>
	''' When this is set, connections are obtained within this transaction. When it is Nothing,
	''' Initialize tries to take a transaction from the thread's named data slot.
	''' </summary>
	Public Property Transaction() As IDbTransaction
		Get
			Return daCurrentTransaction
		End Get
		Set(ByVal Value As IDbTransaction)
			daCurrentTransaction = Value
		End Set
	End Property

	<Obsolete("(1.0.3946) No longer in use. Reference System.Data.DataAdapter.")> _
	Public Property MissingMappingAction() As System.Data.MissingMappingAction Implements System.Data.IDataAdapter.MissingMappingAction
		Get
			' Always reports Passthrough. The setter ignores whatever value it is given.
			Return System.Data.MissingMappingAction.Passthrough
		End Get
		Set(ByVal Value As System.Data.MissingMappingAction)
			' Do nothing
		End Set
	End Property

	<Obsolete("(1.0.3946) No longer in use. Reference System.Data.DataAdapter.")> _
	Public Property MissingSchemaAction() As System.Data.MissingSchemaAction Implements System.Data.IDataAdapter.MissingSchemaAction
		Get
               ' Always reports Ignore. The setter ignores whatever value it is given.
               Return System.Data.MissingSchemaAction.Ignore
		End Get
		Set(ByVal Value As System.Data.MissingSchemaAction)
			' Do nothing
		End Set
	End Property

	<Obsolete("(1.0.3946) No longer in use. Reference System.Data.DataAdapter.")> _
	Public ReadOnly Property TableMappings() As System.Data.ITableMappingCollection Implements System.Data.IDataAdapter.TableMappings
           Get
               ' Returns a new empty collection on every call, so any mapping added to it is lost.
               Return New System.Data.Common.DataTableMappingCollection
           End Get
	End Property

	''' <summary>
	''' Does not query the database. It returns the dataset's existing tables in their current
	''' order, so a dataset with two tables gives back an array of length 2.
	''' </summary>
	Public Overridable Function FillSchema(ByVal dataSet As System.Data.DataSet, ByVal schemaType As System.Data.SchemaType) As System.Data.DataTable() Implements System.Data.IDataAdapter.FillSchema
           Dim schemaTable(dataSet.Tables.Count - 1) As DataTable
           dataSet.Tables.CopyTo(schemaTable, 0)

		Return schemaTable
	End Function

       ''' <summary>
       ''' Fills the table <c>eaDepreciationClass</c> in the dataset with the data translated from the specified data record.
       ''' </summary>
       ''' <param name="dataSet">The <c>eaDepreciationClassDataSet</c> being filled with data.</param>
       ''' <param name="dataRecord">The data record that contains the data with which the dataset is filled.</param>
       ''' <returns>0 when successful.</returns>
       ''' <exception cref="eaDepreciationClassNotFoundException">If no record is found in the data store.</exception>
       Public Overridable Function Fill(ByVal dataSet As eaDepreciationClassDataSet, ByVal dataRecord As System.Data.IDataRecord) As Integer
           ' Uses only the DepreciationClassID column of the record. The value is converted to
           ' Long, so a DBNull in that column fails the conversion.
           Return Fill(dataSet, CType(dataRecord("DepreciationClassID"), Long))
       End Function

	''' <param name="dataSet">The <c>eaDepreciationClassDataSet</c> being filled with data.</param>
	''' <param name="dataRecord">The data row that contains the data with which the dataset is filled.</param>
	''' <exception cref="eaDepreciationClassNotFoundException">If no record is found in the data store.</exception>
       Public Overridable Function Fill(ByVal dataSet As eaDepreciationClassDataSet, ByVal dataRecord As DataRow) As Integer
           Return Fill(dataSet, CType(dataRecord("DepreciationClassID"), Long))
       End Function

       ''' <summary>
       ''' Wraps FillByDepreciationClassID and turns a miss into
       ''' eaDepreciationClassNotFoundException. The message is built from the "inex" error text and
       ''' the localized table name.
       ''' </summary>
       Public Overridable Function Fill(ByVal dataSet As eaDepreciationClassDataSet, ByVal depreciationClassID As Long) As Integer Implements IeaDepreciationClassDataAdapter.Fill
           If Not FillByDepreciationClassID(dataSet, depreciationClassID) Then
               Throw New eaDepreciationClassNotFoundException(String.Format(CultureInfo.InvariantCulture, resourceManagerErrors.GetString("inex"), resourceManagerTables.GetString("eaDepreciationClass")))
           End If
           Return 0
       End Function

       ''' <summary>
       ''' Fills the table <c>eaDepreciationClass</c> in the dataset with the data that gets returned from the data store.
       ''' </summary>
       ''' <param name="dataSet">The <c>eaDepreciationClassDataSet</c> that has to be filled with data.</param>
       ''' <returns>0 if successful.</returns>
       Public Overridable Function Fill(ByVal dataSet As eaDepreciationClassDataSet) As Integer Implements IeaDepreciationClassDataAdapter.Fill
           ' If GetFillParameters has been called, the first parameter's Value must be set to
           ' something whose text parses as an Int64. The call then becomes a lookup by key that
           ' throws when the row does not exist.
           If Not fillDataParameters Is Nothing Then
               Fill(dataSet, Int64.Parse(fillDataParameters(0).Value.ToString()))
           Else
               Try
                   InitializeMembers()
                   connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)
                   Me.eaDepreciationClassSet = dataSet
                   ' A start row of 0 and a maximum of -1 mean "from the first row, no limit", so
                   ' the unbounded SELECT ordered by DepreciationClassID is used.
                   LoadChildEadepreciationclass(0, -1)
                   ' Marks the loaded rows as Unchanged so that a later Update does not treat them
                   ' as inserts.
                   dataSet.AcceptChanges()
               Finally
                   Cleanup()
               End Try
           End If
           Return 0
       End Function

	''' <param name="dataSet">The <c>eaDepreciationClassDataSet</c> that needs to be filled with data.</param>
	''' <param name="depreciationClassID"><c>eaDepreciationClass</c><c>.</c><c>DepreciationClassID</c> parameter value with which to search for data in the table.</param>
	''' <returns>True if a record was found.</returns>
	Public Overridable Function FillByDepreciationClassID(ByVal dataSet As eaDepreciationClassDataSet, ByVal depreciationClassID As Long) As Boolean Implements IeaDepreciationClassDataAdapter.FillByDepreciationClassID
		' Loads at most the matching row, because DepreciationClassID is the WHERE key. It returns
		' True only when a record was read.
		InitializeMembers()
		connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)
		Me.eaDepreciationClassSet = dataSet
		' A detached row is created only to carry the key. ScanByDepreciationClassID reads the
		' parameter value back from this row.
		roweaDepreciationClass = eaDepreciationClassSet.eaDepreciationClass.NeweaDepreciationClassRow
		roweaDepreciationClass.DepreciationClassID = depreciationClassID
		Try
			LoadByDepreciationClassID(0, -1)
			dataSet.AcceptChanges()
		Finally
			Cleanup()
		End Try
		' RcdFound37 still holds the value set by LoadDataEadepreciationclass, because Cleanup
		' does not reset it.
		If RcdFound37 = 0 Then
			Return False
		Else
			Return True
		End If
	End Function

	''' <param name="dataSet">The <c>eaDepreciationClassDataSet</c> that needs to be filled with data.</param>
	''' <param name="depreciationClassMethodID"><c>eaDepreciationClass</c><c>.</c><c>DepreciationClassMethodID</c> parameter value with which to search for data in the table.</param>
	''' <returns>0 if successful.</returns>
	Public Overridable Function FillByDepreciationClassMethodID(ByVal dataSet As eaDepreciationClassDataSet, ByVal depreciationClassMethodID As Long) As Integer Implements IeaDepreciationClassDataAdapter.FillByDepreciationClassMethodID
		' Adds every row whose DepreciationClassMethodID matches. It returns 0 even when nothing
		' matches, so callers who need to know whether rows exist should use
		' GetRecordCountByDepreciationClassMethodID.
		InitializeMembers()
		connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)
		Me.eaDepreciationClassSet = dataSet
		roweaDepreciationClass = eaDepreciationClassSet.eaDepreciationClass.NeweaDepreciationClassRow
		roweaDepreciationClass.DepreciationClassMethodID = depreciationClassMethodID
		Try
			LoadByDepreciationClassMethodID(0, -1)
			dataSet.AcceptChanges()
		Finally
			Cleanup()
		End Try
		Return 0
	End Function

	''' <param name="dataSet">The <c>eaDepreciationClassDataSet</c> that needs to be filled with data.</param>
	''' <param name="depreciationClassMethodID"><c>eaDepreciationClass</c><c>.</c><c>DepreciationClassMethodID</c> parameter value with which to search for data in the table.</param>
	''' <returns>0 if successful.</returns>
	Public Overridable Function FillPageByDepreciationClassMethodID(ByVal dataSet As eaDepreciationClassDataSet, ByVal depreciationClassMethodID As Long, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer Implements IeaDepreciationClassDataAdapter.FillPageByDepreciationClassMethodID
		' Same as FillByDepreciationClassMethodID, but limited to one page that startRow and
		' maxRows describe.
		InitializeMembers()
		connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)
		Me.eaDepreciationClassSet = dataSet
		roweaDepreciationClass = eaDepreciationClassSet.eaDepreciationClass.NeweaDepreciationClassRow
		roweaDepreciationClass.DepreciationClassMethodID = depreciationClassMethodID
		Try
			' For example, startRow 20 and maxRows 10 produce the ROW_NUMBER query for rows 21
			' through 30 in DepreciationClassID order. A startRow of 0 uses TOP 10 instead.
			LoadByDepreciationClassMethodID(startRow, maxRows)
			dataSet.AcceptChanges()
		Finally
			Cleanup()
		End Try
           Return 0
       End Function

	''' <param name="depreciationClassMethodID"><c>eaDepreciationClass</c><c>.</c><c>DepreciationClassMethodID</c> parameter value for which to get the record count.</param>
	''' <returns>The record count for the database query.</returns>
	Public Overridable Function GetRecordCountByDepreciationClassMethodID(ByVal depreciationClassMethodID As Long) As Integer Implements IeaDepreciationClassDataAdapter.GetRecordCountByDepreciationClassMethodID
		' The Finally block runs Cleanup after the count has been read and returned.
		Try
			InitializeMembers()
			Return GetInternalRecordCountByDepreciationClassMethodID(depreciationClassMethodID)
		Finally
			Cleanup()
		End Try
	End Function

	Private recordCount As Integer
	Private Function GetInternalRecordCountByDepreciationClassMethodID(ByVal depreciationClassMethodID As Long) As Integer
		connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)
		' The NOLOCK hint reads without shared locks, so rows that other transactions have not yet
		' committed can be counted.
		cmeaDepreciationClassSelect1 = connDefault.GetCommand("SELECT COUNT(*) FROM [eaDepreciationClass] WITH (NOLOCK) WHERE [DepreciationClassMethodID] = @DepreciationClassMethodID ", False)
		' GetCommand may return a command that already has its parameter, so the parameter is
		' added only when the collection is empty.
		If cmeaDepreciationClassSelect1.IDbCommand.Parameters.Count = 0 Then
			cmeaDepreciationClassSelect1.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@DepreciationClassMethodID", DbType.Int64))
		End If
		cmeaDepreciationClassSelect1.SetParameter(0, depreciationClassMethodID)
		eaDepreciationClassSelect1 = cmeaDepreciationClassSelect1.FetchData
		' COUNT(*) returns a single int value. The null check turns an absent value into 0.
		If eaDepreciationClassSelect1.IsDBNull(0) Then
			recordCount = 0
		Else
			recordCount = eaDepreciationClassSelect1.GetInt32(0)
		End If
		eaDepreciationClassSelect1.Close()
		Return recordCount
	End Function

       ''' <summary>
       ''' Fills the table <c>eaDepreciationClass</c> in the passed dataset with the data that gets returned from the data store.
       ''' </summary>
       ''' <param name="dataSet">The <c>eaDepreciationClassDataSet</c> that has to be filled with data.</param>
       ''' <returns>0 if successful.</returns>
       ''' <remarks>If the passed dataset isn't of the type <c>eaDepreciationClassDataSet</c>, a new instance is created
       ''' and then merged with the passed dataset. This can lead to data being lost when passing a dataset of a different type
       ''' or one that doesn't conform exactly to the generated dataset.</remarks>
       Public Overridable Function Fill(ByVal dataSet As System.Data.DataSet) As Integer Implements System.Data.IDataAdapter.Fill, IeaDepreciationClassDataAdapter.Fill
           ' TryCast yields Nothing for any dataset that is not the typed one, and that selects
           ' the merge path below.
           Me.eaDepreciationClassSet = TryCast(dataSet, eaDepreciationClassDataSet)
           If Not Me.eaDepreciationClassSet Is Nothing Then
               Return Fill(Me.eaDepreciationClassSet)
           Else
               Me.eaDepreciationClassSet = New eaDepreciationClassDataSet
               Fill(Me.eaDepreciationClassSet)
               ' Merge copies only what matches the target dataset's schema. The return value is 0
               ' whether or not rows were loaded.
               dataSet.Merge(Me.eaDepreciationClassSet)
               Return 0
           End If
       End Function

       ''' <summary>
       ''' Loads one page of the whole table. With a negative maxRows it loads everything from the
       ''' start, whatever startRow is.
       ''' </summary>
       Public Overridable Function FillPage(ByVal dataSet As eaDepreciationClassDataSet, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer Implements IeaDepreciationClassDataAdapter.FillPage
           InitializeMembers()
           connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)
           Me.eaDepreciationClassSet = dataSet
           Try
               ' The page boundaries are turned into SQL in ScanStartEadepreciationclass and
               ' enforced again by the row counter in LoadDataEadepreciationclass.
               LoadChildEadepreciationclass(startRow, maxRows)
               dataSet.AcceptChanges()
           Finally
               Cleanup()
           End Try
           Return 0
       End Function

       ''' <returns>The record count for the database query.</returns>
       Public Overridable Function GetRecordCount() As Integer Implements IeaDepreciationClassDataAdapter.GetRecordCount
           ' Counts every row in the table, using the same NOLOCK read as the filtered count.
           Try
               InitializeMembers()
               Return GetInternalRecordCount()
           Finally
               Cleanup()
           End Try
       End Function

       Private Function GetInternalRecordCount() As Integer
           connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)
           cmeaDepreciationClassSelect2 = connDefault.GetCommand("SELECT COUNT(*) FROM [eaDepreciationClass] WITH (NOLOCK) ", False)
           eaDepreciationClassSelect2 = cmeaDepreciationClassSelect2.FetchData
           If eaDepreciationClassSelect2.IsDBNull(0) Then
               recordCount = 0
           Else
               recordCount = eaDepreciationClassSelect2.GetInt32(0)
           End If
           eaDepreciationClassSelect2.Close()
           Return recordCount
       End Function

       ''' <summary>
       ''' Allows access to all parameters that will be used to return data.
       ''' </summary>
       ''' <returns>An array with <c>IDataParameter</c> objects.</returns>
       ''' <remarks>This method allows you to access the parameters that are used in the fill statement and modify their values.
       ''' You can, for example, assign a value to it that you retrieved from a database yourself or from a previous <c>Fill</c> 
       ''' statement.</remarks>
       Public Overridable Function GetFillParameters() As IDataParameter() Implements System.Data.IDataAdapter.GetFillParameters
           ' The parameter is created once and then reused, so a value set by the caller survives
           ' until the next Fill(dataSet) reads it.
           If fillDataParameters Is Nothing Then
               Dim factory As System.Data.Common.DbProviderFactory = System.Data.Common.DbProviderFactories.GetFactory("System.Data.SqlClient")
               Dim p1 As System.Data.Common.DbParameter = factory.CreateParameter()
               ' The name is given without an @ prefix because Fill only reads the Value of the
               ' first element.
               p1.ParameterName = "DepreciationClassID"
               p1.DbType = DbType.Int64
               fillDataParameters = New System.Data.Common.DbParameter() {p1}
           End If
           Return fillDataParameters
       End Function

       ''' <summary>
       ''' Saves every changed row of the typed table in one transaction. Any failure rolls back all
       ''' rows and leaves the dataset's row states untouched.
       ''' </summary>
       Public Overridable Function Update(ByVal dataSet As DataSet) As Integer Implements IDataAdapter.Update, IeaDepreciationClassDataAdapter.Update
           Dim roweaDepreciationClass As eaDepreciationClassDataSet.eaDepreciationClassRow

           InitializeMembers()
           ' CType throws when a dataset of another type is passed. Only Nothing reaches the
           ' ArgumentException branch below.
           Me.eaDepreciationClassSet = CType(dataSet, eaDepreciationClassDataSet)

           ' The connection is opened before the null check, which is why the Else branch must
           ' also call Cleanup.
           Me.connDefault = dsDefault.GetReadWriteConnection(Me.daCurrentTransaction)

           If Not Me.eaDepreciationClassSet Is Nothing Then
               Try

                   ' All statements for all rows share this one transaction. The UPDLOCK taken by
                   ' the concurrency check lasts until the Commit or Rollback.
                   connDefault.BeginTransaction()

                   For Each roweaDepreciationClass In Me.eaDepreciationClassSet.eaDepreciationClass
                       Me.roweaDepreciationClass = roweaDepreciationClass

                       ' Unchanged rows are skipped. Only rows whose state reports a change are
                       ' saved.
                       If Helpers.IsRowChanged(Me.roweaDepreciationClass) Then

                           ' Captures the original values and the delete flag before the statement
                           ' is chosen. The later steps rely on these fields.
                           ReadRowEadepreciationclass()

                           ' Added rows are inserted, Deleted rows are deleted, and any other
                           ' changed state, for example Modified, is sent as an update.
                           If Me.roweaDepreciationClass.RowState = DataRowState.Added Then
                               InsertEadepreciationclass()
                           ElseIf Me._Gxremove Then
                               Delete()
                           Else
                               UpdateEadepreciationclass()
                           End If
                       End If

                   Next

                   connDefault.Commit()

                   ' Runs only after the commit, so in-memory row states change only when the
                   ' database work has succeeded.
                   dataSet.AcceptChanges()

               Catch e As System.Exception
                   ' Undoes every row already written in this call before the exception is passed
                   ' on to the caller.
                   connDefault.Rollback()
                   Throw e
               Finally
                   Cleanup()
               End Try
           Else
               Cleanup()
               ' The message comes from the "nulldset" text of the error resource manager.
               Throw New ArgumentException(resourceManagerErrors.GetString("nulldset"))
           End If

           Return 0
       End Function

       ''' <summary>
       ''' Adds the current working row to the table. The loading loop must call
       ''' CreateNewRowEadepreciationclass afterward so the next record gets its own row.
       ''' </summary>
       Private Sub LoadRowEadepreciationclass()
           AddRowEadepreciationclass()
       End Sub

       ''' <summary>
       ''' Prepares the working row for saving. It sets the statement mode from the row state and
       ''' records the baseline values used by the concurrency check.
       ''' </summary>
       Private Sub ReadRowEadepreciationclass()
           Gx_mode = Deklarit.Utils.Mode.FromRowState(roweaDepreciationClass.RowState)

           ' An Added row has no Original version, and reading DataRowVersion.Original on it would
           ' throw, so its current values are recorded instead.
           If Not roweaDepreciationClass.RowState = DataRowState.Added Then
               m__DepreciationClassNameOriginal = roweaDepreciationClass("DepreciationClassName", DataRowVersion.Original)
               m__DepreciationClassPercentageOriginal = roweaDepreciationClass("DepreciationClassPercentage", DataRowVersion.Original)
               m__DepreciationClassYearsOriginal = roweaDepreciationClass("DepreciationClassYears", DataRowVersion.Original)
               m__DepreciationClassMonthsOriginal = roweaDepreciationClass("DepreciationClassMonths", DataRowVersion.Original)
               m__DepreciationClassMethodIDOriginal = roweaDepreciationClass("DepreciationClassMethodID", DataRowVersion.Original)
           Else
               m__DepreciationClassNameOriginal = roweaDepreciationClass("DepreciationClassName")
               m__DepreciationClassPercentageOriginal = roweaDepreciationClass("DepreciationClassPercentage")
               m__DepreciationClassYearsOriginal = roweaDepreciationClass("DepreciationClassYears")
               m__DepreciationClassMonthsOriginal = roweaDepreciationClass("DepreciationClassMonths")
               m__DepreciationClassMethodIDOriginal = roweaDepreciationClass("DepreciationClassMethodID")
           End If

           ' A Deleted row's current values cannot be read. The row is therefore replaced with a
           ' clone built from its original values, and all later steps read from that clone.
           _Gxremove = (roweaDepreciationClass.RowState = DataRowState.Deleted)

           If _Gxremove Then
               Me.roweaDepreciationClass = DirectCast(DataSetUtil.CloneOriginalDataRow(Me.roweaDepreciationClass), eaDepreciationClassDataSet.eaDepreciationClassRow)
           End If
       End Sub

       ''' <summary>
       ''' Runs after a statement reports a foreign-key error. If no eaDepreciationClassMethod row
       ''' has the row's DepreciationClassMethodID, it throws the method-specific exception.
       ''' Otherwise it throws the generic ForeignKeyNotFoundException with the "refinterror" text,
       ''' so the method never returns normally.
       ''' </summary>
       Private Sub CheckIntegrityErrorsEadepreciationclass()
           Dim cmdeaDepreciationClass As ReadWriteCommand
           Dim eadepreciationclassDPCMTID As IDataReader

           cmdeaDepreciationClass = connDefault.GetCommand("SELECT [DepreciationClassMethodID] FROM [eaDepreciationClassMethod] WITH (NOLOCK) WHERE [DepreciationClassMethodID] = @DepreciationClassMethodID ", False)
           If cmdeaDepreciationClass.IDbCommand.Parameters.Count = 0 Then
               cmdeaDepreciationClass.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@DepreciationClassMethodID", DbType.Int64))
           End If
           cmdeaDepreciationClass.SetParameter(0, Me.roweaDepreciationClass("DepreciationClassMethodID"))
           eadepreciationclassDPCMTID = cmdeaDepreciationClass.FetchData
           ' HasMoreRows is False when the lookup returned no parent row.
           If Not cmdeaDepreciationClass.HasMoreRows Then
               eadepreciationclassDPCMTID.Close()
               Throw New eaDepreciationClassMethodForeignKeyNotFoundException(String.Format(CultureInfo.InvariantCulture, resourceManagerErrors.GetString("inex"), resourceManagerTables.GetString("eaDepreciationClassMethod")))
           End If
           eadepreciationclassDPCMTID.Close()

           Throw New ForeignKeyNotFoundException(resourceManagerErrors.GetString("refinterror"))
       End Sub

       ''' <summary>
       ''' Looks up the row by DepreciationClassID without locking, copies the six columns into the
       ''' working row and sets RcdFound37 to 1 on a hit or 0 on a miss.
       ''' </summary>
       Private Sub GetByPrimaryKey()
           Dim cmdeaDepreciationClass As ReadWriteCommand
           Dim eadepreciationclassDPCID As IDataReader

           cmdeaDepreciationClass = connDefault.GetCommand("SELECT [DepreciationClassID], [DepreciationClassName], [DepreciationClassPercentage], [DepreciationClassYears], [DepreciationClassMonths], [DepreciationClassMethodID] FROM [eaDepreciationClass] WITH (NOLOCK) WHERE [DepreciationClassID] = @DepreciationClassID ", False)
           If cmdeaDepreciationClass.IDbCommand.Parameters.Count = 0 Then
               cmdeaDepreciationClass.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@DepreciationClassID", DbType.Int64))
           End If
           cmdeaDepreciationClass.SetParameter(0, Me.roweaDepreciationClass("DepreciationClassID"))
           eadepreciationclassDPCID = cmdeaDepreciationClass.FetchData

           If cmdeaDepreciationClass.HasMoreRows Then
               RcdFound37 = 1
               Me.roweaDepreciationClass("DepreciationClassID") = dsDefault.Db.GetInt64(eadepreciationclassDPCID, 0)
               Me.roweaDepreciationClass("DepreciationClassName") = dsDefault.Db.GetString(eadepreciationclassDPCID, 1)
               Me.roweaDepreciationClass("DepreciationClassPercentage") = dsDefault.Db.GetInt32(eadepreciationclassDPCID, 2)
               Me.roweaDepreciationClass("DepreciationClassYears") = dsDefault.Db.GetInt32(eadepreciationclassDPCID, 3)
               Me.roweaDepreciationClass("DepreciationClassMonths") = dsDefault.Db.GetInt32(eadepreciationclassDPCID, 4)
               Me.roweaDepreciationClass("DepreciationClassMethodID") = dsDefault.Db.GetInt64(eadepreciationclassDPCID, 5)
               Me.sMode37 = Me.Gx_mode
               Me.Gx_mode = StatementType.Select
               Me.Gx_mode = Me.sMode37
           Else
               RcdFound37 = 0
           End If
           eadepreciationclassDPCID.Close()
       End Sub

       Private sMode37 As StatementType
       ''' <summary>
       ''' Guards updates and deletes against lost changes. It re-reads the stored row under UPDLOCK
       ''' and throws when the row is locked, gone, or differs from the values captured in
       ''' ReadRowEadepreciationclass.
       ''' </summary>
       Private Sub CheckOptimisticConcurrencyEadepreciationclass()
           Dim cmdeaDepreciationClass As ReadWriteCommand
           Dim eadepreciationclassDPC As IDataReader

           If Not Me.Gx_mode = StatementType.Insert Then
               ' UPDLOCK keeps other writers away from this row until the transaction in Update
               ' ends, so the row cannot change between this check and the statement that follows.
               cmdeaDepreciationClass = connDefault.GetCommand("SELECT [DepreciationClassID], [DepreciationClassName], [DepreciationClassPercentage], [DepreciationClassYears], [DepreciationClassMonths], [DepreciationClassMethodID] FROM [eaDepreciationClass] WITH (UPDLOCK) WHERE [DepreciationClassID] = @DepreciationClassID ", False)
               If cmdeaDepreciationClass.IDbCommand.Parameters.Count = 0 Then
                   cmdeaDepreciationClass.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@DepreciationClassID", DbType.Int64))
               End If
               cmdeaDepreciationClass.SetParameter(0, Me.roweaDepreciationClass("DepreciationClassID"))
               eadepreciationclassDPC = cmdeaDepreciationClass.FetchData
               ' When the command reports the row as locked, the reader is closed and the call
               ' fails with the locked-data exception, using the "lock" text.
               If cmdeaDepreciationClass.Locked Then
                   eadepreciationclassDPC.Close()
                   Throw New eaDepreciationClassDataLockedException(String.Format(CultureInfo.InvariantCulture, resourceManagerErrors.GetString("lock"), resourceManagerTables.GetString("eaDepreciationClass")))
               End If
               ' A missing row or any single differing column is treated as a concurrent change.
               ' For example, if the percentage was loaded as 10 but the database now holds 12,
               ' the Equals test fails and eaDepreciationClassDataChangedException is thrown.
               If (Not cmdeaDepreciationClass.HasMoreRows) OrElse (Not StringUtil.ObjectStringEquals(Me.m__DepreciationClassNameOriginal, dsDefault.Db.GetString(eadepreciationclassDPC, 1))) OrElse (Not Me.m__DepreciationClassPercentageOriginal.Equals(dsDefault.Db.GetInt32(eadepreciationclassDPC, 2))) OrElse (Not Me.m__DepreciationClassYearsOriginal.Equals(dsDefault.Db.GetInt32(eadepreciationclassDPC, 3))) OrElse (Not Me.m__DepreciationClassMonthsOriginal.Equals(dsDefault.Db.GetInt32(eadepreciationclassDPC, 4))) OrElse (Not Me.m__DepreciationClassMethodIDOriginal.Equals(dsDefault.Db.GetInt64(eadepreciationclassDPC, 5))) Then
                   eadepreciationclassDPC.Close()
                   Throw New eaDepreciationClassDataChangedException(String.Format(CultureInfo.InvariantCulture, resourceManagerErrors.GetString("waschg"), resourceManagerTables.GetString("eaDepreciationClass")))
               End If
               eadepreciationclassDPC.Close()
           End If
       End Sub

       ''' <summary>
       ''' Inserts the working row and writes the database-generated DepreciationClassID back into
       ''' it. The key column is not part of the INSERT.
       ''' </summary>
       Private Sub InsertEadepreciationclass()
           Dim cmdeaDepreciationClass As ReadWriteCommand
           Dim eadepreciationclass As IDataReader

           ' This call does its check only when Gx_mode is not Insert, so it has work to do here
           ' only if the mode from the row state is something other than Insert.
           Me.CheckOptimisticConcurrencyEadepreciationclass()
           Me.AfterConfirmEadepreciationclass()

           ' SCOPE_IDENTITY returns the identity value generated by this INSERT in the same scope.
           ' Identity values created by triggers or by other sessions are not returned.
           cmdeaDepreciationClass = connDefault.GetCommand("INSERT INTO [eaDepreciationClass] ([DepreciationClassName], [DepreciationClassPercentage], [DepreciationClassYears], [DepreciationClassMonths], [DepreciationClassMethodID]) VALUES (@DepreciationClassName, @DepreciationClassPercentage, @DepreciationClassYears, @DepreciationClassMonths, @DepreciationClassMethodID); SELECT SCOPE_IDENTITY()", False)
           If cmdeaDepreciationClass.IDbCommand.Parameters.Count = 0 Then
               cmdeaDepreciationClass.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@DepreciationClassName", DbType.String, 50))
               cmdeaDepreciationClass.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@DepreciationClassPercentage", DbType.Int32))
               cmdeaDepreciationClass.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@DepreciationClassYears", DbType.Int32))
               cmdeaDepreciationClass.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@DepreciationClassMonths", DbType.Int32))
               cmdeaDepreciationClass.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@DepreciationClassMethodID", DbType.Int64))
           End If
           ' Adds foreign-key and duplicate-key errors to the command's error mask. Those
           ' conditions are then read from the ForeignKeyError and DupKey properties tested below.
           cmdeaDepreciationClass.ErrorMask = cmdeaDepreciationClass.ErrorMask Or ErrorMask.ForeignKeyError
           cmdeaDepreciationClass.ErrorMask = cmdeaDepreciationClass.ErrorMask Or ErrorMask.DupKey
           cmdeaDepreciationClass.SetParameter(0, Me.roweaDepreciationClass("DepreciationClassName"))
           cmdeaDepreciationClass.SetParameter(1, Me.roweaDepreciationClass("DepreciationClassPercentage"))
           cmdeaDepreciationClass.SetParameter(2, Me.roweaDepreciationClass("DepreciationClassYears"))
           cmdeaDepreciationClass.SetParameter(3, Me.roweaDepreciationClass("DepreciationClassMonths"))
           cmdeaDepreciationClass.SetParameter(4, Me.roweaDepreciationClass("DepreciationClassMethodID"))
           eadepreciationclass = cmdeaDepreciationClass.FetchData

           If (Not cmdeaDepreciationClass.ForeignKeyError) AndAlso (Not cmdeaDepreciationClass.DupKey) Then
               ' SCOPE_IDENTITY is returned as a decimal, so it is read with GetDecimal and
               ' converted to Int64.
               Me.roweaDepreciationClass.DepreciationClassID = Convert.ToInt64(eadepreciationclass.GetDecimal(0))
               eadepreciationclass.Close()
           End If

           ' A duplicate key throws ConstraintException, and Update then rolls back the whole
           ' batch.
           If cmdeaDepreciationClass.DupKey Then
               If Not eadepreciationclass Is Nothing Then
                   eadepreciationclass.Close()
               End If
               Throw New ConstraintException(String.Format(CultureInfo.InvariantCulture, "Duplicate key in {0}", resourceManagerTables.GetString("eaDepreciationClass")))
           End If

           ' A foreign-key error hands off to CheckIntegrityErrorsEadepreciationclass, which
           ' always throws.
           If cmdeaDepreciationClass.ForeignKeyError Then
               eadepreciationclass.Close()
               Me.CheckIntegrityErrorsEadepreciationclass()
           End If

           ' Raised only after the statement has succeeded, with the row already holding its new
           ' key.
           Me.OneaDepreciationClassUpdated(New eaDepreciationClassEventArgs(Me.roweaDepreciationClass, StatementType.Insert))

           ' Resets the modified flag once the row is finished.
           Me.EndLevelEadepreciationclass()
       End Sub

       ''' <summary>
       ''' Updates all five non-key columns of the row that matches DepreciationClassID, after the
       ''' concurrency check has passed.
       ''' </summary>
       Private Sub UpdateEadepreciationclass()
           Dim cmdeaDepreciationClass As ReadWriteCommand

           Me.CheckOptimisticConcurrencyEadepreciationclass()
           Me.AfterConfirmEadepreciationclass()

           cmdeaDepreciationClass = connDefault.GetCommand("UPDATE [eaDepreciationClass] SET [DepreciationClassName]=@DepreciationClassName, [DepreciationClassPercentage]=@DepreciationClassPercentage, [DepreciationClassYears]=@DepreciationClassYears, [DepreciationClassMonths]=@DepreciationClassMonths, [DepreciationClassMethodID]=@DepreciationClassMethodID  WHERE [DepreciationClassID] = @DepreciationClassID" _
                   , False)
           If cmdeaDepreciationClass.IDbCommand.Parameters.Count = 0 Then
               cmdeaDepreciationClass.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@DepreciationClassName", DbType.String, 50))
               cmdeaDepreciationClass.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@DepreciationClassPercentage", DbType.Int32))
               cmdeaDepreciationClass.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@DepreciationClassYears", DbType.Int32))
               cmdeaDepreciationClass.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@DepreciationClassMonths", DbType.Int32))
               cmdeaDepreciationClass.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@DepreciationClassMethodID", DbType.Int64))
               cmdeaDepreciationClass.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@DepreciationClassID", DbType.Int64))
           End If
           ' Only foreign-key errors are added to the mask here, because this statement does not
           ' change the key.
           cmdeaDepreciationClass.ErrorMask = cmdeaDepreciationClass.ErrorMask Or ErrorMask.ForeignKeyError
           cmdeaDepreciationClass.SetParameter(0, Me.roweaDepreciationClass("DepreciationClassName"))
           cmdeaDepreciationClass.SetParameter(1, Me.roweaDepreciationClass("DepreciationClassPercentage"))
           cmdeaDepreciationClass.SetParameter(2, Me.roweaDepreciationClass("DepreciationClassYears"))
           cmdeaDepreciationClass.SetParameter(3, Me.roweaDepreciationClass("DepreciationClassMonths"))
           cmdeaDepreciationClass.SetParameter(4, Me.roweaDepreciationClass("DepreciationClassMethodID"))
           cmdeaDepreciationClass.SetParameter(5, Me.roweaDepreciationClass("DepreciationClassID"))
           ' The number of affected rows is not checked. The UPDLOCK check above has already
           ' confirmed that the row exists.
           cmdeaDepreciationClass.ExecuteStmt()

           ' Runs when the new DepreciationClassMethodID has no matching parent row.
           If cmdeaDepreciationClass.ForeignKeyError Then
               Me.CheckIntegrityErrorsEadepreciationclass()
           End If

           Me.OneaDepreciationClassUpdated(New eaDepreciationClassEventArgs(Me.roweaDepreciationClass, StatementType.Update))

           Me.EndLevelEadepreciationclass()
       End Sub

       ''' <summary>
       ''' Deletes the row by its key after the concurrency check. A foreign-key error means other
       ''' rows still reference this class.
       ''' </summary>
       Private Sub Delete()
           Dim cmdeaDepreciationClass As ReadWriteCommand

           ' Sets the mode explicitly before the check so that
           ' CheckOptimisticConcurrencyEadepreciationclass always runs for a delete.
           Me.Gx_mode = StatementType.Delete
           Me.CheckOptimisticConcurrencyEadepreciationclass()
           Me.AfterConfirmEadepreciationclass()

           cmdeaDepreciationClass = connDefault.GetCommand("DELETE FROM [eaDepreciationClass]  WHERE [DepreciationClassID] = @DepreciationClassID", False)
           If cmdeaDepreciationClass.IDbCommand.Parameters.Count = 0 Then
               cmdeaDepreciationClass.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@DepreciationClassID", DbType.Int64))
           End If
           cmdeaDepreciationClass.ErrorMask = cmdeaDepreciationClass.ErrorMask Or ErrorMask.ForeignKeyError
           cmdeaDepreciationClass.SetParameter(0, Me.roweaDepreciationClass("DepreciationClassID"))
           cmdeaDepreciationClass.ExecuteStmt()
           If cmdeaDepreciationClass.ForeignKeyError Then
               ' The message names eaDepreciation as the referencing table, formatted into the
               ' "del" error text.
               Throw New InvalidDeleteException(String.Format(resourceManagerErrors.GetString("del"), "eaDepreciation"))
           End If

           ' The event row is the clone made in ReadRowEadepreciationclass, so handlers can still
           ' read the deleted row's values.
           Me.OneaDepreciationClassUpdated(New eaDepreciationClassEventArgs(Me.roweaDepreciationClass, StatementType.Delete))

           ' Marks the working row, which is the clone, as deleted.
           Me.roweaDepreciationClass.Delete()
           Me.sMode37 = Me.Gx_mode
           Me.Gx_mode = StatementType.Delete
           Me.EndLevelEadepreciationclass()
           Me.Gx_mode = Me.sMode37
       End Sub

       ''' <summary>
       ''' Resets the modified flag after a row has been finished.
       ''' </summary>
       Private Sub EndLevelEadepreciationclass()
           Me.IsModified = 0
       End Sub

       Private eaDepreciationClassSelect5 As IDataReader
       Private cmeaDepreciationClassSelect5 As ReadWriteCommand
       ''' <summary>
       ''' Builds and runs the query for one DepreciationClassID and loads the results. Rows always
       ''' come in DepreciationClassID order, which keeps TOP and ROW_NUMBER paging stable.
       ''' </summary>
       Private Sub ScanByDepreciationClassID(ByVal startRow As Integer, ByVal maxRows As Integer)
           m_WhereString = " WHERE TM1.[DepreciationClassID] = @DepreciationClassID"
           ' A negative maxRows means no limit. Zero or more selects one of the two paged forms
           ' below.
           If maxRows >= 0 Then
               ' The first page uses TOP, which needs no row numbering. For example, maxRows 5
               ' gives SELECT TOP 5.
               If startRow = 0 Then
                   Me.scmdbuf = "SELECT TOP " _
                           & maxRows.ToString _
                           & "  " _
                           & Me.m_SelectString37 _
                           & "  FROM [eaDepreciationClass] TM1 WITH (NOLOCK)" _
                           & Me.m_WhereString _
                           & " ORDER BY TM1.[DepreciationClassID]"
               Else
                   ' ROW_NUMBER counts from 1, so the page window is startRow + 1 through startRow
                   ' + maxRows. With startRow 10 and maxRows 5 the query returns row numbers 11 to
                   ' 15.
                   Me.scmdbuf = " SELECT * FROM ( SELECT  " _
                           & Me.m_SelectString37 _
                           & ", ROW_NUMBER() OVER  (  ORDER BY TM1.[DepreciationClassID] ) AS DK_PAGENUM   FROM [eaDepreciationClass] TM1 WITH (NOLOCK) " _
                           & Me.m_WhereString _
                           & " ) AS DK_PAGE WHERE DK_PAGENUM BETWEEN " & (startRow + 1).ToString _
                           & " AND " & (startRow + maxRows).ToString

               End If
           Else
               ' The unbounded form. The ORDER BY keeps the results in key order.
               Me.scmdbuf = "SELECT " _
                       & Me.m_SelectString37 _
                       & " FROM [eaDepreciationClass] TM1 WITH (NOLOCK)" _
                       & Me.m_WhereString _
                       & " ORDER BY TM1.[DepreciationClassID] "
           End If
           Me.cmeaDepreciationClassSelect5 = Me.connDefault.GetCommand(Me.scmdbuf, False)
           ' The parameter is added only once per command object, because GetCommand may hand back
           ' a command that already has it.
           If Me.cmeaDepreciationClassSelect5.IDbCommand.Parameters.Count = 0 Then
               Me.cmeaDepreciationClassSelect5.IDbCommand.Parameters.Add(Me.dsDefault.GetDbParameter("@DepreciationClassID", DbType.Int64))
           End If
           ' The key is read from the working row that the caller set before this scan.
           Me.cmeaDepreciationClassSelect5.SetParameter(0, Me.roweaDepreciationClass("DepreciationClassID"))
           Me.eaDepreciationClassSelect5 = Me.cmeaDepreciationClassSelect5.FetchData
           ' The flag is cleared so that ScanLoadEadepreciationclass alone decides whether the
           ' first record exists.
           RcdFound37 = 0
           ScanLoadEadepreciationclass()
           LoadDataEadepreciationclass(maxRows)
       End Sub

       ''' <summary>
       ''' Same as ScanByDepreciationClassID except for the filter column. The key is taken from the
       ''' working row's DepreciationClassMethodID.
       ''' </summary>
       Private Sub ScanByDepreciationClassMethodID(ByVal startRow As Integer, ByVal maxRows As Integer)
           m_WhereString = " WHERE TM1.[DepreciationClassMethodID] = @DepreciationClassMethodID"
           If maxRows >= 0 Then
               If startRow = 0 Then
                   Me.scmdbuf = "SELECT TOP " _
                           & maxRows.ToString _
                           & "  " _
                           & Me.m_SelectString37 _
                           & "  FROM [eaDepreciationClass] TM1 WITH (NOLOCK)" _
                           & Me.m_WhereString _
                           & " ORDER BY TM1.[DepreciationClassID]"
               Else
                   Me.scmdbuf = " SELECT * FROM ( SELECT  " _
                           & Me.m_SelectString37 _
                           & ", ROW_NUMBER() OVER  (  ORDER BY TM1.[DepreciationClassID] ) AS DK_PAGENUM   FROM [eaDepreciationClass] TM1 WITH (NOLOCK) " _
                           & Me.m_WhereString _
                           & " ) AS DK_PAGE WHERE DK_PAGENUM BETWEEN " & (startRow + 1).ToString _
                           & " AND " & (startRow + maxRows).ToString

               End If
           Else
               Me.scmdbuf = "SELECT " _
                       & Me.m_SelectString37 _
                       & " FROM [eaDepreciationClass] TM1 WITH (NOLOCK)" _
                       & Me.m_WhereString _
                       & " ORDER BY TM1.[DepreciationClassID] "
           End If
           Me.cmeaDepreciationClassSelect5 = Me.connDefault.GetCommand(Me.scmdbuf, False)
           If Me.cmeaDepreciationClassSelect5.IDbCommand.Parameters.Count = 0 Then
               Me.cmeaDepreciationClassSelect5.IDbCommand.Parameters.Add(Me.dsDefault.GetDbParameter("@DepreciationClassMethodID", DbType.Int64))
           End If
           Me.cmeaDepreciationClassSelect5.SetParameter(0, Me.roweaDepreciationClass("DepreciationClassMethodID"))
           Me.eaDepreciationClassSelect5 = Me.cmeaDepreciationClassSelect5.FetchData
           RcdFound37 = 0
           ScanLoadEadepreciationclass()
           LoadDataEadepreciationclass(maxRows)
       End Sub
       ''' <summary>
       ''' Builds the paged or unbounded query over the whole table. With an empty WHERE string, all
       ''' rows are selected.
       ''' </summary>
       Private Sub ScanStartEadepreciationclass(ByVal startRow As Integer, ByVal maxRows As Integer)
           m_WhereString = ""
           If maxRows >= 0 Then
               If startRow = 0 Then
                   Me.scmdbuf = "SELECT TOP " _
                           & maxRows.ToString _
                           & "  " _
                           & Me.m_SelectString37 _
                           & "  FROM [eaDepreciationClass] TM1 WITH (NOLOCK)" _
                           & m_WhereString _
                           & " ORDER BY TM1.[DepreciationClassID]"
               Else
                   Me.scmdbuf = " SELECT * FROM ( SELECT  " _
                           & Me.m_SelectString37 _
                           & ", ROW_NUMBER() OVER  (  ORDER BY TM1.[DepreciationClassID] ) AS DK_PAGENUM   FROM [eaDepreciationClass] TM1 WITH (NOLOCK) " _
                           & Me.m_WhereString _
                           & " ) AS DK_PAGE WHERE DK_PAGENUM BETWEEN " & (startRow + 1).ToString _
                           & " AND " & (startRow + maxRows).ToString
               End If
           Else
               Me.scmdbuf = "SELECT " _
                       & Me.m_SelectString37 _
                       & " FROM [eaDepreciationClass] TM1 WITH (NOLOCK)" _
                       & Me.m_WhereString _
                       & " ORDER BY TM1.[DepreciationClassID] "
           End If
           ' No parameter is added because this query has no placeholder.
           Me.cmeaDepreciationClassSelect5 = Me.connDefault.GetCommand(Me.scmdbuf, False)

           Me.eaDepreciationClassSelect5 = Me.cmeaDepreciationClassSelect5.FetchData
           RcdFound37 = 0
           ScanLoadEadepreciationclass()

           LoadDataEadepreciationclass(maxRows)
       End Sub

       ''' <summary>
       ''' Moves the reader to the next record and stores the result in HasMoreRows, which
       ''' ScanLoadEadepreciationclass tests.
       ''' </summary>
       Private Sub ScanNextEadepreciationclass()
           cmeaDepreciationClassSelect5.HasMoreRows = Me.eaDepreciationClassSelect5.Read()
           RcdFound37 = 0
           ScanLoadEadepreciationclass()
       End Sub

       ''' <summary>
       ''' Copies the current reader record into the working row and sets RcdFound37 to 1. When the
       ''' reader has no current record, the row is left untouched and the flag stays 0.
       ''' </summary>
       Private Sub ScanLoadEadepreciationclass()
           ' The mode is set to Select because the row is being loaded, not saved.
           Me.Gx_mode = StatementType.Select
           If cmeaDepreciationClassSelect5.HasMoreRows Then
               RcdFound37 = 1
               Me.roweaDepreciationClass("DepreciationClassID") = dsDefault.Db.GetInt64(Me.eaDepreciationClassSelect5, 0)
               Me.roweaDepreciationClass("DepreciationClassName") = dsDefault.Db.GetString(Me.eaDepreciationClassSelect5, 1)
               Me.roweaDepreciationClass("DepreciationClassPercentage") = dsDefault.Db.GetInt32(Me.eaDepreciationClassSelect5, 2)
               Me.roweaDepreciationClass("DepreciationClassYears") = dsDefault.Db.GetInt32(Me.eaDepreciationClassSelect5, 3)
               Me.roweaDepreciationClass("DepreciationClassMonths") = dsDefault.Db.GetInt32(Me.eaDepreciationClassSelect5, 4)
               Me.roweaDepreciationClass("DepreciationClassMethodID") = dsDefault.Db.GetInt64(Me.eaDepreciationClassSelect5, 5)
           End If
       End Sub

       ''' <summary>
       ''' Closes the shared reader. This must happen before Cleanup disposes the store.
       ''' </summary>
       Private Sub ScanEndEadepreciationclass()
           eaDepreciationClassSelect5.Close()
       End Sub

       ''' <summary>
       ''' Raises the Updating event with the current mode. Insert, update and delete call it after
       ''' their concurrency check and before their SQL runs.
       ''' </summary>
       Private Sub AfterConfirmEadepreciationclass()
           Me.OneaDepreciationClassUpdating(
              New eaDepreciationClassEventArgs(
                  Me.roweaDepreciationClass, Me.Gx_mode
              )
           )
       End Sub

       ''' <summary>
       ''' Creates a detached row bound to the table schema. It is added to the table only when
       ''' LoadRowEadepreciationclass runs.
       ''' </summary>
       Private Sub CreateNewRowEadepreciationclass()
           roweaDepreciationClass = eaDepreciationClassSet.eaDepreciationClass.NeweaDepreciationClassRow
       End Sub

       ''' <summary>
       ''' Loads the whole table, or one page of it, into the current dataset.
       ''' </summary>
       Private Sub LoadChildEadepreciationclass(ByVal startRow As Integer, ByVal maxRows As Integer)
           CreateNewRowEadepreciationclass()
           ' The EnforceConstraints setting is saved and then restored after EndLoadData, so the
           ' dataset keeps the caller's setting once the bulk load is done.
           Dim enforceConstraints As Boolean = eaDepreciationClassSet.EnforceConstraints
           eaDepreciationClassSet.eaDepreciationClass.BeginLoadData()

           ScanStartEadepreciationclass(startRow, maxRows)

           eaDepreciationClassSet.eaDepreciationClass.EndLoadData()
           eaDepreciationClassSet.EnforceConstraints = enforceConstraints
       End Sub

       ''' <summary>
       ''' Moves records from the open reader into the table until the reader runs out or maxRows
       ''' rows have been added, then closes the reader. Afterward the working row points at the
       ''' last row in the table, when there is one.
       ''' </summary>
       Private Sub LoadDataEadepreciationclass(ByVal maxRows As Integer)
           Dim rowCount As Integer = 0
           ' ScanLoadEadepreciationclass is called again on the record that the scan method
           ' already loaded. This copies the same values into the same row a second time.
           If Not RcdFound37 = 0 Then
               ScanLoadEadepreciationclass()
               ' A negative maxRows never equals the counter, which starts at 0 and only grows, so
               ' the loop stops only at the end of the reader. With maxRows 3 and 10 records,
               ' exactly 3 rows are added. With maxRows 0, none are added.
               While (Not RcdFound37 = 0) AndAlso (Not rowCount = maxRows)
                   rowCount = rowCount + 1
                   LoadRowEadepreciationclass()
                   CreateNewRowEadepreciationclass()
                   ScanNextEadepreciationclass()
               End While
           End If
           ' After the loop ends, the flag reflects the last failed read. It is set back to 1 when
           ' any row was added, so callers still see that a record was found.
           If rowCount > 0 Then
               RcdFound37 = 1
           End If
           ScanEndEadepreciationclass()
           ' Points the working row at the last row in the table, dropping the spare detached row
           ' created by the final loop pass. That row is the table's last one, and it may be a row
           ' that was there before this load.
           If eaDepreciationClassSet.eaDepreciationClass.Count > 0 Then
               Me.roweaDepreciationClass = eaDepreciationClassSet.eaDepreciationClass(eaDepreciationClassSet.eaDepreciationClass.Count - 1)
           End If
       End Sub

       ''' <summary>
       ''' Unlike LoadChildEadepreciationclass, this method does not create a new row. It relies on
       ''' the caller having set the working row with the key to search for.
       ''' </summary>
       Private Sub LoadByDepreciationClassID(ByVal startRow As Integer, ByVal maxRows As Integer)

           Dim enforceConstraints As Boolean = eaDepreciationClassSet.EnforceConstraints
           eaDepreciationClassSet.eaDepreciationClass.BeginLoadData()

           ScanByDepreciationClassID(startRow, maxRows)

           eaDepreciationClassSet.eaDepreciationClass.EndLoadData()
           eaDepreciationClassSet.EnforceConstraints = enforceConstraints
           If eaDepreciationClassSet.eaDepreciationClass.Count > 0 Then
               roweaDepreciationClass = eaDepreciationClassSet.eaDepreciationClass(eaDepreciationClassSet.eaDepreciationClass.Count - 1)
           End If
       End Sub

       ''' <summary>
       ''' Also relies on the caller's working row. The scan reads DepreciationClassMethodID from it
       ''' to fill the query parameter.
       ''' </summary>
       Private Sub LoadByDepreciationClassMethodID(ByVal startRow As Integer, ByVal maxRows As Integer)

           Dim enforceConstraints As Boolean = eaDepreciationClassSet.EnforceConstraints
           eaDepreciationClassSet.eaDepreciationClass.BeginLoadData()

           ScanByDepreciationClassMethodID(startRow, maxRows)

           eaDepreciationClassSet.eaDepreciationClass.EndLoadData()
           eaDepreciationClassSet.EnforceConstraints = enforceConstraints
           If eaDepreciationClassSet.eaDepreciationClass.Count > 0 Then
               roweaDepreciationClass = eaDepreciationClassSet.eaDepreciationClass(eaDepreciationClassSet.eaDepreciationClass.Count - 1)
           End If
       End Sub


       ''' <summary>
       ''' Adds the row through the typed table's add method, which checks the table's constraints
       ''' unless loading is suspended.
       ''' </summary>
       Private Sub AddRowEadepreciationclass()
           eaDepreciationClassSet.eaDepreciationClass.AddeaDepreciationClassRow(roweaDepreciationClass)
       End Sub

       Private Sub OneaDepreciationClassUpdated(ByVal e As eaDepreciationClassEventArgs)
           RaiseEvent eaDepreciationClassUpdated(Me, e)
       End Sub

       Private Sub OneaDepreciationClassUpdating(ByVal e As eaDepreciationClassEventArgs)
           RaiseEvent eaDepreciationClassUpdating(Me, e)
       End Sub

       ''' <summary>
       ''' Disposes the store made by InitializeMembers. Each public entry point calls it in a
       ''' Finally block, or before throwing, so the connection is released even on failure.
       ''' </summary>
       Protected Sub Cleanup()
           dsDefault.Dispose()
       End Sub
       ''' <summary>
       ''' Resets every per-call field to a known start, so state left over from an earlier call on
       ''' the same adapter does not carry over.
       ''' </summary>
       Private Sub Initialize()
           resourceManagerErrors = Deklarit.Utils.ResourceManager.Instance
           resourceManagerTables = New System.Resources.ResourceManager("Tables", System.Reflection.Assembly.GetExecutingAssembly())
           RcdFound37 = 0
           scmdbuf = ""
           recordCount = 0
           _Gxremove = False
           ' Each baseline value starts as a fresh Object, which compares unequal to any column
           ' value.
           m__DepreciationClassNameOriginal = New System.Object
           m__DepreciationClassPercentageOriginal = New System.Object
           m__DepreciationClassYearsOriginal = New System.Object
           m__DepreciationClassMonthsOriginal = New System.Object
           m__DepreciationClassMethodIDOriginal = New System.Object
           IsModified = 0
           m_WhereString = ""
           ' Picks up an ambient transaction from the thread's named data slot only when none was
           ' set through the Transaction property.
           If (Transaction Is Nothing) Then
               Transaction = System.Threading.Thread.GetData(System.Threading.Thread.GetNamedDataSlot(DeklaritTransaction.TransactionSlotName))
           End If
       End Sub

       ''' <summary>
       ''' Arguments for the Updating and Updated events. They carry the row involved and the kind
       ''' of statement.
       ''' </summary>
       Public Class eaDepreciationClassEventArgs
           Inherits EventArgs
           Dim m_statementType As StatementType
           Dim m_dataRow As eaDepreciationClassDataSet.eaDepreciationClassRow

           ''' <summary>
           ''' Stores the given row and statement type as they are. Passing Nothing for the row is
           ''' not rejected here.
           ''' </summary>
           Public Sub New(ByVal row As eaDepreciationClassDataSet.eaDepreciationClassRow, ByVal statementType As StatementType)
               m_dataRow = row
               m_statementType = statementType
           End Sub

           Public ReadOnly Property StatementType() As StatementType
               Get
                   Return m_statementType
               End Get
           End Property

           ''' <summary>
           ''' The setter lets a handler substitute a different row, but the adapter keeps using its
           ''' own working row for the SQL.
           ''' </summary>
           Public Property Row() As eaDepreciationClassDataSet.eaDepreciationClassRow
               Get
                   Return m_dataRow
               End Get
               Set(ByVal value As eaDepreciationClassDataSet.eaDepreciationClassRow)
                   m_dataRow = value
               End Set
           End Property
       End Class

       ''' <summary>
       ''' Thrown by Fill with a key when no row has that DepreciationClassID.
       ''' </summary>
       <Serializable()> _
       Public Class eaDepreciationClassNotFoundException : Inherits DataNotFoundException
           Public Sub New()
               MyBase.New()
           End Sub
           Public Sub New(ByVal message As String)
               MyBase.New(message)
           End Sub
           Public Sub New(ByVal message As String, ByVal inner As System.Exception)
               MyBase.New(message, inner)
           End Sub

           Protected Sub New(ByVal info As  _
               SerializationInfo, ByVal context As StreamingContext)
               MyBase.New(info, context)
           End Sub

       End Class

       ''' <summary>
       ''' Thrown when an insert or update refers to a DepreciationClassMethodID that does not exist
       ''' in eaDepreciationClassMethod.
       ''' </summary>
       <Serializable()> _
       Public Class eaDepreciationClassMethodForeignKeyNotFoundException : Inherits Deklarit.ForeignKeyNotFoundException
           Public Sub New()
               MyBase.New()
           End Sub
           Public Sub New(ByVal message As String)
               MyBase.New(message)
           End Sub
           Public Sub New(ByVal message As String, ByVal inner As System.Exception)
               MyBase.New(message, inner)
           End Sub

           Protected Sub New(ByVal info As  _
               SerializationInfo, ByVal context As StreamingContext)
               MyBase.New(info, context)
           End Sub

       End Class

       ''' <summary>
       ''' A nested ForeignKeyNotFoundException that hides the library type of the same name inside
       ''' this class. CheckIntegrityErrorsEadepreciationclass throws it when the method lookup does
       ''' find its row.
       ''' </summary>
       <Serializable()> _
       Public Class ForeignKeyNotFoundException : Inherits Deklarit.ForeignKeyNotFoundException
           Public Sub New()
               MyBase.New()
           End Sub
           Public Sub New(ByVal message As String)
               MyBase.New(message)
           End Sub
           Public Sub New(ByVal message As String, ByVal inner As System.Exception)
               MyBase.New(message, inner)
           End Sub

           Protected Sub New(ByVal info As  _
               SerializationInfo, ByVal context As StreamingContext)
               MyBase.New(info, context)
           End Sub

       End Class

       ''' <summary>
       ''' Thrown when the UPDLOCK read reports that the row is locked.
       ''' </summary>
       <Serializable()> _
       Public Class eaDepreciationClassDataLockedException : Inherits DataLockedException
           Public Sub New()
               MyBase.New()
           End Sub
           Public Sub New(ByVal message As String)
               MyBase.New(message)
           End Sub
           Public Sub New(ByVal message As String, ByVal inner As System.Exception)
               MyBase.New(message, inner)
           End Sub

           Protected Sub New(ByVal info As  _
               SerializationInfo, ByVal context As StreamingContext)
               MyBase.New(info, context)
           End Sub

       End Class

       ''' <summary>
       ''' Thrown when the stored row is missing or differs from the values captured when it was
       ''' loaded.
       ''' </summary>
       <Serializable()> _
       Public Class eaDepreciationClassDataChangedException : Inherits DataChangedException
           Public Sub New()
               MyBase.New()
           End Sub
           Public Sub New(ByVal message As String)
               MyBase.New(message)
           End Sub
           Public Sub New(ByVal message As String, ByVal inner As System.Exception)
               MyBase.New(message, inner)
           End Sub

           Protected Sub New(ByVal info As  _
               SerializationInfo, ByVal context As StreamingContext)
               MyBase.New(info, context)
           End Sub

       End Class

       ''' <summary>
       ''' The signature shared by the Updating and Updated events. The sender is the adapter
       ''' instance.
       ''' </summary>
       Public Delegate Sub eaDepreciationClassUpdateEventHandler(ByVal sender As Object, ByVal e As eaDepreciationClassEventArgs)
   End Class
