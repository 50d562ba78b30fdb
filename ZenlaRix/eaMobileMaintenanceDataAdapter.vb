' Reads and writes rows of the SQL Server eaMobileMaintenance table through a typed
' eaMobileMaintenanceDataSet, implementing both IDataAdapter and IeaMobileMaintenanceDataAdapter.
' Each public fill, count and update call first runs InitializeMembers, which builds a fresh
' DataStore and resets the per-call fields, and ends with Cleanup, which disposes that store, so
' class-level state only lasts for one call. Reads build a SELECT that is optionally limited with
' TOP or paged with ROW_NUMBER. The Scan and Load methods then copy each reader row into the
' shared current-row field and append it to the dataset table. Update walks the table inside one
' database transaction and sends each changed row to an insert, update or delete; updates and
' deletes first re-read the stored row under UPDLOCK and compare it with the row's original
' values, and Updating and Updated events are raised around each statement.
Imports System.Data.Common

Imports Deklarit.Data
Imports Deklarit.Data.Helpers
Imports Deklarit.Utils
Imports Deklarit.Utils.ResourceManager

''' <summary>
''' All working state, including the current row, the open reader, the mode and the DataStore, is
''' kept in instance fields that every public call overwrites, so one instance can serve only one
''' call at a time.
''' </summary>
Public Class eaMobileMaintenanceDataAdapter
    Implements System.Data.IDataAdapter, IeaMobileMaintenanceDataAdapter

    Private eaMobileMaintenanceSet As eaMobileMaintenanceDataSet
    ''' <summary>
    ''' This transaction is passed to each GetReadWriteConnection call. When it is Nothing at the
    ''' start of a call, Initialize takes it from the thread's named data slot.
    ''' </summary>
    Public Property Transaction() As System.Data.IDbTransaction
        Get
            Transaction = daCurrentTransaction
        End Get
        Set(ByVal value As System.Data.IDbTransaction)
            daCurrentTransaction = value
        End Set
    End Property
    ''' <summary>
    ''' Backing store for Transaction. It is not reset by InitializeMembers, so a transaction that
    ''' was set stays in effect across calls.
    ''' </summary>
    Private daCurrentTransaction As System.Data.IDbTransaction
    ''' <summary>
    ''' Must run before any use of dsDefault, because Cleanup disposes the store at the end of every
    ''' call. The order matters: Initialize loads the resource managers and resets the scan and
    ''' concurrency fields, and only then is the SQL Server DataStore created, using the configured
    ''' connection string and the transaction slot name.
    ''' </summary>
    Private Sub InitializeMembers()
        eaMobileMaintenanceSet = New eaMobileMaintenanceDataSet()
        Initialize()
        dsDefault = New DataStore(New SqlServer2005Handler(), "System.Data.SqlClient", Configuration.ConnectionString, DeklaritTransaction.TransactionSlotName)
    End Sub
    ''' <summary>
    ''' The row that the scan methods write reader values into and that the insert, update and
    ''' delete methods read parameters from. Fill methods point it at a new detached row, Update
    ''' points it at each table row in turn, and LoadData leaves it at the last row of the table.
    ''' </summary>
    Private roweaMobileMaintenance As eaMobileMaintenanceDataSet.eaMobileMaintenanceRow
    ''' <summary>
    ''' Stays Nothing until GetFillParameters has been called. After that, Fill(dataSet) loads only
    ''' the single row whose key is in element 0, instead of loading every row.
    ''' </summary>
    Private fillDataParameters As DbParameter()

#Region " Message resources "
    ' Instance of the Resource manager. This is used to access
    ' the localizable resources.
    Private resourceManagerMessages As Resources.ResourceManager
    ' Instance of the table resource manager to access
    ' the localizable table and column names.
    Private resourceManagerTables As Resources.ResourceManager
#End Region
#Region "Select expressions"
    ''' <summary>
    ''' The column list shared by every scan SELECT. Its order fixes the reader ordinals 0 to 5 that
    ''' ScanLoadEamobilemaintenance reads, so the two must be changed together.
    ''' </summary>
    Private ReadOnly m_SelectString64 As String = "TM1.[MobileMaintenanceID], TM1.[MobileMaintenanceAssetNo], TM1.[MobileMaintenanceNotes], TM1.[MobileMaintenanceCompletionDate], TM1.[ConditionID], TM1.[ContactID]"
