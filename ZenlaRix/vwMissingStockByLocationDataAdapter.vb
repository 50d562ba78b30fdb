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
''' Data Adapter class for the vwMissingStockByLocation data provider: the assets missing from one
''' location, with the location and its site, and the serial number, department, type and category
''' of each asset. Rows are read where MissingStockLocationID equals intLocationID. Only reading is
''' supported: Update always throws.
''' </summary>
Public Class vwMissingStockByLocationDataAdapter
    Implements IDataAdapter, IvwMissingStockByLocationDataAdapter


#Region " Attributes "

    ''' <summary>
    ''' Typed dataset that executePrivate adds rows to; each Fill or FillPage sets it before the
    ''' query runs, and the DataSet overloads may swap in a temporary set.
    ''' </summary>
    Private vwMissingStockByLocationSet As ZenlaRix.vwMissingStockByLocationDataSet

    ''' <summary>
    ''' Passed to GetReadWriteConnection on every query. Once it holds a transaction, Initialize
    ''' leaves it alone, so it is kept for every later call.
    ''' </summary>
    Private daCurrentTransaction As System.Data.IDbTransaction
    ''' <summary>
    ''' Filter text exactly as the caller gave it; the Filter getter returns it.
    ''' </summary>
    Private filterCondition As String
    ''' <summary>
    ''' Result of QueryHelper.AddFilterString over filterCondition; this is the text executePrivate
    ''' joins into its WHERE clause.
    ''' </summary>
    Private filterString As String
    ''' <summary>
    ''' Ascending ORDER BY clause built from Order; it is rebuilt at the start of every Fill and
    ''' FillPage.
    ''' </summary>
    Private orderString As String
    ''' <summary>
    ''' Same clause with every column's direction flipped, rebuilt alongside orderString.
    ''' </summary>
    Private reverseOrderString As String
    ''' <summary>
    ''' Holds OrderAttribute items; GetOrderString reads each element as an OrderAttribute, so it
    ''' cannot handle elements of any other type.
    ''' </summary>
    Private orderArray As ArrayList
    ''' <summary>
    ''' In the order of the Attribute enum: GetAttributeName and OrderAttribute index this array by
    ''' the enum value.
    ''' </summary>
    Private Shared attributeNames() As String = { _
                                    "TM1.[MissingStockID]", _
                                    "TM1.[AssetID]", _
                                    "T2.[AssetNo]", _
                                    "TM1.[MissingStockLocationID]", _
                                    "T3.[LocationName]", _
                                    "T4.[SiteName]", _
                                    "T2.[AssetSerialNo]", _
                                    "T5.[DepartmentName]", _
                                    "T7.[AssetCategoryDescription]", _
                                    "T6.[AssetTypeName]"}

    ''' <summary>
    ''' One element, for intLocationID. It stays Nothing until GetFillParameters runs, and while it
    ''' is Nothing the overloads without criteria throw.
    ''' </summary>
    Private fillDataParameters() As DbParameter
    ''' <summary>
    ''' Row under construction in the read loop, shared with AddRowEamissingstock, which adds it to
    ''' the table.
    ''' </summary>
    Private roweaMissingStock As vwMissingStockByLocationDataSet.eaMissingStockRow
    ''' <summary>
    ''' Last result of GetInternalRecordCount.
    ''' </summary>
    Private m_RecordCount As Int32
    ''' <summary>
    ''' Rows left for the requested page, worked out only on the paging path with startRow above 0.
    ''' </summary>
    Private m_TopRowCount As Int32
    ''' <summary>
    ''' SQL text of the command being built, for either the count or the row query.
    ''' </summary>
    Private scmdbuf As String
    ''' <summary>
    ''' WHERE clause of the row query: the filter text followed by the location condition.
    ''' </summary>
    Private m_WhereString As String
    ''' <summary>
    ''' Joins the extra NOT IN condition onto m_WhereString in the paged query.
    ''' </summary>
    Private sWhereSep As String
    Private AV8intLoca As Integer
    ''' <summary>
    ''' Each value field below is paired with an IsNull flag. Both are passed to the same read call
    ''' in executePrivate, and the flag decides whether the new row gets DBNull or the value.
    ''' </summary>
    Private m__MissingStockIDIsNull As Boolean
    Private m_MissingStockID As Long
    Private m__AssetIDIsNull As Boolean
    Private m_AssetID As Long
    Private m__AssetNoIsNull As Boolean
    Private m_AssetNo As String
    Private m__MissingStockLocationIDIsNull As Boolean
    Private m_MissingStockLocationID As Integer
    Private m__LocationNameIsNull As Boolean
    Private m_LocationName As String
    Private m__SiteNameIsNull As Boolean
    Private m_SiteName As String
    Private m__AssetSerialNoIsNull As Boolean
    Private m_AssetSerialNo As String
    Private m__DepartmentNameIsNull As Boolean
    Private m_DepartmentName As String
    Private m__AssetCategoryDescriptionIsNull As Boolean
    Private m_AssetCategoryDescription As String
    Private m__AssetTypeNameIsNull As Boolean
    Private m_AssetTypeName As String

    ''' <summary>
    ''' Created once in the constructor and disposed by Cleanup.
    ''' </summary>
    Dim dsDefault As Deklarit.Data.DataStore
    Dim resourceManager As System.Resources.ResourceManager
    Dim resourceManagerTables As System.Resources.ResourceManager
    Dim connDefault As Deklarit.Data.ReadWriteConnection
    ''' <summary>
    ''' Command and reader for the COUNT(*) query in GetInternalRecordCount.
    ''' </summary>
    Dim cmeaMissingStockSelect1 As Deklarit.Data.ReadWriteCommand
    Dim eaMissingStockSelect1 As System.Data.IDataReader
    ''' <summary>
    ''' Command and reader for the row query in executePrivate.
    ''' </summary>
    Dim cmeaMissingStockSelect2 As Deklarit.Data.ReadWriteCommand
    Dim eaMissingStockSelect2 As System.Data.IDataReader

#End Region


#Region " Properties and methods "

    Public Sub New()
        ' Every Fill, FillPage and GetRecordCount uses this single data store. Cleanup disposes it.
        dsDefault = New Deklarit.Data.DataStore(New Deklarit.Data.SqlServer2005Handler(), "System.Data.SqlClient", ZenlaRix.Configuration.ConnectionString, DeklaritTransaction.TransactionSlotName)

        ' Order starts as an empty list, so both order strings are "" and queries carry no ORDER
        ' BY until Order is given items.
        Init_order_Eamissingstock()
        orderString = GetOrderString(Order, True)
        reverseOrderString = GetOrderString(Order, False)

    End Sub

    ''' <summary>
    ''' While this is Nothing, Initialize tries the transaction stored in the thread's data slot.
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
    ''' A new list, or changes to the current one, take effect on the next Fill or FillPage, because
    ''' those rebuild the order strings. Setting Nothing makes GetOrderString fail when it reads
    ''' Count.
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
        ' Example: items AssetNo ascending and SiteName descending, with AscendingOrder True, give
        ' " ORDER BY  T2.[AssetNo],  T4.[SiteName] DESC". With False they give " ORDER BY
        ' T2.[AssetNo] DESC,  T4.[SiteName]".
        If ListOrder.Count > 0 Then
            strSep = " ORDER BY "
        End If

        Dim currentOrder As OrderAttribute
        For Each currentOrder In ListOrder
            ' An item whose own flag equals AscendingOrder gets no suffix, and any other item gets
            ' DESC. This is how the single flag flips the whole list.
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
    ''' The getter always reports Passthrough, and the setter discards what it is given.
    ''' </summary>
    Public Property MissingMappingAction As MissingMappingAction Implements System.Data.IDataAdapter.MissingMappingAction
        Get
            Return System.Data.MissingMappingAction.Passthrough
        End Get
        Set(value As MissingMappingAction)

        End Set
    End Property

    ''' <summary>
    ''' The getter always reports Ignore, and the setter discards what it is given.
    ''' </summary>
    Public Property MissingSchemaAction As MissingSchemaAction Implements System.Data.IDataAdapter.MissingSchemaAction
        Get
            Return System.Data.MissingSchemaAction.Ignore
        End Get
        Set(value As MissingSchemaAction)

        End Set
    End Property

    ''' <summary>
    ''' A new empty collection on each read, so mappings added to it are not kept.
    ''' </summary>
    Public ReadOnly Property TableMappings As ITableMappingCollection Implements System.Data.IDataAdapter.TableMappings
        Get
            Return New DataTableMappingCollection()
        End Get
    End Property

    ''' <summary>
    ''' Runs no query and ignores schemaType. It returns the tables the dataset already holds; a
    ''' dataset with no tables gives an empty array.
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
        ' The parameter object is built only on the first call and reused after that.
        If fillDataParameters Is Nothing Then

            Dim dbProvider As DbProviderFactory = DbProviderFactories.GetFactory("System.Data.SqlClient")
            Dim paramintLocationID As DbParameter
            paramintLocationID = dbProvider.CreateParameter()
            ' This array only stores the last criteria. The commands bind their own
            ' "@intLocationID" parameter by position, so this name is not what the SQL sees.
            paramintLocationID.ParameterName = "intLocationID"
            paramintLocationID.DbType = DbType.Int32

            fillDataParameters = {paramintLocationID}

        End If

        Return fillDataParameters
    End Function

    Private Sub SetFillParameters(ByVal intLocationID As Integer)
        ' Makes sure the array exists before index 0 is written.
        GetFillParameters()
        fillDataParameters(0).Value = intLocationID
    End Sub

    ''' <summary>
    ''' Always returns 0, not the number of rows loaded.
    ''' </summary>
    Public Overridable Function Fill(ByVal dataSet As vwMissingStockByLocationDataSet, ByVal intLocationID As Integer) As Integer Implements IvwMissingStockByLocationDataAdapter.Fill
        ' Initialize runs before the connection is taken: it may pick up the thread's transaction.
        Initialize()
        ' The connection is tied to whatever transaction Initialize left in daCurrentTransaction;
        ' it may be none.
        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)
        Me.vwMissingStockByLocationSet = dataSet
        SetFillParameters(intLocationID)

        ' Copied for executePrivate, which binds this field rather than the fill parameter.
        AV8intLoca = intLocationID

        ' Rebuilt here so that changes made to Order after construction reach the query.
        orderString = GetOrderString(Order, True)
        reverseOrderString = GetOrderString(Order, False)

        Try

            ' startRow 0 with maxRows -1 takes the unlimited branch of executePrivate.
            executePrivate(0, -1)


        Finally

            ' Disposes the data store even when the query throws. On success executePrivate has
            ' already called Cleanup once.
            Me.Cleanup()

        End Try

        Return 0

    End Function

    ''' <summary>
    ''' Same steps as Fill, but passes startRow (rows to skip) and maxRows (page size) on to
    ''' executePrivate.
    ''' </summary>
    Public Overridable Function FillPage(ByVal dataSet As vwMissingStockByLocationDataSet, ByVal intLocationID As Integer, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer Implements IvwMissingStockByLocationDataAdapter.FillPage
        Initialize()
        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)
        Me.vwMissingStockByLocationSet = dataSet
        SetFillParameters(intLocationID)

        AV8intLoca = intLocationID

        orderString = GetOrderString(Order, True)
        reverseOrderString = GetOrderString(Order, False)

        Try

            ' Example: startRow 20 with maxRows 10 asks for the 21st to 30th matching rows in
            ' Order's order.
            executePrivate(startRow, maxRows)


        Finally

            Me.Cleanup()

        End Try

        Return 0

    End Function

    ''' <summary>
    ''' The count uses the same conditions as Fill, without Filter.
    ''' </summary>
    Public Overridable Function GetRecordCount(ByVal intLocationID As Integer) As Integer Implements IvwMissingStockByLocationDataAdapter.GetRecordCount
        Dim intReturnValue As Integer

        Try
            ' Storing the value here lets a later criteria-less Fill reuse it. This path does not
            ' call Initialize, so the thread-slot transaction is used only if an earlier Fill
            ' already stored it in Transaction.
            SetFillParameters(intLocationID)
            intReturnValue = GetInternalRecordCount(intLocationID)

        Finally

            Me.Cleanup()

        End Try

        Return intReturnValue
    End Function

    Private Function GetInternalRecordCount(ByVal intLocationID As Integer) As Integer

        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)
        ' Same location condition as the row query, with alias T1 and no filter text.
        Dim whereString As String = " WHERE (T1.[MissingStockLocationID] = @intLocationID)"

        ' Uses the same inner joins as the row query, so a missing-stock row lacking its asset,
        ' location, site, department, type or category is left out of both, and the count matches
        ' what Fill can return.
        scmdbuf = "SELECT COUNT(*) FROM (((((([eaMissingStock] T1 INNER JOIN [eaAsset] T2 ON T2.[AssetID] = T1.[AssetID]) INNER JOIN [eaLocation] T3 ON T3.[LocationID] = T1.[MissingStockLocationID]) INNER JOIN [eaSite] T4 ON T4.[SiteID] = T3.[SiteID]) INNER JOIN [xDepartment] T5 ON T5.[DepartmentID] = T2.[DepartmentID]) INNER JOIN [eaAssetType] T6 ON T6.[AssetTypeID] = T2.[AssetTypeID]) INNER JOIN [eaAssetCategory] T7 ON T7.[AssetCategoryID] = T6.[AssetCategoryID])" & whereString & "  "
        cmeaMissingStockSelect1 = connDefault.GetCommand(scmdbuf, False)

        ' The parameter is added only when the command has none, so a reused command keeps a
        ' single parameter.
        If cmeaMissingStockSelect1.IDbCommand.Parameters.Count = 0 Then
            cmeaMissingStockSelect1.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@intLocationID", System.Data.DbType.Int32))
        End If

        cmeaMissingStockSelect1.SetParameter(0, intLocationID)
        cmeaMissingStockSelect1.ErrorMask = cmeaMissingStockSelect1.ErrorMask Or Deklarit.Data.ErrorMask.NoDataFound
        eaMissingStockSelect1 = cmeaMissingStockSelect1.FetchData()

        ' A null count is read as 0.
        If eaMissingStockSelect1.IsDBNull(0) Then
            m_RecordCount = 0
        Else
            m_RecordCount = eaMissingStockSelect1.GetInt32(0)
        End If

        ' Closed before returning, because the paging path in executePrivate opens the row reader
        ' right after this count.
        eaMissingStockSelect1.Close()

        Return m_RecordCount

    End Function

    ''' <summary>
    ''' A DataSet that is not a vwMissingStockByLocationDataSet is filled through a temporary typed set and then
    ''' merged in.
    ''' </summary>
    Public Overridable Function Fill(ByVal dataSet As DataSet) As Integer Implements System.Data.IDataAdapter.Fill, IvwMissingStockByLocationDataAdapter.Fill
        ' TryCast gives Nothing for any other DataSet type, and that selects the merge branch.
        Me.vwMissingStockByLocationSet = TryCast(dataSet, vwMissingStockByLocationDataSet)
        If Not vwMissingStockByLocationSet Is Nothing Then
            Return Fill(vwMissingStockByLocationSet)
        Else
            ' The temporary set gets its rows through the criteria-less typed Fill, so earlier
            ' criteria are still required.
            vwMissingStockByLocationSet = New vwMissingStockByLocationDataSet
            Fill(vwMissingStockByLocationSet)
            ' Merge copies the temporary set's table and rows into the caller's dataset.
            dataSet.Merge(vwMissingStockByLocationSet)
            Return 0
        End If

    End Function

    Public Overridable Function FillPage(ByVal dataSet As DataSet, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer Implements IvwMissingStockByLocationDataAdapter.FillPage
        ' Same typed-or-merge split as Fill(DataSet), passing the page bounds along.
        Me.vwMissingStockByLocationSet = TryCast(dataSet, vwMissingStockByLocationDataSet)
        If Not vwMissingStockByLocationSet Is Nothing Then
            Return FillPage(vwMissingStockByLocationSet, startRow, maxRows)
        Else
            vwMissingStockByLocationSet = New vwMissingStockByLocationDataSet
            FillPage(vwMissingStockByLocationSet, startRow, maxRows)
            dataSet.Merge(vwMissingStockByLocationSet)
            Return 0
        End If

    End Function

    ''' <summary>
    ''' Reads the criteria of the last call that had them; with none before, it throws
    ''' ArgumentException.
    ''' </summary>
    Public Overridable Function Fill(ByVal dataSet As vwMissingStockByLocationDataSet) As Integer Implements IvwMissingStockByLocationDataAdapter.Fill
        ' The stored value goes through text and back: 7 becomes "7" and parses to 7.
        If (Not Me.fillDataParameters Is Nothing) Then
            Fill(dataSet, Int32.Parse(Me.fillDataParameters(0).Value.ToString))
        Else
            Throw New ArgumentException
        End If
        Return 0
    End Function

    Public Overridable Function FillPage(ByVal dataSet As vwMissingStockByLocationDataSet, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer Implements IvwMissingStockByLocationDataAdapter.FillPage
        If (Not Me.fillDataParameters Is Nothing) Then
            FillPage(dataSet, Int32.Parse(Me.fillDataParameters(0).Value.ToString), startRow, maxRows)
        Else
            Throw New ArgumentException
        End If
        Return 0
    End Function

    ''' <summary>
    ''' Expects Fill or FillPage to have set connDefault, vwMissingStockByLocationSet and the
    ''' criteria first. A negative maxRows reads every row, startRow 0 takes the first maxRows rows,
    ''' and any other startRow skips the keys of the first startRow rows.
    ''' </summary>
    Public Sub executePrivate(ByVal startRow As Integer, ByVal maxRows As Integer)

        ' The text from Filter is put straight between WHERE and the conditions.
        m_WhereString = " WHERE " & filterString & "  (TM1.[MissingStockLocationID] = @intLocationID)"

        ' Single-line If: only a negative maxRows builds this unlimited query. The If that follows
        ' handles every other case.
        If maxRows < 0 Then scmdbuf = "SELECT TM1.[MissingStockID], TM1.[AssetID], T2.[AssetNo], TM1.[MissingStockLocationID], T3.[LocationName], T4.[SiteName], T2.[AssetSerialNo], T5.[DepartmentName], T7.[AssetCategoryDescription], T6.[AssetTypeName] FROM (((((([eaMissingStock] TM1 INNER JOIN [eaAsset] T2 ON T2.[AssetID] = TM1.[AssetID]) INNER JOIN [eaLocation] T3 ON T3.[LocationID] = TM1.[MissingStockLocationID]) INNER JOIN [eaSite] T4 ON T4.[SiteID] = T3.[SiteID]) INNER JOIN [xDepartment] T5 ON T5.[DepartmentID] = T2.[DepartmentID]) INNER JOIN [eaAssetType] T6 ON T6.[AssetTypeID] = T2.[AssetTypeID]) INNER JOIN [eaAssetCategory] T7 ON T7.[AssetCategoryID] = T6.[AssetCategoryID])" & _
                m_WhereString & "" & _
                 orderString & " "
        ' maxRows 0 with startRow 0 yields SELECT TOP 0, and the loop below also stops at once,
        ' since rowCount equals maxRows.
        If maxRows >= 0 Then
            If startRow = 0 Then
                scmdbuf = "SELECT TOP " & maxRows.ToString & "  TM1.[MissingStockID], TM1.[AssetID], T2.[AssetNo], TM1.[MissingStockLocationID], T3.[LocationName], T4.[SiteName], T2.[AssetSerialNo], T5.[DepartmentName], T7.[AssetCategoryDescription], T6.[AssetTypeName] FROM (((((([eaMissingStock] TM1 INNER JOIN [eaAsset] T2 ON T2.[AssetID] = TM1.[AssetID]) INNER JOIN [eaLocation] T3 ON T3.[LocationID] = TM1.[MissingStockLocationID]) INNER JOIN [eaSite] T4 ON T4.[SiteID] = T3.[SiteID]) INNER JOIN [xDepartment] T5 ON T5.[DepartmentID] = T2.[DepartmentID]) INNER JOIN [eaAssetType] T6 ON T6.[AssetTypeID] = T2.[AssetTypeID]) INNER JOIN [eaAssetCategory] T7 ON T7.[AssetCategoryID] = T6.[AssetCategoryID])" & _
                      m_WhereString & "" & _
                      orderString & ""
            Else
                ' m_WhereString was just set to text starting with " WHERE ", so this test fails
                ' here and the separator becomes " AND ".
                If (m_WhereString.TrimEnd(" "c) = "".TrimEnd(" "c)) Then
                    sWhereSep = " WHERE "
                Else
                    sWhereSep = " AND "
                End If
                Dim lCntAux2 As Integer
                ' The count ignores Filter, so with a filter set, lCntAux2 can be higher than the
                ' number of rows the paged query can return.
                lCntAux2 = GetInternalRecordCount(AV8intLoca)
                ' Number of rows left for this page; with none, the dataset is left unchanged.
                m_TopRowCount = CType(IIf((lCntAux2 >= (startRow + maxRows)), maxRows, IIf((lCntAux2 >= startRow), lCntAux2 - startRow, 0)), Integer)
                ' Example: 25 rows, startRow 20, maxRows 10. Since 25 < 30 and 25 >= 20, 5 rows
                ' remain. With startRow 30 the result is 0 and the method returns, leaving Cleanup
                ' to the caller's Finally.
                If m_TopRowCount = 0 Then Exit Sub
                ' Three nested levels. The innermost takes the first startRow keys, the middle
                ' takes the next maxRows keys not among them, and the outer reads full rows for
                ' those keys, sorted again. With Order empty, which keys fall into each page is
                ' left to the server.
                scmdbuf = "SELECT TM1.[MissingStockID], TM1.[AssetID], T2.[AssetNo], TM1.[MissingStockLocationID], T3.[LocationName], T4.[SiteName], T2.[AssetSerialNo], T5.[DepartmentName], T7.[AssetCategoryDescription], T6.[AssetTypeName] FROM (((((([eaMissingStock] TM1 INNER JOIN [eaAsset] T2 ON T2.[AssetID] = TM1.[AssetID]) INNER JOIN [eaLocation] T3 ON T3.[LocationID] = TM1.[MissingStockLocationID]) INNER JOIN [eaSite] T4 ON T4.[SiteID] = T3.[SiteID]) INNER JOIN [xDepartment] T5 ON T5.[DepartmentID] = T2.[DepartmentID]) INNER JOIN [eaAssetType] T6 ON T6.[AssetTypeID] = T2.[AssetTypeID]) INNER JOIN [eaAssetCategory] T7 ON T7.[AssetCategoryID] = T6.[AssetCategoryID])" & _
                " WHERE TM1.[MissingStockID] IN ( SELECT TOP " & maxRows.ToString & " TM1.[MissingStockID]  FROM (((((([eaMissingStock] TM1 INNER JOIN [eaAsset] T2 ON T2.[AssetID] = TM1.[AssetID]) INNER JOIN [eaLocation] T3 ON T3.[LocationID] = TM1.[MissingStockLocationID]) INNER JOIN [eaSite] T4 ON T4.[SiteID] = T3.[SiteID]) INNER JOIN [xDepartment] T5 ON T5.[DepartmentID] = T2.[DepartmentID]) INNER JOIN [eaAssetType] T6 ON T6.[AssetTypeID] = T2.[AssetTypeID]) INNER JOIN [eaAssetCategory] T7 ON T7.[AssetCategoryID] = T6.[AssetCategoryID])" & _
                      m_WhereString & "" & _
                     sWhereSep & "TM1.[MissingStockID] NOT IN ( SELECT TOP " & startRow.ToString & " TM1.[MissingStockID]  FROM (((((([eaMissingStock] TM1 INNER JOIN [eaAsset] T2 ON T2.[AssetID] = TM1.[AssetID]) INNER JOIN [eaLocation] T3 ON T3.[LocationID] = TM1.[MissingStockLocationID]) INNER JOIN [eaSite] T4 ON T4.[SiteID] = T3.[SiteID]) INNER JOIN [xDepartment] T5 ON T5.[DepartmentID] = T2.[DepartmentID]) INNER JOIN [eaAssetType] T6 ON T6.[AssetTypeID] = T2.[AssetTypeID]) INNER JOIN [eaAssetCategory] T7 ON T7.[AssetCategoryID] = T6.[AssetCategoryID])" & _
                      m_WhereString & "" & _
                       orderString & ")" & _
                      orderString & ")" & _
                      orderString & ""
            End If
        End If

        cmeaMissingStockSelect2 = connDefault.GetCommand(scmdbuf, False)

        If cmeaMissingStockSelect2.IDbCommand.Parameters.Count = 0 Then
            cmeaMissingStockSelect2.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@intLocationID", System.Data.DbType.Int32))
        End If

        ' One value serves every @intLocationID in the text, including those inside both
        ' subqueries.
        cmeaMissingStockSelect2.SetParameter(0, AV8intLoca)
        cmeaMissingStockSelect2.ErrorMask = cmeaMissingStockSelect2.ErrorMask Or Deklarit.Data.ErrorMask.NoDataFound
        ' The loop reads columns before it calls Read, so it relies on FetchData leaving the
        ' reader on the first row with HasMoreRows set.
        eaMissingStockSelect2 = cmeaMissingStockSelect2.FetchData()

        Dim rowCount As Integer = 0

        ' With maxRows -1 the counter never equals it, so every row is read.
        While cmeaMissingStockSelect2.HasMoreRows AndAlso (rowCount <> maxRows)

            ' Ordinals 0 to 9 follow the SELECT list order of every query above; the two must
            ' change together.
            m_MissingStockID = dsDefault.Db.GetInt64(eaMissingStockSelect2, 0, m__MissingStockIDIsNull)
            m_AssetID = dsDefault.Db.GetInt64(eaMissingStockSelect2, 1, m__AssetIDIsNull)
            m_AssetNo = dsDefault.Db.GetString(eaMissingStockSelect2, 2, m__AssetNoIsNull)
            m_MissingStockLocationID = dsDefault.Db.GetInt32(eaMissingStockSelect2, 3, m__MissingStockLocationIDIsNull)
            m_LocationName = dsDefault.Db.GetString(eaMissingStockSelect2, 4, m__LocationNameIsNull)
            m_SiteName = dsDefault.Db.GetString(eaMissingStockSelect2, 5, m__SiteNameIsNull)
            m_AssetSerialNo = dsDefault.Db.GetString(eaMissingStockSelect2, 6, m__AssetSerialNoIsNull)
            m_DepartmentName = dsDefault.Db.GetString(eaMissingStockSelect2, 7, m__DepartmentNameIsNull)
            m_AssetCategoryDescription = dsDefault.Db.GetString(eaMissingStockSelect2, 8, m__AssetCategoryDescriptionIsNull)
            m_AssetTypeName = dsDefault.Db.GetString(eaMissingStockSelect2, 9, m__AssetTypeNameIsNull)

            ' Creates a detached row with the table's columns; it joins the table only in
            ' AddRowEamissingstock.
            roweaMissingStock = vwMissingStockByLocationSet.eaMissingStock.NeweaMissingStockRow

            ' A database null is stored as DBNull instead of the default value read into the m_ fields.
            roweaMissingStock("MissingStockID") = IIf(m__MissingStockIDIsNull, Convert.DBNull, m_MissingStockID)
            roweaMissingStock("AssetID") = IIf(m__AssetIDIsNull, Convert.DBNull, m_AssetID)
            roweaMissingStock("AssetNo") = IIf(m__AssetNoIsNull, Convert.DBNull, m_AssetNo)
            roweaMissingStock("MissingStockLocationID") = IIf(m__MissingStockLocationIDIsNull, Convert.DBNull, m_MissingStockLocationID)
            roweaMissingStock("LocationName") = IIf(m__LocationNameIsNull, Convert.DBNull, m_LocationName)
            roweaMissingStock("SiteName") = IIf(m__SiteNameIsNull, Convert.DBNull, m_SiteName)
            roweaMissingStock("AssetSerialNo") = IIf(m__AssetSerialNoIsNull, Convert.DBNull, m_AssetSerialNo)
            roweaMissingStock("DepartmentName") = IIf(m__DepartmentNameIsNull, Convert.DBNull, m_DepartmentName)
            roweaMissingStock("AssetCategoryDescription") = IIf(m__AssetCategoryDescriptionIsNull, Convert.DBNull, m_AssetCategoryDescription)
            roweaMissingStock("AssetTypeName") = IIf(m__AssetTypeNameIsNull, Convert.DBNull, m_AssetTypeName)

            AddRowEamissingstock()
            rowCount += 1
            ' Read moves to the next row, and False ends the loop.
            cmeaMissingStockSelect2.HasMoreRows = eaMissingStockSelect2.Read()
        End While


        eaMissingStockSelect2.Close()

        ' Disposes the data store; the Finally in Fill or FillPage then calls Cleanup a second
        ' time.
        Cleanup()

    End Sub


    ''' <summary>
    ''' Called at the end of executePrivate and from the Finally blocks of Fill, FillPage and
    ''' GetRecordCount.
    ''' </summary>
    Protected Sub Cleanup()

        dsDefault.Dispose()

    End Sub

    ' add row to the table eaMissingStock
    Private Sub AddRowEamissingstock()

        vwMissingStockByLocationSet.eaMissingStock.AddeaMissingStockRow(roweaMissingStock)
        ' Marks the row as Unchanged, so the loaded rows are not reported as new in the dataset's
        ' changes.
        roweaMissingStock.AcceptChanges()

    End Sub

    ''' <summary>
    ''' The value is put into the WHERE clause of every later Fill and FillPage, before the
    ''' conditions of this provider.
    ''' </summary>
    Public Property [Filter]() As String Implements IvwMissingStockByLocationDataAdapter.Filter
        Get
            [Filter] = Me.filterCondition
        End Get
        Set(ByVal Value As String)
            Me.filterCondition = Value
            ' Only the derived filterString reaches the SQL; the getter returns the raw text.
            Me.filterString = Deklarit.Data.QueryHelper.AddFilterString(Me.filterCondition)
        End Set
    End Property

    Private Sub Init_order_Eamissingstock()

        ' An empty list means no ORDER BY until the caller adds OrderAttribute items.
        Order = New ArrayList

    End Sub

    ''' <summary>
    ''' Converts the enum value to an index into attributeNames, so the enum and the array must keep
    ''' the same order.
    ''' </summary>
    Public Shared Function GetAttributeName(ByVal attribute As Attribute) As String
        ' A value outside 0 to 9 falls outside the array and throws IndexOutOfRangeException.
        Return attributeNames(CInt(attribute))
    End Function

