' Loads rows of the xAddresses table into an xAddressesDataSet and writes its changed rows back to
' SQL Server through the Deklarit DataStore. Every load follows the same path: a public Fill
' method puts the filter value into an unattached row, a Load method wraps the work in
' BeginLoadData and EndLoadData, a Scan method builds the SELECT with its paging clause, and
' LoadDataXaddresses adds one table row per record read. Update walks the table inside one
' transaction. For each changed row it captures the original values in ReadRowXaddresses, checks
' them against the database under UPDLOCK, raises xAddressesUpdating, runs the INSERT, UPDATE or
' DELETE, and then raises xAddressesUpdated. A foreign key failure is turned into one exception
' per referenced table, and the tables are checked in a fixed order.
Option Strict On
Option Explicit On 

Imports System
Imports System.Data
Imports System.Data.Common
Imports System.Configuration
Imports System.Globalization
Imports System.Resources
Imports System.Runtime.Serialization
Imports Deklarit.Data
Imports Deklarit.Utils


''' <summary>
''' Data adapter for the xAddresses table (one address per row), implementing IDataAdapter. Every
''' public call builds its own DataStore in InitializeMembers and disposes it in Cleanup. The
''' instance keeps per-call state in fields (rowxAddresses, Gx_mode, the captured originals), so one
''' instance must not run two calls at once.
''' </summary>
Public Class xAddressesDataAdapter
    Implements System.Data.IDataAdapter
    Implements IxAddressesDataAdapter

#Region "class members"

    'data sets for result of select statements
    Private xAddressesSet As xAddressesDataSet

    'member variables
    Private daCurrentTransaction As IDbTransaction

    ''' <summary>
    ''' The row the current step works on. While loading, it is an unattached row that first carries
    ''' the filter value and then receives each record, and after a load it points at the table's
    ''' last row. In Update it is the row being written, or, for a deleted row, the clone made in
    ''' ReadRowXaddresses.
    ''' </summary>
    Private rowxAddresses As xAddressesDataSet.xAddressesRow

    'array containing parameters of fill method
    Private fillDataParameters As DbParameter()

    'command strings
    Private ReadOnly m_SelectString102 As String

    'member variables
    Private RcdFound102 As Short
    ''' <summary>
    ''' Only ever set to 0, by Initialize and by EndLevelXaddresses.
    ''' </summary>
    Private IsModified As Short
    ''' <summary>
    ''' Holds the result of the last count query. Each GetInternalRecordCount method overwrites it
    ''' before returning it.
    ''' </summary>
    Private recordCount As Integer
    ''' <summary>
    ''' SQL text of the last SELECT built by a Scan method. It is rebuilt on every scan from
    ''' m_SelectString102, m_WhereString and the paging values.
    ''' </summary>
    Private scmdbuf As String

    ''' <summary>
    ''' WHERE clause of the current scan, including its leading space, or empty for
    ''' ScanStartXaddresses. The leading space matters because the clause is concatenated straight
    ''' after the NOLOCK table hint.
    ''' </summary>
    Private m_WhereString As String

    'buffered record down/sys
    Private _Gxremove As Boolean


    'data store member variables
    Private dsDefault As DataStore


    ' resources
    Private resourceManager As System.Resources.ResourceManager
    ''' <summary>
    ''' Looks up table display names in the Tables resources of the executing assembly. Every
    ''' exception thrown here puts one of these names into its message.
    ''' </summary>
    Private resourceManagerTables As System.Resources.ResourceManager

    ' class wrapper member variables
    Private connDefault As ReadWriteConnection

    ''' <summary>
    ''' Command and reader pairs 1 to 6 each serve one filtered COUNT(*) query, and pair 7 serves
    ''' the unfiltered count. Each reader is closed by the method that opened it.
    ''' </summary>
    Private cmxAddressesSelect1 As ReadWriteCommand
    Private xAddressesSelect1 As IDataReader

    Private cmxAddressesSelect2 As ReadWriteCommand
    Private xAddressesSelect2 As IDataReader

    Private cmxAddressesSelect3 As ReadWriteCommand
    Private xAddressesSelect3 As IDataReader

    Private cmxAddressesSelect4 As ReadWriteCommand
    Private xAddressesSelect4 As IDataReader

    Private cmxAddressesSelect5 As ReadWriteCommand
    Private xAddressesSelect5 As IDataReader

    Private cmxAddressesSelect6 As ReadWriteCommand
    Private xAddressesSelect6 As IDataReader

    Private cmxAddressesSelect7 As ReadWriteCommand
    Private xAddressesSelect7 As IDataReader

    ''' <summary>
    ''' Pair 8 is shared by every Scan method and by ScanNextXaddresses and ScanEndXaddresses, so
    ''' only one scan can be open at a time on an instance.
    ''' </summary>
    Private cmxAddressesSelect8 As ReadWriteCommand
    Private xAddressesSelect8 As IDataReader

    ''' <summary>
    ''' Statement type of the current step: Select while loading, and the row's mode during Update.
    ''' CheckOptimisticConcurrencyXaddresses skips its check when this is Insert, and
    ''' AfterConfirmXaddresses passes it on to xAddressesUpdating.
    ''' </summary>
    Private Gx_mode As System.Data.StatementType
    ''' <summary>
    ''' Holds Gx_mode while Delete runs EndLevelXaddresses with the mode set to Delete, and gives it
    ''' back afterwards.
    ''' </summary>
    Private sMode102 As System.Data.StatementType

    ''' <summary>
    ''' Column values captured for each row by ReadRowXaddresses and boxed as read from the row.
    ''' CheckOptimisticConcurrencyXaddresses expects to find these values in the database. AddressID
    ''' is not among them because the key is read from the row itself.
    ''' </summary>
    Private m__AddressTypeIDOriginal As Object
    Private m__CompanyIDOriginal As Object
    Private m__AddressLine1Original As Object
    Private m__AddressLine2Original As Object
    Private m__SuburbIDOriginal As Object
    Private m__StateIDOriginal As Object
    Private m__PostcodeIDOriginal As Object
    Private m__CountryIDOriginal As Object

#End Region

#Region "constructor"
    ''' <summary>
    ''' Only the column list is prepared here. The DataStore, the resources and the per-call state
    ''' are created by InitializeMembers at the start of each public call.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        ' This column order fixes the reader indexes used in ScanLoadXaddresses: AddressID at 0
        ' through CountryID at 8.
        m_SelectString102 = "TM1.[AddressID], TM1.[AddressTypeID], TM1.[CompanyID], TM1.[AddressLine1], TM1.[AddressLine2], TM1.[SuburbID], TM1.[StateID], TM1.[PostcodeID], TM1.[CountryID]"

    End Sub

    ''' <summary>
    ''' Runs at the start of the public load, count and update calls. Initialize goes first, so a
    ''' transaction found in the thread slot is already in Transaction when GetReadWriteConnection
    ''' receives it. The new dataset is a placeholder that most callers replace with the dataset
    ''' passed in.
    ''' </summary>
    Private Sub InitializeMembers()
        xAddressesSet = New xAddressesDataSet()
        Initialize()
        ' A new DataStore for SQL Server through the System.Data.SqlClient provider, using the
        ' connection string from Configuration. Cleanup disposes it, so each call works on a store
        ' of its own.
        dsDefault = New DataStore(New SqlServer2005Handler(), "System.Data.SqlClient", Configuration.ConnectionString, DeklaritTransaction.TransactionSlotName)
    End Sub

#End Region

    ''' <summary>
    ''' A transaction set here is passed to GetReadWriteConnection by every later call on this
    ''' instance until it is replaced or cleared.
    ''' </summary>
    Public Property Transaction() As System.Data.IDbTransaction Implements IxAddressesDataAdapter.Transaction
        Get
            Return daCurrentTransaction
        End Get

        Set(ByVal Value As System.Data.IDbTransaction)
            daCurrentTransaction = Value
        End Set
    End Property


#Region "IDataAdapter interface"

#Region "properties"

    ''' <summary>
    ''' Fill does not use column mapping, and the getter always reports Passthrough.
    ''' ScanLoadXaddresses fills the table columns by name.
    ''' </summary>
    Public Property MissingMappingAction() As System.Data.MissingMappingAction Implements IDataAdapter.MissingMappingAction, IxAddressesDataAdapter.MissingMappingAction
        Get
            Return System.Data.MissingMappingAction.Passthrough
        End Get
        Set(ByVal Value As System.Data.MissingMappingAction)

        End Set
    End Property

    ''' <summary>
    ''' The getter always reports Ignore. The table schema comes from the typed xAddressesDataSet
    ''' and is never read from the query.
    ''' </summary>
    Public Property MissingSchemaAction() As System.Data.MissingSchemaAction Implements IDataAdapter.MissingSchemaAction, IxAddressesDataAdapter.MissingSchemaAction
        Get
            Return System.Data.MissingSchemaAction.Ignore
        End Get
        Set(ByVal Value As System.Data.MissingSchemaAction)

        End Set
    End Property

    ''' <summary>
    ''' Each read returns a new, empty collection, and Fill uses no table mappings.
    ''' </summary>
    Public ReadOnly Property TableMappings() As System.Data.ITableMappingCollection Implements IDataAdapter.TableMappings, IxAddressesDataAdapter.TableMappings
        Get
            Return New DataTableMappingCollection()
        End Get
    End Property

#End Region

