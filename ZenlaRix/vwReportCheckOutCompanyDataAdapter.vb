' Reads report rows from SQL Server into the eaTransaction table of a typed
' vwReportCheckOutCompanyDataSet, joining each transaction to its asset, contact and company. Each
' public Fill or FillPage overload either takes the company-name criteria or replays the saved
' one, then calls Initialize, takes a connection, records the criteria, rebuilds the ORDER BY text
' and hands off to executePrivate. executePrivate builds the SELECT text, binds the padded name,
' and appends and accepts one row per record read. The instance keeps the criteria, Filter text,
' Order list and transaction between calls, so Order and Filter must be set before a Fill, and a
' Fill with criteria must come before any overload without them.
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
''' Data Adapter class for the vwReportCheckOutCompany data provider: the current transactions of
''' the checked out assets whose contact belongs to a company of the given name. Rows are read where
''' CompanyName contains strName (an empty text matches every row). Only the rows where
''' (TM1.[TransactionIsCurrent] = 1) AND (T2.[AssetIsCheckedOut] = 1) are read. Only reading is
''' supported: Update always throws.
''' </summary>
Public Class vwReportCheckOutCompanyDataAdapter
    Implements IDataAdapter, IvwReportCheckOutCompanyDataAdapter


#Region " Attributes "

    ''' <summary>
    ''' Set by each Fill or FillPage; executePrivate and AddRowEatransaction append rows to its
    ''' eaTransaction table.
    ''' </summary>
    Private vwReportCheckOutCompanySet As ZenlaRix.vwReportCheckOutCompanyDataSet

    ''' <summary>
    ''' Given to GetReadWriteConnection on every read; when it is Nothing, Initialize fills it from
    ''' the thread's named data slot.
    ''' </summary>
    Private daCurrentTransaction As System.Data.IDbTransaction
    ''' <summary>
    ''' filterCondition holds the text exactly as given to Filter; filterString holds what
    ''' QueryHelper.AddFilterString made of it, which is what executePrivate places after WHERE.
    ''' </summary>
    Private filterCondition As String
    Private filterString As String
    ''' <summary>
    ''' Both are rebuilt from Order at the start of each Fill and FillPage, so changes to Order made
    ''' between calls take effect.
    ''' </summary>
    Private orderString As String
    Private reverseOrderString As String
    ''' <summary>
    ''' List of OrderAttribute; it starts empty, which gives no ORDER BY clause.
    ''' </summary>
    Private orderArray As ArrayList
    ''' <summary>
    ''' In the order of the Attribute enum: GetAttributeName and OrderAttribute index this array by
    ''' the enum value.
    ''' </summary>
    Private Shared attributeNames() As String = { _
                                    "TM1.[TransactionDate]", _
                                    "TM1.[TransactionComments]", _
                                    "TM1.[ContactID]"}

    ''' <summary>
    ''' A single parameter; besides being returned by GetFillParameters, it remembers the last
    ''' criteria for the overloads that take none.
    ''' </summary>
    Private fillDataParameters() As DbParameter
    Private roweaTransaction As vwReportCheckOutCompanyDataSet.eaTransactionRow
    ''' <summary>
    ''' m_RecordCount is the last COUNT(*) result; m_TopRowCount is how many rows the requested page
    ''' can still hold.
    ''' </summary>
    Private m_RecordCount As Int32
    Private m_TopRowCount As Int32
    ''' <summary>
    ''' SQL text of the command being built, shared by the count and the row select.
    ''' </summary>
    Private scmdbuf As String
    Private m_WhereString As String
    Private sWhereSep As String
    Private AV8strName As String
    Private lV8strName As String
    ''' <summary>
    ''' Value and null-flag pairs for the three columns; the Db getters set each flag, and the flag
    ''' decides whether the row gets DBNull.
    ''' </summary>
    Private m__TransactionDateIsNull As Boolean
    Private m_TransactionDate As DateTime
    Private m__TransactionCommentsIsNull As Boolean
    Private m_TransactionComments As String
    Private m__ContactIDIsNull As Boolean
    Private m_ContactID As Long

    Dim dsDefault As Deklarit.Data.DataStore
    Dim resourceManager As System.Resources.ResourceManager
    Dim resourceManagerTables As System.Resources.ResourceManager
    Dim connDefault As Deklarit.Data.ReadWriteConnection
    ''' <summary>
    ''' Select1 and its reader serve the count query; Select2 and its reader serve the row select.
    ''' </summary>
    Dim cmeaTransactionSelect1 As Deklarit.Data.ReadWriteCommand
    Dim eaTransactionSelect1 As System.Data.IDataReader
    Dim cmeaTransactionSelect2 As Deklarit.Data.ReadWriteCommand
    Dim eaTransactionSelect2 As System.Data.IDataReader

#End Region


#Region " Properties and methods "

    ''' <summary>
    ''' Order starts empty, so both order strings built here are "".
    ''' </summary>
    Public Sub New()
        ' Every Fill, FillPage and GetRecordCount uses this single data store. Cleanup disposes it.
        dsDefault = New Deklarit.Data.DataStore(New Deklarit.Data.SqlServer2005Handler(), "System.Data.SqlClient", ZenlaRix.Configuration.ConnectionString, DeklaritTransaction.TransactionSlotName)

        Init_order_Eatransaction()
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
        ' Example: Order holding TransactionDate ascending and ContactID descending, with
        ' AscendingOrder True, gives " ORDER BY  TM1.[TransactionDate],  TM1.[ContactID] DESC";
        ' with False, only TransactionDate gets DESC.
        Dim strOrder As String = ""
        Dim strSep As String = ""
        ' ListOrder must not be Nothing, since its Count is read first.
        If ListOrder.Count > 0 Then
            strSep = " ORDER BY "
        End If

        Dim currentOrder As OrderAttribute
        For Each currentOrder In ListOrder
            ' DESC is written whenever the column's own direction differs from AscendingOrder.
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
    ''' The getter always answers Passthrough; the setter discards its value.
    ''' </summary>
    Public Property MissingMappingAction As MissingMappingAction Implements System.Data.IDataAdapter.MissingMappingAction
        Get
            Return System.Data.MissingMappingAction.Passthrough
        End Get
        Set(value As MissingMappingAction)

        End Set
    End Property

    ''' <summary>
    ''' The getter always answers Ignore; the setter discards its value.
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
            ' A new empty collection on each call, so mappings added to it are not kept.
            Return New DataTableMappingCollection()
        End Get
    End Property

    ''' <summary>
    ''' Touches no database and ignores schemaType: it returns the tables already in dataSet, and an
    ''' empty dataSet gives a zero-length array.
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

            ' The parameter comes from the registered SqlClient factory; it carries only a name
            ' and type, and executePrivate binds its own @strName parameter.
            Dim dbProvider As DbProviderFactory = DbProviderFactories.GetFactory("System.Data.SqlClient")
            Dim paramstrName As DbParameter
            paramstrName = dbProvider.CreateParameter()
            paramstrName.ParameterName = "strName"
            paramstrName.DbType = DbType.String

            fillDataParameters = {paramstrName}

        End If

        Return fillDataParameters
    End Function

    Private Sub SetFillParameters(ByVal strName As String)
        GetFillParameters()
        fillDataParameters(0).Value = strName
    End Sub

    Public Overridable Function Fill(ByVal dataSet As vwReportCheckOutCompanyDataSet, ByVal strName As String) As Integer Implements IvwReportCheckOutCompanyDataAdapter.Fill
        ' Initialize runs before the connection is taken: it may pick up the thread's transaction.
        Initialize()
        ' The connection is taken after Initialize, so it can use a transaction taken from the
        ' thread slot.
        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)
        Me.vwReportCheckOutCompanySet = dataSet
        ' Recording the criteria here lets Fill(dataSet) and FillPage(dataSet, startRow, maxRows)
        ' repeat this call later.
        SetFillParameters(strName)

        AV8strName = strName

        orderString = GetOrderString(Order, True)
        reverseOrderString = GetOrderString(Order, False)

        Try

            ' A negative maxRows selects every row without TOP or paging.
            executePrivate(0, -1)


        Finally

            ' Runs even when executePrivate throws, so the data store is disposed on every path.
            Me.Cleanup()

        End Try

        ' Always 0, not the number of rows read; callers count the rows in the dataset.
        Return 0

    End Function

    Public Overridable Function FillPage(ByVal dataSet As vwReportCheckOutCompanyDataSet, ByVal strName As String, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer Implements IvwReportCheckOutCompanyDataAdapter.FillPage
        Initialize()
        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)
        Me.vwReportCheckOutCompanySet = dataSet
        SetFillParameters(strName)

        AV8strName = strName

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
    Public Overridable Function GetRecordCount(ByVal strName As String) As Integer Implements IvwReportCheckOutCompanyDataAdapter.GetRecordCount
        Dim intReturnValue As Integer

        Try
            SetFillParameters(strName)
            ' Unlike Fill, this does not call Initialize, so it uses whatever transaction the
            ' adapter already holds.
            intReturnValue = GetInternalRecordCount(strName)

        Finally

            Me.Cleanup()

        End Try

        Return intReturnValue
    End Function

    Private Function GetInternalRecordCount(ByVal strName As String) As Integer

        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)
        Dim whereString As String = " WHERE (T4.[CompanyName] like '%' + @strName + '%') AND (T1.[TransactionIsCurrent] = 1) AND (T2.[AssetIsCheckedOut] = 1)"

        ' Inner joins: a transaction whose asset, contact or company row is missing is not
        ' counted.
        scmdbuf = "SELECT COUNT(*) FROM ((([eaTransaction] T1 INNER JOIN [eaAsset] T2 ON T2.[AssetID] = T1.[AssetID]) INNER JOIN [xContacts] T3 ON T3.[ContactID] = T1.[ContactID]) INNER JOIN [xCompanies] T4 ON T4.[CompanyID] = T3.[CompanyID])" & whereString & "  "
        cmeaTransactionSelect1 = connDefault.GetCommand(scmdbuf, False)

        ' @strName is added only when the command has no parameters, so a command that already
        ' carries it is not given a second one.
        If cmeaTransactionSelect1.IDbCommand.Parameters.Count = 0 Then
            cmeaTransactionSelect1.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@strName", System.Data.DbType.String, 50))
        End If

        ' Trailing blanks go and the value is padded to the parameter size with '%': inside
        ' LIKE '%' + @p + '%' the padding matches anything, so an empty value matches every row.
        lV8strName = StringUtil.PadRight(StringUtil.RTrim(strName), 50, "%")

        ' For strName "abc  ", the bound value is "abc" followed by 47 '%' characters, 50 in all.
        cmeaTransactionSelect1.SetParameter(0, lV8strName)
        cmeaTransactionSelect1.ErrorMask = cmeaTransactionSelect1.ErrorMask Or Deklarit.Data.ErrorMask.NoDataFound
        eaTransactionSelect1 = cmeaTransactionSelect1.FetchData()

        ' A NULL count is read as 0.
        If eaTransactionSelect1.IsDBNull(0) Then
            m_RecordCount = 0
        Else
            m_RecordCount = eaTransactionSelect1.GetInt32(0)
        End If

        eaTransactionSelect1.Close()

        Return m_RecordCount

    End Function

    ''' <summary>
    ''' A DataSet that is not a vwReportCheckOutCompanyDataSet is filled through a temporary typed set and then
    ''' merged in.
    ''' </summary>
    Public Overridable Function Fill(ByVal dataSet As DataSet) As Integer Implements System.Data.IDataAdapter.Fill, IvwReportCheckOutCompanyDataAdapter.Fill
        ' TryCast gives Nothing instead of throwing when dataSet is not the typed set.
        Me.vwReportCheckOutCompanySet = TryCast(dataSet, vwReportCheckOutCompanyDataSet)
        If Not vwReportCheckOutCompanySet Is Nothing Then
            ' Goes through the overload without criteria, so it throws ArgumentException when no
            ' criteria were given before.
            Return Fill(vwReportCheckOutCompanySet)
        Else
            vwReportCheckOutCompanySet = New vwReportCheckOutCompanyDataSet
            Fill(vwReportCheckOutCompanySet)
            ' The rows were accepted when added, so they arrive in the caller's dataSet with no
            ' pending changes.
            dataSet.Merge(vwReportCheckOutCompanySet)
            Return 0
        End If

    End Function

    Public Overridable Function FillPage(ByVal dataSet As DataSet, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer Implements IvwReportCheckOutCompanyDataAdapter.FillPage
        Me.vwReportCheckOutCompanySet = TryCast(dataSet, vwReportCheckOutCompanyDataSet)
        If Not vwReportCheckOutCompanySet Is Nothing Then
            ' Goes through the overload without criteria, so it throws ArgumentException when no
            ' criteria were given before.
            Return FillPage(vwReportCheckOutCompanySet, startRow, maxRows)
        Else
            vwReportCheckOutCompanySet = New vwReportCheckOutCompanyDataSet
            FillPage(vwReportCheckOutCompanySet, startRow, maxRows)
            dataSet.Merge(vwReportCheckOutCompanySet)
            Return 0
        End If

    End Function

    ''' <summary>
    ''' Reads the criteria of the last call that had them; with none before, it throws
    ''' ArgumentException.
    ''' </summary>
    Public Overridable Function Fill(ByVal dataSet As vwReportCheckOutCompanyDataSet) As Integer Implements IvwReportCheckOutCompanyDataAdapter.Fill
        If (Not Me.fillDataParameters Is Nothing) Then
            ' Replays the stored parameter value as text through the overload with criteria.
            Fill(dataSet, Me.fillDataParameters(0).Value.ToString)
        Else
            Throw New ArgumentException
        End If
        Return 0
    End Function

    Public Overridable Function FillPage(ByVal dataSet As vwReportCheckOutCompanyDataSet, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer Implements IvwReportCheckOutCompanyDataAdapter.FillPage
        If (Not Me.fillDataParameters Is Nothing) Then
            FillPage(dataSet, Me.fillDataParameters(0).Value.ToString, startRow, maxRows)
        Else
            Throw New ArgumentException
        End If
        Return 0
    End Function

    ''' <summary>
    ''' Expects Fill or FillPage to have set connDefault, vwReportCheckOutCompanySet and the
    ''' criteria first. A negative maxRows reads every row, startRow 0 takes the first maxRows rows,
    ''' and any other startRow skips the keys of the first startRow rows.
    ''' </summary>
    Public Sub executePrivate(ByVal startRow As Integer, ByVal maxRows As Integer)

        ' The text from Filter is put straight between WHERE and the conditions.
        m_WhereString = " WHERE " & filterString & "  (T4.[CompanyName] like '%' + @strName + '%') AND (TM1.[TransactionIsCurrent] = 1) AND (T2.[AssetIsCheckedOut] = 1)"

        ' With maxRows negative, the whole matching set is read in the order of orderString.
        If maxRows < 0 Then scmdbuf = "SELECT TM1.[TransactionDate], TM1.[TransactionComments], TM1.[ContactID] FROM ((([eaTransaction] TM1 INNER JOIN [eaAsset] T2 ON T2.[AssetID] = TM1.[AssetID]) INNER JOIN [xContacts] T3 ON T3.[ContactID] = TM1.[ContactID]) INNER JOIN [xCompanies] T4 ON T4.[CompanyID] = T3.[CompanyID])" & _
                m_WhereString & "" & _
                 orderString & " "
        If maxRows >= 0 Then
            If startRow = 0 Then
                ' With startRow 0, TOP limits the result to the first maxRows rows; maxRows 0
                ' yields none.
                scmdbuf = "SELECT TOP " & maxRows.ToString & "  TM1.[TransactionDate], TM1.[TransactionComments], TM1.[ContactID] FROM ((([eaTransaction] TM1 INNER JOIN [eaAsset] T2 ON T2.[AssetID] = TM1.[AssetID]) INNER JOIN [xContacts] T3 ON T3.[ContactID] = TM1.[ContactID]) INNER JOIN [xCompanies] T4 ON T4.[CompanyID] = T3.[CompanyID])" & _
                      m_WhereString & "" & _
                      orderString & ""
            Else
                If (m_WhereString.TrimEnd(" "c) = "".TrimEnd(" "c)) Then
                    sWhereSep = " WHERE "
                Else
                    sWhereSep = " AND "
                End If
                Dim lCntAux2 As Integer
                ' The total count, taken with the same name criteria, decides whether this page
                ' has any rows at all.
                lCntAux2 = GetInternalRecordCount(AV8strName)
                ' Number of rows left for this page; with none, the dataset is left unchanged.
                m_TopRowCount = CType(IIf((lCntAux2 >= (startRow + maxRows)), maxRows, IIf((lCntAux2 >= startRow), lCntAux2 - startRow, 0)), Integer)
                ' With 25 matching rows, startRow 20 and maxRows 10, m_TopRowCount is 25 - 20 = 5;
                ' with startRow 30 it is 0 and the method returns here, and the caller's Finally
                ' still runs Cleanup.
                If m_TopRowCount = 0 Then Exit Sub
                ' Paging by key: the innermost query takes the TransactionIDs of the first
                ' startRow rows in order, the middle query takes the next maxRows IDs not among
                ' them, and the outer query reads the columns for those IDs. For startRow 20 and
                ' maxRows 10 this gives rows 21 to 30.
                scmdbuf = "SELECT TM1.[TransactionDate], TM1.[TransactionComments], TM1.[ContactID] FROM ((([eaTransaction] TM1 INNER JOIN [eaAsset] T2 ON T2.[AssetID] = TM1.[AssetID]) INNER JOIN [xContacts] T3 ON T3.[ContactID] = TM1.[ContactID]) INNER JOIN [xCompanies] T4 ON T4.[CompanyID] = T3.[CompanyID])" & _
                " WHERE TM1.[TransactionID] IN ( SELECT TOP " & maxRows.ToString & " TM1.[TransactionID]  FROM ((([eaTransaction] TM1 INNER JOIN [eaAsset] T2 ON T2.[AssetID] = TM1.[AssetID]) INNER JOIN [xContacts] T3 ON T3.[ContactID] = TM1.[ContactID]) INNER JOIN [xCompanies] T4 ON T4.[CompanyID] = T3.[CompanyID])" & _
                      m_WhereString & "" & _
                     sWhereSep & "TM1.[TransactionID] NOT IN ( SELECT TOP " & startRow.ToString & " TM1.[TransactionID]  FROM ((([eaTransaction] TM1 INNER JOIN [eaAsset] T2 ON T2.[AssetID] = TM1.[AssetID]) INNER JOIN [xContacts] T3 ON T3.[ContactID] = TM1.[ContactID]) INNER JOIN [xCompanies] T4 ON T4.[CompanyID] = T3.[CompanyID])" & _
                      m_WhereString & "" & _
                       orderString & ")" & _
                      orderString & ")" & _
                      orderString & ""
            End If
        End If

        cmeaTransactionSelect2 = connDefault.GetCommand(scmdbuf, False)

        If cmeaTransactionSelect2.IDbCommand.Parameters.Count = 0 Then
            cmeaTransactionSelect2.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@strName", System.Data.DbType.String, 50))
        End If

        ' Trailing blanks go and the value is padded to the parameter size with '%': inside
        ' LIKE '%' + @p + '%' the padding matches anything, so an empty value matches every row.
        lV8strName = StringUtil.PadRight(StringUtil.RTrim(AV8strName), 50, "%")

        ' The same padded value as the count query, so the count and the page agree on which names
        ' match.
        cmeaTransactionSelect2.SetParameter(0, lV8strName)
        cmeaTransactionSelect2.ErrorMask = cmeaTransactionSelect2.ErrorMask Or Deklarit.Data.ErrorMask.NoDataFound
        eaTransactionSelect2 = cmeaTransactionSelect2.FetchData()

        Dim rowCount As Integer = 0

        ' Stops when the reader is exhausted or rowCount reaches maxRows; with maxRows -1,
        ' rowCount never equals it, so every row is read.
        While cmeaTransactionSelect2.HasMoreRows AndAlso (rowCount <> maxRows)

            ' The last argument receives the null flag for that column.
            m_TransactionDate = dsDefault.Db.GetDateTime(eaTransactionSelect2, 0, m__TransactionDateIsNull)
            m_TransactionComments = dsDefault.Db.GetString(eaTransactionSelect2, 1, m__TransactionCommentsIsNull)
            m_ContactID = dsDefault.Db.GetInt64(eaTransactionSelect2, 2, m__ContactIDIsNull)

            ' The new row stays detached from the table until AddRowEatransaction adds it.
            roweaTransaction = vwReportCheckOutCompanySet.eaTransaction.NeweaTransactionRow

            ' IIf evaluates both branches and returns an Object; the null flag picks DBNull over
            ' the value just read.
            roweaTransaction("TransactionDate") = IIf(m__TransactionDateIsNull, Convert.DBNull, m_TransactionDate)
            roweaTransaction("TransactionComments") = IIf(m__TransactionCommentsIsNull, Convert.DBNull, m_TransactionComments)
            roweaTransaction("ContactID") = IIf(m__ContactIDIsNull, Convert.DBNull, m_ContactID)

            AddRowEatransaction()
            rowCount += 1
            ' The result of Read becomes HasMoreRows, so the loop test sees whether another record
            ' exists.
            cmeaTransactionSelect2.HasMoreRows = eaTransactionSelect2.Read()
        End While


        ' The reader is closed before Cleanup disposes the data store.
        eaTransactionSelect2.Close()

        ' Disposes the store once the rows are read; the Finally in Fill and FillPage also calls
        ' Cleanup, which covers an exception thrown earlier in this method.
        Cleanup()

    End Sub


    Protected Sub Cleanup()

        ' Called from executePrivate and from the Finally blocks of Fill, FillPage and
        ' GetRecordCount.
        dsDefault.Dispose()

    End Sub

    ' add row to the table eaTransaction
    Private Sub AddRowEatransaction()

        vwReportCheckOutCompanySet.eaTransaction.AddeaTransactionRow(roweaTransaction)
        ' Accepting each row leaves it Unchanged, so the filled dataset shows no pending changes;
        ' Update throws in any case.
        roweaTransaction.AcceptChanges()

    End Sub

    ''' <summary>
    ''' The value is put into the WHERE clause of every later Fill and FillPage, before the
    ''' conditions of this provider.
    ''' </summary>
    Public Property [Filter]() As String Implements IvwReportCheckOutCompanyDataAdapter.Filter
        Get
            ' Returns the raw text, not the processed filterString.
            [Filter] = Me.filterCondition
        End Get
        Set(ByVal Value As String)
            Me.filterCondition = Value
            ' Only the processed form reaches the query; set it before calling Fill or FillPage.
            Me.filterString = Deklarit.Data.QueryHelper.AddFilterString(Me.filterCondition)
        End Set
    End Property

    Private Sub Init_order_Eatransaction()

        ' Replaces any previous list; it is only called from the constructor.
        Order = New ArrayList

    End Sub

    Public Shared Function GetAttributeName(ByVal attribute As Attribute) As String
        ' The enum value is the array index: Attribute.ContactID is 2, which gives
        ' "TM1.[ContactID]". A value outside 0 to 2 throws IndexOutOfRangeException.
        Return attributeNames(CInt(attribute))
    End Function