#End Region

    ''' <summary>
    ''' Members take the values 0 to 9 in this order, matching the positions in attributeNames.
    ''' </summary>
    Public Enum Attribute
        MissingStockID

        AssetID

        AssetNo

        MissingStockLocationID

        LocationName

        SiteName

        AssetSerialNo

        DepartmentName

        AssetCategoryDescription

        AssetTypeName

    End Enum

    ''' <summary>
    ''' Element type for Order: one sort column and its direction.
    ''' </summary>
    Public Class OrderAttribute
        Public OrderAttributeName As Attribute
        Public OrderAttributeAscending As Boolean
        ''' <summary>
        ''' The column expression is copied from attributeNames when the object is constructed, so
        ''' GetOrderString never looks up the enum value.
        ''' </summary>
        Public OrderAttributeString As String

        Public Sub New(ByVal orderAttributeName As Attribute, ByVal orderAttributeAscending As Boolean)
            Me.OrderAttributeName = orderAttributeName
            Me.OrderAttributeAscending = orderAttributeAscending
            Me.OrderAttributeString = vwMissingStockByLocationDataAdapter.attributeNames(Me.OrderAttributeName)
        End Sub

        ''' <summary>
        ''' A sort column with no direction given defaults to ascending.
        ''' </summary>
        Public Sub New(ByVal orderAttributeName As Attribute)
            Me.OrderAttributeName = orderAttributeName
            Me.OrderAttributeAscending = True
            Me.OrderAttributeString = vwMissingStockByLocationDataAdapter.attributeNames(Me.OrderAttributeName)
        End Sub

    End Class

    ''' <summary>
    ''' Clears the state left by earlier calls so that one Fill does not see values from another.
    ''' </summary>
    Private Sub Initialize()
        resourceManager = Deklarit.Utils.ResourceManager.Instance
        resourceManagerTables = New System.Resources.ResourceManager("Tables", System.Reflection.Assembly.GetExecutingAssembly)

        ' Fill and FillPage assign the real location after this reset.
        AV8intLoca = 0
        scmdbuf = ""
        m_WhereString = ""

        m_RecordCount = 0
        sWhereSep = ""

        m_TopRowCount = 0

        ' Clears the null flags and values left by the last row of an earlier read.
        m__MissingStockIDIsNull = False
        m_MissingStockID = 0
        m__AssetIDIsNull = False
        m_AssetID = 0
        m__AssetNoIsNull = False
        m_AssetNo = ""
        m__MissingStockLocationIDIsNull = False
        m_MissingStockLocationID = 0
        m__LocationNameIsNull = False
        m_LocationName = ""
        m__SiteNameIsNull = False
        m_SiteName = ""
        m__AssetSerialNoIsNull = False
        m_AssetSerialNo = ""
        m__DepartmentNameIsNull = False
        m_DepartmentName = ""
        m__AssetCategoryDescriptionIsNull = False
        m_AssetCategoryDescription = ""
        m__AssetTypeNameIsNull = False
        m_AssetTypeName = ""

        ' When no transaction was set, the transaction stored in the thread's named data slot is
        ' used. If the slot holds nothing, the query runs without one.
        If Transaction Is Nothing Then
            Transaction = CType(System.Threading.Thread.GetData(System.Threading.Thread.GetNamedDataSlot(DeklaritTransaction.TransactionSlotName)), System.Data.IDbTransaction)
        End If

    End Sub

End Class