#Region "API"

    ''' <summary>
    ''' Nothing is read from the database, and schemaType is not used: the result is the dataset's
    ''' current tables copied into an array. A dataset with 2 tables gives an array with bounds 0 to
    ''' 1. A dataset with none gives the declared upper bound -1, which is a zero-length array.
    ''' </summary>
    Public Overridable Function FillSchema(ByVal dataSet As DataSet, ByVal schemaType As System.Data.SchemaType) As System.Data.DataTable() Implements System.Data.IDataAdapter.FillSchema, IxAddressesDataAdapter.FillSchema

        Dim tables(dataSet.Tables.Count - 1) As System.Data.DataTable

        dataSet.Tables.CopyTo(tables, 0)

        Return tables

    End Function

#Region "Fill"

    ''' <summary>
    ''' AddressID must be present and convertible to Int64. DBNull makes the conversion throw
    ''' InvalidCastException.
    ''' </summary>
    Public Overridable Function Fill(ByVal dataSet As xAddressesDataSet, ByVal dataRecord As System.Data.IDataRecord) As Integer Implements IxAddressesDataAdapter.Fill


        ' CLng also accepts other numeric values and numeric text, so a field holding the string
        ' 42 loads AddressID 42.
        Return Fill(dataSet, CLng(dataRecord("AddressID")))


    End Function

    ''' <summary>
    ''' AddressID must be present and convertible to Int64. DBNull makes the conversion throw
    ''' InvalidCastException.
    ''' </summary>
    Public Overridable Function Fill(ByVal dataSet As xAddressesDataSet, ByVal dataRecord As System.Data.DataRow) As Integer Implements IxAddressesDataAdapter.Fill


        ' The field is read from the row's default version. A deleted DataRow has no current
        ' values, so reading its field throws before any query runs.
        Return Fill(dataSet, CLng(dataRecord("AddressID")))


    End Function

    ''' <summary>
    ''' Hands the lookup to FillByAddressID and turns its False into an exception. The return value
    ''' is always 0, not a row count.
    ''' </summary>
    Public Overridable Function Fill(ByVal dataSet As xAddressesDataSet, ByVal addressID As Int64) As Integer Implements IxAddressesDataAdapter.Fill


        If Not FillByAddressID(dataSet, addressID) Then
            ' When nothing is found, this overload throws. FillByAddressID returns False instead.
            Throw New xAddressesNotFoundException(String.Format(CultureInfo.InvariantCulture, resourceManager.GetString("inex"), New String() {resourceManagerTables.GetString("xAddresses")}))
        End If

        Return 0

    End Function


    ''' <summary>
    ''' With no fill parameters, this loads every row of xAddresses through LoadChildXaddresses,
    ''' with no paging.
    ''' </summary>
    Public Overridable Function Fill(ByVal dataSet As xAddressesDataSet) As Integer Implements IxAddressesDataAdapter.Fill


        ' Once GetFillParameters has been called, this overload always loads the single row whose
        ' key is in the parameters' Value, and it throws xAddressesNotFoundException when there is
        ' none.
        If (Not (fillDataParameters) Is Nothing) Then
            ' The parameter's Value is read as text and parsed, so a Value of 42, held either as
            ' Int64 or as the string 42, loads AddressID 42.
            Return Fill(dataSet, Int64.Parse(fillDataParameters(0).Value.ToString()))
        End If

        Try

            InitializeMembers()

            ' The connection is requested with the current transaction, which may be Nothing.
            connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)
            ' Loads go into the caller's dataset, and from here on every helper works on
            ' xAddressesSet.
            xAddressesSet = dataSet

            LoadChildXaddresses(0, -1)

            ' Rows added by the load stay Added until this call. AcceptChanges makes them
            ' Unchanged, so the loaded rows carry no pending changes back to the caller.
            dataSet.AcceptChanges()
        Finally
            ' Cleanup disposes the DataStore even when the load throws.
            Cleanup()
        End Try

        Return 0

    End Function

    ''' <summary>
    ''' Returns Boolean, where Fill with the same arguments returns Integer: False when no row has
    ''' this key.
    ''' </summary>
    Public Overridable Function FillByAddressID(ByVal dataSet As xAddressesDataSet, ByVal addressID As Int64) As Boolean Implements IxAddressesDataAdapter.FillByAddressID


        InitializeMembers()

        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)
        xAddressesSet = dataSet

        ' The unattached row carries the key that ScanByAddressID binds as its parameter. The first
        ' result record then overwrites it and it is added to the table.
        rowxAddresses = xAddressesSet.xAddresses.NewxAddressesRow
        rowxAddresses.AddressID = addressID

        Try
            ' Start row 0 and maxRows -1 select the form without paging, so every record with this
            ' AddressID is read.
            LoadByAddressID(0, -1)

            dataSet.AcceptChanges()
        Finally
            Cleanup()
        End Try

        If (RcdFound102 = 0) Then
            Return False
        End If

        Return True

    End Function

    ''' <summary>
    ''' Loads every address with this AddressTypeID and adds the rows to whatever the table already
    ''' holds, because nothing is cleared first. The return value is always 0.
    ''' </summary>
    Public Overridable Function FillByAddressTypeID(ByVal dataSet As xAddressesDataSet, ByVal addressTypeID As Int64) As Integer Implements IxAddressesDataAdapter.FillByAddressTypeID


        InitializeMembers()

        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)
        xAddressesSet = dataSet

        ' The unattached row carries the AddressTypeID that ScanByAddressTypeID binds. It becomes
        ' the first loaded row.
        rowxAddresses = xAddressesSet.xAddresses.NewxAddressesRow
        rowxAddresses.AddressTypeID = addressTypeID

        Try
            LoadByAddressTypeID(0, -1)

            dataSet.AcceptChanges()
        Finally
            Cleanup()
        End Try

        Return 0

    End Function

    ''' <summary>
    ''' Paged form of FillByAddressTypeID. ScanByAddressTypeID turns startRow and maxRows into SQL.
    ''' A negative maxRows ignores startRow: startRow 5 with maxRows -1 loads every match, not the
    ''' matches from the sixth one on.
    ''' </summary>
    Public Overridable Function FillPageByAddressTypeID(ByVal dataSet As xAddressesDataSet, ByVal addressTypeID As Int64, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer Implements IxAddressesDataAdapter.FillPageByAddressTypeID


        InitializeMembers()

        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)
        xAddressesSet = dataSet

        rowxAddresses = xAddressesSet.xAddresses.NewxAddressesRow
        rowxAddresses.AddressTypeID = addressTypeID

        Try
            LoadByAddressTypeID(startRow, maxRows)

            dataSet.AcceptChanges()
        Finally
            Cleanup()
        End Try

        Return 0

    End Function

    ''' <summary>
    ''' Counts matching rows on a DataStore of its own. Nothing is loaded into a dataset, and no row
    ''' has to be prepared first.
    ''' </summary>
    Public Overridable Function GetRecordCountByAddressTypeID(ByVal addressTypeID As Int64) As Integer Implements IxAddressesDataAdapter.GetRecordCountByAddressTypeID


        Try

            InitializeMembers()
            GetRecordCountByAddressTypeID = GetInternalRecordCountByAddressTypeID(addressTypeID)
        Finally
            Cleanup()
        End Try

    End Function


    Private Function GetInternalRecordCountByAddressTypeID(ByVal addressTypeID As Int64) As Integer


        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)

        ' NOLOCK lets the count run without taking shared locks, so it can include rows that
        ' another transaction has not yet committed.
        cmxAddressesSelect1 = connDefault.GetCommand("SELECT COUNT(*) FROM [xAddresses] WITH (NOLOCK) " & "WHERE [AddressTypeID] = @AddressTypeID ", False)
        ' The parameter is added only when the command has none. A command that already carries
        ' @AddressTypeID keeps it, and only its value is set below.
        If cmxAddressesSelect1.IDbCommand.Parameters.Count = 0 Then
            cmxAddressesSelect1.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@AddressTypeID", System.Data.DbType.Int64))
        End If
        cmxAddressesSelect1.SetParameter(0, addressTypeID)

        xAddressesSelect1 = cmxAddressesSelect1.FetchData()

        ' A DBNull in column 0 is counted as 0. Any other value is read as a 32-bit integer.
        If xAddressesSelect1.IsDBNull(0) Then
            recordCount = 0
        Else
            recordCount = xAddressesSelect1.GetInt32(0)
        End If

        xAddressesSelect1.Close()

        Return recordCount

    End Function

    ''' <summary>
    ''' Loads every address of this CompanyID and adds the rows to the table's existing rows. The
    ''' return value is always 0.
    ''' </summary>
    Public Overridable Function FillByCompanyID(ByVal dataSet As xAddressesDataSet, ByVal companyID As Int64) As Integer Implements IxAddressesDataAdapter.FillByCompanyID


        InitializeMembers()

        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)
        xAddressesSet = dataSet

        rowxAddresses = xAddressesSet.xAddresses.NewxAddressesRow
        rowxAddresses.CompanyID = companyID

        Try
            LoadByCompanyID(0, -1)

            dataSet.AcceptChanges()
        Finally
            Cleanup()
        End Try

        Return 0

    End Function

    ''' <summary>
    ''' Paged form of FillByCompanyID. startRow 10 with maxRows 5 loads the 11th to 15th matching
    ''' rows, ordered by AddressID.
    ''' </summary>
    Public Overridable Function FillPageByCompanyID(ByVal dataSet As xAddressesDataSet, ByVal companyID As Int64, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer Implements IxAddressesDataAdapter.FillPageByCompanyID


        InitializeMembers()

        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)
        xAddressesSet = dataSet

        rowxAddresses = xAddressesSet.xAddresses.NewxAddressesRow
        rowxAddresses.CompanyID = companyID

        Try
            LoadByCompanyID(startRow, maxRows)

            dataSet.AcceptChanges()
        Finally
            Cleanup()
        End Try

        Return 0

    End Function

    ''' <summary>
    ''' Same pattern as GetRecordCountByAddressTypeID, filtered on CompanyID. The DataStore is
    ''' created inside the Try, so Cleanup runs even when the count query throws.
    ''' </summary>
    Public Overridable Function GetRecordCountByCompanyID(ByVal companyID As Int64) As Integer Implements IxAddressesDataAdapter.GetRecordCountByCompanyID


        Try

            InitializeMembers()
            GetRecordCountByCompanyID = GetInternalRecordCountByCompanyID(companyID)
        Finally
            Cleanup()
        End Try

    End Function


    Private Function GetInternalRecordCountByCompanyID(ByVal companyID As Int64) As Integer


        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)

        ' Uses command pair 2, so this count does not touch the command built for the
        ' AddressTypeID count.
        cmxAddressesSelect2 = connDefault.GetCommand("SELECT COUNT(*) FROM [xAddresses] WITH (NOLOCK) " & "WHERE [CompanyID] = @CompanyID ", False)
        If cmxAddressesSelect2.IDbCommand.Parameters.Count = 0 Then
            cmxAddressesSelect2.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@CompanyID", System.Data.DbType.Int64))
        End If
        cmxAddressesSelect2.SetParameter(0, companyID)

        xAddressesSelect2 = cmxAddressesSelect2.FetchData()

        If xAddressesSelect2.IsDBNull(0) Then
            recordCount = 0
        Else
            recordCount = xAddressesSelect2.GetInt32(0)
        End If

        xAddressesSelect2.Close()

        Return recordCount

    End Function

    ''' <summary>
    ''' Loads every address in this SuburbID and adds the rows to the table's existing rows. The
    ''' return value is always 0.
    ''' </summary>
    Public Overridable Function FillBySuburbID(ByVal dataSet As xAddressesDataSet, ByVal suburbID As Int64) As Integer Implements IxAddressesDataAdapter.FillBySuburbID


        InitializeMembers()

        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)
        xAddressesSet = dataSet

        ' The unattached row carries the SuburbID that ScanBySuburbID binds. It becomes the first
        ' loaded row.
        rowxAddresses = xAddressesSet.xAddresses.NewxAddressesRow
        rowxAddresses.SuburbID = suburbID

        Try
            LoadBySuburbID(0, -1)

            dataSet.AcceptChanges()
        Finally
            Cleanup()
        End Try

        Return 0

    End Function

    ''' <summary>
    ''' Paged form of FillBySuburbID. startRow 0 with maxRows 20 uses TOP 20, which gives the first
    ''' 20 matches by AddressID.
    ''' </summary>
    Public Overridable Function FillPageBySuburbID(ByVal dataSet As xAddressesDataSet, ByVal suburbID As Int64, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer Implements IxAddressesDataAdapter.FillPageBySuburbID


        InitializeMembers()

        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)
        xAddressesSet = dataSet

        rowxAddresses = xAddressesSet.xAddresses.NewxAddressesRow
        rowxAddresses.SuburbID = suburbID

        Try
            LoadBySuburbID(startRow, maxRows)

            dataSet.AcceptChanges()
        Finally
            Cleanup()
        End Try

        Return 0

    End Function

    ''' <summary>
    ''' Counts addresses with this SuburbID on a DataStore of its own, which is disposed in Finally.
    ''' </summary>
    Public Overridable Function GetRecordCountBySuburbID(ByVal suburbID As Int64) As Integer Implements IxAddressesDataAdapter.GetRecordCountBySuburbID


        Try

            InitializeMembers()
            GetRecordCountBySuburbID = GetInternalRecordCountBySuburbID(suburbID)
        Finally
            Cleanup()
        End Try

    End Function


    Private Function GetInternalRecordCountBySuburbID(ByVal suburbID As Int64) As Integer


        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)

        ' Uses command pair 3. The reader is closed before the count is returned.
        cmxAddressesSelect3 = connDefault.GetCommand("SELECT COUNT(*) FROM [xAddresses] WITH (NOLOCK) " & "WHERE [SuburbID] = @SuburbID ", False)
        If cmxAddressesSelect3.IDbCommand.Parameters.Count = 0 Then
            cmxAddressesSelect3.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@SuburbID", System.Data.DbType.Int64))
        End If
        cmxAddressesSelect3.SetParameter(0, suburbID)

        xAddressesSelect3 = cmxAddressesSelect3.FetchData()

        If xAddressesSelect3.IsDBNull(0) Then
            recordCount = 0
        Else
            recordCount = xAddressesSelect3.GetInt32(0)
        End If

        xAddressesSelect3.Close()

        Return recordCount

    End Function

    ''' <summary>
    ''' Loads every address with this StateID and adds the rows to the table's existing rows. The
    ''' return value is always 0.
    ''' </summary>
    Public Overridable Function FillByStateID(ByVal dataSet As xAddressesDataSet, ByVal stateID As Int64) As Integer Implements IxAddressesDataAdapter.FillByStateID


        InitializeMembers()

        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)
        xAddressesSet = dataSet

        ' The unattached row carries the StateID that ScanByStateID binds. It becomes the first
        ' loaded row.
        rowxAddresses = xAddressesSet.xAddresses.NewxAddressesRow
        rowxAddresses.StateID = stateID

        Try
            LoadByStateID(0, -1)

            dataSet.AcceptChanges()
        Finally
            Cleanup()
        End Try

        Return 0

    End Function

    ''' <summary>
    ''' Paged form of FillByStateID. startRow 40 with maxRows 20 gives DK_PAGENUM BETWEEN 41 AND 60.
    ''' </summary>
    Public Overridable Function FillPageByStateID(ByVal dataSet As xAddressesDataSet, ByVal stateID As Int64, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer Implements IxAddressesDataAdapter.FillPageByStateID


        InitializeMembers()

        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)
        xAddressesSet = dataSet

        rowxAddresses = xAddressesSet.xAddresses.NewxAddressesRow
        rowxAddresses.StateID = stateID

        Try
            LoadByStateID(startRow, maxRows)

            dataSet.AcceptChanges()
        Finally
            Cleanup()
        End Try

        Return 0

    End Function

    ''' <summary>
    ''' Counts addresses with this StateID on a DataStore of its own, which is disposed in Finally.
    ''' </summary>
    Public Overridable Function GetRecordCountByStateID(ByVal stateID As Int64) As Integer Implements IxAddressesDataAdapter.GetRecordCountByStateID


        Try

            InitializeMembers()
            GetRecordCountByStateID = GetInternalRecordCountByStateID(stateID)
        Finally
            Cleanup()
        End Try

    End Function


    Private Function GetInternalRecordCountByStateID(ByVal stateID As Int64) As Integer


        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)

        ' Uses command pair 4. The count is taken without shared locks, like the other counts.
        cmxAddressesSelect4 = connDefault.GetCommand("SELECT COUNT(*) FROM [xAddresses] WITH (NOLOCK) " & "WHERE [StateID] = @StateID ", False)
        If cmxAddressesSelect4.IDbCommand.Parameters.Count = 0 Then
            cmxAddressesSelect4.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@StateID", System.Data.DbType.Int64))
        End If
        cmxAddressesSelect4.SetParameter(0, stateID)

        xAddressesSelect4 = cmxAddressesSelect4.FetchData()

        If xAddressesSelect4.IsDBNull(0) Then
            recordCount = 0
        Else
            recordCount = xAddressesSelect4.GetInt32(0)
        End If

        xAddressesSelect4.Close()

        Return recordCount

    End Function

    ''' <summary>
    ''' Loads every address with this PostcodeID and adds the rows to the table's existing rows. The
    ''' return value is always 0.
    ''' </summary>
    Public Overridable Function FillByPostcodeID(ByVal dataSet As xAddressesDataSet, ByVal postcodeID As Int64) As Integer Implements IxAddressesDataAdapter.FillByPostcodeID


        InitializeMembers()

        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)
        xAddressesSet = dataSet

        ' The unattached row carries the PostcodeID that ScanByPostcodeID binds. It becomes the
        ' first loaded row.
        rowxAddresses = xAddressesSet.xAddresses.NewxAddressesRow
        rowxAddresses.PostcodeID = postcodeID

        Try
            LoadByPostcodeID(0, -1)

            dataSet.AcceptChanges()
        Finally
            Cleanup()
        End Try

        Return 0

    End Function

    ''' <summary>
    ''' Paged form of FillByPostcodeID. maxRows 0 with startRow 0 builds TOP 0, so nothing is
    ''' loaded.
    ''' </summary>
    Public Overridable Function FillPageByPostcodeID(ByVal dataSet As xAddressesDataSet, ByVal postcodeID As Int64, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer Implements IxAddressesDataAdapter.FillPageByPostcodeID


        InitializeMembers()

        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)
        xAddressesSet = dataSet

        rowxAddresses = xAddressesSet.xAddresses.NewxAddressesRow
        rowxAddresses.PostcodeID = postcodeID

        Try
            LoadByPostcodeID(startRow, maxRows)

            dataSet.AcceptChanges()
        Finally
            Cleanup()
        End Try

        Return 0

    End Function

    ''' <summary>
    ''' Counts addresses with this PostcodeID on a DataStore of its own, which is disposed in
    ''' Finally.
    ''' </summary>
    Public Overridable Function GetRecordCountByPostcodeID(ByVal postcodeID As Int64) As Integer Implements IxAddressesDataAdapter.GetRecordCountByPostcodeID


        Try

            InitializeMembers()
            GetRecordCountByPostcodeID = GetInternalRecordCountByPostcodeID(postcodeID)
        Finally
            Cleanup()
        End Try

    End Function


    Private Function GetInternalRecordCountByPostcodeID(ByVal postcodeID As Int64) As Integer


        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)

        ' Uses command pair 5. The count covers every row whose PostcodeID equals the parameter.
        cmxAddressesSelect5 = connDefault.GetCommand("SELECT COUNT(*) FROM [xAddresses] WITH (NOLOCK) " & "WHERE [PostcodeID] = @PostcodeID ", False)
        If cmxAddressesSelect5.IDbCommand.Parameters.Count = 0 Then
            cmxAddressesSelect5.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@PostcodeID", System.Data.DbType.Int64))
        End If
        cmxAddressesSelect5.SetParameter(0, postcodeID)

        xAddressesSelect5 = cmxAddressesSelect5.FetchData()

        If xAddressesSelect5.IsDBNull(0) Then
            recordCount = 0
        Else
            recordCount = xAddressesSelect5.GetInt32(0)
        End If

        xAddressesSelect5.Close()

        Return recordCount

    End Function

    ''' <summary>
    ''' Loads every address with this CountryID and adds the rows to the table's existing rows. The
    ''' return value is always 0.
    ''' </summary>
    Public Overridable Function FillByCountryID(ByVal dataSet As xAddressesDataSet, ByVal countryID As Int64) As Integer Implements IxAddressesDataAdapter.FillByCountryID


        InitializeMembers()

        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)
        xAddressesSet = dataSet

        ' The unattached row carries the CountryID that ScanByCountryID binds. It becomes the first
        ' loaded row.
        rowxAddresses = xAddressesSet.xAddresses.NewxAddressesRow
        rowxAddresses.CountryID = countryID

        Try
            LoadByCountryID(0, -1)

            dataSet.AcceptChanges()
        Finally
            Cleanup()
        End Try

        Return 0

    End Function

    ''' <summary>
    ''' Paged form of FillByCountryID. startRow 1 with maxRows 1 gives DK_PAGENUM BETWEEN 2 AND 2,
    ''' which is the second match by AddressID.
    ''' </summary>
    Public Overridable Function FillPageByCountryID(ByVal dataSet As xAddressesDataSet, ByVal countryID As Int64, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer Implements IxAddressesDataAdapter.FillPageByCountryID


        InitializeMembers()

        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)
        xAddressesSet = dataSet

        rowxAddresses = xAddressesSet.xAddresses.NewxAddressesRow
        rowxAddresses.CountryID = countryID

        Try
            LoadByCountryID(startRow, maxRows)

            dataSet.AcceptChanges()
        Finally
            Cleanup()
        End Try

        Return 0

    End Function

    ''' <summary>
    ''' Counts addresses with this CountryID on a DataStore of its own, which is disposed in
    ''' Finally.
    ''' </summary>
    Public Overridable Function GetRecordCountByCountryID(ByVal countryID As Int64) As Integer Implements IxAddressesDataAdapter.GetRecordCountByCountryID


        Try

            InitializeMembers()
            GetRecordCountByCountryID = GetInternalRecordCountByCountryID(countryID)
        Finally
            Cleanup()
        End Try

    End Function


    Private Function GetInternalRecordCountByCountryID(ByVal countryID As Int64) As Integer


        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)

        ' Uses command pair 6. The value is bound as Int64 at parameter index 0.
        cmxAddressesSelect6 = connDefault.GetCommand("SELECT COUNT(*) FROM [xAddresses] WITH (NOLOCK) " & "WHERE [CountryID] = @CountryID ", False)
        If cmxAddressesSelect6.IDbCommand.Parameters.Count = 0 Then
            cmxAddressesSelect6.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@CountryID", System.Data.DbType.Int64))
        End If
        cmxAddressesSelect6.SetParameter(0, countryID)

        xAddressesSelect6 = cmxAddressesSelect6.FetchData()

        If xAddressesSelect6.IsDBNull(0) Then
            recordCount = 0
        Else
            recordCount = xAddressesSelect6.GetInt32(0)
        End If

        xAddressesSelect6.Close()

        Return recordCount

    End Function

    ''' <summary>
    ''' The IDataAdapter entry point. A DataSet of another type is filled through a new
    ''' xAddressesDataSet that is then merged into it.
    ''' </summary>
    Public Overridable Function Fill(ByVal dataSet As System.Data.DataSet) As Integer Implements System.Data.IDataAdapter.Fill, IxAddressesDataAdapter.Fill

        ' TryCast gives Nothing for any other DataSet type, which selects the merge branch below.
        xAddressesSet = TryCast(dataSet, xAddressesDataSet)

        If Not xAddressesSet Is Nothing Then
            ' Goes to Fill(xAddressesDataSet), so fill parameters set through GetFillParameters
            ' also apply here.
            Return Fill(xAddressesSet)
        Else
            xAddressesSet = New xAddressesDataSet()
            Fill(xAddressesSet)
            ' The inner Fill has already accepted its rows, and Merge keeps row states, so the
            ' rows arrive in the caller's dataset as Unchanged. Both branches return 0.
            dataSet.Merge(xAddressesSet)
            Return 0
        End If

    End Function

    ''' <summary>
    ''' Pages through the whole table, ordered by AddressID. startRow 0 with maxRows 25 gives the
    ''' first 25 rows, and startRow 25 with maxRows 25 gives rows 26 to 50.
    ''' </summary>
    Public Overridable Function FillPage(ByVal dataSet As xAddressesDataSet, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer Implements IxAddressesDataAdapter.FillPage

        InitializeMembers()

        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)
        xAddressesSet = dataSet
        Try
            LoadChildXaddresses(startRow, maxRows)

            dataSet.AcceptChanges()
        Finally
            Cleanup()
        End Try

        Return 0

    End Function

    ''' <summary>
    ''' Counts every row of xAddresses on a DataStore of its own, which is disposed in Finally.
    ''' </summary>
    Public Overridable Function GetRecordCount() As Integer Implements IxAddressesDataAdapter.GetRecordCount


        Try

            InitializeMembers()
            GetRecordCount = GetInternalRecordCount()
        Finally
            Cleanup()
        End Try

    End Function


    Private Function GetInternalRecordCount() As Integer


        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)

        ' No parameter is bound here because the count has no WHERE clause.
        cmxAddressesSelect7 = connDefault.GetCommand("SELECT COUNT(*) FROM [xAddresses] WITH (NOLOCK) ", False)

        xAddressesSelect7 = cmxAddressesSelect7.FetchData()

        If xAddressesSelect7.IsDBNull(0) Then
            recordCount = 0
        Else
            recordCount = xAddressesSelect7.GetInt32(0)
        End If

        xAddressesSelect7.Close()

        Return recordCount

    End Function
