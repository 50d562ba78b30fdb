' Loads and saves rows of the xContacts table of a SQL Server database through a typed
' xContactsDataSet, acting as an IDataAdapter. Every public fill or count call follows one order:
' InitializeMembers builds fresh state and a new DataStore, and a read-write connection is taken
' for the current transaction. A Scan method then builds the SELECT, the Load methods copy reader
' rows into the shared rowxContacts and add them to the table, and Cleanup disposes the DataStore
' in a Finally block. Update walks the changed rows inside one connection transaction,
' snapshotting original values and re-reading each row under an update lock to detect concurrent
' changes. It then runs INSERT, UPDATE or DELETE and turns foreign-key or duplicate failures into
' specific exceptions. Because rowxContacts, the readers and the DataStore are instance fields
' reused by every call, one instance serves one call at a time.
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
''' Implements both the framework IDataAdapter and IxContactsDataAdapter; several Fill overloads
''' serve both, and the IDataAdapter members that describe mappings return fixed values.
''' </summary>
Public Class xContactsDataAdapter
    Implements System.Data.IDataAdapter
    Implements IxContactsDataAdapter

#Region "class members"

    'data sets for result of select statements
    Private xContactsSet As xContactsDataSet

    'member variables
    Private daCurrentTransaction As IDbTransaction

    ''' <summary>
    ''' The one row every step works on. The Fill By methods put the search key in it before the
    ''' scan, ScanLoadXcontacts overwrites its columns from the reader, and AddRowXcontacts adds it
    ''' to the table. During Update it is the row being saved, or a copy of its original values for
    ''' deletes. Because it is shared, the private methods must run in the order the public methods
    ''' call them.
    ''' </summary>
    Private rowxContacts As xContactsDataSet.xContactsRow

    'array containing parameters of fill method
    Private fillDataParameters As DbParameter()

    'command strings
    Private ReadOnly m_SelectString51 As String

    'member variables
    Private RcdFound51 As Short
    Private IsModified As Short
    ''' <summary>
    ''' Holds the last COUNT(*) result; each GetInternalRecordCount method overwrites it and returns
    ''' it.
    ''' </summary>
    Private recordCount As Integer
    ''' <summary>
    ''' SQL text built by the Scan methods just before GetCommand; Initialize resets it to empty.
    ''' </summary>
    Private scmdbuf As String

    ''' <summary>
    ''' WHERE clause shared by the Scan methods. It is empty for the unfiltered scan, so the same
    ''' SELECT templates work with and without a filter.
    ''' </summary>
    Private m_WhereString As String

    'buffered record down/sys
    Private _Gxremove As Boolean
    ''' <summary>
    ''' Running result of the column comparison in CheckOptimisticConcurrencyXcontacts; it becomes
    ''' True as soon as one column differs.
    ''' </summary>
    Dim _Condition As Boolean


    'data store member variables
    Private dsDefault As DataStore


    ' resources
    Private resourceManager As System.Resources.ResourceManager
    ''' <summary>
    ''' Reads table display names from the Tables resources of the executing assembly; these names
    ''' fill the placeholder of messages taken from resourceManager.
    ''' </summary>
    Private resourceManagerTables As System.Resources.ResourceManager

    ' class wrapper member variables
    Private connDefault As ReadWriteConnection

    ''' <summary>
    ''' Command and reader pairs: 1, 2 and 3 count rows by department, company and salutation, and 4
    ''' counts all rows. Pair 7 serves every Scan method and is advanced by ScanNextXcontacts.
    ''' </summary>
    Private cmxContactsSelect1 As ReadWriteCommand
    Private xContactsSelect1 As IDataReader

    Private cmxContactsSelect2 As ReadWriteCommand
    Private xContactsSelect2 As IDataReader

    Private cmxContactsSelect3 As ReadWriteCommand
    Private xContactsSelect3 As IDataReader

    Private cmxContactsSelect4 As ReadWriteCommand
    Private xContactsSelect4 As IDataReader

    Private cmxContactsSelect7 As ReadWriteCommand
    Private xContactsSelect7 As IDataReader

    ''' <summary>
    ''' Statement type of the current operation. ReadRowXcontacts sets it from the row state, Delete
    ''' forces it to Delete, and scanning sets it to Select. It is passed to xContactsUpdating
    ''' handlers.
    ''' </summary>
    Private Gx_mode As System.Data.StatementType
    ''' <summary>
    ''' Keeps Gx_mode while it is switched temporarily, so it can be put back afterwards.
    ''' </summary>
    Private sMode51 As System.Data.StatementType

    ''' <summary>
    ''' Snapshot of each column as it was when the row was read, or the current value for an added
    ''' row. ReadRowXcontacts fills these fields and CheckOptimisticConcurrencyXcontacts compares
    ''' them with the database. ContactID has no field here because it is the lookup key of that
    ''' check.
    ''' </summary>
    Private m__ContactCodeOriginal As Object
    Private m__ContactPositionOriginal As Object
    Private m__ContactFirstNameOriginal As Object
    Private m__ContactLastNameOriginal As Object
    Private m__ContactInitialsOriginal As Object
    Private m__ContactPhone1Original As Object
    Private m__ContactPhone2Original As Object
    Private m__ContactMobileOriginal As Object
    Private m__ContactFaxOriginal As Object
    Private m__ContactEmailOriginal As Object
    Private m__ContactNoteOriginal As Object
    Private m__ContactIsActiveOriginal As Object
    Private m__ContactPictureOriginal As Object
    Private m__ContactIsEmployeeOriginal As Object
    Private m__SalutationIDOriginal As Object
    Private m__CompanyIDOriginal As Object
    Private m__DepartmentIDOriginal As Object

#End Region

#Region "constructor"
    ''' <summary>
    ''' Only fixes the column list. The DataStore and other state are built per call by
    ''' InitializeMembers, so constructing an adapter touches no database.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        ' This column order is the ordinal contract for ScanLoadXcontacts and GetByPrimaryKey,
        ' which read positions 0 to 17 with ContactPicture last. The paged query appends
        ' DK_PAGENUM at position 18, so these positions do not move. Reordering columns here needs
        ' the same change in the readers.
        m_SelectString51 = "TM1.[ContactID], TM1.[ContactCode], TM1.[ContactPosition], TM1.[ContactFirstName], TM1.[ContactLastName], TM1.[ContactInitials], TM1.[ContactPhone1], TM1.[ContactPhone2], TM1.[ContactMobile], TM1.[ContactFax], TM1.[ContactEmail], TM1.[ContactNote], TM1.[ContactIsActive], TM1.[ContactIsEmployee], TM1.[SalutationID], TM1.[CompanyID], TM1.[DepartmentID], TM1.[ContactPicture]"

    End Sub

    ''' <summary>
    ''' Called at the start of every public fill, count and update, so each call gets a new empty
    ''' working dataset, reset fields and a new DataStore, which Cleanup disposes at the end.
    ''' </summary>
    Private Sub InitializeMembers()
        xContactsSet = New xContactsDataSet()
        Initialize()
        ' The DataStore is bound to the SqlClient provider, the connection string from
        ' Configuration.ConnectionString, and the named thread data slot that Initialize also
        ' reads for an ambient transaction.
        dsDefault = New DataStore(New SqlServer2005Handler(), "System.Data.SqlClient", Configuration.ConnectionString, DeklaritTransaction.TransactionSlotName)
    End Sub

