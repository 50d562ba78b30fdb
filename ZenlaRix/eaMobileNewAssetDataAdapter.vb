' Reads and writes rows of the eaMobileNewAsset SQL Server table through a typed dataset, acting
' as an ADO.NET IDataAdapter. Each public fill, count or update call first runs InitializeMembers
' to reset shared fields and build a fresh DataStore. It then takes a connection that joins the
' transaction given in Transaction or found in the thread slot, and ends with Cleanup disposing
' the store. Reads go from Fill, FillPage or FillByMobileNewAssetID to LoadChild or LoadBy, then
' to a Scan routine that builds the SELECT, then to LoadDataEamobilenewasset, which copies each
' reader record into the shared current row and adds it. Update walks every changed row inside one
' transaction and checks the stored row against its original values under an update lock. It then
' inserts, updates or deletes that row, raising Updating before and Updated after each statement.
Imports System.Globalization
Imports System.Text
Imports System.Resources
Imports System.Runtime.Serialization
Imports Deklarit.Utils.StringUtil
Imports Deklarit.Utils
Imports Deklarit.Data

''' <summary>
''' Keeps mutable per-call state in fields (current row, mode, readers, found flag, originals), so
''' overlapping calls on one instance would share and overwrite that state.
''' </summary>
Public Class eaMobileNewAssetDataAdapter
    Implements System.Data.IDataAdapter
    Implements IeaMobileNewAssetDataAdapter
#Region " Member Variables "

    ''' <summary>
    ''' Dataset that the current call reads into or writes from; each fill and update replaces it
    ''' with the caller's dataset.
    ''' </summary>
    Private eaMobileNewAssetSet As eaMobileNewAssetDataSet
    ''' <summary>
    ''' Handed to GetReadWriteConnection whenever a connection is taken; when Nothing, Initialize
    ''' tries to take one from the thread's named data slot.
    ''' </summary>
    Private daCurrentTransaction As System.Data.IDbTransaction
    ''' <summary>
    ''' Row being worked on: a detached row that scans fill before it is added, or, during Update,
    ''' the changed row or the clone of a deleted row's original values.
    ''' </summary>
    Private roweaMobileNewAsset As eaMobileNewAssetDataSet.eaMobileNewAssetRow
    ''' <summary>
    ''' Built lazily by GetFillParameters; when present, Fill(dataSet) reads the id from its first
    ''' element instead of loading all rows.
    ''' </summary>
    Private fillDataParameters As System.Data.Common.DbParameter()
    ''' <summary>
    ''' Column list aliased TM1, shared by both scan queries; its order fixes ordinals 0 to 7 read
    ''' in ScanLoadEamobilenewasset, so a column added here must be read at the matching ordinal
    ''' there.
    ''' </summary>
    Private ReadOnly m_SelectString57 As String = "TM1.[MobileNewAssetID], TM1.[NewAssetNo], TM1.[NewAssetTypeCode], TM1.[NewAssetSiteBarcode], TM1.[NewAssetLocationCode], TM1.[NewAssetDescription], TM1.[NewAssetSerialNo], TM1.[NewAssetDepartmentCode]"

#End Region

    ''' <summary>
    ''' Event data for eaMobileNewAssetUpdating and eaMobileNewAssetUpdated: the row being written
    ''' and whether it is an insert, update or delete.
    ''' </summary>
    Public Class eaMobileNewAssetEventArgs
        Inherits System.EventArgs
        Private m_statementType As StatementType
        Private m_dataRow As eaMobileNewAssetDataSet.eaMobileNewAssetRow

#Region "Constructors"

        Public Sub New(ByVal row As eaMobileNewAssetDataSet.eaMobileNewAssetRow, ByVal statementType As StatementType)
            m_dataRow = row
            m_statementType = statementType
        End Sub

#End Region
#Region "Properties"

        ''' <summary>
        ''' Get the StatementType enumeration used on the row affected.
        ''' </summary>
        ''' <returns>The StatementType enumeration for the row affected</returns>
        Public ReadOnly Property StatementType() As StatementType
            Get
                Return m_statementType
            End Get
        End Property

        ''' <summary>
        ''' The row affected.
        ''' </summary>
        ''' <remarks>The row will be an eaMobileNewAssetRow</remarks>
        Public Property Row() As eaMobileNewAssetDataSet.eaMobileNewAssetRow
            Get
                ' Row is settable, so a handler may swap the reference held here, but the adapter
                ' never reads the args back after raising the event.
                Return m_dataRow
            End Get
            Set(ByVal Value As eaMobileNewAssetDataSet.eaMobileNewAssetRow)
                m_dataRow = Value
            End Set
        End Property
#End Region
    End Class

#Region "Exceptions"

    ''' <summary>
    ''' Thrown by Fill(dataSet, id) when no row has the requested MobileNewAssetID; the protected
    ''' constructor lets the serializable exception be rebuilt on deserialization.
    ''' </summary>
    <Serializable()> Public Class eaMobileNewAssetNotFoundException
        Inherits Deklarit.DataNotFoundException
        Public Sub New()
        End Sub

        Public Sub New(ByVal message As String)
            MyBase.new(message)
        End Sub

        Public Sub New(ByVal message As String, ByVal inner As System.Exception)
            MyBase.new(message, inner)
        End Sub

        Protected Sub New(ByVal info As SerializationInfo, ByVal context As StreamingContext)
            MyBase.New(info, context)
        End Sub
    End Class

    ''' <summary>
    ''' Thrown during Update when the locking read of a row reports it as locked.
    ''' </summary>
    <Serializable()> Public Class eaMobileNewAssetDataLockedException
        Inherits Deklarit.DataLockedException
        Public Sub New()
        End Sub

        Public Sub New(ByVal message As String)
            MyBase.new(message)
        End Sub

        Public Sub New(ByVal message As String, ByVal inner As System.Exception)
            MyBase.New(message, inner)
        End Sub

        Protected Sub New(ByVal info As SerializationInfo, ByVal context As StreamingContext)
            MyBase.New(info, context)
        End Sub
    End Class

    ''' <summary>
    ''' Thrown during Update when the stored row is gone or differs from the original values held in
    ''' the dataset.
    ''' </summary>
    <Serializable()> Public Class eaMobileNewAssetDataChangedException
        Inherits Deklarit.DataChangedException
        Public Sub New()
        End Sub

        Public Sub New(ByVal message As String)
            MyBase.new(message)
        End Sub

        Public Sub New(ByVal message As String, ByVal inner As System.Exception)
            MyBase.New(message, inner)
        End Sub

        Protected Sub New(ByVal info As SerializationInfo, ByVal context As StreamingContext)
            MyBase.New(info, context)
        End Sub
    End Class

