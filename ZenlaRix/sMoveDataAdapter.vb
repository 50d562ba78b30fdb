' Reads assets matching several text search values and a disposed flag from SQL Server, and loads
' them into the eaAsset table of an sMoveDataSet. Each asset is joined to its location, site,
' department, condition, type and category. Fill and FillPage store the search values, rebuild the
' ORDER BY text from Order, and hand off to executePrivate, which builds the SQL, runs it and
' copies each row into the dataset. GetRecordCount and paged fills share GetInternalRecordCount,
' which counts matches with the same joins and conditions. The adapter only reads: Update throws.
' Every query path works through shared instance fields reset by Initialize, so one instance
' should not run two fills at the same time.
Option Strict Off
Option Explicit On

Imports System
Imports System.Data
Imports System.Data.Common

Imports Deklarit.Data
Imports Deklarit.Utils

''' <summary>
''' Serves both as a general IDataAdapter and through IsMoveDataAdapter, whose typed Fill, FillPage
''' and GetRecordCount overloads take the eight search values directly.
''' </summary>
Public Class sMoveDataAdapter
    Implements System.Data.IDataAdapter, IsMoveDataAdapter

    '-----------------------------
    'Declaration Section
    '-----------------------------

    Private sMoveSet As sMoveDataSet
    ''' <summary>
    ''' Transaction passed to GetReadWriteConnection; if still Nothing when Initialize runs, it is
    ''' taken from the thread's named data slot.
    ''' </summary>
    Private daCurrentTransaction As IDbTransaction

    ''' <summary>
    ''' Raw text given to the Filter property, returned unchanged by its getter.
    ''' </summary>
    Private filterCondition As String
    ''' <summary>
    ''' Filter text as returned by QueryHelper.AddFilterString; executePrivate places it directly
    ''' after WHERE, ahead of the search conditions.
    ''' </summary>
    Private filterString As String
    Private filterStringCond As String

    ''' <summary>
    ''' ORDER BY clause with each attribute in its requested direction, rebuilt from Order at the
    ''' start of every fill so changes to Order made after construction take effect.
    ''' </summary>
    Private orderString As String
    ''' <summary>
    ''' Same ORDER BY clause with every direction flipped.
    ''' </summary>
    Private reverseOrderString As String
    ''' <summary>
    ''' List of OrderAttribute items that make up the sort; starts empty, giving no ORDER BY at all.
    ''' </summary>
    Private orderArray As System.Collections.ArrayList

    ' Parameters for the fill command
    Private fillDataParameters As DbParameter()

    ''' <summary>
    ''' Row under construction inside the executePrivate loop, handed to AddRowEaasset once its
    ''' columns are set.
    ''' </summary>
    Private roweaAsset As sMoveDataSet.eaAssetRow


    ' Fields
    Private m_RecordCount As Integer
    ''' <summary>
    ''' Number of rows a requested page can hold after comparing the match count with startRow and
    ''' maxRows; only its zero case is acted on.
    ''' </summary>
    Private m_TopRowCount As Integer
    ''' <summary>
    ''' The m_ value fields hold the current reader row's columns, and each matching m__...IsNull
    ''' flag records whether that column was NULL, so the row can receive DBNull instead of the
    ''' default value.
    ''' </summary>
    Private m_AssetID As Int64
    Private m_LocationID As Int64
    Private m_SiteID As Int64
    Private m_DepartmentID As Int64
    Private m_ConditionID As Int64
    Private m_AssetTypeID As Int64
    Private m_AssetCategoryID As Int64
    Private scmdbuf As String
    Private m_WhereString As String
    Private sWhereSep As String
    Private AV15boolIs As Boolean
    Private m__AssetIDIsNull As Boolean
    Private m__AssetNoIsNull As Boolean
    Private m__AssetTypeDescriptionIsNull As Boolean
    Private m__SiteDescriptionIsNull As Boolean
    Private m__LocationDescriptionIsNull As Boolean
    Private m__ConditionDescriptionIsNull As Boolean
    Private m__DepartmentNameIsNull As Boolean
    Private m__AssetCategoryDescriptionIsNull As Boolean
    Private m__AssetIsDisposedIsNull As Boolean
    Private m_AssetIsDisposed As Boolean
    Private m__AssetIsCheckedOutIsNull As Boolean
    Private m_AssetIsCheckedOut As Boolean
    Private m__LocationIDIsNull As Boolean
    Private m__SiteIDIsNull As Boolean
    Private m__DepartmentIDIsNull As Boolean
    Private m__ConditionIDIsNull As Boolean
    Private m__AssetTypeIDIsNull As Boolean
    Private m__AssetCategoryIDIsNull As Boolean
    Private m__AssetTypeNameIsNull As Boolean
    Private m__AssetSerialNoIsNull As Boolean
    Private m__SiteNameIsNull As Boolean
    Private m__LocationNameIsNull As Boolean
    ''' <summary>
    ''' The AV fields keep the unpadded search values between Fill/FillPage and executePrivate,
    ''' which pads them itself and also passes them on to GetInternalRecordCount.
    ''' </summary>
    Private AV8strLoca As String
    Private AV9strSite As String
    Private AV10strSer As String
    Private AV11strDep As String
    Private AV12strCat As String
    Private AV13strAss As String
    Private AV14strAss As String
    ''' <summary>
    ''' The lV fields hold the search values after trimming and padding, as bound to the LIKE
    ''' parameters.
    ''' </summary>
    Private lV13strAss As String
    Private lV8strLoca As String
    Private lV9strSite As String
    Private lV10strSer As String
    Private lV11strDep As String
    Private lV12strCat As String
    Private lV14strAss As String
    Private m_AssetNo As String
    Private m_AssetTypeDescription As String
    Private m_SiteDescription As String
    Private m_LocationDescription As String
    Private m_ConditionDescription As String
    Private m_DepartmentName As String
    Private m_AssetCategoryDescription As String
    Private m_AssetTypeName As String
    Private m_AssetSerialNo As String
    Private m_SiteName As String
    Private m_LocationName As String
    ''' <summary>
    ''' Data store built once per adapter for the SqlClient provider, source of connections and
    ''' parameters; Cleanup disposes it after each fill or count.
    ''' </summary>
    Private dsDefault As DataStore
    Private resourceManager As System.Resources.ResourceManager
    Private resourceManagerTables As System.Resources.ResourceManager
    Private connDefault As ReadWriteConnection
    ''' <summary>
    ''' Command and reader for the COUNT(*) query built in GetInternalRecordCount.
    ''' </summary>
    Private cmeaAssetSelect1 As ReadWriteCommand
    Private eaAssetSelect1 As IDataReader
    ''' <summary>
    ''' Command and reader for the row query built in executePrivate.
    ''' </summary>
    Private cmeaAssetSelect2 As ReadWriteCommand
    Private eaAssetSelect2 As IDataReader


    ' Constructors
    Public Sub New()
        ' Uses the configured connection string and the thread slot name that Initialize later
        ' reads for an ambient transaction.
        dsDefault = New DataStore(New SqlServer2005Handler(), "System.Data.SqlClient", Configuration.ConnectionString, DeklaritTransaction.TransactionSlotName)

        ' Order is still empty here, so both order strings come out as empty strings.
        Init_order_Eaasset()
        orderString = GetOrderString(Order, True)
        reverseOrderString = GetOrderString(Order, False)
    End Sub

    ' Transaction

    Public Property Transaction() As System.Data.IDbTransaction
        Get
            Return daCurrentTransaction
        End Get
        Set(ByVal value As System.Data.IDbTransaction)
            daCurrentTransaction = value
        End Set
    End Property

    ' Order
    Public Property Order() As System.Collections.ArrayList
        Get
            Return orderArray
        End Get
        Set(ByVal Value As System.Collections.ArrayList)
            orderArray = Value
        End Set
    End Property

    ''' <summary>
    ''' Builds an ORDER BY clause from the list; an empty list returns "". With AscendingOrder False
    ''' every direction is inverted, so an ascending item gets DESC and a descending item does not.
    ''' </summary>
    Public Shared Function GetOrderString(ByVal ListOrder As System.Collections.ArrayList, ByVal AscendingOrder As Boolean) As String
        Dim attr As OrderAttribute
        Dim result As String = ""
        Dim sep As String = ""

        ' The first item is prefixed with " ORDER BY " and every later one with ", ". For example
        ' AssetNo ascending then DepartmentName descending, with True, gives " ORDER BY
        ' TM1.[AssetNo],  T4.[DepartmentName] DESC".
        If ListOrder.Count > 0 Then
            sep = " ORDER BY "
        End If

        ' Each item must be an OrderAttribute; another object type in the list fails at this cast.
        For Each attr In ListOrder
            ' An item whose own direction matches the requested one is written without a suffix.
            If attr.OrderAttributeAscending = AscendingOrder Then
                result &= sep & " " & attr.OrderAttributeString
            Else
                result &= sep & " " & attr.OrderAttributeString & " DESC"
            End If
            sep = ", "
        Next

        Return result
    End Function

    ' Actions
