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
''' Data Adapter class for the vwCommsAsset data provider: the assets sent to the handheld: the site
''' and location names are their codes, as is the asset type name. Rows are read where SiteName
''' contains strSiteCode, LocationName contains strLocationCode, DepartmentCode contains
''' strDepartmentCode, AssetTypeName contains strAssetTypeCode and AssetIsDisposed equals
''' boolIsDisposed (an empty text matches every row). Only reading is supported: Update always
''' throws.
''' </summary>
Public Class vwCommsAssetDataAdapter
    Implements IDataAdapter, IvwCommsAssetDataAdapter


#Region " Attributes "

    ''' <summary>
    ''' Typed dataset that receives the rows. Each typed Fill and FillPage sets it before
    ''' executePrivate runs, and AddRowEaasset adds every row to its eaAsset table.
    ''' </summary>
    Private vwCommsAssetSet As ZenlaRix.vwCommsAssetDataSet

    ''' <summary>
    ''' Passed to GetReadWriteConnection on every query. When it is Nothing, Initialize fills it
    ''' from the thread's named data slot, so an explicitly assigned transaction takes precedence
    ''' over the slot.
    ''' </summary>
    Private daCurrentTransaction As System.Data.IDbTransaction
    ''' <summary>
    ''' filterCondition keeps the text exactly as assigned to Filter, while filterString keeps the
    ''' form returned by QueryHelper.AddFilterString, which is what executePrivate puts into the
    ''' SQL. Both stay Nothing until Filter is set.
    ''' </summary>
    Private filterCondition As String
    Private filterString As String
    ''' <summary>
    ''' Both are rebuilt from Order in the constructor and again at the start of every typed Fill
    ''' and FillPage, so changes made to Order between calls take effect on the next read.
    ''' </summary>
    Private orderString As String
    Private reverseOrderString As String
    ''' <summary>
    ''' Holds OrderAttribute entries. The constructor starts it as an empty list, which produces no
    ''' ORDER BY clause.
    ''' </summary>
    Private orderArray As ArrayList
    ''' <summary>
    ''' In the order of the Attribute enum: GetAttributeName and OrderAttribute index this array by
    ''' the enum value.
    ''' </summary>
    Private Shared attributeNames() As String = { _
                                    "TM1.[AssetNo]", _
                                    "TM1.[AssetSerialNo]", _
                                    "T5.[AssetTypeName]", _
                                    "T5.[AssetTypeDescription]", _
                                    "T3.[SiteName]", _
                                    "T2.[LocationName]", _
                                    "T4.[DepartmentCode]"}

    ''' <summary>
    ''' Always five parameters in a fixed order: site, location, department, asset type and disposed
    ''' flag. SetFillParameters and the Fill and FillPage overloads without criteria address them by
    ''' index 0 to 4, so that order must not change.
    ''' </summary>
    Private fillDataParameters() As DbParameter
    ''' <summary>
    ''' The row being built in the read loop of executePrivate. It is handed to AddRowEaasset
    ''' through this field rather than as an argument.
    ''' </summary>
    Private roweaAsset As vwCommsAssetDataSet.eaAssetRow
    ''' <summary>
    ''' m_RecordCount holds the last result of GetInternalRecordCount. m_TopRowCount holds the
    ''' number of rows left for the requested page.
    ''' </summary>
    Private m_RecordCount As Int32
    Private m_TopRowCount As Int32
    ''' <summary>
    ''' SQL text of the command most recently built, either the count query or the row query.
    ''' </summary>
    Private scmdbuf As String
    Private m_WhereString As String
    Private sWhereSep As String
    ''' <summary>
    ''' Each AV field keeps a criterion exactly as passed to Fill, so executePrivate and the paging
    ''' count can read it. Each matching lV field holds the trimmed and '%'-padded version that is
    ''' bound to the LIKE parameter.
    ''' </summary>
    Private AV8strSite As String
    Private lV8strSite As String
    Private AV9strLoca As String
    Private lV9strLoca As String
    Private AV10strDep As String
    Private lV10strDep As String
    Private AV11strAss As String
    Private lV11strAss As String
    Private AV12boolIs As Boolean
    ''' <summary>
    ''' One value field and one IsNull flag per selected column. Db.GetString fills both for the
    ''' current reader row, and the flag decides whether the row gets DBNull.
    ''' </summary>
    Private m__AssetNoIsNull As Boolean
    Private m_AssetNo As String
    Private m__AssetSerialNoIsNull As Boolean
    Private m_AssetSerialNo As String
    Private m__AssetTypeNameIsNull As Boolean
    Private m_AssetTypeName As String
    Private m__AssetTypeDescriptionIsNull As Boolean
    Private m_AssetTypeDescription As String
    Private m__SiteNameIsNull As Boolean
    Private m_SiteName As String
    Private m__LocationNameIsNull As Boolean
    Private m_LocationName As String
    Private m__DepartmentCodeIsNull As Boolean
    Private m_DepartmentCode As String

    ''' <summary>
    ''' Created once in the constructor. Every connection and every parameter in this class is
    ''' obtained from it.
    ''' </summary>
    Dim dsDefault As Deklarit.Data.DataStore
    Dim resourceManager As System.Resources.ResourceManager
    Dim resourceManagerTables As System.Resources.ResourceManager
    Dim connDefault As Deklarit.Data.ReadWriteConnection
    ''' <summary>
    ''' Select1 and its reader belong to the COUNT(*) query. Select2 and its reader belong to the
    ''' row query in executePrivate.
    ''' </summary>
    Dim cmeaAssetSelect1 As Deklarit.Data.ReadWriteCommand
    Dim eaAssetSelect1 As System.Data.IDataReader
    Dim cmeaAssetSelect2 As Deklarit.Data.ReadWriteCommand
    Dim eaAssetSelect2 As System.Data.IDataReader