#End Region 'Exceptions

    ''' <summary>
    ''' Run at the start of each database call: resets fields through Initialize and creates a new
    ''' DataStore for SQL Server with the configured connection string, which Cleanup later
    ''' disposes.
    ''' </summary>
    Private Sub InitializeMembers()
        ' This empty dataset is only a starting value; each caller then replaces it with its own
        ' dataset.
        eaMobileNewAssetSet = New eaMobileNewAssetDataSet
        Initialize()
        dsDefault = New Deklarit.Data.DataStore(New SqlServer2005Handler(), _
            "System.Data.SqlClient", Configuration.ConnectionString, DeklaritTransaction.TransactionSlotName)
    End Sub

    ''' <summary>
    ''' Set this before a fill or update to run it inside an outside transaction; it is read each
    ''' time a connection is obtained.
    ''' </summary>
    Public Property Transaction() As System.Data.IDbTransaction
        Get
            Return daCurrentTransaction
        End Get
        Set(ByVal Value As System.Data.IDbTransaction)
            daCurrentTransaction = Value
        End Set
    End Property

#Region "ADO.NET Data Adapter Members"

    ''' <summary>
    ''' Mapping is never applied: the getter always reports Passthrough and the setter discards its
    ''' value.
    ''' </summary>
    Property MissingMappingAction() As System.Data.MissingMappingAction Implements System.Data.IDataAdapter.MissingMappingAction
        Get
            Return System.Data.MissingMappingAction.Passthrough
        End Get
        Set(ByVal Value As System.Data.MissingMappingAction)
            ' Do nothing.
        End Set
    End Property

    ''' <summary>
    ''' Always Ignore; the typed dataset already carries the schema, and setting the property has no
    ''' effect.
    ''' </summary>
    Property MissingSchemaAction() As System.Data.MissingSchemaAction Implements System.Data.IDataAdapter.MissingSchemaAction
        Get
            Return System.Data.MissingSchemaAction.Ignore
        End Get
        Set(ByVal Value As System.Data.MissingSchemaAction)
            ' Do nothing
        End Set
    End Property

    ''' <summary>
    ''' Each access returns a new empty collection, so mappings added to it are not kept and Fill
    ''' never consults them.
    ''' </summary>
    ReadOnly Property TableMappings() As System.Data.ITableMappingCollection Implements System.Data.IDataAdapter.TableMappings
        Get
            Return New System.Data.Common.DataTableMappingCollection()
        End Get
    End Property

    ''' <summary>
    ''' Returns the tables already in the dataset without querying the database, and schemaType is
    ''' not used. For a dataset with two tables the array has length 2, because the upper bound is
    ''' Count - 1.
    ''' </summary>
    Public Overridable Function FillSchema(ByVal dataSet As System.Data.DataSet, _
        ByVal schemaType As System.Data.SchemaType) As System.Data.DataTable() Implements System.Data.IDataAdapter.FillSchema
        Dim dta(dataSet.Tables.Count - 1) As DataTable
        dataSet.Tables.CopyTo(dta, 0)

        Return dta
    End Function

    ''' <summary>
    ''' These overloads read the MobileNewAssetID column and cast it to Long, so the column must
    ''' exist and hold a non-null integer.
    ''' </summary>
    Overridable Function Fill(ByVal dataSet As eaMobileNewAssetDataSet, ByVal dataRecord As System.Data.IDataRecord) As Integer
        Return Fill(dataSet, CType(dataRecord("MobileNewAssetID"), Long))
    End Function

    Overridable Function Fill(ByVal dataSet As eaMobileNewAssetDataSet, ByVal dataRecord As System.Data.DataRow) As Integer
        Return Fill(dataSet, CType(dataRecord("MobileNewAssetID"), Long))
    End Function

    ''' <summary>
    ''' Loads the single row with this id; returns 0 when it is found and throws
    ''' eaMobileNewAssetNotFoundException otherwise, with a message built from resource strings.
    ''' </summary>
    Public Overridable Function Fill(ByVal dataSet As eaMobileNewAssetDataSet, _
                                      ByVal mobileNewAssetID As Long) As Integer Implements IeaMobileNewAssetDataAdapter.Fill
        Dim success As Boolean = FillByMobileNewAssetID(dataSet, mobileNewAssetID)
        If (Not success) Then
            Throw New eaMobileNewAssetNotFoundException( _
                System.String.Format(Globalization.CultureInfo.InvariantCulture, resourceManager.GetString("inex"), _
                    resourceManagerTables.GetString("eaMobileNewAsset")))
        Else
            Return 0
        End If
    End Function

    ''' <summary>
    ''' Two paths. After GetFillParameters has been called, the first parameter's Value is parsed as
    ''' Long and that one row is loaded, throwing if it is absent. Otherwise every row of the table
    ''' is loaded with no row limit.
    ''' </summary>
    Public Overridable Function Fill(ByVal dataSet As eaMobileNewAssetDataSet) As Integer Implements IeaMobileNewAssetDataAdapter.Fill
        If (Not fillDataParameters Is Nothing) Then
            Fill(dataSet, Long.Parse(fillDataParameters(0).Value.ToString()))
        Else
            Try
                InitializeMembers()
                ' The connection comes from the store just built, enlisted in daCurrentTransaction
                ' when one is set.
                connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)

                eaMobileNewAssetSet = dataSet

                ' startRow 0 with maxRows -1 selects the unpaged query, and the load loop's count
                ' never equals -1, so every row is read.
                LoadChildEamobilenewasset(0, -1)

                ' Loaded rows become Unchanged, so a later Update does not treat them as inserts.
                dataSet.AcceptChanges()
            Finally
                Cleanup()
            End Try
        End If

        Return 0
    End Function

    ''' <summary>
    ''' Seeds a detached row with the id so ScanByMobileNewAssetID can read its parameter from
    ''' roweaMobileNewAsset. The scan then overwrites that same row from the reader and adds it to
    ''' the table. Returns True when at least one row was loaded.
    ''' </summary>
    Public Overridable Function FillByMobileNewAssetID(ByVal dataSet As eaMobileNewAssetDataSet, ByVal mobileNewAssetID As Long) As Boolean Implements IeaMobileNewAssetDataAdapter.FillByMobileNewAssetID
        InitializeMembers()
        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)

        eaMobileNewAssetSet = dataSet
        ' This row joins the table only if the scan finds a match; with no match it stays detached
        ' and the table is unchanged.
        roweaMobileNewAsset = eaMobileNewAssetSet.eaMobileNewAsset.NeweaMobileNewAssetRow()

        roweaMobileNewAsset.MobileNewAssetID = mobileNewAssetID

        Try
            LoadByMobileNewAssetID(0, -1)

            dataSet.AcceptChanges()
        Finally
            Cleanup()
        End Try

        ' LoadDataEamobilenewasset leaves RcdFound57 at 1 only when it loaded a row, so this tells
        ' whether the id exists.
        If RcdFound57 = 0 Then
            Return False
        Else
            Return True
        End If
    End Function

    ''' <summary>
    ''' Generic IDataAdapter entry. A typed dataset is filled directly. Any other dataset receives
    ''' the rows by Merge from a temporary typed dataset, which matches tables by name.
    ''' </summary>
    Public Overridable Function Fill(ByVal dataSet As System.Data.DataSet) As Integer _
        Implements System.Data.IDataAdapter.Fill, IeaMobileNewAssetDataAdapter.Fill
        eaMobileNewAssetSet = TryCast(dataSet, eaMobileNewAssetDataSet)
        If Not (eaMobileNewAssetSet Is Nothing) Then
            Return Fill(eaMobileNewAssetSet)
        End If

        eaMobileNewAssetSet = New eaMobileNewAssetDataSet()
        Fill(eaMobileNewAssetSet)
        dataSet.Merge(eaMobileNewAssetSet)
        Return 0
    End Function

    ''' <summary>
    ''' Page load in MobileNewAssetID order: skips startRow rows and adds at most maxRows. For
    ''' startRow 20 and maxRows 10 the query keeps ROW_NUMBER 21 to 30; a maxRows below 0 returns
    ''' every row and ignores startRow.
    ''' </summary>
    Public Overridable Function FillPage(ByVal dataSet As eaMobileNewAssetDataSet, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer Implements IeaMobileNewAssetDataAdapter.FillPage

        InitializeMembers()
        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)

        eaMobileNewAssetSet = dataSet
        Try

            LoadChildEamobilenewasset(startRow, maxRows)

            dataSet.AcceptChanges()
        Finally
            Cleanup()
        End Try

        Return 0
    End Function

    ''' <summary>
    ''' Counts all rows of the table; the store is disposed in Finally even when the query fails.
    ''' </summary>
    Public Overridable Function GetRecordCount() As Integer Implements IeaMobileNewAssetDataAdapter.GetRecordCount

        Dim result As Integer
        Try
            InitializeMembers()
            result = GetInternalRecordCount()
        Finally
            Cleanup()
        End Try
        Return result
    End Function

    Private Function GetInternalRecordCount() As Integer
        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)

        ' NOLOCK reads without waiting for row locks, so the count can include rows from
        ' transactions that are not yet committed.
        cmeaMobileNewAssetSelect1 = connDefault.GetCommand("SELECT COUNT(*) FROM [eaMobileNewAsset] WITH (NOLOCK) ", False)

        'Execute command and obtain DataReader
        eaMobileNewAssetSelect1 = cmeaMobileNewAssetSelect1.FetchData()

        ' Guards against a DBNull value, giving 0 in that case.
        If (eaMobileNewAssetSelect1.IsDBNull(0)) Then
            recordCount = 0
        Else
            recordCount = eaMobileNewAssetSelect1.GetInt32(0)
        End If

        eaMobileNewAssetSelect1.Close()
        Return recordCount
    End Function



    ''' <summary>
    ''' Created once and cached, so a caller can set the returned parameter's Value and then call
    ''' Fill(dataSet) to load that id.
    ''' </summary>
    Public Overridable Function GetFillParameters() As System.Data.IDataParameter() Implements System.Data.IDataAdapter.GetFillParameters
        If fillDataParameters Is Nothing Then
            ' The SqlClient provider factory supplies a provider-specific parameter, typed Int64
            ' to match the key column.
            Dim factory As Data.Common.DbProviderFactory = Data.Common.DbProviderFactories.GetFactory("System.Data.SqlClient")
            Dim MobileNewAssetIDParameter As System.Data.Common.DbParameter = factory.CreateParameter()

            MobileNewAssetIDParameter.ParameterName = "MobileNewAssetID"
            MobileNewAssetIDParameter.DbType = System.Data.DbType.Int64
            fillDataParameters = New System.Data.Common.DbParameter() {MobileNewAssetIDParameter}
        End If
        Return fillDataParameters
    End Function

    ''' <summary>
    ''' Saves every changed row in one database transaction: Added rows are inserted, Deleted rows
    ''' deleted and Modified rows updated, each after a concurrency check. Any exception rolls back
    ''' all of them and is rethrown, leaving the dataset's row states as they were. On success,
    ''' AcceptChanges marks rows Unchanged and drops deleted ones.
    ''' </summary>
    Public Overridable Function Update(ByVal dataSet As System.Data.DataSet) As Integer Implements System.Data.IDataAdapter.Update, IeaMobileNewAssetDataAdapter.Update
        InitializeMembers()
        ' CType throws InvalidCastException for a dataset of another type, so the
        ' ArgumentException below is reached only when dataSet is Nothing.
        eaMobileNewAssetSet = CType(dataSet, eaMobileNewAssetDataSet)
        If (Not (eaMobileNewAssetSet Is Nothing)) Then
            connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)
            Dim row As eaMobileNewAssetDataSet.eaMobileNewAssetRow
            Try
                ' The transaction spans the whole loop, so the update locks taken by each
                ' concurrency check are held until Commit or Rollback.
                connDefault.BeginTransaction()
                For Each row In eaMobileNewAssetSet.eaMobileNewAsset
                    roweaMobileNewAsset = row
                    ' Unchanged rows are skipped, so only rows with pending changes reach the
                    ' database.
                    If (Deklarit.Data.Helpers.IsRowChanged(roweaMobileNewAsset)) Then
                        ' Must run before the branch: it sets Gx_mode and _Gxremove and, for
                        ' deletes, swaps in a clone holding the original values.
                        ReadRowEamobilenewasset()
                        If (roweaMobileNewAsset.RowState = DataRowState.Added) Then
                            InsertEamobilenewasset()
                        Else
                            If _Gxremove Then
                                Delete()
                            Else
                                UpdateEamobilenewasset()
                            End If
                        End If
                    End If

                Next

                connDefault.Commit()
                dataSet.AcceptChanges()
            Catch ex As Exception
                connDefault.Rollback()
                Throw ex
            Finally
                Cleanup()
            End Try
        Else
            Throw New ArgumentException(resourceManager.GetString("nulldset"))
        End If

        Return 0
    End Function

