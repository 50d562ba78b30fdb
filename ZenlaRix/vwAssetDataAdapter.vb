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
''' Data Adapter class for the vwAsset data provider: assets by number and disposal state, with the
''' site of their location. Rows are read where AssetNo contains strAssetNo and AssetIsDisposed
''' equals boolIsDisposed (an empty text matches every row). Only reading is supported: Update
''' always throws.
''' </summary>
Public Class vwAssetDataAdapter
    Implements IDataAdapter, IvwAssetDataAdapter


#Region " Attributes "

    ''' <summary>
    ''' The typed dataset that executePrivate and AddRowEaasset add rows to. Each Fill and FillPage
    ''' overload assigns it before any row is read, and the untyped overloads point it at a
    ''' temporary set.
    ''' </summary>
    Private vwAssetSet As ZenlaRix.vwAssetDataSet

    ''' <summary>
    ''' Passed to every GetReadWriteConnection call. When it is Nothing at the start of a Fill or
    ''' FillPage, Initialize sets it from the thread's named data slot, and it then stays set for
    ''' later calls.
    ''' </summary>
    Private daCurrentTransaction As System.Data.IDbTransaction
    ''' <summary>
    ''' The raw text given to Filter, which the Filter getter returns as it is. Only filterString
    ''' reaches the SQL.
    ''' </summary>
    Private filterCondition As String
    ''' <summary>
    ''' The result of QueryHelper.AddFilterString for filterCondition. executePrivate puts it into
    ''' its WHERE text. While Filter was never set it is Nothing, which VB concatenation treats as
    ''' "".
    ''' </summary>
    Private filterString As String
    ''' <summary>
    ''' ORDER BY text for the current Order list. The constructor builds it, and each Fill and
    ''' FillPage rebuilds it, so a change to Order only takes effect on the next read.
    ''' </summary>
    Private orderString As String
    Private reverseOrderString As String
    ''' <summary>
    ''' Holds the sort keys. GetOrderString casts each element to OrderAttribute, so any other
    ''' element type fails when the order string is built.
    ''' </summary>
    Private orderArray As ArrayList
    ''' <summary>
    ''' In the order of the Attribute enum: GetAttributeName and OrderAttribute index this array by
    ''' the enum value.
    ''' </summary>
    Private Shared attributeNames() As String = { _
                                    "TM1.[AssetID]", _
                                    "T2.[SiteID]", _
                                    "TM1.[LocationID]", _
                                    "TM1.[DepartmentID]", _
                                    "TM1.[AssetSerialNo]", _
                                    "TM1.[ConditionID]", _
                                    "TM1.[AssetAdditionalInfo]", _
                                    "TM1.[MaintenanceID]", _
                                    "TM1.[AssetUserDefined1]", _
                                    "TM1.[AssetUserDefined2]", _
                                    "TM1.[AssetUserDefined3]", _
                                    "TM1.[AssetNo]", _
                                    "TM1.[AssetIsDisposed]", _
                                    "TM1.[AssetUserDefined4]", _
                                    "TM1.[AssetUserDefined5]", _
                                    "TM1.[AssetUserDefined6]", _
                                    "TM1.[AssetUserDefined7]", _
                                    "TM1.[AssetUserDefined8]", _
                                    "TM1.[AssetUserDefined9]", _
                                    "TM1.[AssetUserDefined10]", _
                                    "TM1.[AssetUserDefined11]", _
                                    "TM1.[AssetUserDefined12]", _
                                    "TM1.[AssetUserDefined13]", _
                                    "TM1.[AssetUserDefined14]", _
                                    "TM1.[AssetUserDefined15]", _
                                    "TM1.[AssetTypeID]", _
                                    "TM1.[AssetPicture]", _
                                    "TM1.[AssetIsMaintained]", _
                                    "TM1.[AssetDueBackDate]", _
                                    "TM1.[AssetIsCheckedOut]"}

    ''' <summary>
    ''' Created once by GetFillParameters. Index 0 holds the asset number text and index 1 the
    ''' disposal flag. SetFillParameters and the criteria-less overloads both address them by these
    ''' positions.
    ''' </summary>
    Private fillDataParameters() As DbParameter
    ''' <summary>
    ''' The row being built in the read loop. AddRowEaasset adds whatever row this field holds, so
    ''' the field must be assigned before that call.
    ''' </summary>
    Private roweaAsset As vwAssetDataSet.eaAssetRow
    ''' <summary>
    ''' Set by GetInternalRecordCount: the COUNT(*) value, or 0 when that column is null.
    ''' </summary>
    Private m_RecordCount As Int32
    Private m_TopRowCount As Int32
    ''' <summary>
    ''' SQL text of the command about to be created. Both GetInternalRecordCount and executePrivate
    ''' overwrite it, so the order of their calls matters.
    ''' </summary>
    Private scmdbuf As String
    Private m_WhereString As String
    ''' <summary>
    ''' Joins the NOT IN condition of the paged query onto the rest of its WHERE text.
    ''' </summary>
    Private sWhereSep As String
    ''' <summary>
    ''' Asset number criterion kept for executePrivate and its count call. Initialize resets it to
    ''' "", so Fill and FillPage assign it only after Initialize has run.
    ''' </summary>
    Private AV8strAsse As String
    ''' <summary>
    ''' The criterion in the form sent to SQL: trailing blanks removed, then padded with '%' to 50
    ''' characters.
    ''' </summary>
    Private lV8strAsse As String
    Private AV9boolIsD As Boolean
    ''' <summary>
    ''' Each IsNull/value pair below is a read buffer. The dsDefault.Db getter sets the flag for its
    ''' column and returns the value, and the row copy turns a set flag into DBNull.
    ''' </summary>
    Private m__AssetIDIsNull As Boolean
    Private m_AssetID As Long
    Private m__SiteIDIsNull As Boolean
    Private m_SiteID As Long
    Private m__LocationIDIsNull As Boolean
    Private m_LocationID As Long
    Private m__DepartmentIDIsNull As Boolean
    Private m_DepartmentID As Long
    Private m__AssetSerialNoIsNull As Boolean
    Private m_AssetSerialNo As String
    Private m__ConditionIDIsNull As Boolean
    Private m_ConditionID As Long
    Private m__AssetAdditionalInfoIsNull As Boolean
    Private m_AssetAdditionalInfo As String
    Private m__MaintenanceIDIsNull As Boolean
    Private m_MaintenanceID As Long
    Private m__AssetUserDefined1IsNull As Boolean
    Private m_AssetUserDefined1 As String
    Private m__AssetUserDefined2IsNull As Boolean
    Private m_AssetUserDefined2 As String
    Private m__AssetUserDefined3IsNull As Boolean
    Private m_AssetUserDefined3 As String
    Private m__AssetNoIsNull As Boolean
    Private m_AssetNo As String
    Private m__AssetIsDisposedIsNull As Boolean
    Private m_AssetIsDisposed As Boolean
    Private m__AssetUserDefined4IsNull As Boolean
    Private m_AssetUserDefined4 As String
    Private m__AssetUserDefined5IsNull As Boolean
    Private m_AssetUserDefined5 As String
    Private m__AssetUserDefined6IsNull As Boolean
    Private m_AssetUserDefined6 As String
    Private m__AssetUserDefined7IsNull As Boolean
    Private m_AssetUserDefined7 As Integer
    Private m__AssetUserDefined8IsNull As Boolean
    Private m_AssetUserDefined8 As Integer
    Private m__AssetUserDefined9IsNull As Boolean
    Private m_AssetUserDefined9 As Integer
    Private m__AssetUserDefined10IsNull As Boolean
    Private m_AssetUserDefined10 As Integer
    Private m__AssetUserDefined11IsNull As Boolean
    Private m_AssetUserDefined11 As DateTime
    Private m__AssetUserDefined12IsNull As Boolean
    Private m_AssetUserDefined12 As DateTime
    Private m__AssetUserDefined13IsNull As Boolean
    Private m_AssetUserDefined13 As DateTime
    Private m__AssetUserDefined14IsNull As Boolean
    Private m_AssetUserDefined14 As DateTime
    Private m__AssetUserDefined15IsNull As Boolean
    Private m_AssetUserDefined15 As DateTime
    Private m__AssetTypeIDIsNull As Boolean
    Private m_AssetTypeID As Long
    ''' <summary>
    ''' Has no IsNull flag. The object returned by GetBinary is copied into the row unchanged, and
    ''' Initialize starts it at DBNull.
    ''' </summary>
    Private m_AssetPicture As Object
    Private m__AssetIsMaintainedIsNull As Boolean
    Private m_AssetIsMaintained As Boolean
    Private m__AssetDueBackDateIsNull As Boolean
    Private m_AssetDueBackDate As DateTime
    Private m__AssetIsCheckedOutIsNull As Boolean
    Private m_AssetIsCheckedOut As Boolean

    ''' <summary>
    ''' Created once in the constructor and shared by Fill, FillPage and GetRecordCount. Cleanup
    ''' disposes it at the end of each of them.
    ''' </summary>
    Dim dsDefault As Deklarit.Data.DataStore
    Dim resourceManager As System.Resources.ResourceManager
    Dim resourceManagerTables As System.Resources.ResourceManager
    Dim connDefault As Deklarit.Data.ReadWriteConnection
    ''' <summary>
    ''' Command and reader for the SELECT COUNT(*) in GetInternalRecordCount.
    ''' </summary>
    Dim cmeaAssetSelect1 As Deklarit.Data.ReadWriteCommand
    Dim eaAssetSelect1 As System.Data.IDataReader
    ''' <summary>
    ''' Command and reader for the row query that executePrivate builds.
    ''' </summary>
    Dim cmeaAssetSelect2 As Deklarit.Data.ReadWriteCommand
    Dim eaAssetSelect2 As System.Data.IDataReader

#End Region


#Region " Properties and methods "

    Public Sub New()
        ' Every Fill, FillPage and GetRecordCount uses this single data store. Cleanup disposes it.
        dsDefault = New Deklarit.Data.DataStore(New Deklarit.Data.SqlServer2005Handler(), "System.Data.SqlClient", ZenlaRix.Configuration.ConnectionString, DeklaritTransaction.TransactionSlotName)

        ' Order starts as an empty list, so both order strings are "" and rows come back unsorted
        ' until OrderAttribute items are added to Order.
        Init_order_Eaasset()
        orderString = GetOrderString(Order, True)
        reverseOrderString = GetOrderString(Order, False)

    End Sub

    ''' <summary>
    ''' Set this before a Fill to read inside a given transaction. If it is left Nothing, Initialize
    ''' looks in the thread slot.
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
    ''' Assigning a new list, or adding OrderAttribute items to the current one, changes the sort
    ''' only once the next Fill or FillPage rebuilds the order strings.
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
        Dim strOrder As String = ""
        Dim strSep As String = ""
        If ListOrder.Count > 0 Then
            strSep = " ORDER BY "
        End If

        Dim currentOrder As OrderAttribute
        ' A column gets DESC when its own flag differs from AscendingOrder. Example: [AssetNo
        ' ascending, AssetID descending] with True gives " ORDER BY  TM1.[AssetNo],  TM1.[AssetID]
        ' DESC"; with False it gives " ORDER BY  TM1.[AssetNo] DESC,  TM1.[AssetID]".
        For Each currentOrder In ListOrder
            If currentOrder.OrderAttributeAscending = AscendingOrder Then
                strOrder = strOrder & strSep & " " & currentOrder.OrderAttributeString
            Else
                strOrder = strOrder & strSep & " " & currentOrder.OrderAttributeString & " DESC"
            End If
            ' After the first column the separator becomes ", ", so " ORDER BY " appears only
            ' once, before the first column.
            strSep = ", "
        Next currentOrder

        Return strOrder
    End Function

    ''' <summary>
    ''' The getter gives Passthrough on every call, and the setter discards the value it is given.
    ''' </summary>
    Public Property MissingMappingAction As MissingMappingAction Implements System.Data.IDataAdapter.MissingMappingAction
        Get
            Return System.Data.MissingMappingAction.Passthrough
        End Get
        Set(value As MissingMappingAction)

        End Set
    End Property

    ''' <summary>
    ''' The getter gives Ignore on every call, and the setter discards the value it is given.
    ''' </summary>
    Public Property MissingSchemaAction As MissingSchemaAction Implements System.Data.IDataAdapter.MissingSchemaAction
        Get
            Return System.Data.MissingSchemaAction.Ignore
        End Get
        Set(value As MissingSchemaAction)

        End Set
    End Property

    ''' <summary>
    ''' Each call returns a new empty collection, so mappings added to it are not kept and take no
    ''' part in filling.
    ''' </summary>
    Public ReadOnly Property TableMappings As ITableMappingCollection Implements System.Data.IDataAdapter.TableMappings
        Get
            Return New DataTableMappingCollection()
        End Get
    End Property

    ''' <summary>
    ''' Reads no schema from the database. It returns the tables already in dataSet, in their
    ''' collection order, and ignores schemaType. An empty dataset gives a zero-length array,
    ''' because the bound is Count - 1 = -1.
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
        ' Both parameters are created on the first call only, from the SqlClient provider factory.
        ' Later calls return the same array, so values written into it persist between calls.
        If fillDataParameters Is Nothing Then

            Dim dbProvider As DbProviderFactory = DbProviderFactories.GetFactory("System.Data.SqlClient")
            Dim paramstrAssetNo As DbParameter
            paramstrAssetNo = dbProvider.CreateParameter()
            paramstrAssetNo.ParameterName = "strAssetNo"
            paramstrAssetNo.DbType = DbType.String
            Dim paramboolIsDisposed As DbParameter
            paramboolIsDisposed = dbProvider.CreateParameter()
            paramboolIsDisposed.ParameterName = "boolIsDisposed"
            paramboolIsDisposed.DbType = DbType.Boolean

            ' The array order, asset number then flag, is the one SetFillParameters and the
            ' criteria-less overloads rely on.
            fillDataParameters = {paramstrAssetNo, paramboolIsDisposed}

        End If

        Return fillDataParameters
    End Function

    ''' <summary>
    ''' Makes sure the array exists, then overwrites both values. This is how the criteria of one
    ''' call become the defaults of the overloads without criteria.
    ''' </summary>
    Private Sub SetFillParameters(ByVal strAssetNo As String, ByVal boolIsDisposed As Boolean)
        GetFillParameters()
        fillDataParameters(0).Value = strAssetNo
        fillDataParameters(1).Value = boolIsDisposed
    End Sub

    ''' <summary>
    ''' Always returns 0, not the number of rows loaded.
    ''' </summary>
    Public Overridable Function Fill(ByVal dataSet As vwAssetDataSet, ByVal strAssetNo As String, ByVal boolIsDisposed As Boolean) As Integer Implements IvwAssetDataAdapter.Fill
        ' Initialize runs before the connection is taken: it may pick up the thread's transaction.
        Initialize()
        ' Taken after Initialize, so it uses the transaction Initialize may just have copied from
        ' the thread slot. executePrivate reads through connDefault.
        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)
        Me.vwAssetSet = dataSet
        ' Stored here as well as below, so a later Fill(vwAssetDataSet) without criteria repeats
        ' this search.
        SetFillParameters(strAssetNo, boolIsDisposed)

        ' executePrivate reads the criteria from these fields, not from its arguments.
        AV8strAsse = strAssetNo
        AV9boolIsD = boolIsDisposed

        orderString = GetOrderString(Order, True)
        reverseOrderString = GetOrderString(Order, False)

        Try

            ' startRow 0 with maxRows -1 makes executePrivate use the unpaged query and load every
            ' matching row.
            executePrivate(0, -1)


        Finally

            ' Runs even when the query throws, so the data store is disposed on the error path as
            ' well.
            Me.Cleanup()

        End Try

        Return 0

    End Function

    ''' <summary>
    ''' Same steps as the full Fill, but startRow and maxRows go to executePrivate unchanged. The
    ''' return value is 0 however many rows the page holds.
    ''' </summary>
    Public Overridable Function FillPage(ByVal dataSet As vwAssetDataSet, ByVal strAssetNo As String, ByVal boolIsDisposed As Boolean, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer Implements IvwAssetDataAdapter.FillPage
        Initialize()
        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)
        Me.vwAssetSet = dataSet
        SetFillParameters(strAssetNo, boolIsDisposed)

        AV8strAsse = strAssetNo
        AV9boolIsD = boolIsDisposed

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
    Public Overridable Function GetRecordCount(ByVal strAssetNo As String, ByVal boolIsDisposed As Boolean) As Integer Implements IvwAssetDataAdapter.GetRecordCount
        Dim intReturnValue As Integer

        Try
            ' This does not call Initialize, so it uses whatever Transaction holds now and does
            ' not read the thread slot. The criteria are also stored for later criteria-less
            ' fills.
            SetFillParameters(strAssetNo, boolIsDisposed)
            intReturnValue = GetInternalRecordCount(strAssetNo, boolIsDisposed)

        Finally

            Me.Cleanup()

        End Try

        Return intReturnValue
    End Function

    Private Function GetInternalRecordCount(ByVal strAssetNo As String, ByVal boolIsDisposed As Boolean) As Integer

        ' Takes its own connection. Inside executePrivate this replaces the connDefault that
        ' FillPage set, and the row query then runs on the replacement.
        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)
        ' Same two conditions as executePrivate but with alias T1. Neither the Filter text nor the
        ' order string is used, since a count needs no sort.
        Dim whereString As String = " WHERE (T1.[AssetNo] like '%' + @strAssetNo + '%') AND (T1.[AssetIsDisposed] = @boolIsDisposed)"

        ' The inner join to eaLocation leaves out assets whose LocationID has no matching
        ' location, just as the row query does, so both see the same set of assets.
        scmdbuf = "SELECT COUNT(*) FROM ([eaAsset] T1 INNER JOIN [eaLocation] T2 ON T2.[LocationID] = T1.[LocationID])" & whereString & "  "
        cmeaAssetSelect1 = connDefault.GetCommand(scmdbuf, False)

        ' Parameters are added only when the command has none. SetParameter below sets values by
        ' position, so the Add order, asset number then flag, must match it.
        If cmeaAssetSelect1.IDbCommand.Parameters.Count = 0 Then
            cmeaAssetSelect1.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@strAssetNo", System.Data.DbType.String, 50))
            cmeaAssetSelect1.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@boolIsDisposed", System.Data.DbType.Boolean))
        End If

        ' Trailing blanks go and the value is padded to the parameter size with '%': inside
        ' LIKE '%' + @p + '%' the padding matches anything, so an empty value matches every row.
        lV8strAsse = StringUtil.PadRight(StringUtil.RTrim(strAssetNo), 50, "%")

        cmeaAssetSelect1.SetParameter(0, lV8strAsse)
        cmeaAssetSelect1.SetParameter(1, boolIsDisposed)
        cmeaAssetSelect1.ErrorMask = cmeaAssetSelect1.ErrorMask Or Deklarit.Data.ErrorMask.NoDataFound
        eaAssetSelect1 = cmeaAssetSelect1.FetchData()

        ' Column 0 is read without a Read call, so this relies on FetchData leaving the reader on
        ' the single result row.
        If eaAssetSelect1.IsDBNull(0) Then
            m_RecordCount = 0
        Else
            m_RecordCount = eaAssetSelect1.GetInt32(0)
        End If

        eaAssetSelect1.Close()

        Return m_RecordCount

    End Function

    ''' <summary>
    ''' A DataSet that is not a vwAssetDataSet is filled through a temporary typed set and then
    ''' merged in.
    ''' </summary>
    Public Overridable Function Fill(ByVal dataSet As DataSet) As Integer Implements System.Data.IDataAdapter.Fill, IvwAssetDataAdapter.Fill
        ' TryCast gives Nothing for any other DataSet type, which selects the temporary-set path
        ' below.
        Me.vwAssetSet = TryCast(dataSet, vwAssetDataSet)
        If Not vwAssetSet Is Nothing Then
            ' The typed overload reuses the criteria of the last call that had them.
            Return Fill(vwAssetSet)
        Else
            vwAssetSet = New vwAssetDataSet
            Fill(vwAssetSet)
            ' Merge copies the loaded eaAsset rows into the caller's dataset. vwAssetSet still
            ' refers to the temporary set afterwards.
            dataSet.Merge(vwAssetSet)
            Return 0
        End If

    End Function

    ''' <summary>
    ''' Paged counterpart of Fill(DataSet): a typed set is filled directly, and any other set
    ''' receives the page by Merge.
    ''' </summary>
    Public Overridable Function FillPage(ByVal dataSet As DataSet, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer Implements IvwAssetDataAdapter.FillPage
        Me.vwAssetSet = TryCast(dataSet, vwAssetDataSet)
        If Not vwAssetSet Is Nothing Then
            Return FillPage(vwAssetSet, startRow, maxRows)
        Else
            vwAssetSet = New vwAssetDataSet
            FillPage(vwAssetSet, startRow, maxRows)
            dataSet.Merge(vwAssetSet)
            Return 0
        End If

    End Function

    ''' <summary>
    ''' Reads the criteria of the last call that had them; with none before, it throws
    ''' ArgumentException.
    ''' </summary>
    Public Overridable Function Fill(ByVal dataSet As vwAssetDataSet) As Integer Implements IvwAssetDataAdapter.Fill
        If (Not Me.fillDataParameters Is Nothing) Then
            ' The flag passes through its text form: a stored Boolean gives "True" or "False",
            ' which Boolean.Parse reads back.
            Fill(dataSet, Me.fillDataParameters(0).Value.ToString, Boolean.Parse(Me.fillDataParameters(1).Value.ToString))
        Else
            Throw New ArgumentException
        End If
        Return 0
    End Function

    Public Overridable Function FillPage(ByVal dataSet As vwAssetDataSet, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer Implements IvwAssetDataAdapter.FillPage
        If (Not Me.fillDataParameters Is Nothing) Then
            ' Uses the stored criteria in the same way as Fill(vwAssetDataSet), with the page
            ' bounds passed through.
            FillPage(dataSet, Me.fillDataParameters(0).Value.ToString, Boolean.Parse(Me.fillDataParameters(1).Value.ToString), startRow, maxRows)
        Else
            Throw New ArgumentException
        End If
        Return 0
    End Function

    ''' <summary>
    ''' Expects Fill or FillPage to have set connDefault, vwAssetSet and the criteria first. A
    ''' negative maxRows reads every row, startRow 0 takes the first maxRows rows, and any other
    ''' startRow skips the keys of the first startRow rows.
    ''' </summary>
    Public Sub executePrivate(ByVal startRow As Integer, ByVal maxRows As Integer)

        ' The text from Filter is put straight between WHERE and the conditions.
        m_WhereString = " WHERE " & filterString & "  (TM1.[AssetNo] like '%' + @strAssetNo + '%') AND (TM1.[AssetIsDisposed] = @boolIsDisposed)"

        ' Negative maxRows: a single query returns every matching row, sorted by orderString.
        If maxRows < 0 Then scmdbuf = "SELECT TM1.[AssetID], T2.[SiteID], TM1.[LocationID], TM1.[DepartmentID], TM1.[AssetSerialNo], TM1.[ConditionID], TM1.[AssetAdditionalInfo], TM1.[MaintenanceID], TM1.[AssetUserDefined1], TM1.[AssetUserDefined2], TM1.[AssetUserDefined3], TM1.[AssetNo], TM1.[AssetIsDisposed], TM1.[AssetUserDefined4], TM1.[AssetUserDefined5], TM1.[AssetUserDefined6], TM1.[AssetUserDefined7], TM1.[AssetUserDefined8], TM1.[AssetUserDefined9], TM1.[AssetUserDefined10], TM1.[AssetUserDefined11], TM1.[AssetUserDefined12], TM1.[AssetUserDefined13], TM1.[AssetUserDefined14], TM1.[AssetUserDefined15], TM1.[AssetTypeID], TM1.[AssetPicture], TM1.[AssetIsMaintained], TM1.[AssetDueBackDate], TM1.[AssetIsCheckedOut] FROM ([eaAsset] TM1 INNER JOIN [eaLocation] T2 ON T2.[LocationID] = TM1.[LocationID])" & _
                m_WhereString & "" & _
                 orderString & " "
        If maxRows >= 0 Then
            If startRow = 0 Then
                ' First page: TOP maxRows of the filtered, sorted rows. Example: startRow 0 with
                ' maxRows 10 returns rows 1 to 10 of the sort.
                scmdbuf = "SELECT TOP " & maxRows.ToString & "  TM1.[AssetID], T2.[SiteID], TM1.[LocationID], TM1.[DepartmentID], TM1.[AssetSerialNo], TM1.[ConditionID], TM1.[AssetAdditionalInfo], TM1.[MaintenanceID], TM1.[AssetUserDefined1], TM1.[AssetUserDefined2], TM1.[AssetUserDefined3], TM1.[AssetNo], TM1.[AssetIsDisposed], TM1.[AssetUserDefined4], TM1.[AssetUserDefined5], TM1.[AssetUserDefined6], TM1.[AssetUserDefined7], TM1.[AssetUserDefined8], TM1.[AssetUserDefined9], TM1.[AssetUserDefined10], TM1.[AssetUserDefined11], TM1.[AssetUserDefined12], TM1.[AssetUserDefined13], TM1.[AssetUserDefined14], TM1.[AssetUserDefined15], TM1.[AssetTypeID], TM1.[AssetPicture], TM1.[AssetIsMaintained], TM1.[AssetDueBackDate], TM1.[AssetIsCheckedOut] FROM ([eaAsset] TM1 INNER JOIN [eaLocation] T2 ON T2.[LocationID] = TM1.[LocationID])" & _
                      m_WhereString & "" & _
                      orderString & ""
            Else
                ' m_WhereString was given " WHERE ..." above and is not empty here, so sWhereSep
                ' becomes " AND " and the NOT IN condition joins the existing conditions.
                If (m_WhereString.TrimEnd(" "c) = "".TrimEnd(" "c)) Then
                    sWhereSep = " WHERE "
                Else
                    sWhereSep = " AND "
                End If
                Dim lCntAux2 As Integer
                ' The count runs before scmdbuf is built for the page, because
                ' GetInternalRecordCount writes its own SQL into scmdbuf and also replaces
                ' connDefault.
                lCntAux2 = GetInternalRecordCount(AV8strAsse, AV9boolIsD)
                ' Number of rows left for this page; with none, the dataset is left unchanged.
                m_TopRowCount = CType(IIf((lCntAux2 >= (startRow + maxRows)), maxRows, IIf((lCntAux2 >= startRow), lCntAux2 - startRow, 0)), Integer)
                ' Example: 25 matching rows, startRow 20, maxRows 10. Since 25 < 30 but 25 >= 20,
                ' 5 rows remain and the query runs. With startRow 30 the result is 0 and the sub
                ' returns before any query, skipping its own Cleanup call.
                If m_TopRowCount = 0 Then Exit Sub
                ' The innermost query takes the AssetIDs of the first startRow sorted rows, the
                ' middle query takes the next maxRows AssetIDs not among them, and the outer query
                ' returns full rows for those IDs, sorted. Example: startRow 20 with maxRows 10
                ' yields sorted rows 21 to 30.
                scmdbuf = "SELECT TM1.[AssetID], T2.[SiteID], TM1.[LocationID], TM1.[DepartmentID], TM1.[AssetSerialNo], TM1.[ConditionID], TM1.[AssetAdditionalInfo], TM1.[MaintenanceID], TM1.[AssetUserDefined1], TM1.[AssetUserDefined2], TM1.[AssetUserDefined3], TM1.[AssetNo], TM1.[AssetIsDisposed], TM1.[AssetUserDefined4], TM1.[AssetUserDefined5], TM1.[AssetUserDefined6], TM1.[AssetUserDefined7], TM1.[AssetUserDefined8], TM1.[AssetUserDefined9], TM1.[AssetUserDefined10], TM1.[AssetUserDefined11], TM1.[AssetUserDefined12], TM1.[AssetUserDefined13], TM1.[AssetUserDefined14], TM1.[AssetUserDefined15], TM1.[AssetTypeID], TM1.[AssetPicture], TM1.[AssetIsMaintained], TM1.[AssetDueBackDate], TM1.[AssetIsCheckedOut] FROM ([eaAsset] TM1 INNER JOIN [eaLocation] T2 ON T2.[LocationID] = TM1.[LocationID])" & _
                " WHERE TM1.[AssetID] IN ( SELECT TOP " & maxRows.ToString & " TM1.[AssetID]  FROM ([eaAsset] TM1 INNER JOIN [eaLocation] T2 ON T2.[LocationID] = TM1.[LocationID])" & _
                      m_WhereString & "" & _
                     sWhereSep & "TM1.[AssetID] NOT IN ( SELECT TOP " & startRow.ToString & " TM1.[AssetID]  FROM ([eaAsset] TM1 INNER JOIN [eaLocation] T2 ON T2.[LocationID] = TM1.[LocationID])" & _
                      m_WhereString & "" & _
                       orderString & ")" & _
                      orderString & ")" & _
                      orderString & ""
            End If
        End If

        ' Every branch above uses only @strAssetNo and @boolIsDisposed. The paged text repeats
        ' each of them three times, and all occurrences take the same two values.
        cmeaAssetSelect2 = connDefault.GetCommand(scmdbuf, False)

        If cmeaAssetSelect2.IDbCommand.Parameters.Count = 0 Then
            cmeaAssetSelect2.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@strAssetNo", System.Data.DbType.String, 50))
            cmeaAssetSelect2.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@boolIsDisposed", System.Data.DbType.Boolean))
        End If

        ' Trailing blanks go and the value is padded to the parameter size with '%': inside
        ' LIKE '%' + @p + '%' the padding matches anything, so an empty value matches every row.
        lV8strAsse = StringUtil.PadRight(StringUtil.RTrim(AV8strAsse), 50, "%")

        cmeaAssetSelect2.SetParameter(0, lV8strAsse)
        cmeaAssetSelect2.SetParameter(1, AV9boolIsD)
        cmeaAssetSelect2.ErrorMask = cmeaAssetSelect2.ErrorMask Or Deklarit.Data.ErrorMask.NoDataFound
        eaAssetSelect2 = cmeaAssetSelect2.FetchData()

        ' Counts the rows added. The loop stops when the count reaches maxRows, which also bounds
        ' how many rows a page can load.
        Dim rowCount As Integer = 0

        ' With maxRows -1 the counter never equals it, so every row is read.
        While cmeaAssetSelect2.HasMoreRows AndAlso (rowCount <> maxRows)

            ' The current row is read before Read is called at the end of the loop, so this relies
            ' on FetchData leaving the reader on the first row with HasMoreRows set. Ordinals 0 to
            ' 29 follow the SELECT list, which has the same order as attributeNames and the
            ' Attribute enum.
            m_AssetID = dsDefault.Db.GetInt64(eaAssetSelect2, 0, m__AssetIDIsNull)
            m_SiteID = dsDefault.Db.GetInt64(eaAssetSelect2, 1, m__SiteIDIsNull)
            m_LocationID = dsDefault.Db.GetInt64(eaAssetSelect2, 2, m__LocationIDIsNull)
            m_DepartmentID = dsDefault.Db.GetInt64(eaAssetSelect2, 3, m__DepartmentIDIsNull)
            m_AssetSerialNo = dsDefault.Db.GetString(eaAssetSelect2, 4, m__AssetSerialNoIsNull)
            m_ConditionID = dsDefault.Db.GetInt64(eaAssetSelect2, 5, m__ConditionIDIsNull)
            m_AssetAdditionalInfo = dsDefault.Db.GetString(eaAssetSelect2, 6, m__AssetAdditionalInfoIsNull)
            m_MaintenanceID = dsDefault.Db.GetInt64(eaAssetSelect2, 7, m__MaintenanceIDIsNull)
            m_AssetUserDefined1 = dsDefault.Db.GetString(eaAssetSelect2, 8, m__AssetUserDefined1IsNull)
            m_AssetUserDefined2 = dsDefault.Db.GetString(eaAssetSelect2, 9, m__AssetUserDefined2IsNull)
            m_AssetUserDefined3 = dsDefault.Db.GetString(eaAssetSelect2, 10, m__AssetUserDefined3IsNull)
            m_AssetNo = dsDefault.Db.GetString(eaAssetSelect2, 11, m__AssetNoIsNull)
            m_AssetIsDisposed = dsDefault.Db.GetBoolean(eaAssetSelect2, 12, m__AssetIsDisposedIsNull)
            m_AssetUserDefined4 = dsDefault.Db.GetString(eaAssetSelect2, 13, m__AssetUserDefined4IsNull)
            m_AssetUserDefined5 = dsDefault.Db.GetString(eaAssetSelect2, 14, m__AssetUserDefined5IsNull)
            m_AssetUserDefined6 = dsDefault.Db.GetString(eaAssetSelect2, 15, m__AssetUserDefined6IsNull)
            m_AssetUserDefined7 = dsDefault.Db.GetInt32(eaAssetSelect2, 16, m__AssetUserDefined7IsNull)
            m_AssetUserDefined8 = dsDefault.Db.GetInt32(eaAssetSelect2, 17, m__AssetUserDefined8IsNull)
            m_AssetUserDefined9 = dsDefault.Db.GetInt32(eaAssetSelect2, 18, m__AssetUserDefined9IsNull)
            m_AssetUserDefined10 = dsDefault.Db.GetInt32(eaAssetSelect2, 19, m__AssetUserDefined10IsNull)
            m_AssetUserDefined11 = dsDefault.Db.GetDateTime(eaAssetSelect2, 20, m__AssetUserDefined11IsNull)
            m_AssetUserDefined12 = dsDefault.Db.GetDateTime(eaAssetSelect2, 21, m__AssetUserDefined12IsNull)
            m_AssetUserDefined13 = dsDefault.Db.GetDateTime(eaAssetSelect2, 22, m__AssetUserDefined13IsNull)
            m_AssetUserDefined14 = dsDefault.Db.GetDateTime(eaAssetSelect2, 23, m__AssetUserDefined14IsNull)
            m_AssetUserDefined15 = dsDefault.Db.GetDateTime(eaAssetSelect2, 24, m__AssetUserDefined15IsNull)
            m_AssetTypeID = dsDefault.Db.GetInt64(eaAssetSelect2, 25, m__AssetTypeIDIsNull)
            ' No null flag here. GetBinary's result is copied into the row as it is returned.
            m_AssetPicture = dsDefault.Db.GetBinary(eaAssetSelect2, 26)
            m_AssetIsMaintained = dsDefault.Db.GetBoolean(eaAssetSelect2, 27, m__AssetIsMaintainedIsNull)
            m_AssetDueBackDate = dsDefault.Db.GetDateTime(eaAssetSelect2, 28, m__AssetDueBackDateIsNull)
            m_AssetIsCheckedOut = dsDefault.Db.GetBoolean(eaAssetSelect2, 29, m__AssetIsCheckedOutIsNull)

            ' Creates a detached row with the eaAsset schema. The row joins the table only in
            ' AddRowEaasset.
            roweaAsset = vwAssetSet.eaAsset.NeweaAssetRow

            ' A database null is stored as DBNull instead of the default value read into the m_ fields.
            roweaAsset("AssetID") = IIf(m__AssetIDIsNull, Convert.DBNull, m_AssetID)
            roweaAsset("SiteID") = IIf(m__SiteIDIsNull, Convert.DBNull, m_SiteID)
            roweaAsset("LocationID") = IIf(m__LocationIDIsNull, Convert.DBNull, m_LocationID)
            roweaAsset("DepartmentID") = IIf(m__DepartmentIDIsNull, Convert.DBNull, m_DepartmentID)
            roweaAsset("AssetSerialNo") = IIf(m__AssetSerialNoIsNull, Convert.DBNull, m_AssetSerialNo)
            roweaAsset("ConditionID") = IIf(m__ConditionIDIsNull, Convert.DBNull, m_ConditionID)
            roweaAsset("AssetAdditionalInfo") = IIf(m__AssetAdditionalInfoIsNull, Convert.DBNull, m_AssetAdditionalInfo)
            roweaAsset("MaintenanceID") = IIf(m__MaintenanceIDIsNull, Convert.DBNull, m_MaintenanceID)
            roweaAsset("AssetUserDefined1") = IIf(m__AssetUserDefined1IsNull, Convert.DBNull, m_AssetUserDefined1)
            roweaAsset("AssetUserDefined2") = IIf(m__AssetUserDefined2IsNull, Convert.DBNull, m_AssetUserDefined2)
            roweaAsset("AssetUserDefined3") = IIf(m__AssetUserDefined3IsNull, Convert.DBNull, m_AssetUserDefined3)
            roweaAsset("AssetNo") = IIf(m__AssetNoIsNull, Convert.DBNull, m_AssetNo)
            roweaAsset("AssetIsDisposed") = IIf(m__AssetIsDisposedIsNull, Convert.DBNull, m_AssetIsDisposed)
            roweaAsset("AssetUserDefined4") = IIf(m__AssetUserDefined4IsNull, Convert.DBNull, m_AssetUserDefined4)
            roweaAsset("AssetUserDefined5") = IIf(m__AssetUserDefined5IsNull, Convert.DBNull, m_AssetUserDefined5)
            roweaAsset("AssetUserDefined6") = IIf(m__AssetUserDefined6IsNull, Convert.DBNull, m_AssetUserDefined6)
            roweaAsset("AssetUserDefined7") = IIf(m__AssetUserDefined7IsNull, Convert.DBNull, m_AssetUserDefined7)
            roweaAsset("AssetUserDefined8") = IIf(m__AssetUserDefined8IsNull, Convert.DBNull, m_AssetUserDefined8)
            roweaAsset("AssetUserDefined9") = IIf(m__AssetUserDefined9IsNull, Convert.DBNull, m_AssetUserDefined9)
            roweaAsset("AssetUserDefined10") = IIf(m__AssetUserDefined10IsNull, Convert.DBNull, m_AssetUserDefined10)
            roweaAsset("AssetUserDefined11") = IIf(m__AssetUserDefined11IsNull, Convert.DBNull, m_AssetUserDefined11)
            roweaAsset("AssetUserDefined12") = IIf(m__AssetUserDefined12IsNull, Convert.DBNull, m_AssetUserDefined12)
            roweaAsset("AssetUserDefined13") = IIf(m__AssetUserDefined13IsNull, Convert.DBNull, m_AssetUserDefined13)
            roweaAsset("AssetUserDefined14") = IIf(m__AssetUserDefined14IsNull, Convert.DBNull, m_AssetUserDefined14)
            roweaAsset("AssetUserDefined15") = IIf(m__AssetUserDefined15IsNull, Convert.DBNull, m_AssetUserDefined15)
            roweaAsset("AssetTypeID") = IIf(m__AssetTypeIDIsNull, Convert.DBNull, m_AssetTypeID)
            roweaAsset("AssetPicture") = m_AssetPicture
            roweaAsset("AssetIsMaintained") = IIf(m__AssetIsMaintainedIsNull, Convert.DBNull, m_AssetIsMaintained)
            roweaAsset("AssetDueBackDate") = IIf(m__AssetDueBackDateIsNull, Convert.DBNull, m_AssetDueBackDate)
            roweaAsset("AssetIsCheckedOut") = IIf(m__AssetIsCheckedOutIsNull, Convert.DBNull, m_AssetIsCheckedOut)

            ' Each row is added and accepted before the next read, so rows loaded before an
            ' exception stay in the dataset.
            AddRowEaasset()
            rowCount += 1
            ' Read both advances the reader and, by returning False after the last row, ends the
            ' loop.
            cmeaAssetSelect2.HasMoreRows = eaAssetSelect2.Read()
        End While


        eaAssetSelect2.Close()

        ' Cleanup runs here and again in the Finally of the Fill or FillPage that called this sub.
        Cleanup()

    End Sub


    ''' <summary>
    ''' Disposes the shared dsDefault. The end of executePrivate and the Finally blocks of Fill,
    ''' FillPage and GetRecordCount all call it.
    ''' </summary>
    Protected Sub Cleanup()

        dsDefault.Dispose()

    End Sub

    ' add row to the table eaAsset
    Private Sub AddRowEaasset()

        ' The row comes from NeweaAssetRow of this same table, which AddeaAssetRow expects.
        vwAssetSet.eaAsset.AddeaAssetRow(roweaAsset)
        ' Marks the row as Unchanged, so the loaded rows are not reported as new in the dataset's
        ' changes.
        roweaAsset.AcceptChanges()

    End Sub

    ''' <summary>
    ''' The value is put into the WHERE clause of every later Fill and FillPage, before the
    ''' conditions of this provider.
    ''' </summary>
    Public Property [Filter]() As String Implements IvwAssetDataAdapter.Filter
        Get
            [Filter] = Me.filterCondition
        End Get
        Set(ByVal Value As String)
            Me.filterCondition = Value
            ' AddFilterString is applied once, here. Its result is stored and later put into the
            ' WHERE text without further change.
            Me.filterString = Deklarit.Data.QueryHelper.AddFilterString(Me.filterCondition)
        End Set
    End Property

    ''' <summary>
    ''' Called only from the constructor, which then builds both order strings from the empty list.
    ''' </summary>
    Private Sub Init_order_Eaasset()

        Order = New ArrayList

    End Sub

    ''' <summary>
    ''' Converts the enum value to an index into attributeNames, so the enum and the array must keep
    ''' the same order.
    ''' </summary>
    Public Shared Function GetAttributeName(ByVal attribute As Attribute) As String
        ' An Attribute value outside 0 to 29, which a cast from an integer can produce, makes the
        ' array access throw IndexOutOfRangeException.
        Return attributeNames(CInt(attribute))
    End Function

#End Region

    ''' <summary>
    ''' Values 0 to 29 index attributeNames and match the column ordinals of the SELECT list.
    ''' Inserting a member in the middle would shift every later index.
    ''' </summary>
    Public Enum Attribute
        AssetID

        SiteID

        LocationID

        DepartmentID

        AssetSerialNo

        ConditionID

        AssetAdditionalInfo

        MaintenanceID

        AssetUserDefined1

        AssetUserDefined2

        AssetUserDefined3

        AssetNo

        AssetIsDisposed

        AssetUserDefined4

        AssetUserDefined5

        AssetUserDefined6

        AssetUserDefined7

        AssetUserDefined8

        AssetUserDefined9

        AssetUserDefined10

        AssetUserDefined11

        AssetUserDefined12

        AssetUserDefined13

        AssetUserDefined14

        AssetUserDefined15

        AssetTypeID

        AssetPicture

        AssetIsMaintained

        AssetDueBackDate

        AssetIsCheckedOut

    End Enum

    ''' <summary>
    ''' One sort key for Order. The SQL column name is looked up from attributeNames when the object
    ''' is built, and GetOrderString only reads OrderAttributeString. Changing OrderAttributeName
    ''' afterwards does not update that string.
    ''' </summary>
    Public Class OrderAttribute
        Public OrderAttributeName As Attribute
        Public OrderAttributeAscending As Boolean
        Public OrderAttributeString As String

        Public Sub New(ByVal orderAttributeName As Attribute, ByVal orderAttributeAscending As Boolean)
            Me.OrderAttributeName = orderAttributeName
            Me.OrderAttributeAscending = orderAttributeAscending
            Me.OrderAttributeString = vwAssetDataAdapter.attributeNames(Me.OrderAttributeName)
        End Sub

        ''' <summary>
        ''' Without a direction argument the key sorts ascending.
        ''' </summary>
        Public Sub New(ByVal orderAttributeName As Attribute)
            Me.OrderAttributeName = orderAttributeName
            Me.OrderAttributeAscending = True
            Me.OrderAttributeString = vwAssetDataAdapter.attributeNames(Me.OrderAttributeName)
        End Sub

    End Class

    ''' <summary>
    ''' Clears the state left by earlier calls so that one Fill does not see values from another.
    ''' </summary>
    Private Sub Initialize()
        ' Both resource managers are fetched again on every Fill and FillPage.
        resourceManager = Deklarit.Utils.ResourceManager.Instance
        resourceManagerTables = New System.Resources.ResourceManager("Tables", System.Reflection.Assembly.GetExecutingAssembly)

        ' The criteria and SQL buffers return to empty. Fill and FillPage assign the criteria
        ' again right after this call.
        AV8strAsse = ""
        AV9boolIsD = False
        scmdbuf = ""
        m_WhereString = ""
        lV8strAsse = ""

        ' Paging values from an earlier FillPage are cleared, so the first-page check does not see
        ' an old count.
        m_RecordCount = 0
        sWhereSep = ""

        m_TopRowCount = 0

        ' Every read buffer returns to its default and every IsNull flag to False, so nothing from
        ' a previous read carries into the next row copy.
        m__AssetIDIsNull = False
        m_AssetID = 0
        m__SiteIDIsNull = False
        m_SiteID = 0
        m__LocationIDIsNull = False
        m_LocationID = 0
        m__DepartmentIDIsNull = False
        m_DepartmentID = 0
        m__AssetSerialNoIsNull = False
        m_AssetSerialNo = ""
        m__ConditionIDIsNull = False
        m_ConditionID = 0
        m__AssetAdditionalInfoIsNull = False
        m_AssetAdditionalInfo = ""
        m__MaintenanceIDIsNull = False
        m_MaintenanceID = 0
        m__AssetUserDefined1IsNull = False
        m_AssetUserDefined1 = ""
        m__AssetUserDefined2IsNull = False
        m_AssetUserDefined2 = ""
        m__AssetUserDefined3IsNull = False
        m_AssetUserDefined3 = ""
        m__AssetNoIsNull = False
        m_AssetNo = ""
        m__AssetIsDisposedIsNull = False
        m_AssetIsDisposed = False
        m__AssetUserDefined4IsNull = False
        m_AssetUserDefined4 = ""
        m__AssetUserDefined5IsNull = False
        m_AssetUserDefined5 = ""
        m__AssetUserDefined6IsNull = False
        m_AssetUserDefined6 = ""
        m__AssetUserDefined7IsNull = False
        m_AssetUserDefined7 = 0
        m__AssetUserDefined8IsNull = False
        m_AssetUserDefined8 = 0
        m__AssetUserDefined9IsNull = False
        m_AssetUserDefined9 = 0
        m__AssetUserDefined10IsNull = False
        m_AssetUserDefined10 = 0
        m__AssetUserDefined11IsNull = False
        m_AssetUserDefined11 = DateTime.MinValue
        m__AssetUserDefined12IsNull = False
        m_AssetUserDefined12 = DateTime.MinValue
        m__AssetUserDefined13IsNull = False
        m_AssetUserDefined13 = DateTime.MinValue
        m__AssetUserDefined14IsNull = False
        m_AssetUserDefined14 = DateTime.MinValue
        m__AssetUserDefined15IsNull = False
        m_AssetUserDefined15 = DateTime.MinValue
        m__AssetTypeIDIsNull = False
        m_AssetTypeID = 0
        ' The picture buffer starts as DBNull, because it has no IsNull flag to mark a missing
        ' value.
        m_AssetPicture = Convert.DBNull
        m__AssetIsMaintainedIsNull = False
        m_AssetIsMaintained = False
        m__AssetDueBackDateIsNull = False
        m_AssetDueBackDate = DateTime.MinValue
        m__AssetIsCheckedOutIsNull = False
        m_AssetIsCheckedOut = False

        ' When no transaction was set, the transaction stored in the thread's named data slot is
        ' used. If the slot holds nothing, the query runs without one.
        If Transaction Is Nothing Then
            Transaction = CType(System.Threading.Thread.GetData(System.Threading.Thread.GetNamedDataSlot(DeklaritTransaction.TransactionSlotName)), System.Data.IDbTransaction)
        End If

    End Sub

End Class
