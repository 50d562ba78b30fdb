' Reads mobile locations joined to their site into the eaMobileNewLocations table of a
' vwLocationMobileDataSet, either all rows or one page. Each Fill or FillPage runs Initialize,
' takes a connection from the data store under the current transaction and rebuilds the ORDER BY
' from Order. It then calls executePrivate, which builds the SQL, reads each row into a new table
' row and adds it as accepted. Cleanup disposes the store afterwards. Filter and Order stay on the
' instance and apply to every later fill, and paging first counts rows through
' GetInternalRecordCount.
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
''' Data Adapter class for the vwLocationMobile data provider: the locations scanned on the
''' handheld, with the name of their site. Only reading is supported: Update always throws.
''' </summary>
Public Class vwLocationMobileDataAdapter
    Implements IDataAdapter, IvwLocationMobileDataAdapter


#Region " Attributes "

    ''' <summary>
    ''' Typed dataset that receives the rows; each Fill or FillPage sets it before executePrivate
    ''' runs, and AddRowEamobilenewlocations adds to its table.
    ''' </summary>
    Private vwLocationMobileSet As ZenlaRix.vwLocationMobileDataSet

    ''' <summary>
    ''' Transaction passed to the data store whenever a connection is taken; if it is Nothing when a
    ''' fill starts, Initialize takes it from the thread's named data slot.
    ''' </summary>
    Private daCurrentTransaction As System.Data.IDbTransaction
    ''' <summary>
    ''' Raw text given to Filter; the getter returns it, while filterString holds what
    ''' QueryHelper.GetFilterString made of it and goes straight into the SQL.
    ''' </summary>
    Private filterCondition As String
    Private filterString As String
    ''' <summary>
    ''' Both order strings are rebuilt from Order at the start of every Fill and FillPage, so a
    ''' change to Order applies from the next fill on.
    ''' </summary>
    Private orderString As String
    Private reverseOrderString As String
    ''' <summary>
    ''' List of OrderAttribute items; GetOrderString casts every item to OrderAttribute, so an item
    ''' of any other type throws while the SQL is being built.
    ''' </summary>
    Private orderArray As ArrayList
    ''' <summary>
    ''' In the order of the Attribute enum: GetAttributeName and OrderAttribute index this array by
    ''' the enum value.
    ''' </summary>
    Private Shared attributeNames() As String = { _
                                    "TM1.[MobileNewLocationID]", _
                                    "TM1.[MobileNewLocationCode]", _
                                    "T2.[SiteName]"}

    ''' <summary>
    ''' Returned by GetFillParameters; this provider takes no criteria, so the array stays empty.
    ''' </summary>
    Private fillDataParameters() As DbParameter
    ''' <summary>
    ''' Row being built inside the read loop; AddRowEamobilenewlocations adds exactly this row, so
    ''' it must be assigned before that call.
    ''' </summary>
    Private roweaMobileNewLocations As vwLocationMobileDataSet.eaMobileNewLocationsRow
    ''' <summary>
    ''' Per-call working state that Initialize resets: the last count read, the rows left for a
    ''' page, and the SQL text of the last command.
    ''' </summary>
    Private m_RecordCount As Int32
    Private m_TopRowCount As Int32
    Private scmdbuf As String
    Private m_WhereString As String
    Private sWhereSep As String
    ''' <summary>
    ''' Each value column has a flag that the data store's read sets when the column was NULL; the
    ''' flag decides whether DBNull or the value goes into the row.
    ''' </summary>
    Private m__MobileNewLocationIDIsNull As Boolean
    Private m_MobileNewLocationID As Long
    Private m__MobileNewLocationCodeIsNull As Boolean
    Private m_MobileNewLocationCode As String
    Private m__SiteNameIsNull As Boolean
    Private m_SiteName As String

    Dim dsDefault As Deklarit.Data.DataStore
    Dim resourceManager As System.Resources.ResourceManager
    Dim resourceManagerTables As System.Resources.ResourceManager
    Dim connDefault As Deklarit.Data.ReadWriteConnection
    ''' <summary>
    ''' Select1 runs the COUNT(*) query and Select2 the row query; each reader is closed before the
    ''' method that opened it returns normally.
    ''' </summary>
    Dim cmeaMobileNewLocationsSelect1 As Deklarit.Data.ReadWriteCommand
    Dim eaMobileNewLocationsSelect1 As System.Data.IDataReader
    Dim cmeaMobileNewLocationsSelect2 As Deklarit.Data.ReadWriteCommand
    Dim eaMobileNewLocationsSelect2 As System.Data.IDataReader

