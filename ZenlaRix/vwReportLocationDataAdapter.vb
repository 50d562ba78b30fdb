' Reads active locations joined to their active sites, keeps those whose site description contains
' a given text, and copies them into a typed vwReportLocationDataSet through the IDataAdapter
' surface. Each Fill or FillPage first resets per-call state with Initialize and opens a
' connection from the DataStore built in the constructor. It then stores the search text both as
' the cached fill parameter and in AV8strSite, rebuilds the ORDER BY strings from Order, and runs
' executePrivate, which builds the SQL, reads the rows and adds them to the data set. Filter and
' Order are read at fill time, so they must be set before the call. GetRecordCount runs the
' matching COUNT(*) query on its own. Writing back through Update is not supported.
Option Strict Off
Option Explicit On 

Imports System.Data
Imports System.Data.Common
Imports System.Collections
Imports Deklarit.Data
Imports Deklarit.Utils
Imports System.Resources

Public Class vwReportLocationDataAdapter
    Implements System.Data.IDataAdapter, IvwReportLocationDataAdapter

    ''' <summary>
    ''' Target of the current fill; executePrivate and AddRowEalocation add rows to this set, so it
    ''' must be assigned before either runs.
    ''' </summary>
    Private vwReportLocationSet As vwReportLocationDataSet
    Private daCurrentTransaction As IDbTransaction

    Public Sub New()
        MyBase.New()

        ' The DataStore is created once per adapter and is used by every fill, count and parameter
        ' lookup below.
        dsDefault = New DataStore(New SqlServer2005Handler(), _
                        "System.Data.SqlClient", _
                        Configuration.ConnectionString, _
                        DeklaritTransaction.TransactionSlotName)

        ' Order starts as an empty list, so both order strings are empty and queries are unsorted
        ' until callers add OrderAttribute items.
        Init_order_Ealocation()
        orderString = GetOrderString(Order, True)
        reverseOrderString = GetOrderString(Order, False)
    End Sub

    Public Property Transaction() As IDbTransaction
        Get
            Return daCurrentTransaction
        End Get
        Set(ByVal Value As IDbTransaction)
            daCurrentTransaction = Value
        End Set
    End Property

    Private orderArray As ArrayList

    Public Property Order() As ArrayList
        Get
            Return orderArray
        End Get
        Set(ByVal Value As ArrayList)
            orderArray = Value
        End Set
    End Property

    ''' <summary>
    ''' Builds the ORDER BY clause from OrderAttribute items. With AscendingOrder True, items marked
    ''' ascending keep their natural order and the others get DESC. For example, (SiteDescription,
    ''' asc) and (LocationDescription, desc) give " ORDER BY  T2.[SiteDescription],
    ''' TM1.[LocationDescription] DESC". Passing False flips each item, which produces the reversed
    ''' ordering.
    ''' </summary>
    Public Shared Function GetOrderString(ByVal ListOrder As ArrayList, ByVal AscendingOrder As Boolean) As String
        Dim order As OrderAttribute

        Dim orderString As String = ""
        Dim sep As String = ""

        ' An empty list leaves sep empty and skips the loop, so the result is "" and no ORDER BY
        ' is emitted.
        If ListOrder.Count > 0 Then
            sep = " ORDER BY "
        End If
        ' Each item must be an OrderAttribute; the loop variable is typed that way, so any other
        ' object in the list fails the conversion.
        For Each order In ListOrder
            If order.OrderAttributeAscending = AscendingOrder Then
                orderString = orderString & sep & " " & order.OrderAttributeString
            Else
                orderString = orderString & sep & " " & order.OrderAttributeString & " DESC"
            End If
            ' After the first item, later items are joined with commas instead of repeating ORDER
            ' BY.
            sep = ", "
        Next

        Return orderString
    End Function

    Private orderString As String
    Private reverseOrderString As String

    ''' <summary>
    ''' The setter discards its value, so the getter always reports Passthrough.
    ''' </summary>
    Public Property MissingMappingAction() As System.Data.MissingMappingAction Implements IDataAdapter.MissingMappingAction
        Get
            Return System.Data.MissingMappingAction.Passthrough
        End Get
        Set(ByVal Value As System.Data.MissingMappingAction)
        End Set
    End Property

    Public Property MissingSchemaAction() As System.Data.MissingSchemaAction Implements IDataAdapter.MissingSchemaAction
        Get
            Return System.Data.MissingSchemaAction.Ignore
        End Get
        Set(ByVal Value As System.Data.MissingSchemaAction)
        End Set
    End Property

    ''' <summary>
    ''' A new empty collection is returned on each call, so mappings added to it are not kept.
    ''' </summary>
    Public ReadOnly Property TableMappings() As ITableMappingCollection Implements IDataAdapter.TableMappings
        Get
            Return New DataTableMappingCollection
        End Get
    End Property

    ''' <summary>
    ''' No schema is read from the database; the tables already in the data set are copied into an
    ''' array and returned.
    ''' </summary>
    Public Overridable Function FillSchema(ByVal dataSet As DataSet, ByVal schemaType As SchemaType) As DataTable() Implements IDataAdapter.FillSchema
        Dim dataTables(dataSet.Tables.Count - 1) As DataTable

        dataSet.Tables.CopyTo(dataTables, 0)

        Return dataTables
    End Function

    ''' <summary>
    ''' The adapter is read-only: every call throws.
    ''' </summary>
    Public Overridable Function Update(ByVal dataSet As DataSet) As Integer Implements IDataAdapter.Update
        Throw New System.InvalidOperationException
    End Function

    Private fillDataParameters As DbParameter()

    ''' <summary>
    ''' Lazily creates the single search-text parameter through the SqlClient provider factory and
    ''' caches it. Callers may set its Value here and then use the parameterless Fill overloads,
    ''' which read index 0.
    ''' </summary>
    Public Overridable Function GetFillParameters() As IDataParameter() Implements IDataAdapter.GetFillParameters
        If fillDataParameters Is Nothing Then
            Dim dbPF As DbProviderFactory = DbProviderFactories.GetFactory("System.Data.SqlClient")
            Dim paramstrSiteDescription As DbParameter

            paramstrSiteDescription = dbPF.CreateParameter
            paramstrSiteDescription.ParameterName = "strSiteDescription"
            paramstrSiteDescription.DbType = DbType.String

            fillDataParameters = New DbParameter() {paramstrSiteDescription}
        End If
        Return fillDataParameters
    End Function

    ''' <summary>
    ''' Makes sure the cached parameter exists, then stores the search text at index 0, the slot the
    ''' parameterless overloads read back.
    ''' </summary>
    Private Sub SetFillParameters(ByVal strSiteDescription As String)
        If (fillDataParameters Is Nothing) Then
            GetFillParameters()
        End If
        fillDataParameters(0).Value = strSiteDescription
    End Sub

    ''' <summary>
    ''' The search text is kept in two places: in the fill parameter for later parameterless calls,
    ''' and in AV8strSite, which executePrivate binds to the query.
    ''' </summary>
    Public Overridable Function Fill(ByVal dataSet As vwReportLocationDataSet, ByVal strSiteDescription As String) As Integer Implements IvwReportLocationDataAdapter.Fill
        Initialize()

        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)

        vwReportLocationSet = dataSet
        SetFillParameters(strSiteDescription)
        AV8strSite = strSiteDescription

        orderString = GetOrderString(Order, True)
        reverseOrderString = GetOrderString(Order, False)

        Try
            ' A startRow of 0 with maxRows of -1 selects the unpaged branch in executePrivate and
            ' reads every matching row.
            executePrivate(0, -1)
        Finally
            Cleanup()
        End Try

        ' Returns 0 regardless of how many rows were added.
        Return 0
    End Function

    Public Overridable Function FillPage(ByVal dataSet As vwReportLocationDataSet, ByVal strSiteDescription As String, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer Implements IvwReportLocationDataAdapter.FillPage
        Initialize()

        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)

        vwReportLocationSet = dataSet
        SetFillParameters(strSiteDescription)
        AV8strSite = strSiteDescription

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
    ''' Counts the matching rows without filling anything, and releases the DataStore afterwards
    ''' even if the query throws.
    ''' </summary>
    Public Overridable Function GetRecordCount(ByVal strSiteDescription As String) As Integer Implements IvwReportLocationDataAdapter.GetRecordCount
        Dim recordCount As Integer

        Try
            SetFillParameters(strSiteDescription)
            recordCount = GetInternalRecordCount(strSiteDescription)
        Finally
            Cleanup()
        End Try

        Return recordCount
    End Function

    ''' <summary>
    ''' Runs SELECT COUNT(*) with the same active-flag and site-description conditions as the fill
    ''' query. executePrivate also calls it when paging, to size the last page.
    ''' </summary>
    Private Function GetInternalRecordCount(ByVal strSiteDescription As String) As Integer
        Dim whereString As String

        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)

        ' The search text goes in as @strSiteDescription and is wrapped in % on both sides, so the
        ' condition matches any site description that contains it.
        whereString = " WHERE (T1.[LocationIsActive] = 1) AND (T2.[SiteIsActive] = 1) AND (T2.[SiteDescription] like '%' + @strSiteDescription + '%')"


        scmdbuf = "SELECT COUNT(*) FROM ([eaLocation] T1 INNER JOIN [eaSite] T2 ON T2.[SiteID] = T1.[SiteID])" & whereString & "  "
        cmeaLocationSelect1 = connDefault.GetCommand(scmdbuf, False)

        If cmeaLocationSelect1.IDbCommand.Parameters.Count = 0 Then
            cmeaLocationSelect1.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@strSiteDescription", DbType.String, 50))

        End If

        ' Trailing blanks are trimmed and the value is padded with % to the 50-character parameter
        ' size. For example, "North" becomes "North" followed by 45 % characters, and these extra
        ' wildcards still match any tail.
        lV8strSite = StringUtil.PadRight(StringUtil.RTrim(strSiteDescription), 50, "%")

        cmeaLocationSelect1.SetParameter(0, lV8strSite)
        ' A single row is expected from COUNT(*); the flag tells the command layer that more than
        ' one row is an error for this reader.
        cmeaLocationSelect1.ErrorMask = cmeaLocationSelect1.ErrorMask Or ErrorMask.ExecuteReader_MoreThanOneRow
        eaLocationSelect1 = cmeaLocationSelect1.FetchData()

        ' A NULL count is treated as 0.
        If eaLocationSelect1.IsDBNull(0) Then
            m_RecordCount = 0
        Else
            m_RecordCount = eaLocationSelect1.GetInt32(0)
        End If

        eaLocationSelect1.Close()
        Return m_RecordCount
    End Function

    ''' <summary>
    ''' IDataAdapter entry point. A typed data set is filled directly. Any other DataSet gets a
    ''' fresh typed set, which is filled from the cached parameter and then merged into the caller's
    ''' set.
    ''' </summary>
    Public Overridable Function Fill(ByVal dataSet As System.Data.DataSet) As Integer Implements System.Data.IDataAdapter.Fill, IvwReportLocationDataAdapter.Fill
        vwReportLocationSet = TryCast(dataSet, vwReportLocationDataSet)

        If Not vwReportLocationSet Is Nothing Then
            Return Fill(vwReportLocationSet)
        Else
            vwReportLocationSet = New vwReportLocationDataSet()
            Fill(vwReportLocationSet)
            ' Merge copies the loaded tables and rows into the untyped set the caller passed in.
            dataSet.Merge(vwReportLocationSet)
            Return 0
        End If
    End Function

    Public Overridable Function FillPage(ByVal dataSet As System.Data.DataSet, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer
        vwReportLocationSet = TryCast(dataSet, vwReportLocationDataSet)

        If Not vwReportLocationSet Is Nothing Then
            Return FillPage(vwReportLocationSet, startRow, maxRows)
        Else
            vwReportLocationSet = New vwReportLocationDataSet()
            FillPage(vwReportLocationSet, startRow, maxRows)
            dataSet.Merge(vwReportLocationSet)
            Return 0
        End If
    End Function

    ''' <summary>
    ''' Reuses the search text stored in the cached fill parameter; if GetFillParameters was never
    ''' called, there is no parameter and an ArgumentException is thrown.
    ''' </summary>
    Public Overridable Function Fill(ByVal dataSet As vwReportLocationDataSet) As Integer
        If Not (Me.fillDataParameters Is Nothing) Then
            Me.Fill(dataSet, Me.fillDataParameters(0).Value.ToString())
        Else
            Throw New System.ArgumentException
        End If
        Return 0
    End Function

    Public Overridable Function FillPage(ByVal dataSet As vwReportLocationDataSet, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer
        If Not (Me.fillDataParameters Is Nothing) Then
            Me.FillPage(dataSet, Me.fillDataParameters(0).Value.ToString(), startRow, maxRows)
        Else
            Throw New System.ArgumentException
        End If
        Return 0
    End Function

    Dim roweaLocation As vwReportLocationDataSet.eaLocationRow

    Private m_RecordCount As Integer
    Private m_TopRowCount As Integer
    Private m_SiteDescription As String
    Private m_LocationDescription As String
    Private m_LocationIsActive As Boolean
    Private m_SiteIsActive As Boolean
    Private m_SiteID As Long

    ''' <summary>
    ''' Builds one of three SELECT forms from startRow and maxRows, binds the padded search text,
    ''' and turns each fetched row into an eaLocation row. A maxRows below 0 means no limit. A
    ''' startRow of 0 means a plain TOP. Otherwise a page is cut out with nested TOP/NOT IN
    ''' subqueries.
    ''' </summary>
    Public Sub executePrivate(ByVal startRow As Integer, ByVal maxRows As Integer)
        Dim recordCount As Integer

        ' Whatever Filter produced is spliced in directly between WHERE and the fixed conditions.
        ' An unset filter is Nothing and concatenates as empty.
        m_WhereString = " WHERE " + filterString + "  (TM1.[LocationIsActive] = 1) AND (T2.[SiteIsActive] = 1) AND (T2.[SiteDescription] like '%' + @strSiteDescription + '%')"


        If maxRows >= 0 Then
            If startRow = 0 Then
                scmdbuf = "SELECT TOP " + maxRows.ToString() + "  TM1.[LocationID], T2.[SiteDescription], TM1.[LocationDescription], TM1.[LocationIsActive], T2.[SiteIsActive], TM1.[SiteID] FROM ([eaLocation] TM1 INNER JOIN [eaSite] T2 ON T2.[SiteID] = TM1.[SiteID])" + m_WhereString + "" + orderString + ""

            Else
                ' m_WhereString always holds the WHERE clause built above, so this comparison
                ' selects " AND " for appending the NOT IN condition.
                If m_WhereString.TrimEnd(CType(" ", Char())) = "".TrimEnd(CType(" ", Char())) Then
                    sWhereSep = " WHERE "
                Else
                    sWhereSep = " AND "
                End If

                ' Paging counts the matching rows first, so a page that starts past the end can
                ' return without running the select.
                recordCount = GetInternalRecordCount(AV8strSite)
                ' Sizes the page. For example, with 25 matches, startRow 20 and maxRows 10: 25 >=
                ' 30 fails, 25 >= 20 holds, so 5 rows remain. With 15 matches the result is 0. The
                ' query itself still uses maxRows in its TOP.
                m_TopRowCount = IIf(recordCount >= startRow + maxRows, maxRows, IIf(recordCount >= startRow, (recordCount - startRow), 0))
                If m_TopRowCount = 0 Then Exit Sub
                ' The innermost subquery takes the first startRow IDs in order. The middle one
                ' takes the next maxRows IDs not among them. The outer select fetches those
                ' locations and orders them again, because IN does not keep the subquery order.
                scmdbuf = "SELECT TM1.[LocationID], T2.[SiteDescription], TM1.[LocationDescription], TM1.[LocationIsActive], T2.[SiteIsActive], TM1.[SiteID] FROM ([eaLocation] TM1 INNER JOIN [eaSite] T2 ON T2.[SiteID] = TM1.[SiteID]) WHERE TM1.[LocationID] IN ( " _
                + "SELECT TOP " + maxRows.ToString() + " TM1.[LocationID] " _
                + " FROM ([eaLocation] TM1 INNER JOIN [eaSite] T2 ON T2.[SiteID] = TM1.[SiteID])" + m_WhereString + "" + _
                sWhereSep + "TM1.[LocationID] NOT IN ( " _
                + "SELECT TOP " + startRow.ToString() + " TM1.[LocationID] " _
                 + " FROM ([eaLocation] TM1 INNER JOIN [eaSite] T2 ON T2.[SiteID] = TM1.[SiteID])" + m_WhereString + "" + orderString + ")" _
                 + orderString + ")" _
                 + orderString + ""

            End If
        Else
            scmdbuf = "SELECT TM1.[LocationID], T2.[SiteDescription], TM1.[LocationDescription], TM1.[LocationIsActive], T2.[SiteIsActive], TM1.[SiteID] FROM ([eaLocation] TM1 INNER JOIN [eaSite] T2 ON T2.[SiteID] = TM1.[SiteID])" + m_WhereString + "" + orderString + " "

        End If

        cmeaLocationSelect2 = connDefault.GetCommand(scmdbuf, False)

        If cmeaLocationSelect2.IDbCommand.Parameters.Count = 0 Then
            cmeaLocationSelect2.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@strSiteDescription", DbType.String, 50))

        End If

        lV8strSite = StringUtil.PadRight(StringUtil.RTrim(AV8strSite), 50, "%")

        cmeaLocationSelect2.SetParameter(0, lV8strSite)

        cmeaLocationSelect2.ErrorMask = cmeaLocationSelect2.ErrorMask Or ErrorMask.ExecuteReader_MoreThanOneRow
        eaLocationSelect2 = cmeaLocationSelect2.FetchData()

        Dim totalRows As Integer

        totalRows = 0
        ' Stops after maxRows rows. A maxRows of -1 never equals the counter, so the unpaged
        ' branch reads until the rows run out.
        While cmeaLocationSelect2.HasMoreRows AndAlso totalRows <> maxRows
            m_SiteDescription = dsDefault.Db.GetString(eaLocationSelect2, 1, m__SiteDescriptionIsNull)
            m_LocationDescription = dsDefault.Db.GetString(eaLocationSelect2, 2, m__LocationDescriptionIsNull)
            m_LocationIsActive = dsDefault.Db.GetBoolean(eaLocationSelect2, 3, m__LocationIsActiveIsNull)
            m_SiteIsActive = dsDefault.Db.GetBoolean(eaLocationSelect2, 4, m__SiteIsActiveIsNull)
            m_SiteID = dsDefault.Db.GetInt64(eaLocationSelect2, 5, m__SiteIDIsNull)
            m_SiteDescription = dsDefault.Db.GetString(eaLocationSelect2, 1, m__SiteDescriptionIsNull)
            m_SiteIsActive = dsDefault.Db.GetBoolean(eaLocationSelect2, 4, m__SiteIsActiveIsNull)

            ' Only the two description columns and the two active flags are copied into the row.
            ' Each one becomes DBNull when its null flag was set by the read.
            roweaLocation = vwReportLocationSet.eaLocation.NeweaLocationRow()

            roweaLocation("SiteDescription") = IIf(m__SiteDescriptionIsNull, Convert.DBNull, m_SiteDescription)
            roweaLocation("LocationDescription") = IIf(m__LocationDescriptionIsNull, Convert.DBNull, m_LocationDescription)
            roweaLocation("LocationIsActive") = IIf(m__LocationIsActiveIsNull, Convert.DBNull, m_LocationIsActive)
            roweaLocation("SiteIsActive") = IIf(m__SiteIsActiveIsNull, Convert.DBNull, m_SiteIsActive)

            AddRowEalocation()
            totalRows = totalRows + 1
            ' Advances the reader; HasMoreRows becomes False after the last row and ends the loop.
            cmeaLocationSelect2.HasMoreRows = eaLocationSelect2.Read
        End While

        eaLocationSelect2.Close()
        ' Releases the DataStore when the read finishes; Fill and FillPage also call Cleanup in
        ' their Finally blocks.
        Cleanup()
    End Sub

    Dim AV8strSite As String
    Private scmdbuf As String
    Private m_WhereString As String
    Dim lV8strSite As String
    Private dsDefault As DataStore
    Private m_ResourceManager As System.Resources.ResourceManager
    Private resourceManagerTables As System.Resources.ResourceManager
    Private connDefault As ReadWriteConnection
    Private cmeaLocationSelect1 As ReadWriteCommand
    Private eaLocationSelect1 As IDataReader
    Private cmeaLocationSelect2 As ReadWriteCommand
    Private eaLocationSelect2 As IDataReader
    Private sWhereSep As String

    Protected Sub Cleanup()
        dsDefault.Dispose()
    End Sub

    ''' <summary>
    ''' AcceptChanges marks each loaded row as Unchanged, so the data set does not treat fetched
    ''' rows as pending inserts.
    ''' </summary>
    Private Sub AddRowEalocation()
        vwReportLocationSet.eaLocation.AddeaLocationRow(roweaLocation)
        roweaLocation.AcceptChanges()
    End Sub

    Private m__SiteDescriptionIsNull As Boolean
    Private m__LocationDescriptionIsNull As Boolean
    Private m__LocationIsActiveIsNull As Boolean
    Private m__SiteIsActiveIsNull As Boolean
    Private m__SiteIDIsNull As Boolean

    Private filterCondition As String
    Private filterString As String
    Private filterStringCond As String

    ''' <summary>
    ''' Setting the filter also precomputes filterString through QueryHelper; the next fill places
    ''' it at the start of the WHERE clause.
    ''' </summary>
    Public Property Filter() As String
        Get
            Return filterCondition
        End Get
        Set(ByVal Value As String)
            filterCondition = Value
            filterString = QueryHelper.AddFilterString(filterCondition)
        End Set
    End Property

    ''' <summary>
    ''' Enum values are indexes into attributeNames, so their order must match that array.
    ''' </summary>
    Public Enum Attribute As Integer
        SiteDescription = 0
        LocationDescription
        LocationIsActive
        SiteIsActive
    End Enum

    Public Class OrderAttribute

        Public Sub New(ByVal orderAttributeName As Attribute, ByVal orderAttributeAscending As Boolean)
            MyBase.New()
            Me.OrderAttributeName = orderAttributeName
            Me.OrderAttributeAscending = orderAttributeAscending
            ' Resolves the SQL column expression once, using the aliases T2 and TM1 that the fill
            ' query uses.
            Me.OrderAttributeString = attributeNames(CInt(Me.OrderAttributeName))
        End Sub

        Public Sub New(ByVal orderAttributeName As Attribute)
            MyBase.New()
            Me.OrderAttributeName = orderAttributeName
            Me.OrderAttributeAscending = True
            Me.OrderAttributeString = attributeNames(CInt(Me.OrderAttributeName))
        End Sub

        Public OrderAttributeName As Attribute
        Public OrderAttributeAscending As Boolean
        Public OrderAttributeString As String

    End Class

    ''' <summary>
    ''' Entries are in Attribute enum order: index 0 is SiteDescription through index 3 is
    ''' SiteIsActive.
    ''' </summary>
    Private Shared attributeNames As String() = New String() {"T2.[SiteDescription]", _
                                                          "TM1.[LocationDescription]", _
                                                          "TM1.[LocationIsActive]", _
                                                          "T2.[SiteIsActive]"}
    Private Sub Init_order_Ealocation()
        Order = New ArrayList
    End Sub

    ''' <summary>
    ''' Indexes attributeNames directly, so a value outside the four enum members throws
    ''' IndexOutOfRangeException.
    ''' </summary>
    Public Shared Function GetAttributeName(ByVal attribute As Attribute) As String
        Return attributeNames(attribute)
    End Function

    ''' <summary>
    ''' Resets all per-call fields so that nothing carries over from a previous fill.
    ''' </summary>
    Private Sub Initialize()
        m_ResourceManager = Deklarit.Utils.ResourceManager.Instance
        resourceManagerTables = New System.Resources.ResourceManager("Tables", System.Reflection.Assembly.GetExecutingAssembly())

        AV8strSite = ""
        scmdbuf = ""
        m_WhereString = ""
        lV8strSite = ""

        m_RecordCount = 0
        sWhereSep = ""
        m_TopRowCount = 0
        m__SiteDescriptionIsNull = False
        m_SiteDescription = ""
        m__LocationDescriptionIsNull = False
        m_LocationDescription = ""
        m__LocationIsActiveIsNull = False
        m_LocationIsActive = False
        m__SiteIsActiveIsNull = False
        m_SiteIsActive = False
        m__SiteIDIsNull = False
        m_SiteID = 0


        ' When no transaction was set, the one stored in the thread's named data slot is used.
        ' Once assigned, it stays on the Transaction property for later calls.
        If Transaction Is Nothing Then
            Transaction = CType(System.Threading.Thread.GetData(System.Threading.Thread.GetNamedDataSlot(DeklaritTransaction.TransactionSlotName)), IDbTransaction)
        End If

    End Sub

End Class