#End Region
#Region "Delegates and events"
    Public Delegate Sub eaMobileMaintenanceUpdateEventHandler(ByVal sender As Object, ByVal e As eaMobileMaintenanceEventArgs)
    Public Event eaMobileMaintenanceUpdated As eaMobileMaintenanceUpdateEventHandler
    ''' <summary>
    ''' eaMobileMaintenanceUpdatedEvent is the backing field that VB generates for the event. The
    ''' event is raised only when at least one handler is attached.
    ''' </summary>
    Private Sub OneaMobileMaintenanceUpdated(ByVal e As eaMobileMaintenanceEventArgs)
        If Not (eaMobileMaintenanceUpdatedEvent Is Nothing) Then
            RaiseEvent eaMobileMaintenanceUpdated(Me, e)
        End If
    End Sub
    ''' <summary>
    ''' Raised from AfterConfirmEamobilemaintenance before the SQL for a row runs.
    ''' eaMobileMaintenanceUpdated is raised after the statement succeeds.
    ''' </summary>
    Public Event eaMobileMaintenanceUpdating As eaMobileMaintenanceUpdateEventHandler
    Private Sub OneaMobileMaintenanceUpdating(ByVal e As eaMobileMaintenanceEventArgs)
        If Not (eaMobileMaintenanceUpdatingEvent Is Nothing) Then
            RaiseEvent eaMobileMaintenanceUpdating(Me, e)
        End If
    End Sub
    ''' <summary>
    ''' Carries the affected row and the statement type (Insert, Update or Delete, or Select when
    ''' the mode was never changed) to both update events.
    ''' </summary>
    Public Class eaMobileMaintenanceEventArgs
        Inherits EventArgs

        Private m_statementType As StatementType
        Private m_dataRow As eaMobileMaintenanceDataSet.eaMobileMaintenanceRow
        Public Sub New(ByVal row As eaMobileMaintenanceDataSet.eaMobileMaintenanceRow, ByVal statementType As StatementType)
            m_dataRow = row
            m_statementType = statementType
        End Sub
        Public ReadOnly Property StatementType() As StatementType
            Get
                StatementType = m_statementType
            End Get
        End Property
        Public Property Row() As eaMobileMaintenanceDataSet.eaMobileMaintenanceRow
            Get
                Row = m_dataRow
            End Get
            Set(ByVal Value As eaMobileMaintenanceDataSet.eaMobileMaintenanceRow)
                m_dataRow = Value
            End Set
        End Property
    End Class
#End Region
#Region "Exception classes"

    ''' <summary>
    ''' Exception thrown when the requested data is not found.
    ''' </summary>
    <Serializable()> Public Class eaMobileMaintenanceNotFoundException
        Inherits Deklarit.DataNotFoundException
        ' Constructors required to conform to the expected behaviour.
        ' Prefer to comply with CA1032.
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
        ''' The serialization constructor, which lets the exception be rebuilt when it is
        ''' deserialized.
        ''' </summary>
        Protected Sub New(ByVal info As System.Runtime.Serialization.SerializationInfo, ByVal context As System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
        End Sub
    End Class
    ''' <summary>
    ''' Thrown by CheckIntegrityErrorsEamobilemaintenance when the row's ConditionID has no match in
    ''' eaCondition.
    ''' </summary>
    <Serializable()> Public Class eaConditionForeignKeyNotFoundException
        Inherits Deklarit.ForeignKeyNotFoundException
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
    ''' Thrown by CheckIntegrityErrorsEamobilemaintenance when the row's ContactID has no match in
    ''' xContacts.
    ''' </summary>
    <Serializable()> Public Class xContactsForeignKeyNotFoundException
        Inherits Deklarit.ForeignKeyNotFoundException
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
    ''' Thrown at the end of CheckIntegrityErrorsEamobilemaintenance when both parent lookups find
    ''' their rows but the database still reported a foreign-key error.
    ''' </summary>
    <Serializable()> Public Class ForeignKeyNotFoundException
        Inherits Deklarit.ForeignKeyNotFoundException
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
    ''' Exception thrown when data at the database was locked.
    ''' </summary>
    <Serializable()> Public Class eaMobileMaintenanceDataLockedException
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
    ''' Exception thrown when the data received to update is different from the one at the database.
    ''' </summary>
    <Serializable()> Public Class eaMobileMaintenanceDataChangedException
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
#End Region

#Region " Member variables "

    ''' <summary>
    ''' The record counter used in many methods.
    ''' </summary>
    Private recordCount As Int32
    ''' <summary>
    ''' The statement to be executed.
    ''' </summary>
    Private scmdbuf As String
    ''' <summary>
    ''' The WHERE clause used in the fill statement.
    ''' </summary>
    Private m_WhereString As String

    ''' <summary>
    ''' True if the current row will be deleted.
    ''' </summary>
    Private _Gxremove As Boolean

#End Region

#Region " Things that GxMain normally has "
    ''' <summary>
    ''' Recreated by every InitializeMembers call and disposed by every Cleanup call. It supplies
    ''' the connection, the parameters and the typed getters in dsDefault.Db.
    ''' </summary>
    Private dsDefault As DataStore

    ''' <summary>
    ''' Obtained from dsDefault for each call, bound to daCurrentTransaction. All commands in the
    ''' call, including the explicit transaction in Update, go through it.
    ''' </summary>
    Private connDefault As ReadWriteConnection
#End Region

    ''' <summary>
    ''' Does no setup. The data store, resources and transaction are all prepared per call by
    ''' InitializeMembers.
    ''' </summary>
    Sub New()
    End Sub

#Region "IDataAdapter members"

    ''' <summary>
    ''' The getter always reports Passthrough and the setter discards the value, so callers cannot
    ''' change mapping behaviour.
    ''' </summary>
    Public Property MissingMappingAction() As System.Data.MissingMappingAction Implements System.Data.IDataAdapter.MissingMappingAction
        Get
            Return System.Data.MissingMappingAction.Passthrough
        End Get
        Set(ByVal Value As System.Data.MissingMappingAction)
        End Set
    End Property

    ''' <summary>
    ''' The getter always reports Ignore and the setter discards the value. Schema handling is fixed
    ''' by the typed dataset.
    ''' </summary>
    Public Property MissingSchemaAction() As System.Data.MissingSchemaAction Implements System.Data.IDataAdapter.MissingSchemaAction
        Get
            Return System.Data.MissingSchemaAction.Ignore
        End Get
        Set(ByVal Value As System.Data.MissingSchemaAction)
        End Set
    End Property

    ''' <summary>
    ''' Returns a new, empty collection on each get, so any mappings a caller adds to it are lost.
    ''' </summary>
    Public ReadOnly Property TableMappings() As System.Data.ITableMappingCollection Implements System.Data.IDataAdapter.TableMappings
        Get
            Return New DataTableMappingCollection()
        End Get
    End Property

    ''' <summary>
    ''' Does not query the database and ignores schemaType. It returns the tables the dataset
    ''' already holds. For example, a dataset with 2 tables yields a 2-element array, and one with 0
    ''' tables yields an empty array.
    ''' </summary>
    Public Overridable Function FillSchema(ByVal dataSet As System.Data.DataSet, ByVal schemaType As System.Data.SchemaType) As System.Data.DataTable() Implements System.Data.IDataAdapter.FillSchema
        ' The VB array bound is the upper index, so Count - 1 gives exactly Count slots; for Count
        ' = 0 the bound is -1, which gives an empty array.
        Dim sTable As System.Data.DataTable() = New System.Data.DataTable(dataSet.Tables.Count - 1) {}
        dataSet.Tables.CopyTo(sTable, 0)
        Return sTable
    End Function

#End Region

#Region "Main Fill"

#Region "Single dataset fills"

    ''' <summary>
    ''' Fill a dataset table with a object compatible with IDataRecord
    ''' </summary>
    Public Overridable Function Fill(ByVal dataSet As eaMobileMaintenanceDataSet, ByVal dataRecord As System.Data.IDataRecord) As Int32
        ' Takes only the key column from the record and delegates to the key fill. CLng throws if
        ' the value is DBNull or is not numeric.
        Return Me.Fill(dataSet, CLng(dataRecord.Item("MobileMaintenanceID")))
    End Function

    ''' <summary>
    ''' Fill a dataset table with the key held in a DataRow
    ''' </summary>
    Public Overridable Function Fill(ByVal dataSet As eaMobileMaintenanceDataSet, ByVal dataRecord As System.Data.DataRow) As Int32
        ' Same as the IDataRecord overload. Only the row's current MobileMaintenanceID value is
        ' used.
        Return Me.Fill(dataSet, CLng(dataRecord.Item("MobileMaintenanceID")))
    End Function

    ''' <summary>
    ''' Fills a dataset table with a single row selected by its primary key.
    ''' </summary>
    Public Overridable Function Fill(ByVal dataSet As eaMobileMaintenanceDataSet, ByVal mobileMaintenanceID As Int64) As Int32 Implements IeaMobileMaintenanceDataAdapter.Fill

        ' FillByMobileMaintenanceID returns False when no row was loaded. That case becomes the
        ' not-found exception, whose message is formatted from the "inex" resource and the
        ' localized table name.
        If Not (FillByMobileMaintenanceID(dataSet, mobileMaintenanceID)) Then
            Throw New eaMobileMaintenanceNotFoundException(String.Format(System.Globalization.CultureInfo.InvariantCulture, resourceManagerMessages.GetString("inex"), resourceManagerTables.GetString("eaMobileMaintenance")))
        End If
        ' Returns 0, not the number of rows loaded. Callers learn about a missing row only through
        ' the exception.
        Return 0
    End Function

    ''' <summary>
    ''' Fills a dataset table with its primary key fields.
    ''' </summary>
    Public Overridable Function Fill(ByVal dataSet As eaMobileMaintenanceDataSet) As Int32 Implements IeaMobileMaintenanceDataAdapter.Fill
        ' Taken only after GetFillParameters has created the parameter array. The parameter's
        ' Value text must parse as Int64, for example 42 or "42", or Int64.Parse throws.
        If Not fillDataParameters Is Nothing Then
            Me.Fill(dataSet, Int64.Parse(fillDataParameters(0).Value.ToString()))
        Else
            Try
                InitializeMembers()
                connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)
                eaMobileMaintenanceSet = dataSet
                ' startRow 0 with maxRows -1 means no TOP and no paging, so every row of the table
                ' is appended.
                LoadChildEamobilemaintenance(0, -1)
                ' Marks the loaded rows Unchanged, so a later Update does not send them back as
                ' inserts.
                dataSet.AcceptChanges()
            Finally
                Cleanup()
            End Try
        End If
        Return 0
    End Function

    ''' <summary>
    ''' Fills a dataset table with a single row selected by a key.
    ''' </summary>
    Public Overridable Function FillByMobileMaintenanceID(ByVal dataSet As eaMobileMaintenanceDataSet, ByVal mobileMaintenanceID As Int64) As Boolean Implements IeaMobileMaintenanceDataAdapter.FillByMobileMaintenanceID
        ' The key is placed on a detached row because ScanByMobileMaintenanceID reads its
        ' parameter value from roweaMobileMaintenance. ScanLoad then overwrites that row with the
        ' fetched columns before it is added to the table.
        InitializeMembers()
        Try
        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)
        eaMobileMaintenanceSet = dataSet
        roweaMobileMaintenance = eaMobileMaintenanceSet.eaMobileMaintenance.NeweaMobileMaintenanceRow()
        roweaMobileMaintenance.MobileMaintenanceID = mobileMaintenanceID
            LoadByMobileMaintenanceID(0, -1)
            dataSet.AcceptChanges()
        Finally
            Cleanup()
        End Try
        ' RcdFound64 is 1 only when LoadDataEamobilemaintenance added at least one row, because it
        ' sets 1 after counting rows greater than 0. Otherwise it stays 0, and the result is
        ' False.
        If RcdFound64 = 0 Then
            Return False
        End If
        Return True
    End Function

    ''' <summary>
    ''' Fills a dataset table with all the rows selected by a foreign key.
    ''' </summary>
    Public Overridable Function FillByConditionID(ByVal dataSet As eaMobileMaintenanceDataSet, ByVal conditionID As Int64) As Int32 Implements IeaMobileMaintenanceDataAdapter.FillByConditionID
        ' Loads every row whose ConditionID matches, ordered by MobileMaintenanceID. The detached
        ' row only carries the filter value into ScanByConditionID.
        InitializeMembers()
        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)
        eaMobileMaintenanceSet = dataSet
        roweaMobileMaintenance = eaMobileMaintenanceSet.eaMobileMaintenance.NeweaMobileMaintenanceRow()
        roweaMobileMaintenance.ConditionID = conditionID
        Try
            LoadByConditionID(0, -1)
            dataSet.AcceptChanges()
        Finally
            Cleanup()
        End Try
        Return 0
    End Function

    ''' <summary>
    ''' Fills a dataset table with the selected page of rows.
    ''' </summary>
    Public Overridable Function FillPageByConditionID(ByVal dataSet As eaMobileMaintenanceDataSet, ByVal conditionID As Int64, ByVal startRow As Int32, ByVal maxRows As Int32) As Int32 Implements IeaMobileMaintenanceDataAdapter.FillPageByConditionID
        ' A page selects rows startRow + 1 through startRow + maxRows of the matching set. For
        ' example, startRow 20 with maxRows 10 gives rows 21 to 30, startRow 0 with maxRows 10
        ' gives TOP 10, and a negative maxRows returns all matches.
        InitializeMembers()
        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)
        eaMobileMaintenanceSet = dataSet
        roweaMobileMaintenance = eaMobileMaintenanceSet.eaMobileMaintenance.NeweaMobileMaintenanceRow()
        roweaMobileMaintenance.ConditionID = conditionID
        Try
            LoadByConditionID(startRow, maxRows)
            dataSet.AcceptChanges()
        Finally
            Cleanup()
        End Try
        Return 0
    End Function

    ''' <summary>
    ''' Gets the record count for a query which is expressed in Strongly-typed DataAdapter.
    ''' </summary>
    Public Overridable Function GetRecordCountByConditionID(ByVal conditionID As Int64) As Int32 Implements IeaMobileMaintenanceDataAdapter.GetRecordCountByConditionID
        ' InitializeMembers sits inside the Try here, so Cleanup always disposes the store, even
        ' when the count query fails.
        Dim iGetRecordCount As Int32
        Try
            InitializeMembers()
            iGetRecordCount = GetInternalRecordCountByConditionID(conditionID)
        Finally
            Cleanup()
        End Try
        Return iGetRecordCount
    End Function
    ''' <summary>
    ''' Uses NOLOCK, so the count can include uncommitted rows and is not tied to Update's locking.
    ''' </summary>
    Private Function GetInternalRecordCountByConditionID(ByVal conditionID As Int64) As Int32
        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)
        ' Constructs the SELECT COUNT statement.
        cmeaMobileMaintenanceSelect1 = connDefault.GetCommand("SELECT COUNT(*) FROM [eaMobileMaintenance] WITH (NOLOCK) WHERE [ConditionID] = @ConditionID ", False)

        ' Parameters are added only when the command has none, so a command that comes back with
        ' its parameter already attached is not given a duplicate.
        If cmeaMobileMaintenanceSelect1.IDbCommand.Parameters.Count = 0 Then
            cmeaMobileMaintenanceSelect1.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@ConditionID", DbType.Int64))
        End If
        cmeaMobileMaintenanceSelect1.SetParameter(0, conditionID)
        eaMobileMaintenanceSelect1 = cmeaMobileMaintenanceSelect1.FetchData()

        ' A NULL result is treated as 0. COUNT(*) yields an int, which is why GetInt32 is used.
        If eaMobileMaintenanceSelect1.IsDBNull(0) Then
            recordCount = 0
        Else
            recordCount = eaMobileMaintenanceSelect1.GetInt32(0)
        End If
        eaMobileMaintenanceSelect1.Close()

        Return recordCount
    End Function

    ''' <summary>
    ''' Fills a dataset table with all the rows selected by a foreign key.
    ''' </summary>
    Public Overridable Function FillByContactID(ByVal dataSet As eaMobileMaintenanceDataSet, ByVal contactID As Int64) As Int32 Implements IeaMobileMaintenanceDataAdapter.FillByContactID
        ' Same flow as FillByConditionID, filtering on ContactID instead.
        InitializeMembers()
        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)
        eaMobileMaintenanceSet = dataSet
        roweaMobileMaintenance = eaMobileMaintenanceSet.eaMobileMaintenance.NeweaMobileMaintenanceRow()
        roweaMobileMaintenance.ContactID = contactID
        Try
            LoadByContactID(0, -1)
            dataSet.AcceptChanges()
        Finally
            Cleanup()
        End Try
        Return 0
    End Function

    ''' <summary>
    ''' Fills a dataset table with the selected page of rows.
    ''' </summary>
    Public Overridable Function FillPageByContactID(ByVal dataSet As eaMobileMaintenanceDataSet, ByVal contactID As Int64, ByVal startRow As Int32, ByVal maxRows As Int32) As Int32 Implements IeaMobileMaintenanceDataAdapter.FillPageByContactID
        ' The same paging rules as FillPageByConditionID apply. For example, startRow 5 with
        ' maxRows 5 yields matches 6 to 10.
        InitializeMembers()
        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)
        eaMobileMaintenanceSet = dataSet
        roweaMobileMaintenance = eaMobileMaintenanceSet.eaMobileMaintenance.NeweaMobileMaintenanceRow()
        roweaMobileMaintenance.ContactID = contactID
        Try
            LoadByContactID(startRow, maxRows)
            dataSet.AcceptChanges()
        Finally
            Cleanup()
        End Try
        Return 0
    End Function

    ''' <summary>
    ''' Gets the record count for a query which is expressed in Strongly-typed DataAdapter.
    ''' </summary>
    Public Overridable Function GetRecordCountByContactID(ByVal contactID As Int64) As Int32 Implements IeaMobileMaintenanceDataAdapter.GetRecordCountByContactID
        ' Wraps the internal count in InitializeMembers and Cleanup, as the other count methods
        ' do.
        Dim iGetRecordCount As Int32
        Try
            InitializeMembers()
            iGetRecordCount = GetInternalRecordCountByContactID(contactID)
        Finally
            Cleanup()
        End Try
        Return iGetRecordCount
    End Function
    ''' <summary>
    ''' The same pattern as the ConditionID count, on the ContactID column, using the second command
    ''' and reader pair.
    ''' </summary>
    Private Function GetInternalRecordCountByContactID(ByVal contactID As Int64) As Int32
        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)
        ' Constructs the SELECT COUNT statement.
        cmeaMobileMaintenanceSelect2 = connDefault.GetCommand("SELECT COUNT(*) FROM [eaMobileMaintenance] WITH (NOLOCK) WHERE [ContactID] = @ContactID ", False)

        If cmeaMobileMaintenanceSelect2.IDbCommand.Parameters.Count = 0 Then
            cmeaMobileMaintenanceSelect2.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@ContactID", DbType.Int64))
        End If
        cmeaMobileMaintenanceSelect2.SetParameter(0, contactID)
        eaMobileMaintenanceSelect2 = cmeaMobileMaintenanceSelect2.FetchData()

        If eaMobileMaintenanceSelect2.IsDBNull(0) Then
            recordCount = 0
        Else
            recordCount = eaMobileMaintenanceSelect2.GetInt32(0)
        End If
        eaMobileMaintenanceSelect2.Close()

        Return recordCount
    End Function