#End Region

    ''' <summary>
    ''' When set, every connection this adapter obtains joins that transaction. When left Nothing,
    ''' Initialize fills it from the thread's named data slot, and the value then stays on the
    ''' instance for later calls.
    ''' </summary>
    Public Property Transaction() As System.Data.IDbTransaction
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
    ''' Always reports Passthrough, and the setter discards its value, so mapping settings have no
    ''' effect on this adapter.
    ''' </summary>
    Public Property MissingMappingAction() As System.Data.MissingMappingAction Implements IDataAdapter.MissingMappingAction
        Get
            Return System.Data.MissingMappingAction.Passthrough
        End Get
        Set(ByVal Value As System.Data.MissingMappingAction)

        End Set
    End Property

    ''' <summary>
    ''' Always reports Ignore and discards assignments; the table layout comes from the typed
    ''' dataset, not from the query.
    ''' </summary>
    Public Property MissingSchemaAction() As System.Data.MissingSchemaAction Implements IDataAdapter.MissingSchemaAction
        Get
            Return System.Data.MissingSchemaAction.Ignore
        End Get
        Set(ByVal Value As System.Data.MissingSchemaAction)

        End Set
    End Property

    ''' <summary>
    ''' Returns a new empty collection on each read, so mappings added to it are not kept.
    ''' </summary>
    Public ReadOnly Property TableMappings() As System.Data.ITableMappingCollection Implements IDataAdapter.TableMappings
        Get
            Return New DataTableMappingCollection()
        End Get
    End Property

#End Region

#Region "API"

    ''' <summary>
    ''' Loads no schema and ignores schemaType: it returns the tables already present in dataSet.
    ''' For a dataset with no tables the array upper bound is -1, which yields an empty array.
    ''' </summary>
    Public Overridable Function FillSchema(ByVal dataSet As DataSet, ByVal schemaType As System.Data.SchemaType) As System.Data.DataTable() Implements System.Data.IDataAdapter.FillSchema

        Dim tables(dataSet.Tables.Count - 1) As System.Data.DataTable

        dataSet.Tables.CopyTo(tables, 0)

        Return tables

    End Function

#Region "Fill"

    ''' <summary>
    ''' Takes ContactID from the record and converts it with CLng, so any numeric value or numeric
    ''' string works. A DBNull value fails at the conversion before any query runs.
    ''' </summary>
    Public Overridable Function Fill(ByVal dataSet As xContactsDataSet, ByVal dataRecord As System.Data.IDataRecord) As Integer


        Return Fill(dataSet, CLng(dataRecord("ContactID")))


    End Function

    ''' <summary>
    ''' Same lookup as the IDataRecord overload, reading ContactID from the DataRow's current value.
    ''' </summary>
    Public Overridable Function Fill(ByVal dataSet As xContactsDataSet, ByVal dataRecord As System.Data.DataRow) As Integer


        Return Fill(dataSet, CLng(dataRecord("ContactID")))


    End Function

    ''' <summary>
    ''' Loads the single contact with this ContactID into dataSet and turns a miss into
    ''' xContactsNotFoundException. The return value is always 0, so callers learn of success only
    ''' by the absence of an exception.
    ''' </summary>
    Public Overridable Function Fill(ByVal dataSet As xContactsDataSet, ByVal contactID As Int64) As Integer Implements IxContactsDataAdapter.Fill


        If Not FillByContactID(dataSet, contactID) Then
            ' The message comes from the inex resource, with the xContacts table display name as
            ' its only argument.
            Throw New xContactsNotFoundException(String.Format(CultureInfo.InvariantCulture, resourceManager.GetString("inex"), New String() {resourceManagerTables.GetString("xContacts")}))
        End If

        Return 0

    End Function


    ''' <summary>
    ''' Without fill parameters this loads every contact. Once GetFillParameters has created the
    ''' parameter array, it loads only the contact whose ContactID is in that first parameter. For
    ''' example, setting GetFillParameters()(0).Value to 42 makes a later Fill(dataSet) behave like
    ''' Fill(dataSet, 42), including the not-found exception.
    ''' </summary>
    Public Overridable Function Fill(ByVal dataSet As xContactsDataSet) As Integer


        If (Not (fillDataParameters) Is Nothing) Then
            ' The value is turned into text and parsed, so its ToString must give an integer
            ' within Int64 range.
            Return Fill(dataSet, Int64.Parse(fillDataParameters(0).Value.ToString()))
        End If

        Try

            InitializeMembers()

            connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)
            xContactsSet = dataSet

            ' startRow 0 with maxRows -1 means no paging: ScanStartXcontacts builds the plain
            ' ordered SELECT, and LoadDataXcontacts never reaches its row limit.
            LoadChildXcontacts(0, -1)

            ' AcceptChanges marks the loaded rows Unchanged, so a following Update sees only edits
            ' made after the fill.
            dataSet.AcceptChanges()
        Finally
            Cleanup()
        End Try

        Return 0

    End Function

    ''' <summary>
    ''' Returns whether a row with this ContactID exists and loads it into dataSet when it does; it
    ''' never throws for a miss. RcdFound51 is the flag LoadDataXcontacts leaves at 1 when at least
    ''' one row was added.
    ''' </summary>
    Public Overridable Function FillByContactID(ByVal dataSet As xContactsDataSet, ByVal contactID As Int64) As Boolean


        InitializeMembers()

        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)
        xContactsSet = dataSet

        ' The new detached row only carries the search key at this point. ScanByContactID reads
        ' ContactID from it, and ScanLoadXcontacts then overwrites the same row with the fetched
        ' values, so this row object becomes the first row added to the table.
        rowxContacts = xContactsSet.xContacts.NewxContactsRow
        rowxContacts.ContactID = contactID

        Try
            LoadByContactID(0, -1)

            dataSet.AcceptChanges()
        Finally
            Cleanup()
        End Try

        If (RcdFound51 = 0) Then
            Return False
        End If

        Return True

    End Function

    ''' <summary>
    ''' Loads all contacts of one department in ContactID order and returns 0 whether or not any
    ''' matched.
    ''' </summary>
    Public Overridable Function FillByDepartmentID(ByVal dataSet As xContactsDataSet, ByVal departmentID As Int64) As Integer


        InitializeMembers()

        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)
        xContactsSet = dataSet

        rowxContacts = xContactsSet.xContacts.NewxContactsRow
        rowxContacts.DepartmentID = departmentID

        Try
            LoadByDepartmentID(0, -1)

            dataSet.AcceptChanges()
        Finally
            Cleanup()
        End Try

        Return 0

    End Function

    ''' <summary>
    ''' Paged form of FillByDepartmentID. startRow is the zero-based count of matching rows to skip
    ''' and maxRows is the page size, so startRow 20 and maxRows 10 return matches 21 to 30 in
    ''' ContactID order. A negative maxRows ignores startRow and returns all matches.
    ''' </summary>
    Public Overridable Function FillPageByDepartmentID(ByVal dataSet As xContactsDataSet, ByVal departmentID As Int64, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer


        InitializeMembers()

        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)
        xContactsSet = dataSet

        rowxContacts = xContactsSet.xContacts.NewxContactsRow
        rowxContacts.DepartmentID = departmentID

        Try
            LoadByDepartmentID(startRow, maxRows)

            dataSet.AcceptChanges()
        Finally
            Cleanup()
        End Try

        Return 0

    End Function

    ''' <summary>
    ''' Counts the contacts of one department with a NOLOCK read; it works without any dataset and
    ''' needs no prior fill.
    ''' </summary>
    Public Overridable Function GetRecordCountByDepartmentID(ByVal departmentID As Int64) As Integer


        Try

            InitializeMembers()
            GetRecordCountByDepartmentID = GetInternalRecordCountByDepartmentID(departmentID)
        Finally
            Cleanup()
        End Try

    End Function


    ''' <summary>
    ''' Relies on InitializeMembers having run. It only opens the connection, runs the count and
    ''' closes the reader, and leaves Cleanup to its caller.
    ''' </summary>
    Private Function GetInternalRecordCountByDepartmentID(ByVal departmentID As Int64) As Integer


        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)

        cmxContactsSelect1 = connDefault.GetCommand("SELECT COUNT(*) FROM [xContacts] WITH (NOLOCK) " & "WHERE [DepartmentID] = @DepartmentID ", False)
        ' Parameters are added only when the command has none. If GetCommand hands back a command
        ' that already carries them, the existing parameter is reused and only its value is set
        ' below.
        If cmxContactsSelect1.IDbCommand.Parameters.Count = 0 Then
            cmxContactsSelect1.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@DepartmentID", System.Data.DbType.Int64))
        End If
        ' SetParameter addresses parameters by position, so index 0 is the @DepartmentID added
        ' above.
        cmxContactsSelect1.SetParameter(0, departmentID)

        xContactsSelect1 = cmxContactsSelect1.FetchData()

        ' A DBNull count is read as 0; otherwise the Int32 count is returned.
        If xContactsSelect1.IsDBNull(0) Then
            recordCount = 0
        Else
            recordCount = xContactsSelect1.GetInt32(0)
        End If

        xContactsSelect1.Close()

        Return recordCount

    End Function

    ''' <summary>
    ''' Loads all contacts of one company. The key row and the scan work as in FillByContactID, with
    ''' CompanyID as the filter.
    ''' </summary>
    Public Overridable Function FillByCompanyID(ByVal dataSet As xContactsDataSet, ByVal companyID As Int64) As Integer


        InitializeMembers()

        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)
        xContactsSet = dataSet

        rowxContacts = xContactsSet.xContacts.NewxContactsRow
        rowxContacts.CompanyID = companyID

        Try
            LoadByCompanyID(0, -1)

            dataSet.AcceptChanges()
        Finally
            Cleanup()
        End Try

        Return 0

    End Function

    ''' <summary>
    ''' Paged form of FillByCompanyID, with the same startRow and maxRows rules as
    ''' FillPageByDepartmentID.
    ''' </summary>
    Public Overridable Function FillPageByCompanyID(ByVal dataSet As xContactsDataSet, ByVal companyID As Int64, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer


        InitializeMembers()

        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)
        xContactsSet = dataSet

        rowxContacts = xContactsSet.xContacts.NewxContactsRow
        rowxContacts.CompanyID = companyID

        Try
            LoadByCompanyID(startRow, maxRows)

            dataSet.AcceptChanges()
        Finally
            Cleanup()
        End Try

        Return 0

    End Function

    ''' <summary>
    ''' Counts the contacts of one company, wrapped in InitializeMembers and Cleanup like the other
    ''' count methods.
    ''' </summary>
    Public Overridable Function GetRecordCountByCompanyID(ByVal companyID As Int64) As Integer


        Try

            InitializeMembers()
            GetRecordCountByCompanyID = GetInternalRecordCountByCompanyID(companyID)
        Finally
            Cleanup()
        End Try

    End Function


    Private Function GetInternalRecordCountByCompanyID(ByVal companyID As Int64) As Integer


        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)

        cmxContactsSelect2 = connDefault.GetCommand("SELECT COUNT(*) FROM [xContacts] WITH (NOLOCK) " & "WHERE [CompanyID] = @CompanyID ", False)
        If cmxContactsSelect2.IDbCommand.Parameters.Count = 0 Then
            cmxContactsSelect2.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@CompanyID", System.Data.DbType.Int64))
        End If
        cmxContactsSelect2.SetParameter(0, companyID)

        xContactsSelect2 = cmxContactsSelect2.FetchData()

        If xContactsSelect2.IsDBNull(0) Then
            recordCount = 0
        Else
            recordCount = xContactsSelect2.GetInt32(0)
        End If

        xContactsSelect2.Close()

        Return recordCount

    End Function

    ''' <summary>
    ''' Loads all contacts with one SalutationID, ordered by ContactID.
    ''' </summary>
    Public Overridable Function FillBySalutationID(ByVal dataSet As xContactsDataSet, ByVal salutationID As Int64) As Integer


        InitializeMembers()

        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)
        xContactsSet = dataSet

        rowxContacts = xContactsSet.xContacts.NewxContactsRow
        rowxContacts.SalutationID = salutationID

        Try
            LoadBySalutationID(0, -1)

            dataSet.AcceptChanges()
        Finally
            Cleanup()
        End Try

        Return 0

    End Function

    ''' <summary>
    ''' Paged form of FillBySalutationID. startRow 0 with maxRows 5 uses SELECT TOP 5; any other
    ''' startRow uses the ROW_NUMBER window.
    ''' </summary>
    Public Overridable Function FillPageBySalutationID(ByVal dataSet As xContactsDataSet, ByVal salutationID As Int64, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer


        InitializeMembers()

        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)
        xContactsSet = dataSet

        rowxContacts = xContactsSet.xContacts.NewxContactsRow
        rowxContacts.SalutationID = salutationID

        Try
            LoadBySalutationID(startRow, maxRows)

            dataSet.AcceptChanges()
        Finally
            Cleanup()
        End Try

        Return 0

    End Function

    ''' <summary>
    ''' Counts contacts with one SalutationID.
    ''' </summary>
    Public Overridable Function GetRecordCountBySalutationID(ByVal salutationID As Int64) As Integer


        Try

            InitializeMembers()
            GetRecordCountBySalutationID = GetInternalRecordCountBySalutationID(salutationID)
        Finally
            Cleanup()
        End Try

    End Function


    ''' <summary>
    ''' Same pattern as the other counts, using command pair 3.
    ''' </summary>
    Private Function GetInternalRecordCountBySalutationID(ByVal salutationID As Int64) As Integer


        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)

        cmxContactsSelect3 = connDefault.GetCommand("SELECT COUNT(*) FROM [xContacts] WITH (NOLOCK) " & "WHERE [SalutationID] = @SalutationID ", False)
        If cmxContactsSelect3.IDbCommand.Parameters.Count = 0 Then
            cmxContactsSelect3.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@SalutationID", System.Data.DbType.Int64))
        End If
        cmxContactsSelect3.SetParameter(0, salutationID)

        xContactsSelect3 = cmxContactsSelect3.FetchData()

        If xContactsSelect3.IsDBNull(0) Then
            recordCount = 0
        Else
            recordCount = xContactsSelect3.GetInt32(0)
        End If

        xContactsSelect3.Close()

        Return recordCount

    End Function

    ''' <summary>
    ''' The IDataAdapter entry point. A DataSet of another type is filled through a new
    ''' xContactsDataSet that is then merged into it.
    ''' </summary>
    Public Overridable Function Fill(ByVal dataSet As System.Data.DataSet) As Integer Implements System.Data.IDataAdapter.Fill, IxContactsDataAdapter.Fill

        ' For any other DataSet type, TryCast yields Nothing instead of throwing, which selects
        ' the merge branch.
        xContactsSet = TryCast(dataSet, xContactsDataSet)

        If Not xContactsSet Is Nothing Then
            Return Fill(xContactsSet)
        Else
            xContactsSet = New xContactsDataSet()
            ' xContactsSet has the static type xContactsDataSet here, so this call binds to the
            ' typed Fill overload rather than recursing. Merge then copies the loaded rows into
            ' the caller's dataset.
            Fill(xContactsSet)
            dataSet.Merge(xContactsSet)
            Return 0
        End If

    End Function

    ''' <summary>
    ''' Unfiltered paged load: startRow 0 and maxRows 50 give the first 50 contacts in ContactID
    ''' order, and maxRows -1 gives all of them.
    ''' </summary>
    Public Overridable Function FillPage(ByVal dataSet As xContactsDataSet, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer

        InitializeMembers()

        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)
        xContactsSet = dataSet
        Try
            LoadChildXcontacts(startRow, maxRows)

            dataSet.AcceptChanges()
        Finally
            Cleanup()
        End Try

        Return 0

    End Function

    ''' <summary>
    ''' Counts every row of xContacts.
    ''' </summary>
    Public Overridable Function GetRecordCount() As Integer


        Try

            InitializeMembers()
            GetRecordCount = GetInternalRecordCount()
        Finally
            Cleanup()
        End Try

    End Function


    ''' <summary>
    ''' Uses command pair 4 with no parameters, since this count has no filter.
    ''' </summary>
    Private Function GetInternalRecordCount() As Integer


        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)

        cmxContactsSelect4 = connDefault.GetCommand("SELECT COUNT(*) FROM [xContacts] WITH (NOLOCK) ", False)

        xContactsSelect4 = cmxContactsSelect4.FetchData()

        If xContactsSelect4.IsDBNull(0) Then
            recordCount = 0
        Else
            recordCount = xContactsSelect4.GetInt32(0)
        End If

        xContactsSelect4.Close()

        Return recordCount

    End Function
