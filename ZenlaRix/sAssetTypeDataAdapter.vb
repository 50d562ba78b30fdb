' Reads asset-type records from SQL Server into the eaAssetType table of a typed
' sAssetTypeDataSet. Rows are matched by three partial-text search arguments: company name,
' category description and type name. Every public Fill and FillPage overload leads to the typed
' overloads. These call Initialize, open a connection, store the arguments and rebuild the ORDER
' BY text, then hand off to executePrivate, which builds the SELECT, runs it and copies each row
' into the table. Paging from a later start row first counts matches through
' GetInternalRecordCount. The methods pass state through instance fields rather than arguments, so
' this call order matters; writes are rejected.
Imports Deklarit.Utils
Imports Deklarit.Data

Public Class sAssetTypeDataAdapter
	Implements IDataAdapter
    Implements IsAssetTypeDataAdapter

	''' <summary>
	''' Data store built in the constructor; every connection and parameter comes from it, and
	''' Cleanup disposes it after each fill or count.
	''' </summary>
	Private dsDefault As DataStore
	Private resourceManager As System.Resources.ResourceManager
	Private resourceManagerTables As System.Resources.ResourceManager
	''' <summary>
	''' Target DataSet for the current fill; executePrivate and AddRowEaassettype add rows to its
	''' eaAssetType table.
	''' </summary>
	Private sAssetTypeSet As sAssetTypeDataSet
	Private connDefault As ReadWriteConnection
	''' <summary>
	''' Transaction passed to GetReadWriteConnection; if none has been assigned, Initialize takes it
	''' from the thread's named data slot.
	''' </summary>
	Private daCurrentTransaction As IDbTransaction
	''' <summary>
	''' Raw text given to the Filter property; filterString holds the form produced from it that
	''' executePrivate places after WHERE.
	''' </summary>
	Private filterCondition As String
	Private filterString As String
	Private filterStringCond As String
    ''' <summary>
    ''' ORDER BY text built from Order; Fill and FillPage rebuild it on every call, so changes to
    ''' Order take effect on the next fill.
    ''' </summary>
    Private orderString As String
    Private reverseOrderString As String
    Private orderArray As ArrayList
    ''' <summary>
    ''' Cached parameter objects created lazily by GetFillParameters; their Values supply the
    ''' arguments for the Fill and FillPage overloads that take no search strings.
    ''' </summary>
    Private fillDataParameters() As System.Data.Common.DbParameter
    Private roweaAssetType As sAssetTypeDataSet.eaAssetTypeRow
    Private cmeaAssetTypeSelect1 As ReadWriteCommand
    Private eaAssetTypeSelect1 As IDataReader
    Private cmeaAssetTypeSelect2 As ReadWriteCommand
	Private eaAssetTypeSelect2 As IDataReader
	''' <summary>
	''' Result of the last COUNT(*) query; it is zero when the count comes back as DBNull.
	''' </summary>
	Private m_RecordCount As Integer
	''' <summary>
	''' Number of rows the requested page can actually hold; executePrivate uses it only to stop
	''' early when it is zero.
	''' </summary>
	Private m_TopRowCount As Integer
	Private m_AssetTypeLength As Integer
	Private m_AssetTypeWidth As Integer
	Private m_AssetTypeHeight As Integer
	Private m_AssetTypeWeight As Integer
	Private m_AssetTypeCheckoutLength As Integer
    Private m_AssetManufacturerID As Integer
	''' <summary>
	''' Per-row scratch values, each with an IsNull flag below; the read loop overwrites them for
	''' every record before building the DataRow.
	''' </summary>
	Private m_AssetTypeID As Long
	Private m_AssetCategoryID As Long
	Private m_CompanyID As Long
	Private scmdbuf As String
	Private m_WhereString As String
	Private sWhereSep As String
	Private m__AssetTypeIDIsNull As Boolean
	Private m__AssetTypeNameIsNull As Boolean
	Private m__AssetTypeDescriptionIsNull As Boolean
	Private m__AssetTypeModelIsNull As Boolean
	Private m__AssetTypeLengthIsNull As Boolean
	Private m__AssetTypeWidthIsNull As Boolean
	Private m__AssetTypeHeightIsNull As Boolean
	Private m__AssetTypeWeightIsNull As Boolean
	Private m__AssetTypeCheckoutLengthIsNull As Boolean
	Private m__AssetCategoryIDIsNull As Boolean
	Private m__AssetManufacturerIDIsNull As Boolean
	Private m__CompanyIDIsNull As Boolean
	Private m__AssetCategoryDescriptionIsNull As Boolean
	Private m__CompanyNameIsNull As Boolean

	''' <summary>
	''' Search arguments as the caller passed them; executePrivate reads them here instead of taking
	''' parameters, including when it calls the count query for paging.
	''' </summary>
	Private AV8strSupp As String
	Private AV9strCate As String
	Private AV10strTyp As String

	''' <summary>
	''' Padded forms of the search arguments that are actually bound to the SQL parameters.
	''' </summary>
	Private lV8strSupp As String
	Private lV9strCate As String
    Private lV10strTyp As String

	Private m_AssetTypeName As String
    Private m_AssetTypeDescription As String
    Private m_AssetTypeModel As String
    Private m_AssetCategoryDescription As String
	Private m_CompanyName As String

