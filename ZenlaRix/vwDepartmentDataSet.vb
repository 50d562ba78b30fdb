' Reads rows of the xDepartment table whose DepartmentCode contains a search code, either into a
' typed vwDepartmentDataSet through vwDepartmentDataAdapter or as a live IDataReader through
' vwDepartmentDataReader. Both classes build the same SELECT text from three pieces: the Filter
' fragment, a LIKE condition bound to @strCode, and an ORDER BY clause made by GetOrderString from
' the Order list of OrderAttribute items. The adapter's Fill and FillPage reset state in
' Initialize, take a connection from the DataStore, run executePrivate and dispose the store in a
' Finally block. FillPage adds TOP/NOT IN paging that relies on a COUNT query. Both classes fall
' back to a transaction stored in a named thread data slot when none has been set.
Option Strict Off
Option Explicit On


Imports System
Imports Deklarit.Data
Imports Deklarit.Utils
Imports System.Resources
Imports System.Data
Imports System.Data.Common

''' <summary>
''' Read-only adapter: Update throws, and FillSchema and TableMappings load nothing from the
''' database. Order and Filter must be set before Fill, because the query text is rebuilt from them
''' on each Fill.
''' </summary>
Public Class vwDepartmentDataAdapter
	Implements System.Data.IDataAdapter, IvwDepartmentDataAdapter


	Private vwDepartmentSet As vwDepartmentDataSet

	Private daCurrentTransaction As IDbTransaction
	Private filterCondition As String
	Private filterString As String
	Private filterStringCond As String
	Private orderString, reverseOrderString As String
	Private orderArray As ArrayList

	''' <summary>
	''' Holds one parameter whose Value is the last search code. The Fill and FillPage overloads
	''' without strCode read it back as their search code.
	''' </summary>
	Private fillDataParameters As DbParameter()
	Private rowxDepartment As vwDepartmentDataSet.xDepartmentRow
	Private m_RecordCount As Integer
	Private m_TopRowCount As Integer
	Private m_DepartmentID As Int64
	Private scmdbuf As String
	Private m_WhereString As String
	Private sWhereSep As String
	Private m__DepartmentIDIsNull As Boolean
	Private m__DepartmentCodeIsNull As Boolean
	Private m__DepartmentNameIsNull As Boolean
	''' <summary>
	''' Search code saved by Fill and FillPage, so executePrivate and its paging count can bind it
	''' again.
	''' </summary>
	Private AV8strCode As String
	Private lV8strCode As String
	Private m_DepartmentCode As String
	Private m_DepartmentName As String
	Private dsDefault As DataStore
	Private utilResourceManager As System.Resources.ResourceManager
	Private resourceManagerTables As System.Resources.ResourceManager
	Private connDefault As ReadWriteConnection
	Private cmxDepartmentSelect1 As ReadWriteCommand
	Private xDepartmentSelect1 As IDataReader
	Private cmxDepartmentSelect2 As ReadWriteCommand
	Private xDepartmentSelect2 As IDataReader

	''' <summary>
	''' Creates the DataStore once per adapter. Order starts empty, so the initial order strings are
	''' empty until Fill recomputes them.
	''' </summary>
	Public Sub New()
		dsDefault = New DataStore( New SqlServer2005Handler, "System.Data.SqlClient", Configuration.ConnectionString , DeklaritTransaction.TransactionSlotName)
		Init_order_Xdepartment()
		orderString = GetOrderString(Order, True)
		reverseOrderString = GetOrderString(Order, False)
	End Sub

	Public property Transaction() As IDbTransaction
		Get
			return daCurrentTransaction
		End Get
		Set (Byval Value As IDbTransaction)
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
	''' Example: with Order = [DepartmentCode ascending, DepartmentName descending] and
	''' AscendingOrder True, the result is " ORDER BY  TM1.[DepartmentCode],  TM1.[DepartmentName]
	''' DESC". With False, each direction flips: " ORDER BY  TM1.[DepartmentCode] DESC,
	''' TM1.[DepartmentName]". An empty list gives "". Every item must be this class's
	''' OrderAttribute, or the loop's cast fails.
	''' </summary>
	Public Shared Function GetOrderString(ByVal ListOrder As ArrayList, ByVal AscendingOrder as boolean) As String
		Dim s As String = ""
		Dim delimiter As String = ""
		If ListOrder.Count > 0 Then
			delimiter = " ORDER BY "
		End If
		For Each Item As vwDepartmentDataAdapter.OrderAttribute In ListOrder
			If Item.OrderAttributeAscending = AscendingOrder Then
				s &= delimiter & " " & Item.OrderAttributeString
			Else
				s &= delimiter & " " & Item.OrderAttributeString & " DESC"
			End If
			delimiter = ", "
		Next
		Return s
	End Function

	''' <summary>
	''' The getter always reports Passthrough, and the setter discards its value.
	''' </summary>
	Public Property MissingMappingAction() As System.Data.MissingMappingAction Implements IDataAdapter.MissingMappingAction
		Get
			return System.Data.MissingMappingAction.Passthrough
		End Get
		Set(ByVal Value As System.Data.MissingMappingAction)
		End Set
	End Property

	Public Property MissingSchemaAction() As System.Data.MissingSchemaAction Implements IDataAdapter.MissingSchemaAction
		Get
			return System.Data.MissingSchemaAction.Ignore
		End Get
		Set(ByVal Value As System.Data.MissingSchemaAction)
		End Set
	End Property

	''' <summary>
	''' A new empty collection is returned on each read, so mappings added to it are not kept.
	''' </summary>
	Public ReadOnly Property TableMappings() As ITableMappingCollection Implements IDataAdapter.TableMappings
		Get
			Return New DataTableMappingCollection
		End Get
	End Property

	''' <summary>
	''' Returns the tables already in dataSet without reading any schema from the database;
	''' schemaType is ignored.
	''' </summary>
	Public Overridable Function FillSchema(ByVal dataSet As DataSet, ByVal schemaType As SchemaType) As DataTable() Implements IDataAdapter.FillSchema
		Dim dataTables(dataSet.Tables.Count - 1) As DataTable
		dataSet.Tables.copyTo(dataTables, 0)
		Return dataTables
	End Function

	Public Overridable Function Update(ByVal dataSet As DataSet) As Integer Implements IDataAdapter.Update
		Throw New InvalidOperationException
	End Function

	''' <summary>
	''' Creates the single "strCode" string parameter on first use through the SqlClient provider
	''' factory, then keeps returning that same array.
	''' </summary>
	Public Overridable Function GetFillParameters() As IDataParameter() Implements IDataAdapter.GetFillParameters
		If Me.fillDataParameters Is Nothing Then
			Dim dbProviderFactory As DbProviderFactory = Common.DbProviderFactories.GetFactory("System.Data.SqlClient")
			Dim param1 As DbParameter = dbProviderFactory.createParameter
			param1.ParameterName = "strCode"
			param1.DbType = DbType.String
			Me.fillDataParameters = New DbParameter() {param1}
		End If
		Return Me.fillDataParameters
	End Function

	''' <summary>
	''' Ensures the parameter exists, then stores strCode so later calls without a code reuse it.
	''' </summary>
	Private Sub SetFillParameters(ByVal strCode as string	)
		If Me.fillDataParameters Is Nothing Then
			Me.GetFillParameters()
		End If
		fillDataParameters(0).Value = strCode
	End Sub

	''' <summary>
	''' Reads every matching row. Passing maxRows = -1 skips TOP, and the read loop's counter never
	''' equals -1. It returns 0, not a row count.
	''' </summary>
	Public Overridable Function Fill(ByVal dataSet As vwDepartmentDataSet, ByVal strCode as string) As Integer Implements IvwDepartmentDataAdapter.Fill
		Initialize()
		connDefault = dsDefault.GetReadWriteConnection(Me.daCurrentTransaction)

		vwDepartmentSet = dataSet
		SetFillParameters(strCode)
		' Save values of input parameters
		AV8strCode = strCode


		' Recomputed here so that Order changes made after construction reach the SQL.
		orderString = GetOrderString(Order, True)
		reverseOrderString = GetOrderString(Order, False)


		Try
			executePrivate(0, -1)
		Finally
			Cleanup
		End Try

		Return 0
	End Function

	''' <summary>
	''' Same flow as Fill, but passes startRow and maxRows on to executePrivate for paging.
	''' </summary>
	Public Overridable Function FillPage(ByVal dataSet As vwDepartmentDataSet, ByVal strCode as string, ByVal startRow As integer, ByVal maxRows As integer) As Integer Implements IvwDepartmentDataAdapter.FillPage
		Initialize()
		connDefault = dsDefault.GetReadWriteConnection(Me.daCurrentTransaction)

		vwDepartmentSet = dataSet
		SetFillParameters(strCode)
		' Save values of input parameters
		AV8strCode = strCode


		orderString = GetOrderString(Order, True)
		reverseOrderString = GetOrderString(Order, False)


		Try
			executePrivate(startRow, maxRows)
		Finally
			Cleanup
		End Try

		Return 0
	End Function

	''' <summary>
	''' Counts only rows that match the code condition; Filter is not applied to the count.
	''' </summary>
	Public Overridable Function GetRecordCount(ByVal strCode as string) As Integer Implements IvwDepartmentDataAdapter.GetRecordCount
		Try
			SetFillParameters(strCode)
			Return GetInternalRecordCount(strCode)
		Finally
			Cleanup
		End Try
	End Function

	Private Function GetInternalRecordCount(ByVal strCode as string) As Integer
		connDefault = dsDefault.GetReadWriteConnection(Me.daCurrentTransaction)

		Dim sWhere As String
		sWhere = " WHERE [DepartmentCode] like '%' + @strCode + '%'"
		scmdbuf = "SELECT COUNT(*) FROM [xDepartment]" & sWhere & "  "
		cmxDepartmentSelect1 = connDefault.GetCommand(scmdbuf, false)
		If cmxDepartmentSelect1.IDbCommand.Parameters.Count = 0 Then
			cmxDepartmentSelect1.IDbCommand.Parameters.Add(dsDefault.GetDbParameter( "@strCode", System.Data.DbType.String, 50))
		End If
		' RTrim and then PadRight to 50 with '%'. For example, "AB " becomes "AB" followed by 48
		' '%' characters, which fills the 50-character parameter. The trailing wildcards still
		' match any code containing "AB".
		lV8strCode = Deklarit.Utils.StringUtil.PadRight(Deklarit.Utils.StringUtil.RTrim(strCode), 50, "%")
		cmxDepartmentSelect1.SetParameter(0, lV8strCode)
		cmxDepartmentSelect1.ErrorMask = cmxDepartmentSelect1.ErrorMask Or ErrorMask.WhereNotFound

		xDepartmentSelect1 = cmxDepartmentSelect1.FetchData()

		' A NULL count is treated as 0.
		If xDepartmentSelect1.IsDBNull(0) Then
			m_RecordCount = 0
		Else
			m_RecordCount = xDepartmentSelect1.GetInt32(0)
		End If

		xDepartmentSelect1.Close()

		Return m_RecordCount

	End Function

	''' <summary>
	''' An untyped DataSet is filled through a fresh typed set that is then merged into it. The
	''' typed path needs a search code already stored in the fill parameter.
	''' </summary>
	Public Overridable Function Fill(ByVal dataSet As DataSet) As Integer Implements IDataAdapter.Fill, IvwDepartmentDataAdapter.Fill

		vwDepartmentSet = TryCast(dataSet, vwDepartmentDataSet)
		If Not (vwDepartmentSet Is Nothing) Then
			Return Fill(vwDepartmentSet)
		Else
			vwDepartmentSet = New vwDepartmentDataSet
			Fill(vwDepartmentSet)
			dataSet.Merge(vwDepartmentSet)
			Return 0
		End If

	End Function

	Public Overridable Function FillPage(ByVal dataSet As DataSet, ByVal startRow As integer, ByVal maxRows As integer) As Integer Implements IvwDepartmentDataAdapter.FillPage

		vwDepartmentSet = TryCast(dataSet, vwDepartmentDataSet)
		If Not (vwDepartmentSet Is Nothing) Then
			Return FillPage(vwDepartmentSet, startRow, maxRows)
		Else
			vwDepartmentSet = New vwDepartmentDataSet
			FillPage(vwDepartmentSet, startRow, maxRows)
			dataSet.Merge(vwDepartmentSet)
			Return 0
		End If

	End Function		

	''' <summary>
	''' Reuses the search code stored in the fill parameter. Throws ArgumentException if no earlier
	''' call created that parameter.
	''' </summary>
	Public Overridable Function Fill(ByVal dataSet As vwDepartmentDataSet) As Integer Implements IvwDepartmentDataAdapter.Fill
		If Not (Me.fillDataParameters Is Nothing) Then
			Fill(dataSet, Me.fillDataParameters(0).Value.ToString() )
		Else
			Throw New ArgumentException
		End If
		Return 0
	End Function

	Public Overridable Function FillPage(ByVal dataSet As vwDepartmentDataSet, ByVal startRow As integer, ByVal maxRows As integer) As Integer Implements IvwDepartmentDataAdapter.FillPage
		If Not (Me.fillDataParameters Is Nothing) Then
			FillPage(dataSet, Me.fillDataParameters(0).Value.ToString(), startRow, maxRows )
		Else
			Throw New ArgumentException
		End If
		Return 0
	End Function

	''' <summary>
	''' Builds one of three query shapes. A negative maxRows reads all rows, startRow 0 uses TOP
	''' maxRows, and any other startRow uses a nested TOP/NOT IN selection that skips startRow rows.
	''' </summary>
	Public Sub executePrivate(ByVal startRow As integer, ByVal maxRows As integer)
		m_WhereString = " WHERE " & filterString & "  TM1.[DepartmentCode] like '%' + @strCode + '%'"
		If NOT(maxRows < 0) Then
			If startRow=0 Then
				scmdbuf = "SELECT TOP " & maxRows.ToString & "  TM1.[DepartmentID], TM1.[DepartmentCode], TM1.[DepartmentName] FROM [xDepartment] TM1" & m_WhereString & "" & orderString & ""
			Else
				' m_WhereString was just built with a WHERE clause, so this choice yields " AND "
				' before the NOT IN condition.
				If m_WhereString.TrimEnd(" ") = "".TrimEnd(" ") Then
					sWhereSep = " WHERE "
				Else
					sWhereSep = " AND "
				End If
				' Example: with a count of 25, startRow 20 and maxRows 10, 25 >= 30 fails and 25
				' >= 20 holds, giving 5. With a count of 15 the result is 0, so the method returns
				' before querying. Only the zero check uses this value.
				m_RecordCount = GetInternalRecordCount(AV8strCode)
				m_TopRowCount = IIf(m_RecordCount >= startRow+maxRows, maxRows, IIf(m_RecordCount >= startRow, m_RecordCount - startRow, 0))
				If m_TopRowCount = 0 Then
					Return
				End If					
				' The innermost query picks the first startRow IDs in order. The middle query
				' takes the next maxRows IDs that are not among them. The outer query returns
				' those rows re-sorted by orderString. For startRow 20 and maxRows 10, that is
				' rows 21 to 30.
				scmdbuf = "SELECT TM1.[DepartmentID], TM1.[DepartmentCode], TM1.[DepartmentName] FROM [xDepartment] TM1 WHERE TM1.[DepartmentID] IN ( SELECT TOP " & maxRows.ToString & " TM1.[DepartmentID]  FROM [xDepartment] TM1" & m_WhereString & "" & sWhereSep & "TM1.[DepartmentID] NOT IN ( SELECT TOP " & startRow.ToString & " TM1.[DepartmentID]  FROM [xDepartment] TM1" & m_WhereString & "" & orderString & ")" & orderString & ")" & orderString & ""
			End If
		Else
			scmdbuf = "SELECT TM1.[DepartmentID], TM1.[DepartmentCode], TM1.[DepartmentName] FROM [xDepartment] TM1" & m_WhereString & "" & orderString & " " 
		End If
		cmxDepartmentSelect2 = connDefault.GetCommand(scmdbuf, false)
		If cmxDepartmentSelect2.IDbCommand.Parameters.Count = 0 Then
			cmxDepartmentSelect2.IDbCommand.Parameters.Add(dsDefault.GetDbParameter( "@strCode", System.Data.DbType.String, 50))
		End If
		lV8strCode = Deklarit.Utils.StringUtil.PadRight(Deklarit.Utils.StringUtil.RTrim(AV8strCode), 50, "%")
		cmxDepartmentSelect2.SetParameter(0, lV8strCode)
		cmxDepartmentSelect2.ErrorMask = cmxDepartmentSelect2.ErrorMask Or ErrorMask.WhereNotFound
		xDepartmentSelect2=cmxDepartmentSelect2.FetchData()
		Dim i As integer
		i = 0
		' Stops when the reader is exhausted or when maxRows rows have been added. HasMoreRows is
		' refreshed from Read() at the end of each pass.
		Do While cmxDepartmentSelect2.HasMoreRows AndAlso i <> maxRows
			m_DepartmentID = dsDefault.Db.GetInt64(xDepartmentSelect2, 0, m__DepartmentIDIsNull )
			m_DepartmentCode = dsDefault.Db.GetString(xDepartmentSelect2, 1, m__DepartmentCodeIsNull )
			m_DepartmentName = dsDefault.Db.GetString(xDepartmentSelect2, 2, m__DepartmentNameIsNull )
			rowxDepartment = vwDepartmentSet.xDepartment.NewxDepartmentRow
			' Null flags from the DataStore reads turn into DBNull, so the typed row keeps
			' database nulls.
			rowxDepartment("DepartmentID") = IIf(m__DepartmentIDIsNull, System.Convert.DBNull, m_DepartmentID)
			rowxDepartment("DepartmentCode") = IIf(m__DepartmentCodeIsNull, System.Convert.DBNull, m_DepartmentCode)
			rowxDepartment("DepartmentName") = IIf(m__DepartmentNameIsNull, System.Convert.DBNull, m_DepartmentName)
			AddRowXdepartment()
			i = i + 1
			cmxDepartmentSelect2.HasMoreRows = xDepartmentSelect2.Read()
		Loop
		xDepartmentSelect2.Close()
		Cleanup
	End Sub

	''' <summary>
	''' Disposes the shared DataStore. Fill and FillPage also call this in their Finally blocks,
	''' even after an early return from executePrivate.
	''' </summary>
	Protected Sub Cleanup()
		dsDefault.Dispose()
	End Sub

	Private Sub AddRowXdepartment()
		vwDepartmentSet.xDepartment.AddxDepartmentRow(rowxDepartment)
		' Marks the new row Unchanged, so the dataset does not treat it as a pending insert.
		rowxDepartment.AcceptChanges()
	End Sub

	''' <summary>
	''' The fragment from QueryHelper.AddFilterString is placed between WHERE and the code condition
	''' in executePrivate.
	''' </summary>
	Public Property Filter() As String Implements IvwDepartmentDataAdapter.Filter
		Get
			return filterCondition
		End Get
		Set(Byval Value As String)
			filterCondition  = Value
			filterString = QueryHelper.AddFilterString(filterCondition)
		End Set
	End Property


