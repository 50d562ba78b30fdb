' Loads the CompanyID and CompanyName rows of the xCompanies table into the typed
' vwMaintenanceCompanyDataSet. Fill loads every row, FillPage loads one page, and GetRecordCount
' counts rows. Each fill resets scratch fields in Initialize, gets a connection from dsDefault for
' the current transaction, rebuilds the ORDER BY text from Order, and runs executePrivate. That
' method builds the SQL from the filter and order strings, reads each row and adds it to the set,
' so Filter and Order must be set before a fill to take effect. Update always throws, so the
' adapter only reads.
Imports Deklarit.Data
Imports System.Threading

'''<summary>
''' Implements a DataAdapter for the vwMaintenanceCompany entity.
'''</summary>
Public Class vwMaintenanceCompanyDataAdapter
Implements System.Data.IDataAdapter, IvwMaintenanceCompanyDataAdapter


    ''' <summary>
    ''' Set being filled; executePrivate and AddRowXcompanies add rows to its xCompanies table.
    ''' </summary>
    Private vwMaintenanceCompanySet As vwMaintenanceCompanyDataSet

    ''' <summary>
    ''' Passed to GetReadWriteConnection. If it is Nothing at fill time, Initialize loads it from
    ''' the thread's named data slot, and it then stays set for later calls.
    ''' </summary>
    Private daCurrentTransaction As IDbTransaction

    ''' <summary>
    ''' Raw text as given to Filter. filterString is the translated form that executePrivate places
    ''' right after the FROM clause.
    ''' </summary>
    Private filterCondition As String
    Private filterString As String
    Private filterStringCond As String
    ''' <summary>
    ''' ORDER BY text built by GetOrderString. Both fills rebuild it, so changes made to Order after
    ''' construction are seen.
    ''' </summary>
    Private orderString As String
    Private reverseOrderString As String
    Private orderArray As ArrayList
    Private fillDataParameters As System.Data.Common.DbParameter()

    Private rowxCompanies As vwMaintenanceCompanyDataSet.xCompaniesRow
    Private m_RecordCount As Integer

    ''' <summary>
    ''' Number of rows the requested page can actually hold, computed in executePrivate before the
    ''' paged query is built.
    ''' </summary>
    Private m_TopRowCount As Integer
    Private m_CompanyID As Long
    Private scmdbuf As String
    Private m_WhereString As String
    Private sWhereSep As String
    ''' <summary>
    ''' Set through the GetInt64 and GetString calls while reading a row; when True, the column is
    ''' stored as DBNull instead of the read value.
    ''' </summary>
    Private m__CompanyIDIsNull As Boolean
    Private m__CompanyNameIsNull As Boolean
    Private m_CompanyName As String



''' <summary>
''' Order starts as an empty list, so both order strings start empty and no ORDER BY is sent until
''' attributes are added.
''' </summary>
Public Sub New()
MyBase.New()
    Init_order_Xcompanies()
orderString = GetOrderString(Order, True)
reverseOrderString = GetOrderString(Order, False)
End Sub

Public Property Transaction() As IDbTransaction Implements IvwMaintenanceCompanyDataAdapter.Transaction
Get
    Return daCurrentTransaction
End Get
Set(ByVal Value As IDbTransaction)
    daCurrentTransaction = Value
End Set
End Property

Public Property Order() As ArrayList Implements IvwMaintenanceCompanyDataAdapter.Order
Get
    Return orderArray
End Get 
Set(ByVal Value As ArrayList)
    orderArray = Value
End Set 
End Property