#End Region

    ''' <summary>
    ''' Creates the parameter array lazily, once per instance, holding one Int64 parameter named
    ''' ContactID from the SqlClient factory. Later calls return the same array, so a value set on
    ''' it is what Fill(dataSet) uses.
    ''' </summary>
    Public Overridable Function GetFillParameters() As System.Data.IDataParameter() Implements IDataAdapter.GetFillParameters


        If (fillDataParameters Is Nothing) Then

            Dim bFact As DbProviderFactory = DbProviderFactories.GetFactory("System.Data.SqlClient")
            Dim param1 As DbParameter = bFact.CreateParameter()
            param1.ParameterName = "ContactID"
            param1.DbType = DbType.Int64

            fillDataParameters = New DbParameter() {param1}

        End If

        Return fillDataParameters

    End Function

#Region "Update"

    ''' <summary>
    ''' Saves every changed row of the xContacts table in one connection transaction, in table
    ''' order. The first failure rolls back all statements of the call and is rethrown, leaving the
    ''' dataset's changes pending. The method always returns 0.
    ''' </summary>
    Public Overridable Function Update(ByVal dataSet As System.Data.DataSet) As Integer Implements System.Data.IDataAdapter.Update, IxContactsDataAdapter.Update

        InitializeMembers()

        ' CType throws InvalidCastException for a DataSet of another type, so only Nothing reaches
        ' the else branch below.
        xContactsSet = CType(dataSet, xContactsDataSet)

        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)

        If Not xContactsSet Is Nothing Then

            Try
                ' All statements of the loop run inside this transaction. The UPDLOCK read in the
                ' concurrency check holds its lock until Commit or Rollback.
                connDefault.BeginTransaction()

                ' Deleted rows stay in the table until AcceptChanges, so the loop sees them and
                ' routes them to Delete.
                For Each level0Row As xContactsDataSet.xContactsRow In xContactsSet.xContacts
                    rowxContacts = CType(level0Row, xContactsDataSet.xContactsRow)
                    ' Rows that IsRowChanged rejects are skipped without touching the database.
                    If Helpers.IsRowChanged(rowxContacts) Then
                        ' ReadRowXcontacts must come before the branch. It sets Gx_mode, the
                        ' original-value snapshot and _Gxremove, and swaps a deleted row for a
                        ' copy of its original values.
                        ReadRowXcontacts()
                        ' Added rows are inserted; any other changed row is deleted when _Gxremove
                        ' is set and updated otherwise.
                        If rowxContacts.RowState = DataRowState.Added Then
                            InsertXcontacts()
                        Else
                            If _Gxremove Then
                                Delete()
                            Else

                                UpdateXcontacts()
                            End If
                        End If
                    End If
                Next ' level0Row


                connDefault.Commit()


                ' AcceptChanges runs only after Commit, so the dataset marks rows unchanged only
                ' once the database holds them. Inserted rows keep the ContactID values read back
                ' from SCOPE_IDENTITY.
                dataSet.AcceptChanges()
            Catch ex As Exception
                ' Rollback undoes every statement of this call, including those for rows processed
                ' before the failing one.
                connDefault.Rollback()
                Throw ex
            Finally
                Cleanup()
            End Try
        Else
            Cleanup()
            ' The message comes from the nulldset resource. Cleanup runs first because this branch
            ' lies outside the Try.
            Throw New ArgumentException(resourceManager.GetString("nulldset"))
        End If

        Return 0

    End Function

    ''' <summary>
    ''' Adds the current row to the table; LoadDataXcontacts calls it once per fetched row.
    ''' </summary>
    Private Sub LoadRowXcontacts()

        AddRowXcontacts()

    End Sub

    ''' <summary>
    ''' Prepares rowxContacts for saving. Gx_mode comes from the row state through
    ''' Mode.FromRowState, and the m__...Original fields receive the values the concurrency check
    ''' will compare with the database.
    ''' </summary>
    Private Sub ReadRowXcontacts()


        Gx_mode = Mode.FromRowState(rowxContacts.RowState)

        ' Modified and deleted rows have an Original version holding the values as loaded. An
        ' Added row has none, and reading that version would throw, so its current values are
        ' taken instead.
        If Not (rowxContacts.RowState = DataRowState.Added) Then
            m__ContactCodeOriginal = rowxContacts("ContactCode", DataRowVersion.Original)
            m__ContactPositionOriginal = rowxContacts("ContactPosition", DataRowVersion.Original)
            m__ContactFirstNameOriginal = rowxContacts("ContactFirstName", DataRowVersion.Original)
            m__ContactLastNameOriginal = rowxContacts("ContactLastName", DataRowVersion.Original)
            m__ContactInitialsOriginal = rowxContacts("ContactInitials", DataRowVersion.Original)
            m__ContactPhone1Original = rowxContacts("ContactPhone1", DataRowVersion.Original)
            m__ContactPhone2Original = rowxContacts("ContactPhone2", DataRowVersion.Original)
            m__ContactMobileOriginal = rowxContacts("ContactMobile", DataRowVersion.Original)
            m__ContactFaxOriginal = rowxContacts("ContactFax", DataRowVersion.Original)
            m__ContactEmailOriginal = rowxContacts("ContactEmail", DataRowVersion.Original)
            m__ContactNoteOriginal = rowxContacts("ContactNote", DataRowVersion.Original)
            m__ContactIsActiveOriginal = rowxContacts("ContactIsActive", DataRowVersion.Original)
            m__ContactPictureOriginal = rowxContacts("ContactPicture", DataRowVersion.Original)
            m__ContactIsEmployeeOriginal = rowxContacts("ContactIsEmployee", DataRowVersion.Original)
            m__SalutationIDOriginal = rowxContacts("SalutationID", DataRowVersion.Original)
            m__CompanyIDOriginal = rowxContacts("CompanyID", DataRowVersion.Original)
            m__DepartmentIDOriginal = rowxContacts("DepartmentID", DataRowVersion.Original)
        Else
            m__ContactCodeOriginal = rowxContacts("ContactCode")
            m__ContactPositionOriginal = rowxContacts("ContactPosition")
            m__ContactFirstNameOriginal = rowxContacts("ContactFirstName")
            m__ContactLastNameOriginal = rowxContacts("ContactLastName")
            m__ContactInitialsOriginal = rowxContacts("ContactInitials")
            m__ContactPhone1Original = rowxContacts("ContactPhone1")
            m__ContactPhone2Original = rowxContacts("ContactPhone2")
            m__ContactMobileOriginal = rowxContacts("ContactMobile")
            m__ContactFaxOriginal = rowxContacts("ContactFax")
            m__ContactEmailOriginal = rowxContacts("ContactEmail")
            m__ContactNoteOriginal = rowxContacts("ContactNote")
            m__ContactIsActiveOriginal = rowxContacts("ContactIsActive")
            m__ContactPictureOriginal = rowxContacts("ContactPicture")
            m__ContactIsEmployeeOriginal = rowxContacts("ContactIsEmployee")
            m__SalutationIDOriginal = rowxContacts("SalutationID")
            m__CompanyIDOriginal = rowxContacts("CompanyID")
            m__DepartmentIDOriginal = rowxContacts("DepartmentID")
        End If

        ' _Gxremove tells Update to take the Delete path for this row.
        _Gxremove = rowxContacts.RowState = DataRowState.Deleted


        If _Gxremove Then
            ' A deleted row's current values cannot be read, so the row is replaced by a copy made
            ' from its original values. Delete then reads ContactID from this copy and raises its
            ' events with it.
            rowxContacts = CType(DataSetUtil.CloneOriginalDataRow(rowxContacts), xContactsDataSet.xContactsRow)
        End If


    End Sub

    ''' <summary>
    ''' Runs after an INSERT or UPDATE reported a foreign-key error and finds which parent is
    ''' missing by looking up SalutationID, CompanyID and DepartmentID, in that order, in their
    ''' parent tables. The first missing parent raises its specific exception. When all three are
    ''' found, the generic ForeignKeyNotFoundException with the refinterror message is raised, so
    ''' every path through this method ends in an exception.
    ''' </summary>
    Private Sub CheckIntegrityErrorsXcontacts()

        Dim cmxContactsSelect9 As ReadWriteCommand
        Dim xContactsSelect9 As IDataReader


        cmxContactsSelect9 = connDefault.GetCommand("SELECT [SalutationID] " & "FROM [xSalutation] WITH (NOLOCK) " & "WHERE [SalutationID] = @SalutationID ", False)
        If cmxContactsSelect9.IDbCommand.Parameters.Count = 0 Then
            cmxContactsSelect9.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@SalutationID", System.Data.DbType.Int64))
        End If
        ' The value comes from rowxContacts, which holds the values just sent in the failed
        ' statement.
        cmxContactsSelect9.SetParameter(0, rowxContacts("SalutationID"))

        xContactsSelect9 = cmxContactsSelect9.FetchData()

        ' HasMoreRows is False when no xSalutation row has this SalutationID; the reader is closed
        ' before the throw.
        If Not cmxContactsSelect9.HasMoreRows Then
            xContactsSelect9.Close()
            Throw New xSalutationForeignKeyNotFoundException(String.Format(CultureInfo.InvariantCulture, resourceManager.GetString("inex"), New String() {resourceManagerTables.GetString("xSalutation")}))
        End If

        xContactsSelect9.Close()


        Dim cmxContactsSelect10 As ReadWriteCommand
        Dim xContactsSelect10 As IDataReader


        cmxContactsSelect10 = connDefault.GetCommand("SELECT [CompanyID] " & "FROM [xCompanies] WITH (NOLOCK) " & "WHERE [CompanyID] = @CompanyID ", False)
        If cmxContactsSelect10.IDbCommand.Parameters.Count = 0 Then
            cmxContactsSelect10.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@CompanyID", System.Data.DbType.Int64))
        End If
        ' Same existence test for CompanyID against xCompanies.
        cmxContactsSelect10.SetParameter(0, rowxContacts("CompanyID"))

        xContactsSelect10 = cmxContactsSelect10.FetchData()

        If Not cmxContactsSelect10.HasMoreRows Then
            xContactsSelect10.Close()
            Throw New xCompaniesForeignKeyNotFoundException(String.Format(CultureInfo.InvariantCulture, resourceManager.GetString("inex"), New String() {resourceManagerTables.GetString("xCompanies")}))
        End If

        xContactsSelect10.Close()


        Dim cmxContactsSelect11 As ReadWriteCommand
        Dim xContactsSelect11 As IDataReader


        cmxContactsSelect11 = connDefault.GetCommand("SELECT [DepartmentID] " & "FROM [xDepartment] WITH (NOLOCK) " & "WHERE [DepartmentID] = @DepartmentID ", False)
        If cmxContactsSelect11.IDbCommand.Parameters.Count = 0 Then
            cmxContactsSelect11.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@DepartmentID", System.Data.DbType.Int64))
        End If
        ' Same existence test for DepartmentID against xDepartment.
        cmxContactsSelect11.SetParameter(0, rowxContacts("DepartmentID"))

        xContactsSelect11 = cmxContactsSelect11.FetchData()

        If Not cmxContactsSelect11.HasMoreRows Then
            xContactsSelect11.Close()
            Throw New xDepartmentForeignKeyNotFoundException(String.Format(CultureInfo.InvariantCulture, resourceManager.GetString("inex"), New String() {resourceManagerTables.GetString("xDepartment")}))
        End If

        xContactsSelect11.Close()

        ' Reached only when all three parents exist. The unqualified name binds to the nested
        ' ForeignKeyNotFoundException declared in this adapter, not to its base class.
        Throw New ForeignKeyNotFoundException(resourceManager.GetString("refinterror"))

    End Sub

    ''' <summary>
    ''' Reads the contact whose ContactID is in rowxContacts straight into that row. It sets
    ''' RcdFound51 to 1 on a hit and 0 on a miss, using its own local command and reader, which it
    ''' closes before returning.
    ''' </summary>
    Private Sub GetByPrimaryKey()
        Dim cmxContactsSelect5 As ReadWriteCommand
        Dim xContactsSelect5 As IDataReader


        cmxContactsSelect5 = connDefault.GetCommand("SELECT [ContactID], [ContactCode], [ContactPosition], [ContactFirstName], [ContactLastName], [ContactInitials], [ContactPhone1], [ContactPhone2], [ContactMobile], [ContactFax], [ContactEmail], [ContactNote], [ContactIsActive], [ContactIsEmployee], [SalutationID], [CompanyID], [DepartmentID], [ContactPicture] " & "FROM [xContacts] WITH (NOLOCK) " & "WHERE [ContactID] = @ContactID ", False)
        If cmxContactsSelect5.IDbCommand.Parameters.Count = 0 Then
            cmxContactsSelect5.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@ContactID", System.Data.DbType.Int64))
        End If
        cmxContactsSelect5.SetParameter(0, rowxContacts("ContactID"))

        xContactsSelect5 = cmxContactsSelect5.FetchData()

        If cmxContactsSelect5.HasMoreRows Then
            RcdFound51 = 1
            rowxContacts("ContactID") = dsDefault.Db.GetInt64(xContactsSelect5, 0)
            rowxContacts("ContactCode") = dsDefault.Db.GetString(xContactsSelect5, 1)
            rowxContacts("ContactPosition") = dsDefault.Db.GetString(xContactsSelect5, 2)
            rowxContacts("ContactFirstName") = dsDefault.Db.GetString(xContactsSelect5, 3)
            rowxContacts("ContactLastName") = dsDefault.Db.GetString(xContactsSelect5, 4)
            rowxContacts("ContactInitials") = dsDefault.Db.GetString(xContactsSelect5, 5)
            rowxContacts("ContactPhone1") = dsDefault.Db.GetString(xContactsSelect5, 6)
            rowxContacts("ContactPhone2") = dsDefault.Db.GetString(xContactsSelect5, 7)
            rowxContacts("ContactMobile") = dsDefault.Db.GetString(xContactsSelect5, 8)
            rowxContacts("ContactFax") = dsDefault.Db.GetString(xContactsSelect5, 9)
            rowxContacts("ContactEmail") = dsDefault.Db.GetString(xContactsSelect5, 10)
            rowxContacts("ContactNote") = dsDefault.Db.GetString(xContactsSelect5, 11)
            rowxContacts("ContactIsActive") = dsDefault.Db.GetBoolean(xContactsSelect5, 12)
            rowxContacts("ContactIsEmployee") = dsDefault.Db.GetBoolean(xContactsSelect5, 13)
            rowxContacts("SalutationID") = dsDefault.Db.GetInt64(xContactsSelect5, 14)
            rowxContacts("CompanyID") = dsDefault.Db.GetInt64(xContactsSelect5, 15)
            rowxContacts("DepartmentID") = dsDefault.Db.GetInt64(xContactsSelect5, 16)
            rowxContacts("ContactPicture") = dsDefault.Db.GetBinary(xContactsSelect5, 17)
            ' Gx_mode is switched to Select and immediately restored from sMode51, so on return it
            ' is what it was before the call.
            sMode51 = Gx_mode
            Gx_mode = StatementType.Select

            Gx_mode = sMode51

        Else
            RcdFound51 = 0

        End If

        xContactsSelect5.Close()


    End Sub

    ''' <summary>
    ''' Runs for updates and deletes. It re-reads the row by ContactID under UPDLOCK and throws
    ''' xContactsDataChangedException when the row is gone or any column differs from the snapshot
    ''' taken in ReadRowXcontacts. Nothing happens when Gx_mode is Insert.
    ''' </summary>
    Private Sub CheckOptimisticConcurrencyXcontacts()

        Dim cmxContactsSelect6 As ReadWriteCommand
        Dim xContactsSelect6 As IDataReader


        If Gx_mode <> StatementType.Insert Then

            ' UPDLOCK, unlike the NOLOCK used elsewhere, takes an update lock. Inside the Update
            ' transaction this keeps other writers off the row until Commit or Rollback, so the
            ' comparison below still holds for the statement that follows.
            cmxContactsSelect6 = connDefault.GetCommand("SELECT [ContactID], [ContactCode], [ContactPosition], [ContactFirstName], [ContactLastName], [ContactInitials], [ContactPhone1], [ContactPhone2], [ContactMobile], [ContactFax], [ContactEmail], [ContactNote], [ContactIsActive], [ContactIsEmployee], [SalutationID], [CompanyID], [DepartmentID], [ContactPicture] " & "FROM [xContacts] WITH (UPDLOCK) " & "WHERE [ContactID] = @ContactID ", False)
            If cmxContactsSelect6.IDbCommand.Parameters.Count = 0 Then
                cmxContactsSelect6.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@ContactID", System.Data.DbType.Int64))
            End If
            cmxContactsSelect6.SetParameter(0, rowxContacts("ContactID"))

            xContactsSelect6 = cmxContactsSelect6.FetchData()

            ' Locked reports that the row could not be read because another session holds a lock.
            ' That becomes xContactsDataLockedException with the lock resource message.
            If (cmxContactsSelect6.Locked()) Then
                xContactsSelect6.Close()
                Throw New xContactsDataLockedException(String.Format(CultureInfo.InvariantCulture, resourceManager.GetString("lock"), New String() {resourceManagerTables.GetString("xContacts")}))
            End If

            ' The comparison is split into four chained Ifs, and each begins with _Condition, so
            ' once a difference is found OrElse skips every later comparison.
            _Condition = False

            ' A missing row short-circuits here before any column is read from the empty reader.
            ' Strings are compared through ObjectStringEquals; for example, an original
            ' ContactCode of A1 against A2 in the database sets _Condition.
            If Not cmxContactsSelect6.HasMoreRows _
                OrElse Not StringUtil.ObjectStringEquals(m__ContactCodeOriginal, dsDefault.Db.GetString(xContactsSelect6, 1)) _
                OrElse Not StringUtil.ObjectStringEquals(m__ContactPositionOriginal, dsDefault.Db.GetString(xContactsSelect6, 2)) _
                OrElse Not StringUtil.ObjectStringEquals(m__ContactFirstNameOriginal, dsDefault.Db.GetString(xContactsSelect6, 3)) _
                OrElse Not StringUtil.ObjectStringEquals(m__ContactLastNameOriginal, dsDefault.Db.GetString(xContactsSelect6, 4)) _
                OrElse Not StringUtil.ObjectStringEquals(m__ContactInitialsOriginal, dsDefault.Db.GetString(xContactsSelect6, 5)) Then
                _Condition = True
            End If

            If _Condition _
                OrElse Not StringUtil.ObjectStringEquals(m__ContactPhone1Original, dsDefault.Db.GetString(xContactsSelect6, 6)) _
                OrElse Not StringUtil.ObjectStringEquals(m__ContactPhone2Original, dsDefault.Db.GetString(xContactsSelect6, 7)) _
                OrElse Not StringUtil.ObjectStringEquals(m__ContactMobileOriginal, dsDefault.Db.GetString(xContactsSelect6, 8)) _
                OrElse Not StringUtil.ObjectStringEquals(m__ContactFaxOriginal, dsDefault.Db.GetString(xContactsSelect6, 9)) _
                OrElse Not StringUtil.ObjectStringEquals(m__ContactEmailOriginal, dsDefault.Db.GetString(xContactsSelect6, 10)) Then
                _Condition = True
            End If

            ' ContactPicture at ordinal 17 is compared with BlobUtil.IsEqual. The Boolean and
            ' Int64 columns use Object.Equals on boxed values, which needs both the same value and
            ' the same type.
            If _Condition _
                OrElse Not StringUtil.ObjectStringEquals(m__ContactNoteOriginal, dsDefault.Db.GetString(xContactsSelect6, 11)) _
                OrElse Not (m__ContactIsActiveOriginal).Equals(dsDefault.Db.GetBoolean(xContactsSelect6, 12)) _
                OrElse Not BlobUtil.IsEqual(m__ContactPictureOriginal, dsDefault.Db.GetBinary(xContactsSelect6, 17)) _
                OrElse Not (m__ContactIsEmployeeOriginal).Equals(dsDefault.Db.GetBoolean(xContactsSelect6, 13)) _
                OrElse Not (m__SalutationIDOriginal).Equals(dsDefault.Db.GetInt64(xContactsSelect6, 14)) Then
                _Condition = True
            End If

            ' Only this last block throws, so every earlier difference reaches the throw through
            ' _Condition.
            If _Condition _
                OrElse Not (m__CompanyIDOriginal).Equals(dsDefault.Db.GetInt64(xContactsSelect6, 15)) _
                OrElse Not (m__DepartmentIDOriginal).Equals(dsDefault.Db.GetInt64(xContactsSelect6, 16)) Then
                xContactsSelect6.Close()
                Throw New xContactsDataChangedException(String.Format(CultureInfo.InvariantCulture, resourceManager.GetString("waschg"), New String() {resourceManagerTables.GetString("xContacts")}))
            End If

            xContactsSelect6.Close()

        End If

    End Sub

    ''' <summary>
    ''' Order matters here. First the concurrency check runs, then the xContactsUpdating event, and
    ''' only then are parameters read from the row, so changes a handler makes to the row are
    ''' stored.
    ''' </summary>
    Private Sub InsertXcontacts()

        Dim insertstmt As ReadWriteCommand


        CheckOptimisticConcurrencyXcontacts()

        AfterConfirmXcontacts()

        ' ContactID is not in the column list because the database assigns it; the trailing SELECT
        ' SCOPE_IDENTITY() returns the new value from the same batch.
        insertstmt = connDefault.GetCommand("INSERT INTO [xContacts] " & "([ContactCode], [ContactPosition], [ContactFirstName], [ContactLastName], [ContactInitials], " & "[ContactPhone1], [ContactPhone2], [ContactMobile], [ContactFax], " & "[ContactEmail], [ContactNote], [ContactIsActive], [ContactPicture], " & "[ContactIsEmployee], [SalutationID], [CompanyID], [DepartmentID]) " & "VALUES " & "(@ContactCode, @ContactPosition, @ContactFirstName, @ContactLastName, @ContactInitials, " & "@ContactPhone1, @ContactPhone2, @ContactMobile, @ContactFax, " & "@ContactEmail, @ContactNote, @ContactIsActive, @ContactPicture, " & "@ContactIsEmployee, @SalutationID, @CompanyID, @DepartmentID); SELECT SCOPE_IDENTITY()", False)
        ' Seventeen parameters are added in column order, with string parameters declared at size
        ' 50.
        If insertstmt.IDbCommand.Parameters.Count = 0 Then
            insertstmt.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@ContactCode", System.Data.DbType.String, 50))
            insertstmt.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@ContactPosition", System.Data.DbType.String, 50))
            insertstmt.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@ContactFirstName", System.Data.DbType.String, 50))
            insertstmt.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@ContactLastName", System.Data.DbType.String, 50))
            insertstmt.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@ContactInitials", System.Data.DbType.String, 50))
            insertstmt.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@ContactPhone1", System.Data.DbType.String, 50))
            insertstmt.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@ContactPhone2", System.Data.DbType.String, 50))
            insertstmt.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@ContactMobile", System.Data.DbType.String, 50))
            insertstmt.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@ContactFax", System.Data.DbType.String, 50))
            insertstmt.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@ContactEmail", System.Data.DbType.String, 50))
            insertstmt.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@ContactNote", System.Data.DbType.String, 50))
            insertstmt.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@ContactIsActive", System.Data.DbType.Boolean))
            insertstmt.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@ContactPicture", System.Data.DbType.Binary))
            insertstmt.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@ContactIsEmployee", System.Data.DbType.Boolean))
            insertstmt.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@SalutationID", System.Data.DbType.Int64))
            insertstmt.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@CompanyID", System.Data.DbType.Int64))
            insertstmt.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@DepartmentID", System.Data.DbType.Int64))
        End If
        ' With FkReferenced and Dup in the mask, the code reads ForeignKeyError and DupKey after
        ' execution to decide what to throw.
        insertstmt.ErrorMask = insertstmt.ErrorMask Or ErrorMask.FkReferenced Or ErrorMask.Dup
        ' Index n here is the nth parameter added above, so positions 0 to 16 must follow the same
        ' column order.
        insertstmt.SetParameter(0, rowxContacts("ContactCode"))
        insertstmt.SetParameter(1, rowxContacts("ContactPosition"))
        insertstmt.SetParameter(2, rowxContacts("ContactFirstName"))
        insertstmt.SetParameter(3, rowxContacts("ContactLastName"))
        insertstmt.SetParameter(4, rowxContacts("ContactInitials"))
        insertstmt.SetParameter(5, rowxContacts("ContactPhone1"))
        insertstmt.SetParameter(6, rowxContacts("ContactPhone2"))
        insertstmt.SetParameter(7, rowxContacts("ContactMobile"))
        insertstmt.SetParameter(8, rowxContacts("ContactFax"))
        insertstmt.SetParameter(9, rowxContacts("ContactEmail"))
        insertstmt.SetParameter(10, rowxContacts("ContactNote"))
        insertstmt.SetParameter(11, rowxContacts("ContactIsActive"))
        insertstmt.SetParameter(12, rowxContacts("ContactPicture"))
        insertstmt.SetParameter(13, rowxContacts("ContactIsEmployee"))
        insertstmt.SetParameter(14, rowxContacts("SalutationID"))
        insertstmt.SetParameter(15, rowxContacts("CompanyID"))
        insertstmt.SetParameter(16, rowxContacts("DepartmentID"))

        Dim maxidReader As IDataReader


        maxidReader = insertstmt.FetchData()

        If Not insertstmt.ForeignKeyError AndAlso Not insertstmt.DupKey Then
            ' SCOPE_IDENTITY() returns a decimal, hence GetDecimal and the conversion. For
            ' example, 1057 read as 1057D becomes Int64 1057 and is written into the row, so the
            ' dataset learns the new key.
            rowxContacts.ContactID = Convert.ToInt64(maxidReader.GetDecimal(0))
            maxidReader.Close()
        Else
            maxidReader.Close()
        End If


        ' A foreign-key failure always ends in an exception from CheckIntegrityErrorsXcontacts,
        ' which the Catch in Update turns into a rollback.
        If insertstmt.ForeignKeyError Then
            CheckIntegrityErrorsXcontacts()
        End If

        If insertstmt.DupKey Then
            ' A duplicate key surfaces as a plain ConstraintException with no message.
            Throw New ConstraintException()
        End If

        ' xContactsUpdated is raised only after the statement succeeded, with the row now carrying
        ' its new ContactID.
        OnxContactsUpdated(New xContactsEventArgs(rowxContacts, StatementType.Insert))

        EndLevelXcontacts()

    End Sub

    ''' <summary>
    ''' Follows the same order as the insert: concurrency check, xContactsUpdating, then parameters
    ''' read from the row, so changes made by handlers are saved.
    ''' </summary>
    Private Sub UpdateXcontacts()

        Dim updatestmt As ReadWriteCommand


        CheckOptimisticConcurrencyXcontacts()

        AfterConfirmXcontacts()

        ' Every column except ContactID is written, and ContactID serves as the WHERE key.
        updatestmt = connDefault.GetCommand("UPDATE [xContacts] " & "SET [ContactCode]=@ContactCode, [ContactPosition]=@ContactPosition, [ContactFirstName]=@ContactFirstName, [ContactLastName]=@ContactLastName, [ContactInitials]=@ContactInitials, " & "[ContactPhone1]=@ContactPhone1, [ContactPhone2]=@ContactPhone2, [ContactMobile]=@ContactMobile, [ContactFax]=@ContactFax, " & "[ContactEmail]=@ContactEmail, [ContactNote]=@ContactNote, [ContactIsActive]=@ContactIsActive, [ContactPicture]=@ContactPicture, " & "[ContactIsEmployee]=@ContactIsEmployee, [SalutationID]=@SalutationID, [CompanyID]=@CompanyID, [DepartmentID]=@DepartmentID " & " WHERE [ContactID] = @ContactID", False)
        If updatestmt.IDbCommand.Parameters.Count = 0 Then
            updatestmt.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@ContactCode", System.Data.DbType.String, 50))
            updatestmt.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@ContactPosition", System.Data.DbType.String, 50))
            updatestmt.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@ContactFirstName", System.Data.DbType.String, 50))
            updatestmt.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@ContactLastName", System.Data.DbType.String, 50))
            updatestmt.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@ContactInitials", System.Data.DbType.String, 50))
            updatestmt.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@ContactPhone1", System.Data.DbType.String, 50))
            updatestmt.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@ContactPhone2", System.Data.DbType.String, 50))
            updatestmt.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@ContactMobile", System.Data.DbType.String, 50))
            updatestmt.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@ContactFax", System.Data.DbType.String, 50))
            updatestmt.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@ContactEmail", System.Data.DbType.String, 50))
            updatestmt.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@ContactNote", System.Data.DbType.String, 50))
            updatestmt.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@ContactIsActive", System.Data.DbType.Boolean))
            updatestmt.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@ContactPicture", System.Data.DbType.Binary))
            updatestmt.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@ContactIsEmployee", System.Data.DbType.Boolean))
            updatestmt.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@SalutationID", System.Data.DbType.Int64))
            updatestmt.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@CompanyID", System.Data.DbType.Int64))
            updatestmt.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@DepartmentID", System.Data.DbType.Int64))
            ' @ContactID is added last, so it is parameter 17, matching SetParameter(17, ...)
            ' below.
            updatestmt.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@ContactID", System.Data.DbType.Int64))
        End If
        ' Unlike the insert, only FkReferenced is added to the mask, and DupKey is not checked
        ' afterwards.
        updatestmt.ErrorMask = updatestmt.ErrorMask Or ErrorMask.FkReferenced

        updatestmt.SetParameter(0, rowxContacts("ContactCode"))
        updatestmt.SetParameter(1, rowxContacts("ContactPosition"))
        updatestmt.SetParameter(2, rowxContacts("ContactFirstName"))
        updatestmt.SetParameter(3, rowxContacts("ContactLastName"))
        updatestmt.SetParameter(4, rowxContacts("ContactInitials"))
        updatestmt.SetParameter(5, rowxContacts("ContactPhone1"))
        updatestmt.SetParameter(6, rowxContacts("ContactPhone2"))
        updatestmt.SetParameter(7, rowxContacts("ContactMobile"))
        updatestmt.SetParameter(8, rowxContacts("ContactFax"))
        updatestmt.SetParameter(9, rowxContacts("ContactEmail"))
        updatestmt.SetParameter(10, rowxContacts("ContactNote"))
        updatestmt.SetParameter(11, rowxContacts("ContactIsActive"))
        updatestmt.SetParameter(12, rowxContacts("ContactPicture"))
        updatestmt.SetParameter(13, rowxContacts("ContactIsEmployee"))
        updatestmt.SetParameter(14, rowxContacts("SalutationID"))
        updatestmt.SetParameter(15, rowxContacts("CompanyID"))
        updatestmt.SetParameter(16, rowxContacts("DepartmentID"))
        updatestmt.SetParameter(17, rowxContacts("ContactID"))
        ' ExecuteStmt runs the UPDATE without reading anything back, since the statement returns
        ' no value.
        updatestmt.ExecuteStmt()


        If updatestmt.ForeignKeyError Then
            CheckIntegrityErrorsXcontacts()
        End If

        OnxContactsUpdated(New xContactsEventArgs(rowxContacts, StatementType.Update))

        EndLevelXcontacts()

    End Sub

    ''' <summary>
    ''' Deletes the contact whose ContactID is in rowxContacts, which for deleted rows is the copy
    ''' made in ReadRowXcontacts. Gx_mode is forced to Delete, so the concurrency check runs and
    ''' xContactsUpdating handlers see Delete.
    ''' </summary>
    Private Sub Delete()


        Gx_mode = StatementType.Delete
        CheckOptimisticConcurrencyXcontacts()

        AfterConfirmXcontacts()

        Dim delstmt As ReadWriteCommand


        delstmt = connDefault.GetCommand("DELETE FROM [xContacts]  WHERE [ContactID] = @ContactID", False)
        If delstmt.IDbCommand.Parameters.Count = 0 Then
            delstmt.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@ContactID", System.Data.DbType.Int64))
        End If
        delstmt.ErrorMask = delstmt.ErrorMask Or ErrorMask.FkReferenced
        delstmt.SetParameter(0, rowxContacts("ContactID"))
        delstmt.ExecuteStmt()


        If delstmt.ForeignKeyError Then
            ' A foreign-key error here means another table still references this contact;
            ' CheckDeleteErrorsXcontacts names the first one found.
            CheckDeleteErrorsXcontacts()
        End If

        OnxContactsUpdated(New xContactsEventArgs(rowxContacts, StatementType.Delete))
        ' Delete is called on rowxContacts after the database row is gone and after
        ' xContactsUpdated handlers have seen the row.
        rowxContacts.Delete()


        ' Gx_mode is saved, set to Delete around EndLevelXcontacts, and then restored.
        sMode51 = Gx_mode
        Gx_mode = StatementType.Delete
        EndLevelXcontacts()

        Gx_mode = sMode51


    End Sub

    ''' <summary>
    ''' Looks for a row referencing this ContactID in eaMobileMaintenance, eaMobileCheckOut,
    ''' eaTransaction and xAttachment, in that order, and throws the InvalidDeleteException of the
    ''' first table that has one. If none has a match, it returns normally and Delete continues with
    ''' the event and the row deletion.
    ''' </summary>
    Private Sub CheckDeleteErrorsXcontacts()

        Dim cmxContactsSelect8 As ReadWriteCommand
        Dim xContactsSelect8 As IDataReader

        Dim cmxContactsSelect9 As ReadWriteCommand
        Dim xContactsSelect9 As IDataReader

        Dim cmxContactsSelect10 As ReadWriteCommand
        Dim xContactsSelect10 As IDataReader

        Dim cmxContactsSelect11 As ReadWriteCommand
        Dim xContactsSelect11 As IDataReader


        ' TOP 1 is enough because only the existence of one referencing row matters.
        cmxContactsSelect8 = connDefault.GetCommand("SELECT TOP 1 [MobileMaintenanceID] " & "FROM [eaMobileMaintenance] WITH (NOLOCK) " & "WHERE [ContactID] = @ContactID ", False)
        If cmxContactsSelect8.IDbCommand.Parameters.Count = 0 Then
            cmxContactsSelect8.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@ContactID", System.Data.DbType.Int64))
        End If
        cmxContactsSelect8.SetParameter(0, rowxContacts("ContactID"))

        xContactsSelect8 = cmxContactsSelect8.FetchData()

        If cmxContactsSelect8.HasMoreRows Then
            xContactsSelect8.Close()
            ' The del message is formatted with the table's literal name rather than a resource
            ' display name. No culture is given, so the current culture applies.
            Throw New eaMobileMaintenanceInvalidDeleteException(String.Format(resourceManager.GetString("del"), "eaMobileMaintenance"))
        End If

        xContactsSelect8.Close()


        cmxContactsSelect9 = connDefault.GetCommand("SELECT TOP 1 [MobileCheckOutID] " & "FROM [eaMobileCheckOut] WITH (NOLOCK) " & "WHERE [ContactID] = @ContactID ", False)
        If cmxContactsSelect9.IDbCommand.Parameters.Count = 0 Then
            cmxContactsSelect9.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@ContactID", System.Data.DbType.Int64))
        End If
        cmxContactsSelect9.SetParameter(0, rowxContacts("ContactID"))

        xContactsSelect9 = cmxContactsSelect9.FetchData()

        If cmxContactsSelect9.HasMoreRows Then
            xContactsSelect9.Close()
            Throw New eaMobileCheckOutInvalidDeleteException(String.Format(resourceManager.GetString("del"), "eaMobileCheckOut"))
        End If

        xContactsSelect9.Close()


        cmxContactsSelect10 = connDefault.GetCommand("SELECT TOP 1 [TransactionID] " & "FROM [eaTransaction] WITH (NOLOCK) " & "WHERE [ContactID] = @ContactID ", False)
        If cmxContactsSelect10.IDbCommand.Parameters.Count = 0 Then
            cmxContactsSelect10.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@ContactID", System.Data.DbType.Int64))
        End If
        cmxContactsSelect10.SetParameter(0, rowxContacts("ContactID"))

        xContactsSelect10 = cmxContactsSelect10.FetchData()

        If cmxContactsSelect10.HasMoreRows Then
            xContactsSelect10.Close()
            Throw New eaTransactionInvalidDeleteException(String.Format(resourceManager.GetString("del"), "eaTransaction"))
        End If

        xContactsSelect10.Close()


        cmxContactsSelect11 = connDefault.GetCommand("SELECT TOP 1 [AttachmentID] " & "FROM [xAttachment] WITH (NOLOCK) " & "WHERE [ContactID] = @ContactID ", False)
        If cmxContactsSelect11.IDbCommand.Parameters.Count = 0 Then
            cmxContactsSelect11.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@ContactID", System.Data.DbType.Int64))
        End If
        cmxContactsSelect11.SetParameter(0, rowxContacts("ContactID"))

        xContactsSelect11 = cmxContactsSelect11.FetchData()

        If cmxContactsSelect11.HasMoreRows Then
            xContactsSelect11.Close()
            Throw New xAttachmentInvalidDeleteException(String.Format(resourceManager.GetString("del"), "xAttachment"))
        End If

        xContactsSelect11.Close()

    End Sub

    ''' <summary>
    ''' Resets IsModified after each insert, update or delete.
    ''' </summary>
    Private Sub EndLevelXcontacts()
        IsModified = 0
    End Sub

    ''' <summary>
    ''' Builds the SELECT for one ContactID and loads it, in one of three shapes. A maxRows below 0
    ''' gives a plain ordered SELECT, and maxRows of 0 or more with startRow 0 gives SELECT TOP
    ''' maxRows. Any other startRow wraps the query in ROW_NUMBER over ContactID and keeps
    ''' DK_PAGENUM from startRow+1 to startRow+maxRows; startRow 10 with maxRows 5 gives BETWEEN 11
    ''' AND 15.
    ''' </summary>
    Private Sub ScanByContactID(ByVal startRow As Integer, ByVal maxRows As Integer)


        m_WhereString = " WHERE TM1.[ContactID] = @ContactID"

        If Not maxRows < 0 Then
            If startRow = 0 Then
                scmdbuf = "SELECT TOP " & maxRows.ToString & "  " & m_SelectString51 & "  FROM [xContacts] TM1 WITH (NOLOCK)" & m_WhereString & " ORDER BY TM1.[ContactID]"
            Else
                ' Only integers are concatenated into the text; the filter value always travels as
                ' a parameter.
                scmdbuf = " SELECT * FROM ( SELECT  " & m_SelectString51 & ", ROW_NUMBER() OVER  (  ORDER BY TM1.[ContactID] ) AS DK_PAGENUM " & "  FROM [xContacts] TM1 WITH (NOLOCK) " & m_WhereString & " ) AS DK_PAGE WHERE DK_PAGENUM BETWEEN " & (startRow + 1).ToString() & " AND " & (startRow + maxRows).ToString()
            End If

        Else
            scmdbuf = "SELECT " & m_SelectString51 & " FROM [xContacts] TM1 WITH (NOLOCK)" & m_WhereString & " ORDER BY TM1.[ContactID] "
        End If

        cmxContactsSelect7 = connDefault.GetCommand(scmdbuf, False)
        If cmxContactsSelect7.IDbCommand.Parameters.Count = 0 Then
            cmxContactsSelect7.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@ContactID", System.Data.DbType.Int64))
        End If
        ' The key comes from the detached row FillByContactID prepared.
        cmxContactsSelect7.SetParameter(0, rowxContacts("ContactID"))

        xContactsSelect7 = cmxContactsSelect7.FetchData()


        ' RcdFound51 is cleared so that ScanLoadXcontacts sets it to 1 only when the reader has a
        ' current row.
        RcdFound51 = 0

        ScanLoadXcontacts()

        ' LoadDataXcontacts consumes the reader and closes it.
        LoadDataXcontacts(maxRows)

    End Sub

    ''' <summary>
    ''' Same three query shapes as ScanByContactID, filtered by SalutationID taken from the key row.
    ''' </summary>
    Private Sub ScanBySalutationID(ByVal startRow As Integer, ByVal maxRows As Integer)


        m_WhereString = " WHERE TM1.[SalutationID] = @SalutationID"

        If Not maxRows < 0 Then
            If startRow = 0 Then
                scmdbuf = "SELECT TOP " & maxRows.ToString & "  " & m_SelectString51 & "  FROM [xContacts] TM1 WITH (NOLOCK)" & m_WhereString & " ORDER BY TM1.[ContactID]"
            Else
                scmdbuf = " SELECT * FROM ( SELECT  " & m_SelectString51 & ", ROW_NUMBER() OVER  (  ORDER BY TM1.[ContactID] ) AS DK_PAGENUM " & "  FROM [xContacts] TM1 WITH (NOLOCK) " & m_WhereString & " ) AS DK_PAGE WHERE DK_PAGENUM BETWEEN " & (startRow + 1).ToString() & " AND " & (startRow + maxRows).ToString()
            End If

        Else
            scmdbuf = "SELECT " & m_SelectString51 & " FROM [xContacts] TM1 WITH (NOLOCK)" & m_WhereString & " ORDER BY TM1.[ContactID] "
        End If

        cmxContactsSelect7 = connDefault.GetCommand(scmdbuf, False)
        If cmxContactsSelect7.IDbCommand.Parameters.Count = 0 Then
            cmxContactsSelect7.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@SalutationID", System.Data.DbType.Int64))
        End If
        cmxContactsSelect7.SetParameter(0, rowxContacts("SalutationID"))

        xContactsSelect7 = cmxContactsSelect7.FetchData()


        RcdFound51 = 0

        ScanLoadXcontacts()

        LoadDataXcontacts(maxRows)

    End Sub

    ''' <summary>
    ''' Same three query shapes, filtered by CompanyID taken from the key row.
    ''' </summary>
    Private Sub ScanByCompanyID(ByVal startRow As Integer, ByVal maxRows As Integer)


        m_WhereString = " WHERE TM1.[CompanyID] = @CompanyID"

        If Not maxRows < 0 Then
            If startRow = 0 Then
                scmdbuf = "SELECT TOP " & maxRows.ToString & "  " & m_SelectString51 & "  FROM [xContacts] TM1 WITH (NOLOCK)" & m_WhereString & " ORDER BY TM1.[ContactID]"
            Else
                scmdbuf = " SELECT * FROM ( SELECT  " & m_SelectString51 & ", ROW_NUMBER() OVER  (  ORDER BY TM1.[ContactID] ) AS DK_PAGENUM " & "  FROM [xContacts] TM1 WITH (NOLOCK) " & m_WhereString & " ) AS DK_PAGE WHERE DK_PAGENUM BETWEEN " & (startRow + 1).ToString() & " AND " & (startRow + maxRows).ToString()
            End If

        Else
            scmdbuf = "SELECT " & m_SelectString51 & " FROM [xContacts] TM1 WITH (NOLOCK)" & m_WhereString & " ORDER BY TM1.[ContactID] "
        End If

        cmxContactsSelect7 = connDefault.GetCommand(scmdbuf, False)
        If cmxContactsSelect7.IDbCommand.Parameters.Count = 0 Then
            cmxContactsSelect7.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@CompanyID", System.Data.DbType.Int64))
        End If
        cmxContactsSelect7.SetParameter(0, rowxContacts("CompanyID"))

        xContactsSelect7 = cmxContactsSelect7.FetchData()


        RcdFound51 = 0

        ScanLoadXcontacts()

        LoadDataXcontacts(maxRows)

    End Sub

    ''' <summary>
    ''' Same three query shapes, filtered by DepartmentID taken from the key row.
    ''' </summary>
    Private Sub ScanByDepartmentID(ByVal startRow As Integer, ByVal maxRows As Integer)


        m_WhereString = " WHERE TM1.[DepartmentID] = @DepartmentID"

        If Not maxRows < 0 Then
            If startRow = 0 Then
                scmdbuf = "SELECT TOP " & maxRows.ToString & "  " & m_SelectString51 & "  FROM [xContacts] TM1 WITH (NOLOCK)" & m_WhereString & " ORDER BY TM1.[ContactID]"
            Else
                scmdbuf = " SELECT * FROM ( SELECT  " & m_SelectString51 & ", ROW_NUMBER() OVER  (  ORDER BY TM1.[ContactID] ) AS DK_PAGENUM " & "  FROM [xContacts] TM1 WITH (NOLOCK) " & m_WhereString & " ) AS DK_PAGE WHERE DK_PAGENUM BETWEEN " & (startRow + 1).ToString() & " AND " & (startRow + maxRows).ToString()
            End If

        Else
            scmdbuf = "SELECT " & m_SelectString51 & " FROM [xContacts] TM1 WITH (NOLOCK)" & m_WhereString & " ORDER BY TM1.[ContactID] "
        End If

        cmxContactsSelect7 = connDefault.GetCommand(scmdbuf, False)
        If cmxContactsSelect7.IDbCommand.Parameters.Count = 0 Then
            cmxContactsSelect7.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@DepartmentID", System.Data.DbType.Int64))
        End If
        cmxContactsSelect7.SetParameter(0, rowxContacts("DepartmentID"))

        xContactsSelect7 = cmxContactsSelect7.FetchData()


        RcdFound51 = 0

        ScanLoadXcontacts()

        LoadDataXcontacts(maxRows)

    End Sub

    ''' <summary>
    ''' Unfiltered scan. m_WhereString is empty, so the three query shapes match the filtered ones
    ''' minus the WHERE clause, and no parameter is added.
    ''' </summary>
    Private Sub ScanStartXcontacts(ByVal startRow As Integer, ByVal maxRows As Integer)


        m_WhereString = ""

        If Not maxRows < 0 Then
            If startRow = 0 Then
                scmdbuf = "SELECT TOP " & maxRows.ToString & "  " & m_SelectString51 & "  FROM [xContacts] TM1 WITH (NOLOCK)" & m_WhereString & " ORDER BY TM1.[ContactID]"
            Else
                scmdbuf = " SELECT * FROM ( SELECT  " & m_SelectString51 & ", ROW_NUMBER() OVER  (  ORDER BY TM1.[ContactID] ) AS DK_PAGENUM " & "  FROM [xContacts] TM1 WITH (NOLOCK) " & m_WhereString & " ) AS DK_PAGE WHERE DK_PAGENUM BETWEEN " & (startRow + 1).ToString() & " AND " & (startRow + maxRows).ToString()
            End If

        Else
            scmdbuf = "SELECT " & m_SelectString51 & " FROM [xContacts] TM1 WITH (NOLOCK)" & m_WhereString & " ORDER BY TM1.[ContactID] "
        End If

        cmxContactsSelect7 = connDefault.GetCommand(scmdbuf, False)

        xContactsSelect7 = cmxContactsSelect7.FetchData()


        RcdFound51 = 0

        ScanLoadXcontacts()

        LoadDataXcontacts(maxRows)

    End Sub

    ''' <summary>
    ''' Advances the scan reader: the result of Read becomes HasMoreRows, and ScanLoadXcontacts
    ''' copies the new row into rowxContacts, or leaves RcdFound51 at 0 once the reader is
    ''' exhausted.
    ''' </summary>
    Private Sub ScanNextXcontacts()

        cmxContactsSelect7.HasMoreRows = xContactsSelect7.Read()


        RcdFound51 = 0

        ScanLoadXcontacts()

    End Sub

    ''' <summary>
    ''' Copies the reader's current row into rowxContacts by ordinal, following the column order of
    ''' m_SelectString51. When HasMoreRows is False, the row is left untouched and RcdFound51 keeps
    ''' the value its caller set.
    ''' </summary>
    Private Sub ScanLoadXcontacts()
        Gx_mode = StatementType.Select
        If cmxContactsSelect7.HasMoreRows Then
            RcdFound51 = 1

            rowxContacts("ContactID") = dsDefault.Db.GetInt64(xContactsSelect7, 0)
            rowxContacts("ContactCode") = dsDefault.Db.GetString(xContactsSelect7, 1)
            rowxContacts("ContactPosition") = dsDefault.Db.GetString(xContactsSelect7, 2)
            rowxContacts("ContactFirstName") = dsDefault.Db.GetString(xContactsSelect7, 3)
            rowxContacts("ContactLastName") = dsDefault.Db.GetString(xContactsSelect7, 4)
            rowxContacts("ContactInitials") = dsDefault.Db.GetString(xContactsSelect7, 5)
            rowxContacts("ContactPhone1") = dsDefault.Db.GetString(xContactsSelect7, 6)
            rowxContacts("ContactPhone2") = dsDefault.Db.GetString(xContactsSelect7, 7)
            rowxContacts("ContactMobile") = dsDefault.Db.GetString(xContactsSelect7, 8)
            rowxContacts("ContactFax") = dsDefault.Db.GetString(xContactsSelect7, 9)
            rowxContacts("ContactEmail") = dsDefault.Db.GetString(xContactsSelect7, 10)
            rowxContacts("ContactNote") = dsDefault.Db.GetString(xContactsSelect7, 11)
            rowxContacts("ContactIsActive") = dsDefault.Db.GetBoolean(xContactsSelect7, 12)
            rowxContacts("ContactIsEmployee") = dsDefault.Db.GetBoolean(xContactsSelect7, 13)
            rowxContacts("SalutationID") = dsDefault.Db.GetInt64(xContactsSelect7, 14)
            rowxContacts("CompanyID") = dsDefault.Db.GetInt64(xContactsSelect7, 15)
            rowxContacts("DepartmentID") = dsDefault.Db.GetInt64(xContactsSelect7, 16)
            ' ContactPicture is read as binary from ordinal 17, the last column of the select
            ' list.
            rowxContacts("ContactPicture") = dsDefault.Db.GetBinary(xContactsSelect7, 17)
        End If

    End Sub

    ''' <summary>
    ''' Closes the scan reader; LoadDataXcontacts calls it once, after its loop.
    ''' </summary>
    Private Sub ScanEndXcontacts()

        xContactsSelect7.Close()

    End Sub

    ''' <summary>
    ''' Raises xContactsUpdating with the current row and Gx_mode, before any statement is built.
    ''' </summary>
    Private Sub AfterConfirmXcontacts()
        OnxContactsUpdating(New xContactsEventArgs(rowxContacts, Gx_mode))
    End Sub