#End Region


#Region " Properties and methods "

    Public Sub New()
        ' Every Fill, FillPage and GetRecordCount uses this single data store. Cleanup disposes it.
        dsDefault = New Deklarit.Data.DataStore(New Deklarit.Data.SqlServer2005Handler(), "System.Data.SqlClient", ZenlaRix.Configuration.ConnectionString, DeklaritTransaction.TransactionSlotName)

        ' Order starts empty, so both order strings come out as "" until entries are added.
        Init_order_Eaasset()
        orderString = GetOrderString(Order, True)
        reverseOrderString = GetOrderString(Order, False)

    End Sub

    ''' <summary>
    ''' Can be set before a Fill so the reads join an open transaction. Initialize leaves a
    ''' non-Nothing value as it is.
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
    ''' Assigning a new list replaces the ordering. Every element must be an OrderAttribute, because
    ''' GetOrderString converts each element to that type in its For Each loop.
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
        ' Example: Order holds SiteName ascending and AssetNo descending. With AscendingOrder
        ' True, the first pass gives " ORDER BY  T3.[SiteName]" and the second appends ",
        ' TM1.[AssetNo] DESC". With False the result is " ORDER BY  T3.[SiteName] DESC,
        ' TM1.[AssetNo]".
        Dim strOrder As String = ""
        Dim strSep As String = ""
        ' Count is read directly, so ListOrder must not be Nothing. The separator switches to ", "
        ' after the first column.
        If ListOrder.Count > 0 Then
            strSep = " ORDER BY "
        End If

        Dim currentOrder As OrderAttribute
        For Each currentOrder In ListOrder
            If currentOrder.OrderAttributeAscending = AscendingOrder Then
                strOrder = strOrder & strSep & " " & currentOrder.OrderAttributeString
            Else
                strOrder = strOrder & strSep & " " & currentOrder.OrderAttributeString & " DESC"
            End If
            strSep = ", "
        Next currentOrder

        Return strOrder
    End Function

    ''' <summary>
    ''' The getter always returns Passthrough and the setter discards the value it is given.
    ''' </summary>
    Public Property MissingMappingAction As MissingMappingAction Implements System.Data.IDataAdapter.MissingMappingAction
        Get
            Return System.Data.MissingMappingAction.Passthrough
        End Get
        Set(value As MissingMappingAction)

        End Set
    End Property

    ''' <summary>
    ''' The getter always returns Ignore, and an assigned value is not kept.
    ''' </summary>
    Public Property MissingSchemaAction As MissingSchemaAction Implements System.Data.IDataAdapter.MissingSchemaAction
        Get
            Return System.Data.MissingSchemaAction.Ignore
        End Get
        Set(value As MissingSchemaAction)

        End Set
    End Property

    ''' <summary>
    ''' Each read returns a new, empty collection, so mappings added to it are not kept by the
    ''' adapter.
    ''' </summary>
    Public ReadOnly Property TableMappings As ITableMappingCollection Implements System.Data.IDataAdapter.TableMappings
        Get
            Return New DataTableMappingCollection()
        End Get
    End Property

    ''' <summary>
    ''' Returns the tables that already exist in dataSet. No schema is read from the database and
    ''' schemaType is not used. An empty dataset yields a zero-length array, because the upper bound
    ''' is -1.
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
        Throw New InvalidOperationException
    End Function

    ''' <summary>
    ''' Created once; SetFillParameters keeps the values of the last call with criteria, which the
    ''' Fill and FillPage overloads without criteria read back.
    ''' </summary>
    Public Overridable Function GetFillParameters() As IDataParameter() Implements System.Data.IDataAdapter.GetFillParameters
        ' Parameters are created through the SqlClient provider factory with names and types only.
        ' They receive values in SetFillParameters.
        If fillDataParameters Is Nothing Then

            Dim dbProvider As DbProviderFactory = DbProviderFactories.GetFactory("System.Data.SqlClient")
            Dim paramstrSiteCode As DbParameter
            paramstrSiteCode = dbProvider.CreateParameter()
            paramstrSiteCode.ParameterName = "strSiteCode"
            paramstrSiteCode.DbType = DbType.String
            Dim paramstrLocationCode As DbParameter
            paramstrLocationCode = dbProvider.CreateParameter()
            paramstrLocationCode.ParameterName = "strLocationCode"
            paramstrLocationCode.DbType = DbType.String
            Dim paramstrDepartmentCode As DbParameter
            paramstrDepartmentCode = dbProvider.CreateParameter()
            paramstrDepartmentCode.ParameterName = "strDepartmentCode"
            paramstrDepartmentCode.DbType = DbType.String
            Dim paramstrAssetTypeCode As DbParameter
            paramstrAssetTypeCode = dbProvider.CreateParameter()
            paramstrAssetTypeCode.ParameterName = "strAssetTypeCode"
            paramstrAssetTypeCode.DbType = DbType.String
            Dim paramboolIsDisposed As DbParameter
            paramboolIsDisposed = dbProvider.CreateParameter()
            paramboolIsDisposed.ParameterName = "boolIsDisposed"
            paramboolIsDisposed.DbType = DbType.Boolean

            ' The array order here fixes the indexes used everywhere else in the class.
            fillDataParameters = {paramstrSiteCode, paramstrLocationCode, paramstrDepartmentCode, paramstrAssetTypeCode, paramboolIsDisposed}

        End If

        Return fillDataParameters
    End Function

    Private Sub SetFillParameters(ByVal strSiteCode As String, ByVal strLocationCode As String, ByVal strDepartmentCode As String, ByVal strAssetTypeCode As String, ByVal boolIsDisposed As Boolean)
        ' Guarantees the array exists before it is indexed below.
        GetFillParameters()
        fillDataParameters(0).Value = strSiteCode
        fillDataParameters(1).Value = strLocationCode
        fillDataParameters(2).Value = strDepartmentCode
        fillDataParameters(3).Value = strAssetTypeCode
        ' Stored as a Boolean. The overloads without criteria read it back with ToString and
        ' Boolean.Parse, which round-trips "True" and "False".
        fillDataParameters(4).Value = boolIsDisposed
    End Sub

    ''' <summary>
    ''' Always returns 0, not the number of rows loaded.
    ''' </summary>
    Public Overridable Function Fill(ByVal dataSet As vwCommsAssetDataSet, ByVal strSiteCode As String, ByVal strLocationCode As String, ByVal strDepartmentCode As String, ByVal strAssetTypeCode As String, ByVal boolIsDisposed As Boolean) As Integer Implements IvwCommsAssetDataAdapter.Fill
        ' Initialize runs before the connection is taken: it may pick up the thread's transaction.
        Initialize()
        ' Taken after Initialize, so a transaction picked up from the thread slot is already in
        ' daCurrentTransaction.
        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)
        Me.vwCommsAssetSet = dataSet
        ' Records the criteria so that later calls to Fill or FillPage without arguments repeat
        ' this query.
        SetFillParameters(strSiteCode, strLocationCode, strDepartmentCode, strAssetTypeCode, boolIsDisposed)

        ' Copied after Initialize has blanked these fields. executePrivate and the paging count
        ' read the criteria from here.
        AV8strSite = strSiteCode
        AV9strLoca = strLocationCode
        AV10strDep = strDepartmentCode
        AV11strAss = strAssetTypeCode
        AV12boolIs = boolIsDisposed

        orderString = GetOrderString(Order, True)
        reverseOrderString = GetOrderString(Order, False)

        Try

            ' startRow 0 and maxRows -1 select the unpaged branch of executePrivate, so every
            ' matching row is loaded.
            executePrivate(0, -1)


        Finally

            Me.Cleanup()

        End Try

        Return 0

    End Function

    ''' <summary>
    ''' Follows the same steps as the typed Fill but passes the page bounds through. For example,
    ''' startRow 20 and maxRows 10 load rows 21 to 30 of the ordered result.
    ''' </summary>
    Public Overridable Function FillPage(ByVal dataSet As vwCommsAssetDataSet, ByVal strSiteCode As String, ByVal strLocationCode As String, ByVal strDepartmentCode As String, ByVal strAssetTypeCode As String, ByVal boolIsDisposed As Boolean, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer Implements IvwCommsAssetDataAdapter.FillPage
        Initialize()
        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)
        Me.vwCommsAssetSet = dataSet
        SetFillParameters(strSiteCode, strLocationCode, strDepartmentCode, strAssetTypeCode, boolIsDisposed)

        AV8strSite = strSiteCode
        AV9strLoca = strLocationCode
        AV10strDep = strDepartmentCode
        AV11strAss = strAssetTypeCode
        AV12boolIs = boolIsDisposed

        orderString = GetOrderString(Order, True)
        reverseOrderString = GetOrderString(Order, False)

        Try

            executePrivate(startRow, maxRows)


        Finally

            Me.Cleanup()

        End Try

        Return 0

    End Function

    ''' <summary>
    ''' The count uses the same conditions as Fill, without Filter.
    ''' </summary>
    Public Overridable Function GetRecordCount(ByVal strSiteCode As String, ByVal strLocationCode As String, ByVal strDepartmentCode As String, ByVal strAssetTypeCode As String, ByVal boolIsDisposed As Boolean) As Integer Implements IvwCommsAssetDataAdapter.GetRecordCount
        Dim intReturnValue As Integer

        Try
            ' GetRecordCount does not call Initialize. Storing the criteria here still makes them
            ' the defaults for later Fill and FillPage calls without arguments.
            SetFillParameters(strSiteCode, strLocationCode, strDepartmentCode, strAssetTypeCode, boolIsDisposed)
            intReturnValue = GetInternalRecordCount(strSiteCode, strLocationCode, strDepartmentCode, strAssetTypeCode, boolIsDisposed)

        Finally

            Me.Cleanup()

        End Try

        Return intReturnValue
    End Function

    ''' <summary>
    ''' Used both by GetRecordCount and by executePrivate when it computes a page. It joins the same
    ''' four tables with inner joins, so an asset without a matching location, site, department or
    ''' asset type row is neither counted nor read.
    ''' </summary>
    Private Function GetInternalRecordCount(ByVal strSiteCode As String, ByVal strLocationCode As String, ByVal strDepartmentCode As String, ByVal strAssetTypeCode As String, ByVal boolIsDisposed As Boolean) As Integer

        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)
        Dim whereString As String = " WHERE (T3.[SiteName] like '%' + @strSiteCode + '%') AND (T2.[LocationName] like '%' + @strLocationCode + '%') AND (T4.[DepartmentCode] like '%' + @strDepartmentCode + '%') AND (T5.[AssetTypeName] like '%' + @strAssetTypeCode + '%') AND (T1.[AssetIsDisposed] = @boolIsDisposed)"

        ' The WHERE clause is appended directly after the closing parenthesis of the joins, giving
        ' "... T1.[AssetTypeID]) WHERE (T3.[SiteName] like ...".
        scmdbuf = "SELECT COUNT(*) FROM (((([eaAsset] T1 INNER JOIN [eaLocation] T2 ON T2.[LocationID] = T1.[LocationID]) INNER JOIN [eaSite] T3 ON T3.[SiteID] = T2.[SiteID]) INNER JOIN [xDepartment] T4 ON T4.[DepartmentID] = T1.[DepartmentID]) INNER JOIN [eaAssetType] T5 ON T5.[AssetTypeID] = T1.[AssetTypeID])" & whereString & "  "
        cmeaAssetSelect1 = connDefault.GetCommand(scmdbuf, False)

        ' Parameters are added only while the command has none. The positions 0 to 4 added here
        ' are the indexes used by SetParameter below.
        If cmeaAssetSelect1.IDbCommand.Parameters.Count = 0 Then
            cmeaAssetSelect1.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@strSiteCode", System.Data.DbType.String, 50))
            cmeaAssetSelect1.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@strLocationCode", System.Data.DbType.String, 50))
            cmeaAssetSelect1.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@strDepartmentCode", System.Data.DbType.String, 50))
            cmeaAssetSelect1.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@strAssetTypeCode", System.Data.DbType.String, 50))
            cmeaAssetSelect1.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@boolIsDisposed", System.Data.DbType.Boolean))
        End If

        ' Trailing blanks go and the value is padded to the parameter size with '%': inside
        ' LIKE '%' + @p + '%' the padding matches anything, so an empty value matches every row.
        lV8strSite = StringUtil.PadRight(StringUtil.RTrim(strSiteCode), 50, "%")
        lV9strLoca = StringUtil.PadRight(StringUtil.RTrim(strLocationCode), 50, "%")
        lV10strDep = StringUtil.PadRight(StringUtil.RTrim(strDepartmentCode), 50, "%")
        lV11strAss = StringUtil.PadRight(StringUtil.RTrim(strAssetTypeCode), 50, "%")

        ' Values are bound by position, so they must follow the order of the Add calls above.
        cmeaAssetSelect1.SetParameter(0, lV8strSite)
        cmeaAssetSelect1.SetParameter(1, lV9strLoca)
        cmeaAssetSelect1.SetParameter(2, lV10strDep)
        cmeaAssetSelect1.SetParameter(3, lV11strAss)
        cmeaAssetSelect1.SetParameter(4, boolIsDisposed)
        cmeaAssetSelect1.ErrorMask = cmeaAssetSelect1.ErrorMask Or Deklarit.Data.ErrorMask.NoDataFound
        eaAssetSelect1 = cmeaAssetSelect1.FetchData()

        ' A null count is read as 0 rather than passed to GetInt32.
        If eaAssetSelect1.IsDBNull(0) Then
            m_RecordCount = 0
        Else
            m_RecordCount = eaAssetSelect1.GetInt32(0)
        End If

        eaAssetSelect1.Close()

        Return m_RecordCount

    End Function

    ''' <summary>
    ''' A DataSet that is not a vwCommsAssetDataSet is filled through a temporary typed set and then
    ''' merged in.
    ''' </summary>
    Public Overridable Function Fill(ByVal dataSet As DataSet) As Integer Implements System.Data.IDataAdapter.Fill, IvwCommsAssetDataAdapter.Fill
        ' TryCast gives Nothing for any DataSet that is not the typed set, which selects the merge
        ' path.
        Me.vwCommsAssetSet = TryCast(dataSet, vwCommsAssetDataSet)
        If Not vwCommsAssetSet Is Nothing Then
            Return Fill(vwCommsAssetSet)
        Else
            vwCommsAssetSet = New vwCommsAssetDataSet
            Fill(vwCommsAssetSet)
            ' The typed rows are merged into the caller's set. This path returns 0 whatever the
            ' typed Fill returns.
            dataSet.Merge(vwCommsAssetSet)
            Return 0
        End If

    End Function

    Public Overridable Function FillPage(ByVal dataSet As DataSet, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer Implements IvwCommsAssetDataAdapter.FillPage
        ' Same dispatch as the untyped Fill, with the page bounds passed through to the typed
        ' overload.
        Me.vwCommsAssetSet = TryCast(dataSet, vwCommsAssetDataSet)
        If Not vwCommsAssetSet Is Nothing Then
            Return FillPage(vwCommsAssetSet, startRow, maxRows)
        Else
            vwCommsAssetSet = New vwCommsAssetDataSet
            FillPage(vwCommsAssetSet, startRow, maxRows)
            dataSet.Merge(vwCommsAssetSet)
            Return 0
        End If

    End Function

    ''' <summary>
    ''' Reads the criteria of the last call that had them; with none before, it throws
    ''' ArgumentException.
    ''' </summary>
    Public Overridable Function Fill(ByVal dataSet As vwCommsAssetDataSet) As Integer Implements IvwCommsAssetDataAdapter.Fill
        ' Replays the stored criteria. The strings come back through ToString, and the flag is
        ' recovered with Boolean.Parse.
        If (Not Me.fillDataParameters Is Nothing) Then
            Fill(dataSet, Me.fillDataParameters(0).Value.ToString, Me.fillDataParameters(1).Value.ToString, Me.fillDataParameters(2).Value.ToString, Me.fillDataParameters(3).Value.ToString, Boolean.Parse(Me.fillDataParameters(4).Value.ToString))
        Else
            Throw New ArgumentException
        End If
        Return 0
    End Function

    Public Overridable Function FillPage(ByVal dataSet As vwCommsAssetDataSet, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer Implements IvwCommsAssetDataAdapter.FillPage
        ' Same replay as the typed Fill without criteria, with startRow and maxRows forwarded
        ' unchanged.
        If (Not Me.fillDataParameters Is Nothing) Then
            FillPage(dataSet, Me.fillDataParameters(0).Value.ToString, Me.fillDataParameters(1).Value.ToString, Me.fillDataParameters(2).Value.ToString, Me.fillDataParameters(3).Value.ToString, Boolean.Parse(Me.fillDataParameters(4).Value.ToString), startRow, maxRows)
        Else
            Throw New ArgumentException
        End If
        Return 0
    End Function

    ''' <summary>
    ''' Expects Fill or FillPage to have set connDefault, vwCommsAssetSet and the criteria first. A
    ''' negative maxRows reads every row, startRow 0 takes the first maxRows rows, and any other
    ''' startRow skips the keys of the first startRow rows.
    ''' </summary>
    Public Sub executePrivate(ByVal startRow As Integer, ByVal maxRows As Integer)

        ' The text from Filter is put straight between WHERE and the conditions.
        m_WhereString = " WHERE " & filterString & "  (T3.[SiteName] like '%' + @strSiteCode + '%') AND (T2.[LocationName] like '%' + @strLocationCode + '%') AND (T4.[DepartmentCode] like '%' + @strDepartmentCode + '%') AND (T5.[AssetTypeName] like '%' + @strAssetTypeCode + '%') AND (TM1.[AssetIsDisposed] = @boolIsDisposed)"

        ' maxRows below zero builds the plain query: every matching row, sorted by orderString.
        If maxRows < 0 Then scmdbuf = "SELECT TM1.[AssetNo], TM1.[AssetSerialNo], T5.[AssetTypeName], T5.[AssetTypeDescription], T3.[SiteName], T2.[LocationName], T4.[DepartmentCode] FROM (((([eaAsset] TM1 INNER JOIN [eaLocation] T2 ON T2.[LocationID] = TM1.[LocationID]) INNER JOIN [eaSite] T3 ON T3.[SiteID] = T2.[SiteID]) INNER JOIN [xDepartment] T4 ON T4.[DepartmentID] = TM1.[DepartmentID]) INNER JOIN [eaAssetType] T5 ON T5.[AssetTypeID] = TM1.[AssetTypeID])" & _
                m_WhereString & "" & _
                 orderString & " "
        If maxRows >= 0 Then
            ' First page: maxRows 10 gives "SELECT TOP 10 ...". maxRows 0 gives TOP 0, which
            ' returns no rows.
            If startRow = 0 Then
                scmdbuf = "SELECT TOP " & maxRows.ToString & "  TM1.[AssetNo], TM1.[AssetSerialNo], T5.[AssetTypeName], T5.[AssetTypeDescription], T3.[SiteName], T2.[LocationName], T4.[DepartmentCode] FROM (((([eaAsset] TM1 INNER JOIN [eaLocation] T2 ON T2.[LocationID] = TM1.[LocationID]) INNER JOIN [eaSite] T3 ON T3.[SiteID] = T2.[SiteID]) INNER JOIN [xDepartment] T4 ON T4.[DepartmentID] = TM1.[DepartmentID]) INNER JOIN [eaAssetType] T5 ON T5.[AssetTypeID] = TM1.[AssetTypeID])" & _
                      m_WhereString & "" & _
                      orderString & ""
            Else
                ' m_WhereString was just built starting with " WHERE ", so this comparison is
                ' false and sWhereSep becomes " AND ". The NOT IN condition is therefore appended
                ' to the existing conditions.
                If (m_WhereString.TrimEnd(" "c) = "".TrimEnd(" "c)) Then
                    sWhereSep = " WHERE "
                Else
                    sWhereSep = " AND "
                End If
                Dim lCntAux2 As Integer
                ' The count uses the same stored criteria as the row query.
                lCntAux2 = GetInternalRecordCount(AV8strSite, AV9strLoca, AV10strDep, AV11strAss, AV12boolIs)
                ' Number of rows left for this page; with none, the dataset is left unchanged.
                m_TopRowCount = CType(IIf((lCntAux2 >= (startRow + maxRows)), maxRows, IIf((lCntAux2 >= startRow), lCntAux2 - startRow, 0)), Integer)
                ' Example with 25 matching rows: startRow 20 and maxRows 10 give 25 ≥ 30 false and
                ' 25 ≥ 20 true, so 5 rows remain. startRow 30 gives 0, and the method returns
                ' without querying or calling Cleanup.
                If m_TopRowCount = 0 Then Exit Sub
                ' Three levels: the innermost subquery takes the first startRow AssetIDs in
                ' orderString order, the middle one takes the next maxRows AssetIDs not among
                ' them, and the outer query loads those rows sorted again. Which rows count as
                ' "first" is defined only by orderString.
                scmdbuf = "SELECT TM1.[AssetNo], TM1.[AssetSerialNo], T5.[AssetTypeName], T5.[AssetTypeDescription], T3.[SiteName], T2.[LocationName], T4.[DepartmentCode] FROM (((([eaAsset] TM1 INNER JOIN [eaLocation] T2 ON T2.[LocationID] = TM1.[LocationID]) INNER JOIN [eaSite] T3 ON T3.[SiteID] = T2.[SiteID]) INNER JOIN [xDepartment] T4 ON T4.[DepartmentID] = TM1.[DepartmentID]) INNER JOIN [eaAssetType] T5 ON T5.[AssetTypeID] = TM1.[AssetTypeID])" & _
                " WHERE TM1.[AssetID] IN ( SELECT TOP " & maxRows.ToString & " TM1.[AssetID]  FROM (((([eaAsset] TM1 INNER JOIN [eaLocation] T2 ON T2.[LocationID] = TM1.[LocationID]) INNER JOIN [eaSite] T3 ON T3.[SiteID] = T2.[SiteID]) INNER JOIN [xDepartment] T4 ON T4.[DepartmentID] = TM1.[DepartmentID]) INNER JOIN [eaAssetType] T5 ON T5.[AssetTypeID] = TM1.[AssetTypeID])" & _
                      m_WhereString & "" & _
                     sWhereSep & "TM1.[AssetID] NOT IN ( SELECT TOP " & startRow.ToString & " TM1.[AssetID]  FROM (((([eaAsset] TM1 INNER JOIN [eaLocation] T2 ON T2.[LocationID] = TM1.[LocationID]) INNER JOIN [eaSite] T3 ON T3.[SiteID] = T2.[SiteID]) INNER JOIN [xDepartment] T4 ON T4.[DepartmentID] = TM1.[DepartmentID]) INNER JOIN [eaAssetType] T5 ON T5.[AssetTypeID] = TM1.[AssetTypeID])" & _
                      m_WhereString & "" & _
                       orderString & ")" & _
                      orderString & ")" & _
                      orderString & ""
            End If
        End If

        ' All three query shapes use the same five named parameters, so the parameter setup below
        ' fits each of them.
        cmeaAssetSelect2 = connDefault.GetCommand(scmdbuf, False)

        If cmeaAssetSelect2.IDbCommand.Parameters.Count = 0 Then
            cmeaAssetSelect2.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@strSiteCode", System.Data.DbType.String, 50))
            cmeaAssetSelect2.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@strLocationCode", System.Data.DbType.String, 50))
            cmeaAssetSelect2.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@strDepartmentCode", System.Data.DbType.String, 50))
            cmeaAssetSelect2.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@strAssetTypeCode", System.Data.DbType.String, 50))
            cmeaAssetSelect2.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@boolIsDisposed", System.Data.DbType.Boolean))
        End If

        ' Trailing blanks go and the value is padded to the parameter size with '%': inside
        ' LIKE '%' + @p + '%' the padding matches anything, so an empty value matches every row.
        lV8strSite = StringUtil.PadRight(StringUtil.RTrim(AV8strSite), 50, "%")
        lV9strLoca = StringUtil.PadRight(StringUtil.RTrim(AV9strLoca), 50, "%")
        lV10strDep = StringUtil.PadRight(StringUtil.RTrim(AV10strDep), 50, "%")
        lV11strAss = StringUtil.PadRight(StringUtil.RTrim(AV11strAss), 50, "%")

        ' Bound from the AV copies of the criteria, not from fillDataParameters, and in the same
        ' positional order as the Add calls.
        cmeaAssetSelect2.SetParameter(0, lV8strSite)
        cmeaAssetSelect2.SetParameter(1, lV9strLoca)
        cmeaAssetSelect2.SetParameter(2, lV10strDep)
        cmeaAssetSelect2.SetParameter(3, lV11strAss)
        cmeaAssetSelect2.SetParameter(4, AV12boolIs)
        cmeaAssetSelect2.ErrorMask = cmeaAssetSelect2.ErrorMask Or Deklarit.Data.ErrorMask.NoDataFound
        eaAssetSelect2 = cmeaAssetSelect2.FetchData()

        ' Counts rows added in this call. When maxRows is 0 or more, the loop stops at maxRows
        ' even if the reader has more rows.
        Dim rowCount As Integer = 0

        ' With maxRows -1 the counter never equals it, so every row is read.
        While cmeaAssetSelect2.HasMoreRows AndAlso (rowCount <> maxRows)

            ' Reader columns 0 to 6 follow the SELECT list order. Each GetString call also sets
            ' the matching IsNull flag passed to it.
            m_AssetNo = dsDefault.Db.GetString(eaAssetSelect2, 0, m__AssetNoIsNull)
            m_AssetSerialNo = dsDefault.Db.GetString(eaAssetSelect2, 1, m__AssetSerialNoIsNull)
            m_AssetTypeName = dsDefault.Db.GetString(eaAssetSelect2, 2, m__AssetTypeNameIsNull)
            m_AssetTypeDescription = dsDefault.Db.GetString(eaAssetSelect2, 3, m__AssetTypeDescriptionIsNull)
            m_SiteName = dsDefault.Db.GetString(eaAssetSelect2, 4, m__SiteNameIsNull)
            m_LocationName = dsDefault.Db.GetString(eaAssetSelect2, 5, m__LocationNameIsNull)
            m_DepartmentCode = dsDefault.Db.GetString(eaAssetSelect2, 6, m__DepartmentCodeIsNull)

            ' Creates a row with the eaAsset schema that is not yet in the table. It is added only
            ' after every column is set.
            roweaAsset = vwCommsAssetSet.eaAsset.NeweaAssetRow

            ' A database null is stored as DBNull instead of the default value read into the m_ fields.
            roweaAsset("AssetNo") = IIf(m__AssetNoIsNull, Convert.DBNull, m_AssetNo)
            roweaAsset("AssetSerialNo") = IIf(m__AssetSerialNoIsNull, Convert.DBNull, m_AssetSerialNo)
            roweaAsset("AssetTypeName") = IIf(m__AssetTypeNameIsNull, Convert.DBNull, m_AssetTypeName)
            roweaAsset("AssetTypeDescription") = IIf(m__AssetTypeDescriptionIsNull, Convert.DBNull, m_AssetTypeDescription)
            roweaAsset("SiteName") = IIf(m__SiteNameIsNull, Convert.DBNull, m_SiteName)
            roweaAsset("LocationName") = IIf(m__LocationNameIsNull, Convert.DBNull, m_LocationName)
            roweaAsset("DepartmentCode") = IIf(m__DepartmentCodeIsNull, Convert.DBNull, m_DepartmentCode)

            ' Adds the row and accepts it. The next Read then decides whether the loop continues.
            AddRowEaasset()
            rowCount += 1
            ' Read returns False after the last row, which ends the loop.
            cmeaAssetSelect2.HasMoreRows = eaAssetSelect2.Read()
        End While


        eaAssetSelect2.Close()

        ' The data store is disposed here, and the typed Fill and FillPage call Cleanup again in
        ' their Finally blocks.
        Cleanup()

    End Sub


    ''' <summary>
    ''' Disposes the shared data store created in the constructor.
    ''' </summary>
    Protected Sub Cleanup()

        dsDefault.Dispose()

    End Sub

    ' add row to the table eaAsset
    Private Sub AddRowEaasset()

        ' The row joins the eaAsset table of the set chosen by the current Fill call.
        vwCommsAssetSet.eaAsset.AddeaAssetRow(roweaAsset)
        ' Marks the row as Unchanged, so the loaded rows are not reported as new in the dataset's
        ' changes.
        roweaAsset.AcceptChanges()

    End Sub

    ''' <summary>
    ''' The value is put into the WHERE clause of every later Fill and FillPage, before the
    ''' conditions of this provider.
    ''' </summary>
    Public Property [Filter]() As String Implements IvwCommsAssetDataAdapter.Filter
        Get
            [Filter] = Me.filterCondition
        End Get
        Set(ByVal Value As String)
            Me.filterCondition = Value
            ' Both fields change together on every assignment, so the SQL always uses the form
            ' derived from the latest condition.
            Me.filterString = Deklarit.Data.QueryHelper.AddFilterString(Me.filterCondition)
        End Set
    End Property

    Private Sub Init_order_Eaasset()

        ' A fresh empty list, so GetOrderString returns "" until entries are added.
        Order = New ArrayList

    End Sub

    ''' <summary>
    ''' Converts the enum value to an index into attributeNames, so the enum and the array must keep
    ''' the same order.
    ''' </summary>
    Public Shared Function GetAttributeName(ByVal attribute As Attribute) As String
        ' Example: Attribute.SiteName has the value 4, so the function returns "T3.[SiteName]".
        Return attributeNames(CInt(attribute))
    End Function

#End Region

    ''' <summary>
    ''' Members take the values 0 to 6 in declaration order, matching the positions in
    ''' attributeNames.
    ''' </summary>
    Public Enum Attribute
        AssetNo

        AssetSerialNo

        AssetTypeName

        AssetTypeDescription

        SiteName

        LocationName

        DepartmentCode

    End Enum

    ''' <summary>
    ''' One sort key for Order. It keeps the enum value, the direction and the SQL column text that
    ''' GetOrderString writes.
    ''' </summary>
    Public Class OrderAttribute
        Public OrderAttributeName As Attribute
        Public OrderAttributeAscending As Boolean
        Public OrderAttributeString As String

        ''' <summary>
        ''' The column text is looked up once here. A value outside 0 to 6 raises
        ''' IndexOutOfRangeException from the array access.
        ''' </summary>
        Public Sub New(ByVal orderAttributeName As Attribute, ByVal orderAttributeAscending As Boolean)
            Me.OrderAttributeName = orderAttributeName
            Me.OrderAttributeAscending = orderAttributeAscending
            Me.OrderAttributeString = vwCommsAssetDataAdapter.attributeNames(Me.OrderAttributeName)
        End Sub

        ''' <summary>
        ''' Without a direction the key sorts ascending.
        ''' </summary>
        Public Sub New(ByVal orderAttributeName As Attribute)
            Me.OrderAttributeName = orderAttributeName
            Me.OrderAttributeAscending = True
            Me.OrderAttributeString = vwCommsAssetDataAdapter.attributeNames(Me.OrderAttributeName)
        End Sub

    End Class

    ''' <summary>
    ''' Clears the state left by earlier calls so that one Fill does not see values from another.
    ''' </summary>
    Private Sub Initialize()
        ' A fresh Tables resource manager is created on each call.
        resourceManager = Deklarit.Utils.ResourceManager.Instance
        resourceManagerTables = New System.Resources.ResourceManager("Tables", System.Reflection.Assembly.GetExecutingAssembly)

        ' Criteria, SQL text and padded values are blanked before the caller copies in new
        ' criteria.
        AV8strSite = ""
        AV9strLoca = ""
        AV10strDep = ""
        AV11strAss = ""
        AV12boolIs = False
        scmdbuf = ""
        m_WhereString = ""
        lV8strSite = ""
        lV9strLoca = ""
        lV10strDep = ""
        lV11strAss = ""

        m_RecordCount = 0
        sWhereSep = ""

        m_TopRowCount = 0

        ' Row buffers start as empty strings with their null flags cleared before the read loop
        ' fills them.
        m__AssetNoIsNull = False
        m_AssetNo = ""
        m__AssetSerialNoIsNull = False
        m_AssetSerialNo = ""
        m__AssetTypeNameIsNull = False
        m_AssetTypeName = ""
        m__AssetTypeDescriptionIsNull = False
        m_AssetTypeDescription = ""
        m__SiteNameIsNull = False
        m_SiteName = ""
        m__LocationNameIsNull = False
        m_LocationName = ""
        m__DepartmentCodeIsNull = False
        m_DepartmentCode = ""

        ' When no transaction was set, the transaction stored in the thread's named data slot is
        ' used. If the slot holds nothing, the query runs without one.
        If Transaction Is Nothing Then
            Transaction = CType(System.Threading.Thread.GetData(System.Threading.Thread.GetNamedDataSlot(DeklaritTransaction.TransactionSlotName)), System.Data.IDbTransaction)
        End If

    End Sub

End Class