''' <summary>
''' Each entry is written DESC when its ascending flag differs from AscendingOrder, so False flips
''' every direction. Example: CompanyName ascending then CompanyID descending gives " ORDER BY
''' TM1.[CompanyName],  TM1.[CompanyID] DESC" for True. For False it gives " ORDER BY
''' TM1.[CompanyName] DESC,  TM1.[CompanyID]". An empty list gives "".
''' </summary>
Public Shared Function GetOrderString(ByVal ListOrder As ArrayList, ByVal AscendingOrder As Boolean) As String
        Dim OrderString As String = ""
        Dim sBegin As String = ""
        If ListOrder.Count > 0 Then
            sBegin = " ORDER BY "
        End If
        For Each ao As OrderAttribute In ListOrder
            If ao.OrderAttributeAscending = AscendingOrder Then
                OrderString = OrderString & sBegin & " " & ao.OrderAttributeString
            Else
                OrderString = OrderString & sBegin & " " & ao.OrderAttributeString & " DESC"
            End If
            sBegin = ", "
        Next
        Return OrderString
    End Function

    #Region "DataAdapter Members"

    ''' <summary>
    ''' Always reports Passthrough; the setter discards the value.
    ''' </summary>
    Public Property MissingMappingAction As System.Data.MissingMappingAction Implements System.Data.IDataAdapter.MissingMappingAction
        Get
            Return System.Data.MissingMappingAction.Passthrough
        End Get
        Set(ByVal Value As System.Data.MissingMappingAction)
        End Set
    End Property

    ''' <summary>
    ''' Always reports Ignore; the setter discards the value.
    ''' </summary>
    Public Property MissingSchemaAction As System.Data.MissingSchemaAction Implements System.Data.IDataAdapter.MissingSchemaAction
        Get
            Return System.Data.MissingSchemaAction.Ignore
        End Get
        Set(ByVal Value As System.Data.MissingSchemaAction)
        End Set
    End Property

    Public ReadOnly Property TableMappings As System.Data.ITableMappingCollection Implements System.Data.IDataAdapter.TableMappings
        Get
            ' A new empty collection is returned on each read, so mappings added to it are not
            ' kept.
            Return New System.Data.Common.DataTableMappingCollection
        End Get
    End Property

    ''' <summary>
    ''' Returns the data set's current tables as an array and leaves their schema unchanged.
    ''' </summary>
    Public Overridable Function FillSchema(ByVal dataSet As System.Data.DataSet, ByVal schemaType As System.Data.SchemaType) As System.Data.DataTable() Implements System.Data.IDataAdapter.FillSchema
        Dim tables(dataSet.Tables.Count - 1) As DataTable
        dataSet.Tables.CopyTo(tables, 0)
        Return tables
    End Function

    ''' <summary>
    ''' This adapter is read-only, that's why Update just throws InvalidOperationException
    ''' </summary>
    Public Overridable Function Update(ByVal dataSet As System.Data.DataSet) As Integer Implements System.Data.IDataAdapter.Update
        Throw New System.InvalidOperationException()
    End Function

    ''' <summary>
    ''' GetFillParameters returns empty array of IDataParameter, as no parameters are used to fill this DataAdapter
    ''' </summary>
    Public Overridable Function GetFillParameters() As IDataParameter() Implements System.Data.IDataAdapter.GetFillParameters
        ' The empty array is created on the first call and the same instance is returned
        ' afterwards.
        If fillDataParameters Is Nothing Then
            Dim factory As System.Data.Common.DbProviderFactory = System.Data.Common.DbProviderFactories.GetFactory("System.Data.SqlClient")
            ReDim fillDataParameters(-1)
        End If
        Return fillDataParameters
    End Function

    ''' <summary>
    ''' A typed set is filled directly. Any other DataSet gets a new typed set, which is filled and
    ''' then merged into the caller's set; both paths return 0.
    ''' </summary>
    Public Overridable Function Fill(ByVal dataSet As System.Data.DataSet) As Integer Implements System.Data.IDataAdapter.Fill, IvwMaintenanceCompanyDataAdapter.Fill
        vwMaintenanceCompanySet = TryCast(dataSet, vwMaintenanceCompanyDataSet)
        If Not vwMaintenanceCompanySet Is Nothing Then
            Return Fill(vwMaintenanceCompanySet)
        Else
            vwMaintenanceCompanySet = New vwMaintenanceCompanyDataSet
            Fill(vwMaintenanceCompanySet)
            dataSet.Merge(vwMaintenanceCompanySet)
            Return 0
        End If
    End Function

    ''' <summary>
    ''' Same dispatch as Fill(DataSet), but forwards the page bounds.
    ''' </summary>
    Public Overridable Function FillPage(ByVal dataSet As System.Data.DataSet, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer
        vwMaintenanceCompanySet = TryCast(dataSet, vwMaintenanceCompanyDataSet)
        If Not vwMaintenanceCompanySet Is Nothing Then
            Return FillPage(vwMaintenanceCompanySet, startRow, maxRows)
        Else
                vwMaintenanceCompanySet = New vwMaintenanceCompanyDataSet
            FillPage(vwMaintenanceCompanySet, startRow, maxRows)
            dataSet.Merge(vwMaintenanceCompanySet)
            Return 0
        End If
    End Function

    #End Region

    #Region "Fill Method"

     ''' <summary>
     ''' Passing startRow 0 and maxRows -1 takes the unlimited branch of executePrivate. That loop
     ''' never sees rowCount equal -1, so every row is read. The result is 0, not the number of rows
     ''' loaded.
     ''' </summary>
     Public Overridable Function Fill(ByVal dataSet As vwMaintenanceCompanyDataSet) As Int32
Initialize()
        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)
        vwMaintenanceCompanySet = dataSet
        rowxCompanies = vwMaintenanceCompanySet.xCompanies.NewxCompaniesRow()
orderString = GetOrderString(Order, True)
reverseOrderString = GetOrderString(Order, False)
        Try
            executePrivate(0, -1)
        Finally
           	Cleanup()
        End Try
        Return 0
    End Function

    ''' <summary>
    ''' startRow is the zero-based count of ordered rows to skip, and maxRows is the page size. A
    ''' negative maxRows loads everything, like Fill.
    ''' </summary>
    Public Overridable Function FillPage(ByVal dataSet As vwMaintenanceCompanyDataSet, ByVal startRow As Int32, ByVal maxRows As Int32) As Int32 Implements IvwMaintenanceCompanyDataAdapter.FillPage
Initialize()
        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)
        vwMaintenanceCompanySet = dataSet
        rowxCompanies = vwMaintenanceCompanySet.xCompanies.NewxCompaniesRow()
orderString = GetOrderString(Order, True)
reverseOrderString = GetOrderString(Order, False)
        Try
            executePrivate(startRow, maxRows)
        Finally
          	Cleanup()
        End Try

        Return 0
    End Function

    ''' <summary>
    ''' The Finally disposes dsDefault even when the count query fails.
    ''' </summary>
    Public Overridable Function GetRecordCount() As Int32 Implements IvwMaintenanceCompanyDataAdapter.GetRecordCount
        Dim recordCount As Int32
        Try
            recordCount = GetInternalRecordCount()
        Finally
          	Cleanup()
        End Try
        Return recordCount
    End Function

    Private Function GetInternalRecordCount() As Int32
        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)
        ' _where stays empty, so the count covers the whole table.
        Dim _where As String = ""