#End Region

#End Region

#End Region

    ''' <summary>
    ''' Gives the loader a fresh detached row to receive the next reader row.
    ''' </summary>
    Private Sub CreateNewRowXcontacts()


        rowxContacts = xContactsSet.xContacts.NewxContactsRow()

    End Sub

    ''' <summary>
    ''' Full or paged unfiltered load. It starts with a new detached row, wraps ScanStartXcontacts
    ''' in BeginLoadData and EndLoadData, and writes back the EnforceConstraints value it read.
    ''' </summary>
    Private Sub LoadChildXcontacts(ByVal startRow As Integer, ByVal maxRows As Integer)

        CreateNewRowXcontacts()

        'disable dataset constraints
        Dim enforce As Boolean = xContactsSet.EnforceConstraints

        'load data
        xContactsSet.xContacts.BeginLoadData()
        ' BeginLoadData turns off notifications, index upkeep and constraint checks on the table
        ' while rows are added; EndLoadData turns them back on and checks the rows at that point.
        ScanStartXcontacts(startRow, maxRows)
        xContactsSet.xContacts.EndLoadData()

        'restore constraints
        xContactsSet.EnforceConstraints = enforce

    End Sub

    ''' <summary>
    ''' Turns the open scan into table rows. It stops when the reader runs out or when maxRows rows
    ''' have been added; with maxRows -1 the counter never equals it, so every row is taken. For
    ''' maxRows 2 and three matches: A is added and B read, then B is added and C read; the counter
    ''' reaches 2, so C stays in the detached row and is never added.
    ''' </summary>
    Private Sub LoadDataXcontacts(ByVal maxRows As Integer)


        'check if result set is empty
        Dim resultSetEmpty As Integer
        ' Despite its name, resultSetEmpty counts the rows added so far.
        resultSetEmpty = 0

        If Not RcdFound51 = 0 Then
            ' Loads the reader's current row into rowxContacts once more before the loop starts.
            ScanLoadXcontacts()
            Do While ((Not (RcdFound51 = 0)) AndAlso Not (resultSetEmpty = maxRows))
                resultSetEmpty = resultSetEmpty + 1
                ' The row is added first, then a fresh row is created, then the reader advances
                ' into it; in any other order the next read would overwrite the row just added.
                LoadRowXcontacts()

                CreateNewRowXcontacts()
                ScanNextXcontacts()
            Loop
        End If


        'try to restore current row

        If resultSetEmpty > 0 Then
            ' RcdFound51 ends at 1 if any row was added, even when the loop stopped because
            ' ScanNextXcontacts had set it to 0 at the end of the reader. FillByContactID relies
            ' on this value.
            RcdFound51 = 1
        End If

        ScanEndXcontacts()

        ' When no row was added, rowxContacts stays the detached row the scan started with.
        If xContactsSet.xContacts.Count > 0 Then
            rowxContacts = xContactsSet.xContacts(xContactsSet.xContacts.Count - 1)
        End If

    End Sub

    ''' <summary>
    ''' Same load wrapper as LoadChildXcontacts, but the scan reuses the key row already in
    ''' rowxContacts instead of creating one.
    ''' </summary>
    Private Sub LoadByContactID(ByVal startRow As Integer, ByVal maxRows As Integer)

        'disable dataset constraints
        Dim enforce As Boolean = xContactsSet.EnforceConstraints

        'load data
        xContactsSet.xContacts.BeginLoadData()
        ScanByContactID(startRow, maxRows)
        xContactsSet.xContacts.EndLoadData()

        'restore constraints
        xContactsSet.EnforceConstraints = enforce


        'try to restore current row
        If xContactsSet.xContacts.Count > 0 Then
            rowxContacts = xContactsSet.xContacts(xContactsSet.xContacts.Count - 1)
        End If

    End Sub

    ''' <summary>
    ''' Department version of the key-row load wrapper.
    ''' </summary>
    Private Sub LoadByDepartmentID(ByVal startRow As Integer, ByVal maxRows As Integer)

        'disable dataset constraints
        Dim enforce As Boolean = xContactsSet.EnforceConstraints

        'load data
        xContactsSet.xContacts.BeginLoadData()
        ScanByDepartmentID(startRow, maxRows)
        xContactsSet.xContacts.EndLoadData()

        'restore constraints
        xContactsSet.EnforceConstraints = enforce


        'try to restore current row
        If xContactsSet.xContacts.Count > 0 Then
            rowxContacts = xContactsSet.xContacts(xContactsSet.xContacts.Count - 1)
        End If

    End Sub

    ''' <summary>
    ''' Company version of the key-row load wrapper.
    ''' </summary>
    Private Sub LoadByCompanyID(ByVal startRow As Integer, ByVal maxRows As Integer)

        'disable dataset constraints
        Dim enforce As Boolean = xContactsSet.EnforceConstraints

        'load data
        xContactsSet.xContacts.BeginLoadData()
        ScanByCompanyID(startRow, maxRows)
        xContactsSet.xContacts.EndLoadData()

        'restore constraints
        xContactsSet.EnforceConstraints = enforce


        'try to restore current row
        If xContactsSet.xContacts.Count > 0 Then
            rowxContacts = xContactsSet.xContacts(xContactsSet.xContacts.Count - 1)
        End If

    End Sub

    ''' <summary>
    ''' Salutation version of the key-row load wrapper.
    ''' </summary>
    Private Sub LoadBySalutationID(ByVal startRow As Integer, ByVal maxRows As Integer)

        'disable dataset constraints
        Dim enforce As Boolean = xContactsSet.EnforceConstraints

        'load data
        xContactsSet.xContacts.BeginLoadData()
        ScanBySalutationID(startRow, maxRows)
        xContactsSet.xContacts.EndLoadData()

        'restore constraints
        xContactsSet.EnforceConstraints = enforce


        'try to restore current row
        If xContactsSet.xContacts.Count > 0 Then
            rowxContacts = xContactsSet.xContacts(xContactsSet.xContacts.Count - 1)
        End If

    End Sub

    ''' <summary>
    ''' A row object can belong to only one table and be added once, which is why LoadDataXcontacts
    ''' creates a new row after each add.
    ''' </summary>
    Private Sub AddRowXcontacts()

        xContactsSet.xContacts.AddxContactsRow(rowxContacts)

    End Sub