#Region "IDataAdapter Implementation"
    ''' <summary>
    ''' Always Passthrough; assigned values are discarded.
    ''' </summary>
    Public Property MissingMappingAction() As System.Data.MissingMappingAction Implements System.Data.IDataAdapter.MissingMappingAction
        Get
            Return System.Data.MissingMappingAction.Passthrough
        End Get
        Set(ByVal Value As System.Data.MissingMappingAction)
        End Set
    End Property

    ''' <summary>
    ''' Always Ignore; assigned values are discarded.
    ''' </summary>
    Public Property MissingSchemaAction() As System.Data.MissingSchemaAction Implements System.Data.IDataAdapter.MissingSchemaAction
        Get
            Return System.Data.MissingSchemaAction.Ignore
        End Get
        Set(ByVal Value As System.Data.MissingSchemaAction)
        End Set
    End Property

    Public ReadOnly Property TableMappings() As System.Data.ITableMappingCollection Implements System.Data.IDataAdapter.TableMappings
        Get
            ' A new, empty collection on each read, so mappings added to it are not kept.
            Return New DataTableMappingCollection()
        End Get
    End Property

    ''' <summary>
    ''' Does not query the database: it returns the dataset's existing tables copied into an array,
    ''' and schemaType is not used.
    ''' </summary>
    Public Overridable Function FillSchema(ByVal dataSet As DataSet, ByVal schemaType As SchemaType) As System.Data.DataTable() Implements System.Data.IDataAdapter.FillSchema
        ' The bound Count - 1 is the last index, so the array has exactly Count slots; an empty
        ' dataset gives an empty array.
        Dim tables() As DataTable = New DataTable(dataSet.Tables.Count - 1) {}
        dataSet.Tables.CopyTo(tables, 0)

        Return tables
    End Function

    Public Overridable Function Update(ByVal dataSet As DataSet) As Integer Implements System.Data.IDataAdapter.Update
        ' Every call throws, so changes made to filled rows cannot be written back through this
        ' adapter.
        Throw New InvalidOperationException()
    End Function
#End Region

#Region "Fill()"