scmdbuf = "SELECT COUNT(*) FROM [xCompanies]" & _where & "  "

cmxCompaniesSelect1 = connDefault.GetCommand(scmdbuf, False)
cmxCompaniesSelect1.ErrorMask = cmxCompaniesSelect1.ErrorMask Or ErrorMask.ReturnNoRows

xCompaniesSelect1 = cmxCompaniesSelect1.FetchData()
' A NULL count is treated as 0.
If xCompaniesSelect1.IsDBNull(0) Then
m_RecordCount = 0
Else
m_RecordCount = xCompaniesSelect1.GetInt32(0)
End If
xCompaniesSelect1.Close()
        Return m_RecordCount
    End Function

    ''' <summary>
    ''' Picks one of three queries: TOP maxRows for the first page, a nested NOT IN query for later
    ''' pages, or no limit when maxRows is negative.
    ''' </summary>
    Public Sub executePrivate(ByVal startRow As Integer, ByVal maxRows As Integer)

        m_WhereString = "" & filterString & "  "
        If maxRows >= 0 Then

            If startRow = 0 Then
        scmdbuf = "SELECT TOP " & (maxRows.ToString()) & "  TM1.[CompanyID], TM1.[CompanyName] FROM [xCompanies] TM1" & m_WhereString & "" & orderString & ""
        Else
            
  ' m_WhereString is filterString plus two spaces, so trimming tests whether any filter exists.
  ' Without one, the NOT IN test must open the WHERE clause; with one, it is joined to the filter
  ' by AND.
  If m_WhereString.TrimEnd(" "c) = "".TrimEnd(" "c) Then sWhereSep = " WHERE " else sWhereSep = " AND "
        Dim recordCount As Integer = GetInternalRecordCount()
        ' Example: startRow 10, maxRows 5. A count of 20 gives 5; a count of 12 gives 2; a count
        ' of 8 gives 0, and the method returns before querying.
        m_TopRowCount = CInt(IIf(recordCount >= (startRow + maxRows), maxRows, IIf(recordCount >= startRow, recordCount - startRow, 0)))
        If (m_TopRowCount = 0) Then Return
        ' The innermost query takes the first startRow IDs in order. The middle query takes the
        ' next maxRows IDs not among them. The outer query returns those rows, again sorted by
        ' orderString.
        scmdbuf = "SELECT TM1.[CompanyID], TM1.[CompanyName] FROM [xCompanies] TM1" & " WHERE " & "TM1.[CompanyID] IN ( " & "SELECT TOP " & (maxRows.ToString()) & " TM1.[CompanyID]  FROM [xCompanies] TM1" & (m_WhereString) & "" & (sWhereSep) & "TM1.[CompanyID] NOT IN ( " & "SELECT TOP " & (startRow.ToString()) & " TM1.[CompanyID]  FROM [xCompanies] TM1"  & (m_WhereString) & "" & (orderString) & "" & ")" & (orderString) & "" & ")" & (orderString) & ""
            
            End If
        Else
        scmdbuf = "SELECT TM1.[CompanyID], TM1.[CompanyName] FROM [xCompanies] TM1" & m_WhereString & "" & orderString & " "
        End If