#Region " Attribute Support "

	''' <summary>
	''' Sortable columns; each value is an index into attributeNames, so the two must stay in the
	''' same order.
	''' </summary>
	Public enum Attribute
		AssetTypeID=0
		AssetTypeName=1
		AssetTypeDescription=2
        AssetTypeModel = 3
        AssetTypeLength = 4
        AssetTypeWidth = 5
        AssetTypeHeight = 6
        AssetTypeWeight = 7
        AssetTypeCheckoutLength = 8
        AssetCategoryID = 9
        AssetManufacturerID = 10
        CompanyID = 11
	End Enum

    ''' <summary>
    ''' One ORDER BY entry, resolved to its SQL column text when it is constructed.
    ''' </summary>
    Public Class OrderAttribute
        Public OrderAttributeName As Attribute
        Public OrderAttributeAscending As Boolean
        Public OrderAttributeString As String
        Public Sub New(ByVal orderAttributeName As Attribute, ByVal orderAttributeAscending As Boolean)
            Me.OrderAttributeName = orderAttributeName
            Me.OrderAttributeAscending = orderAttributeAscending
            Me.OrderAttributeString = attributeNames(CInt(Me.OrderAttributeName))
        End Sub
        Public Sub New(ByVal orderAttributeName As Attribute)
            Me.OrderAttributeName = orderAttributeName
            Me.OrderAttributeAscending = True
            Me.OrderAttributeString = attributeNames(CInt(Me.OrderAttributeName))
        End Sub
    End Class

	'Return the name of the passed attribute
	Public Overloads Shared Function GetAttributeName(ByVal attribute As Attribute) As String
		' Looks the name up by the enum's numeric value, e.g. Attribute.AssetTypeModel (3) gives
		' "TM1.[AssetTypeModel]".
		Return attributeNames(CInt(attribute))
    End Function

    ''' <summary>
    ''' Column expressions that use the TM1 alias of the main select, so they are valid only inside
    ''' the queries executePrivate builds.
    ''' </summary>
    Private Shared attributeNames() As String _
    = {"TM1.[AssetTypeID]", "TM1.[AssetTypeName]", "TM1.[AssetTypeDescription]", "TM1.[AssetTypeModel]", "TM1.[AssetTypeLength]", "TM1.[AssetTypeWidth]", "TM1.[AssetTypeHeight]", "TM1.[AssetTypeWeight]", "TM1.[AssetTypeCheckoutLength]", "TM1.[AssetCategoryID]", "TM1.[AssetManufacturerID]", "TM1.[CompanyID]"}

#End Region

#Region " Adapter Construction "

    ''' <summary>
    ''' Creates the SQL client data store with the configured connection string, starts with an
    ''' empty Order list and precomputes both order strings, which are empty at this point.
    ''' </summary>
    Public Sub New()
        dsDefault = New DataStore(New SqlServer2005Handler(), "System.Data.SqlClient", Configuration.ConnectionString, DeklaritTransaction.TransactionSlotName)
        Init_order_Eaassettype()
        Me.orderString = GetOrderString(Order, True)
        Me.reverseOrderString = GetOrderString(Order, False)

    End Sub

	''' <summary>
	''' Resets all per-fill scratch state so that no values carry over from an earlier fill; Fill
	''' and FillPage call it before opening a connection, so the transaction it resolves is the one
	''' used.
	''' </summary>
	Private Sub Initialize()
		resourceManager = Deklarit.Utils.ResourceManager.Instance
		resourceManagerTables = New System.Resources.ResourceManager("Tables", System.Reflection.Assembly.GetExecutingAssembly)

		AV8strSupp = ""
		AV9strCate = ""
		AV10strTyp = ""

		scmdbuf = ""
		m_WhereString = ""

		lV8strSupp = ""
		lV9strCate = ""
        lV10strTyp = ""


        m_RecordCount = 0
		sWhereSep = ""
		m_TopRowCount = 0

		m__AssetTypeIDIsNull = False
		m_AssetTypeID = 0
		m__AssetTypeNameIsNull = False
		m_AssetTypeName = ""
		m__AssetTypeDescriptionIsNull = False
        m_AssetTypeDescription = ""
        m__AssetTypeModelIsNull = False
        m_AssetTypeModel = ""
        m__AssetTypeLengthIsNull = False
        m_AssetTypeLength = 0
        m__AssetTypeWidthIsNull = False
        m_AssetTypeWidth = 0
        m__AssetTypeHeightIsNull = False
        m_AssetTypeHeight = 0
        m__AssetTypeWeightIsNull = False
        m_AssetTypeWeight = 0
        m__AssetTypeCheckoutLengthIsNull = False
        m_AssetTypeCheckoutLength = 0
        m__AssetCategoryIDIsNull = False
        m_AssetCategoryID = 0
        m__AssetManufacturerIDIsNull = False
        m_AssetManufacturerID = 0
        m__CompanyIDIsNull = False
        m_CompanyID = 0
        m__AssetCategoryDescriptionIsNull = False
		m_AssetCategoryDescription = ""
		m__CompanyNameIsNull = False
		m_CompanyName = ""
		' An explicitly assigned Transaction takes priority; the thread slot is only a fallback.
		If Transaction Is Nothing Then
    		Transaction = CType(System.Threading.Thread.GetData(System.Threading.Thread.GetNamedDataSlot(DeklaritTransaction.TransactionSlotName)), IDbTransaction)
		End If
    End Sub

    Public Property Transaction() As IDbTransaction
        Get
            Return daCurrentTransaction
        End Get
        Set(ByVal Value As IDbTransaction)
            daCurrentTransaction = Value
        End Set
    End Property

	''' <summary>
	''' List of OrderAttribute objects read by GetOrderString; GetOrderString enumerates it without
	''' a check, so it must not be Nothing.
	''' </summary>
	Public Property Order() As ArrayList
	Get
        Return Me.orderArray
	End Get
	Set (ByVal Value As ArrayList)
        Me.orderArray = Value
	End Set
    End Property

    ''' <summary>
    ''' Builds the ORDER BY clause. Entries whose direction matches AscendingOrder get no suffix and
    ''' the others get DESC. For example, [AssetTypeName ascending, AssetTypeID descending] with
    ''' True gives " ORDER BY  TM1.[AssetTypeName],  TM1.[AssetTypeID] DESC"; with False the DESC
    ''' moves to the first column.
    ''' </summary>
    Public Shared Function GetOrderString(ByVal ListOrder As ArrayList, ByVal AscendingOrder As Boolean) As String
        Dim attrib As OrderAttribute
        Dim result As String = ""
        Dim separator As String = ""

        ' An empty list returns "", so no ORDER BY is emitted at all.
        If ListOrder.Count > 0 Then
            separator = " ORDER BY "
        End If
        For Each attrib In ListOrder
            If attrib.OrderAttributeAscending = AscendingOrder Then
                result = result & separator & " " & attrib.OrderAttributeString
            Else
                result = result & separator & " " & attrib.OrderAttributeString & " DESC"
            End If
            ' After the first entry, later entries are joined with a comma instead of repeating
            ' ORDER BY.
            separator = ", "
        Next
        Return result
    End Function

