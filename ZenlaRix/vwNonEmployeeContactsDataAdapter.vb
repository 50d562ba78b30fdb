' Reads the contacts of one company whose ContactIsEmployee flag is 0, joined to their salutation
' name. It either counts them or copies them as rows into a vwNonEmployeeContactsDataSet. Every
' Fill and FillPage overload leads to the one that takes a typed DataSet and a company ID. That
' overload resets the working fields in Initialize, opens the connection, stores the ID in
' fillDataParameters and AV8intComp, rebuilds orderString from Order and runs executePrivate.
' executePrivate builds one of three SQL texts (all rows, a TOP page or a ROW_NUMBER page), reads
' each row into the m_ fields and null flags, and turns them into an xContacts row. Update always
' throws, so the adapter only reads.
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
''' Read-only adapter that counts the contacts of one company who are not its employees, or loads
''' them into a vwNonEmployeeContactsDataSet.
''' </summary>
Public Class vwNonEmployeeContactsDataAdapter

    Implements System.Data.IDataAdapter
    Implements IvwNonEmployeeContactsDataAdapter

    ''' <summary>
    ''' Builds the DataStore once, from the configured connection string and the transaction slot
    ''' name, then sets the default order. The order strings are rebuilt on every Fill and FillPage,
    ''' so a later change to Order still takes effect.
    ''' </summary>
    Public Sub New()
        dsDefault = New DataStore(New Deklarit.Data.SqlServer2005Handler, "System.Data.SqlClient", ZenlaRix.Configuration.ConnectionString, DeklaritTransaction.TransactionSlotName)
        Init_order_Xcontacts()
        orderString = GetOrderString(Order, True)
        reverseOrderString = GetOrderString(Order, False)
    End Sub