#End Region

    ''' <summary>
    ''' The array is created once per adapter and kept. Fill reads this same array, so setting Value
    ''' on its item switches Fill(xAddressesDataSet) to loading one row.
    ''' </summary>
    Public Overridable Function GetFillParameters() As System.Data.IDataParameter() Implements IDataAdapter.GetFillParameters, IxAddressesDataAdapter.GetFillParameters


        If (fillDataParameters Is Nothing) Then

            ' The parameter comes from the factory of the registered SqlClient provider and is
            ' named AddressID with DbType Int64. Its Value is left for the caller to set.
            Dim bFact As DbProviderFactory = DbProviderFactories.GetFactory("System.Data.SqlClient")
            Dim param1 As DbParameter = bFact.CreateParameter()
            param1.ParameterName = "AddressID"
            param1.DbType = DbType.Int64

            fillDataParameters = New DbParameter() {param1}

        End If

        Return fillDataParameters

    End Function

#Region "Update"

    ''' <summary>
    ''' Writes each changed row of the xAddresses table, in table order, inside one transaction on
    ''' the DataStore's connection. CType throws for any DataSet that is not an xAddressesDataSet,
    ''' so the ArgumentException branch below is reached only when dataSet is Nothing.
    ''' </summary>
    Public Overridable Function Update(ByVal dataSet As System.Data.DataSet) As Integer Implements System.Data.IDataAdapter.Update, IxAddressesDataAdapter.Update

        InitializeMembers()

        xAddressesSet = CType(dataSet, xAddressesDataSet)

        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)

        If Not xAddressesSet Is Nothing Then

            Try
                ' Every INSERT, UPDATE and DELETE in the loop runs in this transaction, so a
                ' failure on any row also undoes the rows written before it.
                connDefault.BeginTransaction()

                ' Deleted rows stay in the table until AcceptChanges, so the loop reaches them
                ' too, and ReadRowXaddresses routes them to Delete.
                For Each level0Row As xAddressesDataSet.xAddressesRow In xAddressesSet.xAddresses
                    rowxAddresses = CType(level0Row, xAddressesDataSet.xAddressesRow)
                    ' Rows that the helper reports as unchanged are skipped and raise no events.
                    If Helpers.IsRowChanged(rowxAddresses) Then
                        ReadRowXaddresses()
                        ' ReadRowXaddresses must run first: it sets Gx_mode, _Gxremove and the
                        ' captured originals that the write methods rely on.
                        If rowxAddresses.RowState = DataRowState.Added Then
                            InsertXaddresses()
                        Else
                            If _Gxremove Then
                                Delete()
                            Else

                                UpdateXaddresses()
                            End If
                        End If
                    End If
                Next ' level0Row


                ' The commit happens only after every changed row has been written without an
                ' exception.
                connDefault.Commit()


                ' AcceptChanges runs after the commit. Deleted rows leave the table, and inserted
                ' rows become Unchanged with the AddressID that InsertXaddresses stored.
                dataSet.AcceptChanges()
            Catch ex As Exception
                ' Rollback undoes every statement of this call. The dataset keeps its pending
                ' changes, apart from AddressID values already set on rows inserted before the
                ' failure.
                connDefault.Rollback()
                Throw ex
            Finally
                Cleanup()
            End Try
        Else
            ' The Try above is not entered on this path, so the DataStore is disposed here before
            ' the exception is thrown.
            Cleanup()
            Throw New ArgumentException(resourceManager.GetString("nulldset"))
        End If

        Return 0

    End Function

    ''' <summary>
    ''' Attaches the filled row to the table. LoadDataXaddresses calls this once for each record.
    ''' </summary>
    Private Sub LoadRowXaddresses()

        AddRowXaddresses()

    End Sub

    Private Sub ReadRowXaddresses()


        ' Mode.FromRowState turns the DataRowState into the statement type that Gx_mode holds for
        ' this row.
        Gx_mode = Mode.FromRowState(rowxAddresses.RowState)

        ' Reading the Original version of an Added row throws, so current values are captured for
        ' inserts. For Modified and Deleted rows, Original holds what was loaded, and
        ' CheckOptimisticConcurrencyXaddresses compares that with the database.
        If Not (rowxAddresses.RowState = DataRowState.Added) Then
            m__AddressTypeIDOriginal = rowxAddresses("AddressTypeID", DataRowVersion.Original)
            m__CompanyIDOriginal = rowxAddresses("CompanyID", DataRowVersion.Original)
            m__AddressLine1Original = rowxAddresses("AddressLine1", DataRowVersion.Original)
            m__AddressLine2Original = rowxAddresses("AddressLine2", DataRowVersion.Original)
            m__SuburbIDOriginal = rowxAddresses("SuburbID", DataRowVersion.Original)
            m__StateIDOriginal = rowxAddresses("StateID", DataRowVersion.Original)
            m__PostcodeIDOriginal = rowxAddresses("PostcodeID", DataRowVersion.Original)
            m__CountryIDOriginal = rowxAddresses("CountryID", DataRowVersion.Original)
        Else
            m__AddressTypeIDOriginal = rowxAddresses("AddressTypeID")
            m__CompanyIDOriginal = rowxAddresses("CompanyID")
            m__AddressLine1Original = rowxAddresses("AddressLine1")
            m__AddressLine2Original = rowxAddresses("AddressLine2")
            m__SuburbIDOriginal = rowxAddresses("SuburbID")
            m__StateIDOriginal = rowxAddresses("StateID")
            m__PostcodeIDOriginal = rowxAddresses("PostcodeID")
            m__CountryIDOriginal = rowxAddresses("CountryID")
        End If

        ' This flag sends deleted rows to Delete. Added rows never reach that branch, because
        ' Update tests for Added first.
        _Gxremove = rowxAddresses.RowState = DataRowState.Deleted


        ' Current values of a deleted row can't be read. From here on the clone built from its
        ' original values stands in for it, so Delete can read the key and event handlers get a
        ' readable row.
        If _Gxremove Then
            rowxAddresses = CType(DataSetUtil.CloneOriginalDataRow(rowxAddresses), xAddressesDataSet.xAddressesRow)
        End If


    End Sub

    ''' <summary>
    ''' Runs only after an INSERT or UPDATE reported a foreign key error. It looks up the references
    ''' in a fixed order, xAddressTypes, then xCompanies, then xSuburbs, then xStates, then
    ''' xPostcodes, then xCountries, and throws the exception for the first one that is missing.
    ''' When all exist it throws ForeignKeyNotFoundException with the refinterror message, so this
    ''' method never returns normally.
    ''' </summary>
    Private Sub CheckIntegrityErrorsXaddresses()

        Dim cmxAddressesSelect9 As ReadWriteCommand
        Dim xAddressesSelect9 As IDataReader


        ' Only the first missing reference is reported. For example, a row whose AddressTypeID 7
        ' and CompanyID 9 are both missing gets xAddressTypesForeignKeyNotFoundException, and
        ' xCompanies is never queried.
        cmxAddressesSelect9 = connDefault.GetCommand("SELECT [AddressTypeID] " & "FROM [xAddressTypes] WITH (NOLOCK) " & "WHERE [AddressTypeID] = @AddressTypeID ", False)
        If cmxAddressesSelect9.IDbCommand.Parameters.Count = 0 Then
            cmxAddressesSelect9.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@AddressTypeID", System.Data.DbType.Int64))
        End If
        ' The value is read from the row being written, so the check tests the exact value that
        ' the failed INSERT or UPDATE sent.
        cmxAddressesSelect9.SetParameter(0, rowxAddresses("AddressTypeID"))

        xAddressesSelect9 = cmxAddressesSelect9.FetchData()

        ' HasMoreRows is False when no row with this key exists, which means this reference is the
        ' missing one.
        If Not cmxAddressesSelect9.HasMoreRows Then
            xAddressesSelect9.Close()
            Throw New xAddressTypesForeignKeyNotFoundException(String.Format(CultureInfo.InvariantCulture, resourceManager.GetString("inex"), New String() {resourceManagerTables.GetString("xAddressTypes")}))
        End If

        xAddressesSelect9.Close()


        Dim cmxAddressesSelect10 As ReadWriteCommand
        Dim xAddressesSelect10 As IDataReader


        cmxAddressesSelect10 = connDefault.GetCommand("SELECT [CompanyID] " & "FROM [xCompanies] WITH (NOLOCK) " & "WHERE [CompanyID] = @CompanyID ", False)
        If cmxAddressesSelect10.IDbCommand.Parameters.Count = 0 Then
            cmxAddressesSelect10.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@CompanyID", System.Data.DbType.Int64))
        End If
        ' Reached only when the AddressTypeID was found. Each later check likewise runs only after
        ' every earlier check has passed.
        cmxAddressesSelect10.SetParameter(0, rowxAddresses("CompanyID"))

        xAddressesSelect10 = cmxAddressesSelect10.FetchData()

        If Not cmxAddressesSelect10.HasMoreRows Then
            xAddressesSelect10.Close()
            Throw New xCompaniesForeignKeyNotFoundException(String.Format(CultureInfo.InvariantCulture, resourceManager.GetString("inex"), New String() {resourceManagerTables.GetString("xCompanies")}))
        End If

        xAddressesSelect10.Close()


        Dim cmxAddressesSelect11 As ReadWriteCommand
        Dim xAddressesSelect11 As IDataReader


        cmxAddressesSelect11 = connDefault.GetCommand("SELECT [SuburbID] " & "FROM [xSuburbs] WITH (NOLOCK) " & "WHERE [SuburbID] = @SuburbID ", False)
        If cmxAddressesSelect11.IDbCommand.Parameters.Count = 0 Then
            cmxAddressesSelect11.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@SuburbID", System.Data.DbType.Int64))
        End If
        ' The suburb check runs third, after the address type and the company.
        cmxAddressesSelect11.SetParameter(0, rowxAddresses("SuburbID"))

        xAddressesSelect11 = cmxAddressesSelect11.FetchData()

        If Not cmxAddressesSelect11.HasMoreRows Then
            xAddressesSelect11.Close()
            Throw New xSuburbsForeignKeyNotFoundException(String.Format(CultureInfo.InvariantCulture, resourceManager.GetString("inex"), New String() {resourceManagerTables.GetString("xSuburbs")}))
        End If

        xAddressesSelect11.Close()


        Dim cmxAddressesSelect12 As ReadWriteCommand
        Dim xAddressesSelect12 As IDataReader


        cmxAddressesSelect12 = connDefault.GetCommand("SELECT [StateID] " & "FROM [xStates] WITH (NOLOCK) " & "WHERE [StateID] = @StateID ", False)
        If cmxAddressesSelect12.IDbCommand.Parameters.Count = 0 Then
            cmxAddressesSelect12.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@StateID", System.Data.DbType.Int64))
        End If
        ' The state check runs fourth. Its reader is closed on both paths before the method
        ' continues or throws.
        cmxAddressesSelect12.SetParameter(0, rowxAddresses("StateID"))

        xAddressesSelect12 = cmxAddressesSelect12.FetchData()

        If Not cmxAddressesSelect12.HasMoreRows Then
            xAddressesSelect12.Close()
            Throw New xStatesForeignKeyNotFoundException(String.Format(CultureInfo.InvariantCulture, resourceManager.GetString("inex"), New String() {resourceManagerTables.GetString("xStates")}))
        End If

        xAddressesSelect12.Close()


        Dim cmxAddressesSelect13 As ReadWriteCommand
        Dim xAddressesSelect13 As IDataReader


        cmxAddressesSelect13 = connDefault.GetCommand("SELECT [PostcodeID] " & "FROM [xPostcodes] WITH (NOLOCK) " & "WHERE [PostcodeID] = @PostcodeID ", False)
        If cmxAddressesSelect13.IDbCommand.Parameters.Count = 0 Then
            cmxAddressesSelect13.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@PostcodeID", System.Data.DbType.Int64))
        End If
        ' The postcode check runs fifth.
        cmxAddressesSelect13.SetParameter(0, rowxAddresses("PostcodeID"))

        xAddressesSelect13 = cmxAddressesSelect13.FetchData()

        If Not cmxAddressesSelect13.HasMoreRows Then
            xAddressesSelect13.Close()
            Throw New xPostcodesForeignKeyNotFoundException(String.Format(CultureInfo.InvariantCulture, resourceManager.GetString("inex"), New String() {resourceManagerTables.GetString("xPostcodes")}))
        End If

        xAddressesSelect13.Close()


        Dim cmxAddressesSelect14 As ReadWriteCommand
        Dim xAddressesSelect14 As IDataReader


        cmxAddressesSelect14 = connDefault.GetCommand("SELECT [CountryID] " & "FROM [xCountries] WITH (NOLOCK) " & "WHERE [CountryID] = @CountryID ", False)
        If cmxAddressesSelect14.IDbCommand.Parameters.Count = 0 Then
            cmxAddressesSelect14.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@CountryID", System.Data.DbType.Int64))
        End If
        ' The country check runs last of the six.
        cmxAddressesSelect14.SetParameter(0, rowxAddresses("CountryID"))

        xAddressesSelect14 = cmxAddressesSelect14.FetchData()

        If Not cmxAddressesSelect14.HasMoreRows Then
            xAddressesSelect14.Close()
            Throw New xCountriesForeignKeyNotFoundException(String.Format(CultureInfo.InvariantCulture, resourceManager.GetString("inex"), New String() {resourceManagerTables.GetString("xCountries")}))
        End If

        xAddressesSelect14.Close()


        ' Reached when all six referenced rows exist, so the error cannot be tied to one of them.
        ' The unqualified name resolves to the nested ForeignKeyNotFoundException declared in this
        ' class.
        Throw New ForeignKeyNotFoundException(resourceManager.GetString("refinterror"))

    End Sub

    ''' <summary>
    ''' Compares the captured originals with the database row, read under UPDLOCK. UPDLOCK holds an
    ''' update lock until Update's transaction ends, so no other writer can change the row between
    ''' this check and the write that follows.
    ''' </summary>
    Private Sub CheckOptimisticConcurrencyXaddresses()

        Dim cmxAddressesSelect15 As ReadWriteCommand
        Dim xAddressesSelect15 As IDataReader


        ' An added row has nothing in the database to compare with, so the check is skipped when
        ' Gx_mode is Insert. Delete sets Gx_mode to Delete before calling, so its check always
        ' runs.
        If Gx_mode <> StatementType.Insert Then

            cmxAddressesSelect15 = connDefault.GetCommand("SELECT [AddressID], [AddressTypeID], [CompanyID], [AddressLine1], [AddressLine2], [SuburbID], [StateID], [PostcodeID], [CountryID] " & "FROM [xAddresses] WITH (UPDLOCK) " & "WHERE [AddressID] = @AddressID ", False)
            If cmxAddressesSelect15.IDbCommand.Parameters.Count = 0 Then
                cmxAddressesSelect15.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@AddressID", System.Data.DbType.Int64))
            End If
            ' The key is read from the row's current version. For a delete that row is the clone,
            ' whose current values are the originals.
            cmxAddressesSelect15.SetParameter(0, rowxAddresses("AddressID"))

            xAddressesSelect15 = cmxAddressesSelect15.FetchData()

            ' When the row can't be read under the lock, the save fails with
            ' xAddressesDataLockedException and Update rolls back the whole batch.
            If (cmxAddressesSelect15.Locked()) Then
                xAddressesSelect15.Close()
                Throw New xAddressesDataLockedException(String.Format(CultureInfo.InvariantCulture, resourceManager.GetString("lock"), New String() {resourceManagerTables.GetString("xAddresses")}))
            End If

            ' Each column read back under UPDLOCK is compared with the value captured in
            ' ReadRowXaddresses. A row that no longer exists also counts as changed; OrElse stops
            ' before any column is read from a reader that has no current row.
            If Not cmxAddressesSelect15.HasMoreRows _
                OrElse Not (m__AddressTypeIDOriginal).Equals(dsDefault.Db.GetInt64(xAddressesSelect15, 1)) _
                OrElse Not (m__CompanyIDOriginal).Equals(dsDefault.Db.GetInt64(xAddressesSelect15, 2)) _
                OrElse Not StringUtil.ObjectStringEquals(m__AddressLine1Original, dsDefault.Db.GetString(xAddressesSelect15, 3)) _
                OrElse Not StringUtil.ObjectStringEquals(m__AddressLine2Original, dsDefault.Db.GetString(xAddressesSelect15, 4)) _
                OrElse Not (m__SuburbIDOriginal).Equals(dsDefault.Db.GetInt64(xAddressesSelect15, 5)) _
                OrElse Not (m__StateIDOriginal).Equals(dsDefault.Db.GetInt64(xAddressesSelect15, 6)) _
                OrElse Not (m__PostcodeIDOriginal).Equals(dsDefault.Db.GetInt64(xAddressesSelect15, 7)) _
                OrElse Not (m__CountryIDOriginal).Equals(dsDefault.Db.GetInt64(xAddressesSelect15, 8)) Then
                ' For example, a row loaded with StateID 3 whose StateID another writer has since
                ' set to 4 gives Equals(3, 4) as False, so the save stops here with the waschg
                ' message.
                xAddressesSelect15.Close()
                Throw New xAddressesDataChangedException(String.Format(CultureInfo.InvariantCulture, resourceManager.GetString("waschg"), New String() {resourceManagerTables.GetString("xAddresses")}))
            End If

            xAddressesSelect15.Close()

        End If

    End Sub

    ''' <summary>
    ''' Writes one Added row: the concurrency check, which is skipped when Gx_mode is Insert, then
    ''' xAddressesUpdating, then the INSERT, then the new identity stored in the row, then
    ''' xAddressesUpdated.
    ''' </summary>
    Private Sub InsertXaddresses()

        Dim insertstmt As ReadWriteCommand


        CheckOptimisticConcurrencyXaddresses()

        ' The Updating handler runs before any INSERT is sent, while the row still has no
        ' database-assigned AddressID.
        AfterConfirmXaddresses()

        ' AddressID is left out of the column list because the server assigns it. The trailing
        ' SELECT SCOPE_IDENTITY() returns it in the same batch.
        insertstmt = connDefault.GetCommand("INSERT INTO [xAddresses] " & "([AddressTypeID], [CompanyID], [AddressLine1], [AddressLine2], [SuburbID], [StateID], [PostcodeID], [CountryID]) " & "VALUES " & "(@AddressTypeID, @CompanyID, @AddressLine1, @AddressLine2, @SuburbID, @StateID, @PostcodeID, @CountryID); SELECT SCOPE_IDENTITY()", False)
        ' Parameters are added only when the command has none. SetParameter indexes follow this Add
        ' order.
        If insertstmt.IDbCommand.Parameters.Count = 0 Then
            insertstmt.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@AddressTypeID", System.Data.DbType.Int64))
            insertstmt.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@CompanyID", System.Data.DbType.Int64))
            insertstmt.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@AddressLine1", System.Data.DbType.String, 50))
            insertstmt.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@AddressLine2", System.Data.DbType.String, 50))
            insertstmt.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@SuburbID", System.Data.DbType.Int64))
            insertstmt.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@StateID", System.Data.DbType.Int64))
            insertstmt.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@PostcodeID", System.Data.DbType.Int64))
            insertstmt.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@CountryID", System.Data.DbType.Int64))
        End If
        ' The ForeignKeyError and DupKey checks below go with the FkReferenced and Dup bits added
        ' here.
        insertstmt.ErrorMask = insertstmt.ErrorMask Or ErrorMask.FkReferenced Or ErrorMask.Dup
        ' The values are the row's current ones. Index 0 is @AddressTypeID because it was added
        ' first, and AddressLine1 and AddressLine2 are bound as strings of size 50.
        insertstmt.SetParameter(0, rowxAddresses("AddressTypeID"))
        insertstmt.SetParameter(1, rowxAddresses("CompanyID"))
        insertstmt.SetParameter(2, rowxAddresses("AddressLine1"))
        insertstmt.SetParameter(3, rowxAddresses("AddressLine2"))
        insertstmt.SetParameter(4, rowxAddresses("SuburbID"))
        insertstmt.SetParameter(5, rowxAddresses("StateID"))
        insertstmt.SetParameter(6, rowxAddresses("PostcodeID"))
        insertstmt.SetParameter(7, rowxAddresses("CountryID"))

        Dim maxidReader As IDataReader


        ' FetchData runs the INSERT and the SCOPE_IDENTITY select as one batch and returns a
        ' reader over the result of the select.
        maxidReader = insertstmt.FetchData()

        If Not insertstmt.ForeignKeyError AndAlso Not insertstmt.DupKey Then
            ' SCOPE_IDENTITY() returns a numeric value, so it is read as Decimal and converted. For
            ' inserts, rowxAddresses is the row in the caller's dataset, so the caller sees the new
            ' key after Update.
            rowxAddresses.AddressID = Convert.ToInt64(maxidReader.GetDecimal(0))
            maxidReader.Close()
        Else
            ' After a foreign key or duplicate error there is no identity to read, so the reader
            ' is only closed.
            maxidReader.Close()
        End If


        ' CheckIntegrityErrorsXaddresses always throws, so an insert with a foreign key failure
        ' never reaches the Updated event.
        If insertstmt.ForeignKeyError Then
            CheckIntegrityErrorsXaddresses()
        End If

        If insertstmt.DupKey Then
            Throw New ConstraintException(String.Format(CultureInfo.InvariantCulture, "Duplicate key in {0}", resourceManagerTables.GetString("xAddresses")))
        End If

        ' Raised only after a successful insert, when the row already holds its new AddressID.
        OnxAddressesUpdated(New xAddressesEventArgs(rowxAddresses, StatementType.Insert))

        EndLevelXaddresses()

    End Sub

    ''' <summary>
    ''' Writes one Modified row. All eight non-key columns are set from their current values,
    ''' matched by AddressID, which the statement never changes.
    ''' </summary>
    Private Sub UpdateXaddresses()

        Dim updatestmt As ReadWriteCommand


        CheckOptimisticConcurrencyXaddresses()

        ' The Updating handler runs after the concurrency check and before the parameters are read
        ' from the row.
        AfterConfirmXaddresses()

        updatestmt = connDefault.GetCommand("UPDATE [xAddresses] " & "SET [AddressTypeID]=@AddressTypeID, [CompanyID]=@CompanyID, [AddressLine1]=@AddressLine1, [AddressLine2]=@AddressLine2, [SuburbID]=@SuburbID, [StateID]=@StateID, [PostcodeID]=@PostcodeID, [CountryID]=@CountryID " & " WHERE [AddressID] = @AddressID", False)
        If updatestmt.IDbCommand.Parameters.Count = 0 Then
            updatestmt.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@AddressTypeID", System.Data.DbType.Int64))
            updatestmt.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@CompanyID", System.Data.DbType.Int64))
            updatestmt.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@AddressLine1", System.Data.DbType.String, 50))
            updatestmt.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@AddressLine2", System.Data.DbType.String, 50))
            updatestmt.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@SuburbID", System.Data.DbType.Int64))
            updatestmt.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@StateID", System.Data.DbType.Int64))
            updatestmt.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@PostcodeID", System.Data.DbType.Int64))
            updatestmt.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@CountryID", System.Data.DbType.Int64))
            ' The key is added last to match the WHERE clause.
            updatestmt.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@AddressID", System.Data.DbType.Int64))
        End If
        ' Only FkReferenced is added here, and unlike InsertXaddresses, no DupKey check follows.
        updatestmt.ErrorMask = updatestmt.ErrorMask Or ErrorMask.FkReferenced

        updatestmt.SetParameter(0, rowxAddresses("AddressTypeID"))
        updatestmt.SetParameter(1, rowxAddresses("CompanyID"))
        updatestmt.SetParameter(2, rowxAddresses("AddressLine1"))
        updatestmt.SetParameter(3, rowxAddresses("AddressLine2"))
        updatestmt.SetParameter(4, rowxAddresses("SuburbID"))
        updatestmt.SetParameter(5, rowxAddresses("StateID"))
        updatestmt.SetParameter(6, rowxAddresses("PostcodeID"))
        updatestmt.SetParameter(7, rowxAddresses("CountryID"))
        ' Index 8 is @AddressID, the last parameter added.
        updatestmt.SetParameter(8, rowxAddresses("AddressID"))
        ' ExecuteStmt runs the statement without a reader, and the affected row count is not read.
        ' The concurrency check has already found the row under an update lock.
        updatestmt.ExecuteStmt()


        If updatestmt.ForeignKeyError Then
            CheckIntegrityErrorsXaddresses()
        End If

        OnxAddressesUpdated(New xAddressesEventArgs(rowxAddresses, StatementType.Update))

        EndLevelXaddresses()

    End Sub

    ''' <summary>
    ''' Deletes the database row that matches a Deleted dataset row, after the same concurrency
    ''' check that updates get. rowxAddresses is the clone here, so the key used is the original
    ''' AddressID.
    ''' </summary>
    Private Sub Delete()


        Gx_mode = StatementType.Delete
        CheckOptimisticConcurrencyXaddresses()

        ' Handlers of xAddressesUpdating receive the clone with StatementType Delete.
        AfterConfirmXaddresses()

        Dim delstmt As ReadWriteCommand


        delstmt = connDefault.GetCommand("DELETE FROM [xAddresses]  WHERE [AddressID] = @AddressID", False)
        If delstmt.IDbCommand.Parameters.Count = 0 Then
            delstmt.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@AddressID", System.Data.DbType.Int64))
        End If
        delstmt.SetParameter(0, rowxAddresses("AddressID"))
        delstmt.ExecuteStmt()

        ' xAddressesUpdated is raised before the clone is marked deleted, so handlers can still
        ' read its values.
        OnxAddressesUpdated(New xAddressesEventArgs(rowxAddresses, StatementType.Delete))
        ' This marks the clone from ReadRowXaddresses, not the row in the caller's dataset.
        rowxAddresses.Delete()


        ' EndLevelXaddresses runs with Gx_mode set to Delete, and the previous mode is put back
        ' afterwards. Both are Delete here, because Gx_mode was set to Delete on entry.
        sMode102 = Gx_mode
        Gx_mode = StatementType.Delete
        EndLevelXaddresses()

        Gx_mode = sMode102


    End Sub

    ''' <summary>
    ''' Ends the write of one row by clearing IsModified.
    ''' </summary>
    Private Sub EndLevelXaddresses()
        IsModified = 0
    End Sub

    Private Sub ScanByAddressID(ByVal startRow As Integer, ByVal maxRows As Integer)


        m_WhereString = " WHERE TM1.[AddressID] = @AddressID"

        ' Paging rule shared by every Scan method. A negative maxRows reads all matching rows. With
        ' startRow 0, TOP maxRows is used. Otherwise ROW_NUMBER, which counts from 1, selects the
        ' window, so startRow is a 0-based offset: startRow 20 and maxRows 10 give rows 21 to 30.
        ' All three forms order by the key, so pages stay stable for a given set of rows.
        If Not maxRows < 0 Then
            If startRow = 0 Then
                scmdbuf = "SELECT TOP " & maxRows.ToString & "  " & m_SelectString102 & "  FROM [xAddresses] TM1 WITH (NOLOCK)" & m_WhereString & " ORDER BY TM1.[AddressID]"
            Else
                ' The outer SELECT * also returns DK_PAGENUM as a tenth column. ScanLoadXaddresses
                ' never reads it, so reader indexes 0 to 8 still match m_SelectString102.
                scmdbuf = " SELECT * FROM ( SELECT  " & m_SelectString102 & ", ROW_NUMBER() OVER  (  ORDER BY TM1.[AddressID] ) AS DK_PAGENUM " & "  FROM [xAddresses] TM1 WITH (NOLOCK) " & m_WhereString & " ) AS DK_PAGE WHERE DK_PAGENUM BETWEEN " & (startRow + 1).ToString() & " AND " & (startRow + maxRows).ToString()
            End If

        Else
            scmdbuf = "SELECT " & m_SelectString102 & " FROM [xAddresses] TM1 WITH (NOLOCK)" & m_WhereString & " ORDER BY TM1.[AddressID] "
        End If

        ' The SQL text differs for each paging form. The parameter is added only when the command
        ' has none.
        cmxAddressesSelect8 = connDefault.GetCommand(scmdbuf, False)
        If cmxAddressesSelect8.IDbCommand.Parameters.Count = 0 Then
            cmxAddressesSelect8.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@AddressID", System.Data.DbType.Int64))
        End If
        ' The filter value comes from the unattached row that FillByAddressID set up.
        cmxAddressesSelect8.SetParameter(0, rowxAddresses("AddressID"))

        xAddressesSelect8 = cmxAddressesSelect8.FetchData()


        ' Cleared before ScanLoadXaddresses, so an empty result leaves it at 0.
        RcdFound102 = 0

        ' Copies the first record, if there is one, into rowxAddresses. LoadDataXaddresses then
        ' adds it and reads the rest.
        ScanLoadXaddresses()

        ' maxRows goes on to the load loop as a second cap. With TOP or the BETWEEN window, the
        ' query already returns at most maxRows records.
        LoadDataXaddresses(maxRows)

    End Sub

    ''' <summary>
    ''' Same as ScanByAddressID but filtered on AddressTypeID. Results are still ordered by
    ''' AddressID.
    ''' </summary>
    Private Sub ScanByAddressTypeID(ByVal startRow As Integer, ByVal maxRows As Integer)


        m_WhereString = " WHERE TM1.[AddressTypeID] = @AddressTypeID"

        If Not maxRows < 0 Then
            If startRow = 0 Then
                scmdbuf = "SELECT TOP " & maxRows.ToString & "  " & m_SelectString102 & "  FROM [xAddresses] TM1 WITH (NOLOCK)" & m_WhereString & " ORDER BY TM1.[AddressID]"
            Else
                ' startRow 3 with maxRows 2 gives DK_PAGENUM BETWEEN 4 AND 5, which are the 4th
                ' and 5th addresses of this type by AddressID. ROW_NUMBER counts only rows that
                ' pass the WHERE clause.
                scmdbuf = " SELECT * FROM ( SELECT  " & m_SelectString102 & ", ROW_NUMBER() OVER  (  ORDER BY TM1.[AddressID] ) AS DK_PAGENUM " & "  FROM [xAddresses] TM1 WITH (NOLOCK) " & m_WhereString & " ) AS DK_PAGE WHERE DK_PAGENUM BETWEEN " & (startRow + 1).ToString() & " AND " & (startRow + maxRows).ToString()
            End If

        Else
            scmdbuf = "SELECT " & m_SelectString102 & " FROM [xAddresses] TM1 WITH (NOLOCK)" & m_WhereString & " ORDER BY TM1.[AddressID] "
        End If

        cmxAddressesSelect8 = connDefault.GetCommand(scmdbuf, False)
        If cmxAddressesSelect8.IDbCommand.Parameters.Count = 0 Then
            cmxAddressesSelect8.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@AddressTypeID", System.Data.DbType.Int64))
        End If
        ' The AddressTypeID was placed in the unattached row by FillByAddressTypeID or
        ' FillPageByAddressTypeID.
        cmxAddressesSelect8.SetParameter(0, rowxAddresses("AddressTypeID"))

        xAddressesSelect8 = cmxAddressesSelect8.FetchData()


        RcdFound102 = 0

        ScanLoadXaddresses()

        LoadDataXaddresses(maxRows)

    End Sub

    ''' <summary>
    ''' Same as ScanByAddressID but filtered on CompanyID, and ordered by AddressID.
    ''' </summary>
    Private Sub ScanByCompanyID(ByVal startRow As Integer, ByVal maxRows As Integer)


        m_WhereString = " WHERE TM1.[CompanyID] = @CompanyID"

        If Not maxRows < 0 Then
            If startRow = 0 Then
                scmdbuf = "SELECT TOP " & maxRows.ToString & "  " & m_SelectString102 & "  FROM [xAddresses] TM1 WITH (NOLOCK)" & m_WhereString & " ORDER BY TM1.[AddressID]"
            Else
                ' startRow 50 with maxRows 50 gives DK_PAGENUM BETWEEN 51 AND 100.
                scmdbuf = " SELECT * FROM ( SELECT  " & m_SelectString102 & ", ROW_NUMBER() OVER  (  ORDER BY TM1.[AddressID] ) AS DK_PAGENUM " & "  FROM [xAddresses] TM1 WITH (NOLOCK) " & m_WhereString & " ) AS DK_PAGE WHERE DK_PAGENUM BETWEEN " & (startRow + 1).ToString() & " AND " & (startRow + maxRows).ToString()
            End If

        Else
            scmdbuf = "SELECT " & m_SelectString102 & " FROM [xAddresses] TM1 WITH (NOLOCK)" & m_WhereString & " ORDER BY TM1.[AddressID] "
        End If

        cmxAddressesSelect8 = connDefault.GetCommand(scmdbuf, False)
        If cmxAddressesSelect8.IDbCommand.Parameters.Count = 0 Then
            cmxAddressesSelect8.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@CompanyID", System.Data.DbType.Int64))
        End If
        cmxAddressesSelect8.SetParameter(0, rowxAddresses("CompanyID"))

        xAddressesSelect8 = cmxAddressesSelect8.FetchData()


        RcdFound102 = 0

        ScanLoadXaddresses()

        LoadDataXaddresses(maxRows)

    End Sub

    ''' <summary>
    ''' Same as ScanByAddressID but filtered on SuburbID, and ordered by AddressID.
    ''' </summary>
    Private Sub ScanBySuburbID(ByVal startRow As Integer, ByVal maxRows As Integer)


        m_WhereString = " WHERE TM1.[SuburbID] = @SuburbID"

        If Not maxRows < 0 Then
            If startRow = 0 Then
                scmdbuf = "SELECT TOP " & maxRows.ToString & "  " & m_SelectString102 & "  FROM [xAddresses] TM1 WITH (NOLOCK)" & m_WhereString & " ORDER BY TM1.[AddressID]"
            Else
                scmdbuf = " SELECT * FROM ( SELECT  " & m_SelectString102 & ", ROW_NUMBER() OVER  (  ORDER BY TM1.[AddressID] ) AS DK_PAGENUM " & "  FROM [xAddresses] TM1 WITH (NOLOCK) " & m_WhereString & " ) AS DK_PAGE WHERE DK_PAGENUM BETWEEN " & (startRow + 1).ToString() & " AND " & (startRow + maxRows).ToString()
            End If

        Else
            scmdbuf = "SELECT " & m_SelectString102 & " FROM [xAddresses] TM1 WITH (NOLOCK)" & m_WhereString & " ORDER BY TM1.[AddressID] "
        End If

        cmxAddressesSelect8 = connDefault.GetCommand(scmdbuf, False)
        If cmxAddressesSelect8.IDbCommand.Parameters.Count = 0 Then
            cmxAddressesSelect8.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@SuburbID", System.Data.DbType.Int64))
        End If
        ' The SuburbID was placed in the unattached row by FillBySuburbID or FillPageBySuburbID.
        cmxAddressesSelect8.SetParameter(0, rowxAddresses("SuburbID"))

        xAddressesSelect8 = cmxAddressesSelect8.FetchData()


        RcdFound102 = 0

        ScanLoadXaddresses()

        LoadDataXaddresses(maxRows)

    End Sub

    ''' <summary>
    ''' Same as ScanByAddressID but filtered on StateID, and ordered by AddressID.
    ''' </summary>
    Private Sub ScanByStateID(ByVal startRow As Integer, ByVal maxRows As Integer)


        m_WhereString = " WHERE TM1.[StateID] = @StateID"

        If Not maxRows < 0 Then
            If startRow = 0 Then
                scmdbuf = "SELECT TOP " & maxRows.ToString & "  " & m_SelectString102 & "  FROM [xAddresses] TM1 WITH (NOLOCK)" & m_WhereString & " ORDER BY TM1.[AddressID]"
            Else
                scmdbuf = " SELECT * FROM ( SELECT  " & m_SelectString102 & ", ROW_NUMBER() OVER  (  ORDER BY TM1.[AddressID] ) AS DK_PAGENUM " & "  FROM [xAddresses] TM1 WITH (NOLOCK) " & m_WhereString & " ) AS DK_PAGE WHERE DK_PAGENUM BETWEEN " & (startRow + 1).ToString() & " AND " & (startRow + maxRows).ToString()
            End If

        Else
            scmdbuf = "SELECT " & m_SelectString102 & " FROM [xAddresses] TM1 WITH (NOLOCK)" & m_WhereString & " ORDER BY TM1.[AddressID] "
        End If

        cmxAddressesSelect8 = connDefault.GetCommand(scmdbuf, False)
        If cmxAddressesSelect8.IDbCommand.Parameters.Count = 0 Then
            cmxAddressesSelect8.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@StateID", System.Data.DbType.Int64))
        End If
        ' The StateID was placed in the unattached row by FillByStateID or FillPageByStateID.
        cmxAddressesSelect8.SetParameter(0, rowxAddresses("StateID"))

        xAddressesSelect8 = cmxAddressesSelect8.FetchData()


        RcdFound102 = 0

        ScanLoadXaddresses()

        LoadDataXaddresses(maxRows)

    End Sub

    ''' <summary>
    ''' Same as ScanByAddressID but filtered on PostcodeID, and ordered by AddressID.
    ''' </summary>
    Private Sub ScanByPostcodeID(ByVal startRow As Integer, ByVal maxRows As Integer)


        m_WhereString = " WHERE TM1.[PostcodeID] = @PostcodeID"

        If Not maxRows < 0 Then
            If startRow = 0 Then
                scmdbuf = "SELECT TOP " & maxRows.ToString & "  " & m_SelectString102 & "  FROM [xAddresses] TM1 WITH (NOLOCK)" & m_WhereString & " ORDER BY TM1.[AddressID]"
            Else
                scmdbuf = " SELECT * FROM ( SELECT  " & m_SelectString102 & ", ROW_NUMBER() OVER  (  ORDER BY TM1.[AddressID] ) AS DK_PAGENUM " & "  FROM [xAddresses] TM1 WITH (NOLOCK) " & m_WhereString & " ) AS DK_PAGE WHERE DK_PAGENUM BETWEEN " & (startRow + 1).ToString() & " AND " & (startRow + maxRows).ToString()
            End If

        Else
            scmdbuf = "SELECT " & m_SelectString102 & " FROM [xAddresses] TM1 WITH (NOLOCK)" & m_WhereString & " ORDER BY TM1.[AddressID] "
        End If

        cmxAddressesSelect8 = connDefault.GetCommand(scmdbuf, False)
        If cmxAddressesSelect8.IDbCommand.Parameters.Count = 0 Then
            cmxAddressesSelect8.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@PostcodeID", System.Data.DbType.Int64))
        End If
        ' The PostcodeID was placed in the unattached row by FillByPostcodeID or
        ' FillPageByPostcodeID.
        cmxAddressesSelect8.SetParameter(0, rowxAddresses("PostcodeID"))

        xAddressesSelect8 = cmxAddressesSelect8.FetchData()


        RcdFound102 = 0

        ScanLoadXaddresses()

        LoadDataXaddresses(maxRows)

    End Sub

    ''' <summary>
    ''' Same as ScanByAddressID but filtered on CountryID, and ordered by AddressID.
    ''' </summary>
    Private Sub ScanByCountryID(ByVal startRow As Integer, ByVal maxRows As Integer)


        m_WhereString = " WHERE TM1.[CountryID] = @CountryID"

        If Not maxRows < 0 Then
            If startRow = 0 Then
                scmdbuf = "SELECT TOP " & maxRows.ToString & "  " & m_SelectString102 & "  FROM [xAddresses] TM1 WITH (NOLOCK)" & m_WhereString & " ORDER BY TM1.[AddressID]"
            Else
                scmdbuf = " SELECT * FROM ( SELECT  " & m_SelectString102 & ", ROW_NUMBER() OVER  (  ORDER BY TM1.[AddressID] ) AS DK_PAGENUM " & "  FROM [xAddresses] TM1 WITH (NOLOCK) " & m_WhereString & " ) AS DK_PAGE WHERE DK_PAGENUM BETWEEN " & (startRow + 1).ToString() & " AND " & (startRow + maxRows).ToString()
            End If

        Else
            scmdbuf = "SELECT " & m_SelectString102 & " FROM [xAddresses] TM1 WITH (NOLOCK)" & m_WhereString & " ORDER BY TM1.[AddressID] "
        End If

        cmxAddressesSelect8 = connDefault.GetCommand(scmdbuf, False)
        If cmxAddressesSelect8.IDbCommand.Parameters.Count = 0 Then
            cmxAddressesSelect8.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@CountryID", System.Data.DbType.Int64))
        End If
        ' The CountryID was placed in the unattached row by FillByCountryID or
        ' FillPageByCountryID.
        cmxAddressesSelect8.SetParameter(0, rowxAddresses("CountryID"))

        xAddressesSelect8 = cmxAddressesSelect8.FetchData()


        RcdFound102 = 0

        ScanLoadXaddresses()

        LoadDataXaddresses(maxRows)

    End Sub

    Private Sub ScanStartXaddresses(ByVal startRow As Integer, ByVal maxRows As Integer)


        m_WhereString = ""

        ' Same paging rule as ScanByAddressID. With no WHERE clause, every row is a candidate.
        If Not maxRows < 0 Then
            If startRow = 0 Then
                scmdbuf = "SELECT TOP " & maxRows.ToString & "  " & m_SelectString102 & "  FROM [xAddresses] TM1 WITH (NOLOCK)" & m_WhereString & " ORDER BY TM1.[AddressID]"
            Else
                scmdbuf = " SELECT * FROM ( SELECT  " & m_SelectString102 & ", ROW_NUMBER() OVER  (  ORDER BY TM1.[AddressID] ) AS DK_PAGENUM " & "  FROM [xAddresses] TM1 WITH (NOLOCK) " & m_WhereString & " ) AS DK_PAGE WHERE DK_PAGENUM BETWEEN " & (startRow + 1).ToString() & " AND " & (startRow + maxRows).ToString()
            End If

        Else
            scmdbuf = "SELECT " & m_SelectString102 & " FROM [xAddresses] TM1 WITH (NOLOCK)" & m_WhereString & " ORDER BY TM1.[AddressID] "
        End If

        ' No parameter is bound because this query has no WHERE clause.
        cmxAddressesSelect8 = connDefault.GetCommand(scmdbuf, False)

        xAddressesSelect8 = cmxAddressesSelect8.FetchData()


        RcdFound102 = 0

        ScanLoadXaddresses()

        LoadDataXaddresses(maxRows)

    End Sub

    Private Sub ScanNextXaddresses()

        ' HasMoreRows follows Read, so ScanLoadXaddresses sees the end of the reader.
        cmxAddressesSelect8.HasMoreRows = xAddressesSelect8.Read()


        ' Reset before loading, so the loop in LoadDataXaddresses ends once Read returns False.
        RcdFound102 = 0

        ScanLoadXaddresses()

    End Sub

    ''' <summary>
    ''' When the reader has no current record, the row is left untouched and RcdFound102 keeps the 0
    ''' that the caller set.
    ''' </summary>
    Private Sub ScanLoadXaddresses()
        ' Rows are loaded in Select mode. Update sets the mode again per row through
        ' ReadRowXaddresses.
        Gx_mode = StatementType.Select
        If cmxAddressesSelect8.HasMoreRows Then
            RcdFound102 = 1

            ' The reader indexes follow m_SelectString102.
            rowxAddresses("AddressID") = dsDefault.Db.GetInt64(xAddressesSelect8, 0)
            rowxAddresses("AddressTypeID") = dsDefault.Db.GetInt64(xAddressesSelect8, 1)
            rowxAddresses("CompanyID") = dsDefault.Db.GetInt64(xAddressesSelect8, 2)
            rowxAddresses("AddressLine1") = dsDefault.Db.GetString(xAddressesSelect8, 3)
            rowxAddresses("AddressLine2") = dsDefault.Db.GetString(xAddressesSelect8, 4)
            rowxAddresses("SuburbID") = dsDefault.Db.GetInt64(xAddressesSelect8, 5)
            rowxAddresses("StateID") = dsDefault.Db.GetInt64(xAddressesSelect8, 6)
            rowxAddresses("PostcodeID") = dsDefault.Db.GetInt64(xAddressesSelect8, 7)
            rowxAddresses("CountryID") = dsDefault.Db.GetInt64(xAddressesSelect8, 8)
        End If

    End Sub

    ''' <summary>
    ''' Closes the shared scan reader once per load, after the last record has been read.
    ''' </summary>
    Private Sub ScanEndXaddresses()

        xAddressesSelect8.Close()

    End Sub

    ''' <summary>
    ''' Raises xAddressesUpdating with the current row and Gx_mode, after the concurrency check and
    ''' before any statement is sent.
    ''' </summary>
    Private Sub AfterConfirmXaddresses()
        OnxAddressesUpdating(New xAddressesEventArgs(rowxAddresses, Gx_mode))
    End Sub

#End Region

#End Region

#End Region

    ''' <summary>
    ''' The new row has the table's schema but is not in the table until AddRowXaddresses attaches
    ''' it.
    ''' </summary>
    Private Sub CreateNewRowXaddresses()


        rowxAddresses = xAddressesSet.xAddresses.NewxAddressesRow()

    End Sub

    ''' <summary>
    ''' Loads all rows, or one page of them, with no filter. CreateNewRowXaddresses must come first
    ''' because ScanStartXaddresses fills rowxAddresses without setting any key.
    ''' </summary>
    Private Sub LoadChildXaddresses(ByVal startRow As Integer, ByVal maxRows As Integer)

        CreateNewRowXaddresses()

        'disable dataset constraints
        Dim enforce As Boolean = xAddressesSet.EnforceConstraints

        'load data
        xAddressesSet.xAddresses.BeginLoadData()
        ' Between BeginLoadData and EndLoadData, ADO.NET suspends notifications, index maintenance
        ' and constraint checks. EndLoadData turns them back on and throws ConstraintException if
        ' the loaded rows break a constraint, such as an AddressID already in the table.
        ScanStartXaddresses(startRow, maxRows)
        xAddressesSet.xAddresses.EndLoadData()

        'restore constraints
        xAddressesSet.EnforceConstraints = enforce

    End Sub

    Private Sub LoadDataXaddresses(ByVal maxRows As Integer)


        'check if result set is empty
        Dim resultSetEmpty As Integer
        resultSetEmpty = 0

        ' RcdFound102 is 1 only when the Scan method found a first record. Otherwise nothing is
        ' added and the reader is just closed.
        If Not RcdFound102 = 0 Then
            ' Copies the first record into rowxAddresses again, with the same values the Scan
            ' method loaded.
            ScanLoadXaddresses()
            ' The loop stops at the end of the reader or once the count reaches maxRows. With
            ' maxRows -1 the count never equals it, so every row is read.
            Do While ((Not (RcdFound102 = 0)) AndAlso Not (resultSetEmpty = maxRows))
                ' With maxRows 2 and a reader holding two records: record 1 is added and the count
                ' becomes 1, then the next Read loads record 2, which is added and the count
                ' becomes 2. The Read after that returns False, so the loop ends with RcdFound102
                ' at 0.
                resultSetEmpty = resultSetEmpty + 1
                ' The filled row is added, and then a fresh unattached row takes the next record.
                LoadRowXaddresses()

                ' The added row stays in the table. The fresh row is unattached, and if Read finds
                ' no further record it is simply dropped.
                CreateNewRowXaddresses()
                ScanNextXaddresses()
            Loop
        End If


        'try to restore current row

        If resultSetEmpty > 0 Then
            ' RcdFound102 ends at 1 when at least one row was added and at 0 otherwise.
            ' FillByAddressID returns its result from this value.
            RcdFound102 = 1
        End If

        ScanEndXaddresses()

        ' Points rowxAddresses at the table's last row. If this load added nothing but the table
        ' already held rows, that is one of the earlier rows.
        If xAddressesSet.xAddresses.Count > 0 Then
            rowxAddresses = xAddressesSet.xAddresses(xAddressesSet.xAddresses.Count - 1)
        End If

    End Sub

    Private Sub LoadByAddressID(ByVal startRow As Integer, ByVal maxRows As Integer)

        'disable dataset constraints
        Dim enforce As Boolean = xAddressesSet.EnforceConstraints

        'load data
        xAddressesSet.xAddresses.BeginLoadData()
        ' rowxAddresses must already be an unattached row holding the AddressID. FillByAddressID
        ' prepares it.
        ScanByAddressID(startRow, maxRows)
        xAddressesSet.xAddresses.EndLoadData()

        'restore constraints
        xAddressesSet.EnforceConstraints = enforce


        'try to restore current row
        If xAddressesSet.xAddresses.Count > 0 Then
            rowxAddresses = xAddressesSet.xAddresses(xAddressesSet.xAddresses.Count - 1)
        End If

    End Sub

    Private Sub LoadByAddressTypeID(ByVal startRow As Integer, ByVal maxRows As Integer)

        'disable dataset constraints
        Dim enforce As Boolean = xAddressesSet.EnforceConstraints

        'load data
        xAddressesSet.xAddresses.BeginLoadData()
        ' rowxAddresses must already hold the AddressTypeID, which FillByAddressTypeID and
        ' FillPageByAddressTypeID set.
        ScanByAddressTypeID(startRow, maxRows)
        xAddressesSet.xAddresses.EndLoadData()

        'restore constraints
        xAddressesSet.EnforceConstraints = enforce


        'try to restore current row
        If xAddressesSet.xAddresses.Count > 0 Then
            rowxAddresses = xAddressesSet.xAddresses(xAddressesSet.xAddresses.Count - 1)
        End If

    End Sub

    Private Sub LoadByCompanyID(ByVal startRow As Integer, ByVal maxRows As Integer)

        'disable dataset constraints
        Dim enforce As Boolean = xAddressesSet.EnforceConstraints

        'load data
        xAddressesSet.xAddresses.BeginLoadData()
        ' rowxAddresses must already hold the CompanyID, which FillByCompanyID and
        ' FillPageByCompanyID set.
        ScanByCompanyID(startRow, maxRows)
        xAddressesSet.xAddresses.EndLoadData()

        'restore constraints
        xAddressesSet.EnforceConstraints = enforce


        'try to restore current row
        If xAddressesSet.xAddresses.Count > 0 Then
            rowxAddresses = xAddressesSet.xAddresses(xAddressesSet.xAddresses.Count - 1)
        End If

    End Sub

    Private Sub LoadBySuburbID(ByVal startRow As Integer, ByVal maxRows As Integer)

        'disable dataset constraints
        Dim enforce As Boolean = xAddressesSet.EnforceConstraints

        'load data
        xAddressesSet.xAddresses.BeginLoadData()
        ' rowxAddresses must already hold the SuburbID, which FillBySuburbID and
        ' FillPageBySuburbID set.
        ScanBySuburbID(startRow, maxRows)
        xAddressesSet.xAddresses.EndLoadData()

        'restore constraints
        xAddressesSet.EnforceConstraints = enforce


        'try to restore current row
        If xAddressesSet.xAddresses.Count > 0 Then
            rowxAddresses = xAddressesSet.xAddresses(xAddressesSet.xAddresses.Count - 1)
        End If

    End Sub

    Private Sub LoadByStateID(ByVal startRow As Integer, ByVal maxRows As Integer)

        'disable dataset constraints
        Dim enforce As Boolean = xAddressesSet.EnforceConstraints

        'load data
        xAddressesSet.xAddresses.BeginLoadData()
        ' rowxAddresses must already hold the StateID, which FillByStateID and FillPageByStateID
        ' set.
        ScanByStateID(startRow, maxRows)
        xAddressesSet.xAddresses.EndLoadData()

        'restore constraints
        xAddressesSet.EnforceConstraints = enforce


        'try to restore current row
        If xAddressesSet.xAddresses.Count > 0 Then
            rowxAddresses = xAddressesSet.xAddresses(xAddressesSet.xAddresses.Count - 1)
        End If

    End Sub

    Private Sub LoadByPostcodeID(ByVal startRow As Integer, ByVal maxRows As Integer)

        'disable dataset constraints
        Dim enforce As Boolean = xAddressesSet.EnforceConstraints

        'load data
        xAddressesSet.xAddresses.BeginLoadData()
        ' rowxAddresses must already hold the PostcodeID, which FillByPostcodeID and
        ' FillPageByPostcodeID set.
        ScanByPostcodeID(startRow, maxRows)
        xAddressesSet.xAddresses.EndLoadData()

        'restore constraints
        xAddressesSet.EnforceConstraints = enforce


        'try to restore current row
        If xAddressesSet.xAddresses.Count > 0 Then
            rowxAddresses = xAddressesSet.xAddresses(xAddressesSet.xAddresses.Count - 1)
        End If

    End Sub

    Private Sub LoadByCountryID(ByVal startRow As Integer, ByVal maxRows As Integer)

        'disable dataset constraints
        Dim enforce As Boolean = xAddressesSet.EnforceConstraints

        'load data
        xAddressesSet.xAddresses.BeginLoadData()
        ' rowxAddresses must already hold the CountryID, which FillByCountryID and
        ' FillPageByCountryID set.
        ScanByCountryID(startRow, maxRows)
        xAddressesSet.xAddresses.EndLoadData()

        'restore constraints
        xAddressesSet.EnforceConstraints = enforce


        'try to restore current row
        If xAddressesSet.xAddresses.Count > 0 Then
            rowxAddresses = xAddressesSet.xAddresses(xAddressesSet.xAddresses.Count - 1)
        End If

    End Sub

    Private Sub AddRowXaddresses()

        ' The typed add attaches the row with state Added. The public Fill methods then make it
        ' Unchanged with AcceptChanges.
        xAddressesSet.xAddresses.AddxAddressesRow(rowxAddresses)

    End Sub

#Region "Events"

    'Delegates for the update event
    Public Delegate Sub xAddressesUpdateEventHandler(ByVal sender As Object, ByVal e As xAddressesEventArgs)

    ''' <summary>
    ''' An event on the xAddresses table
    ''' </summary>
    Public Event xAddressesUpdated As xAddressesUpdateEventHandler

    ''' <summary>
    ''' Raised after a statement has run, inside Update's transaction. An exception from a handler
    ''' makes Update roll back the whole batch, including the row just written.
    ''' </summary>
    Private Sub OnxAddressesUpdated(ByVal e As xAddressesEventArgs)

        If Not xAddressesUpdatedEvent Is Nothing Then
            RaiseEvent xAddressesUpdated(Me, e)
        End If

    End Sub

    ''' <summary>
    ''' An event on the xAddresses table
    ''' </summary>
    Public Event xAddressesUpdating As xAddressesUpdateEventHandler

    ''' <summary>
    ''' Raised before the statement runs. For inserts and updates, a handler can change column
    ''' values on e.Row, because the parameters are read from that row afterwards. An exception from
    ''' a handler stops the batch and rolls it back.
    ''' </summary>
    Private Sub OnxAddressesUpdating(ByVal e As xAddressesEventArgs)
        If Not xAddressesUpdatingEvent Is Nothing Then
            RaiseEvent xAddressesUpdating(Me, e)
        End If

    End Sub


