' Loads rows of the eaCondition table into a typed vwConditionDataSet, filtered by a description
' substring and an active flag. It can also count the matching rows or load one page of them. Each
' typed Fill or FillPage stores its arguments as fill parameters, resets working fields through
' Initialize and takes a connection from the data store created in the constructor. It then hands
' control to executePrivate, which builds the SQL text, reads each row into the eaCondition table
' and disposes the store. The parameterless overloads and the IDataAdapter entry points replay the
' stored parameters, so a typed call or GetFillParameters must come first.
Option Strict Off
Option Explicit On

Public Class vwConditionDataAdapter
       Implements System.Data.IDataAdapter
	Implements IvwConditionDataAdapter
	'
	' The data adapter which fills a DataSet object with instances of vwCondition entities.
	'
	
	Private vwConditionSet As vwConditionDataSet
       ''' <summary>
       ''' Transaction passed to the data store when a connection is taken; when it is still Nothing
       ''' at Initialize, it is filled from the thread's named data slot.
       ''' </summary>
       Dim daCurrentTransaction As System.Data.IDbTransaction
	Dim filterCondition As String
	Dim filterString As String
	Dim filterStringCond As String
       Dim orderString As String
	Dim reverseOrderString As String
	Dim orderArray As System.Collections.ArrayList
	''' <summary>
	''' Lazily built pair of parameters: index 0 holds the description and index 1 the active flag,
	''' and the replaying Fill and FillPage overloads read them back by those indexes.
	''' </summary>
	Dim fillDataParameters() As System.Data.Common.DbParameter
       Dim roweaCondition As vwConditionDataSet.eaConditionRow
       Dim m_RecordCount As Integer
       Dim m_TopRowCount As Integer
       ''' <summary>
       ''' Buffers for the current result row; each value has a matching IsNull flag set by the data
       ''' store getters and used to write DBNull into the row.
       ''' </summary>
       Dim m_ConditionID As Long
       Dim scmdbuf As String
       Dim m_WhereString As String
       Dim sWhereSep As String
       Dim AV9boolIsA As Boolean
       Dim m__ConditionIDIsNull As Boolean
       Dim m__ConditionDescriptionIsNull As Boolean
       Dim m__ConditionIsActiveIsNull As Boolean
       Dim m_ConditionIsActive As Boolean
       ''' <summary>
       ''' Search arguments of the current fill; executePrivate and its paging count read these
       ''' fields instead of taking parameters.
       ''' </summary>
       Dim AV8strDesc As String
       Dim lV8strDesc As String
       Dim m_ConditionDescription As String
       ''' <summary>
       ''' Data store created once in the constructor for SQL Server; the connection and the
       ''' commands come from it, and Cleanup disposes it.
       ''' </summary>
       Dim dsDefault As Deklarit.Data.DataStore
       Dim resourceManager As System.Resources.ResourceManager
       Dim resourceManagerTables As System.Resources.ResourceManager

       Private connDefault As Deklarit.Data.ReadWriteConnection

       Private cmeaConditionSelect1 As Deklarit.Data.ReadWriteCommand
       Private eaConditionSelect1 As System.Data.IDataReader
       Private cmeaConditionSelect2 As Deklarit.Data.ReadWriteCommand
       Private eaConditionSelect2 As System.Data.IDataReader

       ''' <summary>
       ''' Sets up the data store and an empty Order list, so the order strings start empty and
       ''' queries run unsorted until Order is filled.
       ''' </summary>
       Public Sub New()
           dsDefault = New Deklarit.Data.DataStore(New Deklarit.Data.SqlServer2005Handler(), "System.Data.SqlClient", ZenlaRix.Configuration.ConnectionString, DeklaritTransaction.TransactionSlotName)
           Init_order_Eacondition()
           Me.orderString = GetOrderString(Me.Order, True)
           Me.reverseOrderString = GetOrderString(Me.Order, False)
       End Sub

       ''' <summary>
       ''' A transaction set here stays in place; Initialize reads the thread slot only while this
       ''' is Nothing.
       ''' </summary>
       Public Property Transaction() As System.Data.IDbTransaction
           Get
               Return daCurrentTransaction
           End Get
           Set(ByVal Value As System.Data.IDbTransaction)
               daCurrentTransaction = Value
           End Set
       End Property
	
       Public Property Order() As System.Collections.ArrayList
           Get
               Return Me.orderArray
           End Get
           Set(ByVal Value As System.Collections.ArrayList)
               Me.orderArray = Value
           End Set
       End Property
	
	''' <summary>
	''' Builds an ORDER BY clause from the OrderAttribute entries: with AscendingOrder True each
	''' entry keeps its own direction, and with False every direction is flipped. Example:
	''' Description ascending then ID descending gives ' ORDER BY  TM1.[ConditionDescription],
	''' TM1.[ConditionID] DESC' for True and ' ORDER BY  TM1.[ConditionDescription] DESC,
	''' TM1.[ConditionID]' for False. An empty list gives an empty string, so no ORDER BY is added.
	''' </summary>
	Public Shared Function GetOrderString(ByVal ListOrder As System.Collections.ArrayList, ByVal AscendingOrder As Boolean) As String
		
		Dim OrderString As String = ""
		Dim Separator As String = ""
		
		If ListOrder.Count > 0 Then
			Separator = " ORDER BY "
		End If
		
		For Each OrderAttributeObject As vwConditionDataAdapter.OrderAttribute In ListOrder
			If OrderAttributeObject.OrderAttributeAscending = AscendingOrder Then
				OrderString &= Separator & " " & OrderAttributeObject.OrderAttributeString
			Else
				OrderString &= Separator & " " & OrderAttributeObject.OrderAttributeString & " DESC"
			End If
			' Every entry after the first is joined with a comma instead of the ORDER BY keyword.
			Separator = ", "
		Next OrderAttributeObject
		
		Return OrderString
		
	End Function
	
	#Region "Fill methods"
	'
	' The fill methods
	'
	Public Property MissingMappingAction() As System.Data.MissingMappingAction Implements System.Data.IDataAdapter.MissingMappingAction
		Get
			' Always reports Passthrough; the setter below discards any assigned value.
			Return System.Data.MissingMappingAction.Passthrough
		End Get
		Set(ByVal Value As System.Data.MissingMappingAction)
			
		End Set
	End Property
	
	Public Property MissingSchemaAction() As System.Data.MissingSchemaAction Implements System.Data.IDataAdapter.MissingSchemaAction
		Get
			' Always reports Ignore; assigned values are discarded as well.
			Return System.Data.MissingSchemaAction.Ignore
		End Get
		Set(ByVal Value As System.Data.MissingSchemaAction)
			
		End Set
	End Property
	
	Public ReadOnly Property TableMappings() As System.Data.ITableMappingCollection Implements System.Data.IDataAdapter.TableMappings
		Get
			' A new empty collection is returned on each call, so mappings added to it are neither
			' kept nor used.
			Return New System.Data.Common.DataTableMappingCollection
		End Get
	End Property
	
	''' <summary>
	''' Reads no schema from the database; it returns the tables already in dataSet as an array,
	''' whatever schemaType is.
	''' </summary>
	Public Function FillSchema(ByVal dataSet As System.Data.DataSet, ByVal schemaType As System.Data.SchemaType) As System.Data.DataTable() Implements System.Data.IDataAdapter.FillSchema
		Dim dt As DataTable()
		ReDim dt(dataSet.Tables.Count - 1)
		dataSet.Tables.CopyTo(dt, 0)
		Return dt
	End Function
	
	Public Function Update(ByVal dataSet As System.Data.DataSet) As Integer Implements System.Data.IDataAdapter.Update
		
		' The adapter only reads, so any attempt to push DataSet changes back ends here with an
		' exception.
		Throw New System.InvalidOperationException
		
	End Function
	
       Public Function GetFillParameters() As System.Data.IDataParameter() Implements System.Data.IDataAdapter.GetFillParameters
           ' Parameters are built once per adapter and reused by later calls.
           If fillDataParameters Is Nothing Then
               ' Built from the SqlClient provider factory, these objects only carry the stored
               ' values; the parameters bound to the commands come from the data store instead.
               Dim factory As System.Data.Common.DbProviderFactory = System.Data.Common.DbProviderFactories.GetFactory("System.Data.SqlClient")

               Dim paramstrDesc As System.Data.Common.DbParameter
               paramstrDesc = factory.CreateParameter()
               paramstrDesc.ParameterName = "strDescription"
               paramstrDesc.DbType = System.Data.DbType.String

               Dim paramboolIsA As System.Data.Common.DbParameter
               paramboolIsA = factory.CreateParameter()
               paramboolIsA.ParameterName = "boolIsActive"
               paramboolIsA.DbType = System.Data.DbType.Boolean

               fillDataParameters = New System.Data.Common.DbParameter() {paramstrDesc, paramboolIsA}
           End If
           Return fillDataParameters
       End Function

       ''' <summary>
       ''' Values are stored on every call, replacing earlier values. The parameterless Fill and
       ''' FillPage overloads replay these stored values.
       ''' </summary>
       Private Sub SetFillParameters(ByVal strDescription As String, ByVal boolIsActive As Boolean)
           ' Makes sure both slots exist before the values are written by index.
           If fillDataParameters Is Nothing Then
               GetFillParameters()
           End If
           fillDataParameters(0).Value = strDescription
           fillDataParameters(1).Value = boolIsActive
       End Sub

       ''' <summary>
       ''' Runs the whole query with startRow 0 and maxRows -1, which executePrivate treats as no
       ''' row limit; the return value is 0 whatever the row count.
       ''' </summary>
       Public Overloads Function Fill(ByVal dataSet As vwConditionDataSet, ByVal strDescription As String, ByVal boolIsActive As Boolean) As Integer _
           Implements IvwConditionDataAdapter.Fill
           ' This method executes the select query and fills the dataset with
           ' entities having a specified Description and a specified IsActive state.

           Initialize()

           ' The connection comes from the store with the current transaction, which Initialize
           ' may have just taken from the thread slot.
           connDefault = Me.dsDefault.GetReadWriteConnection(daCurrentTransaction)
           vwConditionSet = dataSet

           Me.SetFillParameters(strDescription, boolIsActive)
           Me.AV8strDesc = strDescription
           Me.AV9boolIsA = boolIsActive
           ' Order strings are rebuilt here so changes to Order made after construction take
           ' effect.
           Me.orderString = Me.GetOrderString(Me.Order, True)
           Me.reverseOrderString = Me.GetOrderString(Me.Order, False)

           Try
               executePrivate(0, -1)

           Finally
               ' Cleanup runs even when the query throws, so the data store is disposed on every
               ' path.
               Cleanup()
           End Try

           Return 0

       End Function
	
       ''' <summary>
       ''' Same as Fill but passes the row window on; for example, startRow 20 and maxRows 10 asks
       ''' for positions 20 to 29 of the ordered result, counted from 0.
       ''' </summary>
       Public Overloads Function FillPage(ByVal dataSet As vwConditionDataSet, ByVal strDescription As String, ByVal boolIsActive As Boolean, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer _
           Implements IvwConditionDataAdapter.FillPage

           ' This method executes the select query and fills the dataset with
           ' entities having a specified Description and a specified IsActive state
           ' and within the specified range of rows.

           Initialize()

           connDefault = Me.dsDefault.GetReadWriteConnection(daCurrentTransaction)
           vwConditionSet = dataSet

           Me.SetFillParameters(strDescription, boolIsActive)
           Me.AV8strDesc = strDescription
           Me.AV9boolIsA = boolIsActive
           Me.orderString = Me.GetOrderString(Me.Order, True)
           Me.reverseOrderString = Me.GetOrderString(Me.Order, False)

           Try
               executePrivate(startRow, maxRows)

           Finally
               Cleanup()
           End Try

           Return 0

       End Function
	
       ''' <summary>
       ''' Counts matching rows with a separate COUNT query; it stores the arguments as fill
       ''' parameters but skips Initialize, so the transaction is whatever Transaction already
       ''' holds.
       ''' </summary>
       Public Function GetRecordCount(ByVal strDescription As String, ByVal boolIsActive As Boolean) As Integer Implements IvwConditionDataAdapter.GetRecordCount
           ' This method executes the select query and saves in the RecordCount property 
           ' the count of the tuples for entities having a given Description and a given IsActive state.

           Try

               Me.SetFillParameters(strDescription, boolIsActive)
               GetRecordCount = GetInternalRecordCount(strDescription, boolIsActive)

           Finally
               Cleanup()
           End Try

       End Function

       ''' <summary>
       ''' Used both by GetRecordCount and by executePrivate for paging; its WHERE clause holds only
       ''' the description and active conditions, without the Filter text or the TM1 alias.
       ''' </summary>
       Private Function GetInternalRecordCount(ByVal strDescription As String, ByVal boolIsActive As Boolean) As Integer

           connDefault = Me.dsDefault.GetReadWriteConnection(daCurrentTransaction)

           ' Build fetch command

           Dim strSQL As String

           strSQL = " WHERE ([ConditionDescription] like '%' + @strDescription + '%')" & _
         " AND ([ConditionIsActive] = @boolIsActive)"


           scmdbuf = "SELECT COUNT(*) FROM [eaCondition]" + strSQL + "  "

           cmeaConditionSelect1 = Me.connDefault.GetCommand(scmdbuf, False)
           ' Parameters are added only when the command has none, and are then filled by position:
           ' 0 is the description and 1 the flag.
           If cmeaConditionSelect1.IDbCommand.Parameters.Count = 0 Then
               cmeaConditionSelect1.IDbCommand.Parameters.Add(Me.dsDefault.GetDbParameter("@strDescription", DbType.String, 50))
               cmeaConditionSelect1.IDbCommand.Parameters.Add(Me.dsDefault.GetDbParameter("@boolIsActive", System.Data.DbType.Boolean))
           End If

           ' Example: 'abc  ' becomes 'abc' followed by 47 '%' characters; the SQL wraps that in
           ' '%' again, so any description containing 'abc' matches.
           lV8strDesc = Deklarit.Utils.StringUtil.PadRight(Deklarit.Utils.StringUtil.RTrim(strDescription), 50, "%")

           cmeaConditionSelect1.SetParameter(0, lV8strDesc)
           cmeaConditionSelect1.SetParameter(1, boolIsActive)

           ' Sets the Warning_NoRowFound bit in the command's error mask and keeps the bits
           ' already set.
           cmeaConditionSelect1.ErrorMask = cmeaConditionSelect1.ErrorMask Or Deklarit.Data.ErrorMask.Warning_NoRowFound

           ' Execute fetch command

           Me.eaConditionSelect1 = cmeaConditionSelect1.FetchData
           ' A NULL first column is stored as 0; otherwise the count is read as a 32-bit integer.
           If Me.eaConditionSelect1.IsDBNull(0) Then
               Me.m_RecordCount = 0
           Else
               Me.m_RecordCount = Me.eaConditionSelect1.GetInt32(0)
           End If
           ' Closes only the reader; the store is disposed by the caller's Cleanup.
           Me.eaConditionSelect1.Close()

           Return Me.m_RecordCount

       End Function

       ''' <summary>
       ''' A DataSet of any other type is filled through a new vwConditionDataSet that is then
       ''' merged into it.
       ''' The call goes through the stored fill parameters, so a typed Fill or GetFillParameters
       ''' must have run first.
       ''' </summary>
       Public Overloads Function Fill(ByVal dataSet As System.Data.DataSet) As Integer Implements System.Data.IDataAdapter.Fill, IvwConditionDataAdapter.Fill
           ' TryCast yields Nothing both for another DataSet type and for a Nothing argument; with
           ' Nothing, the query runs and then the Merge call throws.
           vwConditionSet = TryCast(dataSet, vwConditionDataSet)

           If vwConditionSet Is Nothing Then
               vwConditionSet = New vwConditionDataSet()
               Me.Fill(vwConditionSet)
               ' Merge copies the typed rows into the caller's set; the return value is 0 even
               ' when rows were added.
               dataSet.Merge(vwConditionSet)
               Return 0
           Else
               Return Me.Fill(vwConditionSet)
           End If
       End Function
	
	Public Overloads Function FillPage(ByVal dataSet As System.Data.DataSet, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer Implements IvwConditionDataAdapter.FillPage
		vwConditionSet = TryCast(dataSet, vwConditionDataSet)
		
		If vwConditionSet Is Nothing Then
			vwConditionSet = New vwConditionDataSet()
               ' Goes through the stored fill parameters, so a typed call must have stored them
               ' first.
               Me.FillPage(vwConditionSet, startRow, maxRows)
			dataSet.Merge(vwConditionSet)
			Return 0
		Else
               Return Me.FillPage(vwConditionSet, startRow, maxRows)
		End If
       End Function

       ''' <summary>
       ''' Replays the last stored description and flag; the flag is read back through its string
       ''' form and Boolean.Parse, which accepts the True or False text that a Boolean stored by
       ''' SetFillParameters gives.
       ''' </summary>
       Public Overloads Function Fill(ByVal dataSet As vwConditionDataSet) As Integer Implements IvwConditionDataAdapter.Fill

           ' The fill parameters are not set, so raise an exception
           If (Me.fillDataParameters Is Nothing) Then
               ' Thrown when neither a typed fill nor GetFillParameters has created the
               ' parameters.
               Throw New System.ArgumentException()
           End If

           Me.Fill(dataSet, Me.fillDataParameters(0).Value.ToString(), Boolean.Parse(Me.fillDataParameters(1).Value.ToString()))
           Return 0

       End Function

       ''' <summary>
       ''' Paged replay of the stored values, with the same ArgumentException when none were stored.
       ''' </summary>
       Public Overloads Function FillPage(ByVal dataSet As vwConditionDataSet, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer Implements IvwConditionDataAdapter.FillPage

           ' The fill parameters are not set, so raise an exception
           If (Me.fillDataParameters Is Nothing) Then
               Throw New System.ArgumentException()
           End If

           Me.FillPage(dataSet, Me.fillDataParameters(0).Value.ToString(), Boolean.Parse(Me.fillDataParameters(1).Value.ToString()), startRow, maxRows)
           Return 0

       End Function
	#End Region
	
	#Region "ExecuteQuery methods"
       ''' <summary>
       ''' Builds one of three SELECT forms: all rows when maxRows is negative, a plain TOP query
       ''' for the first page, or a nested NOT IN query for later pages. It then reads each row into
       ''' the eaCondition table and disposes the data store. It expects the calling Fill or
       ''' FillPage to have run Initialize, taken the connection and set the search fields.
       ''' </summary>
       Public Sub executePrivate(ByVal startRow As Integer, ByVal maxRows As Integer)
           ' If no Filter property has been set or if it's an empty string the Where clause does not contain the Filter string
           m_WhereString = " WHERE " & Me.filterString & _
   "  (TM1.[ConditionDescription] like '%' + @strDescription + '%')" & _
   " AND (TM1.[ConditionIsActive] = @boolIsActive)"

           ' Build fetch command
           If maxRows >= 0 Then
               ' First page: TOP maxRows is applied directly to the filtered, ordered query, so
               ' maxRows 0 yields TOP 0 and no rows.
               If startRow = 0 Then
                   scmdbuf = "SELECT TOP " & maxRows.ToString() & " " & " TM1.[ConditionID], TM1.[ConditionDescription], TM1.[ConditionIsActive]" & _
                    " FROM [eaCondition] TM1" & m_WhereString & "" + orderString + ""
               Else
                   ' m_WhereString always starts with WHERE at this point, so the comparison never
                   ' gives 0 and the separator is AND.
                   If String.Compare(m_WhereString.TrimEnd(" "c), "".TrimEnd(" "c), False, System.Globalization.CultureInfo.CurrentCulture) = 0 Then
                       sWhereSep = " WHERE "
                   Else
                       sWhereSep = " AND "
                   End If
                   ' Counts the matching rows to find how many fall inside the requested window.
                   m_TopRowCount = GetInternalRecordCount(AV8strDesc, AV9boolIsA) ' GetRecordCount is put in m_TopRowCount temporarely only
                   ' Example with startRow 20 and maxRows 10: a count of 50 gives 10, a count of
                   ' 25 gives 5, and a count of 15 gives 0, which returns at once with nothing
                   ' added; the caller's Finally still runs Cleanup.
                   m_TopRowCount = CType(IIf(m_TopRowCount >= startRow + maxRows, maxRows, IIf(m_TopRowCount >= startRow, m_TopRowCount - startRow, 0)), Integer)

                   If Me.m_TopRowCount = 0 Then
                       Return
                   End If
                   ' The innermost query takes the first startRow IDs, the middle one takes the
                   ' next maxRows IDs not among them, and the outer one reads those rows. All
                   ' three levels use the same orderString, so first and next refer to the same
                   ' sequence.
                   scmdbuf = "SELECT TM1.[ConditionID], TM1.[ConditionDescription], TM1.[ConditionIsActive]" & _
                    " FROM [eaCondition] TM1" & _
                    " WHERE TM1.[ConditionID] IN (" & _
                   " SELECT TOP " + maxRows.ToString() + " TM1.[ConditionID] " & _
                   " FROM [eaCondition] TM1" & m_WhereString & "" & sWhereSep & "TM1.[ConditionID] NOT IN (" & _
                   " SELECT TOP " + startRow.ToString() + " TM1.[ConditionID] " & _
                    " FROM [eaCondition] TM1" & m_WhereString & "" & orderString & _
               ")" & orderString & ")" & orderString + ""

               End If
           Else
               ' Negative maxRows: no TOP clause, and every matching row is read.
               scmdbuf = "SELECT TM1.[ConditionID], TM1.[ConditionDescription], TM1.[ConditionIsActive]" & _
               " FROM [eaCondition] TM1" & m_WhereString & "" + orderString + " "
           End If

           ' Binds the same two parameters by position as the count query does.
           cmeaConditionSelect2 = Me.connDefault.GetCommand(scmdbuf, False)

           If cmeaConditionSelect2.IDbCommand.Parameters.Count = 0 Then
               cmeaConditionSelect2.IDbCommand.Parameters.Add(Me.dsDefault.GetDbParameter("@strDescription", DbType.String, 50))
               cmeaConditionSelect2.IDbCommand.Parameters.Add(Me.dsDefault.GetDbParameter("@boolIsActive", System.Data.DbType.Boolean))
           End If

           ' Uses the stored description, padded to 50 characters with '%' as in
           ' GetInternalRecordCount.
           lV8strDesc = Deklarit.Utils.StringUtil.PadRight(Deklarit.Utils.StringUtil.RTrim(AV8strDesc), 50, "%")

           cmeaConditionSelect2.SetParameter(0, lV8strDesc)
           cmeaConditionSelect2.SetParameter(1, AV9boolIsA)

           cmeaConditionSelect2.ErrorMask = cmeaConditionSelect2.ErrorMask Or Deklarit.Data.ErrorMask.Warning_NoRowFound

           ' Execute fetch command

           Dim i As Integer
           i = 0

           Me.eaConditionSelect2 = cmeaConditionSelect2.FetchData

           ' i counts the rows copied; with maxRows -1 it never matches, so the loop runs until
           ' HasMoreRows turns False, which is refreshed from Read after each row.
           Do While Me.cmeaConditionSelect2.HasMoreRows AndAlso i <> maxRows

               m_ConditionID = dsDefault.Db.GetInt64(eaConditionSelect2, 0, m__ConditionIDIsNull)
               m_ConditionDescription = dsDefault.Db.GetString(eaConditionSelect2, 1, m__ConditionDescriptionIsNull)
               m_ConditionIsActive = dsDefault.Db.GetBoolean(eaConditionSelect2, 2, m__ConditionIsActiveIsNull)
               ' Create a new row and update the values
               roweaCondition = vwConditionSet.eaCondition.NeweaConditionRow

               ' A NULL column, reported through its IsNull flag, is written as DBNull rather than
               ' the buffered default.
               roweaCondition.Item("ConditionID") = IIf(Me.m__ConditionIDIsNull, CObj(System.Convert.DBNull), Me.m_ConditionID)
               roweaCondition.Item("ConditionDescription") = IIf(Me.m__ConditionDescriptionIsNull, CObj(System.Convert.DBNull), Me.m_ConditionDescription)
               roweaCondition.Item("ConditionIsActive") = IIf(Me.m__ConditionIsActiveIsNull, CObj(System.Convert.DBNull), Me.m_ConditionIsActive)

               ' Insert row
               Me.AddRowEacondition()
               i = i + 1
               cmeaConditionSelect2.HasMoreRows = Me.eaConditionSelect2.Read

           Loop

           ' Closes the reader and disposes the data store; the calling Fill or FillPage calls
           ' Cleanup again in its Finally block.
           Me.eaConditionSelect2.Close()
           Cleanup()

       End Sub
	#End Region
	
	#Region "Cleanup"
       ''' <summary>
       ''' Disposes the shared data store; it runs at the end of executePrivate and in the Finally
       ''' blocks of Fill, FillPage and GetRecordCount.
       ''' </summary>
       Protected Sub Cleanup()

           dsDefault.Dispose()

       End Sub
	#End Region
	
	#Region "AddRow methods"
       ''' <summary>
       ''' AcceptChanges marks the new row as Unchanged, so the filled set holds no pending inserts.
       ''' </summary>
       Private Sub AddRowEacondition()
           Me.vwConditionSet.eaCondition.AddeaConditionRow(Me.roweaCondition)
           Me.roweaCondition.AcceptChanges()
       End Sub
	#End Region
	
	#Region "Filter"
       ''' <summary>
       ''' The raw condition is kept for the getter, and the text from QueryHelper.AddFilterString
       ''' is what executePrivate places right after WHERE; when Filter was never set, that text is
       ''' Nothing and adds nothing.
       ''' </summary>
       Public Property Filter() As String Implements IvwConditionDataAdapter.Filter
           Get
               Return Me.filterCondition
           End Get
           Set(ByVal Value As String)
               Me.filterCondition = Value
               filterString = Deklarit.Data.QueryHelper.AddFilterString(filterCondition)
           End Set
       End Property
       Private Sub Init_order_Eacondition()
           Order = New System.Collections.ArrayList()
       End Sub
       ''' <summary>
       ''' One sort key: its SQL column text is looked up from attributeNames by the enum value, so
       ''' the enum order and the array order must match.
       ''' </summary>
       Public Class OrderAttribute
           Public OrderAttributeName As Attribute
           Public OrderAttributeAscending As Boolean
           Public OrderAttributeString As String
           Public Sub New(ByVal orderAttributeName As Attribute, ByVal orderAttributeAscending As Boolean)
               Me.OrderAttributeName = orderAttributeName
               Me.OrderAttributeAscending = orderAttributeAscending
               Me.OrderAttributeString = attributeNames(Me.OrderAttributeName)
           End Sub
           ''' <summary>
           ''' The single-argument form sorts ascending.
           ''' </summary>
           Public Sub New(ByVal orderAttributeName As Attribute)
               Me.OrderAttributeName = orderAttributeName
               Me.OrderAttributeAscending = True
               Me.OrderAttributeString = attributeNames(Me.OrderAttributeName)
           End Sub
       End Class
       ''' <summary>
       ''' Column texts indexed by Attribute: 0 is ConditionID, 1 ConditionDescription, 2
       ''' ConditionIsActive.
       ''' </summary>
       Private Shared attributeNames() As String = {"TM1.[ConditionID]", "TM1.[ConditionDescription]", "TM1.[ConditionIsActive]"}

       Public Enum Attribute
           ConditionID
           ConditionDescription
           ConditionIsActive
       End Enum

       ''' <summary>
       ''' Returns the aliased column text for an attribute, the same text GetOrderString puts in
       ''' the ORDER BY clause.
       ''' </summary>
       Public Shared Function GetAttributeName(ByVal attribute As Attribute) As String
           Return attributeNames(attribute)
       End Function
	#End Region
	
	#Region "Initialize db objects"

       ''' <summary>
       ''' Resets every working field before a fill so that no value from an earlier call is carried
       ''' into the next query, and takes the transaction from the thread's named data slot when
       ''' none has been set.
       ''' </summary>
       Private Sub Initialize()
           resourceManager = Deklarit.Utils.ResourceManager.Instance
           resourceManagerTables = New System.Resources.ResourceManager("Tables", System.Reflection.Assembly.GetExecutingAssembly)
           AV8strDesc = ""
           AV9boolIsA = False
           scmdbuf = ""
           m_WhereString = ""
           lV8strDesc = ""
           m_RecordCount = 0
           sWhereSep = ""
           m_TopRowCount = 0
           m__ConditionIDIsNull = False
           m_ConditionID = 0
           m__ConditionDescriptionIsNull = False
           m_ConditionDescription = ""
           m__ConditionIsActiveIsNull = False
           m_ConditionIsActive = False
           If Transaction Is Nothing Then
               ' DirectCast throws if the slot holds something other than an IDbTransaction; an
               ' empty slot leaves Transaction as Nothing.
               Transaction = DirectCast(System.Threading.Thread.GetData(System.Threading.Thread.GetNamedDataSlot(DeklaritTransaction.TransactionSlotName)), System.Data.IDbTransaction)
           End If
       End Sub
	#End Region
	
End Class