#Region " Transaction Property "
    ''' <summary>
    ''' If this is left Nothing, Initialize fills it from the thread's named data slot at the next
    ''' Fill or FillPage. GetRecordCount does not call Initialize, so it uses only what is held
    ''' here.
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
    ''' The list holds OrderAttribute entries and is read again at each fill, so it can be replaced
    ''' or edited between calls.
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
        Dim _orderString As String = ""
        Dim LinkOrder As String = ""
        ' Worked example: one entry, ContactID ascending, gives " ORDER BY  TM1.[ContactID]" when
        ' AscendingOrder is True, and the same text plus " DESC" when it is False.
        If ListOrder.Count > 0 Then LinkOrder = " ORDER BY "
        ' Iterate Instances
        For Each OrderAttribute As OrderAttribute In ListOrder
            ' To Add Ascending/Descending Attributes Changes These Lines
            If OrderAttribute.OrderAttributeAscending = AscendingOrder Then
                _orderString = _orderString & LinkOrder & " " & OrderAttribute.OrderAttributeString
            Else
                _orderString = _orderString & LinkOrder & " " & OrderAttribute.OrderAttributeString & " DESC"
            End If
            ' After the first entry the link becomes a comma, so ContactLastName ascending then
            ' ContactFirstName descending gives " ORDER BY  TM1.[ContactLastName],
            ' TM1.[ContactFirstName] DESC".
            LinkOrder = ", "
        Next
        Return _orderString
    End Function
    ''' <summary>
    ''' orderString follows the WHERE clause in the unpaged and first-page queries, and sits inside
    ''' ROW_NUMBER() OVER for later pages.
    ''' </summary>
    Private orderString, reverseOrderString As String
    ' Key values
    ' Non key values
    Dim AV8intComp As Integer

    ''' <summary>
    ''' The column text is looked up in attributeNames by the enum's integer value when the entry is
    ''' built, so the Attribute members and that array must stay in the same order.
    ''' </summary>
    Public Class OrderAttribute
        Public Sub New(ByVal orderAttributeName As Attribute, ByVal orderAttributeAscending As Boolean)
            Me.OrderAttributeName = orderAttributeName
            Me.OrderAttributeAscending = orderAttributeAscending
            OrderAttributeString = attributeNames(Me.OrderAttributeName)
        End Sub
        ''' <summary>
        ''' An entry built without a direction sorts ascending.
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
    ''' The ID is also stored in fillDataParameters, so a later parameterless Fill or FillPage
    ''' reuses it. The count ignores Filter and Order, and Cleanup runs even when the query throws.
    ''' </summary>
    Public Overridable Function GetRecordCount(ByVal intCompanyID As Integer) As Integer Implements IvwNonEmployeeContactsDataAdapter.GetRecordCount
        Try
            SetFillParameters(intCompanyID)
            GetRecordCount = GetInternalRecordCount(intCompanyID)
        Finally
            Cleanup()
        End Try
    End Function

    Private Function GetInternalRecordCount(ByVal intCompanyID As Integer) As Integer
        ' Create Command
        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)
        ' Same fixed conditions as executePrivate, but with no Filter and no ORDER BY.
        Dim filterStringCond As String = " WHERE (T1.[CompanyID] = @intCompanyID) AND (T1.[ContactIsEmployee] = 0)"
        scmdbuf = "SELECT COUNT(*) FROM ([xContacts] T1 INNER JOIN [xSalutation] T2 ON T2.[SalutationID] = T1.[SalutationID])" + filterStringCond + "  "
        cmxContactsSelect1 = connDefault.GetCommand(scmdbuf, False)
        ' The parameter is added only while the command has none, so index 0 in SetParameter
        ' always refers to @intCompanyID.
        If cmxContactsSelect1.IDbCommand.Parameters.Count = 0 Then
            cmxContactsSelect1.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@intCompanyID", DbType.Int32))
        End If
        cmxContactsSelect1.SetParameter(0, intCompanyID)
        cmxContactsSelect1.ErrorMask = cmxContactsSelect1.ErrorMask Or Deklarit.Data.ErrorMask.SingleRow
        ' The result is read straight after FetchData, with no Read call, from the first column of
        ' the single result row.
        xContactsSelect1 = cmxContactsSelect1.FetchData()
        ' A NULL result is reported as 0 rather than raising an error.
        If xContactsSelect1.IsDBNull(0) Then
            m_RecordCount = 0
        Else
            m_RecordCount = xContactsSelect1.GetInt32(0)
        End If
        xContactsSelect1.Close()
        Return m_RecordCount
    End Function

    ''' <summary>
    ''' A DataSet of another type is filled through a new vwNonEmployeeContactsDataSet
    ''' that is then merged into it. The return value is 0, not a row count.
    ''' </summary>
    Public Overridable Function Fill(ByVal dataSet As System.Data.DataSet) As Integer Implements System.Data.IDataAdapter.Fill, IvwNonEmployeeContactsDataAdapter.Fill
        ' TryCast gives Nothing for any DataSet that is not a vwNonEmployeeContactsDataSet, which
        ' selects the merge path below.
        Me.vwNonEmployeeContactsSet = TryCast(dataSet, vwNonEmployeeContactsDataSet)
        If Not vwNonEmployeeContactsSet Is Nothing Then
            Return Fill(vwNonEmployeeContactsSet)
        Else
            Me.vwNonEmployeeContactsSet = New vwNonEmployeeContactsDataSet()
            Fill(vwNonEmployeeContactsSet)
            ' Merge copies the loaded tables and rows into the caller's DataSet under the usual
            ' DataSet.Merge matching rules.
            dataSet.Merge(vwNonEmployeeContactsSet)
            Return 0
        End If
    End Function


#Region " FillPage() "
    ''' <summary>
    ''' Works like Fill(DataSet): a DataSet of another type receives the page through a new typed
    ''' set and Merge, and the result is 0.
    ''' </summary>
    Public Overridable Function FillPage(ByVal dataSet As System.Data.DataSet, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer Implements IvwNonEmployeeContactsDataAdapter.FillPage
        Me.vwNonEmployeeContactsSet = TryCast(dataSet, vwNonEmployeeContactsDataSet)
        If Not vwNonEmployeeContactsSet Is Nothing Then
            Return FillPage(vwNonEmployeeContactsSet, startRow, maxRows)
        Else
            Me.vwNonEmployeeContactsSet = New vwNonEmployeeContactsDataSet()
            FillPage(vwNonEmployeeContactsSet, startRow, maxRows)
            dataSet.Merge(vwNonEmployeeContactsSet)
            Return 0
        End If
    End Function
#End Region

    ''' <summary>
    ''' Uses the values held in fillDataParameters, so an earlier call must have stored them. If
    ''' none are stored, this throws ArgumentException.
    ''' </summary>
    Public Overridable Function Fill(ByVal dataSet As vwNonEmployeeContactsDataSet) As Integer Implements IvwNonEmployeeContactsDataAdapter.Fill
        ' The array exists once GetRecordCount, a Fill or FillPage that takes an ID, or
        ' GetFillParameters has run. Without it, no company ID is known.
        If Not fillDataParameters Is Nothing Then
            ' Value is an Object, and with Option Strict Off it is converted to Integer for the
            ' call.
            Fill(dataSet, fillDataParameters(0).Value)
        Else
            Throw New ArgumentException()
        End If
        Return 0
    End Function

    ''' <summary>
    ''' The same rule as the parameterless Fill applies: the company ID comes from the stored
    ''' parameter, or ArgumentException is thrown.
    ''' </summary>
    Public Overridable Function FillPage(ByVal dataSet As vwNonEmployeeContactsDataSet, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer Implements IvwNonEmployeeContactsDataAdapter.FillPage
        If Not fillDataParameters Is Nothing Then
            FillPage(dataSet, fillDataParameters(0).Value, startRow, maxRows)
        Else
            Throw New ArgumentException()
        End If
        Return 0
    End Function


#Region " Fill() "

    ''' <summary>
    ''' The order of steps matters. Initialize first clears the working fields, including
    ''' AV8intComp. The connection must exist before executePrivate uses connDefault. The ID is set
    ''' after Initialize so it is not zeroed. Rows are appended to the given set, and the result is
    ''' 0.
    ''' </summary>
    Public Overridable Function Fill(ByVal dataSet As vwNonEmployeeContactsDataSet, ByVal intCompanyID As Integer) As Integer Implements IvwNonEmployeeContactsDataAdapter.Fill
        Initialize()
        ' Create Command
        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)
        Me.vwNonEmployeeContactsSet = dataSet
        SetFillParameters(intCompanyID)
        AV8intComp = intCompanyID
        orderString = GetOrderString(Order, True)
        reverseOrderString = GetOrderString(Order, False)
        Try
            ' A start of 0 with a negative maxRows picks the unpaged query, and the row loop's
            ' count never reaches -1, so every matching row is loaded.
            executePrivate(0, -1)
        Finally
            Cleanup()
        End Try
        Return 0
    End Function

    ''' <summary>
    ''' Follows the same steps as the ID-taking Fill, but passes startRow (zero-based) and maxRows
    ''' on to executePrivate.
    ''' </summary>
    Public Overridable Function FillPage(ByVal dataSet As vwNonEmployeeContactsDataSet, ByVal intCompanyID As Integer, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer Implements IvwNonEmployeeContactsDataAdapter.FillPage
        Initialize()
        ' Create Command
        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)
        Me.vwNonEmployeeContactsSet = dataSet
        SetFillParameters(intCompanyID)
        AV8intComp = intCompanyID
        orderString = GetOrderString(Order, True)
        reverseOrderString = GetOrderString(Order, False)
        Try
            executePrivate(startRow, maxRows)
        Finally
            Cleanup()
        End Try
        Return 0
    End Function

#End Region

#Region " Helper Sub-routines "
    ''' <summary>
    ''' Needs connDefault, AV8intComp and vwNonEmployeeContactsSet to be set beforehand, as the Fill
    ''' and FillPage overloads do.
    ''' </summary>
    Public Sub executePrivate(ByVal startRow As Integer, ByVal maxRows As Integer)
        ' While Filter has never been set, filterString is Nothing, and VB string concatenation
        ' drops it. Text from Filter is placed in front of the fixed conditions, and no separator
        ' is added here.
        m_WhereString = " WHERE " + filterString + "  (TM1.[CompanyID] = @intCompanyID) AND (TM1.[ContactIsEmployee] = 0)"
        ' Create Command

        ' Paging implementation
        If maxRows >= 0 Then
            If startRow = 0 Then
                ' On the first page, TOP limits the result. For example, maxRows 25 gives "SELECT
                ' TOP 25 ..." ordered by orderString.
                scmdbuf = "SELECT TOP " & maxRows.ToString() & "  TM1.[ContactID], TM1.[ContactCode], TM1.[ContactPosition], T2.[SalutationName], TM1.[ContactFirstName], TM1.[ContactLastName], TM1.[ContactInitials], TM1.[ContactPhone1], TM1.[ContactPhone2], TM1.[ContactMobile], TM1.[ContactFax], TM1.[ContactEmail], TM1.[ContactNote], TM1.[ContactIsActive], TM1.[CompanyID], TM1.[DepartmentID]  FROM ([xContacts] TM1 INNER JOIN [xSalutation] T2 ON T2.[SalutationID] = TM1.[SalutationID])" & m_WhereString + "" & orderString & ""
            Else
                If String.Compare(m_WhereString.TrimEnd(" "c), "".TrimEnd(" "c), False, CultureInfo.CurrentCulture) = 0 Then
                    sWhereSep = " WHERE "
                Else
                    sWhereSep = " AND "
                End If
                ' Later pages number the rows by orderString and keep numbers startRow+1 to
                ' startRow+maxRows. For example, startRow 50 and maxRows 25 give "BETWEEN 51 AND
                ' 75".
                scmdbuf = " SELECT * FROM ( SELECT  TM1.[ContactID], TM1.[ContactCode], TM1.[ContactPosition], T2.[SalutationName], TM1.[ContactFirstName], TM1.[ContactLastName], TM1.[ContactInitials], TM1.[ContactPhone1], TM1.[ContactPhone2], TM1.[ContactMobile], TM1.[ContactFax], TM1.[ContactEmail], TM1.[ContactNote], TM1.[ContactIsActive], TM1.[CompanyID], TM1.[DepartmentID], ROW_NUMBER() OVER  ( " + orderString + " ) AS DK_PAGENUM   FROM ([xContacts] TM1 INNER JOIN [xSalutation] T2 ON T2.[SalutationID] = TM1.[SalutationID]) " + m_WhereString + " ) AS DK_PAGE WHERE DK_PAGENUM BETWEEN " & (startRow + 1).ToString() & " AND " & (startRow + maxRows).ToString() & " "
            End If
        Else
            ' this was the standard code before paging was implemented
            scmdbuf = "SELECT TM1.[ContactID], TM1.[ContactCode], TM1.[ContactPosition], T2.[SalutationName], TM1.[ContactFirstName], TM1.[ContactLastName], TM1.[ContactInitials], TM1.[ContactPhone1], TM1.[ContactPhone2], TM1.[ContactMobile], TM1.[ContactFax], TM1.[ContactEmail], TM1.[ContactNote], TM1.[ContactIsActive], TM1.[CompanyID], TM1.[DepartmentID] FROM ([xContacts] TM1 INNER JOIN [xSalutation] T2 ON T2.[SalutationID] = TM1.[SalutationID])" + m_WhereString + "" + orderString + " "
        End If
        ' end of paging
        cmxContactsSelect2 = connDefault.GetCommand(scmdbuf, False)
        If cmxContactsSelect2.IDbCommand.Parameters.Count = 0 Then
            cmxContactsSelect2.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@intCompanyID", DbType.Int32))
        End If
        ' Binds the ID saved by the calling Fill or FillPage, not the value in fillDataParameters.
        cmxContactsSelect2.SetParameter(0, AV8intComp)
        cmxContactsSelect2.ErrorMask = cmxContactsSelect2.ErrorMask Or Deklarit.Data.ErrorMask.SingleRow
        xContactsSelect2 = cmxContactsSelect2.FetchData()
        Dim RowCount As Integer = 0
        ' The loop stops when the reader runs out or RowCount reaches maxRows, so maxRows 0 loads
        ' nothing. Columns are read before the first Read, so the first row is the one FetchData
        ' left current.
        While (cmxContactsSelect2.HasMoreRows AndAlso RowCount <> maxRows)
            ' Each Get call is paired with an m__...IsNull flag, and the row assignments below
            ' test that flag.
            m_ContactID = dsDefault.Db.GetInt64(xContactsSelect2, 0, m__ContactIDIsNull)
            m_ContactCode = dsDefault.Db.GetString(xContactsSelect2, 1, m__ContactCodeIsNull)
            m_ContactPosition = dsDefault.Db.GetString(xContactsSelect2, 2, m__ContactPositionIsNull)
            m_SalutationName = dsDefault.Db.GetString(xContactsSelect2, 3, m__SalutationNameIsNull)
            m_ContactFirstName = dsDefault.Db.GetString(xContactsSelect2, 4, m__ContactFirstNameIsNull)
            m_ContactLastName = dsDefault.Db.GetString(xContactsSelect2, 5, m__ContactLastNameIsNull)
            m_ContactInitials = dsDefault.Db.GetString(xContactsSelect2, 6, m__ContactInitialsIsNull)
            m_ContactPhone1 = dsDefault.Db.GetString(xContactsSelect2, 7, m__ContactPhone1IsNull)
            m_ContactPhone2 = dsDefault.Db.GetString(xContactsSelect2, 8, m__ContactPhone2IsNull)
            m_ContactMobile = dsDefault.Db.GetString(xContactsSelect2, 9, m__ContactMobileIsNull)
            m_ContactFax = dsDefault.Db.GetString(xContactsSelect2, 10, m__ContactFaxIsNull)
            m_ContactEmail = dsDefault.Db.GetString(xContactsSelect2, 11, m__ContactEmailIsNull)
            m_ContactNote = dsDefault.Db.GetString(xContactsSelect2, 12, m__ContactNoteIsNull)
            m_ContactIsActive = dsDefault.Db.GetBoolean(xContactsSelect2, 13, m__ContactIsActiveIsNull)
            m_CompanyID = dsDefault.Db.GetInt64(xContactsSelect2, 14, m__CompanyIDIsNull)
            m_DepartmentID = dsDefault.Db.GetInt64(xContactsSelect2, 15, m__DepartmentIDIsNull)
            ' NewxContactsRow gives a detached row with the table's schema. The Item names must
            ' match the dataset's xContacts column names.
            rowxContacts = vwNonEmployeeContactsSet.xContacts.NewxContactsRow()
            ' A column that was NULL is stored as DBNull, and any other column gets its read
            ' value.
            rowxContacts.Item("ContactID") = IIf(m__ContactIDIsNull, System.Convert.DBNull, m_ContactID)
            rowxContacts.Item("ContactCode") = IIf(m__ContactCodeIsNull, System.Convert.DBNull, m_ContactCode)
            rowxContacts.Item("ContactPosition") = IIf(m__ContactPositionIsNull, System.Convert.DBNull, m_ContactPosition)
            rowxContacts.Item("SalutationName") = IIf(m__SalutationNameIsNull, System.Convert.DBNull, m_SalutationName)
            rowxContacts.Item("ContactFirstName") = IIf(m__ContactFirstNameIsNull, System.Convert.DBNull, m_ContactFirstName)
            rowxContacts.Item("ContactLastName") = IIf(m__ContactLastNameIsNull, System.Convert.DBNull, m_ContactLastName)
            rowxContacts.Item("ContactInitials") = IIf(m__ContactInitialsIsNull, System.Convert.DBNull, m_ContactInitials)
            rowxContacts.Item("ContactPhone1") = IIf(m__ContactPhone1IsNull, System.Convert.DBNull, m_ContactPhone1)
            rowxContacts.Item("ContactPhone2") = IIf(m__ContactPhone2IsNull, System.Convert.DBNull, m_ContactPhone2)
            rowxContacts.Item("ContactMobile") = IIf(m__ContactMobileIsNull, System.Convert.DBNull, m_ContactMobile)
            rowxContacts.Item("ContactFax") = IIf(m__ContactFaxIsNull, System.Convert.DBNull, m_ContactFax)
            rowxContacts.Item("ContactEmail") = IIf(m__ContactEmailIsNull, System.Convert.DBNull, m_ContactEmail)
            rowxContacts.Item("ContactNote") = IIf(m__ContactNoteIsNull, System.Convert.DBNull, m_ContactNote)
            rowxContacts.Item("ContactIsActive") = IIf(m__ContactIsActiveIsNull, System.Convert.DBNull, m_ContactIsActive)
            rowxContacts.Item("CompanyID") = IIf(m__CompanyIDIsNull, System.Convert.DBNull, m_CompanyID)
            rowxContacts.Item("DepartmentID") = IIf(m__DepartmentIDIsNull, System.Convert.DBNull, m_DepartmentID)
            AddRowXcontacts()
            RowCount += 1
            ' Read moves to the next row, and False ends the loop.
            cmxContactsSelect2.HasMoreRows = xContactsSelect2.Read()
        End While
        xContactsSelect2.Close()
        ' The DataStore is disposed here, and again in the callers' Finally blocks.
        Cleanup()
    End Sub

    ''' <summary>
    ''' dsDefault is created only in the constructor and is disposed after every count and every
    ''' fill.
    ''' </summary>
    Protected Sub Cleanup()
        dsDefault.Dispose()
    End Sub

    ''' <summary>
    ''' AcceptChanges marks the added row as Unchanged, so loaded rows do not appear as pending
    ''' inserts in the DataSet.
    ''' </summary>
    Private Sub AddRowXcontacts()
        vwNonEmployeeContactsSet.xContacts.AddxContactsRow(rowxContacts)
        rowxContacts.AcceptChanges()
    End Sub
#End Region

#Region " Filter Property "
    ''' <summary>
    ''' The getter returns the raw condition. The setter also keeps the form made by
    ''' QueryHelper.AddFilterString, which executePrivate inserts into its WHERE clause.
    ''' GetRecordCount does not use it.
    ''' </summary>
    Public Property Filter() As String Implements IvwNonEmployeeContactsDataAdapter.Filter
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
    ''' Rows come ordered by ContactID unless the caller changes Order before a fill.
    ''' </summary>
    Private Sub Init_order_Xcontacts()
        ' Replaces any existing Order with a single ContactID ascending entry.
        Me.Order = New ArrayList()
        Order.Add(New OrderAttribute(Attribute.ContactID, True))
    End Sub
