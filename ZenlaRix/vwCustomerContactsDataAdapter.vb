' Reads contacts into the xContacts table of a vwCustomerContactsDataSet. Each contact is joined
' to its company, and that company to its company type, so four contains-style text conditions can
' test the contact's first and last name, the company name and the company type name. Only the
' contact's own columns are copied into the dataset. Each Fill or FillPage resets working state in
' Initialize, opens a connection from the shared data store, stores the criteria through
' SetFillParameters and runs executePrivate, which builds the SELECT, binds padded criteria and
' copies reader rows. Paging past the first page first counts matches through
' GetInternalRecordCount, and overloads without criteria reuse the criteria stored by the last
' call that had them.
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
''' Data Adapter class for the vwCustomerContacts data provider: contacts by first name, last name,
''' and the name and type name of their company. Rows are read where ContactFirstName contains
''' strFirstName, ContactLastName contains strLastName, CompanyName contains strCompanyName and
''' CompanyTypeName contains strCompanyType (an empty text matches every row). Only reading is
''' supported: Update always throws.
''' </summary>
Public Class vwCustomerContactsDataAdapter
    Implements IDataAdapter, IvwCustomerContactsDataAdapter


#Region " Attributes "

    ''' <summary>
    ''' The typed set that executePrivate and AddRowXcontacts write into; each Fill or FillPage
    ''' replaces it with the set it was given, so it is only meaningful during a call.
    ''' </summary>
    Private vwCustomerContactsSet As ZenlaRix.vwCustomerContactsDataSet

    ''' <summary>
    ''' Passed to GetReadWriteConnection on every query; once set, by the caller or by Initialize,
    ''' it stays for all later calls on this instance.
    ''' </summary>
    Private daCurrentTransaction As System.Data.IDbTransaction
    ''' <summary>
    ''' Raw text last given to Filter, returned by its getter; filterString holds what goes into the
    ''' SQL. Until Filter is set, filterString is Nothing, which VB concatenation treats as an empty
    ''' string.
    ''' </summary>
    Private filterCondition As String
    Private filterString As String
    ''' <summary>
    ''' ORDER BY text built from Order, computed in the constructor and again at the start of every
    ''' Fill and FillPage, so Order changes made between calls take effect.
    ''' </summary>
    Private orderString As String
    Private reverseOrderString As String
    ''' <summary>
    ''' List of OrderAttribute items; it starts empty, so no ORDER BY is emitted until items are
    ''' added.
    ''' </summary>
    Private orderArray As ArrayList
    ''' <summary>
    ''' In the order of the Attribute enum: GetAttributeName and OrderAttribute index this array by
    ''' the enum value.
    ''' </summary>
    Private Shared attributeNames() As String = { _
                                    "TM1.[ContactID]", _
                                    "TM1.[ContactFirstName]", _
                                    "TM1.[ContactLastName]", _
                                    "TM1.[CompanyID]"}

    ''' <summary>
    ''' Criteria store shared by the Fill overloads; these parameters are never attached to a
    ''' command, since both commands get their own @-named parameters from the data store.
    ''' </summary>
    Private fillDataParameters() As DbParameter
    Private rowxContacts As vwCustomerContactsDataSet.xContactsRow
    Private m_RecordCount As Int32
    Private m_TopRowCount As Int32
    Private scmdbuf As String
    Private m_WhereString As String
    Private sWhereSep As String
    ''' <summary>
    ''' In these pairs, 8 is the first name, 9 the last name, 10 the company name and 11 the company
    ''' type. The AV field keeps the value as given, and the lV field keeps the padded form bound to
    ''' the commands.
    ''' </summary>
    Private AV8strFirs As String
    Private lV8strFirs As String
    Private AV9strLast As String
    Private lV9strLast As String
    Private AV10strCom As String
    Private lV10strCom As String
    Private AV11strCom As String
    Private lV11strCom As String
    ''' <summary>
    ''' Each IsNull flag is set by the matching Db getter in executePrivate and decides whether
    ''' DBNull or the read value goes into the new row.
    ''' </summary>
    Private m__ContactIDIsNull As Boolean
    Private m_ContactID As Long
    Private m__ContactFirstNameIsNull As Boolean
    Private m_ContactFirstName As String
    Private m__ContactLastNameIsNull As Boolean
    Private m_ContactLastName As String
    Private m__CompanyIDIsNull As Boolean
    Private m_CompanyID As Long

    Dim dsDefault As Deklarit.Data.DataStore
    Dim resourceManager As System.Resources.ResourceManager
    Dim resourceManagerTables As System.Resources.ResourceManager
    Dim connDefault As Deklarit.Data.ReadWriteConnection
    Dim cmxContactsSelect1 As Deklarit.Data.ReadWriteCommand
    Dim xContactsSelect1 As System.Data.IDataReader
    Dim cmxContactsSelect2 As Deklarit.Data.ReadWriteCommand
    Dim xContactsSelect2 As System.Data.IDataReader

