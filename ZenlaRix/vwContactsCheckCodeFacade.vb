' Reads active contacts whose code equals a given string from the xContacts table, either into a
' typed dataset or as a live data reader. The adapter builds SELECT text from a fixed
' active-and-code predicate, the optional Filter fragment and an ORDER BY made from the Order list
' of OrderAttribute entries. It binds @strCode, copies each row into the dataset's xContacts table
' and accepts it. Paging counts matches first and then skips rows with a TOP / NOT IN subquery on
' ContactID. The reader builds the same query and returns the open IDataReader, holding the
' connection and store until Dispose or Close; both classes take the thread-slot transaction when
' none is set.
Imports Deklarit.Data
Imports System
Imports System.Data
Imports System.Data.Common
Imports System.Collections
Imports System.Data.SqlTypes
Imports Deklarit
Imports System.Resources

''' <summary>
''' Adapter filling a vwContactsCheckCodeDataSet; Update throws, so the data only flows from
''' database to dataset.
''' </summary>
Public Class vwContactsCheckCodeDataAdapter
	Implements IDataAdapter, IvwContactsCheckCodeDataAdapter

	''' <summary>
	''' Dataset targeted by the current fill; executePrivate appends rows to its xContacts table.
	''' </summary>
	Private vwContactsCheckCodeSet As vwContactsCheckCodeDataSet

	Dim daCurrentTransaction As IDbTransaction
	Private filterCondition As String
	''' <summary>
	''' SQL fragment made by QueryHelper.AddFilterString from Filter; executePrivate concatenates it
	''' directly between WHERE and the fixed predicate, adding no separator of its own.
	''' </summary>
	Private filterString As String
	Private filterStringCond As String


	''' <summary>
	''' One ORDER BY term; the column text is looked up in attributeNames by the enum value when the
	''' object is constructed.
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

		Public Sub New(ByVal orderAttributeName As Attribute)
			Me.OrderAttributeName = orderAttributeName
			Me.OrderAttributeAscending = True
			Me.OrderAttributeString = attributeNames(Me.OrderAttributeName)
		End Sub

	End Class

	''' <summary>
	''' Indexed by the Attribute enum value, so this order must match the enum order (ContactID = 0,
	''' ContactCode = 1, ContactIsActive = 2); the TM1 prefix matches the FROM alias in
	''' executePrivate.
	''' </summary>
	Private Shared attributeNames As String() = New String() _
		{"TM1.[ContactID]", "TM1.[ContactCode]", "TM1.[ContactIsActive]"}

	Public Enum Attribute
		ContactID
		ContactCode
		ContactIsActive
	End Enum

	''' <summary>
	''' The order list starts empty, so both order strings are "" and queries carry no ORDER BY
	''' until Order is set before a fill.
	''' </summary>
	Public Sub New()
		dsDefault = New Deklarit.Data.DataStore(New Deklarit.Data.SqlServer2005Handler(), _
																						"System.Data.SqlClient", _
																						Configuration.ConnectionString, _
																						DeklaritTransaction.TransactionSlotName)
		Init_order_Xcontacts()

		orderString = GetOrderString(Order, True)
		reverseOrderString = GetOrderString(Order, False)
	End Sub

	Private orderString As String
	Private reverseOrderString As String
	Private orderArray As ArrayList

	Public Property Transaction() As IDbTransaction
		Get
			Return daCurrentTransaction
		End Get
		Set(ByVal Value As IDbTransaction)
			daCurrentTransaction = Value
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
	''' The first term gets " ORDER BY ", later ones ", ". A term is DESC when its ascending flag
	''' differs from AscendingOrder, so False flips every direction. Example: ContactCode ascending
	''' then ContactID descending with True gives " ORDER BY  TM1.[ContactCode],  TM1.[ContactID]
	''' DESC". An empty list returns "". Every list item must be an OrderAttribute, or the For Each
	''' cast throws.
	''' </summary>
	Public Shared Function GetOrderString(ByVal ListOrder As ArrayList, ByVal AscendingOrder As Boolean) As String
		Dim OrderString As String = ""
		Dim Separator As String = ""
		Dim AttributeOrder As OrderAttribute
		If ListOrder.Count > 0 Then Separator = " ORDER BY "
		For Each AttributeOrder In ListOrder
			If AttributeOrder.OrderAttributeAscending = AscendingOrder Then
				OrderString += Separator + " " + AttributeOrder.OrderAttributeString
			Else
				OrderString += Separator + " " + AttributeOrder.OrderAttributeString + " DESC"
			End If
			Separator = ", "
		Next

		Return OrderString
	End Function

	''' <summary>
	''' The setters discard the value; the getters always report Passthrough and Ignore.
	''' </summary>
	Public Property MissingMappingAction() As MissingMappingAction Implements  _
			System.Data.IDataAdapter.MissingMappingAction
		Get
			Return MissingMappingAction.Passthrough
		End Get
		Set(ByVal Value As MissingMappingAction)
		End Set
	End Property

	Public Property MissingSchemaAction() As MissingSchemaAction Implements  _
			System.Data.IDataAdapter.MissingSchemaAction
		Get
			Return MissingSchemaAction.Ignore
		End Get
		Set(ByVal Value As MissingSchemaAction)
		End Set
	End Property

	''' <summary>
	''' A new empty collection is returned on each call, so mappings added to it are not kept.
	''' </summary>
	Public ReadOnly Property TableMappings() As ITableMappingCollection Implements  _
			System.Data.IDataAdapter.TableMappings
		Get
			Return New DataTableMappingCollection
		End Get
	End Property

	''' <summary>
	''' Returns the dataset's existing tables without querying the database; schemaType is not used.
	''' </summary>
	Public Overridable Function FillSchema(ByVal dataSet As DataSet, _
	  ByVal schemaType As SchemaType) As DataTable() Implements  _
	  System.Data.IDataAdapter.FillSchema
		Dim Tables(dataSet.Tables.Count - 1) As DataTable
		dataSet.Tables.CopyTo(Tables, 0)
		Return Tables
	End Function

	Public Overridable Function Update(ByVal dataSet As DataSet) As Integer _
	  Implements System.Data.IDataAdapter.Update
		Throw New InvalidOperationException
	End Function

	Dim fillDataParameters As DbParameter()

	''' <summary>
	''' Lazily creates and caches a single string parameter named strCode through the SqlClient
	''' factory; its Value holds the code that the parameterless Fill and FillPage overloads replay.
	''' </summary>
	Public Overridable Function GetFillParameters() As IDataParameter() Implements  _
		System.Data.IDataAdapter.GetFillParameters
		If fillDataParameters Is Nothing Then
			Dim CodeParameter As DbParameter
			Dim factory As DbProviderFactory = DbProviderFactories.GetFactory("System.Data.SqlClient")

			CodeParameter = factory.CreateParameter()
			CodeParameter.ParameterName = "strCode"
			CodeParameter.DbType = DbType.String

			fillDataParameters = New DbParameter() {CodeParameter}
		End If

		Return fillDataParameters
	End Function

	''' <summary>
	''' Records strCode in the cached parameter, so later Fill(dataSet) or FillPage(dataSet,
	''' startRow, maxRows) calls query the same code.
	''' </summary>
	Private Sub SetFillParameters(strCode As String)

		If fillDataParameters Is Nothing Then
			GetFillParameters()
		End If
		fillDataParameters(0).Value = strCode

	End Sub

	''' <summary>
	''' A full fill passes maxRows = -1, which means no TOP in the SQL and no limit in the read
	''' loop, because RowCount never equals -1. The order strings are recomputed so Order changes
	''' made after construction apply. The function returns 0 whatever the number of rows read.
	''' </summary>
	Public Overloads Overridable Function Fill(ByVal dataSet As vwContactsCheckCodeDataSet, strCode As String) As Integer _
	  Implements IvwContactsCheckCodeDataAdapter.Fill
		' Initialize resets per-query fields and may take the thread-slot transaction, which must
		' happen before the connection is requested with daCurrentTransaction.
		Initialize()
		connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)

		' Update local dataset
		vwContactsCheckCodeSet = dataSet

		SetFillParameters(strCode)

		AV8strCode = strCode
		orderString = GetOrderString(Order, True)
		reverseOrderString = GetOrderString(Order, False)
		' Get data
		Try
			executePrivate(0, -1)
		Finally
			' The store is disposed even when the query throws; on success executePrivate has
			' already called Cleanup, so it runs twice.
			Cleanup()
		End Try
		Return 0
	End Function

	''' <summary>
	''' startRow is the zero-based number of matching rows to skip and maxRows the page size; the
	''' function returns 0.
	''' </summary>
	Public Overloads Overridable Function FillPage(ByVal dataSet As vwContactsCheckCodeDataSet, strCode As String, _
																ByVal startRow As Integer, ByVal maxRows As Integer) As Integer _
	  Implements IvwContactsCheckCodeDataAdapter.FillPage
		Initialize()
		connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)

		' Update local dataset
		vwContactsCheckCodeSet = dataSet

		SetFillParameters(strCode)

		AV8strCode = strCode
		orderString = GetOrderString(Order, True)
		reverseOrderString = GetOrderString(Order, False)
		' Get data
		Try
			executePrivate(startRow, maxRows)
		Finally
			Cleanup()
		End Try
		Return 0
	End Function

	''' <summary>
	''' Initialize is not called here, so only a transaction already held in Transaction is used for
	''' the count.
	''' </summary>
	Public Overridable Function GetRecordCount(strCode As String) As Integer _
	  Implements IvwContactsCheckCodeDataAdapter.GetRecordCount
		Try
			SetFillParameters(strCode)
			Return GetInternalRecordCount(strCode)
		Finally
			Cleanup()
		End Try
	End Function

	''' <summary>
	''' The count applies only the fixed active-and-code predicate; the Filter fragment is not part
	''' of this query.
	''' </summary>
	Private Function GetInternalRecordCount(strCode As String) As Integer

		connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)

		Dim countWhereString As String = " WHERE ([ContactIsActive] = 1) AND ([ContactCode] = @strCode)"
		scmdbuf = "SELECT COUNT(*) FROM [xContacts]" + countWhereString + "  "

		Me.cmxContactsSelect1 = Me.connDefault.GetCommand(Me.scmdbuf, False)
		' Adds @strCode (string, size 50) only when the command has no parameters yet;
		' SetParameter then fills position 0.
		If cmxContactsSelect1.IDbCommand.Parameters.Count = 0 Then
			cmxContactsSelect1.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@strCode", DbType.String, 50))
		End If
		cmxContactsSelect1.SetParameter(0, strCode)
		Me.cmxContactsSelect1.ErrorMask = Me.cmxContactsSelect1.ErrorMask Or ErrorMask.ThrowOnNoRows
		Me.xContactsSelect1 = Me.cmxContactsSelect1.FetchData

		' A NULL count is treated as 0.
		If Me.xContactsSelect1.IsDBNull(0) Then
			Me.m_RecordCount = 0
		Else
			Me.m_RecordCount = Me.xContactsSelect1.GetInt32(0)
		End If

		Me.xContactsSelect1.Close()
		Return Me.m_RecordCount

	End Function

	''' <summary>
	''' A typed dataset is filled directly. Any other DataSet is filled through a temporary typed
	''' dataset whose rows are then merged into it. Both paths replay the code stored by the last
	''' SetFillParameters.
	''' </summary>
	Public Overloads Overridable Function Fill(ByVal dataSet As DataSet) As Integer _
	  Implements System.Data.IDataAdapter.Fill, IvwContactsCheckCodeDataAdapter.Fill
		' Update local dataset
		Me.vwContactsCheckCodeSet = TryCast(dataSet, vwContactsCheckCodeDataSet)
		If Not (Me.vwContactsCheckCodeSet Is Nothing) Then
			Return Fill(Me.vwContactsCheckCodeSet)
		Else
			Me.vwContactsCheckCodeSet = New vwContactsCheckCodeDataSet
			Fill(Me.vwContactsCheckCodeSet)
			dataSet.Merge(Me.vwContactsCheckCodeSet)
			Return 0
		End If

	End Function

	Public Overloads Overridable Function FillPage(ByVal dataSet As DataSet, _
	  ByVal startRow As Integer, ByVal maxRows As Integer) As Integer _
	  Implements IvwContactsCheckCodeDataAdapter.FillPage
		' Update local dataset
		Me.vwContactsCheckCodeSet = TryCast(dataSet, vwContactsCheckCodeDataSet)
		If Not (Me.vwContactsCheckCodeSet Is Nothing) Then
			Return FillPage(Me.vwContactsCheckCodeSet, startRow, maxRows)
		Else
			Me.vwContactsCheckCodeSet = New vwContactsCheckCodeDataSet
			FillPage(Me.vwContactsCheckCodeSet, startRow, maxRows)
			dataSet.Merge(Me.vwContactsCheckCodeSet)
			Return 0
		End If

	End Function

	''' <summary>
	''' Replays the code cached in fillDataParameters; throws ArgumentException when that parameter
	''' array has never been created.
	''' </summary>
	Public Overloads Overridable Function Fill(ByVal dataSet As vwContactsCheckCodeDataSet) As Integer _
	  Implements IvwContactsCheckCodeDataAdapter.Fill
		If Not fillDataParameters Is Nothing Then
			Fill(dataSet, fillDataParameters(0).Value.ToString)
		Else
			Throw New ArgumentException
		End If

		Return 0
	End Function

	Public Overloads Overridable Function FillPage(ByVal dataSet As vwContactsCheckCodeDataSet, _
													ByVal startRow As Integer, ByVal maxRows As Integer) As Integer _
	  Implements IvwContactsCheckCodeDataAdapter.FillPage
		If Not fillDataParameters Is Nothing Then
			FillPage(dataSet, fillDataParameters(0).Value.ToString, startRow, maxRows)
		Else
			Throw New ArgumentException
		End If

		Return 0
	End Function


	''' <summary>
	''' Picks one of three query shapes: maxRows &lt; 0 reads all matches, startRow = 0 uses TOP
	''' maxRows, and any other startRow uses nested NOT IN paging. The filter fragment sits between
	''' WHERE and the fixed predicate.
	''' </summary>
	Public Sub executePrivate(ByVal startRow As Integer, ByVal maxRows As Integer)

		Me.m_WhereString = " WHERE " + Me.filterString + "  (TM1.[ContactIsActive] = 1) AND (TM1.[ContactCode] = @strCode)"

		If maxRows >= 0 Then

			If startRow = 0 Then
				scmdbuf = "SELECT TOP " + maxRows.ToString + "  TM1.[ContactID], TM1.[ContactCode], TM1.[ContactIsActive] FROM [xContacts] TM1" + _
					m_WhereString + "" + orderString + ""
			Else
				' m_WhereString was set just above to a non-empty WHERE clause, so the separator
				' resolves to " AND ".
				If m_WhereString.TrimEnd(" ").CompareTo("".TrimEnd(" ")) = 0 Then
					sWhereSep = " WHERE "
				Else
					sWhereSep = " AND "
				End If
				' Example: 25 matches, startRow 20, maxRows 10 gives 25 >= 30 false and 25 >= 20
				' true, so m_TopRowCount = 5. With startRow 30 the result is 0 and the method
				' exits without querying, leaving the dataset unchanged. The SQL below still uses
				' maxRows in TOP; m_TopRowCount only decides the early exit.
				Dim RecordCount As Integer = GetInternalRecordCount(AV8strCode)
				m_TopRowCount = IIf(RecordCount >= startRow + maxRows, maxRows, IIf(RecordCount >= startRow, RecordCount - startRow, 0))
				If m_TopRowCount = 0 Then Exit Sub
				' The innermost subquery picks the first startRow ContactIDs in order. The middle
				' one takes TOP maxRows of the remaining matches, and the outer query returns
				' those rows sorted. With an empty Order there is no ORDER BY, so the SQL does not
				' fix which rows are skipped.
				scmdbuf = "SELECT TM1.[ContactID], TM1.[ContactCode], TM1.[ContactIsActive] " + _
										   "FROM [xContacts] TM1 " + _
										   "WHERE TM1.[ContactID] IN " + _
										   "( SELECT TOP " + maxRows.ToString + " TM1.[ContactID] " + _
										   " FROM [xContacts] TM1" + _
											 m_WhereString + "" + sWhereSep + "TM1.[ContactID] NOT IN " + _
										   "( SELECT TOP " + startRow.ToString + " TM1.[ContactID] " + _
										   " FROM [xContacts] TM1" + m_WhereString + "" + orderString + ")" + orderString + ")" + orderString + ""
			End If
		Else
			scmdbuf = "SELECT TM1.[ContactID], TM1.[ContactCode], TM1.[ContactIsActive] FROM [xContacts] TM1" + _
					m_WhereString + "" + orderString + " "
		End If

		' The same add-once parameter pattern as the count query, bound to the code saved in
		' AV8strCode.
		Me.cmxContactsSelect2 = Me.connDefault.GetCommand(Me.scmdbuf, False)
		If cmxContactsSelect2.IDbCommand.Parameters.Count = 0 Then
			cmxContactsSelect2.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@strCode", DbType.String, 50))
		End If
		cmxContactsSelect2.SetParameter(0, AV8strCode)
		Me.cmxContactsSelect2.ErrorMask = Me.cmxContactsSelect2.ErrorMask Or ErrorMask.ThrowOnNoRows
		Me.xContactsSelect2 = Me.cmxContactsSelect2.FetchData

		Dim RowCount As Integer = 0
		' The loop ends when the reader reports no more rows or when RowCount reaches maxRows;
		' with maxRows = -1 only the first condition can end it.
		While (Me.cmxContactsSelect2.HasMoreRows AndAlso RowCount <> maxRows)
			' Each column is read together with a null flag, and a flagged column is stored as
			' DBNull in the new row.
			Me.m_ContactID = dsDefault.Db.GetInt64(Me.xContactsSelect2, 0, Me.m__ContactIDIsNull)
			Me.m_ContactCode = dsDefault.Db.GetString(Me.xContactsSelect2, 1, Me.m__ContactCodeIsNull)
			Me.m_ContactIsActive = dsDefault.Db.GetBoolean(Me.xContactsSelect2, 2, Me.m__ContactIsActiveIsNull)

			rowxContacts = Me.vwContactsCheckCodeSet.xContacts.NewxContactsRow
			rowxContacts.Item("ContactID") = IIf(Me.m__ContactIDIsNull, DBNull.Value, Me.m_ContactID)
			rowxContacts.Item("ContactCode") = IIf(Me.m__ContactCodeIsNull, DBNull.Value, Me.m_ContactCode)
			rowxContacts.Item("ContactIsActive") = IIf(Me.m__ContactIsActiveIsNull, DBNull.Value, Me.m_ContactIsActive)
			' AddRowXcontacts also calls AcceptChanges, so filled rows are left Unchanged rather
			' than Added.
			Me.AddRowXcontacts()
			RowCount = RowCount + 1

			Me.cmxContactsSelect2.HasMoreRows = Me.xContactsSelect2.Read
		End While

		Me.xContactsSelect2.Close()

		Cleanup()

	End Sub

	Protected Sub Cleanup()
		dsDefault.Dispose()
	End Sub

	''' <summary>
	''' Appends the prepared row to the target table and marks it unchanged.
	''' </summary>
	Private Sub AddRowXcontacts()
		Me.vwContactsCheckCodeSet.xContacts.AddxContactsRow(Me.rowxContacts)
		Me.rowxContacts.AcceptChanges()
	End Sub

	''' <summary>
	''' The setter stores the raw condition and precomputes its SQL fragment, which the next Fill or
	''' FillPage uses; GetRecordCount does not apply it.
	''' </summary>
	Public Property Filter() As String Implements IvwContactsCheckCodeDataAdapter.Filter
		Get
			Return Me.filterCondition
		End Get
		Set(ByVal Value As String)
			Me.filterCondition = Value
			Me.filterString = QueryHelper.AddFilterString(Me.filterCondition)
		End Set
	End Property

	Private Sub Init_order_Xcontacts()

		Me.Order = New ArrayList

	End Sub

	Public Shared Function GetAttributeName(ByVal attribute As Attribute) As String
		Return attributeNames(attribute)
	End Function


	''' <summary>
	''' Resets every per-query field to its default. When Transaction is unset, it copies the
	''' transaction held in the thread's named data slot, which then stays in Transaction for later
	''' calls on this adapter.
	''' </summary>
	Private Sub Initialize()
		resourceManager = Deklarit.Utils.ResourceManager.Instance()
		resourceManagerTables = New ResourceManager("Tables", System.Reflection.Assembly.GetExecutingAssembly)

		AV8strCode = ""
		scmdbuf = ""
		m_WhereString = ""
		m_RecordCount = 0
		sWhereSep = ""
		m_TopRowCount = 0
		m__ContactIDIsNull = False
		m_ContactID = 0
		m__ContactCodeIsNull = False
		m_ContactCode = ""
		m__ContactIsActiveIsNull = False
		m_ContactIsActive = False

		If Transaction Is Nothing Then Transaction = Threading.Thread.GetData(Threading.Thread.GetNamedDataSlot(DeklaritTransaction.TransactionSlotName))

	End Sub

	Private m_RecordCount As Integer
	Private m_TopRowCount As Integer
	Private m_ContactID As Long
	Private scmdbuf As String
	Private m_WhereString As String
	Private sWhereSep As String
	Private m__ContactIDIsNull As Boolean
	Private m__ContactCodeIsNull As Boolean
	Private m__ContactIsActiveIsNull As Boolean
	Private m_ContactIsActive As Boolean
	Private AV8strCode As String
	Private m_ContactCode As String
	Private dsDefault As Deklarit.Data.DataStore
	Private resourceManager As System.Resources.ResourceManager
	Private resourceManagerTables As System.Resources.ResourceManager
	Private connDefault As Deklarit.Data.ReadWriteConnection
	Private cmxContactsSelect1 As Deklarit.Data.ReadWriteCommand
	Private xContactsSelect1 As System.Data.IDataReader
	Private cmxContactsSelect2 As Deklarit.Data.ReadWriteCommand
	Private xContactsSelect2 As System.Data.IDataReader
	Private rowxContacts As vwContactsCheckCodeDataSet.xContactsRow
End Class

''' <summary>
''' Returns a live reader over the same query; the caller must call Close or Dispose on this object
''' to release the reader, connection and store.
''' </summary>
Public Class vwContactsCheckCodeDataReader
	Implements IDisposable

	Dim daCurrentTransaction As IDbTransaction
	Private filterCondition As String
	Private filterString As String
	Private filterStringCond As String


	Public Class OrderAttribute
		Public OrderAttributeName As Attribute
		Public OrderAttributeAscending As Boolean
		Public OrderAttributeString As String

		Public Sub New(ByVal orderAttributeName As Attribute, ByVal orderAttributeAscending As Boolean)
			Me.OrderAttributeName = orderAttributeName
			Me.OrderAttributeAscending = orderAttributeAscending
			Me.OrderAttributeString = attributeNames(Me.OrderAttributeName)
		End Sub

		Public Sub New(ByVal orderAttributeName As Attribute)
			Me.OrderAttributeName = orderAttributeName
			Me.OrderAttributeAscending = True
			Me.OrderAttributeString = attributeNames(Me.OrderAttributeName)
		End Sub

	End Class

	Private Shared attributeNames As String() = New String() _
		{"TM1.[ContactID]", "TM1.[ContactCode]", "TM1.[ContactIsActive]"}

	Public Enum Attribute
		ContactID
		ContactCode
		ContactIsActive
	End Enum

	Public Sub New()
		Init_order_Xcontacts()

		orderString = GetOrderString(Order, True)
		reverseOrderString = GetOrderString(Order, False)
	End Sub

	''' <summary>
	''' Releases any previous Open's resources, resets state, rebuilds the order strings from the
	''' current Order and creates a new data store. m_Disposed is cleared again, so the next Dispose
	''' releases these new resources.
	''' </summary>
	Private Sub init_reader()

		' Releases what an earlier Open left open.
		If Not dsDefault Is Nothing Then Dispose()
		Initialize()

		orderString = GetOrderString(Order, True)
		reverseOrderString = GetOrderString(Order, False)
		dsDefault = New Deklarit.Data.DataStore(New Deklarit.Data.SqlServer2005Handler(), _
															"System.Data.SqlClient", _
															Configuration.ConnectionString, _
															DeklaritTransaction.TransactionSlotName)
		m_Disposed = False
		m_Closed = True

	End Sub

	Private orderString As String
	Private reverseOrderString As String
	Private orderArray As ArrayList

	''' <summary>
	''' Setting the transaction explicitly clears m_SlotTransaction, so Initialize keeps this
	''' transaction instead of rereading the thread slot.
	''' </summary>
	Public Property Transaction() As IDbTransaction
		Get
			Return daCurrentTransaction
		End Get
		Set(ByVal Value As IDbTransaction)
			daCurrentTransaction = Value
			m_SlotTransaction = False
		End Set
	End Property

	''' <summary>
	''' Builds the unpaged query and returns the reader directly. Without a transaction it uses
	''' Configuration.ReaderCommandBehavior; with one it uses CommandBehavior.Default. Closing only
	''' the returned reader does not release connDefault or the store.
	''' </summary>
	Public Function Open(strCode As String) As IDataReader

		init_reader()

		m_Closed = False
		connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)

		m_WhereString = " WHERE " + filterString + "  (TM1.[ContactIsActive] = 1) AND (TM1.[ContactCode] = @strCode)"
		scmdbuf = "SELECT TM1.[ContactID], TM1.[ContactCode], TM1.[ContactIsActive] FROM [xContacts] TM1" + _
					m_WhereString + " " + orderString + "  "

		Me.cmxContactsSelect3 = Me.connDefault.GetCommand(Me.scmdbuf, False)
		If cmxContactsSelect3.IDbCommand.Parameters.Count = 0 Then
			cmxContactsSelect3.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@strCode", DbType.String, 50))
		End If
		cmxContactsSelect3.SetParameter(0, strCode)
		Me.cmxContactsSelect3.ErrorMask = Me.cmxContactsSelect3.ErrorMask Or ErrorMask.ThrowOnNoRows
		Me.xContactsSelect3 = Me.cmxContactsSelect3.ExecuteReader(IIf(daCurrentTransaction Is Nothing, Configuration.ReaderCommandBehavior, CommandBehavior.Default))
		Return Me.xContactsSelect3
	End Function

	''' <summary>
	''' Runs its body once per Open. The nested Try/Finally blocks close the connection and dispose
	''' the store even if closing the reader throws.
	''' </summary>
	Public Sub Dispose() Implements System.IDisposable.Dispose
		If Not m_Disposed Then
			m_Disposed = True
			Try
				' Close DataReader
				If Not Me.xContactsSelect3 Is Nothing Then Me.xContactsSelect3.Close()
			Finally
				Try
					If Not Me.connDefault Is Nothing Then Me.connDefault.Close()
				Finally
					Cleanup()
				End Try
			End Try
		End If
	End Sub

	Public Sub Close()
		Me.Dispose()
	End Sub

	Public Property Order() As ArrayList
		Get
			Return Me.orderArray
		End Get
		Set(ByVal Value As ArrayList)
			Me.orderArray = Value
		End Set
	End Property

	Public Shared Function GetOrderString(ByVal ListOrder As ArrayList, ByVal AscendingOrder As Boolean) As String
		Dim OrderString As String = ""
		Dim Separator As String = ""
		Dim AttributeOrder As OrderAttribute
		If ListOrder.Count > 0 Then Separator = " ORDER BY "
		For Each AttributeOrder In ListOrder
			If AttributeOrder.OrderAttributeAscending = AscendingOrder Then
				OrderString += Separator + " " + AttributeOrder.OrderAttributeString
			Else
				OrderString += Separator + " " + AttributeOrder.OrderAttributeString + " DESC"
			End If
			Separator = ", "
		Next

		Return OrderString
	End Function

	Public Property Filter() As String
		Get
			Return Me.filterCondition
		End Get
		Set(ByVal Value As String)
			Me.filterCondition = Value
			Me.filterString = QueryHelper.AddFilterString(Me.filterCondition)
		End Set
	End Property

	Private Sub Init_order_Xcontacts()

		Me.Order = New ArrayList

	End Sub

	Public Shared Function GetAttributeName(ByVal attribute As Attribute) As String
		Return attributeNames(attribute)
	End Function

	Protected Sub Cleanup()
		If Not dsDefault Is Nothing Then dsDefault.Dispose()
	End Sub

	''' <summary>
	''' Resets flags and query text before each Open.
	''' </summary>
	Private Sub Initialize()
		m_Disposed = False
		m_Closed = False

		scmdbuf = ""
		m_WhereString = ""

		' Rereads the thread slot when no transaction is held or when the held one came from the
		' slot, so a slot transaction follows the thread's current value; an explicitly set
		' transaction is kept.
		If Transaction Is Nothing OrElse m_SlotTransaction Then
			daCurrentTransaction = Threading.Thread.GetData(Threading.Thread.GetNamedDataSlot(DeklaritTransaction.TransactionSlotName))
			m_SlotTransaction = True
		End If

	End Sub

	Private m_Disposed As Boolean
	Private m_Closed As Boolean
	Private m_SlotTransaction As Boolean
	Private scmdbuf As String
	Private m_WhereString As String
	Private dsDefault As Deklarit.Data.DataStore
	Private connDefault As Deklarit.Data.ReadWriteConnection
	Private cmxContactsSelect3 As Deklarit.Data.ReadWriteCommand
	Private xContactsSelect3 As System.Data.IDataReader
End Class