#End Region

    ''' <summary>
    ''' A typed dataset is filled in place. Any other DataSet gets a temporary typed set filled and
    ''' then merged into it, which adds or updates the eaMobileMaintenance table in the caller's
    ''' set. A Nothing argument is treated like an untyped one, and then Merge is called on Nothing.
    ''' </summary>
    Public Overridable Function Fill(ByVal dataSet As System.Data.DataSet) As Int32 Implements System.Data.IDataAdapter.Fill, IeaMobileMaintenanceDataAdapter.Fill
        eaMobileMaintenanceSet = TryCast(dataSet, eaMobileMaintenanceDataSet)
        If eaMobileMaintenanceSet Is Nothing Then
            eaMobileMaintenanceSet = New eaMobileMaintenanceDataSet()
            Me.Fill(eaMobileMaintenanceSet)
            dataSet.Merge(eaMobileMaintenanceSet)
        Else
            Return Me.Fill(eaMobileMaintenanceSet)
        End If
        Return 0
    End Function
#End Region

#Region "Paging Methods"

    ''' <summary>
    ''' Fills the page at the specified record offset.
    ''' </summary>
    Public Overridable Function FillPage(ByVal dataSet As eaMobileMaintenanceDataSet, ByVal startRow As Int32, ByVal maxRows As Int32) As Int32 Implements IeaMobileMaintenanceDataAdapter.FillPage
        ' Pages over the whole table, ordered by MobileMaintenanceID, with no filter. For example,
        ' startRow 0 with maxRows 25 returns the first 25 rows.
        InitializeMembers()
        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)
        eaMobileMaintenanceSet = dataSet
        Try
            LoadChildEamobilemaintenance(startRow, maxRows)
            dataSet.AcceptChanges()
        Finally
            Cleanup()
        End Try
        Return 0
    End Function

    ''' <summary>
    ''' Returns the record count.
    ''' </summary>
    Public Overridable Function GetRecordCount() As Int32 Implements IeaMobileMaintenanceDataAdapter.GetRecordCount
        Dim iGetRecordCount As Int32
        Try
            InitializeMembers()
            iGetRecordCount = GetInternalRecordCount()
        Finally
            Cleanup()
        End Try
        Return iGetRecordCount
    End Function
    ''' <summary>
    ''' Counts every row of the table with NOLOCK. There is no parameter to bind.
    ''' </summary>
    Private Function GetInternalRecordCount() As Int32
        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)
        ' Constructs the SELECT COUNT statement.
        cmeaMobileMaintenanceSelect3 = connDefault.GetCommand("SELECT COUNT(*) FROM [eaMobileMaintenance] WITH (NOLOCK) ", False)

        eaMobileMaintenanceSelect3 = cmeaMobileMaintenanceSelect3.FetchData()

        If eaMobileMaintenanceSelect3.IsDBNull(0) Then
            recordCount = 0
        Else
            recordCount = eaMobileMaintenanceSelect3.GetInt32(0)
        End If
        eaMobileMaintenanceSelect3.Close()

        Return recordCount
    End Function

#End Region