#End Region 'ADO.NET Data Adapter Members

#Region " Data Record Manipulation Methods "

    ''' <summary>
    ''' Adds the filled current row to the table; the loader then creates a fresh row for the next
    ''' record.
    ''' </summary>
    Private Sub LoadRowEamobilenewasset()
        AddRowEamobilenewasset()
    End Sub

    ''' <summary>
    ''' Captures the values the row had when loaded, for CheckOptimisticConcurrencyEamobilenewasset
    ''' to compare with the database. Modified and Deleted rows give their Original version. Added
    ''' rows have none, so their current values are stored, though the check is skipped for inserts.
    ''' </summary>
    Private Sub ReadRowEamobilenewasset()
        Gx_mode = DeKlarit.Utils.Mode.FromRowState(roweaMobileNewAsset.RowState)

        If Not (roweaMobileNewAsset.RowState = DataRowState.Added) Then
            m__NewAssetNoOriginal = roweaMobileNewAsset("NewAssetNo", DataRowVersion.Original)
            m__NewAssetTypeCodeOriginal = roweaMobileNewAsset("NewAssetTypeCode", DataRowVersion.Original)
            m__NewAssetSiteBarcodeOriginal = roweaMobileNewAsset("NewAssetSiteBarcode", DataRowVersion.Original)
            m__NewAssetLocationCodeOriginal = roweaMobileNewAsset("NewAssetLocationCode", DataRowVersion.Original)
            m__NewAssetDescriptionOriginal = roweaMobileNewAsset("NewAssetDescription", DataRowVersion.Original)
            m__NewAssetSerialNoOriginal = roweaMobileNewAsset("NewAssetSerialNo", DataRowVersion.Original)
            m__NewAssetDepartmentCodeOriginal = roweaMobileNewAsset("NewAssetDepartmentCode", DataRowVersion.Original)
        Else
            m__NewAssetNoOriginal = roweaMobileNewAsset("NewAssetNo")
            m__NewAssetTypeCodeOriginal = roweaMobileNewAsset("NewAssetTypeCode")
            m__NewAssetSiteBarcodeOriginal = roweaMobileNewAsset("NewAssetSiteBarcode")
            m__NewAssetLocationCodeOriginal = roweaMobileNewAsset("NewAssetLocationCode")
            m__NewAssetDescriptionOriginal = roweaMobileNewAsset("NewAssetDescription")
            m__NewAssetSerialNoOriginal = roweaMobileNewAsset("NewAssetSerialNo")
            m__NewAssetDepartmentCodeOriginal = roweaMobileNewAsset("NewAssetDepartmentCode")
        End If

        _Gxremove = (roweaMobileNewAsset.RowState = DataRowState.Deleted)

        If (_Gxremove) Then
            ' A deleted row's current values cannot be read, so the row in hand becomes a clone
            ' built from its Original version, and the delete reads MobileNewAssetID from that
            ' clone.
            roweaMobileNewAsset = CType(DataSetUtil.CloneOriginalDataRow(roweaMobileNewAsset), eaMobileNewAssetDataSet.eaMobileNewAssetRow)
        End If
    End Sub

#End Region 'Data Record Manipulation Methods

#Region " Member Commands "

    ''' <summary>
    ''' Reads one row by key into roweaMobileNewAsset and sets RcdFound57 to 1 when found or 0 when
    ''' not.
    ''' </summary>
    Private Sub GetByPrimaryKey()

        Dim cmeaMobileNewAsset As Deklarit.Data.ReadWriteCommand

        cmeaMobileNewAsset = connDefault.GetCommand("SELECT [MobileNewAssetID], [NewAssetNo], [NewAssetTypeCode], [NewAssetSiteBarcode], [NewAssetLocationCode], [NewAssetDescription], [NewAssetSerialNo], [NewAssetDepartmentCode] FROM [eaMobileNewAsset] WITH (NOLOCK) WHERE [MobileNewAssetID] = @MobileNewAssetID ", _
            False)
        ' SetParameter works by position, so the parameter list must exist before index 0 is set;
        ' it is built only when the command has none.
        If (cmeaMobileNewAsset.IDbCommand.Parameters.Count = 0) Then
            cmeaMobileNewAsset.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@MobileNewAssetID", DbType.Int64))
        End If

        cmeaMobileNewAsset.SetParameter(0, roweaMobileNewAsset("MobileNewAssetID"))

        'Execute command and obtain DataReader
        Dim eaMobileNewAsset As IDataReader
        eaMobileNewAsset = cmeaMobileNewAsset.FetchData()



        If cmeaMobileNewAsset.HasMoreRows Then
            RcdFound57 = 1
            roweaMobileNewAsset("MobileNewAssetID") = dsDefault.Db.GetInt64(eaMobileNewAsset, 0)
            roweaMobileNewAsset("NewAssetNo") = dsDefault.Db.GetString(eaMobileNewAsset, 1)
            roweaMobileNewAsset("NewAssetTypeCode") = dsDefault.Db.GetString(eaMobileNewAsset, 2)
            roweaMobileNewAsset("NewAssetSiteBarcode") = dsDefault.Db.GetString(eaMobileNewAsset, 3)
            roweaMobileNewAsset("NewAssetLocationCode") = dsDefault.Db.GetString(eaMobileNewAsset, 4)
            roweaMobileNewAsset("NewAssetDescription") = dsDefault.Db.GetString(eaMobileNewAsset, 5)
            roweaMobileNewAsset("NewAssetSerialNo") = dsDefault.Db.GetString(eaMobileNewAsset, 6)
            roweaMobileNewAsset("NewAssetDepartmentCode") = dsDefault.Db.GetString(eaMobileNewAsset, 7)
            ' Gx_mode is saved, set to Select and restored, so it is unchanged when the method
            ' returns.
            sMode57 = Gx_mode
            Gx_mode = StatementType.Select
            Gx_mode = sMode57
        Else
            RcdFound57 = 0
        End If

        eaMobileNewAsset.Close()
    End Sub

    ''' <summary>
    ''' Skipped for inserts. Otherwise it reads the stored row WITH (UPDLOCK), which holds the row
    ''' until the surrounding transaction ends. It raises DataLockedException if the command reports
    ''' a lock, or DataChangedException if the row is gone or any of the seven data columns differs
    ''' from the originals captured by ReadRowEamobilenewasset.
    ''' </summary>
    Private Sub CheckOptimisticConcurrencyEamobilenewasset()
        If Not (Gx_mode = StatementType.Insert) Then

            Dim cmeaMobileNewAsset As Deklarit.Data.ReadWriteCommand

            cmeaMobileNewAsset = connDefault.GetCommand("SELECT [MobileNewAssetID], [NewAssetNo], [NewAssetTypeCode], [NewAssetSiteBarcode], [NewAssetLocationCode], [NewAssetDescription], [NewAssetSerialNo], [NewAssetDepartmentCode] FROM [eaMobileNewAsset] WITH (UPDLOCK) WHERE [MobileNewAssetID] = @MobileNewAssetID ", _
                False)
            If (cmeaMobileNewAsset.IDbCommand.Parameters.Count = 0) Then
                cmeaMobileNewAsset.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@MobileNewAssetID", DbType.Int64))
            End If


            cmeaMobileNewAsset.SetParameter(0, roweaMobileNewAsset("MobileNewAssetID"))


            'Execute command and obtain DataReader
            Dim eaMobileNewAsset As IDataReader
            eaMobileNewAsset = cmeaMobileNewAsset.FetchData()

            ' The reader is closed on every exit path, including both throws.
            If (cmeaMobileNewAsset.Locked) Then
                eaMobileNewAsset.Close()
                Throw New eaMobileNewAssetDataLockedException( _
                    System.String.Format(Globalization.CultureInfo.InvariantCulture, resourceManager.GetString("lock"), resourceManagerTables.GetString("eaMobileNewAsset")))
            End If

            _Condition = False
            ' OrElse stops at the first true test, so when no row came back the column reads are
            ' never attempted. The comparison is split across two Ifs through _Condition. For
            ' example, if the dataset loaded NewAssetSerialNo "A" and the database now holds "B",
            ' the first If passes and the second finds the mismatch at ordinal 6 and throws.
            If (Not cmeaMobileNewAsset.HasMoreRows) OrElse _
                Not StringUtil.ObjectStringEquals(m__NewAssetNoOriginal, dsDefault.Db.GetString(eaMobileNewAsset, 1)) OrElse _
                Not StringUtil.ObjectStringEquals(m__NewAssetTypeCodeOriginal, dsDefault.Db.GetString(eaMobileNewAsset, 2)) OrElse _
                Not StringUtil.ObjectStringEquals(m__NewAssetSiteBarcodeOriginal, dsDefault.Db.GetString(eaMobileNewAsset, 3)) OrElse _
                Not StringUtil.ObjectStringEquals(m__NewAssetLocationCodeOriginal, dsDefault.Db.GetString(eaMobileNewAsset, 4)) OrElse _
                Not StringUtil.ObjectStringEquals(m__NewAssetDescriptionOriginal, dsDefault.Db.GetString(eaMobileNewAsset, 5)) Then
                _Condition = True
            End If

            If (_Condition) OrElse _
                Not StringUtil.ObjectStringEquals(m__NewAssetSerialNoOriginal, dsDefault.Db.GetString(eaMobileNewAsset, 6)) OrElse _
                Not StringUtil.ObjectStringEquals(m__NewAssetDepartmentCodeOriginal, dsDefault.Db.GetString(eaMobileNewAsset, 7)) Then
                eaMobileNewAsset.Close()
                Throw New eaMobileNewAssetDataChangedException( _
                    System.String.Format(Globalization.CultureInfo.InvariantCulture, resourceManager.GetString("waschg"), resourceManagerTables.GetString("eaMobileNewAsset")))
            End If

            eaMobileNewAsset.Close()

        End If
    End Sub

    ''' <summary>
    ''' ReadRowEamobilenewasset set Gx_mode to Insert for an Added row, so the concurrency check
    ''' returns at once. Updating fires before the INSERT, and the identity value from SQL Server is
    ''' written into the row before Updated fires.
    ''' </summary>
    Private Sub InsertEamobilenewasset()
        CheckOptimisticConcurrencyEamobilenewasset()
        AfterConfirmEamobilenewasset()

        Dim cmeaMobileNewAsset As Deklarit.Data.ReadWriteCommand

        cmeaMobileNewAsset = connDefault.GetCommand("INSERT INTO [eaMobileNewAsset] ([NewAssetNo], [NewAssetTypeCode], [NewAssetSiteBarcode], [NewAssetLocationCode], [NewAssetDescription], [NewAssetSerialNo], [NewAssetDepartmentCode]) VALUES (@NewAssetNo, @NewAssetTypeCode, @NewAssetSiteBarcode, @NewAssetLocationCode, @NewAssetDescription, @NewAssetSerialNo, @NewAssetDepartmentCode); SELECT SCOPE_IDENTITY()", _
            False)
        If (cmeaMobileNewAsset.IDbCommand.Parameters.Count = 0) Then
            cmeaMobileNewAsset.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@NewAssetNo", DbType.String, 50))
            cmeaMobileNewAsset.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@NewAssetTypeCode", DbType.String, 50))
            cmeaMobileNewAsset.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@NewAssetSiteBarcode", DbType.String, 50))
            cmeaMobileNewAsset.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@NewAssetLocationCode", DbType.String, 50))
            cmeaMobileNewAsset.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@NewAssetDescription", DbType.String, 50))
            cmeaMobileNewAsset.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@NewAssetSerialNo", DbType.String, 50))
            cmeaMobileNewAsset.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@NewAssetDepartmentCode", DbType.String, 50))
        End If


        ' Or keeps any bits already set on the mask while adding ReturnsIdentity.
        cmeaMobileNewAsset.ErrorMask = cmeaMobileNewAsset.ErrorMask Or ErrorMask.ReturnsIdentity

        ' Positions 0 to 6 follow the order in which the parameters were added above;
        ' MobileNewAssetID is left out because the database assigns it.
        cmeaMobileNewAsset.SetParameter(0, roweaMobileNewAsset("NewAssetNo"))
        cmeaMobileNewAsset.SetParameter(1, roweaMobileNewAsset("NewAssetTypeCode"))
        cmeaMobileNewAsset.SetParameter(2, roweaMobileNewAsset("NewAssetSiteBarcode"))
        cmeaMobileNewAsset.SetParameter(3, roweaMobileNewAsset("NewAssetLocationCode"))
        cmeaMobileNewAsset.SetParameter(4, roweaMobileNewAsset("NewAssetDescription"))
        cmeaMobileNewAsset.SetParameter(5, roweaMobileNewAsset("NewAssetSerialNo"))
        cmeaMobileNewAsset.SetParameter(6, roweaMobileNewAsset("NewAssetDepartmentCode"))


        'Execute command and obtain DataReader
        Dim eaMobileNewAsset As IDataReader
        eaMobileNewAsset = cmeaMobileNewAsset.FetchData()


        ' SCOPE_IDENTITY() returns a decimal, hence GetDecimal followed by conversion to Long; the
        ' row now holds the key the database generated.
        roweaMobileNewAsset.MobileNewAssetID = Convert.ToInt64(eaMobileNewAsset.GetDecimal(0))

        eaMobileNewAsset.Close()
        OneaMobileNewAssetUpdated(New eaMobileNewAssetEventArgs(roweaMobileNewAsset, StatementType.Insert))
        EndLevelEamobilenewasset()
    End Sub

    Private Sub UpdateEamobilenewasset()
        CheckOptimisticConcurrencyEamobilenewasset()
        AfterConfirmEamobilenewasset()

        Dim cmeaMobileNewAsset As Deklarit.Data.ReadWriteCommand

        cmeaMobileNewAsset = connDefault.GetCommand("UPDATE [eaMobileNewAsset] SET [NewAssetNo]=@NewAssetNo, [NewAssetTypeCode]=@NewAssetTypeCode, [NewAssetSiteBarcode]=@NewAssetSiteBarcode, [NewAssetLocationCode]=@NewAssetLocationCode, [NewAssetDescription]=@NewAssetDescription, [NewAssetSerialNo]=@NewAssetSerialNo, [NewAssetDepartmentCode]=@NewAssetDepartmentCode  WHERE [MobileNewAssetID] = @MobileNewAssetID", _
            False)
        If (cmeaMobileNewAsset.IDbCommand.Parameters.Count = 0) Then
            cmeaMobileNewAsset.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@NewAssetNo", DbType.String, 50))
            cmeaMobileNewAsset.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@NewAssetTypeCode", DbType.String, 50))
            cmeaMobileNewAsset.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@NewAssetSiteBarcode", DbType.String, 50))
            cmeaMobileNewAsset.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@NewAssetLocationCode", DbType.String, 50))
            cmeaMobileNewAsset.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@NewAssetDescription", DbType.String, 50))
            cmeaMobileNewAsset.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@NewAssetSerialNo", DbType.String, 50))
            cmeaMobileNewAsset.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@NewAssetDepartmentCode", DbType.String, 50))
            cmeaMobileNewAsset.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@MobileNewAssetID", DbType.Int64))
        End If

        cmeaMobileNewAsset.SetParameter(0, roweaMobileNewAsset("NewAssetNo"))
        cmeaMobileNewAsset.SetParameter(1, roweaMobileNewAsset("NewAssetTypeCode"))
        cmeaMobileNewAsset.SetParameter(2, roweaMobileNewAsset("NewAssetSiteBarcode"))
        cmeaMobileNewAsset.SetParameter(3, roweaMobileNewAsset("NewAssetLocationCode"))
        cmeaMobileNewAsset.SetParameter(4, roweaMobileNewAsset("NewAssetDescription"))
        cmeaMobileNewAsset.SetParameter(5, roweaMobileNewAsset("NewAssetSerialNo"))
        cmeaMobileNewAsset.SetParameter(6, roweaMobileNewAsset("NewAssetDepartmentCode"))

        cmeaMobileNewAsset.SetParameter(7, roweaMobileNewAsset("MobileNewAssetID"))

        cmeaMobileNewAsset.ExecuteStmt()
        OneaMobileNewAssetUpdated(New eaMobileNewAssetEventArgs(roweaMobileNewAsset, StatementType.Update))
        EndLevelEamobilenewasset()
    End Sub

    ''' <summary>
    ''' Mode is forced to Delete before the check, so the check runs and Updating reports a delete.
    ''' If no row existed, the check has already thrown DataChangedException before the DELETE is
    ''' built.
    ''' </summary>
    Private Sub Delete()
        Gx_mode = StatementType.Delete


        CheckOptimisticConcurrencyEamobilenewasset()

        AfterConfirmEamobilenewasset()

        Dim cmeaMobileNewAsset As Deklarit.Data.ReadWriteCommand

        cmeaMobileNewAsset = connDefault.GetCommand("DELETE FROM [eaMobileNewAsset]  WHERE [MobileNewAssetID] = @MobileNewAssetID", _
            False)
        If (cmeaMobileNewAsset.IDbCommand.Parameters.Count = 0) Then
            cmeaMobileNewAsset.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@MobileNewAssetID", DbType.Int64))
        End If

        cmeaMobileNewAsset.ErrorMask = cmeaMobileNewAsset.ErrorMask Or ErrorMask.IgnoreNotFound

        cmeaMobileNewAsset.SetParameter(0, roweaMobileNewAsset("MobileNewAssetID"))


        cmeaMobileNewAsset.ExecuteStmt()
        OneaMobileNewAssetUpdated(New eaMobileNewAssetEventArgs(roweaMobileNewAsset, StatementType.Delete))

        ' Marks the clone made by ReadRowEamobilenewasset as deleted, not the row in the dataset;
        ' the dataset row is removed by AcceptChanges after Commit.
        roweaMobileNewAsset.Delete()

        sMode57 = Gx_mode
        Gx_mode = StatementType.Delete
        EndLevelEamobilenewasset()
        Gx_mode = sMode57
    End Sub

#End Region 'Member Commands

    ''' <summary>
    ''' Clears the modified flag once a row has been written.
    ''' </summary>
    Private Sub EndLevelEamobilenewasset()
        IsModified = 0
    End Sub