cmxCompaniesSelect2 = connDefault.GetCommand(scmdbuf, False)
cmxCompaniesSelect2.ErrorMask = cmxCompaniesSelect2.ErrorMask Or ErrorMask.ReturnNoRows

xCompaniesSelect2 = cmxCompaniesSelect2.FetchData()
Dim rowCount As Integer = 0
' The loop reads the current row before calling Read, so it depends on HasMoreRows telling whether
' FetchData left a first row ready.
Dim cont As Boolean = cmxCompaniesSelect2.HasMoreRows
' Stops after maxRows rows or when the reader is exhausted; with maxRows -1 only the reader ends
' it.
While (cont AndAlso (rowCount <> maxRows))
m_CompanyID = dsDefault.Db.GetInt64(xCompaniesSelect2, 0, m__CompanyIDIsNull)
m_CompanyName = dsDefault.Db.GetString(xCompaniesSelect2, 1, m__CompanyNameIsNull)
rowxCompanies = vwMaintenanceCompanySet.xCompanies.NewxCompaniesRow()
rowxCompanies.Item("CompanyID") = IIf(m__CompanyIDIsNull, Convert.DBNull, m_CompanyID)
rowxCompanies.Item("CompanyName") = IIf(m__CompanyNameIsNull, Convert.DBNull, m_CompanyName)
AddRowXcompanies()
rowCount += 1
cmxCompaniesSelect2.HasMoreRows = xCompaniesSelect2.Read()
cont = cmxCompaniesSelect2.HasMoreRows
End While
xCompaniesSelect2.Close()
    ' The store is disposed here after reading, and the calling fill also calls Cleanup in its
    ' Finally.
    Cleanup()
    End Sub

 	''' <summary>
 	''' Disposes dsDefault, which was created once in the field initializer.
 	''' </summary>
 	Protected Sub Cleanup()
    	dsDefault.Dispose()
    End Sub

''' <summary>
''' AcceptChanges marks each loaded row as unchanged, so the set does not report the loaded rows as
''' pending inserts.
''' </summary>
Private Sub AddRowXcompanies()
 vwMaintenanceCompanySet.xCompanies.AddxCompaniesRow(rowxCompanies)
 rowxCompanies.AcceptChanges()
End Sub

#End Region

#Region "Filter and Order Properties and Methods"

Public Property Filter() As String Implements IvwMaintenanceCompanyDataAdapter.Filter
Get
    Return filterCondition
End Get
Set(ByVal Value As String)
    filterCondition = Value
        filterString = QueryHelper.GetFilterString(filterCondition)
        filterStringCond = QueryHelper.AddFilterString(filterCondition)
End Set
End Property

Private Sub Init_order_Xcompanies()
Order = New ArrayList
End Sub


''' <summary>
''' Indexes attributeNames by the enum value, so the array order must match the Attribute enum.
''' </summary>
Public Overloads Shared Function GetAttributeName(ByVal attribute As vwMaintenanceCompanyDataAdapter.Attribute) As String
Return attributeNames(CInt(attribute))
End Function