#Region "Misc Methods"

    ''' <summary>
    ''' Returns the expected parameters for the FILL method.
    ''' </summary>
    Public Overridable Function GetFillParameters() As System.Data.IDataParameter() Implements System.Data.IDataAdapter.GetFillParameters
        ' Builds the parameter array once and caches it in fillDataParameters. The same array is
        ' returned on later calls, so a Value that the caller sets on it is what Fill(dataSet)
        ' later parses as the key.
        If fillDataParameters Is Nothing Then
            ' The parameter is created through the SqlClient provider factory, to match the
            ' provider the DataStore uses.
            Dim dbFactory As DbProviderFactory = DbProviderFactories.GetFactory("System.Data.SqlClient")
            Dim eaMobileMaintenanceMobileMaintenanceIDParameter As DbParameter = dbFactory.CreateParameter()
            eaMobileMaintenanceMobileMaintenanceIDParameter.ParameterName = "MobileMaintenanceID"
            eaMobileMaintenanceMobileMaintenanceIDParameter.DbType = DbType.Int64

            fillDataParameters = New DbParameter() {eaMobileMaintenanceMobileMaintenanceIDParameter}
        End If
        Return fillDataParameters
    End Function

#End Region

#Region "Main Update"

    ''' <summary>
    ''' Every changed row is written inside one transaction. The rows are committed together, or, on
    ''' any exception, rolled back together and the exception is rethrown.
    ''' </summary>
    Public Overridable Function Update(ByVal dataSet As System.Data.DataSet) As Int32 Implements System.Data.IDataAdapter.Update, IeaMobileMaintenanceDataAdapter.Update
        InitializeMembers()
        ' CType throws InvalidCastException for a DataSet that is not an
        ' eaMobileMaintenanceDataSet. Nothing passes the cast and reaches the ArgumentException
        ' branch.
        eaMobileMaintenanceSet = CType(dataSet, eaMobileMaintenanceDataSet)
        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)

        If Not eaMobileMaintenanceSet Is Nothing Then
            Try
                ' The transaction is begun on connDefault, so every command that follows in the
                ' loop joins it.
                connDefault.BeginTransaction()
                Dim eaMobileMaintenanceITemp As eaMobileMaintenanceDataSet.eaMobileMaintenanceRow
                ' Rows marked Deleted are still in the table until AcceptChanges runs, so the loop
                ' visits them as well.
                For Each eaMobileMaintenanceITemp In eaMobileMaintenanceSet.eaMobileMaintenance
                    roweaMobileMaintenance = eaMobileMaintenanceITemp
                    ' Rows whose state IsRowChanged does not report as changed are skipped
                    ' entirely.
                    If IsRowChanged(roweaMobileMaintenance) Then
                        ' Must run before the branch. It sets Gx_mode and _Gxremove, captures the
                        ' original values for the concurrency check, and, for deleted rows,
                        ' replaces roweaMobileMaintenance with a row from
                        ' DataSetUtil.CloneOriginalDataRow.
                        ReadRowEamobilemaintenance()
                        If roweaMobileMaintenance.RowState = DataRowState.Added Then
                            InsertEamobilemaintenance()
                        Else
                            ' _Gxremove, not the row state, decides between delete and update,
                            ' because the current row may already be the clone made for a deleted
                            ' row.
                            If _Gxremove Then
                                Delete()
                            Else
                                UpdateEamobilemaintenance()
                            End If
                        End If
                    End If
                Next
                ' AcceptChanges runs after the commit, so a failed commit leaves the rows'
                ' pending changes in the dataset.
                connDefault.Commit()
                ' After a successful commit, AcceptChanges marks the inserted and updated rows
                ' Unchanged and removes the deleted rows from the dataset.
                dataSet.AcceptChanges()
            Catch e As Exception
                ' Undoes every statement already run in this Update before the exception is
                ' rethrown. The Finally block still disposes the store.
                connDefault.Rollback()
                Throw e
            Finally
                Cleanup()
            End Try
        Else
            ' The store was already created by InitializeMembers, so it is disposed before the
            ' argument exception is thrown.
            Cleanup()
            Throw New ArgumentException(resourceManagerMessages.GetString("nulldset"))
        End If
        Return 0
    End Function

#End Region

#Region "Main Insert/Update/Delete"

#Region "Load/Read"

    ''' <summary>
    ''' Appends the current row to the table. The caller must then create a new current row, or the
    ''' next scan would write into the row just added.
    ''' </summary>
    Private Sub LoadRowEamobilemaintenance()
        AddRowEamobilemaintenance()
    End Sub

    ''' <summary>
    ''' Reads the current row and keeps its original values for the concurrency check.
    ''' </summary>
    Private Sub ReadRowEamobilemaintenance()
        ' The statement type is derived from the row state, and it is later passed to the Updating
        ' event and read by the concurrency check to skip inserts.
        Gx_mode = Mode.FromRowState(roweaMobileMaintenance.RowState)

        ' Current values of a deleted row cannot be read or written, so the completion date is
        ' only passed through DateTimeUtil.ResetTimeObject for rows that are not deleted. The date
        ' parameters written to the database are typed as Date.
        If Not (roweaMobileMaintenance.RowState = DataRowState.Deleted) Then
            roweaMobileMaintenance.Item("MobileMaintenanceCompletionDate") = DateTimeUtil.ResetTimeObject(roweaMobileMaintenance.Item("MobileMaintenanceCompletionDate"))
        End If

        ' Modified and deleted rows keep the Original version, meaning the values as they were
        ' loaded, for comparison with the database. Added rows have no Original version, so their
        ' current values are stored; inserts skip the comparison anyway.
        If Not (roweaMobileMaintenance.RowState = DataRowState.Added) Then
            m__MobileMaintenanceAssetNoOriginal = roweaMobileMaintenance.Item("MobileMaintenanceAssetNo", DataRowVersion.Original)
            m__MobileMaintenanceNotesOriginal = roweaMobileMaintenance.Item("MobileMaintenanceNotes", DataRowVersion.Original)
            m__MobileMaintenanceCompletionDateOriginal = roweaMobileMaintenance.Item("MobileMaintenanceCompletionDate", DataRowVersion.Original)
            m__ConditionIDOriginal = roweaMobileMaintenance.Item("ConditionID", DataRowVersion.Original)
            m__ContactIDOriginal = roweaMobileMaintenance.Item("ContactID", DataRowVersion.Original)
        Else
            m__MobileMaintenanceAssetNoOriginal = roweaMobileMaintenance.Item("MobileMaintenanceAssetNo")
            m__MobileMaintenanceNotesOriginal = roweaMobileMaintenance.Item("MobileMaintenanceNotes")
            m__MobileMaintenanceCompletionDateOriginal = roweaMobileMaintenance.Item("MobileMaintenanceCompletionDate")
            m__ConditionIDOriginal = roweaMobileMaintenance.Item("ConditionID")
            m__ContactIDOriginal = roweaMobileMaintenance.Item("ContactID")
        End If

        ' Remembered separately because, after the next line, roweaMobileMaintenance no longer
        ' refers to the table row.
        _Gxremove = (roweaMobileMaintenance.RowState = DataRowState.Deleted)
        If _Gxremove Then
            roweaMobileMaintenance = DataSetUtil.CloneOriginalDataRow(roweaMobileMaintenance)
        End If

    End Sub

    ''' <summary>
    ''' Runs only after an insert or update reported ForeignKeyError. It probes eaCondition and then
    ''' xContacts and throws the matching exception for the first missing parent. When both parents
    ''' exist, it throws the general ForeignKeyNotFoundException instead, so every path out of this
    ''' method ends in an exception.
    ''' </summary>
    Private Sub CheckIntegrityErrorsEamobilemaintenance()
        Dim cmtest As ReadWriteCommand
        Dim rdrtest As System.Data.IDataReader

        ' The probe uses NOLOCK and tests only whether a row exists. The selected column is not
        ' read.
        cmtest = connDefault.GetCommand("SELECT [ConditionID] FROM [eaCondition] WITH (NOLOCK) WHERE [ConditionID] = @ConditionID ", False)
        If cmtest.IDbCommand.Parameters.Count = 0 Then
            cmtest.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@ConditionID", DbType.Int64))
        End If
        cmtest.SetParameter(0, roweaMobileMaintenance.Item("ConditionID"))
        rdrtest = cmtest.FetchData()
        If Not cmtest.HasMoreRows Then
            rdrtest.Close()
            Throw New eaConditionForeignKeyNotFoundException(String.Format(System.Globalization.CultureInfo.InvariantCulture, resourceManagerMessages.GetString("inex"), resourceManagerTables.GetString("eaCondition")))
        End If
        rdrtest.Close()
        cmtest = connDefault.GetCommand("SELECT [ContactID] FROM [xContacts] WITH (NOLOCK) WHERE [ContactID] = @ContactID ", False)
        If cmtest.IDbCommand.Parameters.Count = 0 Then
            cmtest.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@ContactID", DbType.Int64))
        End If
        cmtest.SetParameter(0, roweaMobileMaintenance.Item("ContactID"))
        rdrtest = cmtest.FetchData()
        If Not cmtest.HasMoreRows Then
            rdrtest.Close()
            Throw New xContactsForeignKeyNotFoundException(String.Format(System.Globalization.CultureInfo.InvariantCulture, resourceManagerMessages.GetString("inex"), resourceManagerTables.GetString("xContacts")))
        End If
        rdrtest.Close()
        ' Both parents were found, yet the statement still reported a foreign-key error. The
        ' general exception uses the "refinterror" message resource.
        Throw New ForeignKeyNotFoundException(resourceManagerMessages.GetString("refinterror"))
    End Sub

    ''' <summary>
    ''' Get the record by key.
    ''' </summary>
    Private Sub GetByPrimaryKey()
        ' Reads the row with the current row's key and, when it exists, overwrites all six columns
        ' and sets RcdFound64 to 1. When the key is missing, RcdFound64 is set to 0 and the row is
        ' left untouched.
        Dim cmdNew As ReadWriteCommand
        Dim rdrNew As System.Data.IDataReader
        cmdNew = connDefault.GetCommand("SELECT [MobileMaintenanceID], [MobileMaintenanceAssetNo], [MobileMaintenanceNotes], [MobileMaintenanceCompletionDate], [ConditionID], [ContactID] FROM [eaMobileMaintenance] WITH (NOLOCK) WHERE [MobileMaintenanceID] = @MobileMaintenanceID ", False)
        If cmdNew.IDbCommand.Parameters.Count = 0 Then
            cmdNew.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@MobileMaintenanceID", DbType.Int64))
        End If
        cmdNew.SetParameter(0, roweaMobileMaintenance.Item("MobileMaintenanceID"))
        rdrNew = cmdNew.FetchData()
        If cmdNew.HasMoreRows Then
            RcdFound64 = 1
            roweaMobileMaintenance.Item("MobileMaintenanceID") = dsDefault.Db.GetInt64(rdrNew, 0)
            roweaMobileMaintenance.Item("MobileMaintenanceAssetNo") = dsDefault.Db.GetString(rdrNew, 1)
            roweaMobileMaintenance.Item("MobileMaintenanceNotes") = dsDefault.Db.GetString(rdrNew, 2)
            roweaMobileMaintenance.Item("MobileMaintenanceCompletionDate") = dsDefault.Db.GetDateTime(rdrNew, 3)
            roweaMobileMaintenance.Item("ConditionID") = dsDefault.Db.GetInt64(rdrNew, 4)
            roweaMobileMaintenance.Item("ContactID") = dsDefault.Db.GetInt64(rdrNew, 5)
            ' Saves and restores the mode around a switch to Select, so Gx_mode leaves this method
            ' with the value it had on entry.
            sMode64 = Gx_mode
            Gx_mode = StatementType.Select
            Gx_mode = sMode64
        Else
            RcdFound64 = 0
        End If
        rdrNew.Close()
    End Sub

    ''' <summary>
    ''' Locks the record at the database and checks that it was not changed.
    ''' </summary>
    Private Sub CheckOptimisticConcurrencyEamobilemaintenance()
        ' Skipped for inserts. For updates and deletes, it re-reads the stored row under UPDLOCK
        ' inside Update's transaction, so other writers wait until the commit or rollback. It then
        ' compares every non-key column with the captured originals.
        Dim cmoptimistic As ReadWriteCommand
        Dim rdrOptimistic As System.Data.IDataReader
        If Not (Gx_mode = StatementType.Insert) Then
            cmoptimistic = connDefault.GetCommand("SELECT [MobileMaintenanceID], [MobileMaintenanceAssetNo], [MobileMaintenanceNotes], [MobileMaintenanceCompletionDate], [ConditionID], [ContactID] FROM [eaMobileMaintenance] WITH (UPDLOCK) WHERE [MobileMaintenanceID] = @MobileMaintenanceID ", False)
            If cmoptimistic.IDbCommand.Parameters.Count = 0 Then
                cmoptimistic.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@MobileMaintenanceID", DbType.Int64))
            End If
            cmoptimistic.SetParameter(0, roweaMobileMaintenance.Item("MobileMaintenanceID"))
            rdrOptimistic = cmoptimistic.FetchData()
            ' A lock reported by the command becomes eaMobileMaintenanceDataLockedException, with
            ' the "lock" message and the table name.
            If cmoptimistic.Locked Then
                rdrOptimistic.Close()
                Throw New eaMobileMaintenanceDataLockedException(String.Format(System.Globalization.CultureInfo.InvariantCulture, resourceManagerMessages.GetString("lock"), resourceManagerTables.GetString("eaMobileMaintenance")))
            Else
                Dim rowChanged As Boolean
                rowChanged = False
                ' A row that no longer exists counts as changed. OrElse skips reading column 1
                ' when there is no row. For example, an original asset number "A1" against a
                ' stored "A2" sets rowChanged.
                If Not (cmoptimistic.HasMoreRows) OrElse Not (StringUtil.ObjectStringEquals(m__MobileMaintenanceAssetNoOriginal, dsDefault.Db.GetString(rdrOptimistic, 1))) Then
                    rowChanged = True
                End If
                ' Each later test runs only while no difference has been found yet, so the first
                ' mismatching column ends the comparison.
                If Not (rowChanged) AndAlso Not (StringUtil.ObjectStringEquals(m__MobileMaintenanceNotesOriginal, dsDefault.Db.GetString(rdrOptimistic, 2))) Then
                    rowChanged = True
                End If
                ' Dates are compared with DateTimeUtil.ObjectDateEquals instead of plain equality,
                ' because the originals are boxed objects.
                If Not (rowChanged) AndAlso Not (DateTimeUtil.ObjectDateEquals(m__MobileMaintenanceCompletionDateOriginal, dsDefault.Db.GetDateTime(rdrOptimistic, 3))) Then
                    rowChanged = True
                End If
                ' The original is a boxed value, so Equals is used. A boxed Int64 of 7 equals a
                ' stored 7, while an original of DBNull never equals a stored value.
                If Not (rowChanged) AndAlso Not (m__ConditionIDOriginal.Equals(dsDefault.Db.GetInt64(rdrOptimistic, 4))) Then
                    rowChanged = True
                End If
                If Not (rowChanged) AndAlso Not (m__ContactIDOriginal.Equals(dsDefault.Db.GetInt64(rdrOptimistic, 5))) Then
                    rowChanged = True
                End If
                ' Any difference aborts the write with the "waschg" message. Because this runs
                ' inside Update's Try, the whole transaction is then rolled back.
                If rowChanged Then
                    rdrOptimistic.Close()
                    Throw New eaMobileMaintenanceDataChangedException(String.Format(System.Globalization.CultureInfo.InvariantCulture, resourceManagerMessages.GetString("waschg"), resourceManagerTables.GetString("eaMobileMaintenance")))
                End If
                rdrOptimistic.Close()
            End If
        End If
    End Sub