#End Region

#Region " Attribute names "

    ''' <summary>
    ''' Indexed by Attribute, from ContactID = 0 to DepartmentID = 15, with 16 entries in enum
    ''' order. The TM1 and T2 aliases match executePrivate's query.
    ''' </summary>
    Private Shared attributeNames() As String = New String() {"TM1.[ContactID]", "TM1.[ContactCode]", "TM1.[ContactPosition]", "T2.[SalutationName]", "TM1.[ContactFirstName]", "TM1.[ContactLastName]", "TM1.[ContactInitials]", "TM1.[ContactPhone1]", "TM1.[ContactPhone2]", "TM1.[ContactMobile]", "TM1.[ContactFax]", "TM1.[ContactEmail]", "TM1.[ContactNote]", "TM1.[ContactIsActive]", "TM1.[CompanyID]", "TM1.[DepartmentID]"}

    Public Enum Attribute
        ''' <summary>
        '''   <para>xContacts.ContactID</para>
        ''' </summary>
        ContactID
        ''' <summary>
        '''   <para>xContacts.ContactCode</para>
        ''' </summary>
        ContactCode
        ''' <summary>
        '''   <para>xContacts.ContactPosition</para>
        ''' </summary>
        ContactPosition
        ''' <summary>
        '''   <para>T2.[SalutationName]</para>
        ''' </summary>
        SalutationName
        ''' <summary>
        '''   <para>xContacts.ContactFirstName</para>
        ''' </summary>
        ContactFirstName
        ''' <summary>
        '''   <para>xContacts.ContactLastName</para>
        ''' </summary>
        ContactLastName
        ''' <summary>
        '''   <para>xContacts.ContactInitials</para>
        ''' </summary>
        ContactInitials
        ''' <summary>
        '''   <para>xContacts.ContactPhone1</para>
        ''' </summary>
        ContactPhone1
        ''' <summary>
        '''   <para>xContacts.ContactPhone2</para>
        ''' </summary>
        ContactPhone2
        ''' <summary>
        '''   <para>xContacts.ContactMobile</para>
        ''' </summary>
        ContactMobile
        ''' <summary>
        '''   <para>xContacts.ContactFax</para>
        ''' </summary>
        ContactFax
        ''' <summary>
        '''   <para>xContacts.ContactEmail</para>
        ''' </summary>
        ContactEmail
        ''' <summary>
        '''   <para>xContacts.ContactNote</para>
        ''' </summary>
        ContactNote
        ''' <summary>
        '''   <para>xContacts.ContactIsActive</para>
        ''' </summary>
        ContactIsActive
        ''' <summary>
        '''   <para>xContacts.CompanyID</para>
        ''' </summary>
        CompanyID
        ''' <summary>
        '''   <para>xContacts.DepartmentID</para>
        ''' </summary>
        DepartmentID
    End Enum

    ''' <summary>
    ''' Returns the aliased column text, for example "T2.[SalutationName]" for
    ''' Attribute.SalutationName.
    ''' </summary>
    Public Shared Function GetAttributeName(ByVal attribute As Attribute) As String
        Return attributeNames(attribute)
    End Function