#End Region

    ''' <summary>
    ''' Disposes the DataStore that InitializeMembers created at the start of the call.
    ''' </summary>
    Protected Sub Cleanup()
        dsDefault.Dispose()
    End Sub

    ''' <summary>
    ''' Resets the per-call state and sets up the resource lookups. When no transaction is set on
    ''' the adapter, it takes one from the thread's named data slot, the same slot name that
    ''' DataStore receives.
    ''' </summary>
    Private Sub Initialize()
        resourceManager = Deklarit.Utils.ResourceManager.Instance
        resourceManagerTables = New System.Resources.ResourceManager("Tables", System.Reflection.Assembly.GetExecutingAssembly())
        RcdFound102 = 0
        scmdbuf = ""
        recordCount = 0
        _Gxremove = False
        ' Fresh objects serve as placeholders. ReadRowXaddresses overwrites them before any
        ' comparison runs.
        m__AddressTypeIDOriginal = New Object()
        m__CompanyIDOriginal = New Object()
        m__AddressLine1Original = New Object()
        m__AddressLine2Original = New Object()
        m__SuburbIDOriginal = New Object()
        m__StateIDOriginal = New Object()
        m__PostcodeIDOriginal = New Object()
        m__CountryIDOriginal = New Object()
        IsModified = 0
        m_WhereString = ""
        ' The slot is read only while Transaction is Nothing, so a transaction found here stays
        ' set on the instance for later calls.
        If Transaction Is Nothing Then
            Transaction = CType(System.Threading.Thread.GetData(System.Threading.Thread.GetNamedDataSlot(DeklaritTransaction.TransactionSlotName)), System.Data.IDbTransaction)
        End If
    End Sub

    ''' <summary>
    ''' Event data for xAddressesUpdating and xAddressesUpdated: the row being written and the
    ''' statement type. For deletes the row is the clone of the original values.
    ''' </summary>
    Public Class xAddressesEventArgs
        Inherits System.EventArgs

        Private m_statementType As System.Data.StatementType

        Private m_dataRow As xAddressesDataSet.xAddressesRow

        ''' <summary>
        ''' Keeps a reference to the row, not a copy, so handlers see the adapter's own row object.
        ''' </summary>
        Public Sub New(ByVal row As xAddressesDataSet.xAddressesRow, ByVal statementType As System.Data.StatementType)
            MyBase.New()
            m_dataRow = row
            m_statementType = statementType
        End Sub

        Public ReadOnly Property StatementType() As System.Data.StatementType
            Get
                Return m_statementType
            End Get
        End Property

        ''' <summary>
        ''' Assigning a different row here changes only this args object. The adapter goes on
        ''' writing its own row.
        ''' </summary>
        Public Property Row() As xAddressesDataSet.xAddressesRow
            Get
                Return m_dataRow
            End Get
            Set(ByVal Value As xAddressesDataSet.xAddressesRow)
                m_dataRow = Value
            End Set
        End Property

    End Class

    ''' <summary>
    ''' Thrown by Fill(dataSet, addressID), and by the Fill overloads that call it, when no row has
    ''' the key. Code that catches Deklarit.DataNotFoundException also catches it.
    ''' </summary>
    <Serializable()> _
    Public Class xAddressesNotFoundException
        Inherits Deklarit.DataNotFoundException

#Region "Constructors"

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
        ''' The deserialization constructor that goes with the Serializable attribute, so the
        ''' exception can be rebuilt from serialized data.
        ''' </summary>
        Protected Sub New(ByVal info As SerializationInfo, ByVal context As StreamingContext)
            MyBase.New(info, context)
        End Sub

