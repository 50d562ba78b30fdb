#Region " Imports "

Option Strict On
Option Explicit On 

Imports System
Imports System.Data
Imports System.Data.Common
Imports System.Reflection
Imports System.Collections

Imports Deklarit.Utils


#End Region

''' <summary>
''' Data Adapter class for the sAssetView data provider: assets with their location, site,
''' condition, department and category. Rows are read where LocationName contains strLocationName,
''' SiteName contains strSiteName, ConditionDescription contains strConditionDescription,
''' AssetSerialNo contains strSerialNo, DepartmentName contains strDepartmentName,
''' AssetCategoryDescription contains strCategoryDescription, AssetNo contains strAssetNo and
''' AssetIsDisposed equals boolIsDisposed (an empty text matches every row). Only reading is
''' supported: Update always throws.
''' </summary>
Public Class sAssetViewDataAdapter
    Implements IDataAdapter, IsAssetViewDataAdapter


#Region " Attributes "

    ''' <summary>
    ''' Typed dataset that receives the rows; each Fill and FillPage sets it before executePrivate
    ''' runs, and the untyped DataSet overloads replace it with a temporary sAssetViewDataSet that
    ''' they then merge into the caller's set.
    ''' </summary>
    Private sAssetViewSet As ZenlaRix.sAssetViewDataSet

    ''' <summary>
    ''' Passed to GetReadWriteConnection on every query; when it is still Nothing, Initialize fills
    ''' it from the thread's named data slot.
    ''' </summary>
    Private daCurrentTransaction As System.Data.IDbTransaction
    ''' <summary>
    ''' Raw text given to Filter, returned unchanged by the getter.
    ''' </summary>
    Private filterCondition As String
    ''' <summary>
    ''' Text produced by QueryHelper.AddFilterString from filterCondition; this converted form, not
    ''' the raw one, is what executePrivate joins into its WHERE clause.
    ''' </summary>
    Private filterString As String
    ''' <summary>
    ''' ORDER BY clause built from Order in the direction each OrderAttribute asks for; empty when
    ''' Order is empty, so the queries then carry no ORDER BY.
    ''' </summary>
    Private orderString As String
    ''' <summary>
    ''' The same clause with every column's direction flipped, rebuilt together with orderString in
    ''' the constructor and in each criteria Fill and FillPage.
    ''' </summary>
    Private reverseOrderString As String
    ''' <summary>
    ''' List of OrderAttribute items behind the Order property; Init_order_Eaasset starts it empty.
    ''' </summary>
    Private orderArray As ArrayList
    ''' <summary>
    ''' In the order of the Attribute enum: GetAttributeName and OrderAttribute index this array by
    ''' the enum value.
    ''' </summary>
    Private Shared attributeNames() As String = { _
                                    "TM1.[AssetID]", _
                                    "T2.[LocationName]", _
                                    "T3.[SiteName]", _
                                    "T5.[ConditionDescription]", _
                                    "TM1.[AssetSerialNo]", _
                                    "T4.[DepartmentName]", _
                                    "T7.[AssetCategoryDescription]", _
                                    "TM1.[AssetNo]", _
                                    "TM1.[AssetIsDisposed]", _
                                    "TM1.[AssetIsCheckedOut]"}

    ''' <summary>
    ''' The eight fill parameters in a fixed order: indexes 0 to 6 are the texts and 7 is the
    ''' Boolean, matching SetFillParameters and the overloads that read the criteria back.
    ''' </summary>
    Private fillDataParameters() As DbParameter
    ''' <summary>
    ''' Row being built in the read loop of executePrivate; AddRowEaasset takes it from this field
    ''' rather than as an argument, so it must be set first.
    ''' </summary>
    Private roweaAsset As sAssetViewDataSet.eaAssetRow
    ''' <summary>
    ''' Result of the last GetInternalRecordCount call, 0 when the count came back as a database
    ''' null.
    ''' </summary>
    Private m_RecordCount As Int32
    ''' <summary>
    ''' Rows left for the requested page, computed only on the paged path of executePrivate where
    ''' startRow is not 0.
    ''' </summary>
    Private m_TopRowCount As Int32
    ''' <summary>
    ''' SQL text of the command being built, shared by the count query and the row query.
    ''' </summary>
    Private scmdbuf As String
    ''' <summary>
    ''' WHERE clause built by executePrivate, reused in the outer query and both subqueries of the
    ''' paged form.
    ''' </summary>
    Private m_WhereString As String
    ''' <summary>
    ''' Joins the paging condition to m_WhereString; since m_WhereString always starts with " WHERE
    ''' " and is never blank there, this becomes " AND ".
    ''' </summary>
    Private sWhereSep As String
    ''' <summary>
    ''' The AV fields hold the criteria as passed to Fill or FillPage; executePrivate and the paging
    ''' count read them, not the method arguments.
    ''' </summary>
    Private AV8strLoca As String
    ''' <summary>
    ''' The lV fields hold the trimmed and '%'-padded forms of the texts that are bound to the LIKE
    ''' parameters.
    ''' </summary>
    Private lV8strLoca As String
    Private AV9strSite As String
    Private lV9strSite As String
    Private AV10strCon As String
    Private lV10strCon As String
    Private AV11strSer As String
    Private lV11strSer As String
    Private AV12strDep As String
    Private lV12strDep As String
    Private AV13strCat As String
    Private lV13strCat As String
    Private AV14strAss As String
    Private lV14strAss As String
    ''' <summary>
    ''' Only compared by equality in SQL, so it is bound as is, with no padding.
    ''' </summary>
    Private AV15boolIs As Boolean
    ''' <summary>
    ''' Each IsNull flag pairs with the m_ value below it; after the Db.Get call for that column,
    ''' the flag decides whether the row gets DBNull or the value.
    ''' </summary>
    Private m__AssetIDIsNull As Boolean
    Private m_AssetID As Long
    Private m__LocationNameIsNull As Boolean
    Private m_LocationName As String
    Private m__SiteNameIsNull As Boolean
    Private m_SiteName As String
    Private m__ConditionDescriptionIsNull As Boolean
    Private m_ConditionDescription As String
    Private m__AssetSerialNoIsNull As Boolean
    Private m_AssetSerialNo As String
    Private m__DepartmentNameIsNull As Boolean
    Private m_DepartmentName As String
    Private m__AssetCategoryDescriptionIsNull As Boolean
    Private m_AssetCategoryDescription As String
    Private m__AssetNoIsNull As Boolean
    Private m_AssetNo As String
    Private m__AssetIsDisposedIsNull As Boolean
    Private m_AssetIsDisposed As Boolean
    Private m__AssetIsCheckedOutIsNull As Boolean
    Private m_AssetIsCheckedOut As Boolean

    ''' <summary>
    ''' Single data store created in the constructor; every connection comes from it and Cleanup
    ''' disposes it.
    ''' </summary>
    Dim dsDefault As Deklarit.Data.DataStore
    ''' <summary>
    ''' Set in Initialize on each Fill and FillPage.
    ''' </summary>
    Dim resourceManager As System.Resources.ResourceManager
    Dim resourceManagerTables As System.Resources.ResourceManager
    ''' <summary>
    ''' Taken again at the start of each Fill, FillPage and GetInternalRecordCount, with
    ''' daCurrentTransaction as it stands at that moment.
    ''' </summary>
    Dim connDefault As Deklarit.Data.ReadWriteConnection
    ''' <summary>
    ''' Command and reader pair 1 runs the COUNT query; pair 2 below runs the row query.
    ''' </summary>
    Dim cmeaAssetSelect1 As Deklarit.Data.ReadWriteCommand
    Dim eaAssetSelect1 As System.Data.IDataReader
    Dim cmeaAssetSelect2 As Deklarit.Data.ReadWriteCommand
    Dim eaAssetSelect2 As System.Data.IDataReader

