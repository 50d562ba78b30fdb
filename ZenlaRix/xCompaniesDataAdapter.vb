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
''' Data adapter for the xCompanies table (one company per row), implementing IDataAdapter. Every
''' public call builds its own DataStore in InitializeMembers and disposes it in Cleanup. The
''' instance keeps per-call state in fields (rowxCompanies, Gx_mode, the captured originals), so one
''' instance must not run two calls at once.
''' </summary>
Public Class xCompaniesDataAdapter
    Implements System.Data.IDataAdapter
    Implements IxCompaniesDataAdapter

#Region "class members"

    'data sets for result of select statements
    Private xCompaniesSet As xCompaniesDataSet

    'member variables
    Private daCurrentTransaction As IDbTransaction

    Private rowxCompanies As xCompaniesDataSet.xCompaniesRow

    'array containing parameters of fill method
    Private fillDataParameters As DbParameter()

    'command strings
    Private ReadOnly m_SelectString104 As String

    'member variables
    Private RcdFound104 As Short
    Private IsModified As Short
    Private recordCount As Integer
    Private scmdbuf As String

    Private m_WhereString As String

    'buffered record down/sys
    Private _Gxremove As Boolean


    'data store member variables
    Private dsDefault As DataStore


    ' resources
    Private resourceManager As System.Resources.ResourceManager
    Private resourceManagerTables As System.Resources.ResourceManager

    ' class wrapper member variables
    Private connDefault As ReadWriteConnection

    Private cmxCompaniesSelect1 As ReadWriteCommand
    Private xCompaniesSelect1 As IDataReader

    Private cmxCompaniesSelect2 As ReadWriteCommand
    Private xCompaniesSelect2 As IDataReader

    Private cmxCompaniesSelect3 As ReadWriteCommand
    Private xCompaniesSelect3 As IDataReader

    Private Gx_mode As System.Data.StatementType
    Private sMode104 As System.Data.StatementType

    Private m__CompanyNameOriginal As Object
    Private m__CompanyCodeOriginal As Object
    Private m__CompanyABNOriginal As Object
    Private m__CompanyDateOriginal As Object
    Private m__CompanyIsActiveOriginal As Object
    Private m__CompanyNoteOriginal As Object
    Private m__CompanyWebsiteOriginal As Object
    Private m__CompanyTypeIDOriginal As Object

#End Region

#Region "constructor"
    Public Sub New()
        MyBase.New()
        ' This column order fixes the reader indexes used in ScanLoadXcompanies: CompanyID at 0
        ' through CompanyTypeID at 8.
        m_SelectString104 = "TM1.[CompanyID], TM1.[CompanyName], TM1.[CompanyCode], TM1.[CompanyABN], TM1.[CompanyDate], TM1.[CompanyIsActive], TM1.[CompanyNote], TM1.[CompanyWebsite], TM1.[CompanyTypeID]"

    End Sub

    Private Sub InitializeMembers()
        xCompaniesSet = New xCompaniesDataSet()
        Initialize()
        ' A new DataStore is built for every call, and Cleanup disposes it, so no connection
        ' outlives a public method.
        dsDefault = New DataStore(New SqlServer2005Handler(), "System.Data.SqlClient", Configuration.ConnectionString, DeklaritTransaction.TransactionSlotName)
    End Sub

#End Region

    Public Property Transaction() As System.Data.IDbTransaction Implements IxCompaniesDataAdapter.Transaction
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
    ''' Always Passthrough, and the setter discards its value.
    ''' </summary>
    Public Property MissingMappingAction() As System.Data.MissingMappingAction Implements IDataAdapter.MissingMappingAction, IxCompaniesDataAdapter.MissingMappingAction
        Get
            Return System.Data.MissingMappingAction.Passthrough
        End Get
        Set(ByVal Value As System.Data.MissingMappingAction)

        End Set
    End Property

    ''' <summary>
    ''' Always Ignore, and the setter discards its value.
    ''' </summary>
    Public Property MissingSchemaAction() As System.Data.MissingSchemaAction Implements IDataAdapter.MissingSchemaAction, IxCompaniesDataAdapter.MissingSchemaAction
        Get
            Return System.Data.MissingSchemaAction.Ignore
        End Get
        Set(ByVal Value As System.Data.MissingSchemaAction)

        End Set
    End Property

    ''' <summary>
    ''' A new empty collection is returned on every call, so mappings added to it are not kept.
    ''' </summary>
    Public ReadOnly Property TableMappings() As System.Data.ITableMappingCollection Implements IDataAdapter.TableMappings, IxCompaniesDataAdapter.TableMappings
        Get
            Return New DataTableMappingCollection()
        End Get
    End Property

#End Region

#Region "API"

    ''' <summary>
    ''' Returns the tables already in the dataset. schemaType isn't used and nothing is read from
    ''' the database.
    ''' </summary>
    Public Overridable Function FillSchema(ByVal dataSet As DataSet, ByVal schemaType As System.Data.SchemaType) As System.Data.DataTable() Implements System.Data.IDataAdapter.FillSchema, IxCompaniesDataAdapter.FillSchema

        Dim tables(dataSet.Tables.Count - 1) As System.Data.DataTable

        dataSet.Tables.CopyTo(tables, 0)

        Return tables

    End Function

#Region "Fill"

    ''' <summary>
    ''' CompanyID must be present and convertible to Int64. DBNull makes the conversion throw
    ''' InvalidCastException.
    ''' </summary>
    Public Overridable Function Fill(ByVal dataSet As xCompaniesDataSet, ByVal dataRecord As System.Data.IDataRecord) As Integer Implements IxCompaniesDataAdapter.Fill


        Return Fill(dataSet, CLng(dataRecord("CompanyID")))


    End Function

    ''' <summary>
    ''' CompanyID must be present and convertible to Int64. DBNull makes the conversion throw
    ''' InvalidCastException.
    ''' </summary>
    Public Overridable Function Fill(ByVal dataSet As xCompaniesDataSet, ByVal dataRecord As System.Data.DataRow) As Integer Implements IxCompaniesDataAdapter.Fill


        Return Fill(dataSet, CLng(dataRecord("CompanyID")))


    End Function

    Public Overridable Function Fill(ByVal dataSet As xCompaniesDataSet, ByVal companyID As Int64) As Integer Implements IxCompaniesDataAdapter.Fill


        If Not FillByCompanyID(dataSet, companyID) Then
            ' When nothing is found, this overload throws. FillByCompanyID returns False instead.
            Throw New xCompaniesNotFoundException(String.Format(CultureInfo.InvariantCulture, resourceManager.GetString("inex"), New String() {resourceManagerTables.GetString("xCompanies")}))
        End If

        ' Always returns 0, not the number of rows loaded. The other Fill methods do the same.
        Return 0

    End Function


    Public Overridable Function Fill(ByVal dataSet As xCompaniesDataSet) As Integer Implements IxCompaniesDataAdapter.Fill


        ' Once GetFillParameters has been called, this overload always loads the single row whose
        ' key is in the parameters' Value, and it throws xCompaniesNotFoundException when there is
        ' none.
        If (Not (fillDataParameters) Is Nothing) Then
            Return Fill(dataSet, Int64.Parse(fillDataParameters(0).Value.ToString()))
        End If

        Try

            InitializeMembers()

            connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)
            xCompaniesSet = dataSet

            LoadChildXcompanies(0, -1)

            dataSet.AcceptChanges()
        Finally
            Cleanup()
        End Try

        Return 0

    End Function

    ''' <summary>
    ''' Returns Boolean, where Fill with the same arguments returns Integer: False when no row has
    ''' this key.
    ''' </summary>
    Public Overridable Function FillByCompanyID(ByVal dataSet As xCompaniesDataSet, ByVal companyID As Int64) As Boolean Implements IxCompaniesDataAdapter.FillByCompanyID


        InitializeMembers()

        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)
        xCompaniesSet = dataSet

        ' The unattached row carries the key that ScanByCompanyID binds as its parameter. The first
        ' result record then overwrites it and it is added to the table.
        rowxCompanies = xCompaniesSet.xCompanies.NewxCompaniesRow
        rowxCompanies.CompanyID = companyID

        Try
            LoadByCompanyID(0, -1)

            dataSet.AcceptChanges()
        Finally
            Cleanup()
        End Try

        If (RcdFound104 = 0) Then
            Return False
        End If

        Return True

    End Function

    Public Overridable Function FillByCompanyTypeID(ByVal dataSet As xCompaniesDataSet, ByVal companyTypeID As Int64) As Integer Implements IxCompaniesDataAdapter.FillByCompanyTypeID


        InitializeMembers()

        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)
        xCompaniesSet = dataSet

        ' The unattached row carries the CompanyTypeID that ScanByCompanyTypeID binds. It becomes
        ' the first loaded row.
        rowxCompanies = xCompaniesSet.xCompanies.NewxCompaniesRow
        rowxCompanies.CompanyTypeID = companyTypeID

        Try
            LoadByCompanyTypeID(0, -1)

            dataSet.AcceptChanges()
        Finally
            Cleanup()
        End Try

        Return 0

    End Function

    Public Overridable Function FillPageByCompanyTypeID(ByVal dataSet As xCompaniesDataSet, ByVal companyTypeID As Int64, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer Implements IxCompaniesDataAdapter.FillPageByCompanyTypeID


        InitializeMembers()

        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)
        xCompaniesSet = dataSet

        rowxCompanies = xCompaniesSet.xCompanies.NewxCompaniesRow
        rowxCompanies.CompanyTypeID = companyTypeID

        Try
            LoadByCompanyTypeID(startRow, maxRows)

            dataSet.AcceptChanges()
        Finally
            Cleanup()
        End Try

        Return 0

    End Function

    Public Overridable Function GetRecordCountByCompanyTypeID(ByVal companyTypeID As Int64) As Integer Implements IxCompaniesDataAdapter.GetRecordCountByCompanyTypeID


        Try

            InitializeMembers()
            GetRecordCountByCompanyTypeID = GetInternalRecordCountByCompanyTypeID(companyTypeID)
        Finally
            Cleanup()
        End Try

    End Function


    Private Function GetInternalRecordCountByCompanyTypeID(ByVal companyTypeID As Int64) As Integer


        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)

        ' NOLOCK reads uncommitted data, so the count can include rows of transactions that are not
        ' yet committed or are later rolled back. COUNT(*) yields an int, read with GetInt32.
        cmxCompaniesSelect1 = connDefault.GetCommand("SELECT COUNT(*) FROM [xCompanies] WITH (NOLOCK) " & "WHERE [CompanyTypeID] = @CompanyTypeID ", False)
        If cmxCompaniesSelect1.IDbCommand.Parameters.Count = 0 Then
            cmxCompaniesSelect1.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@CompanyTypeID", System.Data.DbType.Int64))
        End If
        cmxCompaniesSelect1.SetParameter(0, companyTypeID)

        xCompaniesSelect1 = cmxCompaniesSelect1.FetchData()

        If xCompaniesSelect1.IsDBNull(0) Then
            recordCount = 0
        Else
            recordCount = xCompaniesSelect1.GetInt32(0)
        End If

        xCompaniesSelect1.Close()

        Return recordCount

    End Function

    ''' <summary>
    ''' The IDataAdapter entry point. A DataSet of another type is filled through a new
    ''' xCompaniesDataSet that is then merged into it.
    ''' </summary>
    Public Overridable Function Fill(ByVal dataSet As System.Data.DataSet) As Integer Implements System.Data.IDataAdapter.Fill, IxCompaniesDataAdapter.Fill

        xCompaniesSet = TryCast(dataSet, xCompaniesDataSet)

        If Not xCompaniesSet Is Nothing Then
            Return Fill(xCompaniesSet)
        Else
            xCompaniesSet = New xCompaniesDataSet()
            Fill(xCompaniesSet)
            dataSet.Merge(xCompaniesSet)
            Return 0
        End If

    End Function

    Public Overridable Function FillPage(ByVal dataSet As xCompaniesDataSet, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer Implements IxCompaniesDataAdapter.FillPage

        InitializeMembers()

        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)
        xCompaniesSet = dataSet
        Try
            LoadChildXcompanies(startRow, maxRows)

            dataSet.AcceptChanges()
        Finally
            Cleanup()
        End Try

        Return 0

    End Function

    Public Overridable Function GetRecordCount() As Integer Implements IxCompaniesDataAdapter.GetRecordCount


        Try

            InitializeMembers()
            GetRecordCount = GetInternalRecordCount()
        Finally
            Cleanup()
        End Try

    End Function


    Private Function GetInternalRecordCount() As Integer


        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)

        cmxCompaniesSelect2 = connDefault.GetCommand("SELECT COUNT(*) FROM [xCompanies] WITH (NOLOCK) ", False)

        xCompaniesSelect2 = cmxCompaniesSelect2.FetchData()

        If xCompaniesSelect2.IsDBNull(0) Then
            recordCount = 0
        Else
            recordCount = xCompaniesSelect2.GetInt32(0)
        End If

        xCompaniesSelect2.Close()

        Return recordCount

    End Function
#End Region

    ''' <summary>
    ''' The array is created once per adapter and kept. Fill reads this same array, so setting Value
    ''' on its item switches Fill(xCompaniesDataSet) to loading one row.
    ''' </summary>
    Public Overridable Function GetFillParameters() As System.Data.IDataParameter() Implements IDataAdapter.GetFillParameters, IxCompaniesDataAdapter.GetFillParameters


        If (fillDataParameters Is Nothing) Then

            Dim bFact As DbProviderFactory = DbProviderFactories.GetFactory("System.Data.SqlClient")
            Dim param1 As DbParameter = bFact.CreateParameter()
            param1.ParameterName = "CompanyID"
            param1.DbType = DbType.Int64

            fillDataParameters = New DbParameter() {param1}

        End If

        Return fillDataParameters

    End Function

#Region "Update"

    ''' <summary>
    ''' Saves every changed row in one transaction, in table order. Added rows are inserted, Deleted
    ''' rows are removed and the other changed rows are updated. An exception from any row, check or
    ''' event handler rolls back all rows of the batch and is thrown again. A dataset of another
    ''' type makes CType throw InvalidCastException, and Nothing leads to ArgumentException.
    ''' </summary>
    Public Overridable Function Update(ByVal dataSet As System.Data.DataSet) As Integer Implements System.Data.IDataAdapter.Update, IxCompaniesDataAdapter.Update

        InitializeMembers()

        xCompaniesSet = CType(dataSet, xCompaniesDataSet)

        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)

        If Not xCompaniesSet Is Nothing Then

            Try
                connDefault.BeginTransaction()

                For Each level0Row As xCompaniesDataSet.xCompaniesRow In xCompaniesSet.xCompanies
                    rowxCompanies = CType(level0Row, xCompaniesDataSet.xCompaniesRow)
                    If Helpers.IsRowChanged(rowxCompanies) Then
                        ReadRowXcompanies()
                        ' ReadRowXcompanies must run first: it sets Gx_mode, _Gxremove and the
                        ' captured originals that the write methods rely on.
                        If rowxCompanies.RowState = DataRowState.Added Then
                            InsertXcompanies()
                        Else
                            If _Gxremove Then
                                Delete()
                            Else

                                UpdateXcompanies()
                            End If
                        End If
                    End If
                Next ' level0Row


                ' An exception skips this line, so a failed batch leaves all pending changes in the
                ' dataset and they can be submitted again.
                connDefault.Commit()


                dataSet.AcceptChanges()
            Catch ex As Exception
                connDefault.Rollback()
                Throw ex
            Finally
                Cleanup()
            End Try
        Else
            Cleanup()
            Throw New ArgumentException(resourceManager.GetString("nulldset"))
        End If

        Return 0

    End Function

    Private Sub LoadRowXcompanies()

        AddRowXcompanies()

    End Sub

    Private Sub ReadRowXcompanies()


        ' Gx_mode decides whether the concurrency check runs and which statement type the Updating
        ' event reports.
        Gx_mode = Mode.FromRowState(rowxCompanies.RowState)

        ' Correct fractional seconds bug for all smalldatetime and datetime fields. Deleted rows are
        ' skipped because their current version cannot be read.
        If Not (rowxCompanies.RowState = DataRowState.Deleted) Then
            rowxCompanies("CompanyDate") = DateTimeUtil.ResetMillisecondsObject(rowxCompanies("CompanyDate"))
        End If

        ' Reading the Original version of an Added row throws, so current values are captured for
        ' inserts. For Modified and Deleted rows, Original holds what was loaded, and
        ' CheckOptimisticConcurrencyXcompanies compares that with the database.
        If Not (rowxCompanies.RowState = DataRowState.Added) Then
            m__CompanyNameOriginal = rowxCompanies("CompanyName", DataRowVersion.Original)
            m__CompanyCodeOriginal = rowxCompanies("CompanyCode", DataRowVersion.Original)
            m__CompanyABNOriginal = rowxCompanies("CompanyABN", DataRowVersion.Original)
            m__CompanyDateOriginal = rowxCompanies("CompanyDate", DataRowVersion.Original)
            m__CompanyIsActiveOriginal = rowxCompanies("CompanyIsActive", DataRowVersion.Original)
            m__CompanyNoteOriginal = rowxCompanies("CompanyNote", DataRowVersion.Original)
            m__CompanyWebsiteOriginal = rowxCompanies("CompanyWebsite", DataRowVersion.Original)
            m__CompanyTypeIDOriginal = rowxCompanies("CompanyTypeID", DataRowVersion.Original)
        Else
            m__CompanyNameOriginal = rowxCompanies("CompanyName")
            m__CompanyCodeOriginal = rowxCompanies("CompanyCode")
            m__CompanyABNOriginal = rowxCompanies("CompanyABN")
            m__CompanyDateOriginal = rowxCompanies("CompanyDate")
            m__CompanyIsActiveOriginal = rowxCompanies("CompanyIsActive")
            m__CompanyNoteOriginal = rowxCompanies("CompanyNote")
            m__CompanyWebsiteOriginal = rowxCompanies("CompanyWebsite")
            m__CompanyTypeIDOriginal = rowxCompanies("CompanyTypeID")
        End If

        ' This flag alone makes Update choose Delete for the row.
        _Gxremove = rowxCompanies.RowState = DataRowState.Deleted


        ' Current values of a deleted row can't be read. From here on the clone built from its
        ' original values stands in for it, so Delete can read the key and event handlers get a
        ' readable row.
        If _Gxremove Then
            rowxCompanies = CType(DataSetUtil.CloneOriginalDataRow(rowxCompanies), xCompaniesDataSet.xCompaniesRow)
        End If


    End Sub

    ''' <summary>
    ''' Runs only after an INSERT or UPDATE reported a foreign key error. It looks up the references
    ''' in a fixed order, xCompanyTypes, and throws the exception for the first one that is missing.
    ''' When all exist it throws ForeignKeyNotFoundException with the refinterror message, so this
    ''' method never returns normally.
    ''' </summary>
    Private Sub CheckIntegrityErrorsXcompanies()

        Dim cmxCompaniesSelect4 As ReadWriteCommand
        Dim xCompaniesSelect4 As IDataReader


        cmxCompaniesSelect4 = connDefault.GetCommand("SELECT [CompanyTypeID] " & "FROM [xCompanyTypes] WITH (NOLOCK) " & "WHERE [CompanyTypeID] = @CompanyTypeID ", False)
        If cmxCompaniesSelect4.IDbCommand.Parameters.Count = 0 Then
            cmxCompaniesSelect4.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@CompanyTypeID", System.Data.DbType.Int64))
        End If
        ' The parameter takes the value from the row being saved, not from the stored row.
        cmxCompaniesSelect4.SetParameter(0, rowxCompanies("CompanyTypeID"))

        xCompaniesSelect4 = cmxCompaniesSelect4.FetchData()

        If Not cmxCompaniesSelect4.HasMoreRows Then
            xCompaniesSelect4.Close()
            Throw New xCompanyTypesForeignKeyNotFoundException(String.Format(CultureInfo.InvariantCulture, resourceManager.GetString("inex"), New String() {resourceManagerTables.GetString("xCompanyTypes")}))
        End If

        xCompaniesSelect4.Close()


        Throw New ForeignKeyNotFoundException(resourceManager.GetString("refinterror"))

    End Sub

    Private Sub CheckOptimisticConcurrencyXcompanies()

        Dim cmxCompaniesSelect5 As ReadWriteCommand
        Dim xCompaniesSelect5 As IDataReader


        ' There is no stored row to compare for an insert, so the check does work only when Gx_mode
        ' isn't Insert.
        If Gx_mode <> StatementType.Insert Then

            ' UPDLOCK holds an update lock on the row until the transaction opened in Update ends.
            ' Another transaction therefore can't change the row between this comparison and the
            ' UPDATE or DELETE that follows.
            cmxCompaniesSelect5 = connDefault.GetCommand("SELECT [CompanyID], [CompanyName], [CompanyCode], [CompanyABN], [CompanyDate], [CompanyIsActive], [CompanyNote], [CompanyWebsite], [CompanyTypeID] " & "FROM [xCompanies] WITH (UPDLOCK) " & "WHERE [CompanyID] = @CompanyID ", False)
            If cmxCompaniesSelect5.IDbCommand.Parameters.Count = 0 Then
                cmxCompaniesSelect5.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@CompanyID", System.Data.DbType.Int64))
            End If
            cmxCompaniesSelect5.SetParameter(0, rowxCompanies("CompanyID"))

            xCompaniesSelect5 = cmxCompaniesSelect5.FetchData()

            ' When the row can't be read under the lock, the save fails with
            ' xCompaniesDataLockedException and Update rolls back the whole batch.
            If (cmxCompaniesSelect5.Locked()) Then
                xCompaniesSelect5.Close()
                Throw New xCompaniesDataLockedException(String.Format(CultureInfo.InvariantCulture, resourceManager.GetString("lock"), New String() {resourceManagerTables.GetString("xCompanies")}))
            End If

            ' Each column read back under UPDLOCK is compared with the value captured in
            ' ReadRowXcompanies. A row that no longer exists also counts as changed; OrElse stops
            ' before any column is read from a reader that has no current row.
            If Not cmxCompaniesSelect5.HasMoreRows _
                OrElse Not StringUtil.ObjectStringEquals(m__CompanyNameOriginal, dsDefault.Db.GetString(xCompaniesSelect5, 1)) _
                OrElse Not StringUtil.ObjectStringEquals(m__CompanyCodeOriginal, dsDefault.Db.GetString(xCompaniesSelect5, 2)) _
                OrElse Not StringUtil.ObjectStringEquals(m__CompanyABNOriginal, dsDefault.Db.GetString(xCompaniesSelect5, 3)) _
                OrElse Not DateTimeUtil.ObjectDateTimeEquals(m__CompanyDateOriginal, dsDefault.Db.GetDateTime(xCompaniesSelect5, 4)) _
                OrElse Not (m__CompanyIsActiveOriginal).Equals(dsDefault.Db.GetBoolean(xCompaniesSelect5, 5)) _
                OrElse Not StringUtil.ObjectStringEquals(m__CompanyNoteOriginal, dsDefault.Db.GetString(xCompaniesSelect5, 6)) _
                OrElse Not StringUtil.ObjectStringEquals(m__CompanyWebsiteOriginal, dsDefault.Db.GetString(xCompaniesSelect5, 7)) _
                OrElse Not (m__CompanyTypeIDOriginal).Equals(dsDefault.Db.GetInt64(xCompaniesSelect5, 8)) Then
                xCompaniesSelect5.Close()
                Throw New xCompaniesDataChangedException(String.Format(CultureInfo.InvariantCulture, resourceManager.GetString("waschg"), New String() {resourceManagerTables.GetString("xCompanies")}))
            End If

            xCompaniesSelect5.Close()

        End If

    End Sub

    Private Sub InsertXcompanies()

        Dim insertstmt As ReadWriteCommand


        CheckOptimisticConcurrencyXcompanies()

        AfterConfirmXcompanies()

        ' CompanyID is left out of the column list because the server assigns it. The trailing
        ' SELECT SCOPE_IDENTITY() returns it in the same batch.
        insertstmt = connDefault.GetCommand("INSERT INTO [xCompanies] " & "([CompanyName], [CompanyCode], [CompanyABN], [CompanyDate], [CompanyIsActive], [CompanyNote], [CompanyWebsite], [CompanyTypeID]) " & "VALUES " & "(@CompanyName, @CompanyCode, @CompanyABN, @CompanyDate, @CompanyIsActive, @CompanyNote, @CompanyWebsite, @CompanyTypeID); SELECT SCOPE_IDENTITY()", False)
        ' Parameters are added only when the command has none. SetParameter indexes follow this Add
        ' order.
        If insertstmt.IDbCommand.Parameters.Count = 0 Then
            insertstmt.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@CompanyName", System.Data.DbType.String, 50))
            insertstmt.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@CompanyCode", System.Data.DbType.String, 50))
            insertstmt.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@CompanyABN", System.Data.DbType.String, 50))
            insertstmt.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@CompanyDate", System.Data.DbType.DateTime))
            insertstmt.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@CompanyIsActive", System.Data.DbType.Boolean))
            insertstmt.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@CompanyNote", System.Data.DbType.String, 250))
            insertstmt.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@CompanyWebsite", System.Data.DbType.String, 50))
            insertstmt.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@CompanyTypeID", System.Data.DbType.Int64))
        End If
        ' Foreign key and duplicate key failures of this statement are then read from
        ' ForeignKeyError and DupKey below.
        insertstmt.ErrorMask = insertstmt.ErrorMask Or ErrorMask.FkReferenced Or ErrorMask.Dup
        insertstmt.SetParameter(0, rowxCompanies("CompanyName"))
        insertstmt.SetParameter(1, rowxCompanies("CompanyCode"))
        insertstmt.SetParameter(2, rowxCompanies("CompanyABN"))
        insertstmt.SetParameterDateTimeObject(3, rowxCompanies("CompanyDate"))
        insertstmt.SetParameter(4, rowxCompanies("CompanyIsActive"))
        insertstmt.SetParameter(5, rowxCompanies("CompanyNote"))
        insertstmt.SetParameter(6, rowxCompanies("CompanyWebsite"))
        insertstmt.SetParameter(7, rowxCompanies("CompanyTypeID"))

        Dim maxidReader As IDataReader


        maxidReader = insertstmt.FetchData()

        If Not insertstmt.ForeignKeyError AndAlso Not insertstmt.DupKey Then
            ' SCOPE_IDENTITY() returns a numeric value, so it is read as Decimal and converted. For
            ' inserts, rowxCompanies is the row in the caller's dataset, so the caller sees the new
            ' key after Update.
            rowxCompanies.CompanyID = Convert.ToInt64(maxidReader.GetDecimal(0))
            maxidReader.Close()
        Else
            maxidReader.Close()
        End If


        ' CheckIntegrityErrorsXcompanies always throws, so an insert with a foreign key failure
        ' never reaches the Updated event.
        If insertstmt.ForeignKeyError Then
            CheckIntegrityErrorsXcompanies()
        End If

        If insertstmt.DupKey Then
            Throw New ConstraintException(String.Format(CultureInfo.InvariantCulture, "Duplicate key in {0}", resourceManagerTables.GetString("xCompanies")))
        End If

        OnxCompaniesUpdated(New xCompaniesEventArgs(rowxCompanies, StatementType.Insert))

        EndLevelXcompanies()

    End Sub

    Private Sub UpdateXcompanies()

        Dim updatestmt As ReadWriteCommand


        CheckOptimisticConcurrencyXcompanies()

        AfterConfirmXcompanies()

        updatestmt = connDefault.GetCommand("UPDATE [xCompanies] " & "SET [CompanyName]=@CompanyName, [CompanyCode]=@CompanyCode, [CompanyABN]=@CompanyABN, [CompanyDate]=@CompanyDate, [CompanyIsActive]=@CompanyIsActive, [CompanyNote]=@CompanyNote, [CompanyWebsite]=@CompanyWebsite, [CompanyTypeID]=@CompanyTypeID " & " WHERE [CompanyID] = @CompanyID", False)
        If updatestmt.IDbCommand.Parameters.Count = 0 Then
            updatestmt.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@CompanyName", System.Data.DbType.String, 50))
            updatestmt.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@CompanyCode", System.Data.DbType.String, 50))
            updatestmt.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@CompanyABN", System.Data.DbType.String, 50))
            updatestmt.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@CompanyDate", System.Data.DbType.DateTime))
            updatestmt.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@CompanyIsActive", System.Data.DbType.Boolean))
            updatestmt.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@CompanyNote", System.Data.DbType.String, 250))
            updatestmt.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@CompanyWebsite", System.Data.DbType.String, 50))
            updatestmt.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@CompanyTypeID", System.Data.DbType.Int64))
            ' The key is added last to match the WHERE clause.
            updatestmt.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@CompanyID", System.Data.DbType.Int64))
        End If
        updatestmt.ErrorMask = updatestmt.ErrorMask Or ErrorMask.FkReferenced

        updatestmt.SetParameter(0, rowxCompanies("CompanyName"))
        updatestmt.SetParameter(1, rowxCompanies("CompanyCode"))
        updatestmt.SetParameter(2, rowxCompanies("CompanyABN"))
        updatestmt.SetParameterDateTimeObject(3, rowxCompanies("CompanyDate"))
        updatestmt.SetParameter(4, rowxCompanies("CompanyIsActive"))
        updatestmt.SetParameter(5, rowxCompanies("CompanyNote"))
        updatestmt.SetParameter(6, rowxCompanies("CompanyWebsite"))
        updatestmt.SetParameter(7, rowxCompanies("CompanyTypeID"))
        updatestmt.SetParameter(8, rowxCompanies("CompanyID"))
        updatestmt.ExecuteStmt()


        If updatestmt.ForeignKeyError Then
            CheckIntegrityErrorsXcompanies()
        End If

        ' Raised only after the UPDATE and any foreign key checks have passed.
        OnxCompaniesUpdated(New xCompaniesEventArgs(rowxCompanies, StatementType.Update))

        EndLevelXcompanies()

    End Sub

    Private Sub Delete()


        ' Delete mode makes the concurrency check run, since it skips only Insert, and lets Updating
        ' handlers see StatementType.Delete.
        Gx_mode = StatementType.Delete
        CheckOptimisticConcurrencyXcompanies()

        AfterConfirmXcompanies()

        Dim delstmt As ReadWriteCommand


        delstmt = connDefault.GetCommand("DELETE FROM [xCompanies]  WHERE [CompanyID] = @CompanyID", False)
        If delstmt.IDbCommand.Parameters.Count = 0 Then
            delstmt.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@CompanyID", System.Data.DbType.Int64))
        End If
        delstmt.ErrorMask = delstmt.ErrorMask Or ErrorMask.FkReferenced
        delstmt.SetParameter(0, rowxCompanies("CompanyID"))
        delstmt.ExecuteStmt()


        If delstmt.ForeignKeyError Then
            CheckDeleteErrorsXcompanies()
        End If

        ' For deletes, handlers receive the clone holding the original values.
        OnxCompaniesUpdated(New xCompaniesEventArgs(rowxCompanies, StatementType.Delete))
        ' This marks the clone from ReadRowXcompanies, not the row in the caller's dataset.
        rowxCompanies.Delete()


        sMode104 = Gx_mode
        Gx_mode = StatementType.Delete
        EndLevelXcompanies()

        Gx_mode = sMode104


    End Sub

    ''' <summary>
    ''' Runs only after the DELETE reported a foreign key error. It checks the dependent tables in a
    ''' fixed order and throws the exception for the first one that still holds a row with this
    ''' CompanyID. TOP 1 is used because only existence matters. When none has such a row, the
    ''' method returns without throwing.
    ''' </summary>
    Private Sub CheckDeleteErrorsXcompanies()

        Dim cmxCompaniesSelect6 As ReadWriteCommand
        Dim xCompaniesSelect6 As IDataReader

        Dim cmxCompaniesSelect7 As ReadWriteCommand
        Dim xCompaniesSelect7 As IDataReader

        Dim cmxCompaniesSelect8 As ReadWriteCommand
        Dim xCompaniesSelect8 As IDataReader


        cmxCompaniesSelect6 = connDefault.GetCommand("SELECT TOP 1 [AssetTypeID] " & "FROM [eaAssetType] WITH (NOLOCK) " & "WHERE [CompanyID] = @CompanyID ", False)
        If cmxCompaniesSelect6.IDbCommand.Parameters.Count = 0 Then
            cmxCompaniesSelect6.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@CompanyID", System.Data.DbType.Int64))
        End If
        cmxCompaniesSelect6.SetParameter(0, rowxCompanies("CompanyID"))

        xCompaniesSelect6 = cmxCompaniesSelect6.FetchData()

        If cmxCompaniesSelect6.HasMoreRows Then
            xCompaniesSelect6.Close()
            Throw New eaAssetTypeInvalidDeleteException(String.Format(resourceManager.GetString("del"), "eaAssetType"))
        End If

        xCompaniesSelect6.Close()


        cmxCompaniesSelect7 = connDefault.GetCommand("SELECT TOP 1 [AddressID] " & "FROM [xAddresses] WITH (NOLOCK) " & "WHERE [CompanyID] = @CompanyID ", False)
        If cmxCompaniesSelect7.IDbCommand.Parameters.Count = 0 Then
            cmxCompaniesSelect7.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@CompanyID", System.Data.DbType.Int64))
        End If
        cmxCompaniesSelect7.SetParameter(0, rowxCompanies("CompanyID"))

        xCompaniesSelect7 = cmxCompaniesSelect7.FetchData()

        If cmxCompaniesSelect7.HasMoreRows Then
            xCompaniesSelect7.Close()
            Throw New xAddressesInvalidDeleteException(String.Format(resourceManager.GetString("del"), "xAddresses"))
        End If

        xCompaniesSelect7.Close()


        cmxCompaniesSelect8 = connDefault.GetCommand("SELECT TOP 1 [ContactID] " & "FROM [xContacts] WITH (NOLOCK) " & "WHERE [CompanyID] = @CompanyID ", False)
        If cmxCompaniesSelect8.IDbCommand.Parameters.Count = 0 Then
            cmxCompaniesSelect8.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@CompanyID", System.Data.DbType.Int64))
        End If
        cmxCompaniesSelect8.SetParameter(0, rowxCompanies("CompanyID"))

        xCompaniesSelect8 = cmxCompaniesSelect8.FetchData()

        If cmxCompaniesSelect8.HasMoreRows Then
            xCompaniesSelect8.Close()
            Throw New xContactsInvalidDeleteException(String.Format(resourceManager.GetString("del"), "xContacts"))
        End If

        xCompaniesSelect8.Close()


    End Sub

    Private Sub EndLevelXcompanies()
        ' Resets IsModified after each row is written.
        IsModified = 0
    End Sub

    Private Sub ScanByCompanyID(ByVal startRow As Integer, ByVal maxRows As Integer)


        m_WhereString = " WHERE TM1.[CompanyID] = @CompanyID"

        ' Paging rule shared by every Scan method. A negative maxRows reads all matching rows. With
        ' startRow 0, TOP maxRows is used. Otherwise ROW_NUMBER, which counts from 1, selects the
        ' window, so startRow is a 0-based offset: startRow 20 and maxRows 10 give rows 21 to 30.
        ' All three forms order by the key, so pages stay stable for a given set of rows.
        If Not maxRows < 0 Then
            If startRow = 0 Then
                scmdbuf = "SELECT TOP " & maxRows.ToString & "  " & m_SelectString104 & "  FROM [xCompanies] TM1 WITH (NOLOCK)" & m_WhereString & " ORDER BY TM1.[CompanyID]"
            Else
                scmdbuf = " SELECT * FROM ( SELECT  " & m_SelectString104 & ", ROW_NUMBER() OVER  (  ORDER BY TM1.[CompanyID] ) AS DK_PAGENUM " & "  FROM [xCompanies] TM1 WITH (NOLOCK) " & m_WhereString & " ) AS DK_PAGE WHERE DK_PAGENUM BETWEEN " & (startRow + 1).ToString() & " AND " & (startRow + maxRows).ToString()
            End If

        Else
            scmdbuf = "SELECT " & m_SelectString104 & " FROM [xCompanies] TM1 WITH (NOLOCK)" & m_WhereString & " ORDER BY TM1.[CompanyID] "
        End If

        cmxCompaniesSelect3 = connDefault.GetCommand(scmdbuf, False)
        If cmxCompaniesSelect3.IDbCommand.Parameters.Count = 0 Then
            cmxCompaniesSelect3.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@CompanyID", System.Data.DbType.Int64))
        End If
        cmxCompaniesSelect3.SetParameter(0, rowxCompanies("CompanyID"))

        xCompaniesSelect3 = cmxCompaniesSelect3.FetchData()


        RcdFound104 = 0

        ScanLoadXcompanies()

        LoadDataXcompanies(maxRows)

    End Sub

    Private Sub ScanByCompanyTypeID(ByVal startRow As Integer, ByVal maxRows As Integer)


        m_WhereString = " WHERE TM1.[CompanyTypeID] = @CompanyTypeID"

        If Not maxRows < 0 Then
            If startRow = 0 Then
                scmdbuf = "SELECT TOP " & maxRows.ToString & "  " & m_SelectString104 & "  FROM [xCompanies] TM1 WITH (NOLOCK)" & m_WhereString & " ORDER BY TM1.[CompanyID]"
            Else
                scmdbuf = " SELECT * FROM ( SELECT  " & m_SelectString104 & ", ROW_NUMBER() OVER  (  ORDER BY TM1.[CompanyID] ) AS DK_PAGENUM " & "  FROM [xCompanies] TM1 WITH (NOLOCK) " & m_WhereString & " ) AS DK_PAGE WHERE DK_PAGENUM BETWEEN " & (startRow + 1).ToString() & " AND " & (startRow + maxRows).ToString()
            End If

        Else
            scmdbuf = "SELECT " & m_SelectString104 & " FROM [xCompanies] TM1 WITH (NOLOCK)" & m_WhereString & " ORDER BY TM1.[CompanyID] "
        End If

        cmxCompaniesSelect3 = connDefault.GetCommand(scmdbuf, False)
        If cmxCompaniesSelect3.IDbCommand.Parameters.Count = 0 Then
            cmxCompaniesSelect3.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@CompanyTypeID", System.Data.DbType.Int64))
        End If
        cmxCompaniesSelect3.SetParameter(0, rowxCompanies("CompanyTypeID"))

        xCompaniesSelect3 = cmxCompaniesSelect3.FetchData()


        RcdFound104 = 0

        ScanLoadXcompanies()

        LoadDataXcompanies(maxRows)

    End Sub

    Private Sub ScanStartXcompanies(ByVal startRow As Integer, ByVal maxRows As Integer)


        m_WhereString = ""

        ' Same paging rule as ScanByCompanyID. With no WHERE clause, every row is a candidate.
        If Not maxRows < 0 Then
            If startRow = 0 Then
                scmdbuf = "SELECT TOP " & maxRows.ToString & "  " & m_SelectString104 & "  FROM [xCompanies] TM1 WITH (NOLOCK)" & m_WhereString & " ORDER BY TM1.[CompanyID]"
            Else
                scmdbuf = " SELECT * FROM ( SELECT  " & m_SelectString104 & ", ROW_NUMBER() OVER  (  ORDER BY TM1.[CompanyID] ) AS DK_PAGENUM " & "  FROM [xCompanies] TM1 WITH (NOLOCK) " & m_WhereString & " ) AS DK_PAGE WHERE DK_PAGENUM BETWEEN " & (startRow + 1).ToString() & " AND " & (startRow + maxRows).ToString()
            End If

        Else
            scmdbuf = "SELECT " & m_SelectString104 & " FROM [xCompanies] TM1 WITH (NOLOCK)" & m_WhereString & " ORDER BY TM1.[CompanyID] "
        End If

        cmxCompaniesSelect3 = connDefault.GetCommand(scmdbuf, False)

        xCompaniesSelect3 = cmxCompaniesSelect3.FetchData()


        RcdFound104 = 0

        ScanLoadXcompanies()

        LoadDataXcompanies(maxRows)

    End Sub

    Private Sub ScanNextXcompanies()

        ' HasMoreRows follows Read, so ScanLoadXcompanies sees the end of the reader.
        cmxCompaniesSelect3.HasMoreRows = xCompaniesSelect3.Read()


        RcdFound104 = 0

        ScanLoadXcompanies()

    End Sub

    Private Sub ScanLoadXcompanies()
        ' Rows are loaded in Select mode. Update sets the mode again per row through
        ' ReadRowXcompanies.
        Gx_mode = StatementType.Select
        If cmxCompaniesSelect3.HasMoreRows Then
            RcdFound104 = 1

            ' The reader indexes follow m_SelectString104.
            rowxCompanies("CompanyID") = dsDefault.Db.GetInt64(xCompaniesSelect3, 0)
            rowxCompanies("CompanyName") = dsDefault.Db.GetString(xCompaniesSelect3, 1)
            rowxCompanies("CompanyCode") = dsDefault.Db.GetString(xCompaniesSelect3, 2)
            rowxCompanies("CompanyABN") = dsDefault.Db.GetString(xCompaniesSelect3, 3)
            rowxCompanies("CompanyDate") = dsDefault.Db.GetDateTime(xCompaniesSelect3, 4)
            rowxCompanies("CompanyIsActive") = dsDefault.Db.GetBoolean(xCompaniesSelect3, 5)
            rowxCompanies("CompanyNote") = dsDefault.Db.GetString(xCompaniesSelect3, 6)
            rowxCompanies("CompanyWebsite") = dsDefault.Db.GetString(xCompaniesSelect3, 7)
            rowxCompanies("CompanyTypeID") = dsDefault.Db.GetInt64(xCompaniesSelect3, 8)
        End If

    End Sub

    Private Sub ScanEndXcompanies()

        xCompaniesSelect3.Close()

    End Sub

    ''' <summary>
    ''' Raised after the concurrency check and before the SQL runs. A handler that throws stops the
    ''' write, and Update rolls back the batch.
    ''' </summary>
    Private Sub AfterConfirmXcompanies()
        OnxCompaniesUpdating(New xCompaniesEventArgs(rowxCompanies, Gx_mode))
    End Sub

#End Region

#End Region

#End Region

    Private Sub CreateNewRowXcompanies()


        rowxCompanies = xCompaniesSet.xCompanies.NewxCompaniesRow()

    End Sub

    Private Sub LoadChildXcompanies(ByVal startRow As Integer, ByVal maxRows As Integer)

        CreateNewRowXcompanies()

        'disable dataset constraints
        Dim enforce As Boolean = xCompaniesSet.EnforceConstraints

        'load data
        xCompaniesSet.xCompanies.BeginLoadData()
        ' BeginLoadData suspends notifications, index upkeep and constraints while rows are added.
        ' EndLoadData checks them again and can throw ConstraintException. EnforceConstraints is put
        ' back to its value from before the load.
        ScanStartXcompanies(startRow, maxRows)
        xCompaniesSet.xCompanies.EndLoadData()

        'restore constraints
        xCompaniesSet.EnforceConstraints = enforce

    End Sub

    Private Sub LoadDataXcompanies(ByVal maxRows As Integer)


        'check if result set is empty
        Dim resultSetEmpty As Integer
        resultSetEmpty = 0

        If Not RcdFound104 = 0 Then
            ' The Scan method already loaded the first record into this row. Loading it again reads
            ' the same reader position into the same row.
            ScanLoadXcompanies()
            ' The loop stops at the end of the reader or once the count reaches maxRows. With
            ' maxRows -1 the count never equals it, so every row is read.
            Do While ((Not (RcdFound104 = 0)) AndAlso Not (resultSetEmpty = maxRows))
                resultSetEmpty = resultSetEmpty + 1
                ' The filled row is added, and then a fresh unattached row takes the next record.
                LoadRowXcompanies()

                CreateNewRowXcompanies()
                ScanNextXcompanies()
            Loop
        End If


        'try to restore current row

        If resultSetEmpty > 0 Then
            ' RcdFound104 ends at 1 when at least one row was added and at 0 otherwise.
            ' FillByCompanyID returns its result from this value.
            RcdFound104 = 1
        End If

        ScanEndXcompanies()

        If xCompaniesSet.xCompanies.Count > 0 Then
            rowxCompanies = xCompaniesSet.xCompanies(xCompaniesSet.xCompanies.Count - 1)
        End If

    End Sub

    Private Sub LoadByCompanyID(ByVal startRow As Integer, ByVal maxRows As Integer)

        'disable dataset constraints
        Dim enforce As Boolean = xCompaniesSet.EnforceConstraints

        'load data
        xCompaniesSet.xCompanies.BeginLoadData()
        ScanByCompanyID(startRow, maxRows)
        xCompaniesSet.xCompanies.EndLoadData()

        'restore constraints
        xCompaniesSet.EnforceConstraints = enforce


        'try to restore current row
        If xCompaniesSet.xCompanies.Count > 0 Then
            rowxCompanies = xCompaniesSet.xCompanies(xCompaniesSet.xCompanies.Count - 1)
        End If

    End Sub

    Private Sub LoadByCompanyTypeID(ByVal startRow As Integer, ByVal maxRows As Integer)

        'disable dataset constraints
        Dim enforce As Boolean = xCompaniesSet.EnforceConstraints

        'load data
        xCompaniesSet.xCompanies.BeginLoadData()
        ScanByCompanyTypeID(startRow, maxRows)
        xCompaniesSet.xCompanies.EndLoadData()

        'restore constraints
        xCompaniesSet.EnforceConstraints = enforce


        'try to restore current row
        If xCompaniesSet.xCompanies.Count > 0 Then
            rowxCompanies = xCompaniesSet.xCompanies(xCompaniesSet.xCompanies.Count - 1)
        End If

    End Sub

    Private Sub AddRowXcompanies()

        xCompaniesSet.xCompanies.AddxCompaniesRow(rowxCompanies)

    End Sub

#Region "Events"

    'Delegates for the update event
    Public Delegate Sub xCompaniesUpdateEventHandler(ByVal sender As Object, ByVal e As xCompaniesEventArgs)

    ''' <summary>
    ''' An event on the xCompanies table
    ''' </summary>
    Public Event xCompaniesUpdated As xCompaniesUpdateEventHandler

    ''' <summary>
    ''' Raised only when at least one handler is attached.
    ''' </summary>
    Private Sub OnxCompaniesUpdated(ByVal e As xCompaniesEventArgs)

        If Not xCompaniesUpdatedEvent Is Nothing Then
            RaiseEvent xCompaniesUpdated(Me, e)
        End If

    End Sub

    ''' <summary>
    ''' An event on the xCompanies table
    ''' </summary>
    Public Event xCompaniesUpdating As xCompaniesUpdateEventHandler

    Private Sub OnxCompaniesUpdating(ByVal e As xCompaniesEventArgs)
        If Not xCompaniesUpdatingEvent Is Nothing Then
            RaiseEvent xCompaniesUpdating(Me, e)
        End If

    End Sub