#End Region

#Region "Insert"

    ''' <summary>
    ''' Gx_mode is Insert here, set by ReadRowEamobilemaintenance, so the concurrency call does
    ''' nothing and only the Updating event fires before the INSERT.
    ''' </summary>
    Private Sub InsertEamobilemaintenance()
        CheckOptimisticConcurrencyEamobilemaintenance()
        AfterConfirmEamobilemaintenance()
        Dim cmdInsert As ReadWriteCommand
        Dim rdrInsert As System.Data.IDataReader
        '
        ' Insert record's row to eaMobileMaintenance.
        '
        cmdInsert = connDefault.GetCommand("INSERT INTO [eaMobileMaintenance] ([MobileMaintenanceAssetNo], [MobileMaintenanceNotes], [MobileMaintenanceCompletionDate], [ConditionID], [ContactID]) VALUES (@MobileMaintenanceAssetNo, @MobileMaintenanceNotes, @MobileMaintenanceCompletionDate, @ConditionID, @ContactID); SELECT SCOPE_IDENTITY()", False)

        ' The two text parameters are sized at 50 characters, and the completion date is sent as a
        ' Date.
        If cmdInsert.IDbCommand.Parameters.Count = 0 Then
            cmdInsert.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@MobileMaintenanceAssetNo", DbType.String, 50))
            cmdInsert.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@MobileMaintenanceNotes", DbType.String, 50))
            cmdInsert.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@MobileMaintenanceCompletionDate", DbType.Date))
            cmdInsert.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@ConditionID", DbType.Int64))
            cmdInsert.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@ContactID", DbType.Int64))
        End If
        ' Adds DataChanged and DupKey to the command's error mask. The flags ForeignKeyError and
        ' DupKey are then read from the command after FetchData.
        cmdInsert.ErrorMask = cmdInsert.ErrorMask Or ErrorMask.DataChanged
        cmdInsert.ErrorMask = cmdInsert.ErrorMask Or ErrorMask.DupKey
        cmdInsert.SetParameter(0, roweaMobileMaintenance.Item("MobileMaintenanceAssetNo"))
        cmdInsert.SetParameter(1, roweaMobileMaintenance.Item("MobileMaintenanceNotes"))
        cmdInsert.SetParameterDateObject(2, roweaMobileMaintenance.Item("MobileMaintenanceCompletionDate"))
        cmdInsert.SetParameter(3, roweaMobileMaintenance.Item("ConditionID"))
        cmdInsert.SetParameter(4, roweaMobileMaintenance.Item("ContactID"))

        rdrInsert = cmdInsert.FetchData()
        ' The identity is read only when the insert succeeded. For example, if the database
        ' assigns 1001, SCOPE_IDENTITY returns 1001 as a decimal, and the row's
        ' MobileMaintenanceID becomes the Int64 1001.
        If Not (cmdInsert.ForeignKeyError OrElse cmdInsert.DupKey) Then
            'insert eaMobileMaintenance Obtain the replaced source columns.
            roweaMobileMaintenance.MobileMaintenanceID = System.Convert.ToInt64(rdrInsert.GetDecimal(0))
        End If
        rdrInsert.Close()

        ' A foreign-key failure is turned into one of the typed exceptions by probing the parent
        ' tables.
        If cmdInsert.ForeignKeyError Then
            'insert eaMobileMaintenance Check integrity errors.
            CheckIntegrityErrorsEamobilemaintenance()
        End If
        ' A duplicate key is raised as ConstraintException, with the fixed text "Duplicate key in"
        ' followed by the localized table name.
        If cmdInsert.DupKey Then
            Throw New System.Data.ConstraintException(String.Format(System.Globalization.CultureInfo.InvariantCulture, "Duplicate key in {0}", resourceManagerTables.GetString("eaMobileMaintenance")))
        End If


        ' The Updated event sees the row after its new key has been written back.
        OneaMobileMaintenanceUpdated(New eaMobileMaintenanceEventArgs(roweaMobileMaintenance, StatementType.Insert))
        EndLevelEamobilemaintenance()
    End Sub