#End Region


#Region " Properties and methods "

    ''' <summary>
    ''' Sets up the store and an empty Order, so both order strings start as "" until Order is
    ''' changed and a Fill rebuilds them.
    ''' </summary>
    Public Sub New()
        ' Every Fill, FillPage and GetRecordCount uses this single data store. Cleanup disposes it.
        dsDefault = New Deklarit.Data.DataStore(New Deklarit.Data.SqlServer2005Handler(), "System.Data.SqlClient", ZenlaRix.Configuration.ConnectionString, DeklaritTransaction.TransactionSlotName)

        ' Must run before GetOrderString, which reads Order.Count and would raise
        ' NullReferenceException on a list that is Nothing.
        Init_order_Eaasset()
        orderString = GetOrderString(Order, True)
        reverseOrderString = GetOrderString(Order, False)

    End Sub

    ''' <summary>
    ''' The caller may set a transaction here before filling; Initialize only looks at the thread
    ''' slot when this is Nothing.
    ''' </summary>
    Public Property Transaction() As IDbTransaction
        Get
            Transaction = Me.daCurrentTransaction
        End Get
        Set(ByVal Value As IDbTransaction)
            Me.daCurrentTransaction = Value
        End Set
    End Property

    ''' <summary>
    ''' Changes take effect at the next criteria Fill or FillPage, which rebuild the order strings
    ''' from this list; a list that is Nothing makes GetOrderString fail on Count.
    ''' </summary>
    Public Property Order() As ArrayList
        Get
            Order = Me.orderArray
        End Get
        Set(ByVal Value As ArrayList)
            Me.orderArray = Value
        End Set
    End Property

    ''' <summary>
    ''' Builds the ORDER BY clause from Order; with AscendingOrder False the direction of every
    ''' column is flipped. An empty list gives "".
    ''' </summary>
    Public Shared Function GetOrderString(ByVal ListOrder As ArrayList, ByVal AscendingOrder As Boolean) As String
        ' Example with Order holding LocationName ascending and AssetNo descending, AscendingOrder
        ' True: " ORDER BY  T2.[LocationName],  TM1.[AssetNo] DESC".
        Dim strOrder As String = ""
        Dim strSep As String = ""
        If ListOrder.Count > 0 Then
            strSep = " ORDER BY "
        End If

        Dim currentOrder As OrderAttribute
        For Each currentOrder In ListOrder
            ' A column is written plain when its flag equals the requested direction and with DESC
            ' otherwise, so with AscendingOrder False the example becomes " ORDER BY
            ' T2.[LocationName] DESC,  TM1.[AssetNo]".
            If currentOrder.OrderAttributeAscending = AscendingOrder Then
                strOrder = strOrder & strSep & " " & currentOrder.OrderAttributeString
            Else
                strOrder = strOrder & strSep & " " & currentOrder.OrderAttributeString & " DESC"
            End If
            ' Only the first column gets " ORDER BY "; every later one is joined with a comma.
            strSep = ", "
        Next currentOrder

        Return strOrder
    End Function

    ''' <summary>
    ''' Always reports Passthrough; the setter discards the value.
    ''' </summary>
    Public Property MissingMappingAction As MissingMappingAction Implements System.Data.IDataAdapter.MissingMappingAction
        Get
            Return System.Data.MissingMappingAction.Passthrough
        End Get
        Set(value As MissingMappingAction)

        End Set
    End Property

    ''' <summary>
    ''' Always reports Ignore; the setter discards the value.
    ''' </summary>
    Public Property MissingSchemaAction As MissingSchemaAction Implements System.Data.IDataAdapter.MissingSchemaAction
        Get
            Return System.Data.MissingSchemaAction.Ignore
        End Get
        Set(value As MissingSchemaAction)

        End Set
    End Property

    ''' <summary>
    ''' A new empty collection on every get, so mappings added to it are not kept and this adapter
    ''' never reads them.
    ''' </summary>
    Public ReadOnly Property TableMappings As ITableMappingCollection Implements System.Data.IDataAdapter.TableMappings
        Get
            Return New DataTableMappingCollection()
        End Get
    End Property

    ''' <summary>
    ''' Reads nothing from the database: it returns an array of the tables already in dataSet, and a
    ''' zero-length array when the set has no tables.
    ''' </summary>
    Public Overridable Function FillSchema(dataSet As DataSet, schemaType As SchemaType) As DataTable() Implements System.Data.IDataAdapter.FillSchema
        Dim tableArray(dataSet.Tables.Count - 1) As DataTable
        dataSet.Tables.CopyTo(tableArray, 0)
        Return tableArray
    End Function

    ''' <summary>
    ''' This adapter only reads. Writing back through Update is not supported.
    ''' </summary>
    Public Overridable Function Update(dataSet As DataSet) As Integer Implements System.Data.IDataAdapter.Update
        ' Any call to Update raises InvalidOperationException, whatever the dataset holds.
        Throw New InvalidOperationException
    End Function

    ''' <summary>
    ''' Created once; SetFillParameters keeps the values of the last call with criteria, which the
    ''' Fill and FillPage overloads without criteria read back.
    ''' </summary>
    Public Overridable Function GetFillParameters() As IDataParameter() Implements System.Data.IDataAdapter.GetFillParameters
        ' Built only on the first call; later calls return the same array, whose values
        ' SetFillParameters overwrites.
        If fillDataParameters Is Nothing Then

            ' These provider parameters only carry the criteria values; the SQL commands get their
            ' own parameters from dsDefault.GetDbParameter.
            Dim dbProvider As DbProviderFactory = DbProviderFactories.GetFactory("System.Data.SqlClient")
            Dim paramstrLocationName As DbParameter
            paramstrLocationName = dbProvider.CreateParameter()
            paramstrLocationName.ParameterName = "strLocationName"
            paramstrLocationName.DbType = DbType.String
            Dim paramstrSiteName As DbParameter
            paramstrSiteName = dbProvider.CreateParameter()
            paramstrSiteName.ParameterName = "strSiteName"
            paramstrSiteName.DbType = DbType.String
            Dim paramstrConditionDescription As DbParameter
            paramstrConditionDescription = dbProvider.CreateParameter()
            paramstrConditionDescription.ParameterName = "strConditionDescription"
            paramstrConditionDescription.DbType = DbType.String
            Dim paramstrSerialNo As DbParameter
            paramstrSerialNo = dbProvider.CreateParameter()
            paramstrSerialNo.ParameterName = "strSerialNo"
            paramstrSerialNo.DbType = DbType.String
            Dim paramstrDepartmentName As DbParameter
            paramstrDepartmentName = dbProvider.CreateParameter()
            paramstrDepartmentName.ParameterName = "strDepartmentName"
            paramstrDepartmentName.DbType = DbType.String
            Dim paramstrCategoryDescription As DbParameter
            paramstrCategoryDescription = dbProvider.CreateParameter()
            paramstrCategoryDescription.ParameterName = "strCategoryDescription"
            paramstrCategoryDescription.DbType = DbType.String
            Dim paramstrAssetNo As DbParameter
            paramstrAssetNo = dbProvider.CreateParameter()
            paramstrAssetNo.ParameterName = "strAssetNo"
            paramstrAssetNo.DbType = DbType.String
            Dim paramboolIsDisposed As DbParameter
            paramboolIsDisposed = dbProvider.CreateParameter()
            paramboolIsDisposed.ParameterName = "boolIsDisposed"
            paramboolIsDisposed.DbType = DbType.Boolean

            ' The positions in this array are the indexes SetFillParameters writes and the
            ' criteria-less Fill and FillPage read.
            fillDataParameters = {paramstrLocationName, paramstrSiteName, paramstrConditionDescription, paramstrSerialNo, paramstrDepartmentName, paramstrCategoryDescription, paramstrAssetNo, paramboolIsDisposed}

        End If

        Return fillDataParameters
    End Function

    Private Sub SetFillParameters(ByVal strLocationName As String, ByVal strSiteName As String, ByVal strConditionDescription As String, ByVal strSerialNo As String, ByVal strDepartmentName As String, ByVal strCategoryDescription As String, ByVal strAssetNo As String, ByVal boolIsDisposed As Boolean)
        ' Makes sure the array exists before the indexed writes below.
        GetFillParameters()
        fillDataParameters(0).Value = strLocationName
        fillDataParameters(1).Value = strSiteName
        fillDataParameters(2).Value = strConditionDescription
        fillDataParameters(3).Value = strSerialNo
        fillDataParameters(4).Value = strDepartmentName
        fillDataParameters(5).Value = strCategoryDescription
        fillDataParameters(6).Value = strAssetNo
        ' Stored as a Boolean; the criteria-less overloads turn it back through ToString and
        ' Boolean.Parse, True giving "True" and then True again.
        fillDataParameters(7).Value = boolIsDisposed
    End Sub

    ''' <summary>
    ''' Always returns 0, not the number of rows loaded.
    ''' </summary>
    Public Overridable Function Fill(ByVal dataSet As sAssetViewDataSet, ByVal strLocationName As String, ByVal strSiteName As String, ByVal strConditionDescription As String, ByVal strSerialNo As String, ByVal strDepartmentName As String, ByVal strCategoryDescription As String, ByVal strAssetNo As String, ByVal boolIsDisposed As Boolean) As Integer Implements IsAssetViewDataAdapter.Fill
        ' Initialize runs before the connection is taken: it may pick up the thread's transaction.
        Initialize()
        ' The connection is taken after Initialize, so a transaction found in the thread slot is
        ' already in daCurrentTransaction.
        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)
        ' executePrivate adds the rows to this set through AddRowEaasset.
        Me.sAssetViewSet = dataSet
        ' Keeps the criteria so a later Fill(dataSet) or FillPage(dataSet, startRow, maxRows)
        ' without criteria repeats this query.
        SetFillParameters(strLocationName, strSiteName, strConditionDescription, strSerialNo, strDepartmentName, strCategoryDescription, strAssetNo, boolIsDisposed)

        ' executePrivate and the paging count read these fields, so they have to be set before
        ' executePrivate is called.
        AV8strLoca = strLocationName
        AV9strSite = strSiteName
        AV10strCon = strConditionDescription
        AV11strSer = strSerialNo
        AV12strDep = strDepartmentName
        AV13strCat = strCategoryDescription
        AV14strAss = strAssetNo
        AV15boolIs = boolIsDisposed

        ' Rebuilt here so that changes made to Order after construction reach this query.
        orderString = GetOrderString(Order, True)
        reverseOrderString = GetOrderString(Order, False)

        Try

            ' startRow 0 with maxRows -1 takes the unbounded path: no TOP, every matching row is
            ' read.
            executePrivate(0, -1)


        Finally

            ' The store is disposed even when the query throws; on success executePrivate has
            ' already called Cleanup, so it runs twice.
            Me.Cleanup()

        End Try

        ' Returns 0 whatever number of rows was added.
        Return 0

    End Function

    ''' <summary>
    ''' Same steps as the criteria Fill, except that startRow and maxRows reach executePrivate; it
    ''' also always returns 0.
    ''' </summary>
    Public Overridable Function FillPage(ByVal dataSet As sAssetViewDataSet, ByVal strLocationName As String, ByVal strSiteName As String, ByVal strConditionDescription As String, ByVal strSerialNo As String, ByVal strDepartmentName As String, ByVal strCategoryDescription As String, ByVal strAssetNo As String, ByVal boolIsDisposed As Boolean, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer Implements IsAssetViewDataAdapter.FillPage
        Initialize()
        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)
        Me.sAssetViewSet = dataSet
        SetFillParameters(strLocationName, strSiteName, strConditionDescription, strSerialNo, strDepartmentName, strCategoryDescription, strAssetNo, boolIsDisposed)

        AV8strLoca = strLocationName
        AV9strSite = strSiteName
        AV10strCon = strConditionDescription
        AV11strSer = strSerialNo
        AV12strDep = strDepartmentName
        AV13strCat = strCategoryDescription
        AV14strAss = strAssetNo
        AV15boolIs = boolIsDisposed

        orderString = GetOrderString(Order, True)
        reverseOrderString = GetOrderString(Order, False)

        Try

            ' Example: startRow 0 and maxRows 10 gives a TOP 10 query, while startRow 20 and
            ' maxRows 10 asks for rows 21 to 30 in the order set by Order.
            executePrivate(startRow, maxRows)


        Finally

            Me.Cleanup()

        End Try

        Return 0

    End Function

    ''' <summary>
    ''' The count uses the same conditions as Fill, without Filter.
    ''' </summary>
    Public Overridable Function GetRecordCount(ByVal strLocationName As String, ByVal strSiteName As String, ByVal strConditionDescription As String, ByVal strSerialNo As String, ByVal strDepartmentName As String, ByVal strCategoryDescription As String, ByVal strAssetNo As String, ByVal boolIsDisposed As Boolean) As Integer Implements IsAssetViewDataAdapter.GetRecordCount
        ' Initialize is not called here, so the thread slot is not consulted and the count runs
        ' with whatever Transaction already holds.
        Dim intReturnValue As Integer

        Try
            ' Storing the criteria here also changes what a later Fill without criteria will use.
            SetFillParameters(strLocationName, strSiteName, strConditionDescription, strSerialNo, strDepartmentName, strCategoryDescription, strAssetNo, boolIsDisposed)
            intReturnValue = GetInternalRecordCount(strLocationName, strSiteName, strConditionDescription, strSerialNo, strDepartmentName, strCategoryDescription, strAssetNo, boolIsDisposed)

        Finally

            ' The store is disposed once the count has been read, on success and on failure.
            Me.Cleanup()

        End Try

        Return intReturnValue
    End Function

    ''' <summary>
    ''' Counts the rows that meet the criteria; GetRecordCount calls it, and so does executePrivate
    ''' to size a page when startRow is not 0.
    ''' </summary>
    Private Function GetInternalRecordCount(ByVal strLocationName As String, ByVal strSiteName As String, ByVal strConditionDescription As String, ByVal strSerialNo As String, ByVal strDepartmentName As String, ByVal strCategoryDescription As String, ByVal strAssetNo As String, ByVal boolIsDisposed As Boolean) As Integer

        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)
        ' Built locally: unlike executePrivate, it leaves out the Filter text, so the count
        ' ignores Filter.
        Dim whereString As String = " WHERE (T2.[LocationName] like '%' + @strLocationName + '%') AND (T3.[SiteName] like '%' + @strSiteName + '%') AND (T5.[ConditionDescription] like '%' + @strConditionDescription + '%') AND (T1.[AssetSerialNo] like '%' + @strSerialNo + '%') AND (T4.[DepartmentName] like '%' + @strDepartmentName + '%') AND (T7.[AssetCategoryDescription] like '%' + @strCategoryDescription + '%') AND (T1.[AssetNo] like '%' + @strAssetNo + '%') AND (T1.[AssetIsDisposed] = @boolIsDisposed)"

        ' Inner joins: an asset without a matching location, site, department, condition, asset
        ' type or category is not counted, and the category is reached through the asset type.
        scmdbuf = "SELECT COUNT(*) FROM (((((([eaAsset] T1 INNER JOIN [eaLocation] T2 ON T2.[LocationID] = T1.[LocationID]) INNER JOIN [eaSite] T3 ON T3.[SiteID] = T2.[SiteID]) INNER JOIN [xDepartment] T4 ON T4.[DepartmentID] = T1.[DepartmentID]) INNER JOIN [eaCondition] T5 ON T5.[ConditionID] = T1.[ConditionID]) INNER JOIN [eaAssetType] T6 ON T6.[AssetTypeID] = T1.[AssetTypeID]) INNER JOIN [eaAssetCategory] T7 ON T7.[AssetCategoryID] = T6.[AssetCategoryID])" & whereString & "  "
        ' Command 1 is rebuilt on every count, so it does not keep the paging state of the row
        ' query.
        cmeaAssetSelect1 = connDefault.GetCommand(scmdbuf, False)

        ' Parameters are added only to a command that has none; their order must match the
        ' SetParameter indexes 0 to 7 below.
        If cmeaAssetSelect1.IDbCommand.Parameters.Count = 0 Then
            cmeaAssetSelect1.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@strLocationName", System.Data.DbType.String, 50))
            cmeaAssetSelect1.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@strSiteName", System.Data.DbType.String, 50))
            cmeaAssetSelect1.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@strConditionDescription", System.Data.DbType.String, 50))
            cmeaAssetSelect1.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@strSerialNo", System.Data.DbType.String, 50))
            cmeaAssetSelect1.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@strDepartmentName", System.Data.DbType.String, 50))
            cmeaAssetSelect1.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@strCategoryDescription", System.Data.DbType.String, 50))
            cmeaAssetSelect1.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@strAssetNo", System.Data.DbType.String, 50))
            cmeaAssetSelect1.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@boolIsDisposed", System.Data.DbType.Boolean))
        End If

        ' Trailing blanks go and the value is padded to the parameter size with '%': inside
        ' LIKE '%' + @p + '%' the padding matches anything, so an empty value matches every row.
        lV8strLoca = StringUtil.PadRight(StringUtil.RTrim(strLocationName), 50, "%")
        lV9strSite = StringUtil.PadRight(StringUtil.RTrim(strSiteName), 50, "%")
        lV10strCon = StringUtil.PadRight(StringUtil.RTrim(strConditionDescription), 50, "%")
        lV11strSer = StringUtil.PadRight(StringUtil.RTrim(strSerialNo), 50, "%")
        lV12strDep = StringUtil.PadRight(StringUtil.RTrim(strDepartmentName), 50, "%")
        lV13strCat = StringUtil.PadRight(StringUtil.RTrim(strCategoryDescription), 50, "%")
        lV14strAss = StringUtil.PadRight(StringUtil.RTrim(strAssetNo), 50, "%")

        ' Values are bound by position, index 0 going to @strLocationName and index 7 to
        ' @boolIsDisposed.
        cmeaAssetSelect1.SetParameter(0, lV8strLoca)
        cmeaAssetSelect1.SetParameter(1, lV9strSite)
        cmeaAssetSelect1.SetParameter(2, lV10strCon)
        cmeaAssetSelect1.SetParameter(3, lV11strSer)
        cmeaAssetSelect1.SetParameter(4, lV12strDep)
        cmeaAssetSelect1.SetParameter(5, lV13strCat)
        cmeaAssetSelect1.SetParameter(6, lV14strAss)
        cmeaAssetSelect1.SetParameter(7, boolIsDisposed)
        cmeaAssetSelect1.ErrorMask = cmeaAssetSelect1.ErrorMask Or Deklarit.Data.ErrorMask.NoDataFound
        ' COUNT(*) gives a single row with a single column, read once below.
        eaAssetSelect1 = cmeaAssetSelect1.FetchData()

        ' A database null is taken as a count of 0.
        If eaAssetSelect1.IsDBNull(0) Then
            m_RecordCount = 0
        Else
            m_RecordCount = eaAssetSelect1.GetInt32(0)
        End If

        ' The reader is closed before the caller goes on to build the row query on the same
        ' connection.
        eaAssetSelect1.Close()

        Return m_RecordCount

    End Function

    ''' <summary>
    ''' A DataSet that is not a sAssetViewDataSet is filled through a temporary typed set and then
    ''' merged in.
    ''' </summary>
    Public Overridable Function Fill(ByVal dataSet As DataSet) As Integer Implements System.Data.IDataAdapter.Fill, IsAssetViewDataAdapter.Fill
        ' TryCast gives Nothing for any DataSet that is not a sAssetViewDataSet, which selects the
        ' merge branch.
        Me.sAssetViewSet = TryCast(dataSet, sAssetViewDataSet)
        If Not sAssetViewSet Is Nothing Then
            ' Goes through Fill(sAssetViewDataSet), which needs criteria stored by an earlier
            ' call.
            Return Fill(sAssetViewSet)
        Else
            sAssetViewSet = New sAssetViewDataSet
            Fill(sAssetViewSet)
            ' Merge copies the loaded rows into the caller's set; the temporary set stays in
            ' sAssetViewSet.
            dataSet.Merge(sAssetViewSet)
            Return 0
        End If

    End Function

    Public Overridable Function FillPage(ByVal dataSet As DataSet, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer Implements IsAssetViewDataAdapter.FillPage
        ' Same split as Fill(DataSet): a typed set is filled directly, any other set through a
        ' temporary typed set and Merge.
        Me.sAssetViewSet = TryCast(dataSet, sAssetViewDataSet)
        If Not sAssetViewSet Is Nothing Then
            Return FillPage(sAssetViewSet, startRow, maxRows)
        Else
            sAssetViewSet = New sAssetViewDataSet
            FillPage(sAssetViewSet, startRow, maxRows)
            dataSet.Merge(sAssetViewSet)
            Return 0
        End If

    End Function

    ''' <summary>
    ''' Reads the criteria of the last call that had them; with none before, it throws
    ''' ArgumentException.
    ''' </summary>
    Public Overridable Function Fill(ByVal dataSet As sAssetViewDataSet) As Integer Implements IsAssetViewDataAdapter.Fill
        ' fillDataParameters is only non-Nothing once GetFillParameters has run, for example
        ' through an earlier call with criteria.
        If (Not Me.fillDataParameters Is Nothing) Then
            ' The stored values are turned back into text and the Boolean parsed from its text,
            ' then the criteria Fill runs as if called with them directly.
            Fill(dataSet, Me.fillDataParameters(0).Value.ToString, Me.fillDataParameters(1).Value.ToString, Me.fillDataParameters(2).Value.ToString, Me.fillDataParameters(3).Value.ToString, Me.fillDataParameters(4).Value.ToString, Me.fillDataParameters(5).Value.ToString, Me.fillDataParameters(6).Value.ToString, Boolean.Parse(Me.fillDataParameters(7).Value.ToString))
        Else
            ' Raised when no criteria have ever been stored.
            Throw New ArgumentException
        End If
        Return 0
    End Function

    Public Overridable Function FillPage(ByVal dataSet As sAssetViewDataSet, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer Implements IsAssetViewDataAdapter.FillPage
        If (Not Me.fillDataParameters Is Nothing) Then
            ' Reuses the stored criteria with the new page bounds.
            FillPage(dataSet, Me.fillDataParameters(0).Value.ToString, Me.fillDataParameters(1).Value.ToString, Me.fillDataParameters(2).Value.ToString, Me.fillDataParameters(3).Value.ToString, Me.fillDataParameters(4).Value.ToString, Me.fillDataParameters(5).Value.ToString, Me.fillDataParameters(6).Value.ToString, Boolean.Parse(Me.fillDataParameters(7).Value.ToString), startRow, maxRows)
        Else
            ' Raised when no criteria have ever been stored.
            Throw New ArgumentException
        End If
        Return 0
    End Function

    ''' <summary>
    ''' Expects Fill or FillPage to have set connDefault, sAssetViewSet and the criteria first. A
    ''' negative maxRows reads every row, startRow 0 takes the first maxRows rows, and any other
    ''' startRow skips the keys of the first startRow rows.
    ''' </summary>
    Public Sub executePrivate(ByVal startRow As Integer, ByVal maxRows As Integer)

        ' The text from Filter is put straight between WHERE and the conditions.
        m_WhereString = " WHERE " & filterString & "  (T2.[LocationName] like '%' + @strLocationName + '%') AND (T3.[SiteName] like '%' + @strSiteName + '%') AND (T5.[ConditionDescription] like '%' + @strConditionDescription + '%') AND (TM1.[AssetSerialNo] like '%' + @strSerialNo + '%') AND (T4.[DepartmentName] like '%' + @strDepartmentName + '%') AND (T7.[AssetCategoryDescription] like '%' + @strCategoryDescription + '%') AND (TM1.[AssetNo] like '%' + @strAssetNo + '%') AND (TM1.[AssetIsDisposed] = @boolIsDisposed)"

        ' Unbounded form, with maxRows negative: every matching row, sorted by orderString.
        If maxRows < 0 Then scmdbuf = "SELECT TM1.[AssetID], T2.[LocationName], T3.[SiteName], T5.[ConditionDescription], TM1.[AssetSerialNo], T4.[DepartmentName], T7.[AssetCategoryDescription], TM1.[AssetNo], TM1.[AssetIsDisposed], TM1.[AssetIsCheckedOut] FROM (((((([eaAsset] TM1 INNER JOIN [eaLocation] T2 ON T2.[LocationID] = TM1.[LocationID]) INNER JOIN [eaSite] T3 ON T3.[SiteID] = T2.[SiteID]) INNER JOIN [xDepartment] T4 ON T4.[DepartmentID] = TM1.[DepartmentID]) INNER JOIN [eaCondition] T5 ON T5.[ConditionID] = TM1.[ConditionID]) INNER JOIN [eaAssetType] T6 ON T6.[AssetTypeID] = TM1.[AssetTypeID]) INNER JOIN [eaAssetCategory] T7 ON T7.[AssetCategoryID] = T6.[AssetCategoryID])" & _
                m_WhereString & "" & _
                 orderString & " "
        ' maxRows 0 still goes this way; with startRow 0 it builds TOP 0 and the read loop stops
        ' at once because rowCount equals maxRows.
        If maxRows >= 0 Then
            If startRow = 0 Then
                ' First page: TOP maxRows of the filtered and sorted rows, no count query needed.
                scmdbuf = "SELECT TOP " & maxRows.ToString & "  TM1.[AssetID], T2.[LocationName], T3.[SiteName], T5.[ConditionDescription], TM1.[AssetSerialNo], T4.[DepartmentName], T7.[AssetCategoryDescription], TM1.[AssetNo], TM1.[AssetIsDisposed], TM1.[AssetIsCheckedOut] FROM (((((([eaAsset] TM1 INNER JOIN [eaLocation] T2 ON T2.[LocationID] = TM1.[LocationID]) INNER JOIN [eaSite] T3 ON T3.[SiteID] = T2.[SiteID]) INNER JOIN [xDepartment] T4 ON T4.[DepartmentID] = TM1.[DepartmentID]) INNER JOIN [eaCondition] T5 ON T5.[ConditionID] = TM1.[ConditionID]) INNER JOIN [eaAssetType] T6 ON T6.[AssetTypeID] = TM1.[AssetTypeID]) INNER JOIN [eaAssetCategory] T7 ON T7.[AssetCategoryID] = T6.[AssetCategoryID])" & _
                      m_WhereString & "" & _
                      orderString & ""
            Else
                ' Compares the trimmed WHERE text with an empty string to choose between starting
                ' a WHERE and extending one.
                If (m_WhereString.TrimEnd(" "c) = "".TrimEnd(" "c)) Then
                    sWhereSep = " WHERE "
                Else
                    sWhereSep = " AND "
                End If
                Dim lCntAux2 As Integer
                ' Uses the AV criteria; this call also takes a new connection and rebuilds command
                ' 1 before the row query is built.
                lCntAux2 = GetInternalRecordCount(AV8strLoca, AV9strSite, AV10strCon, AV11strSer, AV12strDep, AV13strCat, AV14strAss, AV15boolIs)
                ' Number of rows left for this page; with none, the dataset is left unchanged.
                m_TopRowCount = CType(IIf((lCntAux2 >= (startRow + maxRows)), maxRows, IIf((lCntAux2 >= startRow), lCntAux2 - startRow, 0)), Integer)
                ' Example: count 15 with startRow 20 gives 0 and leaves here before any command is
                ' made; Fill's Finally still calls Cleanup.
                If m_TopRowCount = 0 Then Exit Sub
                ' Paged form: keeps assets whose AssetID is among the first maxRows matching keys
                ' that are NOT IN the first startRow matching keys, all sorted by orderString, so
                ' count 25, startRow 20 and maxRows 10 gives rows 21 to 25.
                scmdbuf = "SELECT TM1.[AssetID], T2.[LocationName], T3.[SiteName], T5.[ConditionDescription], TM1.[AssetSerialNo], T4.[DepartmentName], T7.[AssetCategoryDescription], TM1.[AssetNo], TM1.[AssetIsDisposed], TM1.[AssetIsCheckedOut] FROM (((((([eaAsset] TM1 INNER JOIN [eaLocation] T2 ON T2.[LocationID] = TM1.[LocationID]) INNER JOIN [eaSite] T3 ON T3.[SiteID] = T2.[SiteID]) INNER JOIN [xDepartment] T4 ON T4.[DepartmentID] = TM1.[DepartmentID]) INNER JOIN [eaCondition] T5 ON T5.[ConditionID] = TM1.[ConditionID]) INNER JOIN [eaAssetType] T6 ON T6.[AssetTypeID] = TM1.[AssetTypeID]) INNER JOIN [eaAssetCategory] T7 ON T7.[AssetCategoryID] = T6.[AssetCategoryID])" & _
                " WHERE TM1.[AssetID] IN ( SELECT TOP " & maxRows.ToString & " TM1.[AssetID]  FROM (((((([eaAsset] TM1 INNER JOIN [eaLocation] T2 ON T2.[LocationID] = TM1.[LocationID]) INNER JOIN [eaSite] T3 ON T3.[SiteID] = T2.[SiteID]) INNER JOIN [xDepartment] T4 ON T4.[DepartmentID] = TM1.[DepartmentID]) INNER JOIN [eaCondition] T5 ON T5.[ConditionID] = TM1.[ConditionID]) INNER JOIN [eaAssetType] T6 ON T6.[AssetTypeID] = TM1.[AssetTypeID]) INNER JOIN [eaAssetCategory] T7 ON T7.[AssetCategoryID] = T6.[AssetCategoryID])" & _
                      m_WhereString & "" & _
                     sWhereSep & "TM1.[AssetID] NOT IN ( SELECT TOP " & startRow.ToString & " TM1.[AssetID]  FROM (((((([eaAsset] TM1 INNER JOIN [eaLocation] T2 ON T2.[LocationID] = TM1.[LocationID]) INNER JOIN [eaSite] T3 ON T3.[SiteID] = T2.[SiteID]) INNER JOIN [xDepartment] T4 ON T4.[DepartmentID] = TM1.[DepartmentID]) INNER JOIN [eaCondition] T5 ON T5.[ConditionID] = TM1.[ConditionID]) INNER JOIN [eaAssetType] T6 ON T6.[AssetTypeID] = TM1.[AssetTypeID]) INNER JOIN [eaAssetCategory] T7 ON T7.[AssetCategoryID] = T6.[AssetCategoryID])" & _
                      m_WhereString & "" & _
                       orderString & ")" & _
                      orderString & ")" & _
                      orderString & ""
            End If
        End If

        ' Command 2 carries either of the three query texts built above; the parameters are the
        ' same for all of them.
        cmeaAssetSelect2 = connDefault.GetCommand(scmdbuf, False)

        ' Parameters are added only to a command that has none, in the order of the SetParameter
        ' indexes below; the paged text uses each name three times, filled from the same value.
        If cmeaAssetSelect2.IDbCommand.Parameters.Count = 0 Then
            cmeaAssetSelect2.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@strLocationName", System.Data.DbType.String, 50))
            cmeaAssetSelect2.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@strSiteName", System.Data.DbType.String, 50))
            cmeaAssetSelect2.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@strConditionDescription", System.Data.DbType.String, 50))
            cmeaAssetSelect2.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@strSerialNo", System.Data.DbType.String, 50))
            cmeaAssetSelect2.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@strDepartmentName", System.Data.DbType.String, 50))
            cmeaAssetSelect2.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@strCategoryDescription", System.Data.DbType.String, 50))
            cmeaAssetSelect2.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@strAssetNo", System.Data.DbType.String, 50))
            cmeaAssetSelect2.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@boolIsDisposed", System.Data.DbType.Boolean))
        End If

        ' Trailing blanks go and the value is padded to the parameter size with '%': inside
        ' LIKE '%' + @p + '%' the padding matches anything, so an empty value matches every row.
        lV8strLoca = StringUtil.PadRight(StringUtil.RTrim(AV8strLoca), 50, "%")
        lV9strSite = StringUtil.PadRight(StringUtil.RTrim(AV9strSite), 50, "%")
        lV10strCon = StringUtil.PadRight(StringUtil.RTrim(AV10strCon), 50, "%")
        lV11strSer = StringUtil.PadRight(StringUtil.RTrim(AV11strSer), 50, "%")
        lV12strDep = StringUtil.PadRight(StringUtil.RTrim(AV12strDep), 50, "%")
        lV13strCat = StringUtil.PadRight(StringUtil.RTrim(AV13strCat), 50, "%")
        lV14strAss = StringUtil.PadRight(StringUtil.RTrim(AV14strAss), 50, "%")

        ' Index 0 to 6 take the padded texts, index 7 the Boolean, matching the order in which the
        ' parameters were added.
        cmeaAssetSelect2.SetParameter(0, lV8strLoca)
        cmeaAssetSelect2.SetParameter(1, lV9strSite)
        cmeaAssetSelect2.SetParameter(2, lV10strCon)
        cmeaAssetSelect2.SetParameter(3, lV11strSer)
        cmeaAssetSelect2.SetParameter(4, lV12strDep)
        cmeaAssetSelect2.SetParameter(5, lV13strCat)
        cmeaAssetSelect2.SetParameter(6, lV14strAss)
        cmeaAssetSelect2.SetParameter(7, AV15boolIs)
        cmeaAssetSelect2.ErrorMask = cmeaAssetSelect2.ErrorMask Or Deklarit.Data.ErrorMask.NoDataFound
        ' Unlike the count, this reader may yield many rows, which the loop copies one at a time.
        eaAssetSelect2 = cmeaAssetSelect2.FetchData()

        ' Counts the rows added so far, compared with maxRows in the loop condition.
        Dim rowCount As Integer = 0

        ' With maxRows -1 the counter never equals it, so every row is read.
        While cmeaAssetSelect2.HasMoreRows AndAlso (rowCount <> maxRows)

            ' Ordinals 0 to 9 follow the column order of every SELECT list above and the
            ' attributeNames array.
            m_AssetID = dsDefault.Db.GetInt64(eaAssetSelect2, 0, m__AssetIDIsNull)
            m_LocationName = dsDefault.Db.GetString(eaAssetSelect2, 1, m__LocationNameIsNull)
            m_SiteName = dsDefault.Db.GetString(eaAssetSelect2, 2, m__SiteNameIsNull)
            m_ConditionDescription = dsDefault.Db.GetString(eaAssetSelect2, 3, m__ConditionDescriptionIsNull)
            m_AssetSerialNo = dsDefault.Db.GetString(eaAssetSelect2, 4, m__AssetSerialNoIsNull)
            m_DepartmentName = dsDefault.Db.GetString(eaAssetSelect2, 5, m__DepartmentNameIsNull)
            m_AssetCategoryDescription = dsDefault.Db.GetString(eaAssetSelect2, 6, m__AssetCategoryDescriptionIsNull)
            m_AssetNo = dsDefault.Db.GetString(eaAssetSelect2, 7, m__AssetNoIsNull)
            m_AssetIsDisposed = dsDefault.Db.GetBoolean(eaAssetSelect2, 8, m__AssetIsDisposedIsNull)
            m_AssetIsCheckedOut = dsDefault.Db.GetBoolean(eaAssetSelect2, 9, m__AssetIsCheckedOutIsNull)

            ' Creates a row with the eaAsset table's schema; it is not in the table until
            ' AddRowEaasset runs.
            roweaAsset = sAssetViewSet.eaAsset.NeweaAssetRow

            ' A database null is stored as DBNull instead of the default value read into the m_ fields.
            roweaAsset("AssetID") = IIf(m__AssetIDIsNull, Convert.DBNull, m_AssetID)
            roweaAsset("LocationName") = IIf(m__LocationNameIsNull, Convert.DBNull, m_LocationName)
            roweaAsset("SiteName") = IIf(m__SiteNameIsNull, Convert.DBNull, m_SiteName)
            roweaAsset("ConditionDescription") = IIf(m__ConditionDescriptionIsNull, Convert.DBNull, m_ConditionDescription)
            roweaAsset("AssetSerialNo") = IIf(m__AssetSerialNoIsNull, Convert.DBNull, m_AssetSerialNo)
            roweaAsset("DepartmentName") = IIf(m__DepartmentNameIsNull, Convert.DBNull, m_DepartmentName)
            roweaAsset("AssetCategoryDescription") = IIf(m__AssetCategoryDescriptionIsNull, Convert.DBNull, m_AssetCategoryDescription)
            roweaAsset("AssetNo") = IIf(m__AssetNoIsNull, Convert.DBNull, m_AssetNo)
            roweaAsset("AssetIsDisposed") = IIf(m__AssetIsDisposedIsNull, Convert.DBNull, m_AssetIsDisposed)
            roweaAsset("AssetIsCheckedOut") = IIf(m__AssetIsCheckedOutIsNull, Convert.DBNull, m_AssetIsCheckedOut)

            ' Adds the row now held in roweaAsset to the dataset.
            AddRowEaasset()
            rowCount += 1
            ' The current row has been read before Read moves on; when Read returns False,
            ' HasMoreRows ends the loop.
            cmeaAssetSelect2.HasMoreRows = eaAssetSelect2.Read()
        End While


        ' Closed before Cleanup disposes the store.
        eaAssetSelect2.Close()

        ' Disposes the store at the end of a normal read; the Finally blocks of Fill and FillPage
        ' call Cleanup again.
        Cleanup()

    End Sub


    ''' <summary>
    ''' Disposes the single store made in the constructor; no other code shown here creates a new
    ''' one.
    ''' </summary>
    Protected Sub Cleanup()

        dsDefault.Dispose()

    End Sub

    ' add row to the table eaAsset
    Private Sub AddRowEaasset()

        ' The table adds the row created by NeweaAssetRow, so roweaAsset must hold a row from
        ' sAssetViewSet.eaAsset.
        sAssetViewSet.eaAsset.AddeaAssetRow(roweaAsset)
        ' Marks the row as Unchanged, so the loaded rows are not reported as new in the dataset's
        ' changes.
        roweaAsset.AcceptChanges()

    End Sub

    ''' <summary>
    ''' The value is put into the WHERE clause of every later Fill and FillPage, before the
    ''' conditions of this provider.
    ''' </summary>
    Public Property [Filter]() As String Implements IsAssetViewDataAdapter.Filter
        Get
            ' Returns the text as given, not the converted filterString.
            [Filter] = Me.filterCondition
        End Get
        Set(ByVal Value As String)
            Me.filterCondition = Value
            ' The conversion happens once, when the value is set; executePrivate joins the result
            ' in front of the criteria conditions.
            Me.filterString = Deklarit.Data.QueryHelper.AddFilterString(Me.filterCondition)
        End Set
    End Property

    ''' <summary>
    ''' Starts Order as an empty list, which gives empty order strings.
    ''' </summary>
    Private Sub Init_order_Eaasset()

        Order = New ArrayList

    End Sub

    ''' <summary>
    ''' Converts the enum value to an index into attributeNames, so the enum and the array must keep
    ''' the same order.
    ''' </summary>
    Public Shared Function GetAttributeName(ByVal attribute As Attribute) As String
        ' Example: Attribute.AssetNo is 7, so the result is "TM1.[AssetNo]".
        Return attributeNames(CInt(attribute))
    End Function

#End Region

    ''' <summary>
    ''' Values follow declaration order from 0 (AssetID) to 9 (AssetIsCheckedOut), which is how
    ''' attributeNames is indexed.
    ''' </summary>
    Public Enum Attribute
        AssetID

        LocationName

        SiteName

        ConditionDescription

        AssetSerialNo

        DepartmentName

        AssetCategoryDescription

        AssetNo

        AssetIsDisposed

        AssetIsCheckedOut

    End Enum

    ''' <summary>
    ''' One entry of Order: a column, its direction and its SQL column text, all fixed when the
    ''' object is built.
    ''' </summary>
    Public Class OrderAttribute
        Public OrderAttributeName As Attribute
        Public OrderAttributeAscending As Boolean
        Public OrderAttributeString As String

        Public Sub New(ByVal orderAttributeName As Attribute, ByVal orderAttributeAscending As Boolean)
            Me.OrderAttributeName = orderAttributeName
            Me.OrderAttributeAscending = orderAttributeAscending
            ' Example: New OrderAttribute(Attribute.SiteName, False) stores "T3.[SiteName]", and
            ' GetOrderString(Order, True) writes it with DESC.
            Me.OrderAttributeString = sAssetViewDataAdapter.attributeNames(Me.OrderAttributeName)
        End Sub

        ''' <summary>
        ''' Without a direction the column sorts ascending.
        ''' </summary>
        Public Sub New(ByVal orderAttributeName As Attribute)
            Me.OrderAttributeName = orderAttributeName
            Me.OrderAttributeAscending = True
            Me.OrderAttributeString = sAssetViewDataAdapter.attributeNames(Me.OrderAttributeName)
        End Sub

    End Class

    ''' <summary>
    ''' Clears the state left by earlier calls so that one Fill does not see values from another.
    ''' </summary>
    Private Sub Initialize()
        ' Both managers are set again on every Fill and FillPage.
        resourceManager = Deklarit.Utils.ResourceManager.Instance
        resourceManagerTables = New System.Resources.ResourceManager("Tables", System.Reflection.Assembly.GetExecutingAssembly)

        ' Fill and FillPage write the AV criteria again right after Initialize; these defaults
        ' only cover the gap between the two steps.
        AV8strLoca = ""
        AV9strSite = ""
        AV10strCon = ""
        AV11strSer = ""
        AV12strDep = ""
        AV13strCat = ""
        AV14strAss = ""
        AV15boolIs = False
        ' Clearing the SQL text and WHERE clause keeps text from an earlier query from reaching
        ' this one.
        scmdbuf = ""
        m_WhereString = ""
        lV8strLoca = ""
        lV9strSite = ""
        lV10strCon = ""
        lV11strSer = ""
        lV12strDep = ""
        lV13strCat = ""
        lV14strAss = ""

        m_RecordCount = 0
        sWhereSep = ""

        ' Reset so that a page size from an earlier FillPage does not carry over.
        m_TopRowCount = 0

        ' The values and null flags go back to their defaults; each row in the loop sets them
        ' again before they are read.
        m__AssetIDIsNull = False
        m_AssetID = 0
        m__LocationNameIsNull = False
        m_LocationName = ""
        m__SiteNameIsNull = False
        m_SiteName = ""
        m__ConditionDescriptionIsNull = False
        m_ConditionDescription = ""
        m__AssetSerialNoIsNull = False
        m_AssetSerialNo = ""
        m__DepartmentNameIsNull = False
        m_DepartmentName = ""
        m__AssetCategoryDescriptionIsNull = False
        m_AssetCategoryDescription = ""
        m__AssetNoIsNull = False
        m_AssetNo = ""
        m__AssetIsDisposedIsNull = False
        m_AssetIsDisposed = False
        m__AssetIsCheckedOutIsNull = False
        m_AssetIsCheckedOut = False

        ' When no transaction was set, the transaction stored in the thread's named data slot is
        ' used. If the slot holds nothing, the query runs without one.
        If Transaction Is Nothing Then
            ' Once a transaction has been stored here, Transaction is no longer Nothing, so later
            ' calls keep using it and do not read the slot again.
            Transaction = CType(System.Threading.Thread.GetData(System.Threading.Thread.GetNamedDataSlot(DeklaritTransaction.TransactionSlotName)), System.Data.IDbTransaction)
        End If

    End Sub

End Class