#End Region


#Region " Properties and methods "

    Public Sub New()
        ' Every Fill, FillPage and GetRecordCount uses this single data store. Cleanup disposes it.
        dsDefault = New Deklarit.Data.DataStore(New Deklarit.Data.SqlServer2005Handler(), "System.Data.SqlClient", ZenlaRix.Configuration.ConnectionString, DeklaritTransaction.TransactionSlotName)

        ' Order starts as an empty list, so both order strings computed next are empty.
        Init_order_Xcontacts()
        orderString = GetOrderString(Order, True)
        reverseOrderString = GetOrderString(Order, False)

    End Sub

    ''' <summary>
    ''' Set before a fill to run the queries inside that transaction; when left as Nothing,
    ''' Initialize may take one from the current thread.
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
    ''' Callers add OrderAttribute items to this list. Every element must be an OrderAttribute,
    ''' because the For Each in GetOrderString casts each element.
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
        ' Example: an Order of ContactLastName and then ContactFirstName, both ascending, with
        ' AscendingOrder True gives " ORDER BY  TM1.[ContactLastName],  TM1.[ContactFirstName]".
        ' With False, both columns get " DESC".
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
    ''' The setter ignores the value given, and the getter always reports Passthrough.
    ''' </summary>
    Public Property MissingMappingAction As MissingMappingAction Implements System.Data.IDataAdapter.MissingMappingAction
        Get
            Return System.Data.MissingMappingAction.Passthrough
        End Get
        Set(value As MissingMappingAction)

        End Set
    End Property

    ''' <summary>
    ''' The setter ignores the value given, and the getter always reports Ignore.
    ''' </summary>
    Public Property MissingSchemaAction As MissingSchemaAction Implements System.Data.IDataAdapter.MissingSchemaAction
        Get
            Return System.Data.MissingSchemaAction.Ignore
        End Get
        Set(value As MissingSchemaAction)

        End Set
    End Property

    ''' <summary>
    ''' A new empty collection is returned on every read, so mappings added to it are not kept and
    ''' have no effect on a fill.
    ''' </summary>
    Public ReadOnly Property TableMappings As ITableMappingCollection Implements System.Data.IDataAdapter.TableMappings
        Get
            Return New DataTableMappingCollection()
        End Get
    End Property

    Public Overridable Function FillSchema(dataSet As DataSet, schemaType As SchemaType) As DataTable() Implements System.Data.IDataAdapter.FillSchema
        ' Returns the tables already in the given set without adding schema, and schemaType is not
        ' used; for a set with no tables the upper bound is -1, so the array is empty.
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

            ' Parameters come from the SqlClient provider factory, carry names without the @
            ' prefix, and have only a name and a type, no size.
            Dim dbProvider As DbProviderFactory = DbProviderFactories.GetFactory("System.Data.SqlClient")
            Dim paramstrFirstName As DbParameter
            paramstrFirstName = dbProvider.CreateParameter()
            paramstrFirstName.ParameterName = "strFirstName"
            paramstrFirstName.DbType = DbType.String
            Dim paramstrLastName As DbParameter
            paramstrLastName = dbProvider.CreateParameter()
            paramstrLastName.ParameterName = "strLastName"
            paramstrLastName.DbType = DbType.String
            Dim paramstrCompanyName As DbParameter
            paramstrCompanyName = dbProvider.CreateParameter()
            paramstrCompanyName.ParameterName = "strCompanyName"
            paramstrCompanyName.DbType = DbType.String
            Dim paramstrCompanyType As DbParameter
            paramstrCompanyType = dbProvider.CreateParameter()
            paramstrCompanyType.ParameterName = "strCompanyType"
            paramstrCompanyType.DbType = DbType.String

            fillDataParameters = {paramstrFirstName, paramstrLastName, paramstrCompanyName, paramstrCompanyType}

        End If

        Return fillDataParameters
    End Function

    ''' <summary>
    ''' Ensures the array exists before writing. Indexes 0 to 3 hold first name, last name, company
    ''' name and company type, the order in which the overloads without criteria read them back.
    ''' </summary>
    Private Sub SetFillParameters(ByVal strFirstName As String, ByVal strLastName As String, ByVal strCompanyName As String, ByVal strCompanyType As String)
        GetFillParameters()
        fillDataParameters(0).Value = strFirstName
        fillDataParameters(1).Value = strLastName
        fillDataParameters(2).Value = strCompanyName
        fillDataParameters(3).Value = strCompanyType
    End Sub

    Public Overridable Function Fill(ByVal dataSet As vwCustomerContactsDataSet, ByVal strFirstName As String, ByVal strLastName As String, ByVal strCompanyName As String, ByVal strCompanyType As String) As Integer Implements IvwCustomerContactsDataAdapter.Fill
        ' Initialize runs before the connection is taken: it may pick up the thread's transaction.
        Initialize()
        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)
        Me.vwCustomerContactsSet = dataSet
        SetFillParameters(strFirstName, strLastName, strCompanyName, strCompanyType)

        ' Set after Initialize cleared them; executePrivate binds these four values and passes
        ' them to GetInternalRecordCount when paging.
        AV8strFirs = strFirstName
        AV9strLast = strLastName
        AV10strCom = strCompanyName
        AV11strCom = strCompanyType

        orderString = GetOrderString(Order, True)
        reverseOrderString = GetOrderString(Order, False)

        Try

            ' startRow 0 with maxRows -1 makes executePrivate read every matching row in one
            ' query, without TOP or paging subqueries.
            executePrivate(0, -1)


        Finally

            ' Runs even when the query throws, so the data store is disposed on every path out of
            ' Fill.
            Me.Cleanup()

        End Try

        ' The result is 0 whatever the number of rows read; to get a count, use GetRecordCount or
        ' the filled table.
        Return 0

    End Function

    Public Overridable Function FillPage(ByVal dataSet As vwCustomerContactsDataSet, ByVal strFirstName As String, ByVal strLastName As String, ByVal strCompanyName As String, ByVal strCompanyType As String, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer Implements IvwCustomerContactsDataAdapter.FillPage
        Initialize()
        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)
        Me.vwCustomerContactsSet = dataSet
        SetFillParameters(strFirstName, strLastName, strCompanyName, strCompanyType)

        AV8strFirs = strFirstName
        AV9strLast = strLastName
        AV10strCom = strCompanyName
        AV11strCom = strCompanyType

        orderString = GetOrderString(Order, True)
        reverseOrderString = GetOrderString(Order, False)

        Try

            ' Example: startRow 5 and maxRows 5 ask for the 6th to 10th matching contacts in
            ' Order, while startRow 0 and maxRows 5 ask for the first five.
            executePrivate(startRow, maxRows)


        Finally

            Me.Cleanup()

        End Try

        Return 0

    End Function

    ''' <summary>
    ''' The count uses the same conditions as Fill, without Filter.
    ''' </summary>
    Public Overridable Function GetRecordCount(ByVal strFirstName As String, ByVal strLastName As String, ByVal strCompanyName As String, ByVal strCompanyType As String) As Integer Implements IvwCustomerContactsDataAdapter.GetRecordCount
        Dim intReturnValue As Integer

        Try
            ' The criteria are stored first, so a later call without criteria uses these values;
            ' Initialize is not called here, so the transaction is whatever Transaction already
            ' holds.
            SetFillParameters(strFirstName, strLastName, strCompanyName, strCompanyType)
            intReturnValue = GetInternalRecordCount(strFirstName, strLastName, strCompanyName, strCompanyType)

        Finally

            Me.Cleanup()

        End Try

        Return intReturnValue
    End Function

    Private Function GetInternalRecordCount(ByVal strFirstName As String, ByVal strLastName As String, ByVal strCompanyName As String, ByVal strCompanyType As String) As Integer

        ' Takes its own connection, because GetRecordCount reaches this method without going
        ' through Fill.
        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)
        ' Uses alias T1 for contacts where executePrivate uses TM1, but with the same four
        ' conditions, and leaves out the Filter text.
        Dim whereString As String = " WHERE (T1.[ContactFirstName] like '%' + @strFirstName + '%') AND (T1.[ContactLastName] like '%' + @strLastName + '%') AND (T2.[CompanyName] like '%' + @strCompanyName + '%') AND (T3.[CompanyTypeName] like '%' + @strCompanyType + '%')"

        ' The inner joins leave out any contact whose company row, or whose company's type row,
        ' has no match, so such contacts are neither counted nor read by executePrivate.
        scmdbuf = "SELECT COUNT(*) FROM (([xContacts] T1 INNER JOIN [xCompanies] T2 ON T2.[CompanyID] = T1.[CompanyID]) INNER JOIN [xCompanyTypes] T3 ON T3.[CompanyTypeID] = T2.[CompanyTypeID])" & whereString & "  "
        cmxContactsSelect1 = connDefault.GetCommand(scmdbuf, False)

        ' Parameters are added only when the command has none, so a command that already carries
        ' them does not get a second set. They are added in the order that SetParameter uses, 0 to
        ' 3.
        If cmxContactsSelect1.IDbCommand.Parameters.Count = 0 Then
            cmxContactsSelect1.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@strFirstName", System.Data.DbType.String, 50))
            cmxContactsSelect1.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@strLastName", System.Data.DbType.String, 50))
            cmxContactsSelect1.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@strCompanyName", System.Data.DbType.String, 50))
            cmxContactsSelect1.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@strCompanyType", System.Data.DbType.String, 50))
        End If

        ' Trailing blanks go and the value is padded to the parameter size with '%': inside
        ' LIKE '%' + @p + '%' the padding matches anything, so an empty value matches every row.
        lV8strFirs = StringUtil.PadRight(StringUtil.RTrim(strFirstName), 50, "%")
        lV9strLast = StringUtil.PadRight(StringUtil.RTrim(strLastName), 50, "%")
        lV10strCom = StringUtil.PadRight(StringUtil.RTrim(strCompanyName), 50, "%")
        lV11strCom = StringUtil.PadRight(StringUtil.RTrim(strCompanyType), 50, "%")

        ' Example: strLastName "Smith" stays "Smith" plus 45 '%' characters, so the count covers
        ' contacts whose last name contains Smith.
        cmxContactsSelect1.SetParameter(0, lV8strFirs)
        cmxContactsSelect1.SetParameter(1, lV9strLast)
        cmxContactsSelect1.SetParameter(2, lV10strCom)
        cmxContactsSelect1.SetParameter(3, lV11strCom)
        cmxContactsSelect1.ErrorMask = cmxContactsSelect1.ErrorMask Or Deklarit.Data.ErrorMask.NoDataFound
        xContactsSelect1 = cmxContactsSelect1.FetchData()

        ' A NULL count is read as 0.
        If xContactsSelect1.IsDBNull(0) Then
            m_RecordCount = 0
        Else
            m_RecordCount = xContactsSelect1.GetInt32(0)
        End If

        ' The reader is closed here, before executePrivate opens the page query on the same
        ' connection when paging.
        xContactsSelect1.Close()

        Return m_RecordCount

    End Function

    ''' <summary>
    ''' A DataSet that is not a vwCustomerContactsDataSet is filled through a temporary typed set and then
    ''' merged in.
    ''' </summary>
    Public Overridable Function Fill(ByVal dataSet As DataSet) As Integer Implements System.Data.IDataAdapter.Fill, IvwCustomerContactsDataAdapter.Fill
        ' A typed set is filled directly. For any other set, a fresh typed set is filled and
        ' DataSet.Merge copies its xContacts table and rows into the caller's set.
        Me.vwCustomerContactsSet = TryCast(dataSet, vwCustomerContactsDataSet)
        If Not vwCustomerContactsSet Is Nothing Then
            Return Fill(vwCustomerContactsSet)
        Else
            vwCustomerContactsSet = New vwCustomerContactsDataSet
            ' This uses criteria stored by an earlier call; without them it throws before anything
            ' is merged into the caller's set.
            Fill(vwCustomerContactsSet)
            dataSet.Merge(vwCustomerContactsSet)
            Return 0
        End If

    End Function

    ''' <summary>
    ''' Routes the same way as Fill(DataSet), passing startRow and maxRows on to the paged read.
    ''' </summary>
    Public Overridable Function FillPage(ByVal dataSet As DataSet, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer Implements IvwCustomerContactsDataAdapter.FillPage
        Me.vwCustomerContactsSet = TryCast(dataSet, vwCustomerContactsDataSet)
        If Not vwCustomerContactsSet Is Nothing Then
            Return FillPage(vwCustomerContactsSet, startRow, maxRows)
        Else
            vwCustomerContactsSet = New vwCustomerContactsDataSet
            FillPage(vwCustomerContactsSet, startRow, maxRows)
            dataSet.Merge(vwCustomerContactsSet)
            Return 0
        End If

    End Function

    ''' <summary>
    ''' Reads the criteria of the last call that had them; with none before, it throws
    ''' ArgumentException.
    ''' </summary>
    Public Overridable Function Fill(ByVal dataSet As vwCustomerContactsDataSet) As Integer Implements IvwCustomerContactsDataAdapter.Fill
        If (Not Me.fillDataParameters Is Nothing) Then
            ' Goes through the overload with criteria, which stores the four values again and runs
            ' Initialize, so the current Order and Filter are applied.
            Fill(dataSet, Me.fillDataParameters(0).Value.ToString, Me.fillDataParameters(1).Value.ToString, Me.fillDataParameters(2).Value.ToString, Me.fillDataParameters(3).Value.ToString)
        Else
            Throw New ArgumentException
        End If
        Return 0
    End Function

    Public Overridable Function FillPage(ByVal dataSet As vwCustomerContactsDataSet, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer Implements IvwCustomerContactsDataAdapter.FillPage
        If (Not Me.fillDataParameters Is Nothing) Then
            ' Goes through the paged overload with criteria, which stores the same four values
            ' again and runs Initialize before the page is read.
            FillPage(dataSet, Me.fillDataParameters(0).Value.ToString, Me.fillDataParameters(1).Value.ToString, Me.fillDataParameters(2).Value.ToString, Me.fillDataParameters(3).Value.ToString, startRow, maxRows)
        Else
            Throw New ArgumentException
        End If
        Return 0
    End Function

    ''' <summary>
    ''' Expects Fill or FillPage to have set connDefault, vwCustomerContactsSet and the criteria
    ''' first. A negative maxRows reads every row, startRow 0 takes the first maxRows rows, and any
    ''' other startRow skips the keys of the first startRow rows.
    ''' </summary>
    Public Sub executePrivate(ByVal startRow As Integer, ByVal maxRows As Integer)

        ' The text from Filter is put straight between WHERE and the conditions.
        m_WhereString = " WHERE " & filterString & "  (TM1.[ContactFirstName] like '%' + @strFirstName + '%') AND (TM1.[ContactLastName] like '%' + @strLastName + '%') AND (T2.[CompanyName] like '%' + @strCompanyName + '%') AND (T3.[CompanyTypeName] like '%' + @strCompanyType + '%')"

        ' Every query joins the company and company type tables, so the conditions on T2 and T3
        ' and any Filter text naming TM1, T2 or T3 are in scope at each level.
        If maxRows < 0 Then scmdbuf = "SELECT TM1.[ContactID], TM1.[ContactFirstName], TM1.[ContactLastName], TM1.[CompanyID] FROM (([xContacts] TM1 INNER JOIN [xCompanies] T2 ON T2.[CompanyID] = TM1.[CompanyID]) INNER JOIN [xCompanyTypes] T3 ON T3.[CompanyTypeID] = T2.[CompanyTypeID])" & _
                m_WhereString & "" & _
                 orderString & " "
        ' From here maxRows is 0 or more; with startRow 0 and maxRows 0 the query is TOP 0, and
        ' the read loop stops at once because rowCount starts equal to maxRows.
        If maxRows >= 0 Then
            If startRow = 0 Then
                scmdbuf = "SELECT TOP " & maxRows.ToString & "  TM1.[ContactID], TM1.[ContactFirstName], TM1.[ContactLastName], TM1.[CompanyID] FROM (([xContacts] TM1 INNER JOIN [xCompanies] T2 ON T2.[CompanyID] = TM1.[CompanyID]) INNER JOIN [xCompanyTypes] T3 ON T3.[CompanyTypeID] = T2.[CompanyTypeID])" & _
                      m_WhereString & "" & _
                      orderString & ""
            Else
                ' Chooses the word that joins the NOT IN condition to the where text inside the
                ' middle subquery.
                If (m_WhereString.TrimEnd(" "c) = "".TrimEnd(" "c)) Then
                    sWhereSep = " WHERE "
                Else
                    sWhereSep = " AND "
                End If
                Dim lCntAux2 As Integer
                ' The count leaves out Filter, so only the four text conditions decide whether the
                ' page is treated as empty.
                lCntAux2 = GetInternalRecordCount(AV8strFirs, AV9strLast, AV10strCom, AV11strCom)
                ' Number of rows left for this page; with none, the dataset is left unchanged.
                m_TopRowCount = CType(IIf((lCntAux2 >= (startRow + maxRows)), maxRows, IIf((lCntAux2 >= startRow), lCntAux2 - startRow, 0)), Integer)
                ' Example: with 7 matching contacts, startRow 5 and maxRows 5, 7 is below 10 but
                ' at least 5, so 2 rows remain; with 4 matches the result is 0 and the dataset is
                ' not touched. The query below still uses TOP maxRows.
                If m_TopRowCount = 0 Then Exit Sub
                ' The innermost subquery takes the ContactID keys of the first startRow rows in
                ' Order, the middle one takes the first maxRows keys not among them, and the outer
                ' query returns those contacts sorted by Order again.
                scmdbuf = "SELECT TM1.[ContactID], TM1.[ContactFirstName], TM1.[ContactLastName], TM1.[CompanyID] FROM (([xContacts] TM1 INNER JOIN [xCompanies] T2 ON T2.[CompanyID] = TM1.[CompanyID]) INNER JOIN [xCompanyTypes] T3 ON T3.[CompanyTypeID] = T2.[CompanyTypeID])" & _
                " WHERE TM1.[ContactID] IN ( SELECT TOP " & maxRows.ToString & " TM1.[ContactID]  FROM (([xContacts] TM1 INNER JOIN [xCompanies] T2 ON T2.[CompanyID] = TM1.[CompanyID]) INNER JOIN [xCompanyTypes] T3 ON T3.[CompanyTypeID] = T2.[CompanyTypeID])" & _
                      m_WhereString & "" & _
                     sWhereSep & "TM1.[ContactID] NOT IN ( SELECT TOP " & startRow.ToString & " TM1.[ContactID]  FROM (([xContacts] TM1 INNER JOIN [xCompanies] T2 ON T2.[CompanyID] = TM1.[CompanyID]) INNER JOIN [xCompanyTypes] T3 ON T3.[CompanyTypeID] = T2.[CompanyTypeID])" & _
                      m_WhereString & "" & _
                       orderString & ")" & _
                      orderString & ")" & _
                      orderString & ""
            End If
        End If

        cmxContactsSelect2 = connDefault.GetCommand(scmdbuf, False)

        If cmxContactsSelect2.IDbCommand.Parameters.Count = 0 Then
            cmxContactsSelect2.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@strFirstName", System.Data.DbType.String, 50))
            cmxContactsSelect2.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@strLastName", System.Data.DbType.String, 50))
            cmxContactsSelect2.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@strCompanyName", System.Data.DbType.String, 50))
            cmxContactsSelect2.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@strCompanyType", System.Data.DbType.String, 50))
        End If

        ' Trailing blanks go and the value is padded to the parameter size with '%': inside
        ' LIKE '%' + @p + '%' the padding matches anything, so an empty value matches every row.
        lV8strFirs = StringUtil.PadRight(StringUtil.RTrim(AV8strFirs), 50, "%")
        lV9strLast = StringUtil.PadRight(StringUtil.RTrim(AV9strLast), 50, "%")
        lV10strCom = StringUtil.PadRight(StringUtil.RTrim(AV10strCom), 50, "%")
        lV11strCom = StringUtil.PadRight(StringUtil.RTrim(AV11strCom), 50, "%")

        cmxContactsSelect2.SetParameter(0, lV8strFirs)
        cmxContactsSelect2.SetParameter(1, lV9strLast)
        cmxContactsSelect2.SetParameter(2, lV10strCom)
        cmxContactsSelect2.SetParameter(3, lV11strCom)
        cmxContactsSelect2.ErrorMask = cmxContactsSelect2.ErrorMask Or Deklarit.Data.ErrorMask.NoDataFound
        xContactsSelect2 = cmxContactsSelect2.FetchData()

        Dim rowCount As Integer = 0

        ' With a negative maxRows, rowCount never equals it, so every row is read; otherwise the
        ' loop stops after maxRows rows even when the reader has more.
        While cmxContactsSelect2.HasMoreRows AndAlso (rowCount <> maxRows)

            ' Each getter reports a NULL column through its flag argument. CompanyID is read as a
            ' 64-bit integer, like ContactID.
            m_ContactID = dsDefault.Db.GetInt64(xContactsSelect2, 0, m__ContactIDIsNull)
            m_ContactFirstName = dsDefault.Db.GetString(xContactsSelect2, 1, m__ContactFirstNameIsNull)
            m_ContactLastName = dsDefault.Db.GetString(xContactsSelect2, 2, m__ContactLastNameIsNull)
            m_CompanyID = dsDefault.Db.GetInt64(xContactsSelect2, 3, m__CompanyIDIsNull)

            ' The row is created from the target table so it has that table's columns, then filled
            ' by column name.
            rowxContacts = vwCustomerContactsSet.xContacts.NewxContactsRow

            ' IIf evaluates both arms, and the flag picks DBNull or the boxed value read from the
            ' column.
            rowxContacts("ContactID") = IIf(m__ContactIDIsNull, Convert.DBNull, m_ContactID)
            rowxContacts("ContactFirstName") = IIf(m__ContactFirstNameIsNull, Convert.DBNull, m_ContactFirstName)
            rowxContacts("ContactLastName") = IIf(m__ContactLastNameIsNull, Convert.DBNull, m_ContactLastName)
            rowxContacts("CompanyID") = IIf(m__CompanyIDIsNull, Convert.DBNull, m_CompanyID)

            AddRowXcontacts()
            rowCount += 1
            ' Advancing the reader sets HasMoreRows for the next test of the loop.
            cmxContactsSelect2.HasMoreRows = xContactsSelect2.Read()
        End While


        xContactsSelect2.Close()

        ' Disposes the data store once the rows are read; Fill and FillPage call Cleanup again in
        ' their Finally blocks.
        Cleanup()

    End Sub


    Protected Sub Cleanup()

        dsDefault.Dispose()

    End Sub

    ' add row to the table xContacts
    Private Sub AddRowXcontacts()

        ' AcceptChanges right after adding leaves each read row Unchanged, so the filled set
        ' carries no pending inserts.
        vwCustomerContactsSet.xContacts.AddxContactsRow(rowxContacts)
        rowxContacts.AcceptChanges()

    End Sub

    ''' <summary>
    ''' The value is put into the WHERE clause of every later Fill and FillPage, before the
    ''' conditions of this provider.
    ''' </summary>
    Public Property [Filter]() As String Implements IvwCustomerContactsDataAdapter.Filter
        Get
            [Filter] = Me.filterCondition
        End Get
        Set(ByVal Value As String)
            Me.filterCondition = Value
            ' Only the converted text reaches the SQL; the getter returns the raw condition, not
            ' what is sent.
            Me.filterString = Deklarit.Data.QueryHelper.AddFilterString(Me.filterCondition)
        End Set
    End Property

    Private Sub Init_order_Xcontacts()

        Order = New ArrayList

    End Sub

    ''' <summary>
    ''' Indexes the shared column array by the enum value; for example, ContactLastName has value 2
    ''' and returns "TM1.[ContactLastName]".
    ''' </summary>
    Public Shared Function GetAttributeName(ByVal attribute As Attribute) As String
        Return attributeNames(CInt(attribute))
    End Function

#End Region

    ''' <summary>
    ''' Member order must match attributeNames, because the values are used as array indexes; only
    ''' contact-table columns can be ordered by.
    ''' </summary>
    Public Enum Attribute
        ContactID

        ContactFirstName

        ContactLastName

        CompanyID

    End Enum

    ''' <summary>
    ''' One ORDER BY item: the column, its direction, and the SQL column text, which is looked up
    ''' from attributeNames once, when the item is built.
    ''' </summary>
    Public Class OrderAttribute
        Public OrderAttributeName As Attribute
        Public OrderAttributeAscending As Boolean
        Public OrderAttributeString As String

        Public Sub New(ByVal orderAttributeName As Attribute, ByVal orderAttributeAscending As Boolean)
            Me.OrderAttributeName = orderAttributeName
            Me.OrderAttributeAscending = orderAttributeAscending
            Me.OrderAttributeString = vwCustomerContactsDataAdapter.attributeNames(Me.OrderAttributeName)
        End Sub

        ''' <summary>
        ''' Same as the other constructor with the direction defaulting to ascending.
        ''' </summary>
        Public Sub New(ByVal orderAttributeName As Attribute)
            Me.OrderAttributeName = orderAttributeName
            Me.OrderAttributeAscending = True
            Me.OrderAttributeString = vwCustomerContactsDataAdapter.attributeNames(Me.OrderAttributeName)
        End Sub

    End Class

    ''' <summary>
    ''' Resets every working field so no value from an earlier call carries into this one, including
    ''' the four criteria, which the caller sets again right after.
    ''' </summary>
    Private Sub Initialize()
        resourceManager = Deklarit.Utils.ResourceManager.Instance
        resourceManagerTables = New System.Resources.ResourceManager("Tables", System.Reflection.Assembly.GetExecutingAssembly)

        AV8strFirs = ""
        AV9strLast = ""
        AV10strCom = ""
        AV11strCom = ""
        scmdbuf = ""
        m_WhereString = ""
        lV8strFirs = ""
        lV9strLast = ""
        lV10strCom = ""
        lV11strCom = ""

        m_RecordCount = 0
        sWhereSep = ""

        m_TopRowCount = 0

        m__ContactIDIsNull = False
        m_ContactID = 0
        m__ContactFirstNameIsNull = False
        m_ContactFirstName = ""
        m__ContactLastNameIsNull = False
        m_ContactLastName = ""
        m__CompanyIDIsNull = False
        m_CompanyID = 0

        ' A transaction is taken from the thread's named data slot only when none is set; one set
        ' by the caller or found on an earlier call is kept.
        If Transaction Is Nothing Then
            Transaction = CType(System.Threading.Thread.GetData(System.Threading.Thread.GetNamedDataSlot(DeklaritTransaction.TransactionSlotName)), System.Data.IDbTransaction)
        End If

    End Sub

End Class
