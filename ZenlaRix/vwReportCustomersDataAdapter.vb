' Reads the addresses of active companies whose type is shown and named 'Customer' and whose name
' contains a given text. Each address is joined to its suburb, state, postcode, country, company
' and company type. Every public read stores the company name in fillDataParameters, so the
' overloads without a name reuse the last one. Fill and FillPage reset state in Initialize, take a
' connection and call executePrivate, which builds the SQL, binds @strCompanyName and appends rows
' to the xAddresses table. Order, Filter, Transaction and the stored name persist on the instance
' between calls, and each public read disposes the data store on exit.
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
''' Read-only adapter that counts the addresses of the active customer companies, by company name,
''' or loads them into a vwReportCustomersDataSet.
''' </summary>
Public Class vwReportCustomersDataAdapter

    Implements System.Data.IDataAdapter
    Implements IvwReportCustomersDataAdapter

    ''' <summary>
    ''' Order starts with AddressID ascending, so orderString begins as " ORDER BY  TM1.[AddressID]"
    ''' and reverseOrderString as " ORDER BY  TM1.[AddressID] DESC".
    ''' </summary>
    Public Sub New()
        dsDefault = New DataStore(New Deklarit.Data.SqlServer2005Handler, "System.Data.SqlClient", ZenlaRix.Configuration.ConnectionString, DeklaritTransaction.TransactionSlotName)
        Init_order_Xaddresses()
        orderString = GetOrderString(Order, True)
        reverseOrderString = GetOrderString(Order, False)
    End Sub

#Region " Transaction Property "
    ''' <summary>
    ''' Kept across calls. Initialize replaces it from the thread's named data slot only while it is
    ''' Nothing.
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
        ' Example: CompanyName ascending, then AddressID descending, gives " ORDER BY
        ' T6.[CompanyName],  TM1.[AddressID] DESC" when AscendingOrder is True. A Nothing list
        ' throws at Count.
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
            ' Entries after the first are joined with commas.
            LinkOrder = ", "
        Next
        Return _orderString
    End Function
    ''' <summary>
    ''' Both are recomputed from Order at the start of each Fill and FillPage.
    ''' </summary>
    Private orderString, reverseOrderString As String
    ' Key values
    ' Non key values
    Dim AV8strComp As String
    Dim lV8strComp As String

    ''' <summary>
    ''' Pairs an Attribute with a direction. Its SQL column text is looked up once in the
    ''' constructor from attributeNames.
    ''' </summary>
    Public Class OrderAttribute
        Public Sub New(ByVal orderAttributeName As Attribute, ByVal orderAttributeAscending As Boolean)
            Me.OrderAttributeName = orderAttributeName
            Me.OrderAttributeAscending = orderAttributeAscending
            OrderAttributeString = attributeNames(Me.OrderAttributeName)
        End Sub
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
    ''' Also stores the name in fillDataParameters, so a later Fill or FillPage without a name
    ''' reuses it. Unlike Fill, it skips Initialize and uses the current Transaction as set.
    ''' </summary>
    Public Overridable Function GetRecordCount(ByVal strCompanyName As String) As Integer Implements IvwReportCustomersDataAdapter.GetRecordCount
        Try
            SetFillParameters(strCompanyName)
            GetRecordCount = GetInternalRecordCount(strCompanyName)
        Finally
            Cleanup()
        End Try
    End Function

    Private Function GetInternalRecordCount(ByVal strCompanyName As String) As Integer
        ' Create Command
        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)
        ' Same fixed conditions as executePrivate, but with no Filter and no ORDER BY.
        Dim filterStringCond As String = " WHERE (T6.[CompanyIsActive] = 1) AND (T7.[CompanyTypeShow] = 1) AND (T6.[CompanyName] like '%' + @strCompanyName + '%') AND (T7.[CompanyTypeName] = 'Customer')"
        ' The count uses alias T1 for xAddresses, while executePrivate uses TM1; each FROM text
        ' matches its own alias.
        scmdbuf = "SELECT COUNT(*) FROM (((((([xAddresses] T1 INNER JOIN [xSuburbs] T2 ON T2.[SuburbID] = T1.[SuburbID]) INNER JOIN [xStates] T3 ON T3.[StateID] = T1.[StateID]) INNER JOIN [xPostcodes] T4 ON T4.[PostcodeID] = T1.[PostcodeID]) INNER JOIN [xCountries] T5 ON T5.[CountryID] = T1.[CountryID]) INNER JOIN [xCompanies] T6 ON T6.[CompanyID] = T1.[CompanyID]) INNER JOIN [xCompanyTypes] T7 ON T7.[CompanyTypeID] = T6.[CompanyTypeID])" + filterStringCond + "  "
        cmxAddressesSelect1 = connDefault.GetCommand(scmdbuf, False)
        ' Adds the parameter only when the command has none, so it is never added twice.
        If cmxAddressesSelect1.IDbCommand.Parameters.Count = 0 Then
            cmxAddressesSelect1.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@strCompanyName", DbType.String, 50))
        End If
        ' Each text is right-trimmed, then '%' is added up to 50 characters, e.g. "Lee" plus 47
        ' '%'. Inside LIKE '%' + @p + '%' the padding does not narrow the match, and an empty
        ' text matches every non-null value.
        lV8strComp = StringUtil.PadRight(StringUtil.RTrim(strCompanyName), 50, "%")
        ' Bound at position 0, the command's only parameter.
        cmxAddressesSelect1.SetParameter(0, lV8strComp)
        cmxAddressesSelect1.ErrorMask = cmxAddressesSelect1.ErrorMask Or Deklarit.Data.ErrorMask.SingleRow
        xAddressesSelect1 = cmxAddressesSelect1.FetchData()
        ' COUNT(*) returns one row, and a DBNull there counts as 0.
        If xAddressesSelect1.IsDBNull(0) Then
            m_RecordCount = 0
        Else
            m_RecordCount = xAddressesSelect1.GetInt32(0)
        End If
        xAddressesSelect1.Close()
        Return m_RecordCount
    End Function

    ''' <summary>
    ''' A DataSet of another type is filled through a new vwReportCustomersDataSet
    ''' that is then merged into it. The return value is 0, not a row count.
    ''' </summary>
    Public Overridable Function Fill(ByVal dataSet As System.Data.DataSet) As Integer Implements System.Data.IDataAdapter.Fill, IvwReportCustomersDataAdapter.Fill
        Me.vwReportCustomersSet = TryCast(dataSet, vwReportCustomersDataSet)
        If Not vwReportCustomersSet Is Nothing Then
            ' The argument is typed vwReportCustomersDataSet, so this call binds to the
            ' one-argument typed Fill and does not recurse.
            Return Fill(vwReportCustomersSet)
        Else
            Me.vwReportCustomersSet = New vwReportCustomersDataSet()
            Fill(vwReportCustomersSet)
            dataSet.Merge(vwReportCustomersSet)
            Return 0
        End If
    End Function


