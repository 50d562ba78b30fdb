' Reads salutation rows (ID and name) from the xSalutation table whose name contains a given text,
' and either counts them or copies them into a vwSaluteDataSet, all at once or one page at a time.
' Every Fill and FillPage overload ends up in the overload that takes the search text. That
' overload stores the text in fillDataParameters and AV8strSalu, rebuilds the ORDER BY text from
' Order, and calls executePrivate, which builds the SQL, binds the padded text and copies each
' row. Per-call state (connection, commands, readers, row buffers) lives in instance fields that
' Initialize resets. Update throws, and the other IDataAdapter members return fixed values.
Option Strict Off
Option Explicit On

Imports System
Imports System.Data
Imports System.Data.Common
Imports System.Collections
Imports Deklarit.Data
Imports Deklarit.Utils
Imports System.Resources
Imports System.Reflection
Imports System.Globalization
Imports System.Threading

''' <summary>
''' Read-only adapter that counts salutations narrowed by their name, or loads them into a
''' vwSaluteDataSet.
''' </summary>
Public Class vwSaluteDataAdapter

    Implements System.Data.IDataAdapter
    Implements IvwSaluteDataAdapter

    ''' <summary>
    ''' The DataStore uses the SQL Server 2005 handler, the SqlClient provider and the configured
    ''' connection string. Order starts as SalutationID ascending, and both order strings are built
    ''' here so they hold a value before any fill; each fill rebuilds them.
    ''' </summary>
    Public Sub New()
        dsDefault = New DataStore(New Deklarit.Data.SqlServer2005Handler, "System.Data.SqlClient", ZenlaRix.Configuration.ConnectionString, DeklaritTransaction.TransactionSlotName)
        Init_order_Xsalutation()
        orderString = GetOrderString(Order, True)
        reverseOrderString = GetOrderString(Order, False)
    End Sub

#Region " Transaction Property "
    ''' <summary>
    ''' When left Nothing, Initialize copies the transaction from the thread's named data slot at
    ''' the start of Fill or FillPage, and GetReadWriteConnection receives whatever is held here.
    ''' </summary>
    Public Property Transaction() As System.Data.IDbTransaction
        Get
            Return daCurrentTransaction
        End Get
        Set(ByVal Value As System.Data.IDbTransaction)
            daCurrentTransaction = Value
        End Set
    End Property
    Private daCurrentTransaction As IDbTransaction
#End Region

#Region " Order Property "
    ''' <summary>
    ''' Order is read by GetOrderString at each Fill or FillPage, so a change takes effect at the
    ''' next fill. It must not be Nothing, since GetOrderString reads its Count.
    ''' </summary>
    Public Property Order() As ArrayList
        Get
            Return orderArray
        End Get
        Set(ByVal Value As ArrayList)
            orderArray = Value
        End Set
    End Property
    Private orderArray As ArrayList
    ''' <summary>
    ''' Entries whose flag differs from AscendingOrder get DESC, and an empty list gives "".
    ''' </summary>
    Public Shared Function GetOrderString(ByVal ListOrder As ArrayList, ByVal AscendingOrder As Boolean) As String
        ' Example: [SalutationID ascending, SalutationName descending] with AscendingOrder True
        ' gives " ORDER BY  TM1.[SalutationID],  TM1.[SalutationName] DESC". With False it gives "
        ' ORDER BY  TM1.[SalutationID] DESC,  TM1.[SalutationName]".
        Dim _orderString As String = ""
        Dim LinkOrder As String = ""
        If ListOrder.Count > 0 Then LinkOrder = " ORDER BY "
        ' Iterate Instances
        For Each OrderAttribute As OrderAttribute In ListOrder
            ' To Add Ascending/Descending Attributes Changes These Lines
            If OrderAttribute.OrderAttributeAscending = AscendingOrder Then
                _orderString = _orderString & LinkOrder & " " & OrderAttribute.OrderAttributeString
            Else
                _orderString = _orderString & LinkOrder & " " & OrderAttribute.OrderAttributeString & " DESC"
            End If
            ' After the first entry the separator becomes a comma, so ORDER BY is written only
            ' once.
            LinkOrder = ", "
        Next
        Return _orderString
    End Function
    ''' <summary>
    ''' orderString is the text placed into every query shape built by executePrivate.
    ''' </summary>
    Private orderString, reverseOrderString As String
    ' Key values
    ' Non key values
    Dim AV8strSalu As String
    Dim lV8strSalu As String

    ''' <summary>
    ''' The SQL column text is looked up once, at construction, from attributeNames by the enum's
    ''' integer value. An Attribute value outside the enum would fail that index.
    ''' </summary>
    Public Class OrderAttribute
        Public Sub New(ByVal orderAttributeName As Attribute, ByVal orderAttributeAscending As Boolean)
            Me.OrderAttributeName = orderAttributeName
            Me.OrderAttributeAscending = orderAttributeAscending
            OrderAttributeString = attributeNames(Me.OrderAttributeName)
        End Sub
        ''' <summary>
        ''' Without a direction, the attribute sorts ascending.
        ''' </summary>
        Public Sub New(ByVal orderAttributeName As Attribute)
            Me.OrderAttributeName = orderAttributeName
            Me.OrderAttributeAscending = True
            OrderAttributeString = attributeNames(Me.OrderAttributeName)
        End Sub
        Public OrderAttributeName As Attribute
        Public OrderAttributeAscending As Boolean
        Public OrderAttributeString As String
    End Class

