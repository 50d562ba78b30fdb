' Reads discrepancy rows, joined with their location's site and their status description, into the
' eaDiscrepancy table of a typed dataset, with optional paging and a separate row count. Each Fill
' or FillPage with criteria first resets per-call fields in Initialize and takes a connection from
' the shared data store. It then stores the criteria both as fill parameters and as private
' copies, rebuilds the ORDER BY text from Order, and calls executePrivate, which builds the SQL,
' binds the three values and copies every result row into the set. Overloads without criteria
' replay the values stored by the last call that had them, and plain DataSet overloads go through
' a temporary typed set. All per-call state lives in instance fields, so each call overwrites what
' the previous one left.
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
''' Data Adapter class for the vwDiscrepancy data provider: the discrepancies of one location by
''' asset number and status description, with the site of the location. Rows are read where
''' LocationID equals intLocationID, DiscrepancyAssetNo contains strDiscrepancyAssetNo and
''' DiscrepancyStatusDescription contains strStatusDescription (an empty text matches every row).
''' Only reading is supported: Update always throws.
''' </summary>
Public Class vwDiscrepancyDataAdapter
    Implements IDataAdapter, IvwDiscrepancyDataAdapter


#Region " Attributes "

    ''' <summary>
    ''' The typed set that receives rows. Each Fill and FillPage sets it before executePrivate adds
    ''' rows to its eaDiscrepancy table.
    ''' </summary>
    Private vwDiscrepancySet As ZenlaRix.vwDiscrepancyDataSet

    ''' <summary>
    ''' Passed to GetReadWriteConnection on every query. When it is Nothing, Initialize fills it
    ''' from the thread's named data slot.
    ''' </summary>
    Private daCurrentTransaction As System.Data.IDbTransaction
    ''' <summary>
    ''' filterCondition keeps the text as given to Filter. filterString keeps the converted form
    ''' that executePrivate places after WHERE.
    ''' </summary>
    Private filterCondition As String
    Private filterString As String
    ''' <summary>
    ''' orderString holds the ORDER BY text used in every row query. reverseOrderString holds the
    ''' same columns with each direction flipped.
    ''' </summary>
    Private orderString As String
    Private reverseOrderString As String
    ''' <summary>
    ''' A list of OrderAttribute items. It is empty after construction, so queries carry no ORDER BY
    ''' until the caller adds to it.
    ''' </summary>
    Private orderArray As ArrayList
    ''' <summary>
    ''' In the order of the Attribute enum: GetAttributeName and OrderAttribute index this array by
    ''' the enum value.
    ''' </summary>
    Private Shared attributeNames() As String = { _
                                    "TM1.[DiscrepancyID]", _
                                    "TM1.[LocationID]", _
                                    "T2.[SiteID]", _
                                    "TM1.[DiscrepancyStatusID]", _
                                    "TM1.[DiscrepancyAssetNo]", _
                                    "T3.[DiscrepancyStatusDescription]"}

    ''' <summary>
    ''' Fixed positions: 0 is the location, 1 is the asset number and 2 is the status description.
    ''' The overloads without criteria read the values back by these indexes.
    ''' </summary>
    Private fillDataParameters() As DbParameter
    Private roweaDiscrepancy As vwDiscrepancyDataSet.eaDiscrepancyRow
    ''' <summary>
    ''' The result of the last COUNT query. Paging uses it to size the page.
    ''' </summary>
    Private m_RecordCount As Int32
    ''' <summary>
    ''' Rows left for the requested page, from 0 up to maxRows.
    ''' </summary>
    Private m_TopRowCount As Int32
    ''' <summary>
    ''' The SQL text of the command currently being built, for either the count or the row query.
    ''' </summary>
    Private scmdbuf As String
    Private m_WhereString As String
    Private sWhereSep As String
    ''' <summary>
    ''' The AV fields keep the criteria as passed in, and executePrivate binds these. The lV fields
    ''' keep the padded LIKE values actually sent.
    ''' </summary>
    Private AV8intLoca As Integer
    Private AV9strDisc As String
    Private lV9strDisc As String
    Private AV10strSta As String
    Private lV10strSta As String
    ''' <summary>
    ''' Each IsNull flag is set by the matching Db.Get call. It decides whether the row column gets
    ''' DBNull or the read value.
    ''' </summary>
    Private m__DiscrepancyIDIsNull As Boolean
    Private m_DiscrepancyID As Long
    Private m__LocationIDIsNull As Boolean
    Private m_LocationID As Long
    Private m__SiteIDIsNull As Boolean
    Private m_SiteID As Long
    Private m__DiscrepancyStatusIDIsNull As Boolean
    Private m_DiscrepancyStatusID As Long
    Private m__DiscrepancyAssetNoIsNull As Boolean
    Private m_DiscrepancyAssetNo As String
    Private m__DiscrepancyStatusDescriptionIsNull As Boolean
    Private m_DiscrepancyStatusDescription As String

    ''' <summary>
    ''' Created once in the constructor and shared by every query of this instance.
    ''' </summary>
    Dim dsDefault As Deklarit.Data.DataStore
    Dim resourceManager As System.Resources.ResourceManager
    Dim resourceManagerTables As System.Resources.ResourceManager
    Dim connDefault As Deklarit.Data.ReadWriteConnection
    ''' <summary>
    ''' Select1 runs the COUNT query and Select2 runs the row query. Each has its own reader.
    ''' </summary>
    Dim cmeaDiscrepancySelect1 As Deklarit.Data.ReadWriteCommand
    Dim eaDiscrepancySelect1 As System.Data.IDataReader
    Dim cmeaDiscrepancySelect2 As Deklarit.Data.ReadWriteCommand
    Dim eaDiscrepancySelect2 As System.Data.IDataReader

#End Region


#Region " Properties and methods "

    Public Sub New()
        ' Every Fill, FillPage and GetRecordCount uses this single data store. Cleanup disposes it.
        dsDefault = New Deklarit.Data.DataStore(New Deklarit.Data.SqlServer2005Handler(), "System.Data.SqlClient", ZenlaRix.Configuration.ConnectionString, DeklaritTransaction.TransactionSlotName)

        ' Order starts empty, so both order strings are "" here and are recomputed on every Fill
        ' and FillPage.
        Init_order_Eadiscrepancy()
        orderString = GetOrderString(Order, True)
        reverseOrderString = GetOrderString(Order, False)

    End Sub

    Public Property Transaction() As IDbTransaction
        Get
            Transaction = Me.daCurrentTransaction
        End Get
        Set(ByVal Value As IDbTransaction)
            Me.daCurrentTransaction = Value
        End Set
    End Property

    ''' <summary>
    ''' Read again at each Fill and FillPage, so changes take effect on the next call. Every item
    ''' must be an OrderAttribute, because GetOrderString casts each one.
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
        ' With an empty list the separator stays "" and the loop adds nothing, so the result is
        ' "".
        If ListOrder.Count > 0 Then
            strSep = " ORDER BY "
        End If

        Dim currentOrder As OrderAttribute
        For Each currentOrder In ListOrder
            ' Example: with Order holding SiteID ascending and then DiscrepancyID descending, True
            ' gives " ORDER BY  T2.[SiteID],  TM1.[DiscrepancyID] DESC". False gives " ORDER BY
            ' T2.[SiteID] DESC,  TM1.[DiscrepancyID]".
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
    ''' Always reports Passthrough. The setter discards any value given.
    ''' </summary>
    Public Property MissingMappingAction As MissingMappingAction Implements System.Data.IDataAdapter.MissingMappingAction
        Get
            Return System.Data.MissingMappingAction.Passthrough
        End Get
        Set(value As MissingMappingAction)

        End Set
    End Property

    ''' <summary>
    ''' Always reports Ignore. The setter discards any value given.
    ''' </summary>
    Public Property MissingSchemaAction As MissingSchemaAction Implements System.Data.IDataAdapter.MissingSchemaAction
        Get
            Return System.Data.MissingSchemaAction.Ignore
        End Get
        Set(value As MissingSchemaAction)

        End Set
    End Property

    ''' <summary>
    ''' A new empty collection on every get, so mappings added to it are not kept.
    ''' </summary>
    Public ReadOnly Property TableMappings As ITableMappingCollection Implements System.Data.IDataAdapter.TableMappings
        Get
            Return New DataTableMappingCollection()
        End Get
    End Property

    ''' <summary>
    ''' Reads no schema from the database and ignores schemaType. It returns the tables already
    ''' present in the dataset.
    ''' </summary>
    Public Overridable Function FillSchema(dataSet As DataSet, schemaType As SchemaType) As DataTable() Implements System.Data.IDataAdapter.FillSchema
        Dim tableArray(dataSet.Tables.Count - 1) As DataTable
        dataSet.Tables.CopyTo(tableArray, 0)
        Return tableArray
    End Function

    Public Overridable Function Update(dataSet As DataSet) As Integer Implements System.Data.IDataAdapter.Update
        Throw New InvalidOperationException
    End Function

    ''' <summary>
    ''' Created once; SetFillParameters keeps the values of the last call with criteria, which the
    ''' Fill and FillPage overloads without criteria read back.
    ''' </summary>
    Public Overridable Function GetFillParameters() As IDataParameter() Implements System.Data.IDataAdapter.GetFillParameters
        If fillDataParameters Is Nothing Then

            ' These parameter objects only carry values between calls. The commands get their own
            ' parameters from the data store.
            Dim dbProvider As DbProviderFactory = DbProviderFactories.GetFactory("System.Data.SqlClient")
            Dim paramintLocationID As DbParameter
            paramintLocationID = dbProvider.CreateParameter()
            paramintLocationID.ParameterName = "intLocationID"
            paramintLocationID.DbType = DbType.Int32
            Dim paramstrDiscrepancyAssetNo As DbParameter
            paramstrDiscrepancyAssetNo = dbProvider.CreateParameter()
            paramstrDiscrepancyAssetNo.ParameterName = "strDiscrepancyAssetNo"
            paramstrDiscrepancyAssetNo.DbType = DbType.String
            Dim paramstrStatusDescription As DbParameter
            paramstrStatusDescription = dbProvider.CreateParameter()
            paramstrStatusDescription.ParameterName = "strStatusDescription"
            paramstrStatusDescription.DbType = DbType.String

            ' This order must match the indexes used by SetFillParameters and by the overloads
            ' without criteria.
            fillDataParameters = {paramintLocationID, paramstrDiscrepancyAssetNo, paramstrStatusDescription}

        End If

        Return fillDataParameters
    End Function

    Private Sub SetFillParameters(ByVal intLocationID As Integer, ByVal strDiscrepancyAssetNo As String, ByVal strStatusDescription As String)
        ' Creates the array on first use so that the three indexes below exist.
        GetFillParameters()
        fillDataParameters(0).Value = intLocationID
        fillDataParameters(1).Value = strDiscrepancyAssetNo
        fillDataParameters(2).Value = strStatusDescription
    End Sub

    ''' <summary>
    ''' Returns 0, not the number of rows read.
    ''' </summary>
    Public Overridable Function Fill(ByVal dataSet As vwDiscrepancyDataSet, ByVal intLocationID As Integer, ByVal strDiscrepancyAssetNo As String, ByVal strStatusDescription As String) As Integer Implements IvwDiscrepancyDataAdapter.Fill
        ' Initialize runs before the connection is taken: it may pick up the thread's transaction.
        Initialize()
        ' Uses the transaction Initialize may have just picked up. Nothing is passed when neither
        ' the caller nor the thread slot supplied one.
        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)
        Me.vwDiscrepancySet = dataSet
        SetFillParameters(intLocationID, strDiscrepancyAssetNo, strStatusDescription)

        ' These copies must be set after Initialize, which clears them. They are what
        ' executePrivate binds.
        AV8intLoca = intLocationID
        AV9strDisc = strDiscrepancyAssetNo
        AV10strSta = strStatusDescription

        ' Recomputed here so that changes made to Order after construction are used.
        orderString = GetOrderString(Order, True)
        reverseOrderString = GetOrderString(Order, False)

        Try

            ' startRow 0 with maxRows -1 selects the whole result with no TOP.
            executePrivate(0, -1)


        Finally

            ' Runs even when executePrivate throws. On the normal path executePrivate has already
            ' called Cleanup at its end.
            Me.Cleanup()

        End Try

        Return 0

    End Function

    ''' <summary>
    ''' Example: startRow 20 with maxRows 10 asks for the 21st to 30th rows in Order. Like Fill, it
    ''' returns 0.
    ''' </summary>
    Public Overridable Function FillPage(ByVal dataSet As vwDiscrepancyDataSet, ByVal intLocationID As Integer, ByVal strDiscrepancyAssetNo As String, ByVal strStatusDescription As String, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer Implements IvwDiscrepancyDataAdapter.FillPage
        Initialize()
        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)
        Me.vwDiscrepancySet = dataSet
        SetFillParameters(intLocationID, strDiscrepancyAssetNo, strStatusDescription)

        AV8intLoca = intLocationID
        AV9strDisc = strDiscrepancyAssetNo
        AV10strSta = strStatusDescription

        orderString = GetOrderString(Order, True)
        reverseOrderString = GetOrderString(Order, False)

        Try

            executePrivate(startRow, maxRows)


        Finally

            Me.Cleanup()

        End Try

        Return 0

    End Function

    ''' <summary>
    ''' The count uses the same conditions as Fill, without Filter.
    ''' </summary>
    Public Overridable Function GetRecordCount(ByVal intLocationID As Integer, ByVal strDiscrepancyAssetNo As String, ByVal strStatusDescription As String) As Integer Implements IvwDiscrepancyDataAdapter.GetRecordCount
        ' Does not call Initialize, so the count uses whatever Transaction already holds.
        Dim intReturnValue As Integer

        Try
            ' Storing the criteria here also makes them the ones that a later Fill or FillPage
            ' without criteria will use.
            SetFillParameters(intLocationID, strDiscrepancyAssetNo, strStatusDescription)
            intReturnValue = GetInternalRecordCount(intLocationID, strDiscrepancyAssetNo, strStatusDescription)

        Finally

            Me.Cleanup()

        End Try

        Return intReturnValue
    End Function

    Private Function GetInternalRecordCount(ByVal intLocationID As Integer, ByVal strDiscrepancyAssetNo As String, ByVal strStatusDescription As String) As Integer

        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)
        ' The same three conditions as the row query, written with alias T1 instead of TM1. The
        ' Filter text is not included.
        Dim whereString As String = " WHERE (T1.[LocationID] = @intLocationID) AND (T1.[DiscrepancyAssetNo] like '%' + @strDiscrepancyAssetNo + '%') AND (T3.[DiscrepancyStatusDescription] like '%' + @strStatusDescription + '%')"

        scmdbuf = "SELECT COUNT(*) FROM (([eaDiscrepancy] T1 INNER JOIN [eaLocation] T2 ON T2.[LocationID] = T1.[LocationID]) INNER JOIN [DiscrepancyStatus] T3 ON T3.[DiscrepancyStatusID] = T1.[DiscrepancyStatusID])" & whereString & "  "
        cmeaDiscrepancySelect1 = connDefault.GetCommand(scmdbuf, False)

        ' Parameters are added only when the command has none, so a command handed back with
        ' parameters already set does not get a second set.
        If cmeaDiscrepancySelect1.IDbCommand.Parameters.Count = 0 Then
            cmeaDiscrepancySelect1.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@intLocationID", System.Data.DbType.Int32))
            cmeaDiscrepancySelect1.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@strDiscrepancyAssetNo", System.Data.DbType.String, 50))
            cmeaDiscrepancySelect1.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@strStatusDescription", System.Data.DbType.String, 50))
        End If

        ' Trailing blanks go and the value is padded to the parameter size with '%': inside
        ' LIKE '%' + @p + '%' the padding matches anything, so an empty value matches every row.
        lV9strDisc = StringUtil.PadRight(StringUtil.RTrim(strDiscrepancyAssetNo), 50, "%")
        lV10strSta = StringUtil.PadRight(StringUtil.RTrim(strStatusDescription), 50, "%")

        cmeaDiscrepancySelect1.SetParameter(0, intLocationID)
        cmeaDiscrepancySelect1.SetParameter(1, lV9strDisc)
        cmeaDiscrepancySelect1.SetParameter(2, lV10strSta)
        cmeaDiscrepancySelect1.ErrorMask = cmeaDiscrepancySelect1.ErrorMask Or Deklarit.Data.ErrorMask.NoDataFound
        eaDiscrepancySelect1 = cmeaDiscrepancySelect1.FetchData()

        ' A null count is treated as 0.
        If eaDiscrepancySelect1.IsDBNull(0) Then
            m_RecordCount = 0
        Else
            m_RecordCount = eaDiscrepancySelect1.GetInt32(0)
        End If

        ' The reader is closed before returning. executePrivate calls this method while building a
        ' page and afterwards opens its own reader.
        eaDiscrepancySelect1.Close()

        Return m_RecordCount

    End Function

    ''' <summary>
    ''' A DataSet that is not a vwDiscrepancyDataSet is filled through a temporary typed set and then
    ''' merged in.
    ''' </summary>
    Public Overridable Function Fill(ByVal dataSet As DataSet) As Integer Implements System.Data.IDataAdapter.Fill, IvwDiscrepancyDataAdapter.Fill
        ' A typed set is filled directly. Any other DataSet gives Nothing here and takes the merge
        ' path.
        Me.vwDiscrepancySet = TryCast(dataSet, vwDiscrepancyDataSet)
        If Not vwDiscrepancySet Is Nothing Then
            ' This overload needs criteria stored by an earlier call. Without them it throws
            ' ArgumentException.
            Return Fill(vwDiscrepancySet)
        Else
            vwDiscrepancySet = New vwDiscrepancyDataSet
            Fill(vwDiscrepancySet)
            ' Merge copies the eaDiscrepancy rows into the caller's set, which may lack that table
            ' beforehand.
            dataSet.Merge(vwDiscrepancySet)
            Return 0
        End If

    End Function

    Public Overridable Function FillPage(ByVal dataSet As DataSet, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer Implements IvwDiscrepancyDataAdapter.FillPage
        Me.vwDiscrepancySet = TryCast(dataSet, vwDiscrepancyDataSet)
        If Not vwDiscrepancySet Is Nothing Then
            Return FillPage(vwDiscrepancySet, startRow, maxRows)
        Else
            vwDiscrepancySet = New vwDiscrepancyDataSet
            FillPage(vwDiscrepancySet, startRow, maxRows)
            dataSet.Merge(vwDiscrepancySet)
            Return 0
        End If

    End Function

    ''' <summary>
    ''' Reads the criteria of the last call that had them; with none before, it throws
    ''' ArgumentException.
    ''' </summary>
    Public Overridable Function Fill(ByVal dataSet As vwDiscrepancyDataSet) As Integer Implements IvwDiscrepancyDataAdapter.Fill
        If (Not Me.fillDataParameters Is Nothing) Then
            ' The stored values go through ToString. For example, a location of 42 is stored as an
            ' Integer, becomes "42" and is parsed back to 42.
            Fill(dataSet, Int32.Parse(Me.fillDataParameters(0).Value.ToString), Me.fillDataParameters(1).Value.ToString, Me.fillDataParameters(2).Value.ToString)
        Else
            Throw New ArgumentException
        End If
        Return 0
    End Function

    Public Overridable Function FillPage(ByVal dataSet As vwDiscrepancyDataSet, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer Implements IvwDiscrepancyDataAdapter.FillPage
        If (Not Me.fillDataParameters Is Nothing) Then
            FillPage(dataSet, Int32.Parse(Me.fillDataParameters(0).Value.ToString), Me.fillDataParameters(1).Value.ToString, Me.fillDataParameters(2).Value.ToString, startRow, maxRows)
        Else
            Throw New ArgumentException
        End If
        Return 0
    End Function

    ''' <summary>
    ''' Expects Fill or FillPage to have set connDefault, vwDiscrepancySet and the criteria first. A
    ''' negative maxRows reads every row, startRow 0 takes the first maxRows rows, and any other
    ''' startRow skips the keys of the first startRow rows.
    ''' </summary>
    Public Sub executePrivate(ByVal startRow As Integer, ByVal maxRows As Integer)

        ' The text from Filter is put straight between WHERE and the conditions.
        m_WhereString = " WHERE " & filterString & "  (TM1.[LocationID] = @intLocationID) AND (TM1.[DiscrepancyAssetNo] like '%' + @strDiscrepancyAssetNo + '%') AND (T3.[DiscrepancyStatusDescription] like '%' + @strStatusDescription + '%')"

        ' A negative maxRows reads every matching row, with only the Filter, the conditions and
        ' the order.
        If maxRows < 0 Then scmdbuf = "SELECT TM1.[DiscrepancyID], TM1.[LocationID], T2.[SiteID], TM1.[DiscrepancyStatusID], TM1.[DiscrepancyAssetNo], T3.[DiscrepancyStatusDescription] FROM (([eaDiscrepancy] TM1 INNER JOIN [eaLocation] T2 ON T2.[LocationID] = TM1.[LocationID]) INNER JOIN [DiscrepancyStatus] T3 ON T3.[DiscrepancyStatusID] = TM1.[DiscrepancyStatusID])" & _
                m_WhereString & "" & _
                 orderString & " "
        If maxRows >= 0 Then
            If startRow = 0 Then
                ' Example: maxRows 10 gives "SELECT TOP 10". maxRows 0 gives TOP 0 and adds no
                ' rows.
                scmdbuf = "SELECT TOP " & maxRows.ToString & "  TM1.[DiscrepancyID], TM1.[LocationID], T2.[SiteID], TM1.[DiscrepancyStatusID], TM1.[DiscrepancyAssetNo], T3.[DiscrepancyStatusDescription] FROM (([eaDiscrepancy] TM1 INNER JOIN [eaLocation] T2 ON T2.[LocationID] = TM1.[LocationID]) INNER JOIN [DiscrepancyStatus] T3 ON T3.[DiscrepancyStatusID] = TM1.[DiscrepancyStatusID])" & _
                      m_WhereString & "" & _
                      orderString & ""
            Else
                ' m_WhereString always starts with " WHERE " at this point, so this test is False
                ' and the separator becomes " AND ".
                If (m_WhereString.TrimEnd(" "c) = "".TrimEnd(" "c)) Then
                    sWhereSep = " WHERE "
                Else
                    sWhereSep = " AND "
                End If
                Dim lCntAux2 As Integer
                ' Counts with the three criteria only. The Filter text does not take part in this
                ' count.
                lCntAux2 = GetInternalRecordCount(AV8intLoca, AV9strDisc, AV10strSta)
                ' Number of rows left for this page; with none, the dataset is left unchanged.
                m_TopRowCount = CType(IIf((lCntAux2 >= (startRow + maxRows)), maxRows, IIf((lCntAux2 >= startRow), lCntAux2 - startRow, 0)), Integer)
                ' Example: with 25 matching rows and maxRows 10, startRow 20 gives 5 rows and
                ' startRow 30 gives 0. In the second case the method returns before any query, and
                ' the caller's Finally still runs Cleanup.
                If m_TopRowCount = 0 Then Exit Sub
                ' Three nested queries. The innermost takes the keys of the first startRow rows in
                ' Order, the middle one takes the next maxRows keys not among them, and the outer
                ' one reads those rows in Order. This relies on DiscrepancyID being unique and on
                ' Order giving the same sequence each time.
                scmdbuf = "SELECT TM1.[DiscrepancyID], TM1.[LocationID], T2.[SiteID], TM1.[DiscrepancyStatusID], TM1.[DiscrepancyAssetNo], T3.[DiscrepancyStatusDescription] FROM (([eaDiscrepancy] TM1 INNER JOIN [eaLocation] T2 ON T2.[LocationID] = TM1.[LocationID]) INNER JOIN [DiscrepancyStatus] T3 ON T3.[DiscrepancyStatusID] = TM1.[DiscrepancyStatusID])" & _
                " WHERE TM1.[DiscrepancyID] IN ( SELECT TOP " & maxRows.ToString & " TM1.[DiscrepancyID]  FROM (([eaDiscrepancy] TM1 INNER JOIN [eaLocation] T2 ON T2.[LocationID] = TM1.[LocationID]) INNER JOIN [DiscrepancyStatus] T3 ON T3.[DiscrepancyStatusID] = TM1.[DiscrepancyStatusID])" & _
                      m_WhereString & "" & _
                     sWhereSep & "TM1.[DiscrepancyID] NOT IN ( SELECT TOP " & startRow.ToString & " TM1.[DiscrepancyID]  FROM (([eaDiscrepancy] TM1 INNER JOIN [eaLocation] T2 ON T2.[LocationID] = TM1.[LocationID]) INNER JOIN [DiscrepancyStatus] T3 ON T3.[DiscrepancyStatusID] = TM1.[DiscrepancyStatusID])" & _
                      m_WhereString & "" & _
                       orderString & ")" & _
                      orderString & ")" & _
                      orderString & ""
            End If
        End If

        cmeaDiscrepancySelect2 = connDefault.GetCommand(scmdbuf, False)

        ' As for the count command, parameters are added only to a command that has none.
        If cmeaDiscrepancySelect2.IDbCommand.Parameters.Count = 0 Then
            cmeaDiscrepancySelect2.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@intLocationID", System.Data.DbType.Int32))
            cmeaDiscrepancySelect2.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@strDiscrepancyAssetNo", System.Data.DbType.String, 50))
            cmeaDiscrepancySelect2.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@strStatusDescription", System.Data.DbType.String, 50))
        End If

        ' Trailing blanks go and the value is padded to the parameter size with '%': inside
        ' LIKE '%' + @p + '%' the padding matches anything, so an empty value matches every row.
        lV9strDisc = StringUtil.PadRight(StringUtil.RTrim(AV9strDisc), 50, "%")
        lV10strSta = StringUtil.PadRight(StringUtil.RTrim(AV10strSta), 50, "%")

        ' Binds the AV copies set by Fill or FillPage, not the values held in fillDataParameters.
        cmeaDiscrepancySelect2.SetParameter(0, AV8intLoca)
        cmeaDiscrepancySelect2.SetParameter(1, lV9strDisc)
        cmeaDiscrepancySelect2.SetParameter(2, lV10strSta)
        cmeaDiscrepancySelect2.ErrorMask = cmeaDiscrepancySelect2.ErrorMask Or Deklarit.Data.ErrorMask.NoDataFound
        eaDiscrepancySelect2 = cmeaDiscrepancySelect2.FetchData()

        Dim rowCount As Integer = 0

        ' HasMoreRows is checked before each row and refreshed by Read after it. With maxRows -1,
        ' rowCount never equals it, so the loop reads to the end.
        While cmeaDiscrepancySelect2.HasMoreRows AndAlso (rowCount <> maxRows)

            m_DiscrepancyID = dsDefault.Db.GetInt64(eaDiscrepancySelect2, 0, m__DiscrepancyIDIsNull)
            m_LocationID = dsDefault.Db.GetInt64(eaDiscrepancySelect2, 1, m__LocationIDIsNull)
            m_SiteID = dsDefault.Db.GetInt64(eaDiscrepancySelect2, 2, m__SiteIDIsNull)
            m_DiscrepancyStatusID = dsDefault.Db.GetInt64(eaDiscrepancySelect2, 3, m__DiscrepancyStatusIDIsNull)
            m_DiscrepancyAssetNo = dsDefault.Db.GetString(eaDiscrepancySelect2, 4, m__DiscrepancyAssetNoIsNull)
            m_DiscrepancyStatusDescription = dsDefault.Db.GetString(eaDiscrepancySelect2, 5, m__DiscrepancyStatusDescriptionIsNull)

            ' The new row is detached until AddRowEadiscrepancy adds it to the table.
            roweaDiscrepancy = vwDiscrepancySet.eaDiscrepancy.NeweaDiscrepancyRow

            ' Each null flag picks DBNull, so the column stays empty rather than taking 0 or "".
            roweaDiscrepancy("DiscrepancyID") = IIf(m__DiscrepancyIDIsNull, Convert.DBNull, m_DiscrepancyID)
            roweaDiscrepancy("LocationID") = IIf(m__LocationIDIsNull, Convert.DBNull, m_LocationID)
            roweaDiscrepancy("SiteID") = IIf(m__SiteIDIsNull, Convert.DBNull, m_SiteID)
            roweaDiscrepancy("DiscrepancyStatusID") = IIf(m__DiscrepancyStatusIDIsNull, Convert.DBNull, m_DiscrepancyStatusID)
            roweaDiscrepancy("DiscrepancyAssetNo") = IIf(m__DiscrepancyAssetNoIsNull, Convert.DBNull, m_DiscrepancyAssetNo)
            roweaDiscrepancy("DiscrepancyStatusDescription") = IIf(m__DiscrepancyStatusDescriptionIsNull, Convert.DBNull, m_DiscrepancyStatusDescription)

            AddRowEadiscrepancy()
            rowCount += 1
            cmeaDiscrepancySelect2.HasMoreRows = eaDiscrepancySelect2.Read()
        End While


        eaDiscrepancySelect2.Close()

        ' Releases the data store once the rows are copied. The callers' Finally blocks call
        ' Cleanup as well.
        Cleanup()

    End Sub


    Protected Sub Cleanup()

        dsDefault.Dispose()

    End Sub

    ' add row to the table eaDiscrepancy
    Private Sub AddRowEadiscrepancy()

        vwDiscrepancySet.eaDiscrepancy.AddeaDiscrepancyRow(roweaDiscrepancy)
        ' Marks the added row Unchanged, so GetChanges on the filled set does not report rows read
        ' here.
        roweaDiscrepancy.AcceptChanges()

    End Sub

    ''' <summary>
    ''' The value is put into the WHERE clause of every later Fill and FillPage, before the
    ''' conditions of this provider.
    ''' </summary>
    Public Property [Filter]() As String Implements IvwDiscrepancyDataAdapter.Filter
        Get
            [Filter] = Me.filterCondition
        End Get
        Set(ByVal Value As String)
            Me.filterCondition = Value
            ' The getter returns the unconverted text. Only the converted filterString is placed
            ' into queries.
            Me.filterString = Deklarit.Data.QueryHelper.AddFilterString(Me.filterCondition)
        End Set
    End Property

    Private Sub Init_order_Eadiscrepancy()

        ' Any earlier order list is replaced by an empty one.
        Order = New ArrayList

    End Sub

    Public Shared Function GetAttributeName(ByVal attribute As Attribute) As String
        ' The enum value is the array index. A value outside 0 to 5 throws
        ' IndexOutOfRangeException.
        Return attributeNames(CInt(attribute))
    End Function

#End Region

    ''' <summary>
    ''' Values 0 to 5 match the positions in attributeNames, so any reordering must be made in both
    ''' places.
    ''' </summary>
    Public Enum Attribute
        DiscrepancyID

        LocationID

        SiteID

        DiscrepancyStatusID

        DiscrepancyAssetNo

        DiscrepancyStatusDescription

    End Enum

    ''' <summary>
    ''' One sort column for Order. The column text is resolved once, at construction, from
    ''' attributeNames.
    ''' </summary>
    Public Class OrderAttribute
        Public OrderAttributeName As Attribute
        Public OrderAttributeAscending As Boolean
        Public OrderAttributeString As String

        Public Sub New(ByVal orderAttributeName As Attribute, ByVal orderAttributeAscending As Boolean)
            Me.OrderAttributeName = orderAttributeName
            Me.OrderAttributeAscending = orderAttributeAscending
            Me.OrderAttributeString = vwDiscrepancyDataAdapter.attributeNames(Me.OrderAttributeName)
        End Sub

        ''' <summary>
        ''' Sorts ascending, the same as passing True to the two-argument constructor.
        ''' </summary>
        Public Sub New(ByVal orderAttributeName As Attribute)
            Me.OrderAttributeName = orderAttributeName
            Me.OrderAttributeAscending = True
            Me.OrderAttributeString = vwDiscrepancyDataAdapter.attributeNames(Me.OrderAttributeName)
        End Sub

    End Class

    ''' <summary>
    ''' Clears the fields of the previous call so that stale criteria, SQL text or null flags are
    ''' not reused.
    ''' </summary>
    Private Sub Initialize()
        resourceManager = Deklarit.Utils.ResourceManager.Instance
        resourceManagerTables = New System.Resources.ResourceManager("Tables", System.Reflection.Assembly.GetExecutingAssembly)

        AV8intLoca = 0
        AV9strDisc = ""
        AV10strSta = ""
        scmdbuf = ""
        m_WhereString = ""
        lV9strDisc = ""
        lV10strSta = ""

        m_RecordCount = 0
        sWhereSep = ""

        m_TopRowCount = 0

        m__DiscrepancyIDIsNull = False
        m_DiscrepancyID = 0
        m__LocationIDIsNull = False
        m_LocationID = 0
        m__SiteIDIsNull = False
        m_SiteID = 0
        m__DiscrepancyStatusIDIsNull = False
        m_DiscrepancyStatusID = 0
        m__DiscrepancyAssetNoIsNull = False
        m_DiscrepancyAssetNo = ""
        m__DiscrepancyStatusDescriptionIsNull = False
        m_DiscrepancyStatusDescription = ""

        ' Takes the thread's transaction only when none is set. Once set, it stays for every later
        ' call on this instance.
        If Transaction Is Nothing Then
            Transaction = CType(System.Threading.Thread.GetData(System.Threading.Thread.GetNamedDataSlot(DeklaritTransaction.TransactionSlotName)), System.Data.IDbTransaction)
        End If

    End Sub

End Class