#Region " Order Support "

	Private Sub Init_order_Xdepartment()
		Order = New ArrayList
	End Sub

#End Region

#Region " Enum Attribute "

	Public enum Attribute
		DepartmentID
		DepartmentCode
		DepartmentName
	End enum

	Public Shared Function GetAttributeName(Byval attributeValue As Attribute) As String
		return attributeNames(attributeValue)
	End Function

	''' <summary>
	''' Entry order must follow the Attribute enum, because GetAttributeName and OrderAttribute
	''' index this array by enum value.
	''' </summary>
	Private Shared attributeNames() As String = new String() {"TM1.[DepartmentID]","TM1.[DepartmentCode]","TM1.[DepartmentName]"}

#End Region


#Region " OrderAttribute "

	''' <summary>
	''' One sort key for Order. OrderAttributeString is copied from attributeNames at construction
	''' and later read by GetOrderString.
	''' </summary>
	Public Class OrderAttribute

		Public OrderAttributeName As Attribute
		Public OrderAttributeAscending As Boolean
		Public OrderAttributeString As String

		Public Sub New(ByVal attributeName As Attribute , ByVal ascending As Boolean)
			Me.OrderAttributeName = attributeName
			Me.OrderAttributeAscending = ascending
			Me.OrderAttributeString = attributeNames(Me.OrderAttributeName)
		End Sub

		'Default TRUE if not present on creation
		Public Sub New(ByVal attributeName As Attribute)
			Me.New(attributeName, True)
		End Sub

	End Class

