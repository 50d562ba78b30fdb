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
''' Data Adapter class for the vwMaintenance data provider: the maintenance plan of one ID with how
''' often it occurs. Rows are read where MaintenanceID equals intMaintenanceID. Only reading is
''' supported: Update always throws.
''' </summary>
Public Class vwMaintenanceDataAdapter
    Implements IDataAdapter, IvwMaintenanceDataAdapter


#Region " Attributes "

    ''' <summary>
    ''' Typed dataset that executePrivate adds rows to. Fill and FillPage set it before querying.
    ''' The DataSet overloads point it at a new temporary set when the caller's set is of another
    ''' type.
    ''' </summary>
    Private vwMaintenanceSet As ZenlaRix.vwMaintenanceDataSet

    ''' <summary>
    ''' Connection transaction passed to GetReadWriteConnection by Fill, FillPage and the count
    ''' query. Once Initialize copies the thread's transaction into it, it keeps that value for
    ''' later calls, because no shown code clears it.
    ''' </summary>
    Private daCurrentTransaction As System.Data.IDbTransaction
    ''' <summary>
    ''' Raw text given to Filter. filterString below holds what QueryHelper.AddFilterString made of
    ''' it, and only filterString reaches the SQL. Both stay Nothing until Filter is set, and VB's
    ''' &amp; operator joins Nothing as an empty string.
    ''' </summary>
    Private filterCondition As String
    Private filterString As String
    ''' <summary>
    ''' Ascending ORDER BY text appended to each SELECT in executePrivate. It and reverseOrderString
    ''' are rebuilt from Order on every Fill and FillPage, so changes to Order between calls take
    ''' effect.
    ''' </summary>
    Private orderString As String
    Private reverseOrderString As String
    ''' <summary>
    ''' List of OrderAttribute objects read by GetOrderString. It starts empty, so the queries carry
    ''' no ORDER BY unless the caller adds entries.
    ''' </summary>
    Private orderArray As ArrayList
    ''' <summary>
    ''' In the order of the Attribute enum: GetAttributeName and OrderAttribute index this array by
    ''' the enum value.
    ''' </summary>
    Private Shared attributeNames() As String = { _
                                    "TM1.[MaintenanceID]", _
                                    "TM1.[MaintenanceOccursID]", _
                                    "TM1.[MaintenanceInstructions]", _
                                    "TM1.[MaintenanceStartDate]", _
                                    "TM1.[MaintenanceAssignedToID]", _
                                    "TM1.[MaintenanceWarrantyEnds]", _
                                    "TM1.[MaintenanceWarrantyBegins]", _
                                    "TM1.[MaintenanceWarrantyProvider]", _
                                    "T2.[MaintenanceOccursDescription]", _
                                    "T2.[MaintenanceOccursNoOfDays]", _
                                    "T2.[MaintenanceOccursNoOfMonths]", _
                                    "T2.[MaintenanceOccursIsActive]", _
                                    "T2.[MaintenanceOccursDayOfTheWeek]", _
                                    "T2.[MaintenanceOccursNoOfWeeks]", _
                                    "T2.[MaintenanceOccursUseMonthMethod1]", _
                                    "T2.[MaintenanceOccursTabSelected]"}

    ''' <summary>
    ''' One-element array whose index 0 holds intMaintenanceID. It stays Nothing until
    ''' GetFillParameters first runs. Until then, the Fill and FillPage overloads without criteria
    ''' throw ArgumentException.
    ''' </summary>
    Private fillDataParameters() As DbParameter
    ''' <summary>
    ''' Row being built in the executePrivate loop. It is handed to AddRowEamaintenance through this
    ''' field, so it must be filled before that call.
    ''' </summary>
    Private roweaMaintenance As vwMaintenanceDataSet.eaMaintenanceRow
    ''' <summary>
    ''' Result of the latest COUNT(*) from GetInternalRecordCount. Empty or null results give 0.
    ''' </summary>
    Private m_RecordCount As Int32
    ''' <summary>
    ''' Number of rows the requested page can still hold, given the count. It is used only to return
    ''' early when nothing is left.
    ''' </summary>
    Private m_TopRowCount As Int32
    ''' <summary>
    ''' SQL text of the most recently built command, shared by the count query and executePrivate.
    ''' </summary>
    Private scmdbuf As String
    ''' <summary>
    ''' Full WHERE clause: the filter text followed by the maintenance ID condition.
    ''' </summary>
    Private m_WhereString As String
    ''' <summary>
    ''' Separator placed between m_WhereString and the NOT IN condition in the paging query.
    ''' </summary>
    Private sWhereSep As String
    Private AV8intMain As Integer
    ''' <summary>
    ''' Each column has a value field and an IsNull flag. The Db.GetX calls write both for the
    ''' current row, and every row overwrites them.
    ''' </summary>
    Private m__MaintenanceIDIsNull As Boolean
    Private m_MaintenanceID As Long
    Private m__MaintenanceOccursIDIsNull As Boolean
    Private m_MaintenanceOccursID As Long
    Private m__MaintenanceInstructionsIsNull As Boolean
    Private m_MaintenanceInstructions As String
    Private m__MaintenanceStartDateIsNull As Boolean
    Private m_MaintenanceStartDate As DateTime
    Private m__MaintenanceAssignedToIDIsNull As Boolean
    Private m_MaintenanceAssignedToID As Integer
    Private m__MaintenanceWarrantyEndsIsNull As Boolean
    Private m_MaintenanceWarrantyEnds As DateTime
    Private m__MaintenanceWarrantyBeginsIsNull As Boolean
    Private m_MaintenanceWarrantyBegins As DateTime
    Private m__MaintenanceWarrantyProviderIsNull As Boolean
    Private m_MaintenanceWarrantyProvider As String
    Private m__MaintenanceOccursDescriptionIsNull As Boolean
    Private m_MaintenanceOccursDescription As String
    Private m__MaintenanceOccursNoOfDaysIsNull As Boolean
    Private m_MaintenanceOccursNoOfDays As Integer
    Private m__MaintenanceOccursNoOfMonthsIsNull As Boolean
    Private m_MaintenanceOccursNoOfMonths As Integer
    Private m__MaintenanceOccursIsActiveIsNull As Boolean
    Private m_MaintenanceOccursIsActive As Boolean
    Private m__MaintenanceOccursDayOfTheWeekIsNull As Boolean
    Private m_MaintenanceOccursDayOfTheWeek As Integer
    Private m__MaintenanceOccursNoOfWeeksIsNull As Boolean
    Private m_MaintenanceOccursNoOfWeeks As Integer
    Private m__MaintenanceOccursUseMonthMethod1IsNull As Boolean
    Private m_MaintenanceOccursUseMonthMethod1 As Boolean
    Private m__MaintenanceOccursTabSelectedIsNull As Boolean
    Private m_MaintenanceOccursTabSelected As Integer

    ''' <summary>
    ''' Source of every connection and parameter used here. Connections are taken from it together
    ''' with the current transaction.
    ''' </summary>
    Dim dsDefault As Deklarit.Data.DataStore
    Dim resourceManager As System.Resources.ResourceManager
    Dim resourceManagerTables As System.Resources.ResourceManager
    ''' <summary>
    ''' Connection from dsDefault for daCurrentTransaction. GetInternalRecordCount takes a fresh
    ''' one, so in the paging path the row query runs on the connection taken by the count.
    ''' </summary>
    Dim connDefault As Deklarit.Data.ReadWriteConnection
    ''' <summary>
    ''' Count command and its reader, used only by GetInternalRecordCount.
    ''' </summary>
    Dim cmeaMaintenanceSelect1 As Deklarit.Data.ReadWriteCommand
    Dim eaMaintenanceSelect1 As System.Data.IDataReader
    ''' <summary>
    ''' Row query command and its reader, used only by executePrivate.
    ''' </summary>
    Dim cmeaMaintenanceSelect2 As Deklarit.Data.ReadWriteCommand
    Dim eaMaintenanceSelect2 As System.Data.IDataReader

#End Region


#Region " Properties and methods "

    Public Sub New()
        ' Every Fill, FillPage and GetRecordCount uses this single data store. Cleanup disposes it.
        dsDefault = New Deklarit.Data.DataStore(New Deklarit.Data.SqlServer2005Handler(), "System.Data.SqlClient", ZenlaRix.Configuration.ConnectionString, DeklaritTransaction.TransactionSlotName)

        ' Order must exist before GetOrderString, which reads ListOrder.Count. With the empty list
        ' created here, both order strings come out as "".
        Init_order_Eamaintenance()
        orderString = GetOrderString(Order, True)
        reverseOrderString = GetOrderString(Order, False)

    End Sub

    ''' <summary>
    ''' Set before Fill to make the reads part of that transaction. If it is left Nothing,
    ''' Initialize takes the one stored for the thread.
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
    ''' The list is replaced as a whole through this setter. It must not be Nothing when Fill or
    ''' FillPage runs, since GetOrderString reads its Count.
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
        ' Example: Order holds MaintenanceStartDate with Ascending False, then MaintenanceID with
        ' Ascending True. With AscendingOrder True this gives " ORDER BY
        ' TM1.[MaintenanceStartDate] DESC,  TM1.[MaintenanceID]". With False the DESC moves to the
        ' second column.
        Dim strOrder As String = ""
        Dim strSep As String = ""
        If ListOrder.Count > 0 Then
            strSep = " ORDER BY "
        End If

        Dim currentOrder As OrderAttribute
        For Each currentOrder In ListOrder
            If currentOrder.OrderAttributeAscending = AscendingOrder Then
                strOrder = strOrder & strSep & " " & currentOrder.OrderAttributeString
            Else
                strOrder = strOrder & strSep & " " & currentOrder.OrderAttributeString & " DESC"
            End If
            ' After the first column the separator becomes a comma, so ORDER BY appears only once.
            strSep = ", "
        Next currentOrder

        Return strOrder
    End Function

    ''' <summary>
    ''' The getter always reports Passthrough. The setter discards the value it is given.
    ''' </summary>
    Public Property MissingMappingAction As MissingMappingAction Implements System.Data.IDataAdapter.MissingMappingAction
        Get
            Return System.Data.MissingMappingAction.Passthrough
        End Get
        Set(value As MissingMappingAction)

        End Set
    End Property

    ''' <summary>
    ''' The getter always reports Ignore. The setter discards the value it is given.
    ''' </summary>
    Public Property MissingSchemaAction As MissingSchemaAction Implements System.Data.IDataAdapter.MissingSchemaAction
        Get
            Return System.Data.MissingSchemaAction.Ignore
        End Get
        Set(value As MissingSchemaAction)

        End Set
    End Property

    ''' <summary>
    ''' A new empty collection is returned on each read, so mappings added to it are not kept.
    ''' </summary>
    Public ReadOnly Property TableMappings As ITableMappingCollection Implements System.Data.IDataAdapter.TableMappings
        Get
            Return New DataTableMappingCollection()
        End Get
    End Property

    ''' <summary>
    ''' Does not query the database and ignores schemaType. It returns the tables the dataset
    ''' already holds, and a dataset with no tables gives a zero-length array.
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
        ' Built only once, through the SqlClient provider factory. Later calls return the same
        ' array with whatever value it last held.
        If fillDataParameters Is Nothing Then

            Dim dbProvider As DbProviderFactory = DbProviderFactories.GetFactory("System.Data.SqlClient")
            Dim paramintMaintenanceID As DbParameter
            paramintMaintenanceID = dbProvider.CreateParameter()
            paramintMaintenanceID.ParameterName = "intMaintenanceID"
            paramintMaintenanceID.DbType = DbType.Int32

            ' Value is left unset here; SetFillParameters assigns it.
            fillDataParameters = {paramintMaintenanceID}

        End If

        Return fillDataParameters
    End Function

    ''' <summary>
    ''' Calls GetFillParameters first so that index 0 exists before it is written. Fill, FillPage
    ''' and GetRecordCount all call this, so a count also records the ID for a later Fill without
    ''' criteria.
    ''' </summary>
    Private Sub SetFillParameters(ByVal intMaintenanceID As Integer)
        GetFillParameters()
        fillDataParameters(0).Value = intMaintenanceID
    End Sub

    ''' <summary>
    ''' Always returns 0, not the number of rows loaded.
    ''' </summary>
    Public Overridable Function Fill(ByVal dataSet As vwMaintenanceDataSet, ByVal intMaintenanceID As Integer) As Integer Implements IvwMaintenanceDataAdapter.Fill
        ' Initialize runs before the connection is taken: it may pick up the thread's transaction.
        Initialize()
        ' This connection is the one executePrivate runs its row query on in the non-paging paths.
        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)
        Me.vwMaintenanceSet = dataSet
        ' Storing the ID lets a later Fill(dataSet) repeat the query with the same criteria.
        SetFillParameters(intMaintenanceID)

        ' Must follow Initialize, which resets AV8intMain to 0. In the other order, the query
        ' would run for ID 0.
        AV8intMain = intMaintenanceID

        ' Rebuilt here so that changes made to Order since construction apply to this call.
        orderString = GetOrderString(Order, True)
        reverseOrderString = GetOrderString(Order, False)

        Try

            ' startRow 0 with maxRows -1 takes the unbounded SELECT branch and the loop reads
            ' every row.
            executePrivate(0, -1)


        Finally

            ' Runs whether or not executePrivate throws, so the data store is disposed on both
            ' paths.
            Me.Cleanup()

        End Try

        Return 0

    End Function

    ''' <summary>
    ''' Same sequence as Fill, except that the page bounds go to executePrivate. The return value is
    ''' always 0.
    ''' </summary>
    Public Overridable Function FillPage(ByVal dataSet As vwMaintenanceDataSet, ByVal intMaintenanceID As Integer, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer Implements IvwMaintenanceDataAdapter.FillPage
        Initialize()
        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)
        Me.vwMaintenanceSet = dataSet
        SetFillParameters(intMaintenanceID)

        AV8intMain = intMaintenanceID

        orderString = GetOrderString(Order, True)
        reverseOrderString = GetOrderString(Order, False)

        Try

            ' Example: startRow 10 with maxRows 5 asks for the rows in positions 11 to 15, in
            ' Order.
            executePrivate(startRow, maxRows)


        Finally

            Me.Cleanup()

        End Try

        Return 0

    End Function

    ''' <summary>
    ''' The count uses the same conditions as Fill, without Filter.
    ''' </summary>
    Public Overridable Function GetRecordCount(ByVal intMaintenanceID As Integer) As Integer Implements IvwMaintenanceDataAdapter.GetRecordCount
        ' Initialize is not called here, so the thread's transaction is not picked up. The count
        ' runs with whatever daCurrentTransaction already holds.
        Dim intReturnValue As Integer

        Try
            SetFillParameters(intMaintenanceID)
            intReturnValue = GetInternalRecordCount(intMaintenanceID)

        Finally

            Me.Cleanup()

        End Try

        Return intReturnValue
    End Function

    ''' <summary>
    ''' Counts the joined rows for one maintenance ID. Both GetRecordCount and the paging branch of
    ''' executePrivate use it, and the result is also kept in m_RecordCount.
    ''' </summary>
    Private Function GetInternalRecordCount(ByVal intMaintenanceID As Integer) As Integer

        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)
        ' Uses alias T1 and ignores filterString, unlike executePrivate's TM1 queries.
        Dim whereString As String = " WHERE (T1.[MaintenanceID] = @intMaintenanceID)"

        scmdbuf = "SELECT COUNT(*) FROM ([eaMaintenance] T1 INNER JOIN [eaMaintenanceOccurs] T2 ON T2.[MaintenanceOccursID] = T1.[MaintenanceOccursID])" & whereString & "  "
        cmeaMaintenanceSelect1 = connDefault.GetCommand(scmdbuf, False)

        ' The parameter is added only when the command has none, so it never gets two.
        ' SetParameter(0) then writes the single one.
        If cmeaMaintenanceSelect1.IDbCommand.Parameters.Count = 0 Then
            cmeaMaintenanceSelect1.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@intMaintenanceID", System.Data.DbType.Int32))
        End If

        cmeaMaintenanceSelect1.SetParameter(0, intMaintenanceID)
        cmeaMaintenanceSelect1.ErrorMask = cmeaMaintenanceSelect1.ErrorMask Or Deklarit.Data.ErrorMask.NoDataFound
        eaMaintenanceSelect1 = cmeaMaintenanceSelect1.FetchData()

        ' COUNT(*) yields one row. A null there is still mapped to 0 rather than read as a number.
        If eaMaintenanceSelect1.IsDBNull(0) Then
            m_RecordCount = 0
        Else
            m_RecordCount = eaMaintenanceSelect1.GetInt32(0)
        End If

        ' Closed before returning, so the paging path in executePrivate can open its own reader
        ' afterwards.
        eaMaintenanceSelect1.Close()

        Return m_RecordCount

    End Function

    ''' <summary>
    ''' A DataSet that is not a vwMaintenanceDataSet is filled through a temporary typed set and then
    ''' merged in.
    ''' </summary>
    Public Overridable Function Fill(ByVal dataSet As DataSet) As Integer Implements System.Data.IDataAdapter.Fill, IvwMaintenanceDataAdapter.Fill
        ' TryCast yields Nothing for any DataSet that is not the typed one, which selects the
        ' merge path.
        Me.vwMaintenanceSet = TryCast(dataSet, vwMaintenanceDataSet)
        If Not vwMaintenanceSet Is Nothing Then
            ' Delegates to the overload that reuses the stored criteria. It throws
            ' ArgumentException when no criteria were given before.
            Return Fill(vwMaintenanceSet)
        Else
            vwMaintenanceSet = New vwMaintenanceDataSet
            ' The temporary set is filled with the stored criteria as well, so this path also
            ' throws when none exist.
            Fill(vwMaintenanceSet)
            ' Merge copies the loaded tables and rows into the caller's dataset. The temporary set
            ' is then dropped.
            dataSet.Merge(vwMaintenanceSet)
            Return 0
        End If

    End Function

    ''' <summary>
    ''' Same dispatch as Fill(DataSet), forwarding the page bounds. The untyped path also merges and
    ''' returns 0.
    ''' </summary>
    Public Overridable Function FillPage(ByVal dataSet As DataSet, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer Implements IvwMaintenanceDataAdapter.FillPage
        Me.vwMaintenanceSet = TryCast(dataSet, vwMaintenanceDataSet)
        If Not vwMaintenanceSet Is Nothing Then
            Return FillPage(vwMaintenanceSet, startRow, maxRows)
        Else
            vwMaintenanceSet = New vwMaintenanceDataSet
            FillPage(vwMaintenanceSet, startRow, maxRows)
            dataSet.Merge(vwMaintenanceSet)
            Return 0
        End If

    End Function

    ''' <summary>
    ''' Reads the criteria of the last call that had them; with none before, it throws
    ''' ArgumentException.
    ''' </summary>
    Public Overridable Function Fill(ByVal dataSet As vwMaintenanceDataSet) As Integer Implements IvwMaintenanceDataAdapter.Fill
        ' The stored Integer value is turned into text and parsed back to call the overload with
        ' criteria. That overload's return value is discarded.
        If (Not Me.fillDataParameters Is Nothing) Then
            Fill(dataSet, Int32.Parse(Me.fillDataParameters(0).Value.ToString))
        Else
            Throw New ArgumentException
        End If
        Return 0
    End Function

    Public Overridable Function FillPage(ByVal dataSet As vwMaintenanceDataSet, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer Implements IvwMaintenanceDataAdapter.FillPage
        ' Same stored-criteria lookup as Fill above, forwarding startRow and maxRows.
        If (Not Me.fillDataParameters Is Nothing) Then
            FillPage(dataSet, Int32.Parse(Me.fillDataParameters(0).Value.ToString), startRow, maxRows)
        Else
            Throw New ArgumentException
        End If
        Return 0
    End Function

    ''' <summary>
    ''' Expects Fill or FillPage to have set connDefault, vwMaintenanceSet and the criteria first. A
    ''' negative maxRows reads every row, startRow 0 takes the first maxRows rows, and any other
    ''' startRow skips the keys of the first startRow rows.
    ''' </summary>
    Public Sub executePrivate(ByVal startRow As Integer, ByVal maxRows As Integer)

        ' The text from Filter is put straight between WHERE and the conditions.
        m_WhereString = " WHERE " & filterString & "  (TM1.[MaintenanceID] = @intMaintenanceID)"

        ' Unbounded branch. Example: maxRows -1 with an empty Order gives "SELECT ... WHERE"
        ' followed by the filter text and the ID condition, with no TOP and no ORDER BY.
        If maxRows < 0 Then scmdbuf = "SELECT TM1.[MaintenanceID], TM1.[MaintenanceOccursID], TM1.[MaintenanceInstructions], TM1.[MaintenanceStartDate], TM1.[MaintenanceAssignedToID], TM1.[MaintenanceWarrantyEnds], TM1.[MaintenanceWarrantyBegins], TM1.[MaintenanceWarrantyProvider], T2.[MaintenanceOccursDescription], T2.[MaintenanceOccursNoOfDays], T2.[MaintenanceOccursNoOfMonths], T2.[MaintenanceOccursIsActive], T2.[MaintenanceOccursDayOfTheWeek], T2.[MaintenanceOccursNoOfWeeks], T2.[MaintenanceOccursUseMonthMethod1], T2.[MaintenanceOccursTabSelected] FROM ([eaMaintenance] TM1 INNER JOIN [eaMaintenanceOccurs] T2 ON T2.[MaintenanceOccursID] = TM1.[MaintenanceOccursID])" & _
                m_WhereString & "" & _
                 orderString & " "
        ' Any maxRows of 0 or more bounds the result. With maxRows 0, TOP 0 returns nothing and
        ' the loop condition is already false.
        If maxRows >= 0 Then
            ' The first page needs no skipping, so a plain TOP maxRows in orderString's sequence
            ' is enough.
            If startRow = 0 Then
                scmdbuf = "SELECT TOP " & maxRows.ToString & "  TM1.[MaintenanceID], TM1.[MaintenanceOccursID], TM1.[MaintenanceInstructions], TM1.[MaintenanceStartDate], TM1.[MaintenanceAssignedToID], TM1.[MaintenanceWarrantyEnds], TM1.[MaintenanceWarrantyBegins], TM1.[MaintenanceWarrantyProvider], T2.[MaintenanceOccursDescription], T2.[MaintenanceOccursNoOfDays], T2.[MaintenanceOccursNoOfMonths], T2.[MaintenanceOccursIsActive], T2.[MaintenanceOccursDayOfTheWeek], T2.[MaintenanceOccursNoOfWeeks], T2.[MaintenanceOccursUseMonthMethod1], T2.[MaintenanceOccursTabSelected] FROM ([eaMaintenance] TM1 INNER JOIN [eaMaintenanceOccurs] T2 ON T2.[MaintenanceOccursID] = TM1.[MaintenanceOccursID])" & _
                      m_WhereString & "" & _
                      orderString & ""
            Else
                ' At this point m_WhereString always starts with " WHERE ", so it never equals ""
                ' and the separator comes out as " AND ".
                If (m_WhereString.TrimEnd(" "c) = "".TrimEnd(" "c)) Then
                    sWhereSep = " WHERE "
                Else
                    sWhereSep = " AND "
                End If
                Dim lCntAux2 As Integer
                ' Counts the rows for AV8intMain without the filter. This call also replaces
                ' connDefault with a new connection from dsDefault.
                lCntAux2 = GetInternalRecordCount(AV8intMain)
                ' Number of rows left for this page; with none, the dataset is left unchanged.
                m_TopRowCount = CType(IIf((lCntAux2 >= (startRow + maxRows)), maxRows, IIf((lCntAux2 >= startRow), lCntAux2 - startRow, 0)), Integer)
                ' Example: with 23 rows, startRow 20 and maxRows 5, 23 is below 25 but at least
                ' 20, so 3 rows remain and the query runs. With 15 rows the result is 0 and the
                ' Sub returns before building a command or reaching its own Cleanup.
                If m_TopRowCount = 0 Then Exit Sub
                ' Nested from the inside out. The innermost SELECT takes the keys of the first
                ' startRow rows in orderString. The middle one takes the next maxRows keys not
                ' among them. The outer one loads the full rows for those keys and orders them
                ' again.
                scmdbuf = "SELECT TM1.[MaintenanceID], TM1.[MaintenanceOccursID], TM1.[MaintenanceInstructions], TM1.[MaintenanceStartDate], TM1.[MaintenanceAssignedToID], TM1.[MaintenanceWarrantyEnds], TM1.[MaintenanceWarrantyBegins], TM1.[MaintenanceWarrantyProvider], T2.[MaintenanceOccursDescription], T2.[MaintenanceOccursNoOfDays], T2.[MaintenanceOccursNoOfMonths], T2.[MaintenanceOccursIsActive], T2.[MaintenanceOccursDayOfTheWeek], T2.[MaintenanceOccursNoOfWeeks], T2.[MaintenanceOccursUseMonthMethod1], T2.[MaintenanceOccursTabSelected] FROM ([eaMaintenance] TM1 INNER JOIN [eaMaintenanceOccurs] T2 ON T2.[MaintenanceOccursID] = TM1.[MaintenanceOccursID])" & _
                " WHERE TM1.[MaintenanceID] IN ( SELECT TOP " & maxRows.ToString & " TM1.[MaintenanceID]  FROM ([eaMaintenance] TM1 INNER JOIN [eaMaintenanceOccurs] T2 ON T2.[MaintenanceOccursID] = TM1.[MaintenanceOccursID])" & _
                      m_WhereString & "" & _
                     sWhereSep & "TM1.[MaintenanceID] NOT IN ( SELECT TOP " & startRow.ToString & " TM1.[MaintenanceID]  FROM ([eaMaintenance] TM1 INNER JOIN [eaMaintenanceOccurs] T2 ON T2.[MaintenanceOccursID] = TM1.[MaintenanceOccursID])" & _
                      m_WhereString & "" & _
                       orderString & ")" & _
                      orderString & ")" & _
                      orderString & ""
            End If
        End If

        ' Built on connDefault, which is the connection from Fill or FillPage, or in the paging
        ' branch the one from the count.
        cmeaMaintenanceSelect2 = connDefault.GetCommand(scmdbuf, False)

        If cmeaMaintenanceSelect2.IDbCommand.Parameters.Count = 0 Then
            cmeaMaintenanceSelect2.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@intMaintenanceID", System.Data.DbType.Int32))
        End If

        ' The ID comes from AV8intMain, not from fillDataParameters, so the two must hold the same
        ' value when this runs.
        cmeaMaintenanceSelect2.SetParameter(0, AV8intMain)
        cmeaMaintenanceSelect2.ErrorMask = cmeaMaintenanceSelect2.ErrorMask Or Deklarit.Data.ErrorMask.NoDataFound
        ' The loop reads the current row before calling Read, so it relies on HasMoreRows and the
        ' reader's position after FetchData.
        eaMaintenanceSelect2 = cmeaMaintenanceSelect2.FetchData()

        ' Counts rows added in this call. Stopping at maxRows keeps the loop within the requested
        ' page size.
        Dim rowCount As Integer = 0

        ' With maxRows -1 the counter never equals it, so every row is read.
        While cmeaMaintenanceSelect2.HasMoreRows AndAlso (rowCount <> maxRows)

            ' Ordinals 0 to 15 follow the SELECT column list, which has the same order as
            ' attributeNames and the Attribute enum. Changing one requires changing the others.
            m_MaintenanceID = dsDefault.Db.GetInt64(eaMaintenanceSelect2, 0, m__MaintenanceIDIsNull)
            m_MaintenanceOccursID = dsDefault.Db.GetInt64(eaMaintenanceSelect2, 1, m__MaintenanceOccursIDIsNull)
            m_MaintenanceInstructions = dsDefault.Db.GetString(eaMaintenanceSelect2, 2, m__MaintenanceInstructionsIsNull)
            m_MaintenanceStartDate = dsDefault.Db.GetDateTime(eaMaintenanceSelect2, 3, m__MaintenanceStartDateIsNull)
            m_MaintenanceAssignedToID = dsDefault.Db.GetInt32(eaMaintenanceSelect2, 4, m__MaintenanceAssignedToIDIsNull)
            m_MaintenanceWarrantyEnds = dsDefault.Db.GetDateTime(eaMaintenanceSelect2, 5, m__MaintenanceWarrantyEndsIsNull)
            m_MaintenanceWarrantyBegins = dsDefault.Db.GetDateTime(eaMaintenanceSelect2, 6, m__MaintenanceWarrantyBeginsIsNull)
            m_MaintenanceWarrantyProvider = dsDefault.Db.GetString(eaMaintenanceSelect2, 7, m__MaintenanceWarrantyProviderIsNull)
            m_MaintenanceOccursDescription = dsDefault.Db.GetString(eaMaintenanceSelect2, 8, m__MaintenanceOccursDescriptionIsNull)
            m_MaintenanceOccursNoOfDays = dsDefault.Db.GetInt32(eaMaintenanceSelect2, 9, m__MaintenanceOccursNoOfDaysIsNull)
            m_MaintenanceOccursNoOfMonths = dsDefault.Db.GetInt32(eaMaintenanceSelect2, 10, m__MaintenanceOccursNoOfMonthsIsNull)
            m_MaintenanceOccursIsActive = dsDefault.Db.GetBoolean(eaMaintenanceSelect2, 11, m__MaintenanceOccursIsActiveIsNull)
            m_MaintenanceOccursDayOfTheWeek = dsDefault.Db.GetInt32(eaMaintenanceSelect2, 12, m__MaintenanceOccursDayOfTheWeekIsNull)
            m_MaintenanceOccursNoOfWeeks = dsDefault.Db.GetInt32(eaMaintenanceSelect2, 13, m__MaintenanceOccursNoOfWeeksIsNull)
            m_MaintenanceOccursUseMonthMethod1 = dsDefault.Db.GetBoolean(eaMaintenanceSelect2, 14, m__MaintenanceOccursUseMonthMethod1IsNull)
            m_MaintenanceOccursTabSelected = dsDefault.Db.GetInt32(eaMaintenanceSelect2, 15, m__MaintenanceOccursTabSelectedIsNull)

            ' Creates a row with the table's schema that is not yet part of the table.
            ' AddRowEamaintenance attaches it.
            roweaMaintenance = vwMaintenanceSet.eaMaintenance.NeweaMaintenanceRow

            ' A database null is stored as DBNull instead of the default value read into the m_ fields.
            roweaMaintenance("MaintenanceID") = IIf(m__MaintenanceIDIsNull, Convert.DBNull, m_MaintenanceID)
            roweaMaintenance("MaintenanceOccursID") = IIf(m__MaintenanceOccursIDIsNull, Convert.DBNull, m_MaintenanceOccursID)
            roweaMaintenance("MaintenanceInstructions") = IIf(m__MaintenanceInstructionsIsNull, Convert.DBNull, m_MaintenanceInstructions)
            roweaMaintenance("MaintenanceStartDate") = IIf(m__MaintenanceStartDateIsNull, Convert.DBNull, m_MaintenanceStartDate)
            roweaMaintenance("MaintenanceAssignedToID") = IIf(m__MaintenanceAssignedToIDIsNull, Convert.DBNull, m_MaintenanceAssignedToID)
            roweaMaintenance("MaintenanceWarrantyEnds") = IIf(m__MaintenanceWarrantyEndsIsNull, Convert.DBNull, m_MaintenanceWarrantyEnds)
            roweaMaintenance("MaintenanceWarrantyBegins") = IIf(m__MaintenanceWarrantyBeginsIsNull, Convert.DBNull, m_MaintenanceWarrantyBegins)
            roweaMaintenance("MaintenanceWarrantyProvider") = IIf(m__MaintenanceWarrantyProviderIsNull, Convert.DBNull, m_MaintenanceWarrantyProvider)
            roweaMaintenance("MaintenanceOccursDescription") = IIf(m__MaintenanceOccursDescriptionIsNull, Convert.DBNull, m_MaintenanceOccursDescription)
            roweaMaintenance("MaintenanceOccursNoOfDays") = IIf(m__MaintenanceOccursNoOfDaysIsNull, Convert.DBNull, m_MaintenanceOccursNoOfDays)
            roweaMaintenance("MaintenanceOccursNoOfMonths") = IIf(m__MaintenanceOccursNoOfMonthsIsNull, Convert.DBNull, m_MaintenanceOccursNoOfMonths)
            roweaMaintenance("MaintenanceOccursIsActive") = IIf(m__MaintenanceOccursIsActiveIsNull, Convert.DBNull, m_MaintenanceOccursIsActive)
            roweaMaintenance("MaintenanceOccursDayOfTheWeek") = IIf(m__MaintenanceOccursDayOfTheWeekIsNull, Convert.DBNull, m_MaintenanceOccursDayOfTheWeek)
            roweaMaintenance("MaintenanceOccursNoOfWeeks") = IIf(m__MaintenanceOccursNoOfWeeksIsNull, Convert.DBNull, m_MaintenanceOccursNoOfWeeks)
            roweaMaintenance("MaintenanceOccursUseMonthMethod1") = IIf(m__MaintenanceOccursUseMonthMethod1IsNull, Convert.DBNull, m_MaintenanceOccursUseMonthMethod1)
            roweaMaintenance("MaintenanceOccursTabSelected") = IIf(m__MaintenanceOccursTabSelectedIsNull, Convert.DBNull, m_MaintenanceOccursTabSelected)

            ' The row goes into the table before the counter rises, so rowCount always equals the
            ' number of rows added.
            AddRowEamaintenance()
            rowCount += 1
            ' Read returns False after the last row, which ends the loop.
            cmeaMaintenanceSelect2.HasMoreRows = eaMaintenanceSelect2.Read()
        End While


        ' Closes the reader once the loop ends, whether it stopped at maxRows or ran out of rows.
        eaMaintenanceSelect2.Close()

        ' This disposes the data store before control returns to the Finally block in Fill or
        ' FillPage.
        Cleanup()

    End Sub


    ''' <summary>
    ''' Disposes the shared data store. executePrivate calls it, as do the Finally blocks of Fill,
    ''' FillPage and GetRecordCount.
    ''' </summary>
    Protected Sub Cleanup()

        dsDefault.Dispose()

    End Sub

    ' add row to the table eaMaintenance
    Private Sub AddRowEamaintenance()

        ' Rows are appended to the table, so rows already in the dataset from earlier fills stay
        ' there.
        vwMaintenanceSet.eaMaintenance.AddeaMaintenanceRow(roweaMaintenance)
        ' Marks the row as Unchanged, so the loaded rows are not reported as new in the dataset's
        ' changes.
        roweaMaintenance.AcceptChanges()

    End Sub

    ''' <summary>
    ''' The value is put into the WHERE clause of every later Fill and FillPage, before the
    ''' conditions of this provider.
    ''' </summary>
    Public Property [Filter]() As String Implements IvwMaintenanceDataAdapter.Filter
        Get
            [Filter] = Me.filterCondition
        End Get
        Set(ByVal Value As String)
            Me.filterCondition = Value
            ' filterString is built once, when the filter is set. executePrivate reads
            ' filterString, not filterCondition.
            Me.filterString = Deklarit.Data.QueryHelper.AddFilterString(Me.filterCondition)
        End Set
    End Property

    ''' <summary>
    ''' Called only from the constructor, before the order strings are first built.
    ''' </summary>
    Private Sub Init_order_Eamaintenance()

        ' An empty list means no ORDER BY until the caller adds OrderAttribute entries.
        Order = New ArrayList

    End Sub

    ''' <summary>
    ''' Converts the enum value to an index into attributeNames, so the enum and the array must keep
    ''' the same order.
    ''' </summary>
    Public Shared Function GetAttributeName(ByVal attribute As Attribute) As String
        ' An enum value outside 0 to 15 falls outside the array and throws
        ' IndexOutOfRangeException.
        Return attributeNames(CInt(attribute))
    End Function

#End Region

    ''' <summary>
    ''' The values run from 0 to 15 in declaration order. That order is what indexes attributeNames
    ''' and what matches the SELECT columns.
    ''' </summary>
    Public Enum Attribute
        MaintenanceID

        MaintenanceOccursID

        MaintenanceInstructions

        MaintenanceStartDate

        MaintenanceAssignedToID

        MaintenanceWarrantyEnds

        MaintenanceWarrantyBegins

        MaintenanceWarrantyProvider

        MaintenanceOccursDescription

        MaintenanceOccursNoOfDays

        MaintenanceOccursNoOfMonths

        MaintenanceOccursIsActive

        MaintenanceOccursDayOfTheWeek

        MaintenanceOccursNoOfWeeks

        MaintenanceOccursUseMonthMethod1

        MaintenanceOccursTabSelected

    End Enum

    ''' <summary>
    ''' One ORDER BY column. Callers add instances to Order, and GetOrderString reads
    ''' OrderAttributeString and OrderAttributeAscending from each.
    ''' </summary>
    Public Class OrderAttribute
        Public OrderAttributeName As Attribute
        Public OrderAttributeAscending As Boolean
        Public OrderAttributeString As String

        Public Sub New(ByVal orderAttributeName As Attribute, ByVal orderAttributeAscending As Boolean)
            Me.OrderAttributeName = orderAttributeName
            Me.OrderAttributeAscending = orderAttributeAscending
            ' The column text is resolved here, at construction, so later changes to
            ' OrderAttributeName do not change the SQL.
            Me.OrderAttributeString = vwMaintenanceDataAdapter.attributeNames(Me.OrderAttributeName)
        End Sub

        Public Sub New(ByVal orderAttributeName As Attribute)
            Me.OrderAttributeName = orderAttributeName
            ' Without a direction, the column sorts ascending.
            Me.OrderAttributeAscending = True
            Me.OrderAttributeString = vwMaintenanceDataAdapter.attributeNames(Me.OrderAttributeName)
        End Sub

    End Class

    ''' <summary>
    ''' Clears the state left by earlier calls so that one Fill does not see values from another.
    ''' </summary>
    Private Sub Initialize()
        ' Both resource managers are reloaded on every Fill and FillPage.
        resourceManager = Deklarit.Utils.ResourceManager.Instance
        resourceManagerTables = New System.Resources.ResourceManager("Tables", System.Reflection.Assembly.GetExecutingAssembly)

        ' Zeroing the ID here is why Fill and FillPage set AV8intMain only after calling
        ' Initialize.
        AV8intMain = 0
        scmdbuf = ""
        m_WhereString = ""

        m_RecordCount = 0
        sWhereSep = ""

        m_TopRowCount = 0

        ' Clears every value and null flag to its default before any row is read.
        m__MaintenanceIDIsNull = False
        m_MaintenanceID = 0
        m__MaintenanceOccursIDIsNull = False
        m_MaintenanceOccursID = 0
        m__MaintenanceInstructionsIsNull = False
        m_MaintenanceInstructions = ""
        m__MaintenanceStartDateIsNull = False
        m_MaintenanceStartDate = DateTime.MinValue
        m__MaintenanceAssignedToIDIsNull = False
        m_MaintenanceAssignedToID = 0
        m__MaintenanceWarrantyEndsIsNull = False
        m_MaintenanceWarrantyEnds = DateTime.MinValue
        m__MaintenanceWarrantyBeginsIsNull = False
        m_MaintenanceWarrantyBegins = DateTime.MinValue
        m__MaintenanceWarrantyProviderIsNull = False
        m_MaintenanceWarrantyProvider = ""
        m__MaintenanceOccursDescriptionIsNull = False
        m_MaintenanceOccursDescription = ""
        m__MaintenanceOccursNoOfDaysIsNull = False
        m_MaintenanceOccursNoOfDays = 0
        m__MaintenanceOccursNoOfMonthsIsNull = False
        m_MaintenanceOccursNoOfMonths = 0
        m__MaintenanceOccursIsActiveIsNull = False
        m_MaintenanceOccursIsActive = False
        m__MaintenanceOccursDayOfTheWeekIsNull = False
        m_MaintenanceOccursDayOfTheWeek = 0
        m__MaintenanceOccursNoOfWeeksIsNull = False
        m_MaintenanceOccursNoOfWeeks = 0
        m__MaintenanceOccursUseMonthMethod1IsNull = False
        m_MaintenanceOccursUseMonthMethod1 = False
        m__MaintenanceOccursTabSelectedIsNull = False
        m_MaintenanceOccursTabSelected = 0

        ' When no transaction was set, the transaction stored in the thread's named data slot is
        ' used. If the slot holds nothing, the query runs without one.
        If Transaction Is Nothing Then
            ' The value found is stored in Transaction, so later calls keep using it even if the
            ' thread slot changes.
            Transaction = CType(System.Threading.Thread.GetData(System.Threading.Thread.GetNamedDataSlot(DeklaritTransaction.TransactionSlotName)), System.Data.IDbTransaction)
        End If

    End Sub

End Class