#End Region

#Region "Update"

    ''' <summary>
    ''' Runs the UPDLOCK comparison first, so a row that changed since it was loaded raises
    ''' DataChangedException before any column is written.
    ''' </summary>
    Private Sub UpdateEamobilemaintenance()
        CheckOptimisticConcurrencyEamobilemaintenance()
        AfterConfirmEamobilemaintenance()
        Dim cmdUpdate As ReadWriteCommand
        '
        ' Modifies record's row at eaMobileMaintenance.
        '
        cmdUpdate = connDefault.GetCommand("UPDATE [eaMobileMaintenance] SET [MobileMaintenanceAssetNo]=@MobileMaintenanceAssetNo, [MobileMaintenanceNotes]=@MobileMaintenanceNotes, [MobileMaintenanceCompletionDate]=@MobileMaintenanceCompletionDate, [ConditionID]=@ConditionID, [ContactID]=@ContactID  WHERE [MobileMaintenanceID] = @MobileMaintenanceID", False)
        If cmdUpdate.IDbCommand.Parameters.Count = 0 Then
            cmdUpdate.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@MobileMaintenanceAssetNo", DbType.String, 50))
            cmdUpdate.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@MobileMaintenanceNotes", DbType.String, 50))
            cmdUpdate.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@MobileMaintenanceCompletionDate", DbType.Date))
            cmdUpdate.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@ConditionID", DbType.Int64))
            cmdUpdate.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@ContactID", DbType.Int64))
            cmdUpdate.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@MobileMaintenanceID", DbType.Int64))
        End If
        cmdUpdate.ErrorMask = cmdUpdate.ErrorMask Or ErrorMask.DataChanged
        cmdUpdate.SetParameter(0, roweaMobileMaintenance.Item("MobileMaintenanceAssetNo"))
        cmdUpdate.SetParameter(1, roweaMobileMaintenance.Item("MobileMaintenanceNotes"))
        cmdUpdate.SetParameterDateObject(2, roweaMobileMaintenance.Item("MobileMaintenanceCompletionDate"))
        cmdUpdate.SetParameter(3, roweaMobileMaintenance.Item("ConditionID"))
        cmdUpdate.SetParameter(4, roweaMobileMaintenance.Item("ContactID"))

        ' The key is parameter 5 because it is added last, after the five SET parameters, matching
        ' the order of the parameter list.
        cmdUpdate.SetParameter(5, roweaMobileMaintenance.Item("MobileMaintenanceID"))

        ' ExecuteStmt runs the statement without a reader. Only ForeignKeyError is checked after
        ' it.
        cmdUpdate.ExecuteStmt()
        If cmdUpdate.ForeignKeyError Then
            'update eaMobileMaintenance Check integrity errors.
            CheckIntegrityErrorsEamobilemaintenance()
        End If

        OneaMobileMaintenanceUpdated(New eaMobileMaintenanceEventArgs(roweaMobileMaintenance, StatementType.Update))
        EndLevelEamobilemaintenance()
    End Sub

#End Region

#Region "Delete"

    Private Sub Delete()
        ' The mode is forced to Delete so the concurrency check runs and the Updating event
        ' reports Delete.
        Gx_mode = StatementType.Delete
        CheckOptimisticConcurrencyEamobilemaintenance()
        AfterConfirmEamobilemaintenance()
        Dim cmdDelete As ReadWriteCommand
        '
        ' Deletes record's row at eaMobileMaintenance.
        '
        cmdDelete = connDefault.GetCommand("DELETE FROM [eaMobileMaintenance]  WHERE [MobileMaintenanceID] = @MobileMaintenanceID", False)
        If cmdDelete.IDbCommand.Parameters.Count = 0 Then
            cmdDelete.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@MobileMaintenanceID", DbType.Int64))
        End If
        cmdDelete.ErrorMask = cmdDelete.ErrorMask Or ErrorMask.DataChanged
        cmdDelete.SetParameter(0, roweaMobileMaintenance.Item("MobileMaintenanceID"))
        cmdDelete.ExecuteStmt()
        OneaMobileMaintenanceUpdated(New eaMobileMaintenanceEventArgs(roweaMobileMaintenance, StatementType.Delete))
        ' Deletes the row held in roweaMobileMaintenance, which for a deleted table row is the one
        ' returned by CloneOriginalDataRow.
        roweaMobileMaintenance.Delete()
        ' Saves and restores Gx_mode around EndLevelEamobilemaintenance, so the mode after this
        ' method is the one it had before the reset.
        sMode64 = Gx_mode
        Gx_mode = StatementType.Delete
        EndLevelEamobilemaintenance()
        Gx_mode = sMode64
    End Sub