#Region "eaMobileNewAsset Member Scan subs"
    ''' <summary>
    ''' Builds a key-filtered query in one of three forms chosen by maxRows and startRow, and binds
    ''' the id taken from roweaMobileNewAsset. It then opens the reader, copies the first record and
    ''' passes on to LoadDataEamobilenewasset. FillByMobileNewAssetID passes 0 and -1, so the plain
    ''' ordered SELECT is used.
    ''' </summary>
    Private Sub ScanByMobileNewAssetID(ByVal startRow As Integer, ByVal maxRows As Integer)
        m_WhereString = " WHERE TM1.[MobileNewAssetID] = @MobileNewAssetID"
        If maxRows >= 0 Then
            If startRow = 0 Then
                ' With startRow 0 no numbering is needed and TOP limits the rows; with maxRows 5
                ' this becomes SELECT TOP 5 ordered by id.
                scmdbuf = "SELECT TOP " & maxRows.ToString() & _
                    "  " & m_SelectString57 & _
                    "  FROM [eaMobileNewAsset] TM1 WITH (NOLOCK)" & m_WhereString & _
                    " ORDER BY TM1.[MobileNewAssetID]"
            Else
                ' Otherwise ROW_NUMBER over id order numbers the rows from 1, and the outer WHERE
                ' keeps startRow+1 to startRow+maxRows; startRow 10 and maxRows 5 gives BETWEEN 11
                ' AND 15.
                scmdbuf = _
                    " SELECT * FROM ( SELECT  " & m_SelectString57 & _
                    ", ROW_NUMBER() OVER " & _
                    " ( " & _
                    " ORDER BY TM1.[MobileNewAssetID] " & _
                    ") AS DK_PAGENUM " & _
                    "  FROM [eaMobileNewAsset] TM1 WITH (NOLOCK) " & m_WhereString & _
                    " ) AS DK_PAGE WHERE DK_PAGENUM BETWEEN " & (startRow + 1).ToString() & _
                    " AND " & (startRow + maxRows).ToString()
            End If
        Else
            scmdbuf = "SELECT " & m_SelectString57 & " FROM [eaMobileNewAsset] TM1 WITH (NOLOCK)" & m_WhereString & _
            " ORDER BY TM1.[MobileNewAssetID] "
        End If

        cmeaMobileNewAssetSelect4 = connDefault.GetCommand(scmdbuf, _
            False)

        If (cmeaMobileNewAssetSelect4.IDbCommand.Parameters.Count = 0) Then
            cmeaMobileNewAssetSelect4.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@MobileNewAssetID", DbType.Int64))

        End If

        cmeaMobileNewAssetSelect4.SetParameter(0, roweaMobileNewAsset("MobileNewAssetID"))


        'Execute command and obtain DataReader

        eaMobileNewAssetSelect4 = cmeaMobileNewAssetSelect4.FetchData()
        ' Reset before ScanLoadEamobilenewasset, which sets it to 1 only when the reader is on a
        ' row.
        RcdFound57 = 0

        ScanLoadEamobilenewasset()

        LoadDataEamobilenewasset(maxRows)
    End Sub

    ''' <summary>
    ''' Same three query forms as ScanByMobileNewAssetID but with an empty WHERE, so all rows
    ''' qualify and no parameter is bound. The numbers spliced into TOP and BETWEEN come from
    ''' integers, not from caller text.
    ''' </summary>
    Private Sub ScanStartEamobilenewasset(ByVal startRow As Integer, ByVal maxRows As Integer)

        m_WhereString = ""


        If maxRows >= 0 Then
            If startRow = 0 Then
                scmdbuf = "SELECT TOP " & maxRows.ToString() & _
                    "  " & m_SelectString57 & _
                    "  FROM [eaMobileNewAsset] TM1 WITH (NOLOCK)" & m_WhereString & _
                    " ORDER BY TM1.[MobileNewAssetID]"
            Else
                scmdbuf = _
                    " SELECT * FROM ( SELECT  " & m_SelectString57 & _
                    ", ROW_NUMBER() OVER " & _
                    " ( " & _
                    " ORDER BY TM1.[MobileNewAssetID] " & _
                    ") AS DK_PAGENUM " & _
                    "  FROM [eaMobileNewAsset] TM1 WITH (NOLOCK) " & m_WhereString & _
                    " ) AS DK_PAGE WHERE DK_PAGENUM BETWEEN " & (startRow + 1).ToString() & _
                    " AND " & (startRow + maxRows).ToString()
            End If
        Else
            scmdbuf = "SELECT " & m_SelectString57 & " FROM [eaMobileNewAsset] TM1 WITH (NOLOCK)" & m_WhereString & _
            " ORDER BY TM1.[MobileNewAssetID] "
        End If


        cmeaMobileNewAssetSelect4 = connDefault.GetCommand(scmdbuf, _
            False)
        eaMobileNewAssetSelect4 = cmeaMobileNewAssetSelect4.FetchData()

        RcdFound57 = 0

        ScanLoadEamobilenewasset()

        LoadDataEamobilenewasset(maxRows)

    End Sub

    ''' <summary>
    ''' Advances the reader, records in HasMoreRows whether a row was read, and copies it into the
    ''' current row; RcdFound57 ends as 1 or 0 accordingly.
    ''' </summary>
    Private Sub ScanNextEamobilenewasset()
        cmeaMobileNewAssetSelect4.HasMoreRows = eaMobileNewAssetSelect4.Read()
        RcdFound57 = 0
        ScanLoadEamobilenewasset()
    End Sub

    ''' <summary>
    ''' Copies the eight columns by ordinal into roweaMobileNewAsset, following the order of
    ''' m_SelectString57. When the reader has no row, RcdFound57 is left unchanged, which is why
    ''' each caller zeroes it first.
    ''' </summary>
    Private Sub ScanLoadEamobilenewasset()
        Gx_mode = StatementType.Select
        If (cmeaMobileNewAssetSelect4.HasMoreRows) Then
            RcdFound57 = 1

            roweaMobileNewAsset("MobileNewAssetID") = dsDefault.Db.GetInt64(eaMobileNewAssetSelect4, 0)
            roweaMobileNewAsset("NewAssetNo") = dsDefault.Db.GetString(eaMobileNewAssetSelect4, 1)
            roweaMobileNewAsset("NewAssetTypeCode") = dsDefault.Db.GetString(eaMobileNewAssetSelect4, 2)
            roweaMobileNewAsset("NewAssetSiteBarcode") = dsDefault.Db.GetString(eaMobileNewAssetSelect4, 3)
            roweaMobileNewAsset("NewAssetLocationCode") = dsDefault.Db.GetString(eaMobileNewAssetSelect4, 4)
            roweaMobileNewAsset("NewAssetDescription") = dsDefault.Db.GetString(eaMobileNewAssetSelect4, 5)
            roweaMobileNewAsset("NewAssetSerialNo") = dsDefault.Db.GetString(eaMobileNewAssetSelect4, 6)
            roweaMobileNewAsset("NewAssetDepartmentCode") = dsDefault.Db.GetString(eaMobileNewAssetSelect4, 7)

        End If


    End Sub

    ''' <summary>
    ''' Closes the scan reader; LoadDataEamobilenewasset calls it whether or not any row was loaded.
    ''' </summary>
    Private Sub ScanEndEamobilenewasset()

        eaMobileNewAssetSelect4.Close()
    End Sub
#End Region 'eaMobileNewAsset Member Scan subs


    ''' <summary>
    ''' Raises Updating with the row and the current Gx_mode before any SQL runs; a handler that
    ''' throws stops the write, and inside Update that rolls back the transaction.
    ''' </summary>
    Private Sub AfterConfirmEamobilenewasset()

        ' After Confirm Rules
        OneaMobileNewAssetUpdating(New eaMobileNewAssetEventArgs(roweaMobileNewAsset, Gx_mode))

    End Sub

#Region " Structure subs "
    ''' <summary>
    ''' Gives the scan a new detached row to fill; it joins the table only through
    ''' AddRowEamobilenewasset.
    ''' </summary>
    Private Sub CreateNewRowEamobilenewasset()
        roweaMobileNewAsset = eaMobileNewAssetSet.eaMobileNewAsset.NeweaMobileNewAssetRow()
    End Sub

    ''' <summary>
    ''' Full-table or paged load. BeginLoadData suspends notifications, index upkeep and constraints
    ''' while rows are added, and EndLoadData restores them. EnforceConstraints is saved before the
    ''' load and restored after it.
    ''' </summary>
    Private Sub LoadChildEamobilenewasset(ByVal startRow As Integer, ByVal maxRows As Integer)
        CreateNewRowEamobilenewasset()

        Dim constraintEnforcement As Boolean = eaMobileNewAssetSet.EnforceConstraints

        eaMobileNewAssetSet.eaMobileNewAsset.BeginLoadData()

        ScanStartEamobilenewasset(startRow, maxRows)

        eaMobileNewAssetSet.eaMobileNewAsset.EndLoadData()
        eaMobileNewAssetSet.EnforceConstraints = constraintEnforcement
    End Sub

    ''' <summary>
    ''' Each pass adds the filled row, makes a new one and reads the next record. The loop stops
    ''' when the reader runs out or numRows reaches maxRows. A maxRows of -1 is never reached, so
    ''' reading runs to the end, and a maxRows of 0 adds nothing; with maxRows 3 at most three rows
    ''' are added.
    ''' </summary>
    Private Sub LoadDataEamobilenewasset(ByVal maxRows As Integer)
        Dim numRows As Integer = 0

        If (RcdFound57 <> 0) Then
            ' Copies again the record the scan routine already placed in the same row, so the
            ' row's values stay as they were.
            ScanLoadEamobilenewasset()

            Do While ((RcdFound57 <> 0) AndAlso (numRows <> maxRows))
                numRows = numRows + 1
                LoadRowEamobilenewasset()
                CreateNewRowEamobilenewasset()
                ScanNextEamobilenewasset()
            Loop

        End If
        ' After the loop RcdFound57 is 0 from the last failed read, so it is set back to 1 when
        ' anything was loaded; FillByMobileNewAssetID relies on this.
        If (numRows > 0) Then
            RcdFound57 = 1
        End If

        ScanEndEamobilenewasset()
        ' The current row is pointed at the last row in the table, which may be a row the dataset
        ' held before this load. The spare detached row made in the final pass is left
        ' unreferenced.
        If (eaMobileNewAssetSet.eaMobileNewAsset.Count > 0) Then
            roweaMobileNewAsset = eaMobileNewAssetSet.eaMobileNewAsset(eaMobileNewAssetSet.eaMobileNewAsset.Count - 1)
        End If
    End Sub

    ''' <summary>
    ''' Key-lookup counterpart of LoadChildEamobilenewasset; it creates no row first because
    ''' FillByMobileNewAssetID has already seeded one with the id.
    ''' </summary>
    Private Sub LoadByMobileNewAssetID(ByVal startRow As Integer, ByVal maxRows As Integer)


        Dim constraintEnforcement As Boolean = eaMobileNewAssetSet.EnforceConstraints
        eaMobileNewAssetSet.eaMobileNewAsset.BeginLoadData()
        ScanByMobileNewAssetID(startRow, maxRows)
        eaMobileNewAssetSet.eaMobileNewAsset.EndLoadData()
        eaMobileNewAssetSet.EnforceConstraints = constraintEnforcement

        If (eaMobileNewAssetSet.eaMobileNewAsset.Count > 0) Then
            roweaMobileNewAsset = eaMobileNewAssetSet.eaMobileNewAsset(eaMobileNewAssetSet.eaMobileNewAsset.Count - 1)
        End If
    End Sub