#Region " FillPage() "
    Public Overridable Function FillPage(ByVal dataSet As System.Data.DataSet, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer Implements IvwReportCustomersDataAdapter.FillPage
        Me.vwReportCustomersSet = TryCast(dataSet, vwReportCustomersDataSet)
        If Not vwReportCustomersSet Is Nothing Then
            Return FillPage(vwReportCustomersSet, startRow, maxRows)
        Else
            Me.vwReportCustomersSet = New vwReportCustomersDataSet()
            FillPage(vwReportCustomersSet, startRow, maxRows)
            dataSet.Merge(vwReportCustomersSet)
            Return 0
        End If
    End Function
#End Region

    ''' <summary>
    ''' Uses the values held in fillDataParameters, so an earlier call must have stored them. If
    ''' none are stored, this throws ArgumentException.
    ''' </summary>
    Public Overridable Function Fill(ByVal dataSet As vwReportCustomersDataSet) As Integer Implements IvwReportCustomersDataAdapter.Fill
        If Not fillDataParameters Is Nothing Then
            ' The name comes from the last SetFillParameters call. An array made by
            ' GetFillParameters alone has no Value yet, and Value.ToString then throws
            ' NullReferenceException.
            Fill(dataSet, fillDataParameters(0).Value.ToString())
        Else
            Throw New ArgumentException()
        End If
        Return 0
    End Function

    Public Overridable Function FillPage(ByVal dataSet As vwReportCustomersDataSet, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer Implements IvwReportCustomersDataAdapter.FillPage
        If Not fillDataParameters Is Nothing Then
            ' Uses the same stored name as Fill, with the given paging.
            FillPage(dataSet, fillDataParameters(0).Value.ToString(), startRow, maxRows)
        Else
            Throw New ArgumentException()
        End If
        Return 0
    End Function


#Region " Fill() "

    ''' <summary>
    ''' Rows are appended to dataSet's xAddresses table, and rows already there are not removed
    ''' here. The return value is 0 whatever was loaded.
    ''' </summary>
    Public Overridable Function Fill(ByVal dataSet As vwReportCustomersDataSet, ByVal strCompanyName As String) As Integer Implements IvwReportCustomersDataAdapter.Fill
        ' Initialize clears AV8strComp, so it must run before the name is assigned below.
        Initialize()
        ' Create Command
        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)
        Me.vwReportCustomersSet = dataSet
        ' Stores the name for the overloads that take no name.
        SetFillParameters(strCompanyName)
        ' executePrivate reads the name from this field, not from its arguments.
        AV8strComp = strCompanyName
        orderString = GetOrderString(Order, True)
        reverseOrderString = GetOrderString(Order, False)
        Try
            ' A start of 0 with maxRows -1 selects the branch that reads every row.
            executePrivate(0, -1)
        Finally
            ' Runs on every exit, including when executePrivate throws.
            Cleanup()
        End Try
        Return 0
    End Function

    Public Overridable Function FillPage(ByVal dataSet As vwReportCustomersDataSet, ByVal strCompanyName As String, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer Implements IvwReportCustomersDataAdapter.FillPage
        Initialize()
        ' Create Command
        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)
        Me.vwReportCustomersSet = dataSet
        SetFillParameters(strCompanyName)
        AV8strComp = strCompanyName
        orderString = GetOrderString(Order, True)
        reverseOrderString = GetOrderString(Order, False)
        Try
            ' startRow is the number of rows to skip and maxRows is the page size.
            executePrivate(startRow, maxRows)
        Finally
            Cleanup()
        End Try
        Return 0
    End Function

#End Region

#Region " Helper Sub-routines "
    Public Sub executePrivate(ByVal startRow As Integer, ByVal maxRows As Integer)
        ' The Filter text, as formed by QueryHelper.AddFilterString, sits between WHERE and the
        ' fixed conditions. The count query does not include it.
        m_WhereString = " WHERE " + filterString + "  (T6.[CompanyIsActive] = 1) AND (T7.[CompanyTypeShow] = 1) AND (T6.[CompanyName] like '%' + @strCompanyName + '%') AND (T7.[CompanyTypeName] = 'Customer')"
        ' Create Command

        ' Paging implementation
        If maxRows >= 0 Then
            If startRow = 0 Then
                ' For the first page, TOP maxRows of the ordered rows is the page itself.
                scmdbuf = "SELECT TOP " & maxRows.ToString() & "  TM1.[AddressID], TM1.[CompanyID], T6.[CompanyCode], T6.[CompanyName], T6.[CompanyABN], T6.[CompanyDate], T6.[CompanyIsActive], T6.[CompanyNote], T7.[CompanyTypeName], T6.[CompanyWebsite], TM1.[AddressLine1], TM1.[AddressLine2], T2.[SuburbName], T4.[PostcodeNumber], T3.[StateName], T5.[CountryName]  FROM (((((([xAddresses] TM1 INNER JOIN [xSuburbs] T2 ON T2.[SuburbID] = TM1.[SuburbID]) INNER JOIN [xStates] T3 ON T3.[StateID] = TM1.[StateID]) INNER JOIN [xPostcodes] T4 ON T4.[PostcodeID] = TM1.[PostcodeID]) INNER JOIN [xCountries] T5 ON T5.[CountryID] = TM1.[CountryID]) INNER JOIN [xCompanies] T6 ON T6.[CompanyID] = TM1.[CompanyID]) INNER JOIN [xCompanyTypes] T7 ON T7.[CompanyTypeID] = T6.[CompanyTypeID])" & m_WhereString + "" & orderString & ""
            Else
                ' m_WhereString starts with " WHERE ", so this comparison never matches and
                ' sWhereSep is " AND ". The ROW_NUMBER query below does not use it.
                If String.Compare(m_WhereString.TrimEnd(" "c), "".TrimEnd(" "c), False, CultureInfo.CurrentCulture) = 0 Then
                    sWhereSep = " WHERE "
                Else
                    sWhereSep = " AND "
                End If
                ' Numbers the matching rows with ROW_NUMBER over orderString and keeps numbers
                ' startRow+1 to startRow+maxRows; startRow 20 with maxRows 10 gives BETWEEN 21 AND
                ' 30. The OVER clause takes its ORDER BY from orderString, so this path relies on
                ' Order being non-empty. The default AddressID entry provides that.
                scmdbuf = " SELECT * FROM ( SELECT  TM1.[AddressID], TM1.[CompanyID], T6.[CompanyCode], T6.[CompanyName], T6.[CompanyABN], T6.[CompanyDate], T6.[CompanyIsActive], T6.[CompanyNote], T7.[CompanyTypeName], T6.[CompanyWebsite], TM1.[AddressLine1], TM1.[AddressLine2], T2.[SuburbName], T4.[PostcodeNumber], T3.[StateName], T5.[CountryName], ROW_NUMBER() OVER  ( " + orderString + " ) AS DK_PAGENUM   FROM (((((([xAddresses] TM1 INNER JOIN [xSuburbs] T2 ON T2.[SuburbID] = TM1.[SuburbID]) INNER JOIN [xStates] T3 ON T3.[StateID] = TM1.[StateID]) INNER JOIN [xPostcodes] T4 ON T4.[PostcodeID] = TM1.[PostcodeID]) INNER JOIN [xCountries] T5 ON T5.[CountryID] = TM1.[CountryID]) INNER JOIN [xCompanies] T6 ON T6.[CompanyID] = TM1.[CompanyID]) INNER JOIN [xCompanyTypes] T7 ON T7.[CompanyTypeID] = T6.[CompanyTypeID]) " + m_WhereString + " ) AS DK_PAGE WHERE DK_PAGENUM BETWEEN " & (startRow + 1).ToString() & " AND " & (startRow + maxRows).ToString() & " "
            End If
        Else
            ' this was the standard code before paging was implemented
            scmdbuf = "SELECT TM1.[AddressID], TM1.[CompanyID], T6.[CompanyCode], T6.[CompanyName], T6.[CompanyABN], T6.[CompanyDate], T6.[CompanyIsActive], T6.[CompanyNote], T7.[CompanyTypeName], T6.[CompanyWebsite], TM1.[AddressLine1], TM1.[AddressLine2], T2.[SuburbName], T4.[PostcodeNumber], T3.[StateName], T5.[CountryName] FROM (((((([xAddresses] TM1 INNER JOIN [xSuburbs] T2 ON T2.[SuburbID] = TM1.[SuburbID]) INNER JOIN [xStates] T3 ON T3.[StateID] = TM1.[StateID]) INNER JOIN [xPostcodes] T4 ON T4.[PostcodeID] = TM1.[PostcodeID]) INNER JOIN [xCountries] T5 ON T5.[CountryID] = TM1.[CountryID]) INNER JOIN [xCompanies] T6 ON T6.[CompanyID] = TM1.[CompanyID]) INNER JOIN [xCompanyTypes] T7 ON T7.[CompanyTypeID] = T6.[CompanyTypeID])" + m_WhereString + "" + orderString + " "
        End If
        ' end of paging
        cmxAddressesSelect2 = connDefault.GetCommand(scmdbuf, False)
        ' Added only once per command, as in the count.
        If cmxAddressesSelect2.IDbCommand.Parameters.Count = 0 Then
            cmxAddressesSelect2.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@strCompanyName", DbType.String, 50))
        End If
        ' Pads the name from AV8strComp the same way as the count does, so both queries match the
        ' same companies.
        lV8strComp = StringUtil.PadRight(StringUtil.RTrim(AV8strComp), 50, "%")
        cmxAddressesSelect2.SetParameter(0, lV8strComp)
        cmxAddressesSelect2.ErrorMask = cmxAddressesSelect2.ErrorMask Or Deklarit.Data.ErrorMask.SingleRow
        xAddressesSelect2 = cmxAddressesSelect2.FetchData()
        Dim RowCount As Integer = 0
        ' maxRows -1 never equals RowCount, so the unpaged fill reads every row; a page stops
        ' after maxRows rows.
        While (cmxAddressesSelect2.HasMoreRows AndAlso RowCount <> maxRows)
            ' Columns are read by position in the SELECT order, from 0 for AddressID to 15 for
            ' CountryName. The ROW_NUMBER query adds DK_PAGENUM as column 16, which is not read.
            m_AddressID = dsDefault.Db.GetInt64(xAddressesSelect2, 0, m__AddressIDIsNull)
            m_CompanyID = dsDefault.Db.GetInt64(xAddressesSelect2, 1, m__CompanyIDIsNull)
            m_CompanyCode = dsDefault.Db.GetString(xAddressesSelect2, 2, m__CompanyCodeIsNull)
            m_CompanyName = dsDefault.Db.GetString(xAddressesSelect2, 3, m__CompanyNameIsNull)
            m_CompanyABN = dsDefault.Db.GetString(xAddressesSelect2, 4, m__CompanyABNIsNull)
            m_CompanyDate = dsDefault.Db.GetDateTime(xAddressesSelect2, 5, m__CompanyDateIsNull)
            m_CompanyIsActive = dsDefault.Db.GetBoolean(xAddressesSelect2, 6, m__CompanyIsActiveIsNull)
            m_CompanyNote = dsDefault.Db.GetString(xAddressesSelect2, 7, m__CompanyNoteIsNull)
            m_CompanyTypeName = dsDefault.Db.GetString(xAddressesSelect2, 8, m__CompanyTypeNameIsNull)
            m_CompanyWebsite = dsDefault.Db.GetString(xAddressesSelect2, 9, m__CompanyWebsiteIsNull)
            m_AddressLine1 = dsDefault.Db.GetString(xAddressesSelect2, 10, m__AddressLine1IsNull)
            m_AddressLine2 = dsDefault.Db.GetString(xAddressesSelect2, 11, m__AddressLine2IsNull)
            m_SuburbName = dsDefault.Db.GetString(xAddressesSelect2, 12, m__SuburbNameIsNull)
            m_PostcodeNumber = dsDefault.Db.GetString(xAddressesSelect2, 13, m__PostcodeNumberIsNull)
            m_StateName = dsDefault.Db.GetString(xAddressesSelect2, 14, m__StateNameIsNull)
            m_CountryName = dsDefault.Db.GetString(xAddressesSelect2, 15, m__CountryNameIsNull)
            ' A fresh row is created for each reader row and filled by column name.
            rowxAddresses = vwReportCustomersSet.xAddresses.NewxAddressesRow()
            ' IIf evaluates both arguments and returns Object, and each flag picks DBNull for a
            ' null column.
            rowxAddresses.Item("AddressID") = IIf(m__AddressIDIsNull, System.Convert.DBNull, m_AddressID)
            rowxAddresses.Item("CompanyID") = IIf(m__CompanyIDIsNull, System.Convert.DBNull, m_CompanyID)
            rowxAddresses.Item("CompanyCode") = IIf(m__CompanyCodeIsNull, System.Convert.DBNull, m_CompanyCode)
            rowxAddresses.Item("CompanyName") = IIf(m__CompanyNameIsNull, System.Convert.DBNull, m_CompanyName)
            rowxAddresses.Item("CompanyABN") = IIf(m__CompanyABNIsNull, System.Convert.DBNull, m_CompanyABN)
            rowxAddresses.Item("CompanyDate") = IIf(m__CompanyDateIsNull, System.Convert.DBNull, m_CompanyDate)
            rowxAddresses.Item("CompanyIsActive") = IIf(m__CompanyIsActiveIsNull, System.Convert.DBNull, m_CompanyIsActive)
            rowxAddresses.Item("CompanyNote") = IIf(m__CompanyNoteIsNull, System.Convert.DBNull, m_CompanyNote)
            rowxAddresses.Item("CompanyTypeName") = IIf(m__CompanyTypeNameIsNull, System.Convert.DBNull, m_CompanyTypeName)
            rowxAddresses.Item("CompanyWebsite") = IIf(m__CompanyWebsiteIsNull, System.Convert.DBNull, m_CompanyWebsite)
            rowxAddresses.Item("AddressLine1") = IIf(m__AddressLine1IsNull, System.Convert.DBNull, m_AddressLine1)
            rowxAddresses.Item("AddressLine2") = IIf(m__AddressLine2IsNull, System.Convert.DBNull, m_AddressLine2)
            rowxAddresses.Item("SuburbName") = IIf(m__SuburbNameIsNull, System.Convert.DBNull, m_SuburbName)
            rowxAddresses.Item("PostcodeNumber") = IIf(m__PostcodeNumberIsNull, System.Convert.DBNull, m_PostcodeNumber)
            rowxAddresses.Item("StateName") = IIf(m__StateNameIsNull, System.Convert.DBNull, m_StateName)
            rowxAddresses.Item("CountryName") = IIf(m__CountryNameIsNull, System.Convert.DBNull, m_CountryName)
            AddRowXaddresses()
            RowCount += 1
            ' Read advances the reader, and its result decides whether the loop continues.
            cmxAddressesSelect2.HasMoreRows = xAddressesSelect2.Read()
        End While
        xAddressesSelect2.Close()
        ' Disposes the data store here; the caller's Finally calls Cleanup again.
        Cleanup()
    End Sub

    Protected Sub Cleanup()
        dsDefault.Dispose()
    End Sub

    Private Sub AddRowXaddresses()
        vwReportCustomersSet.xAddresses.AddxAddressesRow(rowxAddresses)
        ' AcceptChanges marks the row Unchanged, so the filled table has no pending inserts.
        rowxAddresses.AcceptChanges()
    End Sub
#End Region

#Region " Filter Property "
    Public Property Filter() As String Implements IvwReportCustomersDataAdapter.Filter
        Get
            Return filterCondition
        End Get
        Set(ByVal Value As String)
            filterCondition = Value
            ' Only filterString reaches the SQL; the getter returns the raw value.
            filterString = Deklarit.Data.QueryHelper.AddFilterString(filterCondition)
        End Set
    End Property
    Private filterCondition As String
    Private filterString As String
    Private filterStringCond As String
#End Region

#Region " Init Order Array "
    ''' <summary>
    ''' Rows come ordered by AddressID unless the caller changes Order before a fill.
    ''' </summary>
    Private Sub Init_order_Xaddresses()
        ' The default ordering is AddressID ascending, which also gives the ROW_NUMBER page query
        ' the ORDER BY it takes.
        Me.Order = New ArrayList()
        Order.Add(New OrderAttribute(Attribute.AddressID, True))
    End Sub
#End Region

#Region " Attribute names "

    ''' <summary>
    ''' Same order as the Attribute enum. OrderAttribute and GetAttributeName index this array by
    ''' enum value, so both must change together.
    ''' </summary>
    Private Shared attributeNames() As String = New String() {"TM1.[AddressID]", "TM1.[CompanyID]", "T6.[CompanyCode]", "T6.[CompanyName]", "T6.[CompanyABN]", "T6.[CompanyDate]", "T6.[CompanyIsActive]", "T6.[CompanyNote]", "T7.[CompanyTypeName]", "T6.[CompanyWebsite]", "TM1.[AddressLine1]", "TM1.[AddressLine2]", "T2.[SuburbName]", "T4.[PostcodeNumber]", "T3.[StateName]", "T5.[CountryName]"}

    Public Enum Attribute
        ''' <summary>
        '''   <para>xAddresses.AddressID</para>
        ''' </summary>
        AddressID
        ''' <summary>
        '''   <para>xAddresses.CompanyID</para>
        ''' </summary>
        CompanyID
        ''' <summary>
        '''   <para>T6.[CompanyCode]</para>
        ''' </summary>
        CompanyCode
        ''' <summary>
        '''   <para>T6.[CompanyName]</para>
        ''' </summary>
        CompanyName
        ''' <summary>
        '''   <para>T6.[CompanyABN]</para>
        ''' </summary>
        CompanyABN
        ''' <summary>
        '''   <para>T6.[CompanyDate]</para>
        ''' </summary>
        CompanyDate
        ''' <summary>
        '''   <para>T6.[CompanyIsActive]</para>
        ''' </summary>
        CompanyIsActive
        ''' <summary>
        '''   <para>T6.[CompanyNote]</para>
        ''' </summary>
        CompanyNote
        ''' <summary>
        '''   <para>T7.[CompanyTypeName]</para>
        ''' </summary>
        CompanyTypeName
        ''' <summary>
        '''   <para>T6.[CompanyWebsite]</para>
        ''' </summary>
        CompanyWebsite
        ''' <summary>
        '''   <para>xAddresses.AddressLine1</para>
        ''' </summary>
        AddressLine1
        ''' <summary>
        '''   <para>xAddresses.AddressLine2</para>
        ''' </summary>
        AddressLine2
        ''' <summary>
        '''   <para>T2.[SuburbName]</para>
        ''' </summary>
        SuburbName
        ''' <summary>
        '''   <para>T4.[PostcodeNumber]</para>
        ''' </summary>
        PostcodeNumber
        ''' <summary>
        '''   <para>T3.[StateName]</para>
        ''' </summary>
        StateName
        ''' <summary>
        '''   <para>T5.[CountryName]</para>
        ''' </summary>
        CountryName
    End Enum

    Public Shared Function GetAttributeName(ByVal attribute As Attribute) As String
        ' With Option Strict Off the enum indexes the array directly. A value outside the sixteen
        ' members throws IndexOutOfRangeException.
        Return attributeNames(attribute)
    End Function
#End Region

    ''' <summary>
    ''' Resets per-call state before each Fill and FillPage; GetRecordCount does not call it.
    ''' </summary>
    Private Sub Initialize()
        resourceManager = Deklarit.Utils.ResourceManager.Instance
        resourceManagerTables = New System.Resources.ResourceManager("Tables", System.Reflection.Assembly.GetExecutingAssembly())
        ' Program variables
        AV8strComp = ""
        scmdbuf = ""
        m_WhereString = ""
        lV8strComp = ""
        ' Physical variables
        m_RecordCount = Nothing
        sWhereSep = ""
        m__AddressIDIsNull = False
        m_AddressID = Nothing
        m__CompanyIDIsNull = False
        m_CompanyID = Nothing
        m__CompanyCodeIsNull = False
        m_CompanyCode = ""
        m__CompanyNameIsNull = False
        m_CompanyName = ""
        m__CompanyABNIsNull = False
        m_CompanyABN = ""
        m__CompanyDateIsNull = False
        m_CompanyDate = DateTime.MinValue
        m__CompanyIsActiveIsNull = False
        m_CompanyIsActive = False
        m__CompanyNoteIsNull = False
        m_CompanyNote = ""
        m__CompanyTypeNameIsNull = False
        m_CompanyTypeName = ""
        m__CompanyWebsiteIsNull = False
        m_CompanyWebsite = ""
        m__AddressLine1IsNull = False
        m_AddressLine1 = ""
        m__AddressLine2IsNull = False
        m_AddressLine2 = ""
        m__SuburbNameIsNull = False
        m_SuburbName = ""
        m__PostcodeNumberIsNull = False
        m_PostcodeNumber = ""
        m__StateNameIsNull = False
        m_StateName = ""
        m__CountryNameIsNull = False
        m_CountryName = ""
        ' The thread's named data slot is read only while no transaction is set, so an assigned
        ' transaction takes precedence.
        If Transaction Is Nothing Then
            Transaction = CType(Thread.GetData(Thread.GetNamedDataSlot(DeklaritTransaction.TransactionSlotName)), IDbTransaction)
        End If
    End Sub
    ' Dataset
    Dim vwReportCustomersSet As vwReportCustomersDataSet
    ' Status variables
    Dim m_RecordCount As Integer
    ' Temp variables
    Dim m_AddressID As Int64
    ''' <summary>
    ''' Column buffers reused for each reader row, paired with the IsNull flags below.
    ''' </summary>
    Dim m_CompanyID As Int64
    Dim m_CompanyCode As String
    Dim m_CompanyName As String
    Dim m_CompanyABN As String
    Dim m_CompanyDate As DateTime
    Dim m_CompanyIsActive As Boolean
    Dim m_CompanyNote As String
    Dim m_CompanyTypeName As String
    Dim m_CompanyWebsite As String
    Dim m_AddressLine1 As String
    Dim m_AddressLine2 As String
    Dim m_SuburbName As String
    Dim m_PostcodeNumber As String
    Dim m_StateName As String
    Dim m_CountryName As String
    Dim scmdbuf As String
    Dim m_WhereString As String
    Dim sWhereSep As String
    ' whether each field is null
    Dim m__AddressIDIsNull As Boolean
    ''' <summary>
    ''' Passed to the Db getters with each column read. When a flag is set, executePrivate stores
    ''' DBNull in the row instead of the buffer.
    ''' </summary>
    Dim m__CompanyIDIsNull As Boolean
    Dim m__CompanyCodeIsNull As Boolean
    Dim m__CompanyNameIsNull As Boolean
    Dim m__CompanyABNIsNull As Boolean
    Dim m__CompanyDateIsNull As Boolean
    Dim m__CompanyIsActiveIsNull As Boolean
    Dim m__CompanyNoteIsNull As Boolean
    Dim m__CompanyTypeNameIsNull As Boolean
    Dim m__CompanyWebsiteIsNull As Boolean
    Dim m__AddressLine1IsNull As Boolean
    Dim m__AddressLine2IsNull As Boolean
    Dim m__SuburbNameIsNull As Boolean
    Dim m__PostcodeNumberIsNull As Boolean
    Dim m__StateNameIsNull As Boolean
    Dim m__CountryNameIsNull As Boolean
    ' Rowtypes
    Dim rowxAddresses As vwReportCustomersDataSet.xAddressesRow
    ' Datastore attributes
    Dim dsDefault As DataStore
    Dim resourceManager As System.Resources.ResourceManager
    Dim resourceManagerTables As System.Resources.ResourceManager
    ' Connection objects
    Dim connDefault As ReadWriteConnection
    ' Command objects
    Dim cmxAddressesSelect1 As ReadWriteCommand
    ''' <summary>
    ''' Select1 runs the COUNT query and Select2 runs the row query.
    ''' </summary>
    Dim cmxAddressesSelect2 As ReadWriteCommand
    ' DataReader objects
    Dim xAddressesSelect1 As IDataReader
    Dim xAddressesSelect2 As IDataReader

#Region "IDataAdapter Implementation"

#Region " FillSchema() "
    ''' <summary>
    ''' Returns the DataSet's existing tables without reading any schema; an empty DataSet gives a
    ''' zero-length array.
    ''' </summary>
    Public Overridable Function FillSchema(ByVal dataSet As System.Data.DataSet, ByVal schemaType As System.Data.SchemaType) As System.Data.DataTable() Implements System.Data.IDataAdapter.FillSchema
        Dim dataTables(dataSet.Tables.Count - 1) As DataTable
        dataSet.Tables.CopyTo(dataTables, 0)
        Return dataTables
    End Function
#End Region

#Region " GetFillParameters() "

    Public Overridable Function GetFillParameters() As System.Data.IDataParameter() Implements System.Data.IDataAdapter.GetFillParameters
        If fillDataParameters Is Nothing Then

            ' Builds the single parameter through the SqlClient provider factory, and its name has
            ' no @. It only carries the stored company name; the SQL commands get their own
            ' @strCompanyName parameter.
            Dim factory As DbProviderFactory = System.Data.Common.DbProviderFactories.GetFactory("System.Data.SqlClient")
            Dim fillDataParameterstrCompanyName As DbParameter = factory.CreateParameter()
            fillDataParameterstrCompanyName.ParameterName = "strCompanyName"
            fillDataParameterstrCompanyName.DbType = DbType.String

            ' Cached, so later calls return the same array and SetFillParameters writes into it.
            fillDataParameters = New System.Data.Common.DbParameter() {fillDataParameterstrCompanyName}
        End If
        Return fillDataParameters
    End Function

    Private Sub SetFillParameters(ByVal strCompanyName As String)
        ' Creates the array on first use, so index 0 exists before the value is written.
        If fillDataParameters Is Nothing Then
            GetFillParameters()
        End If
        ' Overwrites the stored name on each call, and a Nothing name is stored as is.
        fillDataParameters(0).Value = strCompanyName
    End Sub

    Private fillDataParameters() As System.Data.Common.DbParameter

#End Region

#Region " Update() Implementation "

    Public Overridable Function Update(ByVal dataSet As System.Data.DataSet) As Integer Implements System.Data.IDataAdapter.Update
        ' Rows are loaded with AcceptChanges, and this adapter has no write commands.
        Throw New InvalidOperationException()
    End Function
#End Region

#Region " TableMappings property "
    Public ReadOnly Property TableMappings() As System.Data.ITableMappingCollection Implements System.Data.IDataAdapter.TableMappings
        Get
            ' A new empty collection is returned on each read, because rows are written to
            ' xAddresses by column name.
            Return New Data.Common.DataTableMappingCollection()
        End Get
    End Property
#End Region

#Region " MissingMappingAction property "
    Public Property MissingMappingAction() As System.Data.MissingMappingAction Implements System.Data.IDataAdapter.MissingMappingAction
        Get
            ' The getter returns a fixed value and the setter keeps nothing, so assignments have
            ' no effect.
            Return System.Data.MissingMappingAction.Passthrough
        End Get
        Set(ByVal Value As System.Data.MissingMappingAction)
        End Set
    End Property
#End Region

#Region " MissingSchemaAction property "
    Public Property MissingSchemaAction() As System.Data.MissingSchemaAction Implements System.Data.IDataAdapter.MissingSchemaAction
        Get
            ' Fixed as Ignore; the setter discards the value.
            Return System.Data.MissingSchemaAction.Ignore
        End Get
        Set(ByVal Value As System.Data.MissingSchemaAction)
        End Set
    End Property
#End Region

#End Region

End Class
