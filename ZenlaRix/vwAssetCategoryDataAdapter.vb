' Reads rows of the eaAssetCategory table into the eaAssetCategory table of a typed
' vwAssetCategoryDataSet, filtered by a description substring and an active flag, either all at
' once or one page at a time, and counts matching rows. Every Fill and FillPage overload ends in
' the typed overload with explicit filter arguments. That overload resets state, gets a
' connection, stores the arguments, rebuilds the ORDER BY text from Order and calls
' executePrivate, which builds the SELECT and copies each fetched row into the dataset. The
' overloads without filter arguments replay the values held in fillDataParameters, so those values
' must already be stored, normally by an earlier call with explicit values. Writing changes back
' is rejected.
Imports System.Collections
Imports System.Data.Common

Public Class vwAssetCategoryDataAdapter

    Implements IDataAdapter, IvwAssetCategoryDataAdapter

#Region "Properties"

    ''' <summary>
    ''' Typed dataset that receives the rows; each Fill and FillPage sets it before executePrivate
    ''' appends rows to its eaAssetCategory table.
    ''' </summary>
    Private vwAssetCategorySet As vwAssetCategoryDataSet
    ''' <summary>
    ''' Passed to GetReadWriteConnection; when it is Nothing, Initialize fills it from the thread
    ''' data slot.
    ''' </summary>
    Private daCurrentTransaction As System.Data.IDbTransaction
	Private filterCondition As String, filterString As String, filterStringCond As String
	Private orderString As String
    Private reverseOrderString As String
    ''' <summary>
    ''' List of OrderAttribute items; GetOrderString turns it into the ORDER BY suffix, and an empty
    ''' list gives no ordering clause.
    ''' </summary>
    Private orderArray As ArrayList
    ''' <summary>
    ''' Created lazily by GetFillParameters; it keeps the last description and flag so the overloads
    ''' without filter arguments can run the query again.
    ''' </summary>
    Private fillDataParameters As System.Data.Common.DbParameter()

    ' the following attributes are only used when
    ' a record is retrieved from the database or inserted/updated
    Private roweaAssetCategory As vwAssetCategoryDataSet.eaAssetCategoryRow
    ''' <summary>
    ''' m_TopRowCount is the number of rows a requested page can still hold; executePrivate only
    ''' uses it to return early when it is 0.
    ''' </summary>
    Private m_RecordCount As Integer, m_TopRowCount As Integer
    Private m_AssetCategoryID As Long
    Private scmdbuf As String, m_WhereString As String, sWhereSep As String
    ''' <summary>
    ''' AV9boolIsA and AV8strAsse carry the filter arguments of the current fill to executePrivate
    ''' and to its record count.
    ''' </summary>
    Private AV9boolIsA As Boolean
    Private m__AssetCategoryIDIsNull As Boolean, m__AssetCategoryDescriptionIsNull As Boolean, m__AssetCategoryIsActiveIsNull As Boolean, m_AssetCategoryIsActive As Boolean
    ''' <summary>
    ''' lV8strAsse is the padded description actually bound to the command parameter.
    ''' </summary>
    Private AV8strAsse As String, lV8strAsse As String, m_AssetCategoryDescription As String


#End Region

    Public Property Transaction() As System.Data.IDbTransaction
        Get
            Return daCurrentTransaction
        End Get
        Set(ByVal Value As System.Data.IDbTransaction)
            daCurrentTransaction = Value
        End Set
    End Property

	Public Property Order() As ArrayList
		Get
			Return orderArray
		End Get
		Set(ByVal Value As ArrayList)
			orderArray = Value
        End Set
    End Property

    ''' <summary>
    ''' Example: Order holding (AssetCategoryDescription, ascending) and (AssetCategoryID,
    ''' descending) with AscendingOrder True gives " ORDER BY  TM1.[AssetCategoryDescription],
    ''' TM1.[AssetCategoryID] DESC", and False flips each direction. An empty list gives "". Each
    ''' item must be an OrderAttribute, or the For Each cast throws.
    ''' </summary>
    Public Shared Function GetOrderString(ByVal ListOrder As ArrayList, ByVal AscendingOrder As Boolean) As String
        Dim oa As OrderAttribute
        Dim sOrder As String = ""
        Dim osep As String = ""
        If ListOrder.Count > 0 Then
            osep = " ORDER BY "
        End If
        For Each oa In ListOrder
            If oa.OrderAttributeAscending = AscendingOrder Then
                sOrder = sOrder & osep & " " & oa.OrderAttributeString
            Else
                sOrder = sOrder & osep & " " & oa.OrderAttributeString & " DESC"
            End If
            osep = ", "
        Next
        Return sOrder
    End Function

    Private Shared attributeNames As String() = { _
    "TM1.[AssetCategoryID]", _
    "TM1.[AssetCategoryDescription]", _
    "TM1.[AssetCategoryIsActive]" _
    }

    ''' <summary>
    ''' One data store per adapter instance, built from Configuration.ConnectionString with the SQL
    ''' Server 2005 handler; every connection this class uses comes from it, and Cleanup disposes
    ''' it.
    ''' </summary>
    Private dsDefault As New Deklarit.Data.DataStore(New Deklarit.Data.SqlServer2005Handler(), "System.Data.SqlClient", Configuration.ConnectionString, DeklaritTransaction.TransactionSlotName)
    Private resourceManager As System.Resources.ResourceManager
    Private resourceManagerTables As System.Resources.ResourceManager
    Private connDefault As Deklarit.Data.ReadWriteConnection
    Private cmeaAssetCategorySelect1 As Deklarit.Data.ReadWriteCommand
    Private eaAssetCategorySelect1 As System.Data.IDataReader
    Private cmeaAssetCategorySelect2 As Deklarit.Data.ReadWriteCommand
    Private eaAssetCategorySelect2 As System.Data.IDataReader

    ''' <summary>
    ''' Order starts empty, so both order strings are empty here. Fill and FillPage recompute them,
    ''' so Order can be changed at any point before a fill.
    ''' </summary>
    Public Sub New()
        Init_order_Eaassetcategory()
        orderString = GetOrderString(Order, True)
        reverseOrderString = GetOrderString(Order, False)
    End Sub

    ''' <summary>
    ''' Fixed at Passthrough; the setter discards its value.
    ''' </summary>
    Public Property MissingMappingAction() As System.Data.MissingMappingAction Implements System.Data.IDataAdapter.MissingMappingAction
        Get
            Return System.Data.MissingMappingAction.Passthrough
        End Get
        Set(ByVal Value As System.Data.MissingMappingAction)

        End Set
    End Property

    ''' <summary>
    ''' Fixed at Ignore; the setter discards its value.
    ''' </summary>
    Public Property MissingSchemaAction() As System.Data.MissingSchemaAction Implements System.Data.IDataAdapter.MissingSchemaAction
        Get
            Return System.Data.MissingSchemaAction.Ignore
        End Get
        Set(ByVal Value As System.Data.MissingSchemaAction)

        End Set
    End Property

    ''' <summary>
    ''' Returns a new empty collection on every get, so mappings added to it are not kept.
    ''' </summary>
    Public ReadOnly Property TableMappings() As ITableMappingCollection Implements System.Data.IDataAdapter.TableMappings
        Get
            Return New DataTableMappingCollection()
        End Get
    End Property

    ''' <summary>
    ''' Returns the tables the dataset already holds without reading any schema; schemaType is not
    ''' used.
    ''' </summary>
    Public Overridable Function FillSchema(ByVal dataSet As DataSet, ByVal schemaType As System.Data.SchemaType) As DataTable() Implements System.Data.IDataAdapter.FillSchema
        Dim dt(dataSet.Tables.Count - 1) As System.Data.DataTable

        dataSet.Tables.CopyTo(dt, 0)

        Return dt
    End Function

    ''' <summary>
    ''' The adapter is read-only, so writing changes back always throws.
    ''' </summary>
    Public Overridable Function Update(ByVal dataSet As DataSet) As Integer Implements System.Data.IDataAdapter.Update
        Throw New InvalidOperationException()
    End Function

    ''' <summary>
    ''' Builds the two SqlClient parameters only once. Their names carry no @ prefix because they
    ''' only hold values for later Fill calls and are never added to a command.
    ''' </summary>
    Public Overridable Function GetFillParameters() As System.Data.IDataParameter() Implements System.Data.IDataAdapter.GetFillParameters
        If fillDataParameters Is Nothing Then
            Dim provider As DbProviderFactory
            provider = DbProviderFactories.GetFactory("System.Data.SqlClient")

            ' create and initialize all parameters and
            ' store them as global variable

            Dim p0 As DbParameter
            p0 = provider.CreateParameter()
            p0.ParameterName = "strAssetCategoryDescription"
            p0.DbType = System.Data.DbType.String

            Dim p1 As DbParameter
            p1 = provider.CreateParameter()
            p1.ParameterName = "boolIsActive"
            p1.DbType = System.Data.DbType.Boolean

            fillDataParameters = New DbParameter() {p0, p1}
        End If
        Return fillDataParameters
    End Function

    ''' <summary>
    ''' Values are written on every call, and those stored values are what Fill(dataSet) and
    ''' FillPage(dataSet, ...) reuse.
    ''' </summary>
    Private Sub SetFillParameters(ByVal strAssetCategoryDescription As String, ByVal boolIsActive As Boolean)
        If fillDataParameters Is Nothing Then
            ' initialize fillDataParameters array
            GetFillParameters()
        End If

            ' set parameter values
            fillDataParameters(0).Value = strAssetCategoryDescription
            fillDataParameters(1).Value = boolIsActive
    End Sub

    Public Overridable Overloads Function Fill(ByVal dataSet As vwAssetCategoryDataSet, ByVal strAssetCategoryDescription As String, ByVal boolIsActive As Boolean) As Integer Implements IvwAssetCategoryDataAdapter.Fill
        ' Initialize must run before the connection is requested, because it resets the host
        ' variables and may take the transaction from the thread slot that GetReadWriteConnection
        ' then receives.
        Initialize()
        connDefault = dsDefault.GetReadWriteConnection( daCurrentTransaction)

        vwAssetCategorySet = dataSet

        SetFillParameters(strAssetCategoryDescription, boolIsActive)

        ' set procedure parameters
        AV8strAsse = strAssetCategoryDescription
        AV9boolIsA = boolIsActive

        ' get order string
        orderString = GetOrderString(Order, True)
        reverseOrderString = GetOrderString(Order, False)


        ' Cleanup disposes the data store even when the query throws.
        Try
            ' Filling the data
            executePrivate(0, -1)
        Finally
            Cleanup()
        End Try

        ' Returns 0 rather than the number of rows added; the rows themselves are found in the
        ' dataset table.
        Return 0
    End Function

    ''' <summary>
    ''' Same steps as the Fill overload above. startRow is the number of matching rows to skip and
    ''' maxRows is the page size, and a negative maxRows reads every row.
    ''' </summary>
    Public Overridable Overloads Function FillPage(ByVal dataSet As vwAssetCategoryDataSet, ByVal strAssetCategoryDescription As String, ByVal boolIsActive As Boolean, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer Implements IvwAssetCategoryDataAdapter.FillPage
        Initialize()
        connDefault = dsDefault.GetReadWriteConnection( daCurrentTransaction)

		vwAssetCategorySet = dataSet

		SetFillParameters(strAssetCategoryDescription,boolIsActive)

		' set procedure parameters
        AV8strAsse = strAssetCategoryDescription
        AV9boolIsA = boolIsActive

		' get order string
        orderString = GetOrderString(Order, True)
        reverseOrderString = GetOrderString(Order, False)


        Try
            ' Filling the data
            executePrivate(startRow, maxRows)
        Finally
            Cleanup()
        End Try

        Return 0
    End Function

    ''' <summary>
    ''' Stores the arguments the same way Fill does, so a later Fill(dataSet) reuses them. It does
    ''' not call Initialize, so it uses whatever Transaction already holds.
    ''' </summary>
    Public Overridable Function GetRecordCount(ByVal strAssetCategoryDescription As String, ByVal boolIsActive As Boolean) As Integer Implements IvwAssetCategoryDataAdapter.GetRecordCount
        Try
            SetFillParameters(strAssetCategoryDescription, boolIsActive)


            Return GetInternalRecordCount(strAssetCategoryDescription, boolIsActive)
        Finally
            Cleanup()
        End Try
    End Function

    Private Function GetInternalRecordCount(ByVal strAssetCategoryDescription As String, ByVal boolIsActive As Boolean) As Integer
        connDefault = dsDefault.GetReadWriteConnection( daCurrentTransaction)

        ' Build Select String
        Dim sWhere As String = " WHERE ([AssetCategoryDescription] like '%' + @strAssetCategoryDescription + '%') AND ([AssetCategoryIsActive] = @boolIsActive)"
        ' Counts with the same two conditions executePrivate uses but without filterString, so a
        ' Filter set on this adapter does not change the count.
        scmdbuf = "SELECT COUNT(*) FROM [eaAssetCategory]" & sWhere & "  "

        cmeaAssetCategorySelect1 = connDefault.GetCommand(scmdbuf, False)
        ' Parameters are added only when the command comes back with none, so the list of a reused
        ' command is left as it is.
        If cmeaAssetCategorySelect1.IDbCommand.Parameters.Count = 0 Then
            cmeaAssetCategorySelect1.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@strAssetCategoryDescription", DbType.String, 50))
            cmeaAssetCategorySelect1.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@boolIsActive", DbType.Boolean))
        End If
        ' The trimmed description goes through PadRight with length 50 and '%', matching the
        ' declared parameter size of 50. The LIKE pattern also wraps the value in '%', so it
        ' matches anywhere in the column.
        lV8strAsse = Deklarit.Utils.StringUtil.PadRight(Deklarit.Utils.StringUtil.RTrim(strAssetCategoryDescription), 50, "%")
        cmeaAssetCategorySelect1.SetParameter(0, lV8strAsse)
        cmeaAssetCategorySelect1.SetParameter(1, boolIsActive)
        cmeaAssetCategorySelect1.ErrorMask = cmeaAssetCategorySelect1.ErrorMask Or Deklarit.Data.ErrorMask.NoDataFound
        eaAssetCategorySelect1 = cmeaAssetCategorySelect1.FetchData()

        If eaAssetCategorySelect1.IsDBNull(0) Then
            m_RecordCount = 0
        Else
            ' Return value in SELECT COUNT variable m_RecordCount
            m_RecordCount = eaAssetCategorySelect1.GetInt32(0)
        End If
        eaAssetCategorySelect1.Close()
        Return m_RecordCount
    End Function

    Public Overridable Overloads Function Fill(ByVal dataSet As DataSet) As Integer Implements System.Data.IDataAdapter.Fill, IvwAssetCategoryDataAdapter.Fill
        ' DirectCast throws InvalidCastException for a DataSet of any other type, so only Nothing
        ' reaches the Else branch.
        vwAssetCategorySet = DirectCast(dataSet, vwAssetCategoryDataSet)

        ' Try to use typed dataset, if not possible
        ' DirectCast will throw exception to indicate
        ' programming error
		If Not vwAssetCategorySet Is Nothing Then
			Return Fill(vwAssetCategorySet)
		Else
			vwAssetCategorySet = New vwAssetCategoryDataSet()
    		Fill(vwAssetCategorySet)
    		dataSet.Merge(vwAssetCategorySet)
			Return 0
		End If
	End Function
     Public Overridable Overloads Function FillPage(ByVal dataSet As DataSet, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer Implements IvwAssetCategoryDataAdapter.FillPage
        vwAssetCategorySet = DirectCast(dataSet, vwAssetCategoryDataSet)
        ' Try to use typed dataset, if not possible
        ' DirectCast will throw exception to indicate
        ' programming error

        If Not vwAssetCategorySet Is Nothing Then
            Return FillPage(vwAssetCategorySet, startRow, maxRows)
        Else
            vwAssetCategorySet = New vwAssetCategoryDataSet()
            FillPage(vwAssetCategorySet, startRow, maxRows)
            dataSet.Merge(vwAssetCategorySet)
            Return 0
        End If
    End Function

    ''' <summary>
    ''' Replays the stored values, using Value.ToString for the description and Boolean.Parse for
    ''' the flag. It throws ArgumentException when the parameter array has not been created yet.
    ''' </summary>
    Public Overridable Overloads Function Fill(ByVal dataSet As vwAssetCategoryDataSet) As Integer Implements IvwAssetCategoryDataAdapter.Fill
        If Not fillDataParameters Is Nothing Then
            Fill(dataSet, fillDataParameters(0).Value.ToString, Boolean.Parse(fillDataParameters(1).Value.ToString))
        Else
            Throw New ArgumentException()
        End If
        Return 0
    End Function

    ''' <summary>
    ''' Same replay as Fill(dataSet), with the page bounds passed through.
    ''' </summary>
    Public Overridable Overloads Function FillPage(ByVal dataSet As vwAssetCategoryDataSet, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer Implements IvwAssetCategoryDataAdapter.FillPage
        If Not fillDataParameters Is Nothing Then
            FillPage(dataSet, fillDataParameters(0).Value.ToString, Boolean.Parse(fillDataParameters(1).Value.ToString), startRow, maxRows)
        Else
            Throw New ArgumentException()
        End If
        Return 0
    End Function

    Public Sub executePrivate(ByVal startRow As Integer, ByVal maxRows As Integer)
        ' Build WHERE clause
        m_WhereString = " WHERE " & filterString & "  (TM1.[AssetCategoryDescription] like '%' + @strAssetCategoryDescription + '%') AND (TM1.[AssetCategoryIsActive] = @boolIsActive)"

        Dim currentRowIndex As Integer
        ' Chooses one of three queries. A negative maxRows reads all matching rows, startRow 0
        ' uses a plain TOP (startRow 0 and maxRows 10 gives SELECT TOP 10), and any other start
        ' uses the nested NOT IN form.
        If (maxRows >= 0) Then
            If startRow = 0 Then
                scmdbuf = "SELECT TOP " & maxRows.ToString() & _
                    "  TM1.[AssetCategoryID], TM1.[AssetCategoryDescription], TM1.[AssetCategoryIsActive] FROM [eaAssetCategory] TM1" & _
                    m_WhereString & "" & _
                    orderString & ""
            Else
                ' m_WhereString was just built starting with WHERE, so it is never blank and
                ' sWhereSep comes out as AND here.
                If String.Compare(m_WhereString.TrimEnd(New Char() {" "c}), "".TrimEnd(New Char() {" "c}), False, System.Globalization.CultureInfo.CurrentCulture) = 0 Then
                    sWhereSep = " WHERE "
                Else
                    sWhereSep = " AND "
                End If
                Dim cnt As Integer = GetInternalRecordCount(AV8strAsse, AV9boolIsA)
                ' Example with startRow 20 and maxRows 10: a count of 35 gives 10, a count of 25
                ' gives 5, and a count of 15 gives 0, which returns without querying.
                m_TopRowCount = CInt(IIf(cnt >= startRow + maxRows, maxRows, (IIf(cnt >= startRow, cnt - startRow, 0))))
                If m_TopRowCount = 0 Then
                    Return
                End If
                ' The innermost query takes the first startRow IDs in order. The middle query
                ' takes the next maxRows IDs that are not among them, and the outer query fetches
                ' those rows in order. With startRow 20 and maxRows 10, this yields the 21st to
                ' 30th matching rows.
                scmdbuf = "SELECT TM1.[AssetCategoryID], TM1.[AssetCategoryDescription], TM1.[AssetCategoryIsActive] FROM [eaAssetCategory] TM1 WHERE TM1.[AssetCategoryID] IN ( SELECT TOP " & maxRows.ToString() & _
                    " TM1.[AssetCategoryID]  FROM [eaAssetCategory] TM1" & _
                    m_WhereString & "" & sWhereSep & _
                    "TM1.[AssetCategoryID] NOT IN ( SELECT TOP " & startRow.ToString() & _
                    " TM1.[AssetCategoryID]  FROM [eaAssetCategory] TM1" & _
                    m_WhereString & "" & _
                    orderString & ")" & _
                    orderString & ")" & _
                    orderString & ""
            End If
        Else
            ' Complete Cursor sent
            scmdbuf = "SELECT TM1.[AssetCategoryID], TM1.[AssetCategoryDescription], TM1.[AssetCategoryIsActive] FROM [eaAssetCategory] TM1" & m_WhereString & "" & orderString & " "
        End If

        cmeaAssetCategorySelect2 = connDefault.GetCommand(scmdbuf, False)
        If cmeaAssetCategorySelect2.IDbCommand.Parameters.Count = 0 Then
            cmeaAssetCategorySelect2.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@strAssetCategoryDescription", DbType.String, 50))
            cmeaAssetCategorySelect2.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@boolIsActive", DbType.Boolean))
        End If
        ' Same padding as in GetInternalRecordCount, applied to the description stored by the
        ' calling Fill.
        lV8strAsse = Deklarit.Utils.StringUtil.PadRight(Deklarit.Utils.StringUtil.RTrim(AV8strAsse), 50, "%")
        cmeaAssetCategorySelect2.SetParameter(0, lV8strAsse)
        cmeaAssetCategorySelect2.SetParameter(1, AV9boolIsA)
        cmeaAssetCategorySelect2.ErrorMask = cmeaAssetCategorySelect2.ErrorMask Or Deklarit.Data.ErrorMask.NoDataFound
        eaAssetCategorySelect2 = cmeaAssetCategorySelect2.FetchData()
        currentRowIndex = 0
        ' Stops after maxRows rows. With maxRows -1, currentRowIndex never equals it, so all rows
        ' are read; with maxRows 0, no rows are read.
        While cmeaAssetCategorySelect2.HasMoreRows AndAlso currentRowIndex <> maxRows
            '   Get record into host variables
            m_AssetCategoryID = dsDefault.Db.GetInt64(eaAssetCategorySelect2, 0, m__AssetCategoryIDIsNull)
            m_AssetCategoryDescription = dsDefault.Db.GetString(eaAssetCategorySelect2, 1, m__AssetCategoryDescriptionIsNull)
            m_AssetCategoryIsActive = dsDefault.Db.GetBoolean(eaAssetCategorySelect2, 2, m__AssetCategoryIsActiveIsNull)
            roweaAssetCategory = vwAssetCategorySet.eaAssetCategory.NeweaAssetCategoryRow()
            roweaAssetCategory("AssetCategoryID") = IIf(m__AssetCategoryIDIsNull, Convert.DBNull, m_AssetCategoryID)
            roweaAssetCategory("AssetCategoryDescription") = IIf(m__AssetCategoryDescriptionIsNull, Convert.DBNull, m_AssetCategoryDescription)
            roweaAssetCategory("AssetCategoryIsActive") = IIf(m__AssetCategoryIsActiveIsNull, Convert.DBNull, m_AssetCategoryIsActive)
            '   Insert row into record-set
            AddRowEaassetcategory()
            currentRowIndex += 1
            ' The loop condition reads HasMoreRows on the command, so the flag must be refreshed
            ' from Read here for the loop to end.
            cmeaAssetCategorySelect2.HasMoreRows = eaAssetCategorySelect2.Read()
        End While
        eaAssetCategorySelect2.Close()
        ' Disposes the data store; the Finally block in the calling Fill runs Cleanup again.
        Cleanup()
    End Sub


    ''' <summary>
    ''' Disposes the shared data store after every fill and count.
    ''' </summary>
    Protected Sub Cleanup()
        dsDefault.Dispose()
    End Sub
	Private Sub AddRowEaassetcategory()
        vwAssetCategorySet.eaAssetCategory.AddeaAssetCategoryRow(roweaAssetCategory)
        ' Marks the row Unchanged so the dataset does not treat fetched rows as pending inserts.
        roweaAssetCategory.AcceptChanges()
    End Sub
	Public Property Filter() As String Implements IvwAssetCategoryDataAdapter.Filter
		Get
			Return filterCondition
		End Get
		Set(ByVal Value As String)
			filterCondition = Value
			' The derived filterString is inserted by executePrivate right after WHERE.
			filterString = Deklarit.Data.QueryHelper.AddFilterString (filterCondition)
		End Set
	End Property
	Private Sub Init_order_Eaassetcategory()
		Order = new ArrayList()
    End Sub
    
	''' <summary>
	''' The order must match attributeNames, because GetAttributeName and OrderAttribute index that
	''' array by the enum value.
	''' </summary>
	Public Enum Attribute
		AssetCategoryID
		AssetCategoryDescription
		AssetCategoryIsActive
	End Enum

    Public Shared Function GetAttributeName(ByVal attributeValue As Attribute) As String
        Return attributeNames(attributeValue)
	End Function

	''' <summary>
	''' One ORDER BY entry. Its column text is looked up once, in the constructor.
	''' </summary>
	Public Class OrderAttribute
	    Public OrderAttributeName As Attribute
	    Public OrderAttributeAscending As Boolean
	    Public OrderAttributeString As String

	    Public Sub New(ByVal attributeName As Attribute, ByVal ascending As Boolean)
	         Me.OrderAttributeName = attributeName
	         Me.OrderAttributeAscending = ascending
	         Me.OrderAttributeString = attributeNames(Me.OrderAttributeName)
	    End Sub

	    ''' <summary>
	    ''' Without a direction the entry sorts ascending.
	    ''' </summary>
	    Public Sub New(ByVal attributeName As Attribute)
	         Me.OrderAttributeName = attributeName
	         Me.OrderAttributeAscending = True
             Me.OrderAttributeString = attributeNames(Me.OrderAttributeName)
        End Sub

	End Class

	''' <summary>
	''' Clears host variables left from a previous fill. It takes the thread-slot transaction only
	''' while Transaction is Nothing, and once taken, that transaction stays for later fills.
	''' </summary>
	Private Sub Initialize()
	    resourceManager = Deklarit.Utils.ResourceManager.Instance
        resourceManagerTables = New System.Resources.ResourceManager("Tables", System.Reflection.Assembly.GetExecutingAssembly())
        AV8strAsse = ""
        AV9boolIsA = False
		scmdbuf = ""
        m_WhereString = ""
        lV8strAsse = ""
        m_RecordCount = 0
        sWhereSep = ""
        m_TopRowCount = 0
        m__AssetCategoryIDIsNull = False
        m_AssetCategoryID = 0
        m__AssetCategoryDescriptionIsNull = False
        m_AssetCategoryDescription = ""
        m__AssetCategoryIsActiveIsNull = False
        m_AssetCategoryIsActive = False
        If Transaction Is Nothing Then
            Transaction = DirectCast( System.Threading.Thread.GetData(System.Threading.Thread.GetNamedDataSlot(DeklaritTransaction.TransactionSlotName)) , System.Data.IDbTransaction)
        End If
    End Sub

End Class