#End Region ' Structure subs

    ''' <summary>
    ''' The typed Add method puts the filled row into the eaMobileNewAsset table.
    ''' </summary>
    Private Sub AddRowEamobilenewasset()
        eaMobileNewAssetSet.eaMobileNewAsset.AddeaMobileNewAssetRow(roweaMobileNewAsset)
    End Sub

    ''' <summary>
    ''' Raised after each insert, update or delete statement; for inserts the row already carries
    ''' the generated id.
    ''' </summary>
    Public Event eaMobileNewAssetUpdated As eaMobileNewAssetUpdateEventHandler
    Public Delegate Sub eaMobileNewAssetUpdateEventHandler( _
         ByVal sender As Object, _
        ByVal e As eaMobileNewAssetEventArgs)


    ''' <summary>
    ''' Raises only when at least one handler is attached, testing the event's implicit backing
    ''' field.
    ''' </summary>
    Private Sub OneaMobileNewAssetUpdated(ByVal e As eaMobileNewAssetEventArgs)
        If Not eaMobileNewAssetUpdatedEvent Is Nothing Then
            RaiseEvent eaMobileNewAssetUpdated(Me, e)
        End If
    End Sub

    ''' <summary>
    ''' Raised before each insert, update or delete statement through AfterConfirmEamobilenewasset.
    ''' </summary>
    Public Event eaMobileNewAssetUpdating As eaMobileNewAssetUpdateEventHandler

    Private Sub OneaMobileNewAssetUpdating(ByVal e As eaMobileNewAssetEventArgs)
        If Not eaMobileNewAssetUpdatingEvent Is Nothing Then
            RaiseEvent eaMobileNewAssetUpdating(Me, e)
        End If
    End Sub