#Region "Events"

    'Delegates for the update event
    Public Delegate Sub xContactsUpdateEventHandler(ByVal sender As Object, ByVal e As xContactsEventArgs)

    ''' <summary>
    ''' An event on the xContacts table
    ''' </summary>
    Public Event xContactsUpdated As xContactsUpdateEventHandler

    ''' <summary>
    ''' xContactsUpdatedEvent is the backing field Visual Basic generates for the event; it is
    ''' Nothing while no handler is attached.
    ''' </summary>
    Private Sub OnxContactsUpdated(ByVal e As xContactsEventArgs)

        If Not xContactsUpdatedEvent Is Nothing Then
            RaiseEvent xContactsUpdated(Me, e)
        End If

    End Sub

    ''' <summary>
    ''' An event on the xContacts table
    ''' </summary>
    Public Event xContactsUpdating As xContactsUpdateEventHandler

    ''' <summary>
    ''' Handlers run synchronously before the statement. An exception from a handler ends Update and
    ''' rolls back the transaction.
    ''' </summary>
    Private Sub OnxContactsUpdating(ByVal e As xContactsEventArgs)
        If Not xContactsUpdatingEvent Is Nothing Then
            RaiseEvent xContactsUpdating(Me, e)
        End If

    End Sub


#End Region

    ''' <summary>
    ''' Disposes the DataStore that InitializeMembers created; each public method that calls
    ''' InitializeMembers also calls this, in a Finally block or before throwing.
    ''' </summary>
    Protected Sub Cleanup()
        dsDefault.Dispose()
    End Sub

    ''' <summary>
    ''' Resets per-call state. The original-value fields start as distinct new objects rather than
    ''' Nothing, and ReadRowXcontacts overwrites them before any comparison.
    ''' </summary>
    Private Sub Initialize()
        resourceManager = Deklarit.Utils.ResourceManager.Instance
        resourceManagerTables = New System.Resources.ResourceManager("Tables", System.Reflection.Assembly.GetExecutingAssembly())
        RcdFound51 = 0
        scmdbuf = ""
        recordCount = 0
        _Gxremove = False
        m__ContactCodeOriginal = New Object()
        m__ContactPositionOriginal = New Object()
        m__ContactFirstNameOriginal = New Object()
        m__ContactLastNameOriginal = New Object()
        m__ContactInitialsOriginal = New Object()
        m__ContactPhone1Original = New Object()
        m__ContactPhone2Original = New Object()
        m__ContactMobileOriginal = New Object()
        m__ContactFaxOriginal = New Object()
        m__ContactEmailOriginal = New Object()
        m__ContactNoteOriginal = New Object()
        m__ContactIsActiveOriginal = New Object()
        m__ContactPictureOriginal = New Object()
        m__ContactIsEmployeeOriginal = New Object()
        m__SalutationIDOriginal = New Object()
        m__CompanyIDOriginal = New Object()
        m__DepartmentIDOriginal = New Object()
        _Condition = False
        IsModified = 0
        m_WhereString = ""
        If Transaction Is Nothing Then
            ' GetNamedDataSlot finds the slot by name and GetData reads this thread's value in it;
            ' an empty slot gives Nothing, which leaves Transaction unset.
            Transaction = CType(System.Threading.Thread.GetData(System.Threading.Thread.GetNamedDataSlot(DeklaritTransaction.TransactionSlotName)), System.Data.IDbTransaction)
        End If
    End Sub

    ''' <summary>
    ''' Event data for xContactsUpdating and xContactsUpdated: the row being written and the kind of
    ''' statement.
    ''' </summary>
    Public Class xContactsEventArgs
        Inherits System.EventArgs

        Private m_statementType As System.Data.StatementType

        Private m_dataRow As xContactsDataSet.xContactsRow

        Public Sub New(ByVal row As xContactsDataSet.xContactsRow, ByVal statementType As System.Data.StatementType)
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
        ''' Row is writable, so a handler may replace it in the args, but the adapter keeps working
        ''' on its own rowxContacts and does not read this property back.
        ''' </summary>
        Public Property Row() As xContactsDataSet.xContactsRow
            Get
                Return m_dataRow
            End Get
            Set(ByVal Value As xContactsDataSet.xContactsRow)
                m_dataRow = Value
            End Set
        End Property

    End Class

    ''' <summary>
    ''' Thrown by the Fill overload that takes a ContactID when no contact has that key.
    ''' </summary>
    <Serializable()> _
    Public Class xContactsNotFoundException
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
        ''' Protected constructor used during deserialization, paired with the Serializable
        ''' attribute; the other exception classes below follow the same four-constructor pattern.
        ''' </summary>
        Protected Sub New(ByVal info As SerializationInfo, ByVal context As StreamingContext)
            MyBase.New(info, context)
        End Sub

#End Region
    End Class

    ''' <summary>
    ''' Thrown by CheckIntegrityErrorsXcontacts when the SalutationID has no xSalutation row.
    ''' </summary>
    <Serializable()> _
    Public Class xSalutationForeignKeyNotFoundException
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
    ''' Thrown by CheckIntegrityErrorsXcontacts when the CompanyID has no xCompanies row.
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
    ''' Thrown by CheckIntegrityErrorsXcontacts when the DepartmentID has no xDepartment row.
    ''' </summary>
    <Serializable()> _
    Public Class xDepartmentForeignKeyNotFoundException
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
    ''' Nested class with the same name as its base. Inside this adapter the short name means this
    ''' class, which CheckIntegrityErrorsXcontacts throws when all parents exist.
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
    ''' Thrown by CheckOptimisticConcurrencyXcontacts when another session holds a lock on the row.
    ''' </summary>
    <Serializable()> _
    Public Class xContactsDataLockedException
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
    ''' Thrown by CheckOptimisticConcurrencyXcontacts when the row is gone or differs from the
    ''' values read into the dataset.
    ''' </summary>
    <Serializable()> _
    Public Class xContactsDataChangedException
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

    ''' <summary>
    ''' Thrown by CheckDeleteErrorsXcontacts when an eaMobileMaintenance row references the contact.
    ''' </summary>
    <Serializable()> _
    Public Class eaMobileMaintenanceInvalidDeleteException
        Inherits Deklarit.InvalidDeleteException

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
    ''' Thrown by CheckDeleteErrorsXcontacts when an eaMobileCheckOut row references the contact.
    ''' </summary>
    <Serializable()> _
    Public Class eaMobileCheckOutInvalidDeleteException
        Inherits Deklarit.InvalidDeleteException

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
    ''' Thrown by CheckDeleteErrorsXcontacts when an eaTransaction row references the contact.
    ''' </summary>
    <Serializable()> _
    Public Class eaTransactionInvalidDeleteException
        Inherits Deklarit.InvalidDeleteException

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
    ''' Thrown by CheckDeleteErrorsXcontacts when an xAttachment row references the contact.
    ''' </summary>
    <Serializable()> _
    Public Class xAttachmentInvalidDeleteException
        Inherits Deklarit.InvalidDeleteException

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