#End Region


#Region " Initialize & Cleanup "

	''' <summary>
	''' Resets all per-call fields before a fill. If no transaction was set, it takes one from the
	''' named thread data slot, and that transaction then stays on the adapter for later calls.
	''' </summary>
	Private Sub Initialize()

		utilResourceManager = Deklarit.Utils.ResourceManager.Instance
		Me.resourceManagerTables = New System.Resources.ResourceManager("Tables", Reflection.Assembly.GetExecutingAssembly())

		AV8strCode = ""

		scmdbuf = ""
		m_WhereString = ""
		lV8strCode = ""

		m_RecordCount = 0
		sWhereSep = ""
		m_TopRowCount = 0

		m__DepartmentIDIsNull = False
		m_DepartmentID = 0

		m__DepartmentCodeIsNull = False
		m_DepartmentCode = ""

		m__DepartmentNameIsNull = False
		m_DepartmentName = ""

		If Transaction Is Nothing Then
			Transaction = CType(System.Threading.Thread.GetData(System.Threading.Thread.GetNamedDataSlot(DeklaritTransaction.TransactionSlotName)), IDbTransaction)
		End If
	End Sub
#End Region

End Class

''' <summary>
''' Forward-only reader over the same query. Each Open starts a fresh DataStore, and the caller must
''' Close or Dispose to release the reader, connection and store.
''' </summary>
Public Class vwDepartmentDataReader
	Implements System.IDisposable


	Private daCurrentTransaction As IDbTransaction
	Private filterCondition As String
	Private filterString As String
	Private filterStringCond As String
	Private orderString, reverseOrderString As String
	Private orderArray As ArrayList

	Private scmdbuf As String
	Private m_WhereString As String
	Private m_Disposed As Boolean
	Private m_Closed As Boolean
	''' <summary>
	''' True when daCurrentTransaction came from the thread slot rather than the Transaction setter,
	''' so Initialize re-reads the slot on each Open.
	''' </summary>
	Private m_SlotTransaction As Boolean
	Private lV8strCode As String
	Private dsDefault As DataStore
	Private connDefault As ReadWriteConnection
	Private cmxDepartmentSelect3 As ReadWriteCommand
	Private xDepartmentSelect3 As IDataReader

	Public sub New()

		Init_order_Xdepartment()
		orderString = GetOrderString(Order, True)
		reverseOrderString = GetOrderString(Order, False)

	End sub

	''' <summary>
	''' Disposes any earlier Open before creating a new DataStore, and clears m_Disposed so the next
	''' Dispose runs again.
	''' </summary>
	Private sub init_reader() 
		' Releases what an earlier Open left open.
		If Not (dsDefault Is Nothing) Then Dispose
		Initialize
		orderString = GetOrderString(Order, True)
		reverseOrderString = GetOrderString(Order, False)
		dsDefault = New DataStore( New SqlServer2005Handler, "System.Data.SqlClient", Configuration.ConnectionString, DeklaritTransaction.TransactionSlotName)
		m_Disposed = False
		m_Closed = True
	End Sub

	''' <summary>
	''' An explicit transaction clears the slot flag, so Initialize keeps it instead of reading the
	''' thread slot.
	''' </summary>
	Public property Transaction() As IDbTransaction
		Get
			return daCurrentTransaction
		End Get
		Set (Byval Value As IDbTransaction)
			daCurrentTransaction = Value
			m_SlotTransaction = False
		End Set
	End Property

	''' <summary>
	''' Order and Filter must be set before Open, because the query text is built here. The returned
	''' reader stays tied to this object's connection.
	''' </summary>
	Public function Open(ByVal strCode as string) As IDataReader
		init_reader
		m_Closed = False
		connDefault = dsDefault.GetReadWriteConnection(Me.daCurrentTransaction)
		m_WhereString = " WHERE " & filterString & "  TM1.[DepartmentCode] like '%' + @strCode + '%'"
		scmdbuf = "SELECT TM1.[DepartmentID], TM1.[DepartmentCode], TM1.[DepartmentName] FROM [xDepartment] TM1" & m_WhereString & " " & orderString & "  "
		cmxDepartmentSelect3 = connDefault.GetCommand(scmdbuf, false)
		If cmxDepartmentSelect3.IDbCommand.Parameters.Count = 0 Then
			cmxDepartmentSelect3.IDbCommand.Parameters.Add(dsDefault.GetDbParameter( "@strCode", System.Data.DbType.String, 50))
		End If
		lV8strCode = Deklarit.Utils.StringUtil.PadRight(Deklarit.Utils.StringUtil.RTrim(strCode), 50, "%")
		cmxDepartmentSelect3.SetParameter(0, lV8strCode)
		cmxDepartmentSelect3.ErrorMask = cmxDepartmentSelect3.ErrorMask Or ErrorMask.WhereNotFound
		' Uses Configuration.ReaderCommandBehavior only when there is no transaction. Inside a
		' transaction the default behavior is used.
		xDepartmentSelect3=cmxDepartmentSelect3.ExecuteReader(IIF(daCurrentTransaction Is Nothing, Configuration.ReaderCommandBehavior, CommandBehavior.Default))
		return xDepartmentSelect3
	End function


	''' <summary>
	''' Runs only once per Open. The nested Finally blocks ensure that the connection and DataStore
	''' are released even if closing the reader throws.
	''' </summary>
	Public Sub Dispose() Implements IDisposable.Dispose
		If Not m_Disposed Then
			m_Disposed = True
			Try
				If Not (xDepartmentSelect3 Is Nothing) Then
					xDepartmentSelect3.Close()
				End If
			Finally
				Try
					If Not (connDefault Is Nothing) Then
						connDefault.Close()
					End If
				Finally
					Cleanup
				End Try
			End Try
		End If
	End Sub

	''' <summary>
	''' Same as Dispose.
	''' </summary>
	public Sub Close()
		Dispose
	End Sub


	Public Property Order() As ArrayList
		Get
			Return orderArray
		End Get
		Set(ByVal Value As ArrayList)
			orderArray = Value
		End Set
	End Property

	''' <summary>
	''' Same output as the adapter's GetOrderString, but items must be the reader's own
	''' OrderAttribute type.
	''' </summary>
	Public Shared Function GetOrderString(ByVal ListOrder As ArrayList, ByVal AscendingOrder as boolean) As String
		Dim s As String = ""
		Dim delimiter As String = ""
		If ListOrder.Count > 0 Then
			delimiter = " ORDER BY "
		End If
		For Each Item As vwDepartmentDataReader.OrderAttribute In ListOrder
			If Item.OrderAttributeAscending = AscendingOrder Then
				s &= delimiter & " " & Item.OrderAttributeString
			Else
				s &= delimiter & " " & Item.OrderAttributeString & " DESC"
			End If
			delimiter = ", "
		Next
		Return s
	End Function

	Public Property Filter() As String
		Get
			return filterCondition
		End Get
		Set(Byval Value As String)
			filterCondition  = Value
			filterString = QueryHelper.AddFilterString(filterCondition)
		End Set
	End Property


#Region " Order Support "

	Private Sub Init_order_Xdepartment()
		Order = New ArrayList
	End Sub

#End Region

#Region " Enum Attribute "

	Public enum Attribute
		DepartmentID
		DepartmentCode
		DepartmentName
	End enum

	Public Shared Function GetAttributeName(Byval attributeValue As Attribute) As String
		return attributeNames(attributeValue)
	End Function

	Private Shared attributeNames() As String = new String() {"TM1.[DepartmentID]","TM1.[DepartmentCode]","TM1.[DepartmentName]"}

#End Region


#Region " OrderAttribute "

	Public Class OrderAttribute

		Public OrderAttributeName As Attribute
		Public OrderAttributeAscending As Boolean
		Public OrderAttributeString As String

		Public Sub New(ByVal attributeName As Attribute , ByVal ascending As Boolean)
			Me.OrderAttributeName = attributeName
			Me.OrderAttributeAscending = ascending
			Me.OrderAttributeString = attributeNames(Me.OrderAttributeName)
		End Sub

		'Default TRUE if not present on creation
		Public Sub New(ByVal attributeName As Attribute)
			Me.New(attributeName, True)
		End Sub

	End Class

#End Region


#Region " Initialize & Cleanup "

	''' <summary>
	''' Guarded because Dispose can run before any Open has created the DataStore.
	''' </summary>
	Protected Sub Cleanup()
		If Not (dsDefault Is Nothing) Then
			dsDefault.Dispose()
		End If
	End Sub

	Private Sub Initialize()

		m_Disposed = False
		m_Closed = False

		scmdbuf = ""
		m_WhereString = ""

		lV8strCode = ""

		' Re-reads the thread slot when no transaction is present or when the current one came
		' from the slot. This picks up a slot transaction that changed between Opens.
		If Transaction Is Nothing OrElse m_SlotTransaction Then
			daCurrentTransaction = CType(System.Threading.Thread.GetData(System.Threading.Thread.GetNamedDataSlot(DeklaritTransaction.TransactionSlotName)), IDbTransaction)
			m_SlotTransaction = True
		End If


	End Sub
#End Region

End Class