#End Region

    ''' <summary>
    ''' Runs at the start of every ID-taking Fill and FillPage, so nothing from an earlier fill's
    ''' rows carries over. An explicitly set Transaction is kept.
    ''' </summary>
    Private Sub Initialize()
        resourceManager = Deklarit.Utils.ResourceManager.Instance
        resourceManagerTables = New System.Resources.ResourceManager("Tables", System.Reflection.Assembly.GetExecutingAssembly())
        ' Program variables
        AV8intComp = 0
        scmdbuf = ""
        m_WhereString = ""
        ' Physical variables
        m_RecordCount = Nothing
        sWhereSep = ""
        m__ContactIDIsNull = False
        m_ContactID = Nothing
        m__ContactCodeIsNull = False
        m_ContactCode = ""
        m__ContactPositionIsNull = False
        m_ContactPosition = ""
        m__SalutationNameIsNull = False
        m_SalutationName = ""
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
        m_CompanyID = Nothing
        m__DepartmentIDIsNull = False
        m_DepartmentID = Nothing
        ' Only an unset Transaction is taken from the thread's named data slot.
        If Transaction Is Nothing Then
            Transaction = CType(Thread.GetData(Thread.GetNamedDataSlot(DeklaritTransaction.TransactionSlotName)), IDbTransaction)
        End If
    End Sub
    ' Dataset
    Dim vwNonEmployeeContactsSet As vwNonEmployeeContactsDataSet
    ' Status variables
    Dim m_RecordCount As Integer
    ' Temp variables
    Dim m_ContactID As Int64
    Dim m_ContactCode As String
    Dim m_ContactPosition As String
    Dim m_SalutationName As String
    Dim m_ContactFirstName As String
    Dim m_ContactLastName As String
    Dim m_ContactInitials As String
    Dim m_ContactPhone1 As String
    Dim m_ContactPhone2 As String
    Dim m_ContactMobile As String
    Dim m_ContactFax As String
    Dim m_ContactEmail As String
    Dim m_ContactNote As String
    Dim m_ContactIsActive As Boolean
    Dim m_CompanyID As Int64
    Dim m_DepartmentID As Int64
    ''' <summary>
    ''' Holds the SQL text of the most recently built command.
    ''' </summary>
    Dim scmdbuf As String
    Dim m_WhereString As String
    Dim sWhereSep As String
    ' whether each field is null
    Dim m__ContactIDIsNull As Boolean
    Dim m__ContactCodeIsNull As Boolean
    Dim m__ContactPositionIsNull As Boolean
    Dim m__SalutationNameIsNull As Boolean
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
    Dim m__CompanyIDIsNull As Boolean
    Dim m__DepartmentIDIsNull As Boolean
    ' Rowtypes
    Dim rowxContacts As vwNonEmployeeContactsDataSet.xContactsRow
    ' Datastore attributes
    Dim dsDefault As DataStore
    Dim resourceManager As System.Resources.ResourceManager
    Dim resourceManagerTables As System.Resources.ResourceManager
    ' Connection objects
    Dim connDefault As ReadWriteConnection
    ' Command objects
    Dim cmxContactsSelect1 As ReadWriteCommand
    ''' <summary>
    ''' cmxContactsSelect1 serves the count and cmxContactsSelect2 serves the fills.
    ''' </summary>
    Dim cmxContactsSelect2 As ReadWriteCommand
    ' DataReader objects
    Dim xContactsSelect1 As IDataReader
    Dim xContactsSelect2 As IDataReader

