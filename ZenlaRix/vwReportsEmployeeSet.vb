Option Strict Off
Option Explicit On

Imports System
Imports System.Data
Imports System.Data.OleDb
Imports System.Data.Common

Imports Deklarit
Imports Deklarit.Data
Imports Deklarit.XmlDatabaseMapping
Imports Deklarit.Utils
Imports Deklarit.Data.Sql
Imports Deklarit.Security

' vwReportsEmployeeDataAdapter implementation

Public Class vwReportsEmployeeDataAdapter
	Implements System.Data.IDataAdapter, IvwReportsEmployeeDataAdapter

	''' <summary>
	''' Typed dataset that executePrivate adds rows to; Fill and FillPage set it before running the
	''' query, and the untyped overloads replace it with a new instance when the caller's set is of
	''' another type.
	''' </summary>
	Private vwReportsEmployeeSet As vwReportsEmployeeDataSet

	''' <summary>
	''' Transaction handed to dsDefault.GetReadWriteConnection; when it is still Nothing, Initialize
	''' takes it from the thread's named data slot.
	''' </summary>
	Private daCurrentTransaction As IDbTransaction
	''' <summary>
	''' Raw filter text as last assigned through the Filter property; only its processed form in
	''' filterString reaches the SQL.
	''' </summary>
	Private filterCondition As String
	''' <summary>
	''' Output of QueryHelper.AddFilterString. executePrivate inserts it directly after WHERE and
	''' before the fixed conditions, so it must read as a valid start of that clause.
	''' </summary>
	Private filterString As String
	Private filterStringCond As String
	''' <summary>
	''' ORDER BY clause built from Order with each attribute's own direction. executePrivate appends
	''' it to the plain and TOP queries and places it inside ROW_NUMBER() OVER for paged queries.
	''' </summary>
	Private orderString As String
	''' <summary>
	''' Same clause as orderString with every direction flipped; it is rebuilt with orderString on
	''' each fill but not read by any query here.
	''' </summary>
	Private reverseOrderString As String
	''' <summary>
	''' List of OrderAttribute objects behind the Order property; GetOrderString casts each element,
	''' so anything else in it raises InvalidCastException.
	''' </summary>
	Private orderArray As ArrayList

	' Construct the adapter, with full order list
	Public Sub New()
		MyBase.New()
		' The default order has to exist before the two order strings are built from it on the
		' next lines.
		Me.Init_order_Xcontacts()
		' Fill and FillPage rebuild both strings, so later changes to Order take effect at the
		' next fill.
		orderString = GetOrderString(Me.Order, True)
		reverseOrderString = GetOrderString(Me.Order, False)
	End Sub

	Public Property Transaction() As IDbTransaction
		Get
			Return daCurrentTransaction
		End Get

		Set(ByVal Value As IDbTransaction)
			daCurrentTransaction = Value
		End Set
	End Property

	''' <summary>
	''' Replacing this list or editing its contents changes the sort of later fills only, because
	''' the order strings are rebuilt at fill time.
	''' </summary>
	Public Property Order() As ArrayList
		Get
			Return orderArray
		End Get

		Set(ByVal Value As ArrayList)
			orderArray = Value
		End Set
	End Property

	''' <summary>
	''' Joins the list into one ORDER BY clause. The keyword appears once before the first entry and
	''' a comma separates the rest. An entry gets " DESC" when its ascending flag differs from
	''' AscendingOrder. For the default list [CompanyID ascending], True gives " ORDER BY
	''' TM1.[CompanyID]" and False gives " ORDER BY  TM1.[CompanyID] DESC". An empty list gives an
	''' empty string.
	''' </summary>
	Public Shared Function GetOrderString(ByVal ListOrder As ArrayList, ByVal AscendingOrder As Boolean) As String
		Dim orderAtr As OrderAttribute
		Dim sOrderSep As String = ""
		Dim strResult As String = ""
		If (ListOrder.Count > 0) Then sOrderSep = " ORDER BY "
		Dim OrderEnum As IEnumerator = ListOrder.GetEnumerator
		While OrderEnum.MoveNext
			orderAtr = CType(OrderEnum.Current, OrderAttribute)
			' Passing False inverts each entry, which is how reverseOrderString is produced from
			' the same list.
			If (orderAtr.OrderAttributeAscending = AscendingOrder) Then
				strResult &= sOrderSep & " " & orderAtr.OrderAttributeString
			Else
				strResult &= sOrderSep & " " & orderAtr.OrderAttributeString & " DESC"
			End If
			sOrderSep = ", "
		End While
		GetOrderString = strResult
	End Function

	''' <summary>
	''' The getter always reports Passthrough and the setter discards the value, because rows are
	''' written straight into the typed table without column mapping.
	''' </summary>
	Public Property MissingMappingAction() As System.Data.MissingMappingAction Implements System.Data.IDataAdapter.MissingMappingAction
		' This class does not support mapping.
		Get
			Return MissingMappingAction.Passthrough
		End Get

		Set(ByVal Value As System.Data.MissingMappingAction)
		End Set
	End Property

	''' <summary>
	''' The getter always reports Ignore and the setter discards the value; the typed dataset
	''' already holds its own schema.
	''' </summary>
	Public Property MissingSchemaAction() As System.Data.MissingSchemaAction Implements System.Data.IDataAdapter.MissingSchemaAction
		' This class does not support mapping.
		Get
			Return MissingSchemaAction.Ignore
		End Get

		Set(ByVal Value As System.Data.MissingSchemaAction)
		End Set
	End Property

	''' <summary>
	''' Each read returns a new empty collection, so mappings added by a caller are not kept.
	''' </summary>
	Public ReadOnly Property TableMappings() As System.Data.ITableMappingCollection Implements System.Data.IDataAdapter.TableMappings
		' This class does not support mapping.

		Get
			Return New DataTableMappingCollection
		End Get
	End Property

	''' <summary>
	''' Loads no schema. It returns the tables the dataset already holds, copied into an array of
	''' the same length; for a dataset with no tables the bound is -1 and the array is empty.
	''' </summary>
	Public Overridable Overloads Function FillSchema(ByVal dataSet As System.Data.DataSet, ByVal schemaType As System.Data.SchemaType) As System.Data.DataTable() Implements System.Data.IDataAdapter.FillSchema
		' This class does not support schema.

		Dim dataTables(dataSet.Tables.Count - 1) As DataTable
		dataSet.Tables.CopyTo(dataTables, 0)
		Return dataTables
	End Function

	' Update is not implemented for this adapter

	Public Overridable Overloads Function Update(ByVal dataSet As System.Data.DataSet) As Integer Implements System.Data.IDataAdapter.Update
		' This class does not support Update.

		Throw New InvalidOperationException
	End Function

	''' <summary>
	''' Builds the single parameter strDepartmentCode once through the SqlClient provider factory
	''' and returns the same array on later calls. The parameterless Fill and FillPage overloads
	''' read the department code back from this array.
	''' </summary>
	Public Overridable Overloads Function GetFillParameters() As System.Data.IDataParameter() Implements System.Data.IDataAdapter.GetFillParameters
		If fillDataParameters Is Nothing Then
			Dim factory As DbProviderFactory = DbProviderFactories.GetFactory("System.Data.SqlClient")

			Dim parameter As DbParameter

			parameter = factory.CreateParameter
			parameter.ParameterName = "strDepartmentCode"
			parameter.DbType = DbType.String

			fillDataParameters = New DbParameter() {parameter}
		End If
		Return fillDataParameters
	End Function

	''' <summary>
	''' Records the department code in parameter 0 so that Fill(dataSet) and FillPage(dataSet,
	''' start, max) can reuse it. The array is created first if it does not exist yet.
	''' </summary>
	Private Sub SetFillParameters(ByVal strDepartmentCode As String)
		If fillDataParameters Is Nothing Then
			GetFillParameters()
		End If
		fillDataParameters(0).Value = strDepartmentCode
	End Sub

	''' <summary>
	''' Parameter array shared by GetFillParameters, SetFillParameters and the overloads that take
	''' no department code.
	''' </summary>
	Private fillDataParameters() As DbParameter


	''' <summary>
	''' Runs the full query for one department code and adds every matching row to dataSet. It
	''' returns 0 rather than the row count. The steps have to happen in this order: Initialize
	''' resets the fields, including AV8strDepa, so the code must be stored after it, and the
	''' connection needs the transaction that Initialize may have picked up.
	''' </summary>
	Public Overridable Overloads Function Fill(ByVal dataSet As vwReportsEmployeeDataSet, ByVal strDepartmentCode As String) As Integer Implements IvwReportsEmployeeDataAdapter.Fill
		Initialize()
		' Passing Transaction lets the read take part in the caller's transaction when one is set.
		connDefault = dsDefault.GetReadWriteConnection(Transaction)
		Me.vwReportsEmployeeSet = dataSet
		SetFillParameters(strDepartmentCode)
		' executePrivate builds its LIKE pattern from AV8strDepa, not from fillDataParameters.
		AV8strDepa = strDepartmentCode
		orderString = GetOrderString(Me.Order, True)
		reverseOrderString = GetOrderString(Me.Order, False)
		Try
			' A startRow of 0 with maxRows of -1 selects the unpaged query, and the row loop never
			' reaches its limit: nCounter starts at 0 and only grows, so it never equals -1.
			executePrivate(0, -1)
			Return 0
		Finally
			' executePrivate already calls Cleanup after its loop. This Finally also calls it when
			' the query throws.
			Cleanup()
		End Try
	End Function

	''' <summary>
	''' Same as Fill, but passes startRow and maxRows through. For example, startRow 20 and maxRows
	''' 10 requests rows numbered 21 to 30 in the current order, and startRow 0 requests the first
	''' maxRows rows with TOP.
	''' </summary>
	Public Overridable Overloads Function FillPage(ByVal dataSet As vwReportsEmployeeDataSet, ByVal strDepartmentCode As String, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer Implements IvwReportsEmployeeDataAdapter.FillPage
		Initialize()
		connDefault = dsDefault.GetReadWriteConnection(Transaction)
		Me.vwReportsEmployeeSet = dataSet
		SetFillParameters(strDepartmentCode)
		AV8strDepa = strDepartmentCode
		orderString = GetOrderString(Me.Order, True)
		reverseOrderString = GetOrderString(Me.Order, False)
		Try
			executePrivate(startRow, maxRows)
			Return 0
		Finally
			Cleanup()
		End Try
	End Function

	' Get record count for the view
	Public Overridable Function GetRecordCount(ByVal strDepartmentCode As String) As Integer Implements IvwReportsEmployeeDataAdapter.GetRecordCount
		' Counts without calling Initialize, so it uses whatever Transaction is already set and
		' does not reset the row fields.
		Try
			SetFillParameters(strDepartmentCode)
			Return GetInternalRecordCount(strDepartmentCode)
		Finally
			Cleanup()
		End Try
	End Function

	''' <summary>
	''' Runs SELECT COUNT(*) over the same join, fixed conditions and department pattern that
	''' executePrivate uses. The Filter property and Order are not part of this query.
	''' </summary>
	Private Function GetInternalRecordCount(ByVal strDepartmentCode As String) As Integer
		connDefault = dsDefault.GetReadWriteConnection(Transaction)
		' Each row must belong to company 1 and be active, and its department code must contain
		' the parameter's text. The parameter is concatenated into the pattern inside SQL, not
		' into the command string.
		Dim sWhereString As String = " WHERE (T1.[CompanyID] = 1) AND (T1.[ContactIsActive] = 1) AND (T2.[DepartmentCode] like '%' + @strDepartmentCode + '%')"
		scmdbuf = "SELECT COUNT(*) FROM ([xContacts] T1 INNER JOIN [xDepartment] T2 ON T2.[DepartmentID] = T1.[DepartmentID])" & sWhereString & "  "
		cmxContactsSelect1 = connDefault.GetCommand(scmdbuf, False)
		' The parameter is added only when the command has none, so a command that already has it
		' does not get a second one.
		If (cmxContactsSelect1.IDbCommand.Parameters.Count = 0) Then
			cmxContactsSelect1.IDbCommand.Parameters.Add( _
					dsDefault.GetDbParameter("@strDepartmentCode", DbType.String, 50))
		End If
		' Trailing blanks are trimmed and the code is padded with % to 50 characters. For "HR "
		' the value becomes "HR" followed by 48 % signs, which inside '%' + @p + '%' still matches
		' any department code containing "HR".
		lV8strDepa = StringUtil.PadRight( _
				StringUtil.RTrim(strDepartmentCode), 50, "%")
		cmxContactsSelect1.SetParameter(0, lV8strDepa)

		' NoDataFound is added to the command's error mask with Or, so bits that are already set
		' stay set.
		cmxContactsSelect1.ErrorMask = cmxContactsSelect1.ErrorMask Or ErrorMask.NoDataFound
		xContactsSelect1 = cmxContactsSelect1.FetchData

		' A NULL count is reported as 0.
		If xContactsSelect1.IsDBNull(0) Then
			m_RecordCount = 0
		Else
			m_RecordCount = xContactsSelect1.GetInt32(0)
		End If

		xContactsSelect1.Close()
		Return m_RecordCount
	End Function

	''' <summary>
	''' IDataAdapter entry point. A typed dataset is filled directly. Any other DataSet is filled
	''' through a new typed set that is then merged into it. Both routes depend on a department code
	''' stored by an earlier call.
	''' </summary>
	Public Overridable Overloads Function Fill(ByVal dataSet As System.Data.DataSet) As Integer Implements System.Data.IDataAdapter.Fill, IvwReportsEmployeeDataAdapter.Fill
		' This call will succeed only if database is not readform mapped
		Me.vwReportsEmployeeSet = TryCast(dataSet, vwReportsEmployeeDataSet)
		' TryCast returns Nothing instead of throwing when dataSet is a plain DataSet, which
		' selects the merge route.
		If Not (Me.vwReportsEmployeeSet Is Nothing) Then
			Return Fill(Me.vwReportsEmployeeSet)
		Else
			Me.vwReportsEmployeeSet = New vwReportsEmployeeDataSet
			Fill(Me.vwReportsEmployeeSet)
			' Merge copies the xContacts table and its rows into the caller's dataset. The typed
			' set stays referenced by this adapter until the next fill.
			dataSet.Merge(Me.vwReportsEmployeeSet)
			Return 0
		End If
	End Function

	''' <summary>
	''' Paged counterpart of the untyped Fill, with the same two routes and the same dependence on a
	''' stored department code.
	''' </summary>
	Public Overridable Overloads Function FillPage(ByVal dataSet As System.Data.DataSet, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer
		' This call will succeed only if database is not "readform" mapped
		Me.vwReportsEmployeeSet = TryCast(dataSet, vwReportsEmployeeDataSet)
		If Not (Me.vwReportsEmployeeSet Is Nothing) Then
			Return FillPage(Me.vwReportsEmployeeSet, startRow, maxRows)
		Else
			Me.vwReportsEmployeeSet = New vwReportsEmployeeDataSet
			FillPage(Me.vwReportsEmployeeSet, startRow, maxRows)
			dataSet.Merge(Me.vwReportsEmployeeSet)
			Return 0
		End If
	End Function

	''' <summary>
	''' Reuses the department code saved in parameter 0. It throws ArgumentException when the
	''' parameter array has never been created. Value.ToString also requires that a code was
	''' actually stored, not just that the array exists.
	''' </summary>
	Public Overridable Overloads Function Fill(ByVal dataSet As vwReportsEmployeeDataSet) As Integer Implements IvwReportsEmployeeDataAdapter.Fill
		If Not (Me.fillDataParameters Is Nothing) Then
			Fill(dataSet, Me.fillDataParameters(0).Value.ToString)
			Return 0
		End If
		Throw New ArgumentException
	End Function

	''' <summary>
	''' Paged version of the overload above, with the same requirement that a department code was
	''' stored beforehand.
	''' </summary>
	Public Overridable Overloads Function FillPage(ByVal dataSet As vwReportsEmployeeDataSet, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer Implements IvwReportsEmployeeDataAdapter.FillPage
		If Not (Me.fillDataParameters Is Nothing) Then
			FillPage(dataSet, Me.fillDataParameters(0).Value.ToString, startRow, maxRows)
			Return 0
		End If
		Throw New ArgumentException
	End Function

	''' <summary>
	''' Holds the last value read by GetInternalRecordCount, which that method also returns.
	''' </summary>
	Dim m_RecordCount As Integer
	Dim m_CompanyID As Long
	Dim m_DepartmentID As Long
	Dim scmdbuf As String
	Dim m_WhereString As String
	Dim sWhereSep As String
	''' <summary>
	''' Each IsNull flag is set by the dsDefault.Db getter for its column and decides whether DBNull
	''' or the read value goes into the row.
	''' </summary>
	Dim m__ContactCodeIsNull As Boolean
	Dim m__ContactPositionIsNull As Boolean
	Dim m__ContactFirstNameIsNull As Boolean
	Dim m__ContactLastNameIsNull As Boolean
	Dim m__ContactInitialsIsNull As Boolean
	Dim m__ContactPhone1IsNull As Boolean
	Dim m__ContactPhone2IsNull As Boolean
	Dim m__ContactMobileIsNull As Boolean
	Dim m__ContactFaxIsNull As Boolean
	Dim m__ContactEmailIsNull As Boolean
	Dim m__ContactNoteIsNull As Boolean
	Dim m__ContactIsActiveIsNull As Boolean
	Dim m_ContactIsActive As Boolean
	Dim m__CompanyIDIsNull As Boolean
	Dim m__DepartmentIDIsNull As Boolean
	Dim m__DepartmentCodeIsNull As Boolean
	''' <summary>
	''' Department code as given to Fill or FillPage; Initialize clears it.
	''' </summary>
	Dim AV8strDepa As String
	Dim lV8strDepa As String
	Dim m_ContactCode As String
	Dim m_ContactPosition As String
	Dim m_ContactFirstName As String
	Dim m_ContactLastName As String
	Dim m_ContactInitials As String
	Dim m_ContactPhone1 As String
	Dim m_ContactPhone2 As String
	Dim m_ContactMobile As String
	Dim m_ContactFax As String
	Dim m_ContactEmail As String
	Dim m_ContactNote As String
	Dim m_DepartmentCode As String
	''' <summary>
	''' Data store for SQL Server 2005 created with each adapter instance. It takes its connection
	''' string from Configuration and knows the thread slot name where a shared transaction is kept.
	''' Cleanup disposes it after each fill and each count.
	''' </summary>
	Dim dsDefault As DataStore = New DataStore(New SqlServer2005Handler, "System.Data.SqlClient", Configuration.ConnectionString, DeklaritTransaction.TransactionSlotName)
	' declaration of ResourceManager instance
	Dim resourceManager As System.Resources.ResourceManager
	''' <summary>
	''' Set by Initialize to a manager for the "Tables" resources of the running assembly; no query
	''' here reads it.
	''' </summary>
	Dim resourceManagerTables As System.Resources.ResourceManager
	Dim connDefault As ReadWriteConnection
	''' <summary>
	''' Command and reader for the COUNT(*) query.
	''' </summary>
	Dim cmxContactsSelect1 As Deklarit.Data.ReadWriteCommand
	Dim xContactsSelect1 As System.Data.IDataReader
	''' <summary>
	''' Command and reader for the row query in executePrivate.
	''' </summary>
	Dim cmxContactsSelect2 As Deklarit.Data.ReadWriteCommand
	Dim xContactsSelect2 As System.Data.IDataReader
	''' <summary>
	''' Row being built in the loop; AddRowXcontacts adds this same reference to the table.
	''' </summary>
	Dim rowxContacts As vwReportsEmployeeDataSet.xContactsRow

	''' <summary>
	''' SQL column names indexed by the Attribute enum value. The positions must match the enum
	''' order, for example CompanyID = 12 maps to "TM1.[CompanyID]". The TM1 alias matches the one
	''' in executePrivate's queries.
	''' </summary>
	Private Shared attributeNames() As String = { _
			"TM1.[ContactCode]", _
			"TM1.[ContactPosition]", _
			"TM1.[ContactFirstName]", _
			"TM1.[ContactLastName]", _
			"TM1.[ContactInitials]", _
			"TM1.[ContactPhone1]", _
			"TM1.[ContactPhone2]", _
			"TM1.[ContactMobile]", _
			"TM1.[ContactFax]", _
			"TM1.[ContactEmail]", _
			"TM1.[ContactNote]", _
			"TM1.[ContactIsActive]", _
			"TM1.[CompanyID]"}


	''' <summary>
	''' Builds one of three SELECTs, binds the department pattern, and copies every fetched row into
	''' the xContacts table. maxRows below 0 means no limit. maxRows of 0 or more with startRow 0
	''' uses TOP. Any other start uses ROW_NUMBER numbering and a BETWEEN range.
	''' </summary>
	Public Sub executePrivate(ByVal startRow As Integer, ByVal maxRows As Integer)
		' filterString is placed between WHERE and the fixed conditions. The conditions themselves
		' match those of the count query, but here they use the TM1 alias.
		m_WhereString = " WHERE " & filterString & "  (TM1.[CompanyID] = 1) AND (TM1.[ContactIsActive] = 1) AND (T2.[DepartmentCode] like '%' + @strDepartmentCode + '%')"
		' The loop below stops after maxRows rows, so the row limit is enforced on both the
		' database and the client side.
		If maxRows >= 0 Then
			' startRow 0 needs no numbering. For maxRows 25 the query begins "SELECT TOP 25" and
			' keeps orderString at the end.
			If startRow = 0 Then
				'========
				scmdbuf = "SELECT TOP " & maxRows.ToString & "  TM1.[ContactID], TM1.[ContactCode], TM1.[ContactPosition], TM1.[ContactFirstName], TM1.[ContactLastName], TM1.[ContactInitials], TM1.[ContactPhone1], TM1.[ContactPhone2], TM1.[ContactMobile], TM1.[ContactFax], TM1.[ContactEmail], TM1.[ContactNote], TM1.[ContactIsActive], TM1.[CompanyID], TM1.[DepartmentID], T2.[DepartmentCode]  FROM ([xContacts] TM1 INNER JOIN [xDepartment] T2 ON T2.[DepartmentID] = TM1.[DepartmentID])" & m_WhereString & "" & orderString & ""

			Else
				'========
				If String.Compare(m_WhereString.TrimEnd(" "c), "".TrimEnd(" "c), False, System.Globalization.CultureInfo.CurrentCulture) = 0 Then
					sWhereSep = " WHERE "
				Else
					sWhereSep = " AND "
				End If
				' Numbers the rows in a subquery by orderString and keeps one range. For startRow
				' 40 and maxRows 20 the range is BETWEEN 41 AND 60. OVER requires the ORDER BY
				' that GetOrderString produces only when Order has at least one entry.
				scmdbuf = " SELECT * FROM ( SELECT  TM1.[ContactID], TM1.[ContactCode], TM1.[ContactPosition], TM1.[ContactFirstName], TM1.[ContactLastName], TM1.[ContactInitials], TM1.[ContactPhone1], TM1.[ContactPhone2], TM1.[ContactMobile], TM1.[ContactFax], TM1.[ContactEmail], TM1.[ContactNote], TM1.[ContactIsActive], TM1.[CompanyID], TM1.[DepartmentID], T2.[DepartmentCode], ROW_NUMBER() OVER  ( " & orderString & " ) AS DK_PAGENUM   FROM ([xContacts] TM1 INNER JOIN [xDepartment] T2 ON T2.[DepartmentID] = TM1.[DepartmentID]) " & m_WhereString & " ) AS DK_PAGE WHERE DK_PAGENUM BETWEEN " & (startRow + 1).ToString & " AND " & (startRow + maxRows).ToString
			End If
		Else
			'========
			scmdbuf = "SELECT TM1.[ContactID], TM1.[ContactCode], TM1.[ContactPosition], TM1.[ContactFirstName], TM1.[ContactLastName], TM1.[ContactInitials], TM1.[ContactPhone1], TM1.[ContactPhone2], TM1.[ContactMobile], TM1.[ContactFax], TM1.[ContactEmail], TM1.[ContactNote], TM1.[ContactIsActive], TM1.[CompanyID], TM1.[DepartmentID], T2.[DepartmentCode] FROM ([xContacts] TM1 INNER JOIN [xDepartment] T2 ON T2.[DepartmentID] = TM1.[DepartmentID])" & m_WhereString & "" & orderString & " "
		End If
		' The column list is fixed: 0 ContactID, 1 to 11 the text fields, 12 ContactIsActive, 13
		' CompanyID, 14 DepartmentID and 15 DepartmentCode. The reads below use these indexes.
		cmxContactsSelect2 = connDefault.GetCommand(scmdbuf, False)
		If (cmxContactsSelect2.IDbCommand.Parameters.Count = 0) Then
			cmxContactsSelect2.IDbCommand.Parameters.Add( _
				dsDefault.GetDbParameter("@strDepartmentCode", DbType.String, 50))
		End If
		' Same trimming and padding with % to 50 characters as in GetInternalRecordCount, here
		' applied to AV8strDepa.
		lV8strDepa = StringUtil.PadRight( _
			StringUtil.RTrim(AV8strDepa), 50, "%")
		cmxContactsSelect2.SetParameter(0, lV8strDepa)
		cmxContactsSelect2.ErrorMask = cmxContactsSelect2.ErrorMask Or ErrorMask.NoDataFound
		xContactsSelect2 = cmxContactsSelect2.FetchData
		' Counts rows copied so far. With maxRows of -1 it never equals the limit, so the loop
		' ends only when the reader is exhausted.
		Dim nCounter As Integer = 0
		' The columns are read before Read is called, so the loop relies on FetchData having
		' positioned the reader on the first row and set HasMoreRows.
		While (cmxContactsSelect2.HasMoreRows AndAlso nCounter <> maxRows)
			' Column 0, ContactID, is skipped because the xContacts table has no column for it.
			m_ContactCode = dsDefault.Db.GetString(xContactsSelect2, 1, m__ContactCodeIsNull)
			m_ContactPosition = dsDefault.Db.GetString(xContactsSelect2, 2, m__ContactPositionIsNull)
			m_ContactFirstName = dsDefault.Db.GetString(xContactsSelect2, 3, m__ContactFirstNameIsNull)
			m_ContactLastName = dsDefault.Db.GetString(xContactsSelect2, 4, m__ContactLastNameIsNull)
			m_ContactInitials = dsDefault.Db.GetString(xContactsSelect2, 5, m__ContactInitialsIsNull)
			m_ContactPhone1 = dsDefault.Db.GetString(xContactsSelect2, 6, m__ContactPhone1IsNull)
			m_ContactPhone2 = dsDefault.Db.GetString(xContactsSelect2, 7, m__ContactPhone2IsNull)
			m_ContactMobile = dsDefault.Db.GetString(xContactsSelect2, 8, m__ContactMobileIsNull)
			m_ContactFax = dsDefault.Db.GetString(xContactsSelect2, 9, m__ContactFaxIsNull)
			m_ContactEmail = dsDefault.Db.GetString(xContactsSelect2, 10, m__ContactEmailIsNull)
			m_ContactNote = dsDefault.Db.GetString(xContactsSelect2, 11, m__ContactNoteIsNull)
			m_ContactIsActive = dsDefault.Db.GetBoolean(xContactsSelect2, 12, m__ContactIsActiveIsNull)
			m_CompanyID = dsDefault.Db.GetInt64(xContactsSelect2, 13, m__CompanyIDIsNull)
			' DepartmentID and DepartmentCode are read into fields but not copied into the row,
			' since the table defines only 13 columns.
			m_DepartmentID = dsDefault.Db.GetInt64(xContactsSelect2, 14, m__DepartmentIDIsNull)
			m_DepartmentCode = dsDefault.Db.GetString(xContactsSelect2, 15, m__DepartmentCodeIsNull)
			m_DepartmentCode = dsDefault.Db.GetString(xContactsSelect2, 15, m__DepartmentCodeIsNull)
			' NewxContactsRow gives a detached row with the table's schema; it joins the table
			' only in AddRowXcontacts.
			rowxContacts = Me.vwReportsEmployeeSet.xContacts.NewxContactsRow
			' IIf evaluates both branches and returns Object. The null flag chooses between
			' DBNull.Value and the string read from the database.
			rowxContacts.Item("ContactCode") = IIf(m__ContactCodeIsNull, DBNull.Value, m_ContactCode)
			rowxContacts.Item("ContactPosition") = IIf(m__ContactPositionIsNull, DBNull.Value, m_ContactPosition)
			rowxContacts.Item("ContactFirstName") = IIf(m__ContactFirstNameIsNull, DBNull.Value, m_ContactFirstName)
			rowxContacts.Item("ContactLastName") = IIf(m__ContactLastNameIsNull, DBNull.Value, m_ContactLastName)
			rowxContacts.Item("ContactInitials") = IIf(m__ContactInitialsIsNull, DBNull.Value, m_ContactInitials)
			rowxContacts.Item("ContactPhone1") = IIf(m__ContactPhone1IsNull, DBNull.Value, m_ContactPhone1)
			rowxContacts.Item("ContactPhone2") = IIf(m__ContactPhone2IsNull, DBNull.Value, m_ContactPhone2)
			rowxContacts.Item("ContactMobile") = IIf(m__ContactMobileIsNull, DBNull.Value, m_ContactMobile)
			rowxContacts.Item("ContactFax") = IIf(m__ContactFaxIsNull, DBNull.Value, m_ContactFax)
			rowxContacts.Item("ContactEmail") = IIf(m__ContactEmailIsNull, DBNull.Value, m_ContactEmail)
			rowxContacts.Item("ContactNote") = IIf(m__ContactNoteIsNull, DBNull.Value, m_ContactNote)
			' The Boolean and Int64 values are boxed by IIf in the same way. Every column allows
			' DBNull, so either branch is accepted.
			rowxContacts.Item("ContactIsActive") = IIf(m__ContactIsActiveIsNull, DBNull.Value, m_ContactIsActive)
			rowxContacts.Item("CompanyID") = IIf(m__CompanyIDIsNull, DBNull.Value, m_CompanyID)
			' The row is added before the next Read, so rows appear in the table in query order.
			AddRowXcontacts()
			nCounter += 1
			' The result of Read decides whether the loop runs again.
			cmxContactsSelect2.HasMoreRows = xContactsSelect2.Read
		End While
		' The reader is closed before the data store is disposed.
		xContactsSelect2.Close()
		' Fill and FillPage call Cleanup again in their Finally blocks after this call.
		Cleanup()
	End Sub

	''' <summary>
	''' Disposes the DataStore shared by all methods of this adapter. Fill, FillPage, GetRecordCount
	''' and executePrivate each call it.
	''' </summary>
	Protected Sub Cleanup()
		dsDefault.Dispose()
	End Sub

#Region "AddRow methods"

	''' <summary>
	''' Adds the current row and accepts it, so the filled rows count as unchanged rather than as
	''' pending inserts.
	''' </summary>
	Private Sub AddRowXcontacts()
		Me.vwReportsEmployeeSet.xContacts.AddxContactsRow(Me.rowxContacts)
		' After AcceptChanges the row's state is Unchanged, so GetChanges on the dataset does not
		' return fetched data.
		Me.rowxContacts.AcceptChanges()
	End Sub

#End Region
	' Filter
	Public Property Filter() As String
		Get
			Return filterCondition
		End Get

		Set(ByVal Value As String)
			' The raw text is kept for the getter, and the processed form is stored for the query;
			' it is applied at the next Fill or FillPage.
			filterCondition = Value
			filterString = QueryHelper.AddFilterString(filterCondition)
		End Set
	End Property

	''' <summary>
	''' Sortable columns. Each value is an index into attributeNames, so members must stay in the
	''' same order as that array.
	''' </summary>
	Public Enum Attribute
		ContactCode
		ContactPosition
		ContactFirstName
		ContactLastName
		ContactInitials
		ContactPhone1
		ContactPhone2
		ContactMobile
		ContactFax
		ContactEmail
		ContactNote
		ContactIsActive
		CompanyID
	End Enum

	''' <summary>
	''' The default sort is CompanyID ascending.
	''' </summary>
	Private Sub Init_order_Xcontacts()
		Order = New ArrayList
		Order.Add(New OrderAttribute(Attribute.CompanyID, True))
	End Sub

	''' <summary>
	''' One ORDER BY entry: an Attribute, its direction, and the SQL column name resolved from
	''' attributeNames when the object is created.
	''' </summary>
	Public Class OrderAttribute
		Public OrderAttributeName As Attribute
		Public OrderAttributeAscending As Boolean
		Public OrderAttributeString As String

		Public Sub New(ByVal orderAttributeName As Attribute, ByVal orderAttributeAscending As Boolean)
			Me.OrderAttributeName = orderAttributeName
			Me.OrderAttributeAscending = orderAttributeAscending
			' The column string is fixed at construction, so changing OrderAttributeName
			' afterwards leaves OrderAttributeString unchanged.
			Me.OrderAttributeString = attributeNames(Me.OrderAttributeName)
		End Sub

		''' <summary>
		''' Overload that defaults the direction to ascending.
		''' </summary>
		Public Sub New(ByVal orderAttributeName As Attribute)
			Me.OrderAttributeName = orderAttributeName
			Me.OrderAttributeAscending = True
			Me.OrderAttributeString = attributeNames(Me.OrderAttributeName)
		End Sub
	End Class

	''' <summary>
	''' Returns the qualified SQL column for an Attribute value, for example "TM1.[ContactEmail]"
	''' for ContactEmail.
	''' </summary>
	Public Shared Function GetAttributeName(ByVal attribute As Attribute) As String
		Return attributeNames(attribute)
	End Function

	''' <summary>
	''' Resets the working fields before each Fill or FillPage so that values from an earlier run do
	''' not carry over. It also takes the shared transaction from the thread slot when none has been
	''' set.
	''' </summary>
	Private Sub Initialize()
		resourceManager = Deklarit.Utils.ResourceManager.Instance
		resourceManagerTables = New System.Resources.ResourceManager("Tables", System.Reflection.Assembly.GetExecutingAssembly)
		' Cleared here, so callers must assign AV8strDepa after Initialize, as Fill and FillPage
		' do.
		AV8strDepa = ""
		scmdbuf = ""
		m_WhereString = ""
		lV8strDepa = ""
		m_RecordCount = 0
		sWhereSep = ""
		m__ContactCodeIsNull = False
		m_ContactCode = ""
		m__ContactPositionIsNull = False
		m_ContactPosition = ""
		m__ContactFirstNameIsNull = False
		m_ContactFirstName = ""
		m__ContactLastNameIsNull = False
		m_ContactLastName = ""
		m__ContactInitialsIsNull = False
		m_ContactInitials = ""
		m__ContactPhone1IsNull = False
		m_ContactPhone1 = ""
		m__ContactPhone2IsNull = False
		m_ContactPhone2 = ""
		m__ContactMobileIsNull = False
		m_ContactMobile = ""
		m__ContactFaxIsNull = False
		m_ContactFax = ""
		m__ContactEmailIsNull = False
		m_ContactEmail = ""
		m__ContactNoteIsNull = False
		m_ContactNote = ""
		m__ContactIsActiveIsNull = False
		m_ContactIsActive = False
		m__CompanyIDIsNull = False
		m_CompanyID = 0
		m__DepartmentIDIsNull = False
		m_DepartmentID = 0
		m__DepartmentCodeIsNull = False
		m_DepartmentCode = ""
		' An explicitly set Transaction is kept. Otherwise the value from the thread's named data
		' slot is cast to IDbTransaction, and it may be Nothing.
		If Transaction Is Nothing Then
			Transaction = CType(System.Threading.Thread.GetData(System.Threading.Thread.GetNamedDataSlot(DeklaritTransaction.TransactionSlotName)), System.Data.IDbTransaction)
		End If
	End Sub
End Class


' dataset for view vwReportsEmployee
''<summary>
''Purpose: Employee list
''</summary>
<Serializable(), System.Diagnostics.DebuggerStepThrough()> _
Public Class vwReportsEmployeeDataSet
	Inherits DataSet

	''' <summary>
	''' Cached reference to the xContacts table; InitVars sets it after the tables exist or are
	''' rebuilt.
	''' </summary>
	Private m_xContactsTable As xContactsDataTable

	' Class for table xContacts

	' Table schema
	<Serializable()> _
	Public Class xContactsDataTable
		Inherits DataTable
		Implements System.Collections.IEnumerable

		''' <summary>
		''' Handler type for xContactsRowChanged; it receives the typed row and the action.
		''' </summary>
		Public Delegate Sub xContactsRowChangeEventHandler(ByVal sender As Object, ByVal e As xContactsRowChangeEvent)

		' Default constructor; necessary for serialization
		Public Sub New()

			' Set table name and namespace
			Me.TableName = "xContacts"
			' The namespace is assigned together with the table name when the table is created.
			Me.Namespace = "http://www.deklarit.com/xContacts.xsd"

			' Add the columns of the table

			'========
			Dim column As DataColumn
			' Thirteen columns follow, in the same order as the Attribute enum, and all of them
			' allow DBNull so that NULL database values can be stored.
			column = New DataColumn("ContactCode", GetType(String))
			column.AllowDBNull = True
			Me.Columns.Add(column)

			'========
			column = New DataColumn("ContactPosition", GetType(String))
			column.AllowDBNull = True
			Me.Columns.Add(column)

			'========
			column = New DataColumn("ContactFirstName", GetType(String))
			column.AllowDBNull = True
			Me.Columns.Add(column)

			'========
			column = New DataColumn("ContactLastName", GetType(String))
			column.AllowDBNull = True
			Me.Columns.Add(column)

			'========
			column = New DataColumn("ContactInitials", GetType(String))
			column.AllowDBNull = True
			Me.Columns.Add(column)

			'========
			column = New DataColumn("ContactPhone1", GetType(String))
			column.AllowDBNull = True
			Me.Columns.Add(column)

			'========
			column = New DataColumn("ContactPhone2", GetType(String))
			column.AllowDBNull = True
			Me.Columns.Add(column)

			'========
			column = New DataColumn("ContactMobile", GetType(String))
			column.AllowDBNull = True
			Me.Columns.Add(column)

			'========
			column = New DataColumn("ContactFax", GetType(String))
			column.AllowDBNull = True
			Me.Columns.Add(column)

			'========
			column = New DataColumn("ContactEmail", GetType(String))
			column.AllowDBNull = True
			Me.Columns.Add(column)

			'========
			column = New DataColumn("ContactNote", GetType(String))
			column.AllowDBNull = True
			Me.Columns.Add(column)

			'========
			column = New DataColumn("ContactIsActive", GetType(Boolean))
			column.AllowDBNull = True
			Me.Columns.Add(column)

			'========
			column = New DataColumn("CompanyID", GetType(Long))
			column.AllowDBNull = True
			Me.Columns.Add(column)


		End Sub

		''' <summary>
		''' The column accessors look the column up by name on every call, so renaming a column here
		''' also requires the matching change in executePrivate's Item assignments.
		''' </summary>
		Friend ReadOnly Property ContactCodeColumn() As DataColumn
			Get
				Return Me.Columns("ContactCode")
			End Get
		End Property

		Friend ReadOnly Property ContactPositionColumn() As DataColumn
			Get
				Return Me.Columns("ContactPosition")
			End Get
		End Property

		Friend ReadOnly Property ContactFirstNameColumn() As DataColumn
			Get
				Return Me.Columns("ContactFirstName")
			End Get
		End Property

		Friend ReadOnly Property ContactLastNameColumn() As DataColumn
			Get
				Return Me.Columns("ContactLastName")
			End Get
		End Property

		Friend ReadOnly Property ContactInitialsColumn() As DataColumn
			Get
				Return Me.Columns("ContactInitials")
			End Get
		End Property

		Friend ReadOnly Property ContactPhone1Column() As DataColumn
			Get
				Return Me.Columns("ContactPhone1")
			End Get
		End Property

		Friend ReadOnly Property ContactPhone2Column() As DataColumn
			Get
				Return Me.Columns("ContactPhone2")
			End Get
		End Property

		Friend ReadOnly Property ContactMobileColumn() As DataColumn
			Get
				Return Me.Columns("ContactMobile")
			End Get
		End Property

		Friend ReadOnly Property ContactFaxColumn() As DataColumn
			Get
				Return Me.Columns("ContactFax")
			End Get
		End Property

		Friend ReadOnly Property ContactEmailColumn() As DataColumn
			Get
				Return Me.Columns("ContactEmail")
			End Get
		End Property

		Friend ReadOnly Property ContactNoteColumn() As DataColumn
			Get
				Return Me.Columns("ContactNote")
			End Get
		End Property

		Friend ReadOnly Property ContactIsActiveColumn() As DataColumn
			Get
				Return Me.Columns("ContactIsActive")
			End Get
		End Property

		Friend ReadOnly Property CompanyIDColumn() As DataColumn
			Get
				Return Me.Columns("CompanyID")
			End Get
		End Property

		' Returns the row at the specified index
		Public ReadOnly Property xContactsRow(ByVal index As Integer) As xContactsRow
			Get
				' The cast succeeds because NewRowFromBuilder makes every row in this table an
				' xContactsRow.
				Return CType(Me.Rows(index), xContactsRow)
			End Get
		End Property

		''' <summary>
		''' Raised from OnRowChanged with the typed row after the base DataTable event has run.
		''' </summary>
		Public Event xContactsRowChanged As xContactsRowChangeEventHandler

		' Returns an enumerator that can iterate through the elements of 
		' the collection
		Function GetEnumerator() As IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
			' Enumerating the table enumerates its Rows collection, so For Each over the table
			' yields xContactsRow objects.
			Return Me.Rows.GetEnumerator
		End Function

		' Adds a row to the table
		Public Sub AddxContactsRow(ByVal row As xContactsRow)
			Me.Rows.Add(row)
		End Sub

		Protected Overrides Function GetRowType() As System.Type

			' Return the DataRow type
			Return GetType(xContactsRow)
		End Function

		''' <summary>
		''' NewRow goes through this builder hook, which is what makes the cast in NewxContactsRow
		''' valid.
		''' </summary>
		Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
			Return New xContactsRow(builder)
		End Function

		''' <summary>
		''' The base handler runs first. The typed event is raised only when the event arguments
		''' carry a row.
		''' </summary>
		Protected Overrides Sub OnRowChanged(ByVal e As System.Data.DataRowChangeEventArgs)
			MyBase.OnRowChanged(e)
			If Not (e.Row Is Nothing) Then
				RaiseEvent xContactsRowChanged( _
						Me, _
						New xContactsRowChangeEvent(CType(e.Row, xContactsRow), e.Action))
			End If
		End Sub

		''' <summary>
		''' The base Clone creates the copy through CreateInstance, so the cast to
		''' xContactsDataTable holds.
		''' </summary>
		Public Overrides Function Clone() As DataTable
			Dim cln As xContactsDataTable = CType(MyBase.Clone, xContactsDataTable)
			cln.InitVars()
			Return cln
		End Function

		Protected Overrides Function CreateInstance() As DataTable
			Return New xContactsDataTable
		End Function

		''' <summary>
		''' Has no body; Clone calls it on the copy.
		''' </summary>
		Friend Sub InitVars()
		End Sub

		''' <summary>
		''' Creates a detached row with this table's columns, typed through NewRowFromBuilder.
		''' </summary>
		Public Function NewxContactsRow() As xContactsRow
			Return CType(Me.NewRow, xContactsRow)
		End Function

	End Class

	''<summary>
	''Purpose: Employee list
	''</summary>
	<Serializable(), System.Diagnostics.DebuggerStepThrough()> _
	Public Class xContactsRow
		Inherits DataRow

		Private tablexContacts As xContactsDataTable

		''' <summary>
		''' DataTable.NewRow calls this through the builder. The owning table is cached so that the
		''' property accessors can reach its column objects.
		''' </summary>
		Friend Sub New(ByVal rb As DataRowBuilder)
			MyBase.New(rb)
			Me.tablexContacts = CType(Me.Table, xContactsDataTable)
		End Sub

		' Column ContactCode: 50 characters

		'===========
		Public Property ContactCode() As String
			Get
				Try
					' A DBNull value fails this cast with InvalidCastException, which is rethrown
					' as StrongTypingException. The other typed getters below follow the same
					' pattern.
					Return CType(Me(Me.tablexContacts.ContactCodeColumn), String)
				Catch e As InvalidCastException
					Throw New StrongTypingException("Cannot get value because it is DBNull", e)
				End Try
			End Get
			Set(ByVal Value As String)
				Me(Me.tablexContacts.ContactCodeColumn) = Value
			End Set
		End Property

		' Column ContactPosition: 50 characters

		'===========
		Public Property ContactPosition() As String
			Get
				Try
					Return CType(Me(Me.tablexContacts.ContactPositionColumn), String)
				Catch e As InvalidCastException
					Throw New StrongTypingException("Cannot get value because it is DBNull", e)
				End Try
			End Get
			Set(ByVal Value As String)
				Me(Me.tablexContacts.ContactPositionColumn) = Value
			End Set
		End Property

		' Column ContactFirstName: 50 characters

		'===========
		Public Property ContactFirstName() As String
			Get
				Try
					Return CType(Me(Me.tablexContacts.ContactFirstNameColumn), String)
				Catch e As InvalidCastException
					Throw New StrongTypingException("Cannot get value because it is DBNull", e)
				End Try
			End Get
			Set(ByVal Value As String)
				Me(Me.tablexContacts.ContactFirstNameColumn) = Value
			End Set
		End Property

		' Column ContactLastName: 50 characters

		'===========
		Public Property ContactLastName() As String
			Get
				Try
					Return CType(Me(Me.tablexContacts.ContactLastNameColumn), String)
				Catch e As InvalidCastException
					Throw New StrongTypingException("Cannot get value because it is DBNull", e)
				End Try
			End Get
			Set(ByVal Value As String)
				Me(Me.tablexContacts.ContactLastNameColumn) = Value
			End Set
		End Property

		' Column ContactInitials: 10 characters

		'===========
		Public Property ContactInitials() As String
			Get
				Try
					Return CType(Me(Me.tablexContacts.ContactInitialsColumn), String)
				Catch e As InvalidCastException
					Throw New StrongTypingException("Cannot get value because it is DBNull", e)
				End Try
			End Get
			Set(ByVal Value As String)
				Me(Me.tablexContacts.ContactInitialsColumn) = Value
			End Set
		End Property

		' Column ContactPhone1: 50 characters

		'===========
		Public Property ContactPhone1() As String
			Get
				Try
					Return CType(Me(Me.tablexContacts.ContactPhone1Column), String)
				Catch e As InvalidCastException
					Throw New StrongTypingException("Cannot get value because it is DBNull", e)
				End Try
			End Get
			Set(ByVal Value As String)
				Me(Me.tablexContacts.ContactPhone1Column) = Value
			End Set
		End Property

		' Column ContactPhone2: 50 characters

		'===========
		Public Property ContactPhone2() As String
			Get
				Try
					Return CType(Me(Me.tablexContacts.ContactPhone2Column), String)
				Catch e As InvalidCastException
					Throw New StrongTypingException("Cannot get value because it is DBNull", e)
				End Try
			End Get
			Set(ByVal Value As String)
				Me(Me.tablexContacts.ContactPhone2Column) = Value
			End Set
		End Property

		' Column ContactMobile: 50 characters

		'===========
		Public Property ContactMobile() As String
			Get
				Try
					Return CType(Me(Me.tablexContacts.ContactMobileColumn), String)
				Catch e As InvalidCastException
					Throw New StrongTypingException("Cannot get value because it is DBNull", e)
				End Try
			End Get
			Set(ByVal Value As String)
				Me(Me.tablexContacts.ContactMobileColumn) = Value
			End Set
		End Property

		' Column ContactFax: 50 characters

		'===========
		Public Property ContactFax() As String
			Get
				Try
					Return CType(Me(Me.tablexContacts.ContactFaxColumn), String)
				Catch e As InvalidCastException
					Throw New StrongTypingException("Cannot get value because it is DBNull", e)
				End Try
			End Get
			Set(ByVal Value As String)
				Me(Me.tablexContacts.ContactFaxColumn) = Value
			End Set
		End Property

		' Column ContactEmail: 200 characters

		'===========
		Public Property ContactEmail() As String
			Get
				Try
					Return CType(Me(Me.tablexContacts.ContactEmailColumn), String)
				Catch e As InvalidCastException
					Throw New StrongTypingException("Cannot get value because it is DBNull", e)
				End Try
			End Get
			Set(ByVal Value As String)
				Me(Me.tablexContacts.ContactEmailColumn) = Value
			End Set
		End Property

		' Column ContactNote: 500 characters

		'===========
		Public Property ContactNote() As String
			Get
				Try
					Return CType(Me(Me.tablexContacts.ContactNoteColumn), String)
				Catch e As InvalidCastException
					Throw New StrongTypingException("Cannot get value because it is DBNull", e)
				End Try
			End Get
			Set(ByVal Value As String)
				Me(Me.tablexContacts.ContactNoteColumn) = Value
			End Set
		End Property

		' Column ContactIsActive: Boolean

		'===========
		Public Property ContactIsActive() As Boolean
			Get
				Try
					Return CType(Me(Me.tablexContacts.ContactIsActiveColumn), Boolean)
				Catch e As InvalidCastException
					Throw New StrongTypingException("Cannot get value because it is DBNull", e)
				End Try
			End Get
			Set(ByVal Value As Boolean)
				Me(Me.tablexContacts.ContactIsActiveColumn) = Value
			End Set
		End Property

		' Column CompanyID: Int64

		'===========
		Public Property CompanyID() As Long
			Get
				Try
					Return CType(Me(Me.tablexContacts.CompanyIDColumn), Long)
				Catch e As InvalidCastException
					Throw New StrongTypingException("Cannot get value because it is DBNull", e)
				End Try
			End Get
			Set(ByVal Value As Long)
				Me(Me.tablexContacts.CompanyIDColumn) = Value
			End Set
		End Property

	End Class

	''' <summary>
	''' Event data for xContactsRowChanged: the typed row and the DataRowAction that was applied to
	''' it.
	''' </summary>
	<Serializable()> _
	Public Class xContactsRowChangeEvent
		Inherits EventArgs

		Private eventRow As xContactsRow
		Private eventAction As DataRowAction

		Public Sub New(ByVal row As xContactsRow, ByVal action As DataRowAction)
			eventRow = row
			eventAction = action
		End Sub

		Public ReadOnly Property Row() As xContactsRow
			Get
				Return eventRow
			End Get
		End Property

		Public ReadOnly Property Action() As DataRowAction
			Get
				Return eventAction
			End Get
		End Property

	End Class

	''' <summary>
	''' Creates the xContacts table and binds the typed reference to it.
	''' </summary>
	Public Sub New()
		MyBase.New()
		Me.InitClass()
	End Sub

	''' <summary>
	''' Deserialization constructor. InitClass first creates the typed table. The schema saved under
	''' "XmlSchema" is then merged in with MissingSchemaAction.Add, the serialized data is loaded,
	''' and InitVars binds the field to the resulting xContacts table again.
	''' </summary>
	Protected Sub New(ByVal info As Runtime.Serialization.SerializationInfo, ByVal context As Runtime.Serialization.StreamingContext)
		MyBase.New()
		Me.InitClass()
		' Read Xml schema first
		Dim strSchema As String = CType(info.GetValue("XmlSchema", GetType(String)), String)
		' When no schema string was stored, only the table made by InitClass and the serialized
		' data are used.
		If Not (strSchema Is Nothing) Then
			Dim dsSchema As DataSet = New DataSet
			dsSchema.ReadXmlSchema(New System.IO.StringReader(strSchema))
			' With MissingSchemaAction.Add, tables and columns present in the saved schema but not
			' in this dataset are added.
			Me.Merge(dsSchema, False, System.Data.MissingSchemaAction.Add)
		End If
		Me.GetSerializationData(info, context)
		Me.InitVars()
	End Sub

	''' <summary>
	''' Shadows the base member and adds the only table this dataset holds.
	''' </summary>
	Private Shadows Sub SetTables()
		Me.Tables.Add(New xContactsDataTable)
	End Sub

	''' <summary>
	''' Tables must exist before InitVars looks up xContacts by name.
	''' </summary>
	Protected Sub InitClass()
		'Core Table(s)
		Me.SetTables()

		Me.InitVars()
	End Sub

	''' <summary>
	''' Looks the table up by name, so after a merge or deserialization the field points at the
	''' table this dataset currently holds.
	''' </summary>
	Friend Sub InitVars()
		m_xContactsTable = CType(Me.Tables("xContacts"), xContactsDataTable)
	End Sub

	''' <summary>
	''' Typed access to the table that Fill and FillPage write their rows into.
	''' </summary>
	Public ReadOnly Property xContacts() As xContactsDataTable
		Get
			Return Me.m_xContactsTable
		End Get
	End Property

End Class