#End Region

    ''' <summary>
    ''' Resets IsModified at the end of every insert, update and delete.
    ''' </summary>
    Private Sub EndLevelEamobilemaintenance()
        IsModified = 0
    End Sub

#End Region

#Region "Main Select"

    ''' <summary>
    ''' Builds one of three SELECT forms. A negative maxRows gives an unlimited query. startRow 0
    ''' gives TOP maxRows. Any other startRow wraps the query in ROW_NUMBER and keeps DK_PAGENUM
    ''' from startRow + 1 to startRow + maxRows.
    ''' </summary>
    Private Sub ScanByMobileMaintenanceID(ByVal startRow As Int32, ByVal maxRows As Int32)
        m_WhereString = " WHERE TM1.[MobileMaintenanceID] = @MobileMaintenanceID"
        If Not maxRows < 0 Then
            If startRow = 0 Then
                ' For example, maxRows 10 gives "SELECT TOP 10 ...". A maxRows of 0 gives TOP 0,
                ' which returns no rows.
                scmdbuf = "SELECT TOP " + maxRows.ToString() + "  " + m_SelectString64 + "  FROM [eaMobileMaintenance] TM1 WITH (NOLOCK)" + m_WhereString + " ORDER BY TM1.[MobileMaintenanceID]"

            Else
                ' For example, startRow 20 with maxRows 10 keeps DK_PAGENUM 21 to 30. The row
                ' numbers follow MobileMaintenanceID order, so the pages stay stable between
                ' calls.
                scmdbuf = " SELECT * FROM ( SELECT  " + m_SelectString64 + ", ROW_NUMBER() OVER " + " ( " + " ORDER BY TM1.[MobileMaintenanceID] ) AS DK_PAGENUM  " + " FROM [eaMobileMaintenance] TM1 WITH (NOLOCK) " + m_WhereString + " ) AS DK_PAGE WHERE DK_PAGENUM BETWEEN " + (startRow + 1). _
                ToString() + " AND " + (startRow + maxRows). _
                ToString()

            End If
        Else
            scmdbuf = "SELECT " + m_SelectString64 + " FROM [eaMobileMaintenance] TM1 WITH (NOLOCK)" + m_WhereString + " ORDER BY TM1.[MobileMaintenanceID] "

        End If
        ' The command and its reader are kept in the Select6 fields, because ScanNext and ScanEnd
        ' use them after this method returns.
        cmeaMobileMaintenanceSelect6 = connDefault.GetCommand(scmdbuf, False)

        If cmeaMobileMaintenanceSelect6.IDbCommand.Parameters.Count = 0 Then
            cmeaMobileMaintenanceSelect6.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@MobileMaintenanceID", DbType.Int64))
        End If
        ' The filter value comes from the detached row that FillByMobileMaintenanceID prepared.
        cmeaMobileMaintenanceSelect6.SetParameter(0, roweaMobileMaintenance.Item("MobileMaintenanceID"))
        eaMobileMaintenanceSelect6 = cmeaMobileMaintenanceSelect6.FetchData()
        ' RcdFound64 is reset so that ScanLoad sets it to 1 only if the reader is positioned on a
        ' row.
        RcdFound64 = 0
        ScanLoadEamobilemaintenance()

        ' The scan starts with the first row already copied into the current row. LoadData adds
        ' rows to the table until RcdFound64 drops to 0 or maxRows rows have been added.
        LoadDataEamobilemaintenance(maxRows)

    End Sub
    ''' <summary>
    ''' Same three query forms as ScanByMobileMaintenanceID, filtered on ContactID.
    ''' </summary>
    Private Sub ScanByContactID(ByVal startRow As Int32, ByVal maxRows As Int32)
        m_WhereString = " WHERE TM1.[ContactID] = @ContactID"
        If Not maxRows < 0 Then
            If startRow = 0 Then
                scmdbuf = "SELECT TOP " + maxRows.ToString() + "  " + m_SelectString64 + "  FROM [eaMobileMaintenance] TM1 WITH (NOLOCK)" + m_WhereString + " ORDER BY TM1.[MobileMaintenanceID]"

            Else
                scmdbuf = " SELECT * FROM ( SELECT  " + m_SelectString64 + ", ROW_NUMBER() OVER " + " ( " + " ORDER BY TM1.[MobileMaintenanceID] ) AS DK_PAGENUM  " + " FROM [eaMobileMaintenance] TM1 WITH (NOLOCK) " + m_WhereString + " ) AS DK_PAGE WHERE DK_PAGENUM BETWEEN " + (startRow + 1). _
                ToString() + " AND " + (startRow + maxRows). _
                ToString()

            End If
        Else
            scmdbuf = "SELECT " + m_SelectString64 + " FROM [eaMobileMaintenance] TM1 WITH (NOLOCK)" + m_WhereString + " ORDER BY TM1.[MobileMaintenanceID] "

        End If
        cmeaMobileMaintenanceSelect6 = connDefault.GetCommand(scmdbuf, False)

        If cmeaMobileMaintenanceSelect6.IDbCommand.Parameters.Count = 0 Then
            cmeaMobileMaintenanceSelect6.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@ContactID", DbType.Int64))
        End If
        ' The ContactID comes from the detached row that FillByContactID or FillPageByContactID
        ' prepared.
        cmeaMobileMaintenanceSelect6.SetParameter(0, roweaMobileMaintenance.Item("ContactID"))
        eaMobileMaintenanceSelect6 = cmeaMobileMaintenanceSelect6.FetchData()
        RcdFound64 = 0
        ScanLoadEamobilemaintenance()

        LoadDataEamobilemaintenance(maxRows)

    End Sub
    ''' <summary>
    ''' Same three query forms, filtered on ConditionID.
    ''' </summary>
    Private Sub ScanByConditionID(ByVal startRow As Int32, ByVal maxRows As Int32)
        m_WhereString = " WHERE TM1.[ConditionID] = @ConditionID"
        If Not maxRows < 0 Then
            If startRow = 0 Then
                scmdbuf = "SELECT TOP " + maxRows.ToString() + "  " + m_SelectString64 + "  FROM [eaMobileMaintenance] TM1 WITH (NOLOCK)" + m_WhereString + " ORDER BY TM1.[MobileMaintenanceID]"

            Else
                scmdbuf = " SELECT * FROM ( SELECT  " + m_SelectString64 + ", ROW_NUMBER() OVER " + " ( " + " ORDER BY TM1.[MobileMaintenanceID] ) AS DK_PAGENUM  " + " FROM [eaMobileMaintenance] TM1 WITH (NOLOCK) " + m_WhereString + " ) AS DK_PAGE WHERE DK_PAGENUM BETWEEN " + (startRow + 1). _
                ToString() + " AND " + (startRow + maxRows). _
                ToString()

            End If
        Else
            scmdbuf = "SELECT " + m_SelectString64 + " FROM [eaMobileMaintenance] TM1 WITH (NOLOCK)" + m_WhereString + " ORDER BY TM1.[MobileMaintenanceID] "

        End If
        cmeaMobileMaintenanceSelect6 = connDefault.GetCommand(scmdbuf, False)

        If cmeaMobileMaintenanceSelect6.IDbCommand.Parameters.Count = 0 Then
            cmeaMobileMaintenanceSelect6.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@ConditionID", DbType.Int64))
        End If
        ' The ConditionID comes from the detached row that FillByConditionID or
        ' FillPageByConditionID prepared.
        cmeaMobileMaintenanceSelect6.SetParameter(0, roweaMobileMaintenance.Item("ConditionID"))
        eaMobileMaintenanceSelect6 = cmeaMobileMaintenanceSelect6.FetchData()
        RcdFound64 = 0
        ScanLoadEamobilemaintenance()

        LoadDataEamobilemaintenance(maxRows)

    End Sub
    ''' <summary>
    ''' Scans the whole table. The WHERE string is empty, so no parameter is bound.
    ''' </summary>
    Private Sub ScanStartEamobilemaintenance(ByVal startRow As Int32, ByVal maxRows As Int32)
        m_WhereString = ""
        If Not maxRows < 0 Then
            If startRow = 0 Then
                scmdbuf = "SELECT TOP " + maxRows.ToString() + "  " + m_SelectString64 + "  FROM [eaMobileMaintenance] TM1 WITH (NOLOCK)" + m_WhereString + " ORDER BY TM1.[MobileMaintenanceID]"

            Else
                scmdbuf = " SELECT * FROM ( SELECT  " + m_SelectString64 + ", ROW_NUMBER() OVER " + " ( " + " ORDER BY TM1.[MobileMaintenanceID] ) AS DK_PAGENUM  " + " FROM [eaMobileMaintenance] TM1 WITH (NOLOCK) " + m_WhereString + " ) AS DK_PAGE WHERE DK_PAGENUM BETWEEN " + (startRow + 1). _
                ToString() + " AND " + (startRow + maxRows). _
                ToString()

            End If
        Else
            scmdbuf = "SELECT " + m_SelectString64 + " FROM [eaMobileMaintenance] TM1 WITH (NOLOCK)" + m_WhereString + " ORDER BY TM1.[MobileMaintenanceID] "

        End If
        cmeaMobileMaintenanceSelect6 = connDefault.GetCommand(scmdbuf, False)
        eaMobileMaintenanceSelect6 = cmeaMobileMaintenanceSelect6.FetchData()
        RcdFound64 = 0
        ScanLoadEamobilemaintenance()

        LoadDataEamobilemaintenance(maxRows)

    End Sub
    ''' <summary>
    ''' Stores the result of Read in HasMoreRows so that ScanLoad sees the end of the data.
    ''' RcdFound64 is reset first, so reaching the end leaves it at 0 and stops the loop in
    ''' LoadData.
    ''' </summary>
    Private Sub ScanNextEamobilemaintenance()
        cmeaMobileMaintenanceSelect6.HasMoreRows = eaMobileMaintenanceSelect6.Read()

        RcdFound64 = 0
        ScanLoadEamobilemaintenance()
    End Sub
    ''' <summary>
    ''' Sets Gx_mode to Select and copies reader ordinals 0 to 5 into the current row. The paged
    ''' query adds DK_PAGENUM at ordinal 6, which is never read.
    ''' </summary>
    Private Sub ScanLoadEamobilemaintenance()
        Gx_mode = StatementType.Select
        If cmeaMobileMaintenanceSelect6.HasMoreRows Then
            RcdFound64 = 1
            roweaMobileMaintenance.Item("MobileMaintenanceID") = dsDefault.Db.GetInt64(eaMobileMaintenanceSelect6, 0)
            roweaMobileMaintenance.Item("MobileMaintenanceAssetNo") = dsDefault.Db.GetString(eaMobileMaintenanceSelect6, 1)
            roweaMobileMaintenance.Item("MobileMaintenanceNotes") = dsDefault.Db.GetString(eaMobileMaintenanceSelect6, 2)
            roweaMobileMaintenance.Item("MobileMaintenanceCompletionDate") = dsDefault.Db.GetDateTime(eaMobileMaintenanceSelect6, 3)
            roweaMobileMaintenance.Item("ConditionID") = dsDefault.Db.GetInt64(eaMobileMaintenanceSelect6, 4)
            roweaMobileMaintenance.Item("ContactID") = dsDefault.Db.GetInt64(eaMobileMaintenanceSelect6, 5)
        End If
    End Sub
    ''' <summary>
    ''' Closes the shared scan reader. LoadData calls it once, after its loop has ended.
    ''' </summary>
    Private Sub ScanEndEamobilemaintenance()
        eaMobileMaintenanceSelect6.Close()
    End Sub
    ''' <summary>
    ''' Raises Updating with the current Gx_mode, so handlers learn whether an insert, update or
    ''' delete is about to run.
    ''' </summary>
    Private Sub AfterConfirmEamobilemaintenance()
        OneaMobileMaintenanceUpdating(New eaMobileMaintenanceEventArgs(roweaMobileMaintenance, Gx_mode))
    End Sub

    Private Sub CreateNewRowEamobilemaintenance()
        roweaMobileMaintenance = eaMobileMaintenanceSet.eaMobileMaintenance.NeweaMobileMaintenanceRow()
    End Sub
    ''' <summary>
    ''' A new current row must exist before scanning, because ScanLoad writes the first record into
    ''' it.
    ''' </summary>
    Private Sub LoadChildEamobilemaintenance(ByVal startRow As Int32, ByVal maxRows As Int32)
        CreateNewRowEamobilemaintenance()
        ' BeginLoadData suspends notifications and constraints while rows are added.
        ' EnforceConstraints is saved and then restored, so the dataset's own setting survives the
        ' load.
        Dim enforceConst As Boolean = eaMobileMaintenanceSet.EnforceConstraints
        eaMobileMaintenanceSet.eaMobileMaintenance.BeginLoadData()
        ScanStartEamobilemaintenance(startRow, maxRows)
        eaMobileMaintenanceSet.eaMobileMaintenance.EndLoadData()
        eaMobileMaintenanceSet.EnforceConstraints = enforceConst
    End Sub
    ''' <summary>
    ''' Trace with 3 matching rows and maxRows -1. The loop adds rows 1, 2 and 3, the read after row
    ''' 3 returns False, RcdFound64 drops to 0, the loop ends with rows = 3, and RcdFound64 is set
    ''' back to 1. A maxRows of 2 stops after 2 rows, whatever the reader still holds.
    ''' </summary>
    Private Sub LoadDataEamobilemaintenance(ByVal maxRows As Int32)
        Dim rows As Int32
        rows = 0
        If Not (RcdFound64 = 0) Then
            ' Copies the reader's current record into the current row again before the loop. The
            ' Scan method already did this once.
            ScanLoadEamobilemaintenance()
            Do While RcdFound64 <> 0 AndAlso rows <> maxRows ' Do While scanning for data
                rows += 1
                LoadRowEamobilemaintenance()
                ' A new row is created before ScanNext, so that the next record is not written
                ' into the row just appended.
                CreateNewRowEamobilemaintenance()
                ScanNextEamobilemaintenance() ' Don't change this. Position in ScanLoad and scan at each level.
            Loop
        End If
        If rows > 0 Then
            RcdFound64 = 1
        End If
        ScanEndEamobilemaintenance()
        ' Leaves the current row pointing at the last table row. When the table is empty, the row
        ' passed in, or the detached filter row, stays current.
        If eaMobileMaintenanceSet.eaMobileMaintenance.Count > 0 Then
            roweaMobileMaintenance = eaMobileMaintenanceSet.eaMobileMaintenance(eaMobileMaintenanceSet.eaMobileMaintenance.Count - 1)
        End If
    End Sub
    ''' <summary>
    ''' The same load wrapper as LoadChildEamobilemaintenance, except that it keeps the current row
    ''' that FillByMobileMaintenanceID created with the key set.
    ''' </summary>
    Private Sub LoadByMobileMaintenanceID(ByVal startRow As Int32, ByVal maxRows As Int32)
        Dim enforceConst As Boolean = eaMobileMaintenanceSet.EnforceConstraints
        eaMobileMaintenanceSet.eaMobileMaintenance.BeginLoadData()
        ScanByMobileMaintenanceID(startRow, maxRows)
        eaMobileMaintenanceSet.eaMobileMaintenance.EndLoadData()
        eaMobileMaintenanceSet.EnforceConstraints = enforceConst
        If eaMobileMaintenanceSet.eaMobileMaintenance.Count > 0 Then
            roweaMobileMaintenance = eaMobileMaintenanceSet.eaMobileMaintenance(eaMobileMaintenanceSet.eaMobileMaintenance.Count - 1)
        End If
    End Sub
    ''' <summary>
    ''' Keeps the current row set by the caller, because ScanByConditionID reads its ConditionID as
    ''' the filter.
    ''' </summary>
    Private Sub LoadByConditionID(ByVal startRow As Int32, ByVal maxRows As Int32)
        Dim enforceConst As Boolean = eaMobileMaintenanceSet.EnforceConstraints
        eaMobileMaintenanceSet.eaMobileMaintenance.BeginLoadData()
        ScanByConditionID(startRow, maxRows)
        eaMobileMaintenanceSet.eaMobileMaintenance.EndLoadData()
        eaMobileMaintenanceSet.EnforceConstraints = enforceConst
        If eaMobileMaintenanceSet.eaMobileMaintenance.Count > 0 Then
            roweaMobileMaintenance = eaMobileMaintenanceSet.eaMobileMaintenance(eaMobileMaintenanceSet.eaMobileMaintenance.Count - 1)
        End If
    End Sub
    ''' <summary>
    ''' Keeps the current row set by the caller, because ScanByContactID reads its ContactID as the
    ''' filter.
    ''' </summary>
    Private Sub LoadByContactID(ByVal startRow As Int32, ByVal maxRows As Int32)
        Dim enforceConst As Boolean = eaMobileMaintenanceSet.EnforceConstraints
        eaMobileMaintenanceSet.eaMobileMaintenance.BeginLoadData()
        ScanByContactID(startRow, maxRows)
        eaMobileMaintenanceSet.eaMobileMaintenance.EndLoadData()
        eaMobileMaintenanceSet.EnforceConstraints = enforceConst
        If eaMobileMaintenanceSet.eaMobileMaintenance.Count > 0 Then
            roweaMobileMaintenance = eaMobileMaintenanceSet.eaMobileMaintenance(eaMobileMaintenanceSet.eaMobileMaintenance.Count - 1)
        End If
    End Sub
    Private Sub AddRowEamobilemaintenance()
        eaMobileMaintenanceSet.eaMobileMaintenance.AddeaMobileMaintenanceRow(roweaMobileMaintenance)
    End Sub