#End Region
    End Class

    ''' <summary>
    ''' Thrown when the AddressTypeID of a failed write has no row in xAddressTypes. It is checked
    ''' first, so it is reported even when other references are missing too.
    ''' </summary>
    <Serializable()> _
    Public Class xAddressTypesForeignKeyNotFoundException
        Inherits Deklarit.ForeignKeyNotFoundException

#Region "Constructors"

        Public Sub New()
            MyBase.New()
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

#End Region
    End Class

    ''' <summary>
    ''' Thrown when the CompanyID has no row in xCompanies and the AddressTypeID was found.
    ''' </summary>
    <Serializable()> _
    Public Class xCompaniesForeignKeyNotFoundException
        Inherits Deklarit.ForeignKeyNotFoundException

#Region "Constructors"

        Public Sub New()
            MyBase.New()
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

#End Region
    End Class

    ''' <summary>
    ''' Thrown when the SuburbID has no row in xSuburbs and the address type and company were found.
    ''' </summary>
    <Serializable()> _
    Public Class xSuburbsForeignKeyNotFoundException
        Inherits Deklarit.ForeignKeyNotFoundException

#Region "Constructors"

        Public Sub New()
            MyBase.New()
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

#End Region
    End Class

    ''' <summary>
    ''' Thrown when the StateID has no row in xStates and the earlier three references were found.
    ''' </summary>
    <Serializable()> _
    Public Class xStatesForeignKeyNotFoundException
        Inherits Deklarit.ForeignKeyNotFoundException

#Region "Constructors"

        Public Sub New()
            MyBase.New()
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

#End Region
    End Class

    ''' <summary>
    ''' Thrown when the PostcodeID has no row in xPostcodes and the earlier four references were
    ''' found.
    ''' </summary>
    <Serializable()> _
    Public Class xPostcodesForeignKeyNotFoundException
        Inherits Deklarit.ForeignKeyNotFoundException

#Region "Constructors"

        Public Sub New()
            MyBase.New()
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

#End Region
    End Class

    ''' <summary>
    ''' Thrown when the CountryID has no row in xCountries and the other five references were found.
    ''' </summary>
    <Serializable()> _
    Public Class xCountriesForeignKeyNotFoundException
        Inherits Deklarit.ForeignKeyNotFoundException