#End Region

    ''' <summary>
    ''' The text is also stored in the fill parameters, so a later Fill(vwSaluteDataSet) without a
    ''' text reuses it. Cleanup runs even when the query throws.
    ''' </summary>
    Public Overridable Function GetRecordCount(ByVal strSalute As String) As Integer Implements IvwSaluteDataAdapter.GetRecordCount
        Try
            SetFillParameters(strSalute)
            GetRecordCount = GetInternalRecordCount(strSalute)
        Finally
            Cleanup()
        End Try
    End Function

    ''' <summary>
    ''' Initialize is not called here, so the transaction is not taken from the thread slot; the
    ''' query uses whatever daCurrentTransaction already holds.
    ''' </summary>
    Private Function GetInternalRecordCount(ByVal strSalute As String) As Integer
        ' Create Command
        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)
        ' Same fixed conditions as executePrivate, but with no Filter and no ORDER BY.
        Dim filterStringCond As String = " WHERE ([SalutationName] like '%' + @strSalute + '%')"
        scmdbuf = "SELECT COUNT(*) FROM [xSalutation]" + filterStringCond + "  "
        cmxSalutationSelect1 = connDefault.GetCommand(scmdbuf, False)
        ' @strSalute is added only when the command has no parameters yet, so a command that
        ' already carries it does not get a second one.
        If cmxSalutationSelect1.IDbCommand.Parameters.Count = 0 Then
            cmxSalutationSelect1.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@strSalute", DbType.String, 50))
        End If
        ' Each text is right-trimmed, then '%' is added up to 50 characters, e.g. "Lee" plus 47
        ' '%'. Inside LIKE '%' + @p + '%' the padding does not narrow the match, and an empty
        ' text matches every non-null value.
        lV8strSalu = StringUtil.PadRight(StringUtil.RTrim(strSalute), 50, "%")
        cmxSalutationSelect1.SetParameter(0, lV8strSalu)
        cmxSalutationSelect1.ErrorMask = cmxSalutationSelect1.ErrorMask Or Deklarit.Data.ErrorMask.SingleRow
        xSalutationSelect1 = cmxSalutationSelect1.FetchData()
        ' A NULL count is reported as 0.
        If xSalutationSelect1.IsDBNull(0) Then
            m_RecordCount = 0
        Else
            m_RecordCount = xSalutationSelect1.GetInt32(0)
        End If
        xSalutationSelect1.Close()
        Return m_RecordCount
    End Function

    ''' <summary>
    ''' A DataSet of another type is filled through a new vwSaluteDataSet
    ''' that is then merged into it. The return value is 0, not a row count.
    ''' </summary>
    Public Overridable Function Fill(ByVal dataSet As System.Data.DataSet) As Integer Implements System.Data.IDataAdapter.Fill, IvwSaluteDataAdapter.Fill
        ' TryCast yields Nothing for any other DataSet type instead of throwing, and the
        ' vwSaluteSet field is replaced on both paths.
        Me.vwSaluteSet = TryCast(dataSet, vwSaluteDataSet)
        If Not vwSaluteSet Is Nothing Then
            Return Fill(vwSaluteSet)
        Else
            Me.vwSaluteSet = New vwSaluteDataSet()
            ' This Fill reads the stored search text, so it throws ArgumentException unless an
            ' earlier call stored one.
            Fill(vwSaluteSet)
            dataSet.Merge(vwSaluteSet)
            Return 0
        End If
    End Function