#Region "IDisposable Support"
    ''' <summary>
    ''' Disposes the DataStore built by InitializeMembers; each fill, count and update path calls it
    ''' in a Finally block.
    ''' </summary>
    Protected Sub Cleanup()
        dsDefault.Dispose()
    End Sub
#End Region

    Private scmdbuf As String
    Private cmeaMobileNewAssetSelect4 As Deklarit.Data.ReadWriteCommand
    ''' <summary>
    ''' 1 when the last read found a row, 0 otherwise; FillByMobileNewAssetID turns it into its
    ''' Boolean result.
    ''' </summary>
    Private RcdFound57 As Short
    Private IsModified As Short
    Private recordCount As Integer
    ''' <summary>
    ''' True while the row in hand came from a Deleted row; it selects the Delete branch in Update.
    ''' </summary>
    Private _Gxremove As Boolean
    ''' <summary>
    ''' Carries the result of the first five column comparisons into the second If of the
    ''' concurrency check.
    ''' </summary>
    Private _Condition As Boolean
    Private m_WhereString As String
    Private eaMobileNewAssetSelect4 As System.Data.IDataReader
    ''' <summary>
    ''' Holds Gx_mode while it is temporarily changed, so it can be restored.
    ''' </summary>
    Private sMode57 As System.Data.StatementType


    'DataStore
    Private dsDefault As Deklarit.Data.DataStore

    Private resourceManager As System.Resources.ResourceManager
    Private resourceManagerTables As System.Resources.ResourceManager

    ' Connections
    Private connDefault As Deklarit.Data.ReadWriteConnection

    ' Commands
    Private cmeaMobileNewAssetSelect1 As Deklarit.Data.ReadWriteCommand

    Private eaMobileNewAssetSelect1 As System.Data.IDataReader

    ''' <summary>
    ''' Statement kind of the row being written, set from its RowState; it decides whether the
    ''' concurrency check runs and is passed to Updating.
    ''' </summary>
    Private Gx_mode As System.Data.StatementType

    ''' <summary>
    ''' Original column values captured per row before a write, which the concurrency check compares
    ''' with the database.
    ''' </summary>
    Private m__NewAssetNoOriginal As Object ' eaMobileNewAsset.NewAssetNo
    Private m__NewAssetTypeCodeOriginal As Object ' eaMobileNewAsset.NewAssetTypeCode
    Private m__NewAssetSiteBarcodeOriginal As Object ' eaMobileNewAsset.NewAssetSiteBarcode
    Private m__NewAssetLocationCodeOriginal As Object ' eaMobileNewAsset.NewAssetLocationCode
    Private m__NewAssetDescriptionOriginal As Object ' eaMobileNewAsset.NewAssetDescription
    Private m__NewAssetSerialNoOriginal As Object ' eaMobileNewAsset.NewAssetSerialNo
    Private m__NewAssetDepartmentCodeOriginal As Object ' eaMobileNewAsset.NewAssetDepartmentCode


    ''' <summary>
    ''' Resets per-call state and loads the resource managers used for error messages; the Tables
    ''' resources supply the table's display name.
    ''' </summary>
    Private Sub Initialize()
        Me.resourceManager = Deklarit.Utils.ResourceManager.Instance
        Me.resourceManagerTables = New System.Resources.ResourceManager("Tables", System.Reflection.Assembly.GetExecutingAssembly)
        Me.RcdFound57 = 0
        Me.scmdbuf = ""
        Me.recordCount = 0
        Me._Gxremove = False
        ' Each original starts as a distinct new Object until ReadRowEamobilenewasset sets it from
        ' a row.
        Me.m__NewAssetNoOriginal = New Object
        Me.m__NewAssetTypeCodeOriginal = New Object
        Me.m__NewAssetSiteBarcodeOriginal = New Object
        Me.m__NewAssetLocationCodeOriginal = New Object
        Me.m__NewAssetDescriptionOriginal = New Object
        Me.m__NewAssetSerialNoOriginal = New Object
        Me.m__NewAssetDepartmentCodeOriginal = New Object
        Me._Condition = False
        Me.IsModified = 0

        Me.m_WhereString = ""

        ' An explicitly set Transaction wins over the thread slot. Because InitializeMembers runs
        ' this on every call, a transaction placed in the slot later is picked up on the next call
        ' while Transaction is still Nothing.
        If Me.Transaction Is Nothing Then
            'Try to get a transaction object from the thread's transaction slot;
            'this will return null by default.

            Me.Transaction = CType(System.Threading.Thread.GetData _
                (System.Threading.Thread.GetNamedDataSlot(DeklaritTransaction.TransactionSlotName)), System.Data.IDbTransaction)
        End If
    End Sub


End Class