#Region "Constructors"

        Public Sub New()
            MyBase.New()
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

#End Region
    End Class

    ''' <summary>
    ''' Thrown when a write reported a foreign key error but all six referenced rows exist. Inside
    ''' this class, its name hides the Deklarit type it derives from, while the six table-specific
    ''' exceptions derive from the Deklarit type directly.
    ''' </summary>
    <Serializable()> _
    Public Class ForeignKeyNotFoundException
        Inherits Deklarit.ForeignKeyNotFoundException

#Region "Constructors"

        Public Sub New()
            MyBase.New()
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

#End Region
    End Class

    ''' <summary>
    ''' Thrown when the row cannot be read under UPDLOCK during the concurrency check. It derives
    ''' from Deklarit.DataLockedException.
    ''' </summary>
    <Serializable()> _
    Public Class xAddressesDataLockedException
        Inherits Deklarit.DataLockedException

#Region "Constructors"

        Public Sub New()
            MyBase.New()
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

#End Region
    End Class

    ''' <summary>
    ''' Thrown when the database row is gone, or when a column no longer matches its captured
    ''' original. It derives from Deklarit.DataChangedException.
    ''' </summary>
    <Serializable()> _
    Public Class xAddressesDataChangedException
        Inherits Deklarit.DataChangedException

#Region "Constructors"

        Public Sub New()
            MyBase.New()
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

#End Region
    End Class

End Class