#Region " FillPage() "
    ''' <summary>
    ''' Follows the same pattern as Fill(DataSet): a typed set is filled directly, and any other set
    ''' receives a merge from a fresh vwSaluteDataSet.
    ''' </summary>
    Public Overridable Function FillPage(ByVal dataSet As System.Data.DataSet, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer Implements IvwSaluteDataAdapter.FillPage
        Me.vwSaluteSet = TryCast(dataSet, vwSaluteDataSet)
        If Not vwSaluteSet Is Nothing Then
            Return FillPage(vwSaluteSet, startRow, maxRows)
        Else
            Me.vwSaluteSet = New vwSaluteDataSet()
            FillPage(vwSaluteSet, startRow, maxRows)
            dataSet.Merge(vwSaluteSet)
            Return 0
        End If
    End Function
#End Region

    ''' <summary>
    ''' Uses the values held in fillDataParameters, so an earlier call must have stored them. If
    ''' none are stored, this throws ArgumentException.
    ''' </summary>
    Public Overridable Function Fill(ByVal dataSet As vwSaluteDataSet) As Integer Implements IvwSaluteDataAdapter.Fill
        If Not fillDataParameters Is Nothing Then
            ' The stored text comes from the last GetRecordCount, or from a Fill or FillPage that
            ' took a text. Its Value is turned back into a string here.
            Fill(dataSet, fillDataParameters(0).Value.ToString())
        Else
            Throw New ArgumentException()
        End If
        Return 0
    End Function

    Public Overridable Function FillPage(ByVal dataSet As vwSaluteDataSet, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer Implements IvwSaluteDataAdapter.FillPage
        If Not fillDataParameters Is Nothing Then
            FillPage(dataSet, fillDataParameters(0).Value.ToString(), startRow, maxRows)
        Else
            Throw New ArgumentException()
        End If
        Return 0
    End Function


#Region " Fill() "

    ''' <summary>
    ''' Rows are appended to dataSet's xSalutation table, and rows already there are not removed
    ''' here. The return value is 0 whatever was loaded.
    ''' </summary>
    Public Overridable Function Fill(ByVal dataSet As vwSaluteDataSet, ByVal strSalute As String) As Integer Implements IvwSaluteDataAdapter.Fill
        ' Initialize must run before the connection is fetched, so that a transaction taken from
        ' the thread slot is the one passed to GetReadWriteConnection.
        Initialize()
        ' Create Command
        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)
        Me.vwSaluteSet = dataSet
        SetFillParameters(strSalute)
        ' AV8strSalu is set after Initialize because Initialize clears it to "".
        AV8strSalu = strSalute
        ' The order strings are rebuilt so that changes to Order made after construction are used.
        orderString = GetOrderString(Order, True)
        reverseOrderString = GetOrderString(Order, False)
        Try
            ' startRow 0 with maxRows -1 selects the unpaged query, and the read loop has no limit
            ' because RowCount never equals -1.
            executePrivate(0, -1)
        Finally
            Cleanup()
        End Try
        Return 0
    End Function

    Public Overridable Function FillPage(ByVal dataSet As vwSaluteDataSet, ByVal strSalute As String, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer Implements IvwSaluteDataAdapter.FillPage
        Initialize()
        ' Create Command
        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)
        Me.vwSaluteSet = dataSet
        SetFillParameters(strSalute)
        AV8strSalu = strSalute
        orderString = GetOrderString(Order, True)
        reverseOrderString = GetOrderString(Order, False)
        Try
            ' With maxRows 0 or more, the page limits are applied both in the SQL and in the read
            ' loop.
            executePrivate(startRow, maxRows)
        Finally
            Cleanup()
        End Try
        Return 0
    End Function

#End Region

#Region " Helper Sub-routines "
    ''' <summary>
    ''' The value that QueryHelper.AddFilterString made from Filter sits directly in front of the
    ''' fixed LIKE condition and is inserted into the SQL text rather than bound as a parameter.
    ''' </summary>
    Public Sub executePrivate(ByVal startRow As Integer, ByVal maxRows As Integer)
        m_WhereString = " WHERE " + filterString + "  (TM1.[SalutationName] like '%' + @strSalute + '%')"
        ' Create Command

        ' Paging implementation
        If maxRows >= 0 Then
            ' For the first page, TOP limits the rows. For example, maxRows 10 gives "SELECT TOP
            ' 10 …". maxRows 0 returns nothing, since the loop stops while RowCount equals 0.
            If startRow = 0 Then
                scmdbuf = "SELECT TOP " & maxRows.ToString() & "  TM1.[SalutationID], TM1.[SalutationName]  FROM [xSalutation] TM1" & m_WhereString + "" & orderString & ""
            Else
                If String.Compare(m_WhereString.TrimEnd(" "c), "".TrimEnd(" "c), False, CultureInfo.CurrentCulture) = 0 Then
                    sWhereSep = " WHERE "
                Else
                    sWhereSep = " AND "
                End If
                ' Example: startRow 20 and maxRows 10 give DK_PAGENUM BETWEEN 21 AND 30.
                ' ROW_NUMBER() OVER needs the ORDER BY held in orderString, so Order must not be
                ' empty for later pages. Only columns 0 and 1 are read, so DK_PAGENUM is ignored.
                scmdbuf = " SELECT * FROM ( SELECT  TM1.[SalutationID], TM1.[SalutationName], ROW_NUMBER() OVER  ( " + orderString + " ) AS DK_PAGENUM   FROM [xSalutation] TM1 " + m_WhereString + " ) AS DK_PAGE WHERE DK_PAGENUM BETWEEN " & (startRow + 1).ToString() & " AND " & (startRow + maxRows).ToString() & " "
            End If
        Else
            ' this was the standard code before paging was implemented
            scmdbuf = "SELECT TM1.[SalutationID], TM1.[SalutationName] FROM [xSalutation] TM1" + m_WhereString + "" + orderString + " "
        End If
        ' end of paging
        cmxSalutationSelect2 = connDefault.GetCommand(scmdbuf, False)
        If cmxSalutationSelect2.IDbCommand.Parameters.Count = 0 Then
            cmxSalutationSelect2.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@strSalute", DbType.String, 50))
        End If
        ' The text is padded the same way as in the count query, so both queries match the same
        ' names.
        lV8strSalu = StringUtil.PadRight(StringUtil.RTrim(AV8strSalu), 50, "%")
        cmxSalutationSelect2.SetParameter(0, lV8strSalu)
        cmxSalutationSelect2.ErrorMask = cmxSalutationSelect2.ErrorMask Or Deklarit.Data.ErrorMask.SingleRow
        xSalutationSelect2 = cmxSalutationSelect2.FetchData()
        Dim RowCount As Integer = 0
        ' The loop stops after maxRows rows or when the reader is exhausted. Each pass ends by
        ' setting HasMoreRows from Read().
        While (cmxSalutationSelect2.HasMoreRows AndAlso RowCount <> maxRows)
            ' The getters set the ByRef null flags, and the flags decide whether DBNull or the
            ' value goes into the row.
            m_SalutationID = dsDefault.Db.GetInt64(xSalutationSelect2, 0, m__SalutationIDIsNull)
            m_SalutationName = dsDefault.Db.GetString(xSalutationSelect2, 1, m__SalutationNameIsNull)
            rowxSalutation = vwSaluteSet.xSalutation.NewxSalutationRow()
            rowxSalutation.Item("SalutationID") = IIf(m__SalutationIDIsNull, System.Convert.DBNull, m_SalutationID)
            rowxSalutation.Item("SalutationName") = IIf(m__SalutationNameIsNull, System.Convert.DBNull, m_SalutationName)
            ' Each row is added and then accepted, so loaded rows are Unchanged, not Added.
            AddRowXsalutation()
            RowCount += 1
            cmxSalutationSelect2.HasMoreRows = xSalutationSelect2.Read()
        End While
        xSalutationSelect2.Close()
        ' Fill and FillPage call Cleanup again in their Finally blocks, which also covers an
        ' exception thrown before this line.
        Cleanup()
    End Sub

    ''' <summary>
    ''' Disposes the DataStore created in the constructor; GetRecordCount, Fill and FillPage all
    ''' finish through here.
    ''' </summary>
    Protected Sub Cleanup()
        dsDefault.Dispose()
    End Sub

    Private Sub AddRowXsalutation()
        vwSaluteSet.xSalutation.AddxSalutationRow(rowxSalutation)
        rowxSalutation.AcceptChanges()
    End Sub
#End Region

#Region " Filter Property "
    ''' <summary>
    ''' Only the Fill and FillPage queries use filterString; the count query does not.
    ''' </summary>
    Public Property Filter() As String Implements IvwSaluteDataAdapter.Filter
        Get
            Return filterCondition
        End Get
        Set(ByVal Value As String)
            filterCondition = Value
            filterString = Deklarit.Data.QueryHelper.AddFilterString(filterCondition)
        End Set
    End Property
    Private filterCondition As String
    Private filterString As String
    Private filterStringCond As String
#End Region

#Region " Init Order Array "
    ''' <summary>
    ''' Rows come ordered by SalutationID unless the caller changes Order before a fill.
    ''' </summary>
    Private Sub Init_order_Xsalutation()
        ' Replaces any existing Order list. Only the constructor calls this.
        Me.Order = New ArrayList()
        Order.Add(New OrderAttribute(Attribute.SalutationID, True))
    End Sub
#End Region

#Region " Attribute names "

    ''' <summary>
    ''' The order of these entries must match the Attribute values 0 and 1, because OrderAttribute
    ''' and GetAttributeName index this array by the enum.
    ''' </summary>
    Private Shared attributeNames() As String = New String() {"TM1.[SalutationID]", "TM1.[SalutationName]"}

    Public Enum Attribute
        ''' <summary>
        '''   <para>xSalutation.SalutationID</para>
        ''' </summary>
        SalutationID
        ''' <summary>
        '''   <para>xSalutation.SalutationName</para>
        ''' </summary>
        SalutationName
    End Enum

    ''' <summary>
    ''' For example, Attribute.SalutationName returns "TM1.[SalutationName]".
    ''' </summary>
    Public Shared Function GetAttributeName(ByVal attribute As Attribute) As String
        Return attributeNames(attribute)
    End Function
#End Region

    ''' <summary>
    ''' Resets every per-call field before a fill. A transaction taken from the thread slot stays in
    ''' Transaction for later calls on the same instance.
    ''' </summary>
    Private Sub Initialize()
        resourceManager = Deklarit.Utils.ResourceManager.Instance
        resourceManagerTables = New System.Resources.ResourceManager("Tables", System.Reflection.Assembly.GetExecutingAssembly())
        ' Program variables
        AV8strSalu = ""
        scmdbuf = ""
        m_WhereString = ""
        lV8strSalu = ""
        ' Physical variables
        m_RecordCount = Nothing
        sWhereSep = ""
        m__SalutationIDIsNull = False
        m_SalutationID = Nothing
        m__SalutationNameIsNull = False
        m_SalutationName = ""
        ' If the slot is empty, CType yields Nothing and Transaction stays unset.
        If Transaction Is Nothing Then
            Transaction = CType(Thread.GetData(Thread.GetNamedDataSlot(DeklaritTransaction.TransactionSlotName)), IDbTransaction)
        End If
    End Sub
    ' Dataset
    Dim vwSaluteSet As vwSaluteDataSet
    ' Status variables
    Dim m_RecordCount As Integer
    ' Temp variables
    Dim m_SalutationID As Int64
    Dim m_SalutationName As String
    Dim scmdbuf As String
    Dim m_WhereString As String
    Dim sWhereSep As String
    ' whether each field is null
    Dim m__SalutationIDIsNull As Boolean
    Dim m__SalutationNameIsNull As Boolean
    ' Rowtypes
    Dim rowxSalutation As vwSaluteDataSet.xSalutationRow
    ' Datastore attributes
    Dim dsDefault As DataStore
    Dim resourceManager As System.Resources.ResourceManager
    Dim resourceManagerTables As System.Resources.ResourceManager
    ' Connection objects
    Dim connDefault As ReadWriteConnection
    ' Command objects
    Dim cmxSalutationSelect1 As ReadWriteCommand
    Dim cmxSalutationSelect2 As ReadWriteCommand
    ' DataReader objects
    Dim xSalutationSelect1 As IDataReader
    Dim xSalutationSelect2 As IDataReader

#Region "IDataAdapter Implementation"

#Region " FillSchema() "
    Public Overridable Function FillSchema(ByVal dataSet As System.Data.DataSet, ByVal schemaType As System.Data.SchemaType) As System.Data.DataTable() Implements System.Data.IDataAdapter.FillSchema
        ' The database is not read and schemaType is ignored; the DataSet's existing tables are
        ' returned. With no tables, the bounds run from 0 to -1 and the array is empty.
        Dim dataTables(dataSet.Tables.Count - 1) As DataTable
        dataSet.Tables.CopyTo(dataTables, 0)
        Return dataTables
    End Function
#End Region

#Region " GetFillParameters() "

    ''' <summary>
    ''' One SqlClient parameter named "strSalute" is created lazily and cached, so every call
    ''' returns the same array and callers see the value SetFillParameters last stored.
    ''' </summary>
    Public Overridable Function GetFillParameters() As System.Data.IDataParameter() Implements System.Data.IDataAdapter.GetFillParameters
        If fillDataParameters Is Nothing Then

            Dim factory As DbProviderFactory = System.Data.Common.DbProviderFactories.GetFactory("System.Data.SqlClient")
            Dim fillDataParameterstrSalute As DbParameter = factory.CreateParameter()
            fillDataParameterstrSalute.ParameterName = "strSalute"
            fillDataParameterstrSalute.DbType = DbType.String

            fillDataParameters = New System.Data.Common.DbParameter() {fillDataParameterstrSalute}
        End If
        Return fillDataParameters
    End Function

    Private Sub SetFillParameters(ByVal strSalute As String)
        If fillDataParameters Is Nothing Then
            GetFillParameters()
        End If
        ' This stored value is what the Fill and FillPage overloads without a text read back.
        fillDataParameters(0).Value = strSalute
    End Sub

    Private fillDataParameters() As System.Data.Common.DbParameter

#End Region

#Region " Update() Implementation "

    ''' <summary>
    ''' The adapter is read-only, so Update always throws.
    ''' </summary>
    Public Overridable Function Update(ByVal dataSet As System.Data.DataSet) As Integer Implements System.Data.IDataAdapter.Update
        Throw New InvalidOperationException()
    End Function
#End Region

#Region " TableMappings property "
    Public ReadOnly Property TableMappings() As System.Data.ITableMappingCollection Implements System.Data.IDataAdapter.TableMappings
        Get
            ' A new empty collection is returned on each read, so mappings added to it are not
            ' kept.
            Return New Data.Common.DataTableMappingCollection()
        End Get
    End Property
#End Region

#Region " MissingMappingAction property "
    ''' <summary>
    ''' The setter discards its value, and Passthrough is always returned.
    ''' </summary>
    Public Property MissingMappingAction() As System.Data.MissingMappingAction Implements System.Data.IDataAdapter.MissingMappingAction
        Get
            Return System.Data.MissingMappingAction.Passthrough
        End Get
        Set(ByVal Value As System.Data.MissingMappingAction)
        End Set
    End Property
#End Region

#Region " MissingSchemaAction property "
    ''' <summary>
    ''' The setter discards its value, and Ignore is always returned.
    ''' </summary>
    Public Property MissingSchemaAction() As System.Data.MissingSchemaAction Implements System.Data.IDataAdapter.MissingSchemaAction
        Get
            Return System.Data.MissingSchemaAction.Ignore
        End Get
        Set(ByVal Value As System.Data.MissingSchemaAction)
        End Set
    End Property
#End Region

#End Region

End Class