#End Region


#Region " Properties and methods "

    ''' <summary>
    ''' Order starts as an empty list, so both order strings begin as "" and no ORDER BY is sent
    ''' until items are added.
    ''' </summary>
    Public Sub New()
        ' Every Fill, FillPage and GetRecordCount uses this single data store. Cleanup disposes it.
        dsDefault = New Deklarit.Data.DataStore(New Deklarit.Data.SqlServer2005Handler(), "System.Data.SqlClient", ZenlaRix.Configuration.ConnectionString, DeklaritTransaction.TransactionSlotName)

        Init_order_Eamobilenewlocations()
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
    ''' The list object itself is stored, so items added to it later change the ORDER BY of the next
    ''' fill; setting Nothing makes GetOrderString throw at ListOrder.Count.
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
        If ListOrder.Count > 0 Then
            strSep = " ORDER BY "
        End If

        Dim currentOrder As OrderAttribute
        ' Example: items (SiteName ascending, MobileNewLocationCode descending) with
        ' AscendingOrder True give " ORDER BY  T2.[SiteName],  TM1.[MobileNewLocationCode] DESC";
        ' with False, " ORDER BY  T2.[SiteName] DESC,  TM1.[MobileNewLocationCode]".
        For Each currentOrder In ListOrder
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
    ''' The getter always returns Passthrough, and the setter discards whatever is assigned.
    ''' </summary>
    Public Property MissingMappingAction As MissingMappingAction Implements System.Data.IDataAdapter.MissingMappingAction
        Get
            Return System.Data.MissingMappingAction.Passthrough
        End Get
        Set(value As MissingMappingAction)

        End Set
    End Property

    ''' <summary>
    ''' Fixed at Ignore in the same way; assigned values are dropped.
    ''' </summary>
    Public Property MissingSchemaAction As MissingSchemaAction Implements System.Data.IDataAdapter.MissingSchemaAction
        Get
            Return System.Data.MissingSchemaAction.Ignore
        End Get
        Set(value As MissingSchemaAction)

        End Set
    End Property

    ''' <summary>
    ''' Each read returns a new empty collection, so mappings added to it are not kept and have no
    ''' effect on Fill.
    ''' </summary>
    Public ReadOnly Property TableMappings As ITableMappingCollection Implements System.Data.IDataAdapter.TableMappings
        Get
            Return New DataTableMappingCollection()
        End Get
    End Property

    ''' <summary>
    ''' Adds no schema: it returns the tables the dataset already has, and schemaType is not used. A
    ''' dataset with no tables gives a zero-length array.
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
    ''' Built once as an empty array and the same array is returned on every call.
    ''' </summary>
    Public Overridable Function GetFillParameters() As IDataParameter() Implements System.Data.IDataAdapter.GetFillParameters
        If fillDataParameters Is Nothing Then

            fillDataParameters = New DbParameter() {}

        End If

        Return fillDataParameters
    End Function

    ''' <summary>
    ''' Reads every row into dataSet, added to the rows its table already holds; the return value is
    ''' 0, not the number of rows read.
    ''' </summary>
    Public Overridable Function Fill(ByVal dataSet As vwLocationMobileDataSet) As Integer Implements IvwLocationMobileDataAdapter.Fill
        ' Initialize runs before the connection is taken: it may pick up the thread's transaction.
        Initialize()
        ' executePrivate builds its commands on this connection.
        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)
        Me.vwLocationMobileSet = dataSet

        orderString = GetOrderString(Order, True)
        reverseOrderString = GetOrderString(Order, False)

        Try

            ' Start 0 with maxRows -1 is the "all rows" case of executePrivate.
            executePrivate(0, -1)


        Finally

            ' Runs whether or not executePrivate throws.
            Me.Cleanup()

        End Try

        Return 0

    End Function

    ''' <summary>
    ''' startRow is the number of ordered rows to skip and maxRows the page size; as with Fill, the
    ''' return value is 0.
    ''' </summary>
    Public Overridable Function FillPage(ByVal dataSet As vwLocationMobileDataSet, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer Implements IvwLocationMobileDataAdapter.FillPage
        Initialize()
        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)
        Me.vwLocationMobileSet = dataSet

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
    Public Overridable Function GetRecordCount() As Integer Implements IvwLocationMobileDataAdapter.GetRecordCount
        ' Does not call Initialize, so it uses Transaction as the caller set it or as an earlier
        ' fill picked it up.
        Dim intReturnValue As Integer

        Try
            intReturnValue = GetInternalRecordCount()

        Finally

            Me.Cleanup()

        End Try

        Return intReturnValue
    End Function

    ''' <summary>
    ''' Counts over the same inner join that executePrivate reads, so a location whose SiteID has no
    ''' row in eaSite is not counted.
    ''' </summary>
    Private Function GetInternalRecordCount() As Integer

        ' Takes the connection again and replaces connDefault; during paging this happens before
        ' the page query is built on connDefault.
        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)
        Dim whereString As String = ""

        scmdbuf = "SELECT COUNT(*) FROM ([eaMobileNewLocations] T1 INNER JOIN [eaSite] T2 ON T2.[SiteID] = T1.[SiteID])" & whereString & "  "
        cmeaMobileNewLocationsSelect1 = connDefault.GetCommand(scmdbuf, False)

        cmeaMobileNewLocationsSelect1.ErrorMask = cmeaMobileNewLocationsSelect1.ErrorMask Or Deklarit.Data.ErrorMask.NoDataFound
        eaMobileNewLocationsSelect1 = cmeaMobileNewLocationsSelect1.FetchData()

        ' A NULL in the single result column is read as a count of 0.
        If eaMobileNewLocationsSelect1.IsDBNull(0) Then
            m_RecordCount = 0
        Else
            m_RecordCount = eaMobileNewLocationsSelect1.GetInt32(0)
        End If

        eaMobileNewLocationsSelect1.Close()

        Return m_RecordCount

    End Function

    ''' <summary>
    ''' A DataSet that is not a vwLocationMobileDataSet is filled through a temporary typed set and then
    ''' merged in.
    ''' </summary>
    Public Overridable Function Fill(ByVal dataSet As DataSet) As Integer Implements System.Data.IDataAdapter.Fill, IvwLocationMobileDataAdapter.Fill
        Me.vwLocationMobileSet = TryCast(dataSet, vwLocationMobileDataSet)
        If Not vwLocationMobileSet Is Nothing Then
            ' The typed overload is chosen here, and it does the actual read.
            Return Fill(vwLocationMobileSet)
        Else
            ' A temporary typed set is filled and then merged, so dataSet receives the
            ' eaMobileNewLocations table and its rows through Merge.
            vwLocationMobileSet = New vwLocationMobileDataSet
            Fill(vwLocationMobileSet)
            dataSet.Merge(vwLocationMobileSet)
            Return 0
        End If

    End Function

    ''' <summary>
    ''' Same two paths as Fill(DataSet), with startRow and maxRows passed through unchanged.
    ''' </summary>
    Public Overridable Function FillPage(ByVal dataSet As DataSet, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer Implements IvwLocationMobileDataAdapter.FillPage
        Me.vwLocationMobileSet = TryCast(dataSet, vwLocationMobileDataSet)
        If Not vwLocationMobileSet Is Nothing Then
            Return FillPage(vwLocationMobileSet, startRow, maxRows)
        Else
            vwLocationMobileSet = New vwLocationMobileDataSet
            FillPage(vwLocationMobileSet, startRow, maxRows)
            dataSet.Merge(vwLocationMobileSet)
            Return 0
        End If

    End Function

    ''' <summary>
    ''' Expects Fill or FillPage to have set connDefault, vwLocationMobileSet and the criteria
    ''' first. A negative maxRows reads every row, startRow 0 takes the first maxRows rows, and any
    ''' other startRow skips the keys of the first startRow rows.
    ''' </summary>
    Public Sub executePrivate(ByVal startRow As Integer, ByVal maxRows As Integer)

        ' Filter alone makes the WHERE clause.
        m_WhereString = "" & filterString

        ' With Filter and Order both empty, this is the plain join with no WHERE and no ORDER BY.
        If maxRows < 0 Then scmdbuf = "SELECT TM1.[MobileNewLocationID], TM1.[MobileNewLocationCode], T2.[SiteName] FROM ([eaMobileNewLocations] TM1 INNER JOIN [eaSite] T2 ON T2.[SiteID] = TM1.[SiteID])" & _
                m_WhereString & "" & _
                 orderString & " "
        If maxRows >= 0 Then
            ' The first page needs no count: TOP maxRows over the ordered rows already is the
            ' page.
            If startRow = 0 Then
                scmdbuf = "SELECT TOP " & maxRows.ToString & "  TM1.[MobileNewLocationID], TM1.[MobileNewLocationCode], T2.[SiteName] FROM ([eaMobileNewLocations] TM1 INNER JOIN [eaSite] T2 ON T2.[SiteID] = TM1.[SiteID])" & _
                      m_WhereString & "" & _
                      orderString & ""
            Else
                ' When Filter gave no text, the key exclusion needs its own WHERE; otherwise it
                ' joins the filter with AND.
                If (m_WhereString.TrimEnd(" "c) = "".TrimEnd(" "c)) Then
                    sWhereSep = " WHERE "
                Else
                    sWhereSep = " AND "
                End If
                Dim lCntAux2 As Integer
                ' The count decides only whether any rows are left; the page query below still
                ' limits itself with TOP maxRows.
                lCntAux2 = GetInternalRecordCount()
                ' Number of rows left for this page; with none, the dataset is left unchanged.
                m_TopRowCount = CType(IIf((lCntAux2 >= (startRow + maxRows)), maxRows, IIf((lCntAux2 >= startRow), lCntAux2 - startRow, 0)), Integer)
                ' Example: 25 rows, startRow 20, maxRows 10 gives 25 < 30 but 25 >= 20, so 5; with
                ' 15 rows it gives 0, and the sub returns here before any row query, with the
                ' caller's Finally still running Cleanup.
                If m_TopRowCount = 0 Then Exit Sub
                ' The innermost query takes the keys of the first startRow rows in orderString
                ' order, the middle one takes the next TOP maxRows keys not among them, and the
                ' outer one reads those rows ordered again; startRow 20 and maxRows 10 give rows
                ' 21 to 30.
                scmdbuf = "SELECT TM1.[MobileNewLocationID], TM1.[MobileNewLocationCode], T2.[SiteName] FROM ([eaMobileNewLocations] TM1 INNER JOIN [eaSite] T2 ON T2.[SiteID] = TM1.[SiteID])" & _
                " WHERE TM1.[MobileNewLocationID] IN ( SELECT TOP " & maxRows.ToString & " TM1.[MobileNewLocationID]  FROM ([eaMobileNewLocations] TM1 INNER JOIN [eaSite] T2 ON T2.[SiteID] = TM1.[SiteID])" & _
                      m_WhereString & "" & _
                     sWhereSep & "TM1.[MobileNewLocationID] NOT IN ( SELECT TOP " & startRow.ToString & " TM1.[MobileNewLocationID]  FROM ([eaMobileNewLocations] TM1 INNER JOIN [eaSite] T2 ON T2.[SiteID] = TM1.[SiteID])" & _
                      m_WhereString & "" & _
                       orderString & ")" & _
                      orderString & ")" & _
                      orderString & ""
            End If
        End If

        cmeaMobileNewLocationsSelect2 = connDefault.GetCommand(scmdbuf, False)

        cmeaMobileNewLocationsSelect2.ErrorMask = cmeaMobileNewLocationsSelect2.ErrorMask Or Deklarit.Data.ErrorMask.NoDataFound
        eaMobileNewLocationsSelect2 = cmeaMobileNewLocationsSelect2.FetchData()

        Dim rowCount As Integer = 0

        ' The loop stops when the reader runs out or rowCount reaches maxRows; with a negative
        ' maxRows, rowCount never equals it, so every row is read, and maxRows 0 reads none.
        While cmeaMobileNewLocationsSelect2.HasMoreRows AndAlso (rowCount <> maxRows)

            ' The data store read returns the value and sets the null flag passed by reference.
            m_MobileNewLocationID = dsDefault.Db.GetInt64(eaMobileNewLocationsSelect2, 0, m__MobileNewLocationIDIsNull)
            m_MobileNewLocationCode = dsDefault.Db.GetString(eaMobileNewLocationsSelect2, 1, m__MobileNewLocationCodeIsNull)
            m_SiteName = dsDefault.Db.GetString(eaMobileNewLocationsSelect2, 2, m__SiteNameIsNull)

            roweaMobileNewLocations = vwLocationMobileSet.eaMobileNewLocations.NeweaMobileNewLocationsRow

            roweaMobileNewLocations("MobileNewLocationID") = IIf(m__MobileNewLocationIDIsNull, Convert.DBNull, m_MobileNewLocationID)
            roweaMobileNewLocations("MobileNewLocationCode") = IIf(m__MobileNewLocationCodeIsNull, Convert.DBNull, m_MobileNewLocationCode)
            roweaMobileNewLocations("SiteName") = IIf(m__SiteNameIsNull, Convert.DBNull, m_SiteName)

            AddRowEamobilenewlocations()
            rowCount += 1
            ' HasMoreRows is refreshed from Read after each row, which is what ends the loop once
            ' the reader is exhausted.
            cmeaMobileNewLocationsSelect2.HasMoreRows = eaMobileNewLocationsSelect2.Read()
        End While


        ' The reader is closed before Cleanup disposes the store.
        eaMobileNewLocationsSelect2.Close()

        Cleanup()

    End Sub


    ''' <summary>
    ''' Disposes the store created in the constructor; the fill and count methods call it in their
    ''' Finally blocks, and executePrivate calls it at its normal end.
    ''' </summary>
    Protected Sub Cleanup()

        dsDefault.Dispose()

    End Sub

    ' add row to the table eaMobileNewLocations
    Private Sub AddRowEamobilenewlocations()

        vwLocationMobileSet.eaMobileNewLocations.AddeaMobileNewLocationsRow(roweaMobileNewLocations)
        ' The row is marked Unchanged, so the dataset shows no pending inserts for the rows read.
        roweaMobileNewLocations.AcceptChanges()

    End Sub

    ''' <summary>
    ''' The value makes the WHERE clause of every later Fill and FillPage.
    ''' </summary>
    Public Property [Filter]() As String Implements IvwLocationMobileDataAdapter.Filter
        Get
            [Filter] = Me.filterCondition
        End Get
        Set(ByVal Value As String)
            Me.filterCondition = Value
            ' The converted text is computed once here and used by every later executePrivate.
            Me.filterString = Deklarit.Data.QueryHelper.GetFilterString(Me.filterCondition)
        End Set
    End Property

    Private Sub Init_order_Eamobilenewlocations()

        ' A fresh empty list means no sort columns.
        Order = New ArrayList

    End Sub

    ''' <summary>
    ''' Example: Attribute.SiteName (2) gives "T2.[SiteName]"; a value outside 0 to 2 throws
    ''' IndexOutOfRangeException.
    ''' </summary>
    Public Shared Function GetAttributeName(ByVal attribute As Attribute) As String
        Return attributeNames(CInt(attribute))
    End Function

#End Region

    ''' <summary>
    ''' The values 0 to 2 index attributeNames, so members and array entries must keep the same
    ''' order.
    ''' </summary>
    Public Enum Attribute
        MobileNewLocationID

        MobileNewLocationCode

        SiteName

    End Enum

    ''' <summary>
    ''' One sort column for Order. Its SQL text is looked up once in the constructor, so changing
    ''' OrderAttributeName afterwards does not change OrderAttributeString.
    ''' </summary>
    Public Class OrderAttribute
        Public OrderAttributeName As Attribute
        Public OrderAttributeAscending As Boolean
        Public OrderAttributeString As String

        Public Sub New(ByVal orderAttributeName As Attribute, ByVal orderAttributeAscending As Boolean)
            Me.OrderAttributeName = orderAttributeName
            Me.OrderAttributeAscending = orderAttributeAscending
            Me.OrderAttributeString = vwLocationMobileDataAdapter.attributeNames(Me.OrderAttributeName)
        End Sub

        ''' <summary>
        ''' Same as the other constructor, with the direction fixed to ascending.
        ''' </summary>
        Public Sub New(ByVal orderAttributeName As Attribute)
            Me.OrderAttributeName = orderAttributeName
            Me.OrderAttributeAscending = True
            Me.OrderAttributeString = vwLocationMobileDataAdapter.attributeNames(Me.OrderAttributeName)
        End Sub

    End Class

    ''' <summary>
    ''' Resets the per-call fields so that values from a previous fill on this instance do not carry
    ''' over into the next one.
    ''' </summary>
    Private Sub Initialize()
        resourceManager = Deklarit.Utils.ResourceManager.Instance
        resourceManagerTables = New System.Resources.ResourceManager("Tables", System.Reflection.Assembly.GetExecutingAssembly)

        scmdbuf = ""
        m_WhereString = ""

        m_RecordCount = 0
        sWhereSep = ""

        m_TopRowCount = 0

        m__MobileNewLocationIDIsNull = False
        m_MobileNewLocationID = 0
        m__MobileNewLocationCodeIsNull = False
        m_MobileNewLocationCode = ""
        m__SiteNameIsNull = False
        m_SiteName = ""

        ' Only when no transaction is set: the one found in the thread slot is stored in
        ' Transaction, so later calls on this instance keep using it.
        If Transaction Is Nothing Then
            Transaction = CType(System.Threading.Thread.GetData(System.Threading.Thread.GetNamedDataSlot(DeklaritTransaction.TransactionSlotName)), System.Data.IDbTransaction)
        End If

    End Sub

End Class