''' <summary>
''' One ORDER BY entry. OrderAttributeString is the column text looked up in attributeNames, and the
''' one-argument constructor defaults to ascending.
''' </summary>
Public Class OrderAttribute
    Public OrderAttributeName As vwMaintenanceCompanyDataAdapter.Attribute
    Public OrderAttributeAscending As Boolean
    Public OrderAttributeString As String

    Public Sub New(ByVal orderAttributeName As vwMaintenanceCompanyDataAdapter.Attribute, ByVal  orderAttributeAscending As Boolean)
        Me.OrderAttributeName = orderAttributeName
        Me.OrderAttributeAscending = orderAttributeAscending
        Me.OrderAttributeString = vwMaintenanceCompanyDataAdapter.attributeNames(CInt(Me.OrderAttributeName))
    End Sub

    Public Sub New(ByVal orderAttributeName As vwMaintenanceCompanyDataAdapter.Attribute)
        Me.OrderAttributeName = orderAttributeName
        Me.OrderAttributeAscending = True
        Me.OrderAttributeString = vwMaintenanceCompanyDataAdapter.attributeNames(CInt(Me.OrderAttributeName))
    End Sub

End Class

#End Region


'Field added for performance reasons
Private Shared attributeNames() As String = {"TM1.[CompanyID]", "TM1.[CompanyName]"}


    ''' <summary>
    ''' A single store per adapter instance, built from the configured connection string and the
    ''' same transaction slot name that Initialize reads.
    ''' </summary>
    Private dsDefault As New DataStore(New SqlServer2005Handler(), "System.Data.SqlClient", Configuration.ConnectionString, DeklaritTransaction.TransactionSlotName)
    Private resourceManager As System.Resources.ResourceManager
    Public Enum Attribute As Integer
        CompanyID
        CompanyName
    End Enum

Private resourceManagerTables As System.Resources.ResourceManager 'This resource manager is used to state if column is read-only

private connDefault As ReadWriteConnection
private cmxCompaniesSelect1 As ReadWriteCommand
private xCompaniesSelect1 As System.Data.IDataReader
private cmxCompaniesSelect2 As ReadWriteCommand
private xCompaniesSelect2 As System.Data.IDataReader



''' <summary>
''' Clears the per-query scratch fields before each fill so values from an earlier run do not leak
''' into the new query or rows.
''' </summary>
Private Sub Initialize()

resourceManager = Deklarit.Utils.ResourceManager.Instance
        resourceManagerTables = New System.Resources.ResourceManager("Tables", System.Reflection.Assembly.GetExecutingAssembly)
scmdbuf = ""
m_WhereString = ""
m_RecordCount = 0
sWhereSep = ""
m_TopRowCount = 0
m__CompanyIDIsNull = False
m_CompanyID = 0
m__CompanyNameIsNull = False
m_CompanyName = ""

' Once filled from the thread slot, Transaction is no longer Nothing, so later fills keep that
' transaction without reading the slot again.
If Me.Transaction Is Nothing Then
        Me.Transaction = CType(Thread.GetData(Thread.GetNamedDataSlot(DeklaritTransaction.TransactionSlotName)), IDbTransaction)
    End If
End Sub
End Class