#End Region

#Region "Cleanup"
    ''' <summary>
    ''' Disposes the DataStore that InitializeMembers created. Commands, readers and connDefault
    ''' from this call are not used again, and the next public call builds a new store.
    ''' </summary>
    Protected Sub Cleanup()
        dsDefault.Dispose()
    End Sub
#End Region

#Region "Initialization"
    Private Sub Initialize()
        ' Message texts such as "inex", "lock" and "waschg" are looked up in the shared message
        ' resource manager.
        resourceManagerMessages = ResourceManager.Instance
        ' Localized table names come from the "Tables" resources embedded in this assembly.
        resourceManagerTables = New Resources.ResourceManager("Tables", System.Reflection.Assembly.GetExecutingAssembly())
        RcdFound64 = 0
        scmdbuf = ""
        recordCount = 0
        _Gxremove = False
        ' Each original-value field starts as a new plain Object, which equals no string, date or
        ' Int64 read from the database.
        m__MobileMaintenanceAssetNoOriginal = New Object()
        m__MobileMaintenanceNotesOriginal = New Object()
        m__MobileMaintenanceCompletionDateOriginal = New Object()
        m__ConditionIDOriginal = New Object()
        m__ContactIDOriginal = New Object()
        IsModified = 0
        m_WhereString = ""
        ' Only when no transaction was set does the adapter pick up one stored in the thread's
        ' named data slot, the same slot name that is given to the DataStore.
        If Transaction Is Nothing Then
            Transaction = System.Threading.Thread.GetData(System.Threading.Thread.GetNamedDataSlot(DeklaritTransaction.TransactionSlotName))
        End If
    End Sub
#End Region
    ''' <summary>
    ''' The values captured by ReadRowEamobilemaintenance and compared with the database by the
    ''' concurrency check: Original versions for modified and deleted rows, current values for added
    ''' rows.
    ''' </summary>
    Private m__MobileMaintenanceAssetNoOriginal As Object
    Private m__MobileMaintenanceNotesOriginal As Object
    Private m__MobileMaintenanceCompletionDateOriginal As Object
    Private m__ConditionIDOriginal As Object
    Private m__ContactIDOriginal As Object
    ''' <summary>
    ''' Gx_mode is the statement type of the current step. sMode64 temporarily holds it while Delete
    ''' and GetByPrimaryKey switch the mode, and they restore it afterwards.
    ''' </summary>
    Private Gx_mode, sMode64 As System.Data.StatementType
    ''' <summary>
    ''' RcdFound64 is 1 while the scan or lookup is positioned on a record and 0 otherwise.
    ''' IsModified is only ever reset to 0.
    ''' </summary>
    Private RcdFound64, IsModified As Short

    ''' <summary>
    ''' Each of the three count queries has its own command and reader pair. Each reader is closed
    ''' before its method returns.
    ''' </summary>
    Private cmeaMobileMaintenanceSelect1 As ReadWriteCommand
    Private eaMobileMaintenanceSelect1 As System.Data.IDataReader
    Private cmeaMobileMaintenanceSelect2 As ReadWriteCommand
    Private eaMobileMaintenanceSelect2 As System.Data.IDataReader
    Private cmeaMobileMaintenanceSelect3 As ReadWriteCommand
    Private eaMobileMaintenanceSelect3 As System.Data.IDataReader
    ''' <summary>
    ''' One command and reader pair is shared by every row scan. It stays open from the Scan method
    ''' until ScanEndEamobilemaintenance closes it.
    ''' </summary>
    Private cmeaMobileMaintenanceSelect6 As ReadWriteCommand
    Private eaMobileMaintenanceSelect6 As System.Data.IDataReader

End Class
