' Reads rows of the eaTransactionTypes table whose TransactionTypeDescription contains a given
' search text, through two classes. vwTransactionTypesDataAdapter copies the rows into a typed
' vwTransactionTypesDataSet, either all of them or one page. Each Fill or FillPage call runs
' Initialize, gets a connection from the DataStore, stores the search text, rebuilds the ORDER BY
' text from Order, runs executePrivate and then disposes the DataStore in Cleanup.
' vwTransactionTypesDataReader instead returns an open IDataReader from Open and keeps its
' DataStore and connection until Dispose or Close. Both classes use the Transaction property, or
' the thread data slot named by DeklaritTransaction.TransactionSlotName when no transaction is
' set.
Imports System.Threading

Public Class vwTransactionTypesDataAdapter
        Implements IDataAdapter, IvwTransactionTypesDataAdapter

		''' <summary>
		''' Typed data set that executePrivate adds rows to; each Fill and FillPage overload assigns
		''' it before any query runs.
		''' </summary>
		Private vwTransactionTypesSet As vwTransactionTypesDataSet
        ''' <summary>
        ''' Passed to GetReadWriteConnection; when it is Nothing, Initialize loads it from the
        ''' thread data slot.
        ''' </summary>
        Private daCurrentTransaction As System.Data.IDbTransaction
        Private filterCondition As String
        Private filterString As String
        Private filterStringCond As String
        Private orderString As String
        Private reverseOrderString As String
        Private orderArray As ArrayList
        ''' <summary>
        ''' One-element array holding the last search text; the Fill and FillPage overloads without
        ''' a text argument read it back and throw ArgumentException while it is still Nothing.
        ''' </summary>
        Private fillDataParameters() As System.Data.Common.DbParameter
        Private roweaTransactionTypes As vwTransactionTypesDataSet.eaTransactionTypesRow
        ''' <summary>
        ''' Row count from GetInternalRecordCount; m_TopRowCount is how many rows are left for the
        ''' requested page.
        ''' </summary>
        Private m_RecordCount As Integer
        Private m_TopRowCount As Integer

        ''' <summary>
        ''' Column values and null flags of the current row, filled by the dsDefault.Db getters on
        ''' each loop pass in executePrivate.
        ''' </summary>
        Private m_TransactionTypeID As Long

    Private scmdbuf As String
    Private m_WhereString As String
    Private sWhereSep As String
    Private m__TransactionTypeIDIsNull As Boolean
    Private m__TransactionTypeDescriptionIsNull As Boolean
    Private m__TransactionTypeNoIsNull As Boolean
    Private AV8strType As String
    Private lV8strType As String

    Private m_TransactionTypeDescription As String
    Private m_TransactionTypeNo As String

	Private dsDefault As Deklarit.Data.DataStore

    Private resourceManager As System.Resources.ResourceManager
    Private resourceManagerTables As System.Resources.ResourceManager

    Private connDefault As Deklarit.Data.ReadWriteConnection
    Private cmeaTransactionTypesSelect1 As Deklarit.Data.ReadWriteCommand
    Private eaTransactionTypesSelect1 As IDataReader
    Private cmeaTransactionTypesSelect2 As Deklarit.Data.ReadWriteCommand
    Private eaTransactionTypesSelect2 As IDataReader

    Public Sub New()
		dsDefault = New Deklarit.Data.DataStore( _
        New Deklarit.Data.SqlServer2005Handler,  "System.Data.SqlClient", Configuration.ConnectionString, DeklaritTransaction.TransactionSlotName)

        ' Order starts empty, so both order strings are "" until a caller sets Order; Fill and
        ' FillPage recompute them, so changes to Order made later still take effect.
        Init_order_Eatransactiontypes()
        Me.orderString = GetOrderString(Me.Order, True)
        Me.reverseOrderString = GetOrderString(Me.Order, False)
    End Sub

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
            Return orderArray
        End Get
        Set(ByVal Value As ArrayList)
            orderArray = Value
        End Set
    End Property

    ''' <summary>
    ''' Builds an ORDER BY clause from OrderAttribute items. A column gets DESC when its direction
    ''' differs from AscendingOrder. Example: [TransactionTypeNo ascending, TransactionTypeID
    ''' descending] with True gives " ORDER BY  TM1.[TransactionTypeNo],  TM1.[TransactionTypeID]
    ''' DESC". With False, the DESC moves to the first column. An empty list gives "", and any item
    ''' that is not an OrderAttribute of this class fails the For Each cast.
    ''' </summary>
    Public Shared Function GetOrderString(ByVal ListOrder As ArrayList, ByVal AscendingOrder As Boolean) As String

        Dim str As String = ""
        Dim str_sep As String = ""

        If (ListOrder.Count > 0) Then
            str_sep = " ORDER BY "
        End If
        For Each attr As OrderAttribute In ListOrder
            If attr.OrderAttributeAscending = AscendingOrder Then
                str = str & str_sep & " " & attr.OrderAttributeString
            Else
                str = str & str_sep & " " & attr.OrderAttributeString & " DESC"
            End If
            str_sep = ", "
        Next

        Return str

    End Function

    ''' <summary>
    ''' Both getters return fixed values, and the setters discard what they are given.
    ''' </summary>
    Property MissingMappingAction() As MissingMappingAction Implements IDataAdapter.MissingMappingAction
        Get
            Return System.Data.MissingMappingAction.Passthrough
        End Get
        Set(ByVal Value As MissingMappingAction)
        End Set
    End Property

    Property MissingSchemaAction() As MissingSchemaAction Implements IDataAdapter.MissingSchemaAction
        Get
            Return System.Data.MissingSchemaAction.Ignore
        End Get
        Set(ByVal Value As MissingSchemaAction)
        End Set
    End Property

    ReadOnly Property TableMappings() As ITableMappingCollection Implements IDataAdapter.TableMappings
        Get
            ' A new empty collection is returned on each read, so mappings added to it are not
            ' kept.
            Return New System.Data.Common.DataTableMappingCollection
        End Get
    End Property

    ''' <summary>
    ''' Returns the data set's existing tables as an array without querying the database; schemaType
    ''' is not used. A data set with no tables yields a zero-length array.
    ''' </summary>
    Public Overridable Function FillSchema(ByVal dataSet As DataSet, ByVal schemaType As SchemaType) As DataTable() Implements IDataAdapter.FillSchema
        Dim tables As DataTable() = New DataTable(dataSet.Tables.Count - 1) {}
        dataSet.Tables.CopyTo(tables, 0)
        Return tables
    End Function

    ''' <summary>
    ''' Writing back is not supported: every call throws InvalidOperationException.
    ''' </summary>
    Public Overridable Function Update(ByVal dataSet As DataSet) As Integer Implements IDataAdapter.Update
        Throw New InvalidOperationException
	End Function

    ''' <summary>
    ''' Creates the single SqlClient String parameter on first call and returns the same array
    ''' afterwards, so a caller can set its Value before using a Fill overload that takes no text.
    ''' </summary>
    Public Overridable Function GetFillParameters() As IDataParameter() Implements IDataAdapter.GetFillParameters
        If (fillDataParameters Is Nothing) Then
            Dim dbProviderFactory As System.Data.Common.DbProviderFactory = System.Data.Common.DbProviderFactories.GetFactory("System.Data.SqlClient")
            Dim param As System.Data.Common.DbParameter = dbProviderFactory.CreateParameter
            param.ParameterName = "strTypeDescription"
			param.DbType = DbType.String
			fillDataParameters = New System.Data.Common.DbParameter() {param}
        End If

        Return fillDataParameters
    End Function

    Private Sub SetFillParameters(ByVal strTypeDescription As String)
        ' The parameter array is created on first use, and every call stores the text in
        ' fillDataParameters(0).Value.
        If (fillDataParameters Is Nothing) Then
            GetFillParameters()
        End If
        fillDataParameters(0).Value = strTypeDescription
	End Sub

	''' <summary>
	''' The steps run in a fixed order. Initialize clears state and picks the transaction, and then
	''' the connection is taken for that transaction. The text is stored for later parameterless
	''' calls, and finally the query runs. The result is always 0; the rows end up in dataSet.
	''' </summary>
	Public Overridable Function Fill(ByVal dataSet As vwTransactionTypesDataSet, ByVal strTypeDescription As String) As Integer Implements IvwTransactionTypesDataAdapter.Fill
        Initialize()
		connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)
        vwTransactionTypesSet = dataSet
        SetFillParameters(strTypeDescription)

        ' Must follow Initialize, which resets AV8strType to "".
        AV8strType = strTypeDescription
		Me.orderString = GetOrderString(Me.Order, True)
		Me.reverseOrderString = GetOrderString(Me.Order, False)

        Try
            ' maxRows -1 selects the unpaged query branch in executePrivate.
            executePrivate(0, -1)
        Finally
            Cleanup()
        End Try

		Return 0
	End Function


    ''' <summary>
    ''' Same sequence as Fill, but executePrivate skips startRow rows and adds at most maxRows rows.
    ''' </summary>
    Public Overridable Function FillPage(ByVal dataSet As vwTransactionTypesDataSet, ByVal strTypeDescription As String, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer Implements IvwTransactionTypesDataAdapter.FillPage
        Initialize()
		connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)
        vwTransactionTypesSet = dataSet
        SetFillParameters(strTypeDescription)

        AV8strType = strTypeDescription
		Me.orderString = GetOrderString(Me.Order, True)
		Me.reverseOrderString = GetOrderString(Me.Order, False)

        Try
            executePrivate(startRow, maxRows)
        Finally
            Cleanup()
        End Try

		Return 0
	End Function

    ''' <summary>
    ''' Unlike Fill, this skips Initialize, so the count uses whatever Transaction currently holds
    ''' without looking in the thread slot.
    ''' </summary>
    Public Overridable Function GetRecordCount(ByVal strTypeDescription As String) As Integer Implements IvwTransactionTypesDataAdapter.GetRecordCount
        Try
            SetFillParameters(strTypeDescription)
            GetRecordCount = GetInternalRecordCount(strTypeDescription)
        Finally
            Cleanup()
        End Try
	End Function

    ''' <summary>
    ''' Counts the matching rows with its own COUNT(*) query, using the same padded LIKE parameter
    ''' as the row query.
    ''' </summary>
    Private Function GetInternalRecordCount(ByVal strTypeDescription As String) As Integer

		connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)

		Dim sWhere As String = " WHERE [TransactionTypeDescription] like '%' + @strTypeDescription + '%'"
		scmdbuf = "" & "SELECT COUNT(*) FROM [eaTransactionTypes]" & sWhere & "  "

		cmeaTransactionTypesSelect1 = connDefault.GetCommand(scmdbuf, False)
		' The 50-character @strTypeDescription parameter is added only when the command has none,
		' so a command that already carries it does not get a second one.
		If cmeaTransactionTypesSelect1.IDbCommand.Parameters.Count = 0 Then Call cmeaTransactionTypesSelect1.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@strTypeDescription", DbType.[String], 50))

		' The text is right-trimmed and then padded with '%' to 50 characters. Example: "abc  "
		' becomes "abc" followed by 47 '%'. Inside '%' + @p + '%' this still matches any
		' description containing "abc". An empty text becomes all '%' and matches every non-null
		' description.
		lV8strType = Deklarit.Utils.StringUtil.PadRight(Deklarit.Utils.StringUtil.RTrim(strTypeDescription), 50, "%")
		cmeaTransactionTypesSelect1.SetParameter(0, lV8strType)
		cmeaTransactionTypesSelect1.ErrorMask = cmeaTransactionTypesSelect1.ErrorMask Or Deklarit.Data.ErrorMask.NoData

		eaTransactionTypesSelect1 = cmeaTransactionTypesSelect1.FetchData()
		' A null count is treated as 0.
		If eaTransactionTypesSelect1.IsDBNull(0) Then
			m_RecordCount = 0
		Else
			m_RecordCount = eaTransactionTypesSelect1.GetInt32(0)
		End If
		eaTransactionTypesSelect1.Close()

		Return Me.m_RecordCount
	End Function


    ''' <summary>
    ''' A typed data set is filled directly. Any other DataSet is filled through a new typed set and
    ''' then merged in, so its Fill still needs the stored search text.
    ''' </summary>
    Public Overridable Function Fill(ByVal dataSet As System.Data.DataSet) As Integer Implements System.Data.IDataAdapter.Fill, IvwTransactionTypesDataAdapter.Fill
        vwTransactionTypesSet = TryCast(dataSet, vwTransactionTypesDataSet)
        If (Not vwTransactionTypesSet Is Nothing) Then
            Return Fill(vwTransactionTypesSet)
        Else
            vwTransactionTypesSet = New vwTransactionTypesDataSet
            Fill(vwTransactionTypesSet)
            dataSet.Merge(vwTransactionTypesSet)
            Return 0
        End If
    End Function
    Public Overridable Function FillPage(ByVal dataSet As DataSet, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer
        vwTransactionTypesSet = TryCast(dataSet, vwTransactionTypesDataSet)
        If (Not vwTransactionTypesSet Is Nothing) Then
            Return FillPage(vwTransactionTypesSet, startRow, maxRows)
        Else
            vwTransactionTypesSet = New vwTransactionTypesDataSet
            FillPage(vwTransactionTypesSet, startRow, maxRows)
            dataSet.Merge(vwTransactionTypesSet)
            Return 0
        End If
	End Function

    ''' <summary>
    ''' Reuses the search text kept in fillDataParameters from an earlier call or set on the array
    ''' from GetFillParameters.
    ''' </summary>
    Public Overridable Function Fill(ByVal dataSet As vwTransactionTypesDataSet) As Integer
        If fillDataParameters Is Nothing Then
            Throw New ArgumentException
        Else
            Fill(dataSet, fillDataParameters(0).Value.ToString)
        End If
		Return 0
	End Function

	Public Overridable Function FillPage(ByVal dataSet As vwTransactionTypesDataSet, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer
		If fillDataParameters Is Nothing Then
			Throw New ArgumentException
		Else
			FillPage(dataSet, fillDataParameters(0).Value.ToString, startRow, maxRows)
		End If
		Return 0
	End Function

    ''' <summary>
    ''' Chooses between three query shapes. maxRows below 0 reads all matching rows. maxRows of 0 or
    ''' more with startRow 0 uses SELECT TOP maxRows. Any other startRow builds a page with nested
    ''' TOP subqueries under the same order.
    ''' </summary>
    Public Sub executePrivate(ByVal startRow As Integer, ByVal maxRows As Integer)

        m_WhereString = " WHERE " + filterString + "  TM1.[TransactionTypeDescription] like '%' + @strTypeDescription + '%'"

        If maxRows >= 0 Then

			If startRow = 0 Then

                Me.scmdbuf = "" & "SELECT TOP " & maxRows.ToString() & "  TM1.[TransactionTypeID], TM1.[TransactionTypeDescription], TM1.[TransactionTypeNo] FROM [eaTransactionTypes] TM1" & m_WhereString & "" + orderString + ""
			Else

                ' m_WhereString was just set to a non-empty WHERE clause, so this comparison
                ' yields " AND ".
                If m_WhereString.TrimEnd(" "c) = "".TrimEnd(" "c) Then
					sWhereSep = " WHERE "
				Else
					sWhereSep = " AND "
				End If

                ' Reruns the count, which also reassigns connDefault, scmdbuf's count text and
                ' lV8strType before the page query is built.
                Dim recordCount As Integer = GetInternalRecordCount(AV8strType)

				' Example: startRow 20 and maxRows 10 give 10 when 30 rows match. They give 5 when
				' 25 rows match (25 - 20). They give 0 when only 15 match, because the page starts
				' past the end.
				m_TopRowCount = IIf(recordCount >= startRow + maxRows, maxRows, IIf(recordCount >= startRow, recordCount - startRow, 0))

				' No rows remain for this page, so nothing is queried or added.
				If m_TopRowCount = 0 Then Exit Sub

                ' Selects rows whose ID is in the first maxRows matching IDs that are not among
                ' the first startRow matching IDs, using the same order. Example: startRow 20 and
                ' maxRows 10 return rows 21 to 30.
                Me.scmdbuf = "" & "SELECT TM1.[TransactionTypeID], TM1.[TransactionTypeDescription], TM1.[TransactionTypeNo] FROM [eaTransactionTypes] TM1" & " WHERE TM1.[TransactionTypeID] IN ( SELECT TOP " & maxRows.ToString() & " TM1.[TransactionTypeID]  FROM [eaTransactionTypes] TM1" & m_WhereString & "" + sWhereSep + "TM1.[TransactionTypeID] NOT IN ( SELECT TOP " & startRow.ToString() & " TM1.[TransactionTypeID]  FROM [eaTransactionTypes] TM1" & m_WhereString & "" + orderString + ")" + orderString + ")" + orderString + ""
			End If
		Else

            Me.scmdbuf = "" & "SELECT TM1.[TransactionTypeID], TM1.[TransactionTypeDescription], TM1.[TransactionTypeNo] FROM [eaTransactionTypes] TM1" & m_WhereString & "" & orderString & " "
		End If

        cmeaTransactionTypesSelect2 = connDefault.GetCommand(scmdbuf, False)
        If cmeaTransactionTypesSelect2.IDbCommand.Parameters.Count = 0 Then Call cmeaTransactionTypesSelect2.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@strTypeDescription", DbType.[String], 50))

		lV8strType = Deklarit.Utils.StringUtil.PadRight(Deklarit.Utils.StringUtil.RTrim(AV8strType), 50, "%")
		cmeaTransactionTypesSelect2.SetParameter(0, lV8strType)
        cmeaTransactionTypesSelect2.ErrorMask = cmeaTransactionTypesSelect2.ErrorMask Or Deklarit.Data.ErrorMask.NoData

		eaTransactionTypesSelect2 = cmeaTransactionTypesSelect2.FetchData()
		Dim records As Integer = 0
        ' HasMoreRows is updated from Read after each row. The loop stops once maxRows rows are
        ' added, and with maxRows -1 the count never matches, so all rows are read.
        Do While cmeaTransactionTypesSelect2.HasMoreRows AndAlso records <> maxRows
            m_TransactionTypeID = dsDefault.Db.GetInt64(eaTransactionTypesSelect2, 0, m__TransactionTypeIDIsNull)

            m_TransactionTypeDescription = dsDefault.Db.GetString(eaTransactionTypesSelect2, 1, m__TransactionTypeDescriptionIsNull)

            m_TransactionTypeNo = dsDefault.Db.GetString(eaTransactionTypesSelect2, 2, m__TransactionTypeNoIsNull)

            roweaTransactionTypes = vwTransactionTypesSet.eaTransactionTypes.NeweaTransactionTypesRow

		    ' The null flags set by the Db getters turn into DBNull in the row instead of the 0 or
		    ' "" defaults.
		    roweaTransactionTypes.Item("TransactionTypeID") = IIf(m__TransactionTypeIDIsNull, Convert.DBNull, m_TransactionTypeID)
            roweaTransactionTypes.Item("TransactionTypeDescription") = IIf(m__TransactionTypeDescriptionIsNull, Convert.DBNull, m_TransactionTypeDescription)
            roweaTransactionTypes.Item("TransactionTypeNo") = IIf(m__TransactionTypeNoIsNull, Convert.DBNull, m_TransactionTypeNo)

            AddRowEatransactiontypes()
			records = records + 1

			cmeaTransactionTypesSelect2.HasMoreRows = eaTransactionTypesSelect2.Read()
		Loop
		eaTransactionTypesSelect2.Close()
        ' The DataStore is disposed here as well as in the caller's Finally block.
        Cleanup()
    End Sub

    Protected Sub Cleanup()
        dsDefault.Dispose()
    End Sub

	Private Sub AddRowEatransactiontypes()

		vwTransactionTypesSet.eaTransactionTypes.AddeaTransactionTypesRow(roweaTransactionTypes)
		' Accepting the row right after adding it leaves it Unchanged, so the data set shows no
		' pending inserts.
		roweaTransactionTypes.AcceptChanges()
	End Sub

    ''' <summary>
    ''' The derived text is inserted verbatim between WHERE and the description condition of the
    ''' next row query.
    ''' </summary>
    Public Property Filter() As String
        Get
            Return filterCondition
        End Get
        Set(ByVal Value As String)
            filterCondition = Value
            filterString = Deklarit.Data.QueryHelper.AddFilterString(filterCondition)
        End Set
    End Property

    Private Sub Init_order_Eatransactiontypes()
        Order = New ArrayList
    End Sub

    Public Enum Attribute
        TransactionTypeID
        TransactionTypeDescription
        TransactionTypeNo
    End Enum

    ''' <summary>
    ''' Indexed by the Attribute value, so this list must stay in the same order as the enum
    ''' members.
    ''' </summary>
    Private Shared attributeNames As String() = New String() { _
    "TM1.[TransactionTypeID]", _
    "TM1.[TransactionTypeDescription]", _
    "TM1.[TransactionTypeNo]"}

    Public Shared Function GetAttributeName(ByVal attributeValue As Attribute) As String
        ' A value outside the enum range throws IndexOutOfRangeException.
        Return attributeNames(attributeValue)

    End Function

    ''' <summary>
    ''' One sort column for Order: the enum value, its direction and the qualified column text used
    ''' by GetOrderString. The one-argument constructor sorts ascending.
    ''' </summary>
    Public Class OrderAttribute
        Public OrderAttributeName As vwTransactionTypesDataAdapter.Attribute
        Public OrderAttributeAscending As Boolean
        Public OrderAttributeString As String

        Public Sub New(ByVal attributeName As Attribute, ByVal ascending As Boolean)

            Me.OrderAttributeName = attributeName
            Me.OrderAttributeAscending = ascending
            Me.OrderAttributeString = attributeNames(Me.OrderAttributeName)

        End Sub
        Public Sub New(ByVal attributeName As Attribute)

            Me.OrderAttributeName = attributeName
            Me.OrderAttributeAscending = True
            Me.OrderAttributeString = attributeNames(Me.OrderAttributeName)

        End Sub
    End Class
    ''' <summary>
    ''' Resets the per-call state. The thread-slot transaction is read only when Transaction is
    ''' Nothing, so once a transaction is set it is kept for later calls.
    ''' </summary>
    Private Sub Initialize()
        resourceManager = Deklarit.Utils.ResourceManager.Instance
		resourceManagerTables = New System.Resources.ResourceManager("Tables", System.Reflection.Assembly.GetExecutingAssembly)

        AV8strType = ""
		scmdbuf = ""
        m_WhereString = ""
        lV8strType = ""
        m_RecordCount = 0
        sWhereSep = ""
        m_TopRowCount = 0


        m__TransactionTypeIDIsNull = False
        m_TransactionTypeID = 0

        m__TransactionTypeDescriptionIsNull = False
        m_TransactionTypeDescription = ""

        m__TransactionTypeNoIsNull = False
        m_TransactionTypeNo = ""

        If Transaction Is Nothing Then Transaction = CType(Thread.GetData(Thread.GetNamedDataSlot(DeklaritTransaction.TransactionSlotName)), System.Data.IDbTransaction)
    End Sub