#Region "IDataAdapter Implementation"

#Region " FillSchema() "
    ''' <summary>
    ''' Adds no schema and ignores schemaType. It returns the DataSet's current tables as an array,
    ''' which is empty when the DataSet has no tables.
    ''' </summary>
    Public Overridable Function FillSchema(ByVal dataSet As System.Data.DataSet, ByVal schemaType As System.Data.SchemaType) As System.Data.DataTable() Implements System.Data.IDataAdapter.FillSchema
        Dim dataTables(dataSet.Tables.Count - 1) As DataTable
        dataSet.Tables.CopyTo(dataTables, 0)
        Return dataTables
    End Function
#End Region

#Region " GetFillParameters() "

    ''' <summary>
    ''' The single intCompanyID Int32 parameter is created on first use, and the same array is
    ''' returned afterwards. A Value the caller sets on it is what the parameterless Fill and
    ''' FillPage read.
    ''' </summary>
    Public Overridable Function GetFillParameters() As System.Data.IDataParameter() Implements System.Data.IDataAdapter.GetFillParameters
        If fillDataParameters Is Nothing Then

            Dim factory As DbProviderFactory = System.Data.Common.DbProviderFactories.GetFactory("System.Data.SqlClient")
            Dim fillDataParameterintCompanyID As DbParameter = factory.CreateParameter()
            fillDataParameterintCompanyID.ParameterName = "intCompanyID"
            fillDataParameterintCompanyID.DbType = DbType.Int32

            fillDataParameters = New System.Data.Common.DbParameter() {fillDataParameterintCompanyID}
        End If
        Return fillDataParameters
    End Function

    ''' <summary>
    ''' Creates the parameter array when needed, then overwrites its value, so the most recent ID
    ''' wins.
    ''' </summary>
    Private Sub SetFillParameters(ByVal intCompanyID As Integer)
        If fillDataParameters Is Nothing Then
            GetFillParameters()
        End If
        fillDataParameters(0).Value = intCompanyID
    End Sub

    Private fillDataParameters() As System.Data.Common.DbParameter

#End Region

#Region " Update() Implementation "

    ''' <summary>
    ''' The adapter cannot write back, so every Update call throws InvalidOperationException.
    ''' </summary>
    Public Overridable Function Update(ByVal dataSet As System.Data.DataSet) As Integer Implements System.Data.IDataAdapter.Update
        Throw New InvalidOperationException()
    End Function
#End Region

#Region " TableMappings property "
    ''' <summary>
    ''' A new empty collection is returned on each read, so mappings added to it are not kept.
    ''' </summary>
    Public ReadOnly Property TableMappings() As System.Data.ITableMappingCollection Implements System.Data.IDataAdapter.TableMappings
        Get
            Return New Data.Common.DataTableMappingCollection()
        End Get
    End Property
#End Region

#Region " MissingMappingAction property "
    ''' <summary>
    ''' Always Passthrough, and the setter discards its value.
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
    ''' Always Ignore, and the setter discards its value.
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
