' Reads asset rows, joined with their location, site, department, condition, asset type and
' category, from SQL Server into the eaAsset table of a typed sAssetDataSet. The rows are filtered
' by eight search values and can be paged. Each parameterized Fill or FillPage first resets
' per-call state through Initialize. It then stores the search values in fillDataParameters and in
' the AV fields, rebuilds the ORDER BY text from Order, and runs executePrivate, which builds the
' SELECT, binds the padded LIKE values and copies each reader row into the data set; Cleanup
' follows in a Finally. The parameterless overloads replay the last stored search values, and the
' DataSet overloads merge into untyped sets; Update is refused, so the adapter only reads.
Imports DeKlarit.Data
Imports DeKlarit.Utils
Imports System.Resources
Imports System.Configuration
Imports System.Data.SqlClient
''' <summary>
''' A read-only adapter: the IDataAdapter members that would describe or write schema either return
''' fixed values or throw, and all real work goes through the Fill, FillPage and GetRecordCount
''' families.
''' </summary>
Public Class sAssetDataAdapter
  Implements System.Data.IDataAdapter, IsAssetDataAdapter
  ''' <summary>
  ''' The typed data set that the current fill writes into; each Fill or FillPage overload sets it
  ''' before any rows are added.
  ''' </summary>
  Private sAssetSet As sAssetDataSet  
  ''' <summary>
  ''' Passed to GetReadWriteConnection on every query; when still Nothing, Initialize takes it from
  ''' the thread's named transaction slot.
  ''' </summary>
  Private daCurrentTransaction As IDbTransaction  
  ''' <summary>
  ''' The raw text given to the Filter property; filterString holds the form derived from it by
  ''' QueryHelper, and that form is what executePrivate splices into the WHERE clause.
  ''' </summary>
  Private filterCondition As String
  Private filterString As String
  Private filterStringCond As String
  ''' <summary>
  ''' ORDER BY text built from Order by GetOrderString; it is empty when Order has no items, so
  ''' queries then carry no ORDER BY.
  ''' </summary>
  Private orderString As String
  Private reverseOrderString As String
  ''' <summary>
  ''' Items are OrderAttribute objects, and their list order is the sort priority.
  ''' </summary>
  Private orderArray As ArrayList
  ''' <summary>
  ''' Eight parameters in a fixed slot order: 0 location, 1 site, 2 condition, 3 serial number, 4
  ''' department, 5 category, 6 asset number, 7 disposed flag. SetFillParameters and the replay
  ''' overloads rely on these indexes.
  ''' </summary>
  Private fillDataParameters() As System.Data.Common.DbParameter
  ''' <summary>
  ''' Row being built for the current reader record; AddRowEaasset adds it to the table.
  ''' </summary>
  Private roweaAsset As sAssetDataSet.eaAssetRow

  ''' <summary>
  ''' m_RecordCount holds the last COUNT(*) result; m_TopRowCount holds the number of rows still
  ''' available on the requested page.
  ''' </summary>
  Private m_RecordCount, m_TopRowCount As Integer
  Private m_AssetID, _
  m_LocationID, _
  m_SiteID, _
  m_DepartmentID, _
  m_ConditionID, _
  m_AssetTypeID, _
  m_AssetCategoryID As Long
  ''' <summary>
  ''' scmdbuf holds the SQL text of the command about to be created, and m_WhereString holds the
  ''' shared WHERE clause for the main, paging and sub-queries.
  ''' </summary>
  Private scmdbuf, m_WhereString, sWhereSep As String 
  ''' <summary>
  ''' AV15boolIs is the disposed-flag search value. Each other _IsNull flag records whether the
  ''' matching column of the current reader row was NULL, and it decides whether DBNull or the read
  ''' value goes into the data row.
  ''' </summary>
  Private AV15boolIs, _ 
  m__AssetIDIsNull, _
  m__LocationNameIsNull, _
  m__SiteNameIsNull, _
  m__ConditionDescriptionIsNull, _
  m__AssetSerialNoIsNull, _
  m__DepartmentNameIsNull, _
  m__AssetCategoryDescriptionIsNull, _
  m__AssetNoIsNull, _
  m__AssetIsDisposedIsNull, _
  m_AssetIsDisposed, _
  m__LocationIDIsNull, _
  m__SiteIDIsNull, _
  m__DepartmentIDIsNull, _
  m__ConditionIDIsNull, _
  m__AssetTypeIDIsNull, _
  m__AssetCategoryIDIsNull As Boolean

  ''' <summary>
  ''' The AV fields keep the search values as given, while the lV fields keep the same values
  ''' right-trimmed and padded with % for binding to the LIKE parameters.
  ''' </summary>
  Private AV8strLoca, _
  AV9strSite, _
  AV10strCon, _
  AV11strSer, _
  AV12strDep, _
  AV13strCat, _
  AV14strAss, _
  lV14strAss, _
  lV8strLoca, _
  lV9strSite, _
  lV10strCon, _
  lV11strSer, _
  lV12strDep, _
  lV13strCat As String
  Private m_LocationName, _
  m_SiteName, _
  m_ConditionDescription, _
  m_AssetSerialNo, _
  m_DepartmentName, _
  m_AssetCategoryDescription, _
  m_AssetNo As String

  ''' <summary>
  ''' Built once in the constructor with the SQL Server 2005 handler and the configured connection
  ''' string; every connection, command and typed parameter comes from it.
  ''' </summary>
  Private dsDefault As DataStore
  Dim resourceManagerDefault, resourceManagerTables As System.Resources.ResourceManager
  Dim connDefault As ReadWriteConnection
  Private cmeaAssetSelect1 As ReadWriteCommand
  Dim eaAssetSelect1 As IDataReader
  Private cmeaAssetSelect2 As ReadWriteCommand
  Dim eaAssetSelect2 As IDataReader

  ''' <summary>
  ''' Indexed by the Attribute enum, so entry n must be the column for enum value n; the prefixes
  ''' match the aliases used in executePrivate's queries.
  ''' </summary>
  Private Shared attributeNames() As String = {"TM1.[AssetID]", "T2.[LocationName]", "T3.[SiteName]", "T5.[ConditionDescription]", "TM1.[AssetSerialNo]", "T4.[DepartmentName]", "T7.[AssetCategoryDescription]", "TM1.[AssetNo]", "TM1.[AssetIsDisposed]"}

  Public Sub New()
    MyBase.New()    
    ' Order is set to an empty list before the order strings are built, so a fresh adapter starts
    ' with empty ORDER BY text.
    dsDefault = New DataStore(New SqlServer2005Handler, "System.Data.SqlClient", Configuration.ConnectionString(), DeklaritTransaction.TransactionSlotName)
    Init_order_Eaasset()
    Me.orderString = sAssetDataAdapter.GetOrderString(Order, True)
    Me.reverseOrderString = sAssetDataAdapter.GetOrderString(Order, False)

  End Sub
  Public Property Transaction() As System.Data.IDbTransaction
    Get
      Return Me.daCurrentTransaction
    End Get
    Set(ByVal Value As System.Data.IDbTransaction)
      Me.daCurrentTransaction = Value
    End Set
  End Property   
  Public Property Order() As ArrayList
    Get
      Return Me.orderArray
    End Get
    Set(ByVal Value As ArrayList)
      Me.orderArray = Value
    End Set
  End Property 

  ''' <summary>
  ''' Builds ORDER BY text from the list. With [LocationName ascending, AssetNo descending] and
  ''' AscendingOrder True, the result is " ORDER BY  T2.[LocationName],  TM1.[AssetNo] DESC". With
  ''' AscendingOrder False each direction is flipped, because a column gets DESC whenever its own
  ''' flag differs from the requested one. An empty list gives "".
  ''' </summary>
  Public Shared Function GetOrderString(ByVal ListOrder As ArrayList, ByVal AscendingOrder As Boolean) As String
    Dim item As OrderAttribute
    Dim result As String = ""
    Dim strSeparator As String = ""
    If ListOrder.Count > 0 Then
      strSeparator = " ORDER BY "
    End If

    For Each item In ListOrder
      If item.OrderAttributeAscending = AscendingOrder Then
        result = result & strSeparator & " " & item.OrderAttributeString
      Else
        result = result & strSeparator & " " & item.OrderAttributeString & " DESC"
      End If
      ' After the first item the separator becomes a comma, so only the first column is preceded
      ' by ORDER BY.
      strSeparator = ", "
    Next
    Return result
  End Function

  Public Property MissingMappingAction() As System.Data.MissingMappingAction Implements System.Data.IDataAdapter.MissingMappingAction
    Get
      Return System.Data.MissingMappingAction.Passthrough
    End Get
    Set(ByVal Value As System.Data.MissingMappingAction)
      ' There is no affect on data at all.
      ' Return value will always be Passthrough.
    End Set
  End Property

  Public Property MissingSchemaAction() As System.Data.MissingSchemaAction Implements System.Data.IDataAdapter.MissingSchemaAction
    Get
      Return System.Data.MissingSchemaAction.Ignore
    End Get
    Set(ByVal Value As System.Data.MissingSchemaAction)
      ' There is no affect on data at all.
      ' Return value will always be Ignore.
    End Set
  End Property

  Public ReadOnly Property TableMappings() As System.Data.ITableMappingCollection Implements System.Data.IDataAdapter.TableMappings
    Get
      ' A new, empty collection on every call, so mappings added by a caller are not kept and have
      ' no effect on Fill.
      Return New System.Data.Common.DataTableMappingCollection
    End Get
  End Property

  ''' <summary>
  ''' Reads no schema from the database; it returns the tables the data set already contains, in
  ''' their current order, and schemaType is not consulted.
  ''' </summary>
  Public Overridable Function FillSchema(ByVal dataSet As System.Data.DataSet, ByVal schemaType As System.Data.SchemaType) As System.Data.DataTable() Implements System.Data.IDataAdapter.FillSchema
    Dim ret(dataSet.Tables.Count - 1) As DataTable
    dataSet.Tables.CopyTo(ret, 0)
    Return ret
  End Function

  Public Overridable Function Update(ByVal dataSet As System.Data.DataSet) As Integer Implements System.Data.IDataAdapter.Update
    ' Writing is not supported; any Update call fails with InvalidOperationException.
    Throw New InvalidOperationException
  End Function

  Public Overridable Function GetFillParameters() As System.Data.IDataParameter() Implements System.Data.IDataAdapter.GetFillParameters
    ' Parameters are created only on the first call and reused afterward, so values set by
    ' SetFillParameters survive until the next set.
    If fillDataParameters Is Nothing Then
      ' Obtains a factory to create the specific implementations of DbParameter
      Dim fac As Common.DbProviderFactory = Common.DbProviderFactories.GetFactory("System.Data.SqlClient")
      ' create the input parameters
      Dim strLocationName As System.Data.Common.DbParameter = fac.CreateParameter
      strLocationName.ParameterName = "strLocationName"
      strLocationName.DbType = DbType.String
      Dim strSiteName As System.Data.Common.DbParameter = fac.CreateParameter
      strSiteName.ParameterName = "strSiteName"
      strSiteName.DbType = DbType.String
      Dim strConditionDescription As System.Data.Common.DbParameter = fac.CreateParameter
      strConditionDescription.ParameterName = "strConditionDescription"
      strConditionDescription.DbType = DbType.String
      Dim strSerialNo As System.Data.Common.DbParameter = fac.CreateParameter
      strSerialNo.ParameterName = "strSerialNo"
      strSerialNo.DbType = DbType.String
      Dim strDepartmentName As System.Data.Common.DbParameter = fac.CreateParameter
      strDepartmentName.ParameterName = "strDepartmentName"
      strDepartmentName.DbType = DbType.String
      Dim strCategoryDescription As System.Data.Common.DbParameter = fac.CreateParameter
      strCategoryDescription.ParameterName = "strCategoryDescription"
      strCategoryDescription.DbType = DbType.String
      Dim strAssetNo As System.Data.Common.DbParameter = fac.CreateParameter
      strAssetNo.ParameterName = "strAssetNo"
      strAssetNo.DbType = DbType.String
      Dim boolIsDisposed As System.Data.Common.DbParameter = fac.CreateParameter
      boolIsDisposed.ParameterName = "boolIsDisposed"
      boolIsDisposed.DbType = DbType.Boolean

      With Me
        ' Eight slots, indexes 0 to 7, in the order documented at the field; the replay overloads
        ' read them back by these same indexes.
        ReDim .fillDataParameters(7)
        .fillDataParameters(0) = strLocationName
        .fillDataParameters(1) = strSiteName
        .fillDataParameters(2) = strConditionDescription
        .fillDataParameters(3) = strSerialNo
        .fillDataParameters(4) = strDepartmentName
        .fillDataParameters(5) = strCategoryDescription
        .fillDataParameters(6) = strAssetNo
        .fillDataParameters(7) = boolIsDisposed
      End With
    End If
    Return fillDataParameters

  End Function

Private Sub SetFillParameters(ByVal strLocationName As string, ByVal strSiteName As string, ByVal strConditionDescription As string, ByVal strSerialNo As string, ByVal strDepartmentName As string, ByVal strCategoryDescription As string, ByVal strAssetNo As string, ByVal boolIsDisposed As Boolean)
  ' The parameter array is created on first use. Each call stores its values, and the
  ' parameterless Fill overloads replay the latest stored values.
  If fillDataParameters Is Nothing Then
     GetFillParameters()
  End If
     fillDataParameters(0).Value = strLocationName
     fillDataParameters(1).Value = strSiteName
     fillDataParameters(2).Value = strConditionDescription
     fillDataParameters(3).Value = strSerialNo
     fillDataParameters(4).Value = strDepartmentName
     fillDataParameters(5).Value = strCategoryDescription
     fillDataParameters(6).Value = strAssetNo
     fillDataParameters(7).Value = boolIsDisposed
End Sub

 ''' <summary>
 ''' Runs a full, unpaged fill. maxRows -1 makes executePrivate build the plain SELECT and read
 ''' until the reader runs out. Initialize must run before the connection is taken because it may
 ''' load the ambient transaction, and the search values are stored both for replay and for
 ''' executePrivate. The return value is always 0, not a row count.
 ''' </summary>
 Public Overridable Overloads Function Fill(ByVal dataSet As sAssetDataSet ,ByVal strLocationName As String,ByVal strSiteName As String,ByVal strConditionDescription As String,ByVal strSerialNo As String,ByVal strDepartmentName As String,ByVal strCategoryDescription As String,ByVal strAssetNo As String,ByVal boolIsDisposed As Boolean) As Integer Implements IsAssetDataAdapter.Fill
  Me.Initialize()
    connDefault = dsDefault.GetReadWriteConnection(Me.daCurrentTransaction)

    Me.sAssetSet = dataSet  
    SetFillParameters(strLocationName, strSiteName, strConditionDescription, strSerialNo, strDepartmentName, strCategoryDescription, strAssetNo, boolIsDisposed)

    ' BEGIN Action Data

    Me.AV8strLoca = strLocationName 
    Me.AV9strSite = strSiteName 
    Me.AV10strCon = strConditionDescription 
    Me.AV11strSer = strSerialNo 
    Me.AV12strDep = strDepartmentName 
    Me.AV13strCat = strCategoryDescription 
    Me.AV14strAss = strAssetNo 
    Me.AV15boolIs = boolIsDisposed 
    ' END Action Data


    Me.orderString = sAssetDataAdapter.GetOrderString(Order, True)
    Me.reverseOrderString = sAssetDataAdapter.GetOrderString(Order, False)

    Try
      executePrivate(0, -1)
    Finally
      ' Runs even when the query throws, so the DataStore is released on every path.
      Me.Cleanup()
    End Try
    Return 0
  End Function

 ''' <summary>
 ''' Same steps as the full Fill, but startRow rows are skipped and at most maxRows are read. For
 ''' example, startRow 20 and maxRows 10 returns rows 21 to 30 in the current order. It also always
 ''' returns 0.
 ''' </summary>
 Public Overridable Overloads Function FillPage(ByVal dataSet As sAssetDataSet ,ByVal strLocationName As String,ByVal strSiteName As String,ByVal strConditionDescription As String,ByVal strSerialNo As String,ByVal strDepartmentName As String,ByVal strCategoryDescription As String,ByVal strAssetNo As String,ByVal boolIsDisposed As Boolean, startRow as Integer, maxRows as Integer) As Integer Implements IsAssetDataAdapter.FillPage
  Me.Initialize()
    connDefault = dsDefault.GetReadWriteConnection(Me.daCurrentTransaction)

    Me.sAssetSet = dataSet
    SetFillParameters(strLocationName, strSiteName, strConditionDescription, strSerialNo, strDepartmentName, strCategoryDescription, strAssetNo, boolIsDisposed)

    ' BEGIN Action Data

    Me.AV8strLoca = strLocationName 
    Me.AV9strSite = strSiteName 
    Me.AV10strCon = strConditionDescription 
    Me.AV11strSer = strSerialNo 
    Me.AV12strDep = strDepartmentName 
    Me.AV13strCat = strCategoryDescription 
    Me.AV14strAss = strAssetNo 
    Me.AV15boolIs = boolIsDisposed 
    ' END Action Data


    Me.orderString = sAssetDataAdapter.GetOrderString(Order, True)
    Me.reverseOrderString = sAssetDataAdapter.GetOrderString(Order, False)

    Try
      executePrivate(startRow, maxRows)
    Finally
      Me.Cleanup()
    End Try
    Return 0
  End Function

 ''' <summary>
 ''' Counts the rows matching the eight search values. It also stores them for the replay overloads.
 ''' Unlike Fill it does not call Initialize, so the Transaction property is used as it currently
 ''' stands.
 ''' </summary>
 Public Overridable Function GetRecordCount(ByVal strLocationName As String,ByVal strSiteName As String,ByVal strConditionDescription As String,ByVal strSerialNo As String,ByVal strDepartmentName As String,ByVal strCategoryDescription As String,ByVal strAssetNo As String,ByVal boolIsDisposed As Boolean) As Integer Implements IsAssetDataAdapter.GetRecordCount
    Try
      SetFillParameters(strLocationName, strSiteName, strConditionDescription, strSerialNo, strDepartmentName, strCategoryDescription, strAssetNo, boolIsDisposed)
      Return GetInternalRecordCount(strLocationName, strSiteName, strConditionDescription, strSerialNo, strDepartmentName, strCategoryDescription, strAssetNo, boolIsDisposed)
    Finally
      Me.Cleanup()
    End Try
  End Function

    ''' <summary>
    ''' Runs a COUNT(*) over the same six-table join as the fill queries, with its own WHERE text
    ''' under the alias T1. It is also called from executePrivate to size a page, which is why it
    ''' takes the values as arguments instead of reading fields.
    ''' </summary>
    Private Function GetInternalRecordCount(ByVal strLocationName As String,ByVal strSiteName As String,ByVal strConditionDescription As String,ByVal strSerialNo As String,ByVal strDepartmentName As String,ByVal strCategoryDescription As String,ByVal strAssetNo As String,ByVal boolIsDisposed As Boolean) As Integer
        connDefault = dsDefault.GetReadWriteConnection(Me.daCurrentTransaction)

      Dim strTMFilterString As String = " WHERE (T1.[AssetNo] like '%' + @strAssetNo + '%') AND (T2.[LocationName] like '%' + @strLocationName + '%') AND (T3.[SiteName] like '%' + @strSiteName + '%') AND (T5.[ConditionDescription] like '%' + @strConditionDescription + '%') AND (T1.[AssetSerialNo] like '%' + @strSerialNo + '%') AND (T4.[DepartmentName] like '%' + @strDepartmentName + '%') AND (T7.[AssetCategoryDescription] like '%' + @strCategoryDescription + '%') AND (T1.[AssetIsDisposed] = @boolIsDisposed)"
        scmdbuf = "SELECT COUNT(*) FROM (((((([eaAsset] T1 INNER JOIN [eaLocation] T2 ON T2.[LocationID] = T1.[LocationID]) INNER JOIN [eaSite] T3 ON T3.[SiteID] = T2.[SiteID]) INNER JOIN [xDepartment] T4 ON T4.[DepartmentID] = T1.[DepartmentID]) INNER JOIN [eaCondition] T5 ON T5.[ConditionID] = T1.[ConditionID]) INNER JOIN [eaAssetType] T6 ON T6.[AssetTypeID] = T1.[AssetTypeID]) INNER JOIN [eaAssetCategory] T7 ON T7.[AssetCategoryID] = T6.[AssetCategoryID])" & strTMFilterString & "  "
        cmeaAssetSelect1 = connDefault.GetCommand(scmdbuf, False)

        ' Parameters are added only when the command has none; if GetCommand hands back a command
        ' that already carries them, only the values below are set.
        If cmeaAssetSelect1.IDbCommand.Parameters.Count() = 0 Then
          ' The parameters are added by position, asset number first, and SetParameter below uses
          ' these same indexes; this order differs from the fillDataParameters slots.
          cmeaAssetSelect1.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@strAssetNo", DbType.String, 50))
          cmeaAssetSelect1.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@strLocationName", DbType.String, 50))
          cmeaAssetSelect1.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@strSiteName", DbType.String, 50))
          cmeaAssetSelect1.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@strConditionDescription", DbType.String, 50))
          cmeaAssetSelect1.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@strSerialNo", DbType.String, 50))
          cmeaAssetSelect1.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@strDepartmentName", DbType.String, 50))
          cmeaAssetSelect1.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@strCategoryDescription", DbType.String, 50))
          cmeaAssetSelect1.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@boolIsDisposed", DbType.Boolean))
        End If
        ' Each search value is right-trimmed and padded with % to the 50-character parameter size;
        ' for example "AB" becomes "AB" followed by 48 % signs. The extra trailing wildcards still
        ' match anything, so the padding does not narrow the LIKE test, and an empty value becomes
        ' all % signs, which matches any non-NULL column.
        lV14strAss = StringUtil.PadRight(StringUtil.RTrim(strAssetNo), 50, "%")
        lV8strLoca = StringUtil.PadRight(StringUtil.RTrim(strLocationName), 50, "%")
        lV9strSite = StringUtil.PadRight(StringUtil.RTrim(strSiteName), 50, "%")
        lV10strCon = StringUtil.PadRight(StringUtil.RTrim(strConditionDescription), 50, "%")
        lV11strSer = StringUtil.PadRight(StringUtil.RTrim(strSerialNo), 50, "%")
        lV12strDep = StringUtil.PadRight(StringUtil.RTrim(strDepartmentName), 50, "%")
        lV13strCat = StringUtil.PadRight(StringUtil.RTrim(strCategoryDescription), 50, "%")
        cmeaAssetSelect1.SetParameter(0, lV14strAss)
        cmeaAssetSelect1.SetParameter(1, lV8strLoca)
        cmeaAssetSelect1.SetParameter(2, lV9strSite)
        cmeaAssetSelect1.SetParameter(3, lV10strCon)
        cmeaAssetSelect1.SetParameter(4, lV11strSer)
        cmeaAssetSelect1.SetParameter(5, lV12strDep)
        cmeaAssetSelect1.SetParameter(6, lV13strCat)
        cmeaAssetSelect1.SetParameter(7, boolIsDisposed)
        cmeaAssetSelect1.ErrorMask = cmeaAssetSelect1.ErrorMask Or ErrorMask.IgnoreRowAlreadyExists
        eaAssetSelect1 = cmeaAssetSelect1.FetchData()
        ' Treats a NULL in the first column as zero rows; otherwise the count is read as a 32-bit
        ' integer.
        If eaAssetSelect1.IsDBNull(0) Then
          Me.m_RecordCount = 0
        Else
          Me.m_RecordCount = eaAssetSelect1.GetInt32(0)
        End If
      eaAssetSelect1.Close()
      Return Me.m_RecordCount

    End Function


  ''' <summary>
  ''' IDataAdapter entry point. A typed sAssetDataSet is filled directly. Any other DataSet is
  ''' filled through a temporary typed set that is then merged into it, so the caller's set gains
  ''' the eaAsset table and rows. Both paths replay the stored search values, so a parameterized
  ''' call must have run first.
  ''' </summary>
  Public Overridable Overloads Function Fill(ByVal dataSet As system.Data.DataSet) As Integer Implements System.Data.IDataAdapter.Fill, IsAssetDataAdapter.Fill
    Me.sAssetSet = TryCast(dataSet, sAssetDataSet)

    If Not Me.sAssetSet Is Nothing Then Return Me.Fill(sAssetSet)

    Me.sAssetSet = New sAssetDataSet()
    Me.Fill(Me.sAssetSet)
    dataSet.Merge(Me.sAssetSet)
    Return 0
  End Function

  ''' <summary>
  ''' Paged counterpart of the DataSet Fill, with the same typed-or-merge behaviour.
  ''' </summary>
  Public Overridable Overloads Function FillPage(ByVal dataSet As system.Data.DataSet, ByVal startRow as integer, ByVal maxRows as integer) As Integer Implements IsAssetDataAdapter.FillPage
    Me.sAssetSet = TryCast(dataSet, sAssetDataSet)

    If Not Me.sAssetSet Is Nothing Then Return Me.FillPage(sAssetSet, startRow, maxRows)

    Me.sAssetSet = New sAssetDataSet()
    Me.FillPage(Me.sAssetSet, startRow, maxRows)
    dataSet.Merge(Me.sAssetSet)
    Return 0  
  End Function

 ''' <summary>
 ''' Replays the last stored search values. It throws ArgumentException when the parameter array was
 ''' never created. Slot 7 is rebuilt through ToString and Boolean.Parse, so it must hold a Boolean
 ''' value, which SetFillParameters always stores.
 ''' </summary>
 Public Overridable Overloads Function Fill(ByVal dataSet As sAssetDataSet) As Integer Implements IsAssetDataAdapter.Fill
    If Not Me.fillDataParameters Is Nothing Then
      Me.Fill(dataSet,Me.fillDataParameters(0).Value.ToString(),Me.fillDataParameters(1).Value.ToString(),Me.fillDataParameters(2).Value.ToString(),Me.fillDataParameters(3).Value.ToString(),Me.fillDataParameters(4).Value.ToString(),Me.fillDataParameters(5).Value.ToString(),Me.fillDataParameters(6).Value.ToString(),Boolean.Parse(Me.fillDataParameters(7).Value.ToString())    )
    Else    
      Throw New ArgumentException
    End If
    Return 0
  End Function

 ''' <summary>
 ''' Paged replay of the stored search values, with the same precondition as the Fill replay above.
 ''' </summary>
 Public Overridable Overloads Function FillPage(ByVal dataSet As sAssetDataSet, ByVal startRow as integer, ByVal maxRows as integer) As Integer Implements IsAssetDataAdapter.FillPage
    If Not Me.fillDataParameters Is Nothing Then
      Me.FillPage(dataSet,Me.fillDataParameters(0).Value.ToString(),Me.fillDataParameters(1).Value.ToString(),Me.fillDataParameters(2).Value.ToString(),Me.fillDataParameters(3).Value.ToString(),Me.fillDataParameters(4).Value.ToString(),Me.fillDataParameters(5).Value.ToString(),Me.fillDataParameters(6).Value.ToString(),Boolean.Parse(Me.fillDataParameters(7).Value.ToString()),startRow,maxRows    )
    Else    
      Throw New ArgumentException
    End If
    Return 0
  End Function

  ''' <summary>
  ''' Builds and runs the row query and copies each result row into eaAsset. maxRows below 0 means
  ''' no paging. With maxRows 0 or more and startRow 0, a TOP maxRows query is used. Otherwise a
  ''' count decides whether the page has rows, and an IN / NOT IN query selects them. The order
  ''' fields, AV fields and sAssetSet must already be set, as the Fill overloads do.
  ''' </summary>
  Public Sub executePrivate(ByVal startRow as integer, ByVal maxRows as integer)

    ' The text derived from Filter is placed directly in front of the parameter conditions, so it
    ' must read as a complete prefix of the WHERE clause. The same clause is reused in the paging
    ' sub-queries.
    m_WhereString = " WHERE " & Me.filterString & "  (TM1.[AssetNo] like '%' + @strAssetNo + '%') AND (T2.[LocationName] like '%' + @strLocationName + '%') AND (T3.[SiteName] like '%' + @strSiteName + '%') AND (T5.[ConditionDescription] like '%' + @strConditionDescription + '%') AND (TM1.[AssetSerialNo] like '%' + @strSerialNo + '%') AND (T4.[DepartmentName] like '%' + @strDepartmentName + '%') AND (T7.[AssetCategoryDescription] like '%' + @strCategoryDescription + '%') AND (TM1.[AssetIsDisposed] = @boolIsDisposed)"

    If (maxRows >= 0) Then

        ' With startRow 0 no count is needed: the first maxRows rows in ORDER BY order are exactly
        ' the page.
        If startRow = 0 Then
           ' Do not execute the count operation when the startRow is supplied as 0.
           ' Simply set the index to be used as the maxRows as we have to return the first "maxRows" rows only 
            Me.scmdbuf = "SELECT TOP " & maxRows.ToString() & "  TM1.[AssetID], T2.[LocationName], T3.[SiteName], T5.[ConditionDescription], TM1.[AssetSerialNo], T4.[DepartmentName], T7.[AssetCategoryDescription], TM1.[AssetNo], TM1.[AssetIsDisposed], TM1.[LocationID], T2.[SiteID], TM1.[DepartmentID], TM1.[ConditionID], TM1.[AssetTypeID], T6.[AssetCategoryID] FROM (((((([eaAsset] TM1 INNER JOIN [eaLocation] T2 ON T2.[LocationID] = TM1.[LocationID]) INNER JOIN [eaSite] T3 ON T3.[SiteID] = T2.[SiteID]) INNER JOIN [xDepartment] T4 ON T4.[DepartmentID] = TM1.[DepartmentID]) INNER JOIN [eaCondition] T5 ON T5.[ConditionID] = TM1.[ConditionID]) INNER JOIN [eaAssetType] T6 ON T6.[AssetTypeID] = TM1.[AssetTypeID]) INNER JOIN [eaAssetCategory] T7 ON T7.[AssetCategoryID] = T6.[AssetCategoryID])" & Me.m_WhereString & "" & Me.orderString & ""
        else
            If Me.m_WhereString.TrimEnd( " ".ToCharArray ) = "".TrimEnd( " ".ToCharArray ) Then
                Me.sWhereSep = " WHERE "
            else
                Me.sWhereSep = " AND "
            End If 

            ' The count uses the same eight search values as the page query, so it gives the
            ' number of rows the page is cut from.
            Dim recordCount As Integer = Me.GetInternalRecordCount(Me.AV8strLoca, Me.AV9strSite, Me.AV10strCon, Me.AV11strSer, Me.AV12strDep, Me.AV13strCat, Me.AV14strAss, Me.AV15boolIs)
            ' Number of rows left on the page. For example, with 25 matches, startRow 20 and
            ' maxRows 10, 25 is less than 30 but at least 20, so the value is 5. With 15 matches
            ' and startRow 20 it is 0.
            Me.m_TopRowCount = CInt(IIf(recordCount >= startRow + maxRows, maxRows, IIf(recordCount >= startRow, recordCount - startRow, 0)))

            If Me.m_TopRowCount = 0 Then
              ' An empty page returns before any row query is run; the Fill overload's Finally
              ' still calls Cleanup.
              Return
            End If

            ' Paging by set difference: the inner NOT IN sub-query takes the first startRow IDs in
            ' sort order, the middle sub-query takes the next maxRows IDs, and the outer query
            ' fetches those assets' full rows. Every level uses the alias TM1, so the same WHERE
            ' and ORDER BY text fits all three.
            Me.scmdbuf = "SELECT TM1.[AssetID], T2.[LocationName], T3.[SiteName], T5.[ConditionDescription], TM1.[AssetSerialNo], T4.[DepartmentName], T7.[AssetCategoryDescription], TM1.[AssetNo], TM1.[AssetIsDisposed], TM1.[LocationID], T2.[SiteID], TM1.[DepartmentID], TM1.[ConditionID], TM1.[AssetTypeID], T6.[AssetCategoryID] FROM (((((([eaAsset] TM1 INNER JOIN [eaLocation] T2 ON T2.[LocationID] = TM1.[LocationID]) INNER JOIN [eaSite] T3 ON T3.[SiteID] = T2.[SiteID]) INNER JOIN [xDepartment] T4 ON T4.[DepartmentID] = TM1.[DepartmentID]) INNER JOIN [eaCondition] T5 ON T5.[ConditionID] = TM1.[ConditionID]) INNER JOIN [eaAssetType] T6 ON T6.[AssetTypeID] = TM1.[AssetTypeID]) INNER JOIN [eaAssetCategory] T7 ON T7.[AssetCategoryID] = T6.[AssetCategoryID]) WHERE TM1.[AssetID] IN ( SELECT TOP " & maxRows.ToString() & " TM1.[AssetID]  FROM (((((([eaAsset] TM1 INNER JOIN [eaLocation] T2 ON T2.[LocationID] = TM1.[LocationID]) INNER JOIN [eaSite] T3 ON T3.[SiteID] = T2.[SiteID]) INNER JOIN [xDepartment] T4 ON T4.[DepartmentID] = TM1.[DepartmentID]) INNER JOIN [eaCondition] T5 ON T5.[ConditionID] = TM1.[ConditionID]) INNER JOIN [eaAssetType] T6 ON T6.[AssetTypeID] = TM1.[AssetTypeID]) INNER JOIN [eaAssetCategory] T7 ON T7.[AssetCategoryID] = T6.[AssetCategoryID])" & Me.m_WhereString & "" & Me.sWhereSep & "TM1.[AssetID] NOT IN ( SELECT TOP " & startRow.ToString() & " TM1.[AssetID]  FROM (((((([eaAsset] TM1 INNER JOIN [eaLocation] T2 ON T2.[LocationID] = TM1.[LocationID]) INNER JOIN [eaSite] T3 ON T3.[SiteID] = T2.[SiteID]) INNER JOIN [xDepartment] T4 ON T4.[DepartmentID] = TM1.[DepartmentID]) INNER JOIN [eaCondition] T5 ON T5.[ConditionID] = TM1.[ConditionID]) INNER JOIN [eaAssetType] T6 ON T6.[AssetTypeID] = TM1.[AssetTypeID]) INNER JOIN [eaAssetCategory] T7 ON T7.[AssetCategoryID] = T6.[AssetCategoryID])"
            ' Closes the NOT IN and IN sub-queries in turn and orders each level the same way;
            ' without ORDER BY in the sub-queries, the TOP picks would not follow the requested
            ' order.
            Me.scmdbuf = Me.scmdbuf & Me.m_WhereString & "" & Me.orderString & ")" & Me.orderString & ")" & Me.orderString & ""
        End If
    Else
        ' Unpaged query: the same column list and join, with the filter and order text, and no TOP
        ' limit.
        Me.scmdbuf = "SELECT TM1.[AssetID], T2.[LocationName], T3.[SiteName], T5.[ConditionDescription], TM1.[AssetSerialNo], T4.[DepartmentName], T7.[AssetCategoryDescription], TM1.[AssetNo], TM1.[AssetIsDisposed], TM1.[LocationID], T2.[SiteID], TM1.[DepartmentID], TM1.[ConditionID], TM1.[AssetTypeID], T6.[AssetCategoryID] FROM (((((([eaAsset] TM1 INNER JOIN [eaLocation] T2 ON T2.[LocationID] = TM1.[LocationID]) INNER JOIN [eaSite] T3 ON T3.[SiteID] = T2.[SiteID]) INNER JOIN [xDepartment] T4 ON T4.[DepartmentID] = TM1.[DepartmentID]) INNER JOIN [eaCondition] T5 ON T5.[ConditionID] = TM1.[ConditionID]) INNER JOIN [eaAssetType] T6 ON T6.[AssetTypeID] = TM1.[AssetTypeID]) INNER JOIN [eaAssetCategory] T7 ON T7.[AssetCategoryID] = T6.[AssetCategoryID])" & Me.m_WhereString & "" & Me.orderString & " "
    End If
        cmeaAssetSelect2 = connDefault.GetCommand(scmdbuf, False)

        ' Same positional parameter setup as the count command; the asset number is again at index
        ' 0.
        If cmeaAssetSelect2.IDbCommand.Parameters.Count() = 0 Then
          cmeaAssetSelect2.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@strAssetNo", DbType.String, 50))
          cmeaAssetSelect2.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@strLocationName", DbType.String, 50))
          cmeaAssetSelect2.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@strSiteName", DbType.String, 50))
          cmeaAssetSelect2.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@strConditionDescription", DbType.String, 50))
          cmeaAssetSelect2.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@strSerialNo", DbType.String, 50))
          cmeaAssetSelect2.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@strDepartmentName", DbType.String, 50))
          cmeaAssetSelect2.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@strCategoryDescription", DbType.String, 50))
          cmeaAssetSelect2.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@boolIsDisposed", DbType.Boolean))
        End If
        ' Pads the stored values the same way as the count query, so the count and the rows
        ' returned agree on which assets match.
        lV14strAss = StringUtil.PadRight(StringUtil.RTrim(AV14strAss), 50, "%")
        lV8strLoca = StringUtil.PadRight(StringUtil.RTrim(AV8strLoca), 50, "%")
        lV9strSite = StringUtil.PadRight(StringUtil.RTrim(AV9strSite), 50, "%")
        lV10strCon = StringUtil.PadRight(StringUtil.RTrim(AV10strCon), 50, "%")
        lV11strSer = StringUtil.PadRight(StringUtil.RTrim(AV11strSer), 50, "%")
        lV12strDep = StringUtil.PadRight(StringUtil.RTrim(AV12strDep), 50, "%")
        lV13strCat = StringUtil.PadRight(StringUtil.RTrim(AV13strCat), 50, "%")
        cmeaAssetSelect2.SetParameter(0, lV14strAss)
        cmeaAssetSelect2.SetParameter(1, lV8strLoca)
        cmeaAssetSelect2.SetParameter(2, lV9strSite)
        cmeaAssetSelect2.SetParameter(3, lV10strCon)
        cmeaAssetSelect2.SetParameter(4, lV11strSer)
        cmeaAssetSelect2.SetParameter(5, lV12strDep)
        cmeaAssetSelect2.SetParameter(6, lV13strCat)
        cmeaAssetSelect2.SetParameter(7, Me.AV15boolIs)
        cmeaAssetSelect2.ErrorMask = cmeaAssetSelect2.ErrorMask Or ErrorMask.IgnoreRowAlreadyExists
        eaAssetSelect2 = cmeaAssetSelect2.FetchData()

    Dim i_no_Eaasset As Integer = 0
  
    ' Reads until the reader is exhausted or maxRows rows have been added; for a full fill maxRows
    ' is -1, which the counter never equals, so every row is read.
    Do While ((Not cmeaAssetSelect2.HasMoreRows = False) And (i_no_Eaasset <> maxRows))


    ' Columns are read by ordinal, so these positions must match the SELECT list order (0 AssetID
    ' to 14 AssetCategoryID); the flag passed with each read is what the row assignments below
    ' test.
    Me.m_AssetID = dsDefault.Db.GetInt64(eaAssetSelect2, 0, Me.m__AssetIDIsNull)
  
    Me.m_LocationName = dsDefault.Db.GetString(eaAssetSelect2, 1, Me.m__LocationNameIsNull)

    Me.m_SiteName = dsDefault.Db.GetString(eaAssetSelect2, 2, Me.m__SiteNameIsNull)

    Me.m_ConditionDescription = dsDefault.Db.GetString(eaAssetSelect2, 3, Me.m__ConditionDescriptionIsNull)

    Me.m_AssetSerialNo = dsDefault.Db.GetString(eaAssetSelect2, 4, Me.m__AssetSerialNoIsNull)

    Me.m_DepartmentName = dsDefault.Db.GetString(eaAssetSelect2, 5, Me.m__DepartmentNameIsNull)

    Me.m_AssetCategoryDescription = dsDefault.Db.GetString(eaAssetSelect2, 6, Me.m__AssetCategoryDescriptionIsNull)

    Me.m_AssetNo = dsDefault.Db.GetString(eaAssetSelect2, 7, Me.m__AssetNoIsNull)

    Me.m_AssetIsDisposed = dsDefault.Db.GetBoolean(eaAssetSelect2, 8, Me.m__AssetIsDisposedIsNull)

    Me.m_LocationID = dsDefault.Db.GetInt64(eaAssetSelect2, 9, Me.m__LocationIDIsNull)

    Me.m_SiteID = dsDefault.Db.GetInt64(eaAssetSelect2, 10, Me.m__SiteIDIsNull)

    Me.m_DepartmentID = dsDefault.Db.GetInt64(eaAssetSelect2, 11, Me.m__DepartmentIDIsNull)

    Me.m_ConditionID = dsDefault.Db.GetInt64(eaAssetSelect2, 12, Me.m__ConditionIDIsNull)

    Me.m_AssetTypeID = dsDefault.Db.GetInt64(eaAssetSelect2, 13, Me.m__AssetTypeIDIsNull)

    Me.m_AssetCategoryID = dsDefault.Db.GetInt64(eaAssetSelect2, 14, Me.m__AssetCategoryIDIsNull)


    Me.m_LocationName = dsDefault.Db.GetString(eaAssetSelect2, 1, Me.m__LocationNameIsNull)

    Me.m_SiteID = dsDefault.Db.GetInt64(eaAssetSelect2, 10, Me.m__SiteIDIsNull)

    Me.m_SiteName = dsDefault.Db.GetString(eaAssetSelect2, 2, Me.m__SiteNameIsNull)

    Me.m_DepartmentName = dsDefault.Db.GetString(eaAssetSelect2, 5, Me.m__DepartmentNameIsNull)

    Me.m_ConditionDescription = dsDefault.Db.GetString(eaAssetSelect2, 3, Me.m__ConditionDescriptionIsNull)

    Me.m_AssetCategoryID = dsDefault.Db.GetInt64(eaAssetSelect2, 14, Me.m__AssetCategoryIDIsNull)

    Me.m_AssetCategoryDescription = dsDefault.Db.GetString(eaAssetSelect2, 6, Me.m__AssetCategoryDescriptionIsNull)

    ' The row is taken from the target table's NewRow factory, so it has the table's schema but is
    ' not in the table until AddRowEaasset runs.
    Me.roweaAsset = Me.sAssetSet.eaAsset.NeweaAssetRow
  
    ' A NULL column is stored as DBNull; otherwise the read value is stored. Only these nine
    ' columns are copied into the row.
    Me.roweaAsset("AssetID") = IIf(Me.m__AssetIDIsNull, Convert.DBNull  , Me.m_AssetID)


    Me.roweaAsset("LocationName") = IIf(Me.m__LocationNameIsNull, Convert.DBNull  , Me.m_LocationName)

    Me.roweaAsset("SiteName") = IIf(Me.m__SiteNameIsNull, Convert.DBNull  , Me.m_SiteName)

    Me.roweaAsset("ConditionDescription") = IIf(Me.m__ConditionDescriptionIsNull, Convert.DBNull  , Me.m_ConditionDescription)

    Me.roweaAsset("AssetSerialNo") = IIf(Me.m__AssetSerialNoIsNull, Convert.DBNull  , Me.m_AssetSerialNo)

    Me.roweaAsset("DepartmentName") = IIf(Me.m__DepartmentNameIsNull, Convert.DBNull  , Me.m_DepartmentName)

    Me.roweaAsset("AssetCategoryDescription") = IIf(Me.m__AssetCategoryDescriptionIsNull, Convert.DBNull  , Me.m_AssetCategoryDescription)

    Me.roweaAsset("AssetNo") = IIf(Me.m__AssetNoIsNull, Convert.DBNull  , Me.m_AssetNo)

    Me.roweaAsset("AssetIsDisposed") = IIf(Me.m__AssetIsDisposedIsNull, Convert.DBNull  , Me.m_AssetIsDisposed)

    Me.AddRowEaasset()
  
    i_no_Eaasset = i_no_Eaasset + 1
    
    ' Advancing the reader here refreshes the loop condition for the next pass.
    cmeaAssetSelect2.HasMoreRows = eaAssetSelect2.Read()
    Loop
    eaAssetSelect2.Close()
    
    ' Releases the DataStore after the rows are read; the Fill overload's Finally calls Cleanup
    ' again.
    Me.Cleanup()
  End Sub

  Protected Sub Cleanup()
    ' Disposes the shared DataStore; it is called at the end of every fill, page and count.
    dsDefault.Dispose()
  End Sub

  Private Sub AddRowEaasset()
    Me.sAssetSet.eaAsset.AddeaAssetRow(Me.roweaAsset)
    ' Accepting changes marks each loaded row as Unchanged, so loaded rows do not show up as
    ' pending inserts in the data set.
    Me.roweaAsset.AcceptChanges(  )
  End Sub

  ''' <summary>
  ''' Setting Filter also recomputes filterString, which executePrivate inserts at the front of the
  ''' WHERE clause on the next fill.
  ''' </summary>
  Public Property Filter() As String Implements IsAssetDataAdapter.Filter
    Get
      Return Me.filterCondition
    End Get
    Set(ByVal Value As String)
      Me.filterCondition = Value
      Me.filterString = QueryHelper.AddFilterString(Me.filterCondition)
    End Set
  End Property

  Private Sub Init_order_Eaasset()
    Me.Order = New ArrayList()
  End Sub


  ''' <summary>
  ''' A single sort key: the column chosen from the Attribute enum plus a direction; Order holds a
  ''' list of these.
  ''' </summary>
  Public Class OrderAttribute

    Public OrderAttributeName As sAssetDataAdapter.Attribute
    Public OrderAttributeAscending As Boolean
    Public OrderAttributeString As String

    Public Sub New(ByVal attributeName As sAssetDataAdapter.Attribute, ByVal ascending As Boolean)
      Me.OrderAttributeName = attributeName
      Me.OrderAttributeAscending = ascending
      ' Looks up the SQL column by the enum's integer value; for example Attribute.SiteName (2)
      ' gives "T3.[SiteName]".
      Me.OrderAttributeString = sAssetDataAdapter.attributeNames(Me.OrderAttributeName)
    End Sub

    Public Sub New(ByVal attributeName As sAssetDataAdapter.Attribute)
      Me.OrderAttributeName = attributeName
      ' Without a direction argument the key sorts ascending.
      Me.OrderAttributeAscending = True
      Me.OrderAttributeString = sAssetDataAdapter.attributeNames(Me.OrderAttributeName)
    End Sub
  End Class


  ''' <summary>
  ''' Values run 0 to 8 and index attributeNames, so new members must be added in step with that
  ''' array.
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
  End Enum


 Public Shared Function GetAttributeName(ByVal attributeValue As Attribute) As String
   ' Same lookup as OrderAttribute: the enum value used as an index into attributeNames.
   Return attributeNames(CType(attributeValue, Integer))
 End Function
  ''' <summary>
  ''' Clears all per-call working state so that nothing carries over from an earlier fill. Search
  ''' values, SQL text, counts and read buffers go back to empty, zero or False.
  ''' </summary>
  Private Sub Initialize()
    resourceManagerDefault = DeKlarit.Utils.ResourceManager.Instance
    resourceManagerTables = New System.Resources.ResourceManager("Tables", System.Reflection.Assembly.GetExecutingAssembly)
    Me.AV8strLoca = ""
    Me.AV9strSite = ""
    Me.AV10strCon = ""
    Me.AV11strSer = ""
    Me.AV12strDep = ""
    Me.AV13strCat = ""
    Me.AV14strAss = ""
    Me.AV15boolIs = False
    Me.scmdbuf = ""
    Me.m_WhereString = ""
    Me.lV14strAss = ""
    Me.lV8strLoca = ""
    Me.lV9strSite = ""
    Me.lV10strCon = ""
    Me.lV11strSer = ""
    Me.lV12strDep = ""
    Me.lV13strCat = ""
    Me.m_RecordCount = 0
    Me.sWhereSep = ""
    Me.m_TopRowCount = 0
    Me.m__AssetIDIsNull = False
    Me.m_AssetID = 0
    Me.m__LocationNameIsNull = False
    Me.m_LocationName = ""
    Me.m__SiteNameIsNull = False
    Me.m_SiteName = ""
    Me.m__ConditionDescriptionIsNull = False
    Me.m_ConditionDescription = ""
    Me.m__AssetSerialNoIsNull = False
    Me.m_AssetSerialNo = ""
    Me.m__DepartmentNameIsNull = False
    Me.m_DepartmentName = ""
    Me.m__AssetCategoryDescriptionIsNull = False
    Me.m_AssetCategoryDescription = ""
    Me.m__AssetNoIsNull = False
    Me.m_AssetNo = ""
    Me.m__AssetIsDisposedIsNull = False
    Me.m_AssetIsDisposed = False
    Me.m__LocationIDIsNull = False
    Me.m_LocationID = 0
    Me.m__SiteIDIsNull = False
    Me.m_SiteID = 0
    Me.m__DepartmentIDIsNull = False
    Me.m_DepartmentID = 0
    Me.m__ConditionIDIsNull = False
    Me.m_ConditionID = 0
    Me.m__AssetTypeIDIsNull = False
    Me.m_AssetTypeID = 0
    Me.m__AssetCategoryIDIsNull = False
    Me.m_AssetCategoryID = 0
    ' An explicitly set Transaction is kept; only when none is set is the transaction stored in
    ' the thread's named data slot used, so the query runs inside it.
    If Me.Transaction Is Nothing Then
        Me.Transaction = CType(Threading.Thread.GetData(Threading.Thread.GetNamedDataSlot(DeklaritTransaction.TransactionSlotName)), IDbTransaction)
    End If
  End Sub
End Class
