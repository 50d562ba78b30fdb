' Reads a three-table join on SQL Server, in which each eaTransaction row is joined to its eaAsset
' and that asset's eaAssetType, into the eaTransaction table of a vwAuditReportDataSet. Fill and
' FillPage run Initialize, take a connection for the current transaction, rebuild the ORDER BY
' from Order and hand off to executePrivate. executePrivate builds the SELECT from Filter and the
' paging arguments, then reads rows in. GetRecordCount counts the same join, and executePrivate
' also calls it to size a page. Overloads that take a plain DataSet fill a temporary typed set and
' merge it into the caller's set.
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
''' Data Adapter class for the vwAuditReport data provider: every transaction with the number,
''' serial number and type description of its asset. Only reading is supported: Update always
''' throws.
''' </summary>
Public Class vwAuditReportDataAdapter
    Implements IDataAdapter, IvwAuditReportDataAdapter


#Region " Attributes "

    ''' <summary>
    ''' The typed set the current fill writes into; the DataSet overloads also use it to hold the
    ''' temporary set they merge.
    ''' </summary>
    Private vwAuditReportSet As ZenlaRix.vwAuditReportDataSet

    ''' <summary>
    ''' Passed to GetReadWriteConnection. When it is Nothing, Initialize fills it from the thread's
    ''' named data slot.
    ''' </summary>
    Private daCurrentTransaction As System.Data.IDbTransaction
    Private filterCondition As String
    ''' <summary>
    ''' Derived from Filter by QueryHelper.GetFilterString. It is Nothing until Filter is set, and
    ''' in that case it adds nothing to the SQL text.
    ''' </summary>
    Private filterString As String
    ''' <summary>
    ''' Rebuilt from Order at each fill.
    ''' </summary>
    Private orderString As String
    Private reverseOrderString As String
    Private orderArray As ArrayList
    ''' <summary>
    ''' In the order of the Attribute enum: GetAttributeName and OrderAttribute index this array by
    ''' the enum value.
    ''' </summary>
    Private Shared attributeNames() As String = { _
                                    "T2.[AssetNo]", _
                                    "T3.[AssetTypeDescription]", _
                                    "T2.[AssetSerialNo]", _
                                    "TM1.[TransactionDate]", _
                                    "TM1.[TransactionTypeID]"}

    ''' <summary>
    ''' This view takes no fill arguments, so the array stays empty.
    ''' </summary>
    Private fillDataParameters() As DbParameter
    Private roweaTransaction As vwAuditReportDataSet.eaTransactionRow
    Private m_RecordCount As Int32
    ''' <summary>
    ''' How many rows the requested page can still hold, worked out in executePrivate from the
    ''' unfiltered count.
    ''' </summary>
    Private m_TopRowCount As Int32
    Private scmdbuf As String
    Private m_WhereString As String
    Private sWhereSep As String
    ''' <summary>
    ''' Each IsNull flag is set by reference by the Db getter for its column, for the row currently
    ''' being read.
    ''' </summary>
    Private m__AssetNoIsNull As Boolean
    Private m_AssetNo As String
    Private m__AssetTypeDescriptionIsNull As Boolean
    Private m_AssetTypeDescription As String
    Private m__AssetSerialNoIsNull As Boolean
    Private m_AssetSerialNo As String
    Private m__TransactionDateIsNull As Boolean
    Private m_TransactionDate As DateTime
    Private m__TransactionTypeIDIsNull As Boolean
    Private m_TransactionTypeID As Long

    Dim dsDefault As Deklarit.Data.DataStore
    Dim resourceManager As System.Resources.ResourceManager
    Dim resourceManagerTables As System.Resources.ResourceManager
    Dim connDefault As Deklarit.Data.ReadWriteConnection
    ''' <summary>
    ''' Select1 runs the count and Select2 the row query; each pairs with its reader below.
    ''' </summary>
    Dim cmeaTransactionSelect1 As Deklarit.Data.ReadWriteCommand
    Dim eaTransactionSelect1 As System.Data.IDataReader
    Dim cmeaTransactionSelect2 As Deklarit.Data.ReadWriteCommand
    Dim eaTransactionSelect2 As System.Data.IDataReader

#End Region


#Region " Properties and methods "

    Public Sub New()
        ' Every Fill, FillPage and GetRecordCount uses this single data store. Cleanup disposes it.
        dsDefault = New Deklarit.Data.DataStore(New Deklarit.Data.SqlServer2005Handler(), "System.Data.SqlClient", ZenlaRix.Configuration.ConnectionString, DeklaritTransaction.TransactionSlotName)

        ' No ordering is set up by default, so both texts computed here are empty; they are
        ' rebuilt at each fill anyway.
        Init_order_Eatransaction()
        orderString = GetOrderString(Order, True)
        reverseOrderString = GetOrderString(Order, False)

    End Sub

    ''' <summary>
    ''' The getter assigns to the property name, which is VB's implicit return variable, so it
    ''' returns the stored transaction.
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
    ''' Holds the caller's list itself, so later edits to it affect the next fill. Entries must be
    ''' OrderAttribute instances.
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
        ' Example: an Order with (TransactionDate, False) gives " ORDER BY  TM1.[TransactionDate]
        ' DESC" for AscendingOrder True, and the same text without DESC for False.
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
            ' Every column after the first is joined with a comma.
            strSep = ", "
        Next currentOrder

        Return strOrder
    End Function

    ''' <summary>
    ''' The setter discards its value, and Passthrough is always reported.
    ''' </summary>
    Public Property MissingMappingAction As MissingMappingAction Implements System.Data.IDataAdapter.MissingMappingAction
        Get
            Return System.Data.MissingMappingAction.Passthrough
        End Get
        Set(value As MissingMappingAction)

        End Set
    End Property

    ''' <summary>
    ''' The setter discards its value, and Ignore is always reported.
    ''' </summary>
    Public Property MissingSchemaAction As MissingSchemaAction Implements System.Data.IDataAdapter.MissingSchemaAction
        Get
            Return System.Data.MissingSchemaAction.Ignore
        End Get
        Set(value As MissingSchemaAction)

        End Set
    End Property

    Public ReadOnly Property TableMappings As ITableMappingCollection Implements System.Data.IDataAdapter.TableMappings
        Get
            ' Returns a new empty collection per call, so added mappings are not kept.
            Return New DataTableMappingCollection()
        End Get
    End Property

    ''' <summary>
    ''' Copies out the dataset's existing tables without querying the database.
    ''' </summary>
    Public Overridable Function FillSchema(dataSet As DataSet, schemaType As SchemaType) As DataTable() Implements System.Data.IDataAdapter.FillSchema
        Dim tableArray(dataSet.Tables.Count - 1) As DataTable
        dataSet.Tables.CopyTo(tableArray, 0)
        Return tableArray
    End Function

    Public Overridable Function Update(dataSet As DataSet) As Integer Implements System.Data.IDataAdapter.Update
        Throw New InvalidOperationException
    End Function

    Public Overridable Function GetFillParameters() As IDataParameter() Implements System.Data.IDataAdapter.GetFillParameters
        If fillDataParameters Is Nothing Then

            ' Created once and returned on every later call.
            fillDataParameters = New DbParameter() {}

        End If

        Return fillDataParameters
    End Function

    Public Overridable Function Fill(ByVal dataSet As vwAuditReportDataSet) As Integer Implements IvwAuditReportDataAdapter.Fill
        ' Initialize runs before the connection is taken: it may pick up the thread's transaction.
        Initialize()
        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)
        ' Rows are appended to the caller's eaTransaction table; rows already there are not
        ' removed here.
        Me.vwAuditReportSet = dataSet

        orderString = GetOrderString(Order, True)
        reverseOrderString = GetOrderString(Order, False)

        Try

            ' startRow 0 with maxRows -1 runs the unpaged query, and the loop counter never
            ' reaches -1, so all rows load.
            executePrivate(0, -1)


        Finally

            ' Runs even if the query throws. On success executePrivate has already disposed the
            ' store, so it is disposed again here.
            Me.Cleanup()

        End Try

        ' Returns 0, not the number of rows loaded.
        Return 0

    End Function

    ''' <summary>
    ''' Same steps as Fill, with the page bounds passed on: startRow is the number of rows to skip
    ''' and maxRows the most rows to load.
    ''' </summary>
    Public Overridable Function FillPage(ByVal dataSet As vwAuditReportDataSet, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer Implements IvwAuditReportDataAdapter.FillPage
        Initialize()
        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)
        Me.vwAuditReportSet = dataSet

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
    ''' Counts every row, without Filter.
    ''' </summary>
    Public Overridable Function GetRecordCount() As Integer Implements IvwAuditReportDataAdapter.GetRecordCount
        Dim intReturnValue As Integer

        Try
            ' Does not run Initialize, so it uses the Transaction already set or picked up by an
            ' earlier fill; Cleanup runs even if the count fails.
            intReturnValue = GetInternalRecordCount()

        Finally

            Me.Cleanup()

        End Try

        Return intReturnValue
    End Function

    Private Function GetInternalRecordCount() As Integer

        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)
        ' Kept empty, so a page sized by executePrivate from this count is based on all joined
        ' rows, even when a Filter is set.
        Dim whereString As String = ""

        scmdbuf = "SELECT COUNT(*) FROM (([eaTransaction] T1 INNER JOIN [eaAsset] T2 ON T2.[AssetID] = T1.[AssetID]) INNER JOIN [eaAssetType] T3 ON T3.[AssetTypeID] = T2.[AssetTypeID])" & whereString & "  "
        cmeaTransactionSelect1 = connDefault.GetCommand(scmdbuf, False)

        cmeaTransactionSelect1.ErrorMask = cmeaTransactionSelect1.ErrorMask Or Deklarit.Data.ErrorMask.NoDataFound
        eaTransactionSelect1 = cmeaTransactionSelect1.FetchData()

        ' Column 0 is read right after FetchData, which leaves the reader on the result row; a
        ' NULL count becomes 0.
        If eaTransactionSelect1.IsDBNull(0) Then
            m_RecordCount = 0
        Else
            m_RecordCount = eaTransactionSelect1.GetInt32(0)
        End If

        eaTransactionSelect1.Close()

        Return m_RecordCount

    End Function

    ''' <summary>
    ''' A DataSet that is not a vwAuditReportDataSet is filled through a temporary typed set and then
    ''' merged in.
    ''' </summary>
    Public Overridable Function Fill(ByVal dataSet As DataSet) As Integer Implements System.Data.IDataAdapter.Fill, IvwAuditReportDataAdapter.Fill
        ' The typed case forwards directly and returns that overload's 0. The typed Fill needs no
        ' stored criteria, because this view takes none.
        Me.vwAuditReportSet = TryCast(dataSet, vwAuditReportDataSet)
        If Not vwAuditReportSet Is Nothing Then
            Return Fill(vwAuditReportSet)
        Else
            vwAuditReportSet = New vwAuditReportDataSet
            Fill(vwAuditReportSet)
            ' Merge copies the loaded rows in and adds the eaTransaction table to the caller's
            ' DataSet if it lacks one.
            dataSet.Merge(vwAuditReportSet)
            Return 0
        End If

    End Function

    ''' <summary>
    ''' Same routing as Fill(DataSet), with the page bounds passed through.
    ''' </summary>
    Public Overridable Function FillPage(ByVal dataSet As DataSet, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer Implements IvwAuditReportDataAdapter.FillPage
        Me.vwAuditReportSet = TryCast(dataSet, vwAuditReportDataSet)
        If Not vwAuditReportSet Is Nothing Then
            Return FillPage(vwAuditReportSet, startRow, maxRows)
        Else
            vwAuditReportSet = New vwAuditReportDataSet
            FillPage(vwAuditReportSet, startRow, maxRows)
            dataSet.Merge(vwAuditReportSet)
            Return 0
        End If

    End Function

    ''' <summary>
    ''' Expects Fill or FillPage to have set connDefault, vwAuditReportSet and the criteria first. A
    ''' negative maxRows reads every row, startRow 0 takes the first maxRows rows, and any other
    ''' startRow skips the keys of the first startRow rows.
    ''' </summary>
    Public Sub executePrivate(ByVal startRow As Integer, ByVal maxRows As Integer)

        ' Filter alone makes the WHERE clause.
        m_WhereString = "" & filterString

        ' A negative maxRows selects the whole filtered result, ordered by orderString if Order
        ' has entries.
        If maxRows < 0 Then scmdbuf = "SELECT T2.[AssetNo], T3.[AssetTypeDescription], T2.[AssetSerialNo], TM1.[TransactionDate], TM1.[TransactionTypeID] FROM (([eaTransaction] TM1 INNER JOIN [eaAsset] T2 ON T2.[AssetID] = TM1.[AssetID]) INNER JOIN [eaAssetType] T3 ON T3.[AssetTypeID] = T2.[AssetTypeID])" & _
                m_WhereString & "" & _
                 orderString & " "
        If maxRows >= 0 Then
            ' A page that starts at row 0 needs only TOP maxRows.
            If startRow = 0 Then
                scmdbuf = "SELECT TOP " & maxRows.ToString & "  T2.[AssetNo], T3.[AssetTypeDescription], T2.[AssetSerialNo], TM1.[TransactionDate], TM1.[TransactionTypeID] FROM (([eaTransaction] TM1 INNER JOIN [eaAsset] T2 ON T2.[AssetID] = TM1.[AssetID]) INNER JOIN [eaAssetType] T3 ON T3.[AssetTypeID] = T2.[AssetTypeID])" & _
                      m_WhereString & "" & _
                      orderString & ""
            Else
                ' sWhereSep joins the NOT IN condition to the filter text: WHERE when that text is
                ' empty or blank, AND otherwise.
                If (m_WhereString.TrimEnd(" "c) = "".TrimEnd(" "c)) Then
                    sWhereSep = " WHERE "
                Else
                    sWhereSep = " AND "
                End If
                Dim lCntAux2 As Integer
                lCntAux2 = GetInternalRecordCount()
                ' Number of rows left for this page; with none, the dataset is left unchanged.
                m_TopRowCount = CType(IIf((lCntAux2 >= (startRow + maxRows)), maxRows, IIf((lCntAux2 >= startRow), lCntAux2 - startRow, 0)), Integer)
                ' Example with 25 rows counted: startRow 20 and maxRows 10 give 5, startRow 10
                ' gives 10, and startRow 30 gives 0, which leaves here before any query; the
                ' caller's Finally still runs Cleanup. The value serves only this zero check,
                ' because the query asks for TOP maxRows.
                If m_TopRowCount = 0 Then Exit Sub
                ' The innermost TOP startRow takes the keys of the skipped rows in orderString
                ' order. The middle TOP maxRows takes the next keys from the rest, and the outer
                ' query loads those transactions with their joined columns, ordered again. For
                ' startRow 20 and maxRows 10 that is 10 keys outside the first 20.
                scmdbuf = "SELECT T2.[AssetNo], T3.[AssetTypeDescription], T2.[AssetSerialNo], TM1.[TransactionDate], TM1.[TransactionTypeID] FROM (([eaTransaction] TM1 INNER JOIN [eaAsset] T2 ON T2.[AssetID] = TM1.[AssetID]) INNER JOIN [eaAssetType] T3 ON T3.[AssetTypeID] = T2.[AssetTypeID])" & _
                " WHERE TM1.[TransactionID] IN ( SELECT TOP " & maxRows.ToString & " TM1.[TransactionID]  FROM (([eaTransaction] TM1 INNER JOIN [eaAsset] T2 ON T2.[AssetID] = TM1.[AssetID]) INNER JOIN [eaAssetType] T3 ON T3.[AssetTypeID] = T2.[AssetTypeID])" & _
                      m_WhereString & "" & _
                     sWhereSep & "TM1.[TransactionID] NOT IN ( SELECT TOP " & startRow.ToString & " TM1.[TransactionID]  FROM (([eaTransaction] TM1 INNER JOIN [eaAsset] T2 ON T2.[AssetID] = TM1.[AssetID]) INNER JOIN [eaAssetType] T3 ON T3.[AssetTypeID] = T2.[AssetTypeID])" & _
                      m_WhereString & "" & _
                       orderString & ")" & _
                      orderString & ")" & _
                      orderString & ""
            End If
        End If

        cmeaTransactionSelect2 = connDefault.GetCommand(scmdbuf, False)

        cmeaTransactionSelect2.ErrorMask = cmeaTransactionSelect2.ErrorMask Or Deklarit.Data.ErrorMask.NoDataFound
        eaTransactionSelect2 = cmeaTransactionSelect2.FetchData()

        Dim rowCount As Integer = 0

        ' maxRows caps the loop, and -1 never matches the counter. Each row is read before Read is
        ' called, so FetchData leaves the reader on the first row, and HasMoreRows tells whether
        ' one exists.
        While cmeaTransactionSelect2.HasMoreRows AndAlso (rowCount <> maxRows)

            ' Each getter returns its column and sets its IsNull flag by reference; flagged
            ' columns go into the row as DBNull.
            m_AssetNo = dsDefault.Db.GetString(eaTransactionSelect2, 0, m__AssetNoIsNull)
            m_AssetTypeDescription = dsDefault.Db.GetString(eaTransactionSelect2, 1, m__AssetTypeDescriptionIsNull)
            m_AssetSerialNo = dsDefault.Db.GetString(eaTransactionSelect2, 2, m__AssetSerialNoIsNull)
            m_TransactionDate = dsDefault.Db.GetDateTime(eaTransactionSelect2, 3, m__TransactionDateIsNull)
            m_TransactionTypeID = dsDefault.Db.GetInt64(eaTransactionSelect2, 4, m__TransactionTypeIDIsNull)

            roweaTransaction = vwAuditReportSet.eaTransaction.NeweaTransactionRow

            roweaTransaction("AssetNo") = IIf(m__AssetNoIsNull, Convert.DBNull, m_AssetNo)
            roweaTransaction("AssetTypeDescription") = IIf(m__AssetTypeDescriptionIsNull, Convert.DBNull, m_AssetTypeDescription)
            roweaTransaction("AssetSerialNo") = IIf(m__AssetSerialNoIsNull, Convert.DBNull, m_AssetSerialNo)
            roweaTransaction("TransactionDate") = IIf(m__TransactionDateIsNull, Convert.DBNull, m_TransactionDate)
            roweaTransaction("TransactionTypeID") = IIf(m__TransactionTypeIDIsNull, Convert.DBNull, m_TransactionTypeID)

            AddRowEatransaction()
            rowCount += 1
            cmeaTransactionSelect2.HasMoreRows = eaTransactionSelect2.Read()
        End While


        eaTransactionSelect2.Close()

        ' Disposes the store; the calling Fill or FillPage disposes it again in its Finally block.
        Cleanup()

    End Sub


    ''' <summary>
    ''' Disposes the DataStore built in the constructor, which every query here shares.
    ''' </summary>
    Protected Sub Cleanup()

        dsDefault.Dispose()

    End Sub

    ' add row to the table eaTransaction
    Private Sub AddRowEatransaction()

        ' AcceptChanges marks the added row Unchanged, so loaded rows are not reported as pending
        ' inserts.
        vwAuditReportSet.eaTransaction.AddeaTransactionRow(roweaTransaction)
        roweaTransaction.AcceptChanges()

    End Sub

    ''' <summary>
    ''' The value makes the WHERE clause of every later Fill and FillPage.
    ''' </summary>
    Public Property [Filter]() As String Implements IvwAuditReportDataAdapter.Filter
        Get
            [Filter] = Me.filterCondition
        End Get
        Set(ByVal Value As String)
            Me.filterCondition = Value
            ' Both the raw text and the derived form are kept; the getter returns the raw text,
            ' and the count query applies neither.
            Me.filterString = Deklarit.Data.QueryHelper.GetFilterString(Me.filterCondition)
        End Set
    End Property

    Private Sub Init_order_Eatransaction()

        ' Starts with no entries, so fills have no ORDER BY until the caller adds OrderAttribute
        ' entries.
        Order = New ArrayList

    End Sub

    Public Shared Function GetAttributeName(ByVal attribute As Attribute) As String
        ' Example: Attribute.TransactionDate (3) gives "TM1.[TransactionDate]".
        Return attributeNames(CInt(attribute))
    End Function

#End Region

    Public Enum Attribute
        AssetNo

        AssetTypeDescription

        AssetSerialNo

        TransactionDate

        TransactionTypeID

    End Enum

    ''' <summary>
    ''' One ORDER BY entry: a column, its direction and its SQL text, looked up in attributeNames at
    ''' construction. For example, (AssetNo, False) stores "T2.[AssetNo]" and gets DESC in the
    ''' ascending ORDER BY.
    ''' </summary>
    Public Class OrderAttribute
        Public OrderAttributeName As Attribute
        Public OrderAttributeAscending As Boolean
        Public OrderAttributeString As String

        Public Sub New(ByVal orderAttributeName As Attribute, ByVal orderAttributeAscending As Boolean)
            Me.OrderAttributeName = orderAttributeName
            Me.OrderAttributeAscending = orderAttributeAscending
            Me.OrderAttributeString = vwAuditReportDataAdapter.attributeNames(Me.OrderAttributeName)
        End Sub

        ''' <summary>
        ''' Shorthand for an ascending entry.
        ''' </summary>
        Public Sub New(ByVal orderAttributeName As Attribute)
            Me.OrderAttributeName = orderAttributeName
            Me.OrderAttributeAscending = True
            Me.OrderAttributeString = vwAuditReportDataAdapter.attributeNames(Me.OrderAttributeName)
        End Sub

    End Class

    ''' <summary>
    ''' Resets the working fields at the start of each fill. The thread slot is read only while
    ''' Transaction is Nothing, and the result is stored, so a transaction found once stays on the
    ''' adapter.
    ''' </summary>
    Private Sub Initialize()
        resourceManager = Deklarit.Utils.ResourceManager.Instance
        resourceManagerTables = New System.Resources.ResourceManager("Tables", System.Reflection.Assembly.GetExecutingAssembly)

        scmdbuf = ""
        m_WhereString = ""

        m_RecordCount = 0
        sWhereSep = ""

        m_TopRowCount = 0

        m__AssetNoIsNull = False
        m_AssetNo = ""
        m__AssetTypeDescriptionIsNull = False
        m_AssetTypeDescription = ""
        m__AssetSerialNoIsNull = False
        m_AssetSerialNo = ""
        m__TransactionDateIsNull = False
        m_TransactionDate = DateTime.MinValue
        m__TransactionTypeIDIsNull = False
        m_TransactionTypeID = 0

        If Transaction Is Nothing Then
            Transaction = CType(System.Threading.Thread.GetData(System.Threading.Thread.GetNamedDataSlot(DeklaritTransaction.TransactionSlotName)), System.Data.IDbTransaction)
        End If

    End Sub

End Class