End Class

''' <summary>
''' Streams the same description search as an open IDataReader. Open builds a fresh DataStore and
''' connection each time, and Dispose or Close releases them.
''' </summary>
Public Class vwTransactionTypesDataReader
    Implements IDisposable

    Private daCurrentTransaction As System.Data.IDbTransaction
    Private filterCondition As String
    Private filterString As String
    Private filterStringCond As String
    Private orderString As String
    Private reverseOrderString As String
		Private orderArray As ArrayList
		Private scmdbuf As String
		Private m_WhereString As String
		''' <summary>
		''' m_Disposed makes Dispose act once per Open; init_reader clears it again.
		''' m_SlotTransaction marks that the transaction came from the thread slot.
		''' </summary>
		Private m_Disposed As Boolean
		Private m_Closed As Boolean
		Private m_SlotTransaction As Boolean

		Private lV8strType As String

		Private dsDefault As Deklarit.Data.DataStore

		Private connDefault As Deklarit.Data.ReadWriteConnection
		Private cmeaTransactionTypesSelect3 As Deklarit.Data.ReadWriteCommand
		Private eaTransactionTypesSelect3 As IDataReader

    ''' <summary>
    ''' No DataStore is created here; init_reader creates one on each Open.
    ''' </summary>
    Public Sub New()
        Init_order_Eatransactiontypes()
		Me.orderString = GetOrderString(Me.Order, True)
        Me.reverseOrderString = GetOrderString(Me.Order, False)
    End Sub

    Private Sub init_reader()
        ' Releases what an earlier Open left open.
        If Not dsDefault Is Nothing Then Dispose()
        Initialize()
        Me.orderString = GetOrderString(Me.Order, True)
        Me.reverseOrderString = GetOrderString(Me.Order, False)

        ' Each Open gets its own DataStore, which Dispose later releases through Cleanup.
        dsDefault = New Deklarit.Data.DataStore(New Deklarit.Data.SqlServer2005Handler, "System.Data.SqlClient", Configuration.ConnectionString, DeklaritTransaction.TransactionSlotName)
        m_Disposed = False
        m_Closed = True

    End Sub

    Public Property Transaction() As IDbTransaction
        Get
            Return daCurrentTransaction
        End Get
        Set(ByVal Value As IDbTransaction)
            daCurrentTransaction = Value
            ' An explicitly set transaction clears the slot flag, so Initialize does not replace
            ' it with the thread-slot value.
            m_SlotTransaction = False
        End Set
    End Property

	''' <summary>
	''' The returned reader depends on this object's connection and DataStore. The caller must Close
	''' or Dispose this object, not just the returned reader, to release them.
	''' </summary>
	Public Function Open(ByVal strTypeDescription As String) As IDataReader

		Me.init_reader()
		m_Closed = False

		connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)

        ' Same WHERE text as the adapter's row query, with the Filter text placed ahead of the
        ' description condition.
        m_WhereString = " WHERE " + filterString + "  TM1.[TransactionTypeDescription] like '%' + @strTypeDescription + '%'"
				scmdbuf = "" & "SELECT TM1.[TransactionTypeID], TM1.[TransactionTypeDescription], TM1.[TransactionTypeNo] FROM [eaTransactionTypes] TM1" & m_WhereString & " " & orderString & "  "

        cmeaTransactionTypesSelect3 = connDefault.GetCommand(scmdbuf, False)
        If cmeaTransactionTypesSelect3.IDbCommand.Parameters.Count = 0 Then Call cmeaTransactionTypesSelect3.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@strTypeDescription", DbType.[String], 50))

            ' Same padding as the adapter: right-trimmed text padded with '%' to 50 characters.
            lV8strType = Deklarit.Utils.StringUtil.PadRight(Deklarit.Utils.StringUtil.RTrim(strTypeDescription), 50, "%")
            cmeaTransactionTypesSelect3.SetParameter(0, lV8strType)
            cmeaTransactionTypesSelect3.ErrorMask = cmeaTransactionTypesSelect3.ErrorMask Or Deklarit.Data.ErrorMask.NoData

        ' Without a transaction, the reader uses the configured
        ' Configuration.ReaderCommandBehavior; inside a transaction it uses
        ' CommandBehavior.Default.
        eaTransactionTypesSelect3 = cmeaTransactionTypesSelect3.ExecuteReader(IIf(daCurrentTransaction Is Nothing, _
            Configuration.ReaderCommandBehavior, CommandBehavior.Default))
        Return eaTransactionTypesSelect3
    End Function

    ''' <summary>
    ''' The nested Try/Finally blocks close the connection and run Cleanup even when closing the
    ''' reader throws. m_Disposed is set first, so a second call does nothing.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
		If Not m_Disposed Then
			m_Disposed = True
            Try
				If Not eaTransactionTypesSelect3 Is Nothing Then eaTransactionTypesSelect3.Close()
            Finally
				Try
                    If Not connDefault Is Nothing Then connDefault.Close()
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
            Return orderArray
        End Get
        Set(ByVal Value As ArrayList)
            orderArray = Value
        End Set
    End Property

    ''' <summary>
    ''' Same ORDER BY construction as the adapter's GetOrderString, but reading this class's
    ''' OrderAttribute items.
    ''' </summary>
    Public Shared Function GetOrderString(ByVal ListOrder As ArrayList, ByVal AscendingOrder As Boolean) As String

        Dim str As String = ""
        Dim str_sep As String = ""

        If (ListOrder.Count > 0) Then
            str_sep = " ORDER BY "
        End If
        For Each attr As OrderAttribute In ListOrder
            If attr.OrderAttributeAscending = AscendingOrder Then
                str = str & str_sep & " " & attr.OrderAttributeString
            Else
                str = str & str_sep & " " & attr.OrderAttributeString & " DESC"
            End If
            str_sep = ", "
        Next

        Return str

    End Function

    Public Property Filter() As String
        Get
            Return filterCondition
        End Get
        Set(ByVal Value As String)
            filterCondition = Value
            filterString = Deklarit.Data.QueryHelper.AddFilterString(filterCondition)
        End Set
    End Property

    Private Sub Init_order_Eatransactiontypes()
        Order = New ArrayList
    End Sub

    Public Enum Attribute
        TransactionTypeID
        TransactionTypeDescription
        TransactionTypeNo
    End Enum

    ''' <summary>
    ''' Indexed by this class's Attribute value, so the order must match the enum.
    ''' </summary>
    Private Shared attributeNames As String() = New String() { _
    "TM1.[TransactionTypeID]", _
    "TM1.[TransactionTypeDescription]", _
    "TM1.[TransactionTypeNo]"}

    Public Shared Function GetAttributeName(ByVal attributeValue As Attribute) As String
        Return attributeNames(attributeValue)

    End Function

		''' <summary>
		''' Sort column and direction for this reader's Order; the one-argument constructor sorts
		''' ascending.
		''' </summary>
		Public Class OrderAttribute
			Public OrderAttributeName As vwTransactionTypesDataReader.Attribute
			Public OrderAttributeAscending As Boolean
        Public OrderAttributeString As String

			Public Sub New(ByVal attributeName As Attribute, ByVal ascending As Boolean)

				Me.OrderAttributeName = attributeName
				Me.OrderAttributeAscending = ascending
            Me.OrderAttributeString = attributeNames(Me.OrderAttributeName)

        End Sub
			Public Sub New(ByVal attributeName As Attribute)

				Me.OrderAttributeName = attributeName
				Me.OrderAttributeAscending = True
				Me.OrderAttributeString = attributeNames(Me.OrderAttributeName)

		End Sub
	End Class
    Protected Sub Cleanup()
        ' The check allows Dispose or Close to run before any Open has created a DataStore.
        If Not dsDefault Is Nothing Then dsDefault.Dispose()
    End Sub

    Private Sub Initialize()

        m_Disposed = False
        m_Closed = False

        scmdbuf = ""
        m_WhereString = ""
        lV8strType = ""

        ' The transaction is reloaded from the thread slot on each Open when none is set or when
        ' the last one came from the slot. A transaction assigned through the property is kept.
        If Transaction Is Nothing OrElse m_SlotTransaction Then
            daCurrentTransaction = CType(Thread.GetData(Thread.GetNamedDataSlot(DeklaritTransaction.TransactionSlotName)), System.Data.IDbTransaction)
            m_SlotTransaction = True
        End If
    End Sub

End Class