#End Region

#Region " Implementation of IDataAdapter interface "

	''' <summary>
	''' The getter always returns Passthrough, and assignments have no effect.
	''' </summary>
	Public Property MissingMappingAction() As System.Data.MissingMappingAction Implements System.Data.IDataAdapter.MissingMappingAction
		Get
			Return System.Data.MissingMappingAction.Passthrough
		End Get
		Set(ByVal Value As System.Data.MissingMappingAction)
		End Set
    End Property

    ''' <summary>
    ''' The getter always returns Ignore, and assignments have no effect.
    ''' </summary>
    Public Property MissingSchemaAction() As System.Data.MissingSchemaAction Implements System.Data.IDataAdapter.MissingSchemaAction
        Get
            Return System.Data.MissingSchemaAction.Ignore
        End Get
        Set(ByVal Value As System.Data.MissingSchemaAction)
        End Set
    End Property

    ''' <summary>
    ''' Returns a new, empty collection on every call, so mappings added to it are not kept.
    ''' </summary>
    Public ReadOnly Property TableMappings() As ITableMappingCollection Implements System.Data.IDataAdapter.TableMappings
        Get
            Return New System.Data.Common.DataTableMappingCollection
        End Get
    End Property

    ''' <summary>
    ''' Reads no schema from the database; it returns the DataSet's existing tables as an array, in
    ''' their current order.
    ''' </summary>
    Public Overridable Function FillSchema(ByVal dataSet As System.Data.DataSet, ByVal schemaType As System.Data.SchemaType) As System.Data.DataTable() Implements System.Data.IDataAdapter.FillSchema
        Dim dt(dataSet.Tables.Count - 1) As DataTable
        dataSet.Tables.CopyTo(dt, 0)
        Return dt
    End Function

    ' Not supported: this Data Adapter only reads data into Dataset tables
    Public Overridable Function Update(ByVal dataSet As System.Data.DataSet) As Integer Implements System.Data.IDataAdapter.Update
        ' Always throws; this adapter cannot write changes back.
        Throw New InvalidOperationException
    End Function

    ''' <summary>
    ''' Creates the three string parameters once and returns the same array afterwards, so values a
    ''' caller assigns here are later picked up by the overloads without search strings.
    ''' </summary>
    Public Overridable Function GetFillParameters() As System.Data.IDataParameter() Implements System.Data.IDataAdapter.GetFillParameters

        If fillDataParameters Is Nothing Then
            Dim dataBaseProviderFactory As System.Data.Common.DbProviderFactory = System.Data.Common.DbProviderFactories.GetFactory("System.Data.SqlClient")
            Dim dbPar0 As System.Data.Common.DbParameter = dataBaseProviderFactory.CreateParameter()
            dbPar0.ParameterName = "strSupplierName"
            dbPar0.DbType = DbType.String
            Dim dbPar1 As System.Data.Common.DbParameter = dataBaseProviderFactory.CreateParameter()
            dbPar1.ParameterName = "strCategoryDescription"
            dbPar1.DbType = DbType.String
            Dim dbPar2 As System.Data.Common.DbParameter = dataBaseProviderFactory.CreateParameter()
            dbPar2.ParameterName = "strTypeName"
            dbPar2.DbType = DbType.String

            fillDataParameters = New System.Data.Common.DbParameter() {dbPar0, dbPar1, dbPar2}
        End If
        Return fillDataParameters
    End Function
    ''' <summary>
    ''' Stores the current search strings in the cached parameters so a later parameterless Fill or
    ''' FillPage repeats the same search.
    ''' </summary>
    Private Sub SetFillParameters(ByVal strSupplierName As String, ByVal strCategoryDescription As String, ByVal strTypeName As String)
        If (fillDataParameters Is Nothing) Then GetFillParameters()
        fillDataParameters(0).Value = strSupplierName
        fillDataParameters(1).Value = strCategoryDescription
        fillDataParameters(2).Value = strTypeName
    End Sub

    'Fills an existing Dataset
    Public Overridable Overloads Function Fill(ByVal dataSet As sAssetTypeDataSet, ByVal strSupplierName As String, ByVal strCategoryDescription As String, ByVal strTypeName As String) As Integer Implements IsAssetTypeDataAdapter.Fill
        ' Initialize must run before the connection is taken, because it can supply the
        ' transaction that GetReadWriteConnection uses.
        Initialize()
        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)
        sAssetTypeSet = dataSet
        SetFillParameters(strSupplierName, strCategoryDescription, strTypeName)
        AV8strSupp = strSupplierName
        AV9strCate = strCategoryDescription
        AV10strTyp = strTypeName
        ' Rebuilt here so that Order changes made since construction or the previous fill apply.
        Me.orderString = GetOrderString(Order, True)
        Me.reverseOrderString = GetOrderString(Order, False)
        Try
            ' Start row 0 with maxRows -1 means no TOP clause is added, and the read loop's i <>
            ' maxRows test never stops early, so every matching row is loaded.
            Me.executePrivate(0, -1)
        Finally
            Cleanup()
        End Try
        ' Returns 0 whatever number of rows was loaded; callers must count the rows in the table
        ' themselves.
        Return 0
    End Function

    'Fills a range of rows of a Dataset
    Public Overridable Overloads Function FillPage(ByVal dataSet As sAssetTypeDataSet, ByVal strSupplierName As String, ByVal strCategoryDescription As String, ByVal strTypeName As String, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer Implements IsAssetTypeDataAdapter.FillPage
        ' Follows the same sequence as Fill, but passes the caller's page bounds to
        ' executePrivate.
        Initialize()
        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)
        sAssetTypeSet = dataSet
        SetFillParameters(strSupplierName, strCategoryDescription, strTypeName)
        AV8strSupp = strSupplierName
        AV9strCate = strCategoryDescription
        AV10strTyp = strTypeName
        Me.orderString = GetOrderString(Order, True)
        Me.reverseOrderString = GetOrderString(Order, False)
        Try
            Me.executePrivate(startRow, maxRows)
        Finally
            Cleanup()
        End Try
        Return 0
    End Function

    'Returns the number of rows which would be returned by this query
    Public Overridable Overloads Function GetRecordCount(ByVal strSupplierName As String, ByVal strCategoryDescription As String, ByVal strTypeName As String) As Integer Implements IsAssetTypeDataAdapter.GetRecordCount
        ' Cleanup runs in Finally so that the data store is released even when the count query
        ' throws.
        Try
            SetFillParameters(strSupplierName, strCategoryDescription, strTypeName)
            Return GetInternalRecordCount(strSupplierName, strCategoryDescription, strTypeName)
        Finally
            Cleanup()
        End Try
    End Function

    'Returns the number of rows which would be returned by this query
    Private Function GetInternalRecordCount(ByVal strSupplierName As String, ByVal strCategoryDescription As String, ByVal strTypeName As String) As Integer
        ' Takes its own connection, because it is called both on its own and from inside
        ' executePrivate during paging.
        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)
        ' A local with the same name as the field; the count matches only the three LIKE
        ' conditions, and text from the Filter property is not part of it.
        Dim m_WhereString As String = " WHERE (T2.[CompanyName] like '%' + @strSupplierName + '%') AND (T3.[AssetCategoryDescription] like '%' + @strCategoryDescription + '%') AND (T1.[AssetTypeName] like '%' + @strTypeName + '%')"
        scmdbuf = "SELECT COUNT(*) FROM (([eaAssetType] T1 INNER JOIN [xCompanies] T2 ON T2.[CompanyID] = T1.[CompanyID]) INNER JOIN [eaAssetCategory] T3 ON T3.[AssetCategoryID] = T1.[AssetCategoryID])" & m_WhereString & "  "
        cmeaAssetTypeSelect1 = connDefault.GetCommand(scmdbuf, False)
        ' Parameters are added only when the command returned by GetCommand has none yet, so the
        ' three are never added twice.
        If cmeaAssetTypeSelect1.IDbCommand.Parameters.Count = 0 Then
            cmeaAssetTypeSelect1.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@strSupplierName", DbType.String, 50))
            cmeaAssetTypeSelect1.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@strCategoryDescription", DbType.String, 50))
            cmeaAssetTypeSelect1.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@strTypeName", DbType.String, 50))
        End If

        ' Each argument is right-trimmed and then padded to 50 characters with "%". "Bolt  "
        ' becomes "Bolt" followed by 46 "%" characters, and a blank argument becomes all
        ' wildcards, so that condition does not narrow the result.
        lV8strSupp = Deklarit.Utils.StringUtil.PadRight(Deklarit.Utils.StringUtil.RTrim(strSupplierName), 50, "%")
        lV9strCate = Deklarit.Utils.StringUtil.PadRight(Deklarit.Utils.StringUtil.RTrim(strCategoryDescription), 50, "%")
        lV10strTyp = Deklarit.Utils.StringUtil.PadRight(Deklarit.Utils.StringUtil.RTrim(strTypeName), 50, "%")

        cmeaAssetTypeSelect1.SetParameter(0, lV8strSupp)
        cmeaAssetTypeSelect1.SetParameter(1, lV9strCate)
        cmeaAssetTypeSelect1.SetParameter(2, lV10strTyp)
        cmeaAssetTypeSelect1.ErrorMask = cmeaAssetTypeSelect1.ErrorMask Or ErrorMask.Empty
        eaAssetTypeSelect1 = cmeaAssetTypeSelect1.FetchData()
        ' A DBNull count is treated as zero rows.
        If eaAssetTypeSelect1.IsDBNull(0) Then
            m_RecordCount = 0
        Else
            m_RecordCount = eaAssetTypeSelect1.GetInt32(0)
        End If
        eaAssetTypeSelect1.Close()

        Return m_RecordCount
    End Function

    ''' <summary>
    ''' The IDataAdapter entry point. A typed set is filled directly; any other DataSet gets a fresh
    ''' typed set that is filled and then merged into it.
    ''' </summary>
    Public Overridable Overloads Function Fill(ByVal dataSet As DataSet) As Integer Implements System.Data.IDataAdapter.Fill, IsAssetTypeDataAdapter.Fill
        ' Also replaces the sAssetTypeSet field, which the typed overload then sets again.
        sAssetTypeSet = TryCast(dataSet, sAssetTypeDataSet)
        If Not (sAssetTypeSet Is Nothing) Then
            Return Me.Fill(sAssetTypeSet)
        Else
            sAssetTypeSet = New sAssetTypeDataSet
            Me.Fill(sAssetTypeSet)
            ' Merge copies the loaded eaAssetType rows into the caller's DataSet, which need not
            ' already contain that table.
            dataSet.Merge(sAssetTypeSet)
            Return 0
        End If
    End Function

	'Fills a range of rows of a Dataset
	Public Overridable Overloads Function FillPage(ByVal dataSet As System.Data.DataSet, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer Implements IsAssetTypeDataAdapter.FillPage
        ' Same handling as the untyped Fill, but passes the page bounds through.
        sAssetTypeSet = TryCast(dataSet, sAssetTypeDataSet)
        If Not (sAssetTypeSet Is Nothing) Then
            Return FillPage(sAssetTypeSet, startRow, maxRows)
        Else
            sAssetTypeSet = New sAssetTypeDataSet
            FillPage(sAssetTypeSet, startRow, maxRows)
            dataSet.Merge(sAssetTypeSet)
            Return 0
        End If
    End Function

    'Fills an existing Dataset
    Public Overridable Overloads Function Fill(ByVal dataSet As sAssetTypeDataSet) As Integer Implements IsAssetTypeDataAdapter.Fill
        ' Reuses the search values held in the cached parameters; if GetFillParameters was never
        ' run, no search exists yet and an ArgumentException is thrown.
        If Not fillDataParameters Is Nothing Then
            Me.Fill(dataSet, fillDataParameters(0).Value.ToString, fillDataParameters(1).Value.ToString, fillDataParameters(2).Value.ToString)
        Else
            Throw New ArgumentException
        End If
        Return 0
    End Function

    'Fills a range of rows of an existing Dataset
    Public Overridable Overloads Function FillPage(ByVal dataSet As sAssetTypeDataSet, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer Implements IsAssetTypeDataAdapter.FillPage
        ' Paged form of the overload above, with the same rule that cached parameters must exist.
        If Not fillDataParameters Is Nothing Then
            FillPage(dataSet, fillDataParameters(0).Value.ToString, fillDataParameters(1).Value.ToString, fillDataParameters(2).Value.ToString, startRow, maxRows)
        Else
            Throw New ArgumentException
        End If
        Return 0
    End Function

    ''' <summary>
    ''' Builds and runs the row query for the arguments in AV8strSupp, AV9strCate and AV10strTyp.
    ''' startRow and maxRows select one of three query shapes, and each fetched row is copied into
    ''' sAssetTypeSet. A negative maxRows means all rows.
    ''' </summary>
    Public Sub executePrivate(ByVal startRow As Integer, ByVal maxRows As Integer)
        ' Filter text from the Filter property goes immediately after WHERE, ahead of the three
        ' LIKE conditions.
        Me.m_WhereString = " WHERE " + Me.filterString + "  (T2.[CompanyName] like '%' + @strSupplierName + '%') AND (T3.[AssetCategoryDescription] like '%' + @strCategoryDescription + '%') AND (TM1.[AssetTypeName] like '%' + @strTypeName + '%')"

        ' Any non-negative maxRows is a page request; a first page only needs TOP, while later
        ' pages need the nested query below.
        If maxRows >= 0 Then
            If startRow = 0 Then
                scmdbuf = "SELECT TOP " + maxRows.ToString + "  TM1.[AssetTypeID], TM1.[AssetTypeName], TM1.[AssetTypeDescription], TM1.[AssetTypeModel], TM1.[AssetTypeLength], TM1.[AssetTypeWidth], TM1.[AssetTypeHeight], TM1.[AssetTypeWeight], TM1.[AssetTypeCheckoutLength], TM1.[AssetCategoryID], TM1.[AssetManufacturerID], TM1.[CompanyID], T3.[AssetCategoryDescription], T2.[CompanyName] FROM (([eaAssetType] TM1 INNER JOIN [xCompanies] T2 ON T2.[CompanyID] = TM1.[CompanyID]) INNER JOIN [eaAssetCategory] T3 ON T3.[AssetCategoryID] = TM1.[AssetCategoryID])" + m_WhereString + "" + orderString + ""
            Else
                ' Chooses the word that joins the NOT IN condition: " WHERE " if there is no where
                ' text and " AND " otherwise.
                If String.Compare(m_WhereString.TrimEnd(New Char() {" "c}), "".TrimEnd(New Char() {" "c}), False, System.Globalization.CultureInfo.CurrentCulture) = 0 Then
                    sWhereSep = " WHERE "
                Else
                    sWhereSep = " AND "
                End If
                ' Counting first makes it possible to return without querying when the page lies
                ' wholly past the end.
                Dim recordCount As Integer = GetInternalRecordCount(AV8strSupp, AV9strCate, AV10strTyp)
                ' Clips the page to the rows that exist. With 25 matches, startRow 20 and maxRows
                ' 10, 25 < 30 but 25 >= 20, giving 5; with startRow 30 the result is 0.
                m_TopRowCount = CInt(IIf(recordCount >= (startRow + maxRows), maxRows, IIf(recordCount >= startRow, recordCount - startRow, 0)))
                ' Returning here leaves the DataSet unchanged.
                If m_TopRowCount = 0 Then Return
                ' Pages by key. The innermost TOP startRow list holds the IDs of the rows to skip,
                ' the middle TOP maxRows takes the next IDs in the same order, and the outer
                ' select fetches full columns for those IDs. Paging therefore depends on
                ' AssetTypeID being unique. Without an Order list no ORDER BY is emitted, so which
                ' rows fall in each page is left to the database.
                scmdbuf = "SELECT TM1.[AssetTypeID], TM1.[AssetTypeName], TM1.[AssetTypeDescription], TM1.[AssetTypeModel], TM1.[AssetTypeLength], TM1.[AssetTypeWidth], TM1.[AssetTypeHeight], TM1.[AssetTypeWeight], TM1.[AssetTypeCheckoutLength], TM1.[AssetCategoryID], TM1.[AssetManufacturerID], TM1.[CompanyID], T3.[AssetCategoryDescription], T2.[CompanyName] FROM (([eaAssetType] TM1 INNER JOIN [xCompanies] T2 ON T2.[CompanyID] = TM1.[CompanyID]) INNER JOIN [eaAssetCategory] T3 ON T3.[AssetCategoryID] = TM1.[AssetCategoryID]) WHERE TM1.[AssetTypeID] IN ( SELECT TOP " + maxRows.ToString + " TM1.[AssetTypeID]  FROM (([eaAssetType] TM1 INNER JOIN [xCompanies] T2 ON T2.[CompanyID] = TM1.[CompanyID]) INNER JOIN [eaAssetCategory] T3 ON T3.[AssetCategoryID] = TM1.[AssetCategoryID])" + m_WhereString + "" + sWhereSep + "TM1.[AssetTypeID] NOT IN ( SELECT TOP " + startRow.ToString + " TM1.[AssetTypeID]  FROM (([eaAssetType] TM1 INNER JOIN [xCompanies] T2 ON T2.[CompanyID] = TM1.[CompanyID]) INNER JOIN [eaAssetCategory] T3 ON T3.[AssetCategoryID] = TM1.[AssetCategoryID])" + m_WhereString + "" + Me.orderString + ")" + Me.orderString + ")" + Me.orderString + ""
            End If
        Else
            ' Unpaged form: every match in Order sequence.
            scmdbuf = "SELECT TM1.[AssetTypeID], TM1.[AssetTypeName], TM1.[AssetTypeDescription], TM1.[AssetTypeModel], TM1.[AssetTypeLength], TM1.[AssetTypeWidth], TM1.[AssetTypeHeight], TM1.[AssetTypeWeight], TM1.[AssetTypeCheckoutLength], TM1.[AssetCategoryID], TM1.[AssetManufacturerID], TM1.[CompanyID], T3.[AssetCategoryDescription], T2.[CompanyName] FROM (([eaAssetType] TM1 INNER JOIN [xCompanies] T2 ON T2.[CompanyID] = TM1.[CompanyID]) INNER JOIN [eaAssetCategory] T3 ON T3.[AssetCategoryID] = TM1.[AssetCategoryID])" + m_WhereString + "" + orderString + " "
        End If
        ' The same parameter names serve all three query shapes, because the nested subqueries
        ' repeat the same where text.
        cmeaAssetTypeSelect2 = connDefault.GetCommand(scmdbuf, False)
        If cmeaAssetTypeSelect2.IDbCommand.Parameters.Count = 0 Then
            cmeaAssetTypeSelect2.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@strSupplierName", DbType.String, 50))
            cmeaAssetTypeSelect2.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@strCategoryDescription", DbType.String, 50))
            cmeaAssetTypeSelect2.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@strTypeName", DbType.String, 50))
        End If

        ' The same trim-and-pad as in the count query, so both queries match the same rows.
        lV8strSupp = Deklarit.Utils.StringUtil.PadRight(Deklarit.Utils.StringUtil.RTrim(AV8strSupp), 50, "%")
        lV9strCate = Deklarit.Utils.StringUtil.PadRight(Deklarit.Utils.StringUtil.RTrim(AV9strCate), 50, "%")
        lV10strTyp = Deklarit.Utils.StringUtil.PadRight(Deklarit.Utils.StringUtil.RTrim(AV10strTyp), 50, "%")

        cmeaAssetTypeSelect2.SetParameter(0, lV8strSupp)
        cmeaAssetTypeSelect2.SetParameter(1, lV9strCate)
        cmeaAssetTypeSelect2.SetParameter(2, lV10strTyp)
        cmeaAssetTypeSelect2.ErrorMask = cmeaAssetTypeSelect2.ErrorMask Or ErrorMask.Empty
        eaAssetTypeSelect2 = cmeaAssetTypeSelect2.FetchData()
        Dim i As Integer
        i = 0

        ' Stops when the reader runs out or when maxRows rows have been copied; with maxRows -1
        ' only the reader ends the loop.
        While cmeaAssetTypeSelect2.HasMoreRows AndAlso i <> maxRows

            ' Each getter is passed the matching IsNull flag, which later decides whether the row
            ' gets DBNull; column positions follow the SELECT list.
            m_AssetTypeID = dsDefault.Db.GetInt64(eaAssetTypeSelect2, 0, m__AssetTypeIDIsNull)
            m_AssetTypeName = dsDefault.Db.GetString(eaAssetTypeSelect2, 1, m__AssetTypeNameIsNull)
            m_AssetTypeDescription = dsDefault.Db.GetString(eaAssetTypeSelect2, 2, m__AssetTypeDescriptionIsNull)
            m_AssetTypeModel = dsDefault.Db.GetString(eaAssetTypeSelect2, 3, m__AssetTypeModelIsNull)
            m_AssetTypeLength = dsDefault.Db.GetInt32(eaAssetTypeSelect2, 4, m__AssetTypeLengthIsNull)
            m_AssetTypeWidth = dsDefault.Db.GetInt32(eaAssetTypeSelect2, 5, m__AssetTypeWidthIsNull)
            m_AssetTypeHeight = dsDefault.Db.GetInt32(eaAssetTypeSelect2, 6, m__AssetTypeHeightIsNull)
            m_AssetTypeWeight = dsDefault.Db.GetInt32(eaAssetTypeSelect2, 7, m__AssetTypeWeightIsNull)
            m_AssetTypeCheckoutLength = dsDefault.Db.GetInt32(eaAssetTypeSelect2, 8, m__AssetTypeCheckoutLengthIsNull)
            m_AssetCategoryID = dsDefault.Db.GetInt64(eaAssetTypeSelect2, 9, m__AssetCategoryIDIsNull)
            m_AssetManufacturerID = dsDefault.Db.GetInt32(eaAssetTypeSelect2, 10, m__AssetManufacturerIDIsNull)
            m_CompanyID = dsDefault.Db.GetInt64(eaAssetTypeSelect2, 11, m__CompanyIDIsNull)
            ' Category description and company name are read into fields but are not copied into
            ' the DataRow.
            m_AssetCategoryDescription = dsDefault.Db.GetString(eaAssetTypeSelect2, 12, m__AssetCategoryDescriptionIsNull)
            m_CompanyName = dsDefault.Db.GetString(eaAssetTypeSelect2, 13, m__CompanyNameIsNull)
            m_CompanyName = dsDefault.Db.GetString(eaAssetTypeSelect2, 13, m__CompanyNameIsNull)
            m_AssetCategoryDescription = dsDefault.Db.GetString(eaAssetTypeSelect2, 12, m__AssetCategoryDescriptionIsNull)

            ' The row is created from the target table, so it has that table's columns but is not
            ' in the table until AddRowEaassettype.
            roweaAssetType = sAssetTypeSet.eaAssetType.NeweaAssetTypeRow()
            ' IIf evaluates both branches and returns Object, so the column gets either DBNull or
            ' the boxed scratch value.
            roweaAssetType.Item("AssetTypeID") = IIf(m__AssetTypeIDIsNull, System.Convert.DBNull, m_AssetTypeID)
            roweaAssetType.Item("AssetTypeName") = IIf(m__AssetTypeNameIsNull, System.Convert.DBNull, m_AssetTypeName)
            roweaAssetType.Item("AssetTypeDescription") = IIf(m__AssetTypeDescriptionIsNull, System.Convert.DBNull, m_AssetTypeDescription)
            roweaAssetType.Item("AssetTypeModel") = IIf(m__AssetTypeModelIsNull, System.Convert.DBNull, m_AssetTypeModel)
            roweaAssetType.Item("AssetTypeLength") = IIf(m__AssetTypeLengthIsNull, System.Convert.DBNull, m_AssetTypeLength)
            roweaAssetType.Item("AssetTypeWidth") = IIf(m__AssetTypeWidthIsNull, System.Convert.DBNull, m_AssetTypeWidth)
            roweaAssetType.Item("AssetTypeHeight") = IIf(m__AssetTypeHeightIsNull, System.Convert.DBNull, m_AssetTypeHeight)
            roweaAssetType.Item("AssetTypeWeight") = IIf(m__AssetTypeWeightIsNull, System.Convert.DBNull, m_AssetTypeWeight)
            roweaAssetType.Item("AssetTypeCheckoutLength") = IIf(m__AssetTypeCheckoutLengthIsNull, System.Convert.DBNull, m_AssetTypeCheckoutLength)
            roweaAssetType.Item("AssetCategoryID") = IIf(m__AssetCategoryIDIsNull, System.Convert.DBNull, m_AssetCategoryID)
            roweaAssetType.Item("AssetManufacturerID") = IIf(m__AssetManufacturerIDIsNull, System.Convert.DBNull, m_AssetManufacturerID)
            roweaAssetType.Item("CompanyID") = IIf(m__CompanyIDIsNull, System.Convert.DBNull, m_CompanyID)
            ' Added inside the loop so each row is in the table before the scratch fields are
            ' overwritten for the next record.
            AddRowEaassettype()
            i = i + 1
            ' The result of Read is stored back into HasMoreRows, which is what the loop condition
            ' tests.
            cmeaAssetTypeSelect2.HasMoreRows = eaAssetTypeSelect2.Read()
        End While
        ' The reader is closed before Cleanup releases the data store.
        eaAssetTypeSelect2.Close()
        Cleanup()
    End Sub

    ''' <summary>
    ''' Disposes the data store after each fill or count; callers run it in Finally blocks so it
    ''' also happens on error.
    ''' </summary>
    Protected Sub Cleanup()
        Me.dsDefault.Dispose()
    End Sub