#End Region

    Protected Sub Cleanup()
        ' Disposes the DataStore made by InitializeMembers. Every public Fill, count and Update
        ' pairs the two.
        dsDefault.Dispose()
    End Sub

    Private Sub Initialize()
        resourceManager = Deklarit.Utils.ResourceManager.Instance
        resourceManagerTables = New System.Resources.ResourceManager("Tables", System.Reflection.Assembly.GetExecutingAssembly())
        RcdFound104 = 0
        scmdbuf = ""
        recordCount = 0
        _Gxremove = False
        ' Fresh objects serve as placeholders. ReadRowXcompanies overwrites them before any
        ' comparison runs.
        m__CompanyNameOriginal = New Object()
        m__CompanyCodeOriginal = New Object()
        m__CompanyABNOriginal = New Object()
        m__CompanyDateOriginal = New Object()
        m__CompanyIsActiveOriginal = New Object()
        m__CompanyNoteOriginal = New Object()
        m__CompanyWebsiteOriginal = New Object()
        m__CompanyTypeIDOriginal = New Object()
        IsModified = 0
        m_WhereString = ""
        ' An explicitly set Transaction is kept. Otherwise the transaction stored in the calling
        ' thread's named data slot is used, so the adapter joins one opened on the same thread. Once
        ' picked up, it stays set for later calls on this instance.
        If Transaction Is Nothing Then
            Transaction = CType(System.Threading.Thread.GetData(System.Threading.Thread.GetNamedDataSlot(DeklaritTransaction.TransactionSlotName)), System.Data.IDbTransaction)
        End If
    End Sub

    ''' <summary>
    ''' Event data for xCompaniesUpdating and xCompaniesUpdated: the row being written and the
    ''' statement type. For deletes the row is the clone of the original values.
    ''' </summary>
    Public Class xCompaniesEventArgs
        Inherits System.EventArgs

        Private m_statementType As System.Data.StatementType

        Private m_dataRow As xCompaniesDataSet.xCompaniesRow

        Public Sub New(ByVal row As xCompaniesDataSet.xCompaniesRow, ByVal statementType As System.Data.StatementType)
            MyBase.New()
            m_dataRow = row
            m_statementType = statementType
        End Sub

        Public ReadOnly Property StatementType() As System.Data.StatementType
            Get
                Return m_statementType
            End Get
        End Property

        Public Property Row() As xCompaniesDataSet.xCompaniesRow
            Get
                Return m_dataRow
            End Get
            Set(ByVal Value As xCompaniesDataSet.xCompaniesRow)
                m_dataRow = Value
            End Set
        End Property

    End Class

    <Serializable()> _
    Public Class xCompaniesNotFoundException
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

        Protected Sub New(ByVal info As SerializationInfo, ByVal context As StreamingContext)
            MyBase.New(info, context)
        End Sub

#End Region
    End Class

    <Serializable()> _
    Public Class xCompanyTypesForeignKeyNotFoundException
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

    <Serializable()> _
    Public Class xCompaniesDataLockedException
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

    <Serializable()> _
    Public Class xCompaniesDataChangedException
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

    <Serializable()> _
    Public Class eaAssetTypeInvalidDeleteException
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

    <Serializable()> _
    Public Class xAddressesInvalidDeleteException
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

    <Serializable()> _
    Public Class xContactsInvalidDeleteException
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