#End Region

    ''' <summary>
    ''' Implicit values 0, 1 and 2 line up with the entries of attributeNames.
    ''' </summary>
    Public Enum Attribute
        TransactionDate

        TransactionComments

        ContactID

    End Enum

    ''' <summary>
    ''' One ORDER BY column; its SQL name is fixed when the object is constructed, and
    ''' GetOrderString reads it from there.
    ''' </summary>
    Public Class OrderAttribute
        Public OrderAttributeName As Attribute
        Public OrderAttributeAscending As Boolean
        Public OrderAttributeString As String

        Public Sub New(ByVal orderAttributeName As Attribute, ByVal orderAttributeAscending As Boolean)
            Me.OrderAttributeName = orderAttributeName
            Me.OrderAttributeAscending = orderAttributeAscending
            Me.OrderAttributeString = vwReportCheckOutCompanyDataAdapter.attributeNames(Me.OrderAttributeName)
        End Sub

        ''' <summary>
        ''' With no direction given, the column is ordered ascending.
        ''' </summary>
        Public Sub New(ByVal orderAttributeName As Attribute)
            Me.OrderAttributeName = orderAttributeName
            Me.OrderAttributeAscending = True
            Me.OrderAttributeString = vwReportCheckOutCompanyDataAdapter.attributeNames(Me.OrderAttributeName)
        End Sub

    End Class

    ''' <summary>
    ''' Resets the per-call state so no values from an earlier Fill carry into this one.
    ''' </summary>
    Private Sub Initialize()
        resourceManager = Deklarit.Utils.ResourceManager.Instance
        resourceManagerTables = New System.Resources.ResourceManager("Tables", System.Reflection.Assembly.GetExecutingAssembly)

        AV8strName = ""
        scmdbuf = ""
        m_WhereString = ""
        lV8strName = ""

        m_RecordCount = 0
        sWhereSep = ""

        m_TopRowCount = 0

        m__TransactionDateIsNull = False
        ' Starting values only; each row read replaces them with the reader's values and null
        ' flags.
        m_TransactionDate = DateTime.MinValue
        m__TransactionCommentsIsNull = False
        m_TransactionComments = ""
        m__ContactIDIsNull = False
        m_ContactID = 0

        ' An explicitly set transaction wins; otherwise the one in the thread slot is taken and
        ' kept for later calls. If the slot is empty, Transaction stays Nothing.
        If Transaction Is Nothing Then
            Transaction = CType(System.Threading.Thread.GetData(System.Threading.Thread.GetNamedDataSlot(DeklaritTransaction.TransactionSlotName)), System.Data.IDbTransaction)
        End If

    End Sub

End Class