#Region "Fill with Parameters"
    ''' <summary>
    ''' Creates the eight parameter objects on first call and returns the same array on later calls.
    ''' Names here lack the "@" prefix and are separate from the parameters bound to the SQL
    ''' commands; they serve only to carry values.
    ''' </summary>
    Public Overridable Function GetFillParameters() As IDataParameter() Implements System.Data.IDataAdapter.GetFillParameters
        If fillDataParameters Is Nothing Then
            Dim factory As System.Data.Common.DbProviderFactory = DbProviderFactories.GetFactory("System.Data.SqlClient")

            Dim parameterstrLocationName As DbParameter = factory.CreateParameter()
            parameterstrLocationName.ParameterName = "strLocationName"
            parameterstrLocationName.DbType = DbType.String
            Dim parameterstrSiteName As DbParameter = factory.CreateParameter()
            parameterstrSiteName.ParameterName = "strSiteName"
            parameterstrSiteName.DbType = DbType.String
            Dim parameterstrSerialNo As DbParameter = factory.CreateParameter()
            parameterstrSerialNo.ParameterName = "strSerialNo"
            parameterstrSerialNo.DbType = DbType.String
            Dim parameterstrDepartmentName As DbParameter = factory.CreateParameter()
            parameterstrDepartmentName.ParameterName = "strDepartmentName"
            parameterstrDepartmentName.DbType = DbType.String
            Dim parameterstrCategoryDescription As DbParameter = factory.CreateParameter()
            parameterstrCategoryDescription.ParameterName = "strCategoryDescription"
            parameterstrCategoryDescription.DbType = DbType.String
            Dim parameterstrAssetNo As DbParameter = factory.CreateParameter()
            parameterstrAssetNo.ParameterName = "strAssetNo"
            parameterstrAssetNo.DbType = DbType.String
            Dim parameterstrAssetTypeDescription As DbParameter = factory.CreateParameter()
            parameterstrAssetTypeDescription.ParameterName = "strAssetTypeDescription"
            parameterstrAssetTypeDescription.DbType = DbType.String
            Dim parameterboolIsDisposed As DbParameter = factory.CreateParameter()
            parameterboolIsDisposed.ParameterName = "boolIsDisposed"
            parameterboolIsDisposed.DbType = DbType.Boolean

            ' Index order in this array is the contract SetFillParameters and the parameterless
            ' Fill/FillPage overloads rely on.
            fillDataParameters = New DbParameter(7) {parameterstrLocationName, parameterstrSiteName, parameterstrSerialNo, parameterstrDepartmentName, parameterstrCategoryDescription, parameterstrAssetNo, parameterstrAssetTypeDescription, parameterboolIsDisposed}
        End If

        Return fillDataParameters
    End Function

    ''' <summary>
    ''' Stores the search values so that a later Fill(dataSet) or FillPage(dataSet, startRow,
    ''' maxRows) can repeat the same search.
    ''' </summary>
    Private Sub SetFillParameters(ByVal strLocationName As String, ByVal strSiteName As String, ByVal strSerialNo As String, ByVal strDepartmentName As String, ByVal strCategoryDescription As String, ByVal strAssetNo As String, ByVal strAssetTypeDescription As String, ByVal boolIsDisposed As Boolean)
        If fillDataParameters Is Nothing Then
            GetFillParameters()
        End If

        fillDataParameters(0).Value = strLocationName
        fillDataParameters(1).Value = strSiteName
        fillDataParameters(2).Value = strSerialNo
        fillDataParameters(3).Value = strDepartmentName
        fillDataParameters(4).Value = strCategoryDescription
        fillDataParameters(5).Value = strAssetNo
        fillDataParameters(6).Value = strAssetTypeDescription
        fillDataParameters(7).Value = boolIsDisposed
    End Sub

    ''' <summary>
    ''' Fills with every matching row and returns 0, not the number of rows loaded.
    ''' </summary>
    Public Overridable Function Fill(ByVal dataSet As sMoveDataSet, ByVal strLocationName As String, ByVal strSiteName As String, ByVal strSerialNo As String, ByVal strDepartmentName As String, ByVal strCategoryDescription As String, ByVal strAssetNo As String, ByVal strAssetTypeDescription As String, ByVal boolIsDisposed As Boolean) As Integer Implements IsMoveDataAdapter.Fill
        ' Initialize must run before the connection is fetched because it may set Transaction from
        ' the thread slot, and before the AV fields are set because it clears them.
        Initialize()
        ' Connection bound to the current transaction, used by both the count and row queries.
        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)

        ' Rows are added to this dataset's eaAsset table, not to a copy.
        sMoveSet = dataSet

        SetFillParameters(strLocationName, strSiteName, strSerialNo, strDepartmentName, strCategoryDescription, strAssetNo, strAssetTypeDescription, boolIsDisposed)

        AV8strLoca = strLocationName
        AV9strSite = strSiteName
        AV10strSer = strSerialNo
        AV11strDep = strDepartmentName
        AV12strCat = strCategoryDescription
        AV13strAss = strAssetNo
        AV14strAss = strAssetTypeDescription
        AV15boolIs = boolIsDisposed

        ' Recomputed so a change to Order since the last fill applies to this one.
        orderString = GetOrderString(Order, True)
        reverseOrderString = GetOrderString(Order, False)

        Try
            ' startRow 0 and maxRows -1 select the unpaged query in executePrivate, and a loop
            ' limit of -1 is never reached, so all rows are read.
            executePrivate(0, -1)
        Finally
            ' Runs even when the query fails, so the data store is disposed on every path.
            Cleanup()
        End Try

        Return 0
    End Function

    ''' <summary>
    ''' Same flow as Fill, but passes startRow and maxRows on to executePrivate to load one page;
    ''' also returns 0.
    ''' </summary>
    Public Overridable Function FillPage(ByVal dataSet As sMoveDataSet, ByVal strLocationName As String, ByVal strSiteName As String, ByVal strSerialNo As String, ByVal strDepartmentName As String, ByVal strCategoryDescription As String, ByVal strAssetNo As String, ByVal strAssetTypeDescription As String, ByVal boolIsDisposed As Boolean, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer Implements IsMoveDataAdapter.FillPage
        Initialize()
        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)

        sMoveSet = dataSet

        SetFillParameters(strLocationName, strSiteName, strSerialNo, strDepartmentName, strCategoryDescription, strAssetNo, strAssetTypeDescription, boolIsDisposed)

        AV8strLoca = strLocationName
        AV9strSite = strSiteName
        AV10strSer = strSerialNo
        AV11strDep = strDepartmentName
        AV12strCat = strCategoryDescription
        AV13strAss = strAssetNo
        AV14strAss = strAssetTypeDescription
        AV15boolIs = boolIsDisposed

        orderString = GetOrderString(Order, True)
        reverseOrderString = GetOrderString(Order, False)

        Try
            executePrivate(startRow, maxRows)
        Finally
            Cleanup()
        End Try

        Return 0
    End Function

    ''' <summary>
    ''' Counts matching rows without loading them, and also stores the search values for later
    ''' parameterless fills. Unlike Fill it does not call Initialize, so Transaction is whatever was
    ''' last assigned.
    ''' </summary>
    Public Overridable Function GetRecordCount(ByVal strLocationName As String, ByVal strSiteName As String, ByVal strSerialNo As String, ByVal strDepartmentName As String, ByVal strCategoryDescription As String, ByVal strAssetNo As String, ByVal strAssetTypeDescription As String, ByVal boolIsDisposed As Boolean) As Integer Implements IsMoveDataAdapter.GetRecordCount
        Dim recordCount As Integer
        Try
            SetFillParameters(strLocationName, strSiteName, strSerialNo, strDepartmentName, strCategoryDescription, strAssetNo, strAssetTypeDescription, boolIsDisposed)
            recordCount = GetInternalRecordCount(strLocationName, strSiteName, strSerialNo, strDepartmentName, strCategoryDescription, strAssetNo, strAssetTypeDescription, boolIsDisposed)
        Finally
            Cleanup()
        End Try
        Return recordCount
    End Function

    ''' <summary>
    ''' Runs SELECT COUNT(*) over the same joins and search conditions as the row query, using alias
    ''' T1 for eaAsset, so the Order and Filter settings are not applied here.
    ''' </summary>
    Private Function GetInternalRecordCount(ByVal strLocationName As String, ByVal strSiteName As String, ByVal strSerialNo As String, ByVal strDepartmentName As String, ByVal strCategoryDescription As String, ByVal strAssetNo As String, ByVal strAssetTypeDescription As String, ByVal boolIsDisposed As Boolean) As Integer
        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)
        ' Each text value is a "contains" match because it is wrapped in '%' on both sides; the
        ' disposed flag must match exactly.
        Dim selectWhere As String = " WHERE (T1.[AssetNo] like '%' + @strAssetNo + '%') AND (T2.[LocationName] like '%' + @strLocationName + '%') AND (T3.[SiteName] like '%' + @strSiteName + '%') AND (T1.[AssetSerialNo] like '%' + @strSerialNo + '%') AND (T4.[DepartmentName] like '%' + @strDepartmentName + '%') AND (T7.[AssetCategoryDescription] like '%' + @strCategoryDescription + '%') AND (T6.[AssetTypeName] like '%' + @strAssetTypeDescription + '%') AND (T1.[AssetIsDisposed] = @boolIsDisposed)"

        scmdbuf = "SELECT COUNT(*) FROM (((((([eaAsset] T1 INNER JOIN [eaLocation] T2 ON T2.[LocationID] = T1.[LocationID]) INNER JOIN [eaSite] T3 ON T3.[SiteID] = T2.[SiteID]) INNER JOIN [xDepartment] T4 ON T4.[DepartmentID] = T1.[DepartmentID]) INNER JOIN [eaCondition] T5 ON T5.[ConditionID] = T1.[ConditionID]) INNER JOIN [eaAssetType] T6 ON T6.[AssetTypeID] = T1.[AssetTypeID]) INNER JOIN [eaAssetCategory] T7 ON T7.[AssetCategoryID] = T6.[AssetCategoryID])" + selectWhere + "  "
        cmeaAssetSelect1 = connDefault.GetCommand(scmdbuf, False)

        ' Parameters are added only when the command has none, so a command that already carries
        ' them is not given duplicates.
        If (cmeaAssetSelect1.IDbCommand.Parameters.Count = 0) Then
            ' The Add order must match the SetParameter indexes below: 0 asset number, 1 location,
            ' 2 site, 3 serial, 4 department, 5 category, 6 type, 7 disposed flag.
            cmeaAssetSelect1.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@strAssetNo", DbType.String, 50))
            cmeaAssetSelect1.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@strLocationName", DbType.String, 50))
            cmeaAssetSelect1.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@strSiteName", DbType.String, 50))
            cmeaAssetSelect1.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@strSerialNo", DbType.String, 50))
            cmeaAssetSelect1.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@strDepartmentName", DbType.String, 50))
            cmeaAssetSelect1.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@strCategoryDescription", DbType.String, 50))
            cmeaAssetSelect1.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@strAssetTypeDescription", DbType.String, 50))
            cmeaAssetSelect1.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@boolIsDisposed", DbType.Boolean))
        End If

        ' Trailing spaces are trimmed and the value is padded to 50 characters with '%'. For
        ' example "AB" becomes "AB" followed by 48 '%', so inside the LIKE pattern the padding
        ' only adds wildcards. An empty value becomes 50 '%' and matches any non-NULL column.
        lV13strAss = StringUtil.PadRight(StringUtil.RTrim(strAssetNo), 50, "%")
        lV8strLoca = StringUtil.PadRight(StringUtil.RTrim(strLocationName), 50, "%")
        lV9strSite = StringUtil.PadRight(StringUtil.RTrim(strSiteName), 50, "%")
        lV10strSer = StringUtil.PadRight(StringUtil.RTrim(strSerialNo), 50, "%")
        lV11strDep = StringUtil.PadRight(StringUtil.RTrim(strDepartmentName), 50, "%")
        lV12strCat = StringUtil.PadRight(StringUtil.RTrim(strCategoryDescription), 50, "%")
        lV14strAss = StringUtil.PadRight(StringUtil.RTrim(strAssetTypeDescription), 50, "%")
        cmeaAssetSelect1.SetParameter(0, lV13strAss)
        cmeaAssetSelect1.SetParameter(1, lV8strLoca)
        cmeaAssetSelect1.SetParameter(2, lV9strSite)
        cmeaAssetSelect1.SetParameter(3, lV10strSer)
        cmeaAssetSelect1.SetParameter(4, lV11strDep)
        cmeaAssetSelect1.SetParameter(5, lV12strCat)
        cmeaAssetSelect1.SetParameter(6, lV14strAss)
        cmeaAssetSelect1.SetParameter(7, boolIsDisposed)


        cmeaAssetSelect1.ErrorMask = cmeaAssetSelect1.ErrorMask Or ErrorMask.MrLock
        eaAssetSelect1 = cmeaAssetSelect1.FetchData()
        ' A NULL count is treated as 0; otherwise the first column is read as a 32-bit integer.
        If eaAssetSelect1.IsDBNull(0) Then
            m_RecordCount = 0
        Else
            m_RecordCount = eaAssetSelect1.GetInt32(0)
        End If

        ' Closed before returning, since executePrivate may call this method while it is still
        ' building its own command.
        eaAssetSelect1.Close()

        Return m_RecordCount
    End Function


    ''' <summary>
    ''' A typed sMoveDataSet is filled directly; any other DataSet gets a new sMoveDataSet filled
    ''' and merged into it. Both paths need stored search values, or the typed overload throws.
    ''' </summary>
    Public Overridable Function Fill(ByVal dataSet As DataSet) As Integer Implements System.Data.IDataAdapter.Fill, IsMoveDataAdapter.Fill
        sMoveSet = TryCast(dataSet, sMoveDataSet)
        If (Not sMoveSet Is Nothing) Then
            Return Fill(sMoveSet)
        End If

        sMoveSet = New sMoveDataSet
        Fill(sMoveSet)
        dataSet.Merge(sMoveSet)
        Return 0

    End Function

    ''' <summary>
    ''' Paged counterpart of Fill(DataSet), with the same typed and merge paths.
    ''' </summary>
    Public Overridable Function FillPage(ByVal dataSet As DataSet, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer Implements IsMoveDataAdapter.FillPage
        sMoveSet = TryCast(dataSet, sMoveDataSet)
        If Not sMoveSet Is Nothing Then
            Return FillPage(sMoveSet, startRow, maxRows)
        End If

        sMoveSet = New sMoveDataSet
        FillPage(sMoveSet, startRow, maxRows)
        dataSet.Merge(sMoveSet)
        Return 0
    End Function

    ''' <summary>
    ''' Repeats the last stored search; throws ArgumentException if no parameters were ever created.
    ''' The values are turned back into strings and the flag re-parsed from "True"/"False", so every
    ''' slot must already hold a value.
    ''' </summary>
    Public Overridable Function Fill(ByVal dataSet As sMoveDataSet) As Integer Implements IsMoveDataAdapter.Fill
        If Not fillDataParameters Is Nothing Then
            Fill(dataSet, fillDataParameters(0).Value.ToString(), fillDataParameters(1).Value.ToString(), fillDataParameters(2).Value.ToString(), fillDataParameters(3).Value.ToString(), fillDataParameters(4).Value.ToString(), fillDataParameters(5).Value.ToString(), fillDataParameters(6).Value.ToString(), Boolean.Parse(fillDataParameters(7).Value.ToString()))
        Else
            Throw New ArgumentException()
        End If

        Return 0
    End Function

    ''' <summary>
    ''' Paged counterpart of Fill(sMoveDataSet), with the same precondition on stored values.
    ''' </summary>
    Public Overridable Function FillPage(ByVal dataSet As sMoveDataSet, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer Implements IsMoveDataAdapter.FillPage
        If Not fillDataParameters Is Nothing Then
            FillPage(dataSet, fillDataParameters(0).Value.ToString(), fillDataParameters(1).Value.ToString(), fillDataParameters(2).Value.ToString(), fillDataParameters(3).Value.ToString(), fillDataParameters(4).Value.ToString(), fillDataParameters(5).Value.ToString(), fillDataParameters(6).Value.ToString(), Boolean.Parse(fillDataParameters(7).Value.ToString()), startRow, maxRows)
        Else
            Throw New ArgumentException()
        End If
        Return 0
    End Function

    ''' <summary>
    ''' Builds one of three queries from maxRows and startRow, binds the padded search values, then
    ''' copies each returned row into sMoveSet.eaAsset, stopping after maxRows rows when maxRows is
    ''' not negative. The AV fields and order strings must be set first.
    ''' </summary>
    Public Sub executePrivate(ByVal startRow As Integer, ByVal maxRows As Integer)

        ' Uses alias TM1 for eaAsset, matching the column texts in attributeNames, so ORDER BY
        ' items from Order resolve against this query.
        m_WhereString = " WHERE " & filterString & "  (TM1.[AssetNo] like '%' + @strAssetNo + '%') AND (T2.[LocationName] like '%' + @strLocationName + '%') AND (T3.[SiteName] like '%' + @strSiteName + '%') AND (TM1.[AssetSerialNo] like '%' + @strSerialNo + '%') AND (T4.[DepartmentName] like '%' + @strDepartmentName + '%') AND (T7.[AssetCategoryDescription] like '%' + @strCategoryDescription + '%') AND (T6.[AssetTypeName] like '%' + @strAssetTypeDescription + '%') AND (TM1.[AssetIsDisposed] = @boolIsDisposed)"

        ' Any non-negative maxRows means paging; a negative maxRows selects every match.
        If Not maxRows < 0 Then
            ' First page: a plain TOP maxRows is enough; maxRows 0 gives TOP 0 and no rows.
            If startRow = 0 Then
                scmdbuf = "SELECT TOP " & maxRows.ToString() & "  TM1.[AssetID], TM1.[AssetNo], T6.[AssetTypeDescription], T3.[SiteDescription], T2.[LocationDescription], T5.[ConditionDescription], T4.[DepartmentName], T7.[AssetCategoryDescription], TM1.[AssetIsDisposed], TM1.[AssetIsCheckedOut], TM1.[LocationID], T2.[SiteID], TM1.[DepartmentID], TM1.[ConditionID], TM1.[AssetTypeID], T6.[AssetCategoryID], T6.[AssetTypeName], TM1.[AssetSerialNo], T3.[SiteName], T2.[LocationName] FROM (((((([eaAsset] TM1 INNER JOIN [eaLocation] T2 ON T2.[LocationID] = TM1.[LocationID]) INNER JOIN [eaSite] T3 ON T3.[SiteID] = T2.[SiteID]) INNER JOIN [xDepartment] T4 ON T4.[DepartmentID] = TM1.[DepartmentID]) INNER JOIN [eaCondition] T5 ON T5.[ConditionID] = TM1.[ConditionID]) INNER JOIN [eaAssetType] T6 ON T6.[AssetTypeID] = TM1.[AssetTypeID]) INNER JOIN [eaAssetCategory] T7 ON T7.[AssetCategoryID] = T6.[AssetCategoryID])" & m_WhereString & "" & orderString & ""
            Else
                ' m_WhereString was just built with a leading WHERE, so the separator that joins
                ' the NOT IN clause comes out as " AND ".
                If m_WhereString.TrimEnd(New Char() {" "c}) = "".TrimEnd(New Char() {" "c}) Then
                    sWhereSep = " WHERE "
                Else
                    sWhereSep = " AND "
                End If
                Dim countFiltered As Integer
                ' Counts matches first so a page past the end is detected without running the row
                ' query.
                countFiltered = GetInternalRecordCount(AV8strLoca, AV9strSite, AV10strSer, AV11strDep, AV12strCat, AV13strAss, AV14strAss, AV15boolIs)

                ' Rows left for this page. With 25 matches, startRow 20 and maxRows 10: 25 >= 30
                ' fails, 25 >= 20 holds, giving 5. With 15 matches the result is 0.
                m_TopRowCount = IIf(countFiltered >= startRow + maxRows, maxRows, IIf(countFiltered >= startRow, countFiltered - startRow, 0))
                If m_TopRowCount = 0 Then
                    ' A page that starts past the last match returns with no rows added.
                    Exit Sub
                End If

                ' Later pages select rows whose AssetID is among the TOP maxRows IDs that are not
                ' among the TOP startRow IDs, both under the same conditions and order. With
                ' startRow 20 and maxRows 10 this skips the first 20 IDs and takes the next 10.
                scmdbuf = "SELECT TM1.[AssetID], TM1.[AssetNo], T6.[AssetTypeDescription], T3.[SiteDescription], T2.[LocationDescription], T5.[ConditionDescription], T4.[DepartmentName], T7.[AssetCategoryDescription], TM1.[AssetIsDisposed], TM1.[AssetIsCheckedOut], TM1.[LocationID], T2.[SiteID], TM1.[DepartmentID], TM1.[ConditionID], TM1.[AssetTypeID], T6.[AssetCategoryID], T6.[AssetTypeName], TM1.[AssetSerialNo], T3.[SiteName], T2.[LocationName] FROM (((((([eaAsset] TM1 INNER JOIN [eaLocation] T2 ON T2.[LocationID] = TM1.[LocationID]) INNER JOIN [eaSite] T3 ON T3.[SiteID] = T2.[SiteID]) INNER JOIN [xDepartment] T4 ON T4.[DepartmentID] = TM1.[DepartmentID]) INNER JOIN [eaCondition] T5 ON T5.[ConditionID] = TM1.[ConditionID]) INNER JOIN [eaAssetType] T6 ON T6.[AssetTypeID] = TM1.[AssetTypeID]) INNER JOIN [eaAssetCategory] T7 ON T7.[AssetCategoryID] = T6.[AssetCategoryID]) WHERE TM1.[AssetID] IN ( SELECT TOP " & maxRows.ToString() & " TM1.[AssetID]  FROM (((((([eaAsset] TM1 INNER JOIN [eaLocation] T2 ON T2.[LocationID] = TM1.[LocationID]) INNER JOIN [eaSite] T3 ON T3.[SiteID] = T2.[SiteID]) INNER JOIN [xDepartment] T4 ON T4.[DepartmentID] = TM1.[DepartmentID]) INNER JOIN [eaCondition] T5 ON T5.[ConditionID] = TM1.[ConditionID]) INNER JOIN [eaAssetType] T6 ON T6.[AssetTypeID] = TM1.[AssetTypeID]) INNER JOIN [eaAssetCategory] T7 ON T7.[AssetCategoryID] = T6.[AssetCategoryID])" & m_WhereString & "" & sWhereSep & "TM1.[AssetID] NOT IN ( SELECT TOP " & startRow.ToString()
                ' orderString appears in both inner subqueries and in the outer query, so
                ' skipping, taking and final output all follow the same sort.
                scmdbuf = scmdbuf & " TM1.[AssetID]  FROM (((((([eaAsset] TM1 INNER JOIN [eaLocation] T2 ON T2.[LocationID] = TM1.[LocationID]) INNER JOIN [eaSite] T3 ON T3.[SiteID] = T2.[SiteID]) INNER JOIN [xDepartment] T4 ON T4.[DepartmentID] = TM1.[DepartmentID]) INNER JOIN [eaCondition] T5 ON T5.[ConditionID] = TM1.[ConditionID]) INNER JOIN [eaAssetType] T6 ON T6.[AssetTypeID] = TM1.[AssetTypeID]) INNER JOIN [eaAssetCategory] T7 ON T7.[AssetCategoryID] = T6.[AssetCategoryID])" & m_WhereString & "" & orderString & ")" & orderString & ")" & orderString & ""
            End If
        Else
            ' Unpaged query: all matches in the current order.
            scmdbuf = "SELECT TM1.[AssetID], TM1.[AssetNo], T6.[AssetTypeDescription], T3.[SiteDescription], T2.[LocationDescription], T5.[ConditionDescription], T4.[DepartmentName], T7.[AssetCategoryDescription], TM1.[AssetIsDisposed], TM1.[AssetIsCheckedOut], TM1.[LocationID], T2.[SiteID], TM1.[DepartmentID], TM1.[ConditionID], TM1.[AssetTypeID], T6.[AssetCategoryID], T6.[AssetTypeName], TM1.[AssetSerialNo], T3.[SiteName], T2.[LocationName] FROM (((((([eaAsset] TM1 INNER JOIN [eaLocation] T2 ON T2.[LocationID] = TM1.[LocationID]) INNER JOIN [eaSite] T3 ON T3.[SiteID] = T2.[SiteID]) INNER JOIN [xDepartment] T4 ON T4.[DepartmentID] = TM1.[DepartmentID]) INNER JOIN [eaCondition] T5 ON T5.[ConditionID] = TM1.[ConditionID]) INNER JOIN [eaAssetType] T6 ON T6.[AssetTypeID] = TM1.[AssetTypeID]) INNER JOIN [eaAssetCategory] T7 ON T7.[AssetCategoryID] = T6.[AssetCategoryID])" & m_WhereString & "" & orderString & " "
        End If

        cmeaAssetSelect2 = connDefault.GetCommand(scmdbuf, False)


        ' As in the count query, parameters are added only once per command, and their order must
        ' match the SetParameter indexes below.
        If (cmeaAssetSelect2.IDbCommand.Parameters.Count = 0) Then
            cmeaAssetSelect2.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@strAssetNo", DbType.String, 50))
            cmeaAssetSelect2.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@strLocationName", DbType.String, 50))
            cmeaAssetSelect2.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@strSiteName", DbType.String, 50))
            cmeaAssetSelect2.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@strSerialNo", DbType.String, 50))
            cmeaAssetSelect2.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@strDepartmentName", DbType.String, 50))
            cmeaAssetSelect2.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@strCategoryDescription", DbType.String, 50))
            cmeaAssetSelect2.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@strAssetTypeDescription", DbType.String, 50))
            cmeaAssetSelect2.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@boolIsDisposed", DbType.Boolean))
        End If

        ' Padded the same way as in GetInternalRecordCount, from the stored AV values rather than
        ' method arguments.
        lV13strAss = StringUtil.PadRight(StringUtil.RTrim(AV13strAss), 50, "%")
        lV8strLoca = StringUtil.PadRight(StringUtil.RTrim(AV8strLoca), 50, "%")
        lV9strSite = StringUtil.PadRight(StringUtil.RTrim(AV9strSite), 50, "%")
        lV10strSer = StringUtil.PadRight(StringUtil.RTrim(AV10strSer), 50, "%")
        lV11strDep = StringUtil.PadRight(StringUtil.RTrim(AV11strDep), 50, "%")
        lV12strCat = StringUtil.PadRight(StringUtil.RTrim(AV12strCat), 50, "%")
        lV14strAss = StringUtil.PadRight(StringUtil.RTrim(AV14strAss), 50, "%")

        cmeaAssetSelect2.SetParameter(0, lV13strAss)
        cmeaAssetSelect2.SetParameter(1, lV8strLoca)
        cmeaAssetSelect2.SetParameter(2, lV9strSite)
        cmeaAssetSelect2.SetParameter(3, lV10strSer)
        cmeaAssetSelect2.SetParameter(4, lV11strDep)
        cmeaAssetSelect2.SetParameter(5, lV12strCat)
        cmeaAssetSelect2.SetParameter(6, lV14strAss)
        cmeaAssetSelect2.SetParameter(7, AV15boolIs)


        cmeaAssetSelect2.ErrorMask = cmeaAssetSelect2.ErrorMask Or ErrorMask.MrLock

        eaAssetSelect2 = cmeaAssetSelect2.FetchData()
        ' i counts rows added; with maxRows -1 it never equals the limit, so the loop runs until
        ' the reader is exhausted.
        Dim i As Integer = 0
        ' The loop reads the current row first and advances with Read at the end, storing whether
        ' another row exists in HasMoreRows.
        Do While cmeaAssetSelect2.HasMoreRows AndAlso i <> maxRows
            ' Each Get call also sets the matching IsNull flag by reference.
            m_AssetID = dsDefault.Db.GetInt64(eaAssetSelect2, 0, m__AssetIDIsNull)
            m_AssetNo = dsDefault.Db.GetString(eaAssetSelect2, 1, m__AssetNoIsNull)
            m_AssetTypeDescription = dsDefault.Db.GetString(eaAssetSelect2, 2, m__AssetTypeDescriptionIsNull)
            m_SiteDescription = dsDefault.Db.GetString(eaAssetSelect2, 3, m__SiteDescriptionIsNull)
            m_LocationDescription = dsDefault.Db.GetString(eaAssetSelect2, 4, m__LocationDescriptionIsNull)
            m_ConditionDescription = dsDefault.Db.GetString(eaAssetSelect2, 5, m__ConditionDescriptionIsNull)
            m_DepartmentName = dsDefault.Db.GetString(eaAssetSelect2, 6, m__DepartmentNameIsNull)
            m_AssetCategoryDescription = dsDefault.Db.GetString(eaAssetSelect2, 7, m__AssetCategoryDescriptionIsNull)
            m_AssetIsDisposed = dsDefault.Db.GetBoolean(eaAssetSelect2, 8, m__AssetIsDisposedIsNull)
            m_AssetIsCheckedOut = dsDefault.Db.GetBoolean(eaAssetSelect2, 9, m__AssetIsCheckedOutIsNull)
            m_LocationID = dsDefault.Db.GetInt64(eaAssetSelect2, 10, m__LocationIDIsNull)
            m_SiteID = dsDefault.Db.GetInt64(eaAssetSelect2, 11, m__SiteIDIsNull)
            m_DepartmentID = dsDefault.Db.GetInt64(eaAssetSelect2, 12, m__DepartmentIDIsNull)
            m_ConditionID = dsDefault.Db.GetInt64(eaAssetSelect2, 13, m__ConditionIDIsNull)
            m_AssetTypeID = dsDefault.Db.GetInt64(eaAssetSelect2, 14, m__AssetTypeIDIsNull)
            m_AssetCategoryID = dsDefault.Db.GetInt64(eaAssetSelect2, 15, m__AssetCategoryIDIsNull)
            m_AssetTypeName = dsDefault.Db.GetString(eaAssetSelect2, 16, m__AssetTypeNameIsNull)
            m_AssetSerialNo = dsDefault.Db.GetString(eaAssetSelect2, 17, m__AssetSerialNoIsNull)
            m_SiteName = dsDefault.Db.GetString(eaAssetSelect2, 18, m__SiteNameIsNull)
            m_LocationName = dsDefault.Db.GetString(eaAssetSelect2, 19, m__LocationNameIsNull)
            m_LocationDescription = dsDefault.Db.GetString(eaAssetSelect2, 4, m__LocationDescriptionIsNull)
            m_SiteID = dsDefault.Db.GetInt64(eaAssetSelect2, 11, m__SiteIDIsNull)
            m_LocationName = dsDefault.Db.GetString(eaAssetSelect2, 19, m__LocationNameIsNull)
            m_SiteDescription = dsDefault.Db.GetString(eaAssetSelect2, 3, m__SiteDescriptionIsNull)
            m_SiteName = dsDefault.Db.GetString(eaAssetSelect2, 18, m__SiteNameIsNull)
            m_DepartmentName = dsDefault.Db.GetString(eaAssetSelect2, 6, m__DepartmentNameIsNull)
            m_ConditionDescription = dsDefault.Db.GetString(eaAssetSelect2, 5, m__ConditionDescriptionIsNull)
            m_AssetTypeDescription = dsDefault.Db.GetString(eaAssetSelect2, 2, m__AssetTypeDescriptionIsNull)
            m_AssetCategoryID = dsDefault.Db.GetInt64(eaAssetSelect2, 15, m__AssetCategoryIDIsNull)
            m_AssetTypeName = dsDefault.Db.GetString(eaAssetSelect2, 16, m__AssetTypeNameIsNull)
            m_AssetCategoryDescription = dsDefault.Db.GetString(eaAssetSelect2, 7, m__AssetCategoryDescriptionIsNull)
            ' Only the ten columns named in the Attribute enum are copied into the row; the ID and
            ' name columns read above stay in fields.
            roweaAsset = sMoveSet.eaAsset.NeweaAssetRow()
            ' A NULL column is stored as DBNull, otherwise the value just read.
            roweaAsset("AssetID") = IIf(m__AssetIDIsNull, Convert.DBNull, m_AssetID)
            roweaAsset("AssetNo") = IIf(m__AssetNoIsNull, Convert.DBNull, m_AssetNo)
            roweaAsset("AssetTypeDescription") = IIf(m__AssetTypeDescriptionIsNull, Convert.DBNull, m_AssetTypeDescription)
            roweaAsset("SiteDescription") = IIf(m__SiteDescriptionIsNull, Convert.DBNull, m_SiteDescription)
            roweaAsset("LocationDescription") = IIf(m__LocationDescriptionIsNull, Convert.DBNull, m_LocationDescription)
            roweaAsset("ConditionDescription") = IIf(m__ConditionDescriptionIsNull, Convert.DBNull, m_ConditionDescription)
            roweaAsset("DepartmentName") = IIf(m__DepartmentNameIsNull, Convert.DBNull, m_DepartmentName)
            roweaAsset("AssetCategoryDescription") = IIf(m__AssetCategoryDescriptionIsNull, Convert.DBNull, m_AssetCategoryDescription)
            roweaAsset("AssetIsDisposed") = IIf(m__AssetIsDisposedIsNull, Convert.DBNull, m_AssetIsDisposed)
            roweaAsset("AssetIsCheckedOut") = IIf(m__AssetIsCheckedOutIsNull, Convert.DBNull, m_AssetIsCheckedOut)
            AddRowEaasset()
            i += 1
            cmeaAssetSelect2.HasMoreRows = eaAssetSelect2.Read()
        Loop

        ' Closes the reader before disposing the data store; Fill and FillPage call Cleanup again
        ' in their Finally blocks.
        eaAssetSelect2.Close()
        Cleanup()
    End Sub

    ''' <summary>
    ''' Disposes the data store created in the constructor; every fill and count ends here, on
    ''' success or failure.
    ''' </summary>
    Protected Sub Cleanup()
        dsDefault.Dispose()
    End Sub

    ''' <summary>
    ''' Adds the row and then calls AcceptChanges, so rows arrive in the Unchanged state rather than
    ''' Added and carry no pending changes.
    ''' </summary>
    Private Sub AddRowEaasset()
        sMoveSet.eaAsset.AddeaAssetRow(roweaAsset)
        roweaAsset.AcceptChanges()
    End Sub
#End Region

#End Region

#Region "Filters and Order"
    ''' <summary>
    ''' Setting a filter also recomputes filterString, which executePrivate places into the WHERE
    ''' clause of the next fill; the count query does not use it.
    ''' </summary>
    Public Property Filter() As String Implements IsMoveDataAdapter.Filter
        Get
            Return filterCondition
        End Get
        Set(ByVal value As String)
            filterCondition = value
            filterString = QueryHelper.AddFilterString(filterCondition)
        End Set
    End Property

    ''' <summary>
    ''' One sort key for Order: the column chosen through Attribute and its direction.
    ''' OrderAttributeString is resolved once when the item is built.
    ''' </summary>
    Public Class OrderAttribute
        Public OrderAttributeName As Attribute
        Public OrderAttributeAscending As Boolean
        Public OrderAttributeString As String

        Public Sub New(ByVal orderAttributeName As Attribute, ByVal orderAttributeAscending As Boolean)
            Me.OrderAttributeName = orderAttributeName
            Me.OrderAttributeAscending = orderAttributeAscending
            ' Indexes attributeNames by the enum's numeric value; for example
            ' Attribute.DepartmentName is 6, giving "T4.[DepartmentName]".
            Me.OrderAttributeString = sMoveDataAdapter.attributeNames(Me.OrderAttributeName)
        End Sub

        ''' <summary>
        ''' Shorthand for an ascending sort key.
        ''' </summary>
        Public Sub New(ByVal orderAttributeName As Attribute)
            Me.OrderAttributeName = orderAttributeName
            Me.OrderAttributeAscending = True
            Me.OrderAttributeString = sMoveDataAdapter.attributeNames(Me.OrderAttributeName)
        End Sub
    End Class

    ''' <summary>
    ''' The numeric value of each member is used as an index into attributeNames, so members and
    ''' array entries must stay in the same order.
    ''' </summary>
    Public Enum Attribute
        AssetID
        AssetNo
        AssetTypeDescription
        SiteDescription
        LocationDescription
        ConditionDescription
        DepartmentName
        AssetCategoryDescription
        AssetIsDisposed
        AssetIsCheckedOut
    End Enum

    Private Sub Init_order_Eaasset()
        Order = New System.Collections.ArrayList()
    End Sub

    ''' <summary>
    ''' Column texts use the aliases of the row query in executePrivate (TM1 for eaAsset, T2 to T7
    ''' for the joined tables) and are valid only inside that query.
    ''' </summary>
    Private Shared attributeNames As String() = New String() {"TM1.[AssetID]", "TM1.[AssetNo]", "T6.[AssetTypeDescription]", "T3.[SiteDescription]", "T2.[LocationDescription]", "T5.[ConditionDescription]", "T4.[DepartmentName]", "T7.[AssetCategoryDescription]", "TM1.[AssetIsDisposed]", "TM1.[AssetIsCheckedOut]"}

    ''' <summary>
    ''' Returns the SQL column text for an attribute; a value outside the ten members throws
    ''' IndexOutOfRangeException.
    ''' </summary>
    Public Shared Function GetAttributeName(ByVal attribute As Attribute) As String
        Return attributeNames(attribute)
    End Function
#End Region

    ''' <summary>
    ''' Resets every piece of per-query state to empty, zero or False so nothing from an earlier
    ''' fill leaks into the next, then picks up an ambient transaction when none was assigned.
    ''' </summary>
    Private Sub Initialize()
        ' Resource Manager
        resourceManager = Deklarit.Utils.ResourceManager.Instance
        resourceManagerTables = New System.Resources.ResourceManager("Tables", System.Reflection.Assembly.GetExecutingAssembly)
        AV8strLoca = ""
        AV9strSite = ""
        AV10strSer = ""
        AV11strDep = ""
        AV12strCat = ""
        AV13strAss = ""
        AV14strAss = ""
        AV15boolIs = False
        scmdbuf = ""
        m_WhereString = ""
        lV13strAss = ""
        lV8strLoca = ""
        lV9strSite = ""
        lV10strSer = ""
        lV11strDep = ""
        lV12strCat = ""
        lV14strAss = ""
        m_RecordCount = 0
        sWhereSep = ""
        m_TopRowCount = 0
        m__AssetIDIsNull = False
        m_AssetID = 0
        m__AssetNoIsNull = False
        m_AssetNo = ""
        m__AssetTypeDescriptionIsNull = False
        m_AssetTypeDescription = ""
        m__SiteDescriptionIsNull = False
        m_SiteDescription = ""
        m__LocationDescriptionIsNull = False
        m_LocationDescription = ""
        m__ConditionDescriptionIsNull = False
        m_ConditionDescription = ""
        m__DepartmentNameIsNull = False
        m_DepartmentName = ""
        m__AssetCategoryDescriptionIsNull = False
        m_AssetCategoryDescription = ""
        m__AssetIsDisposedIsNull = False
        m_AssetIsDisposed = False
        m__AssetIsCheckedOutIsNull = False
        m_AssetIsCheckedOut = False
        m__LocationIDIsNull = False
        m_LocationID = 0
        m__SiteIDIsNull = False
        m_SiteID = 0
        m__DepartmentIDIsNull = False
        m_DepartmentID = 0
        m__ConditionIDIsNull = False
        m_ConditionID = 0
        m__AssetTypeIDIsNull = False
        m_AssetTypeID = 0
        m__AssetCategoryIDIsNull = False
        m_AssetCategoryID = 0
        m__AssetTypeNameIsNull = False
        m_AssetTypeName = ""
        m__AssetSerialNoIsNull = False
        m_AssetSerialNo = ""
        m__SiteNameIsNull = False
        m_SiteName = ""
        m__LocationNameIsNull = False
        m_LocationName = ""

        ' An explicitly assigned Transaction is kept; only a missing one is read from the thread's
        ' named data slot, which may itself hold Nothing.
        If Transaction Is Nothing Then
            Transaction = DirectCast(System.Threading.Thread.GetData(System.Threading.Thread.GetNamedDataSlot(DeklaritTransaction.TransactionSlotName)), IDbTransaction)
        End If
    End Sub
End Class