#End Region

#Region " DataRowBuilders Related Methods "

    ''' <summary>
    ''' Adds the row built in roweaAssetType to the eaAssetType table of the current target set.
    ''' </summary>
    Private Sub AddRowEaassettype()
        sAssetTypeSet.eaAssetType.AddeaAssetTypeRow(roweaAssetType)
        ' Marks the row as Unchanged, so freshly loaded data does not appear as pending inserts in
        ' the DataSet.
        roweaAssetType.AcceptChanges()
    End Sub

#End Region

#Region " Support for Filter "

    ''' <summary>
    ''' Extra where text for the row query; reading the property returns the raw text, not the form
    ''' used in SQL.
    ''' </summary>
    Public Property Filter() As String Implements IsAssetTypeDataAdapter.Filter
        Get
            Return filterCondition
        End Get
        Set(ByVal Value As String)
            filterCondition = Value
            ' The built string is kept separately and used by executePrivate on the next fill.
            filterString = QueryHelper.AddFilterString(filterCondition)
        End Set
    End Property

#End Region

#Region " Support for Order "

    ''' <summary>
    ''' Starts with an empty list, so by default queries have no ORDER BY until entries are added.
    ''' </summary>
    Private Sub Init_order_Eaassettype()
        Me.Order = New ArrayList()
    End Sub
#End Region

End Class
