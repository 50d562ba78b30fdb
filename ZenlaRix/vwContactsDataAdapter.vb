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
''' Data Adapter class for the vwContacts data provider: the contacts of one company by code, first
''' name and last name, with the name of their salutation. Rows are read where ContactCode contains
''' strCode, ContactFirstName contains strFirstName, ContactLastName contains strLastName and
''' CompanyID equals intCompanyID (an empty text matches every row). Only reading is supported:
''' Update always throws.
''' </summary>
Public Class vwContactsDataAdapter
    Implements IDataAdapter, IvwContactsDataAdapter


#Region " Attributes "

    ''' <summary>
    ''' Typed dataset that executePrivate adds rows to. Fill and FillPage set it before each read.
    ''' The DataSet overloads point it at the caller's set or at a temporary set.
    ''' </summary>
    Private vwContactsSet As ZenlaRix.vwContactsDataSet

    ''' <summary>
    ''' Used for every connection taken from dsDefault. When it is Nothing, Initialize loads it from
    ''' the thread's named data slot, and that value then stays here for later calls.
    ''' </summary>
    Private daCurrentTransaction As System.Data.IDbTransaction
    ''' <summary>
    ''' Filter text as the caller gave it, returned unchanged by the Filter getter.
    ''' </summary>
    Private filterCondition As String
    ''' <summary>
    ''' Form of filterCondition made by QueryHelper.AddFilterString. executePrivate puts this text
    ''' into the WHERE clause.
    ''' </summary>
    Private filterString As String
    ''' <summary>
    ''' ORDER BY clause built from Order with each column's own direction. It is "" while Order is
    ''' empty.
    ''' </summary>
    Private orderString As String
    ''' <summary>
    ''' ORDER BY clause with every direction flipped. It is built alongside orderString on each Fill
    ''' and FillPage.
    ''' </summary>
    Private reverseOrderString As String
    ''' <summary>
    ''' Holds OrderAttribute items. GetOrderString casts each element to OrderAttribute, so any
    ''' other type fails there.
    ''' </summary>
    Private orderArray As ArrayList
    ''' <summary>
    ''' In the order of the Attribute enum: GetAttributeName and OrderAttribute index this array by
    ''' the enum value.
    ''' </summary>
    Private Shared attributeNames() As String = { _
                                    "TM1.[ContactID]", _
                                    "TM1.[ContactCode]", _
                                    "TM1.[ContactPosition]", _
                                    "T2.[SalutationName]", _
                                    "TM1.[ContactFirstName]", _
                                    "TM1.[ContactLastName]", _
                                    "TM1.[ContactInitials]", _
                                    "TM1.[ContactPhone1]", _
                                    "TM1.[ContactPhone2]", _
                                    "TM1.[ContactMobile]", _
                                    "TM1.[ContactFax]", _
                                    "TM1.[ContactEmail]", _
                                    "TM1.[ContactNote]", _
                                    "TM1.[ContactIsActive]", _
                                    "TM1.[CompanyID]", _
                                    "TM1.[DepartmentID]"}

    ''' <summary>
    ''' Created on first use by GetFillParameters, and then reused. These objects only keep the last
    ''' criteria; the commands sent to the database get their own parameters from dsDefault.
    ''' </summary>
    Private fillDataParameters() As DbParameter
    Private rowxContacts As vwContactsDataSet.xContactsRow
    ''' <summary>
    ''' Result of the last count query, also returned by GetInternalRecordCount.
    ''' </summary>
    Private m_RecordCount As Int32
    ''' <summary>
    ''' Rows left for the requested page, worked out in executePrivate before the paged query is
    ''' built.
    ''' </summary>
    Private m_TopRowCount As Int32
    ''' <summary>
    ''' SQL text of the command being prepared, either the count or the row select.
    ''' </summary>
    Private scmdbuf As String
    Private m_WhereString As String
    Private sWhereSep As String
    ''' <summary>
    ''' Criteria as passed to Fill or FillPage. executePrivate reads them back, both for its own
    ''' parameters and for the count used in paging.
    ''' </summary>
    Private AV8strCode As String
    ''' <summary>
    ''' Criteria padded with '%' to 50 characters, as actually sent in the LIKE conditions.
    ''' </summary>
    Private lV8strCode As String
    Private AV9strFirs As String
    Private lV9strFirs As String
    Private AV10strLas As String
    Private lV10strLas As String
    Private AV11intCom As Integer
    ''' <summary>
    ''' Each value field below is paired with an IsNull flag. The reader loop fills both for every
    ''' column, and the flag decides whether the row gets the value or DBNull.
    ''' </summary>
    Private m__ContactIDIsNull As Boolean
    Private m_ContactID As Long
    Private m__ContactCodeIsNull As Boolean
    Private m_ContactCode As String
    Private m__ContactPositionIsNull As Boolean
    Private m_ContactPosition As String
    Private m__SalutationNameIsNull As Boolean
    Private m_SalutationName As String
    Private m__ContactFirstNameIsNull As Boolean
    Private m_ContactFirstName As String
    Private m__ContactLastNameIsNull As Boolean
    Private m_ContactLastName As String
    Private m__ContactInitialsIsNull As Boolean
    Private m_ContactInitials As String
    Private m__ContactPhone1IsNull As Boolean
    Private m_ContactPhone1 As String
    Private m__ContactPhone2IsNull As Boolean
    Private m_ContactPhone2 As String
    Private m__ContactMobileIsNull As Boolean
    Private m_ContactMobile As String
    Private m__ContactFaxIsNull As Boolean
    Private m_ContactFax As String
    Private m__ContactEmailIsNull As Boolean
    Private m_ContactEmail As String
    Private m__ContactNoteIsNull As Boolean
    Private m_ContactNote As String
    Private m__ContactIsActiveIsNull As Boolean
    Private m_ContactIsActive As Boolean
    Private m__CompanyIDIsNull As Boolean
    Private m_CompanyID As Long
    Private m__DepartmentIDIsNull As Boolean
    Private m_DepartmentID As Long

    ''' <summary>
    ''' Single data store created in the constructor. Connections come from it and parameters are
    ''' built by it. Cleanup disposes it.
    ''' </summary>
    Dim dsDefault As Deklarit.Data.DataStore
    Dim resourceManager As System.Resources.ResourceManager
    Dim resourceManagerTables As System.Resources.ResourceManager
    Dim connDefault As Deklarit.Data.ReadWriteConnection
    ''' <summary>
    ''' Command and reader for the COUNT(*) query in GetInternalRecordCount.
    ''' </summary>
    Dim cmxContactsSelect1 As Deklarit.Data.ReadWriteCommand
    Dim xContactsSelect1 As System.Data.IDataReader
    ''' <summary>
    ''' Command and reader for the row query in executePrivate.
    ''' </summary>
    Dim cmxContactsSelect2 As Deklarit.Data.ReadWriteCommand
    Dim xContactsSelect2 As System.Data.IDataReader

#End Region


#Region " Properties and methods "

    Public Sub New()
        ' Every Fill, FillPage and GetRecordCount uses this single data store. Cleanup disposes it.
        dsDefault = New Deklarit.Data.DataStore(New Deklarit.Data.SqlServer2005Handler(), "System.Data.SqlClient", ZenlaRix.Configuration.ConnectionString, DeklaritTransaction.TransactionSlotName)

        ' Order starts empty, so both order strings are "" and no ORDER BY is added until the
        ' caller fills Order.
        Init_order_Xcontacts()
        orderString = GetOrderString(Order, True)
        reverseOrderString = GetOrderString(Order, False)

    End Sub

    ''' <summary>
    ''' Read by every connection request. Setting it before Fill keeps Initialize from looking at
    ''' the thread slot.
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
    ''' Changes take effect on the next Fill or FillPage, which rebuild orderString from this list
    ''' on each call.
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
        ' Example: Order holds ContactLastName ascending and ContactID descending. With True the
        ' result is " ORDER BY  TM1.[ContactLastName],  TM1.[ContactID] DESC". With False it is "
        ' ORDER BY  TM1.[ContactLastName] DESC,  TM1.[ContactID]".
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
            ' After the first column the separator turns from " ORDER BY " into a comma, so the
            ' keyword appears once.
            strSep = ", "
        Next currentOrder

        Return strOrder
    End Function

    ''' <summary>
    ''' Always reports Passthrough. The setter keeps no value, so assigning another action has no
    ''' effect.
    ''' </summary>
    Public Property MissingMappingAction As MissingMappingAction Implements System.Data.IDataAdapter.MissingMappingAction
        Get
            Return System.Data.MissingMappingAction.Passthrough
        End Get
        Set(value As MissingMappingAction)

        End Set
    End Property

    ''' <summary>
    ''' Always reports Ignore. Like MissingMappingAction, the setter discards the value.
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
    ''' Returns the tables already present in dataSet, ignoring schemaType, and adds none. An empty
    ''' set gives a zero-length array, because the upper bound is -1.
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
        If fillDataParameters Is Nothing Then

            Dim dbProvider As DbProviderFactory = DbProviderFactories.GetFactory("System.Data.SqlClient")
            Dim paramstrCode As DbParameter
            paramstrCode = dbProvider.CreateParameter()
            paramstrCode.ParameterName = "strCode"
            paramstrCode.DbType = DbType.String
            Dim paramstrFirstName As DbParameter
            paramstrFirstName = dbProvider.CreateParameter()
            paramstrFirstName.ParameterName = "strFirstName"
            paramstrFirstName.DbType = DbType.String
            Dim paramstrLastName As DbParameter
            paramstrLastName = dbProvider.CreateParameter()
            paramstrLastName.ParameterName = "strLastName"
            paramstrLastName.DbType = DbType.String
            Dim paramintCompanyID As DbParameter
            paramintCompanyID = dbProvider.CreateParameter()
            paramintCompanyID.ParameterName = "intCompanyID"
            paramintCompanyID.DbType = DbType.Int32

            ' The positions matter: SetFillParameters writes, and the overloads without criteria
            ' read, index 0 code, 1 first name, 2 last name and 3 company id.
            fillDataParameters = {paramstrCode, paramstrFirstName, paramstrLastName, paramintCompanyID}

        End If

        Return fillDataParameters
    End Function

    ''' <summary>
    ''' Stores the criteria so that the Fill and FillPage overloads without criteria can repeat
    ''' them. GetFillParameters runs first so the array exists.
    ''' </summary>
    Private Sub SetFillParameters(ByVal strCode As String, ByVal strFirstName As String, ByVal strLastName As String, ByVal intCompanyID As Integer)
        GetFillParameters()
        fillDataParameters(0).Value = strCode
        fillDataParameters(1).Value = strFirstName
        fillDataParameters(2).Value = strLastName
        fillDataParameters(3).Value = intCompanyID
    End Sub

    ''' <summary>
    ''' Always returns 0, not the number of rows loaded.
    ''' </summary>
    Public Overridable Function Fill(ByVal dataSet As vwContactsDataSet, ByVal strCode As String, ByVal strFirstName As String, ByVal strLastName As String, ByVal intCompanyID As Integer) As Integer Implements IvwContactsDataAdapter.Fill
        ' Initialize runs before the connection is taken: it may pick up the thread's transaction.
        Initialize()
        ' The connection is taken with the transaction that Initialize may just have loaded.
        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)
        Me.vwContactsSet = dataSet
        ' Keeps these criteria for later Fill(DataSet) or FillPage(DataSet, ...) calls that pass
        ' none.
        SetFillParameters(strCode, strFirstName, strLastName, intCompanyID)

        ' Set after Initialize, which clears these fields; executePrivate reads them when it
        ' builds its parameters.
        AV8strCode = strCode
        AV9strFirs = strFirstName
        AV10strLas = strLastName
        AV11intCom = intCompanyID

        ' Rebuilt here so that any change to Order since construction is used.
        orderString = GetOrderString(Order, True)
        reverseOrderString = GetOrderString(Order, False)

        Try

            ' startRow 0 with maxRows -1 selects the branch with no TOP and reads every matching
            ' row.
            executePrivate(0, -1)


        Finally

            ' Runs on success and on exception, so the data store is disposed even when the query
            ' fails.
            Me.Cleanup()

        End Try

        Return 0

    End Function

    ''' <summary>
    ''' Same flow as Fill, except that startRow and maxRows pick one page of rows. It always returns
    ''' 0.
    ''' </summary>
    Public Overridable Function FillPage(ByVal dataSet As vwContactsDataSet, ByVal strCode As String, ByVal strFirstName As String, ByVal strLastName As String, ByVal intCompanyID As Integer, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer Implements IvwContactsDataAdapter.FillPage
        Initialize()
        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)
        Me.vwContactsSet = dataSet
        SetFillParameters(strCode, strFirstName, strLastName, intCompanyID)

        AV8strCode = strCode
        AV9strFirs = strFirstName
        AV10strLas = strLastName
        AV11intCom = intCompanyID

        orderString = GetOrderString(Order, True)
        reverseOrderString = GetOrderString(Order, False)

        Try

            ' Example: startRow 20 and maxRows 10 ask for the 21st to 30th rows in Order.
            executePrivate(startRow, maxRows)


        Finally

            Me.Cleanup()

        End Try

        Return 0

    End Function

    ''' <summary>
    ''' The count uses the same conditions as Fill, without Filter.
    ''' </summary>
    Public Overridable Function GetRecordCount(ByVal strCode As String, ByVal strFirstName As String, ByVal strLastName As String, ByVal intCompanyID As Integer) As Integer Implements IvwContactsDataAdapter.GetRecordCount
        ' Initialize is not called here, so only a transaction already in the Transaction field is
        ' used.
        Dim intReturnValue As Integer

        Try
            ' Like Fill, this stores the criteria for the overloads without criteria.
            SetFillParameters(strCode, strFirstName, strLastName, intCompanyID)
            intReturnValue = GetInternalRecordCount(strCode, strFirstName, strLastName, intCompanyID)

        Finally

            Me.Cleanup()

        End Try

        Return intReturnValue
    End Function

    Private Function GetInternalRecordCount(ByVal strCode As String, ByVal strFirstName As String, ByVal strLastName As String, ByVal intCompanyID As Integer) As Integer

        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)
        ' Uses alias T1 rather than TM1 and adds no Filter text. The conditions match
        ' executePrivate's, so the count covers the same rows as a Fill with no Filter.
        Dim whereString As String = " WHERE (T1.[ContactCode] like '%' + @strCode + '%') AND (T1.[ContactFirstName] like '%' + @strFirstName + '%') AND (T1.[ContactLastName] like '%' + @strLastName + '%') AND (T1.[CompanyID] = @intCompanyID)"

        ' The inner join on xSalutation matches the row query, so a contact with no matching
        ' salutation is neither counted nor read.
        scmdbuf = "SELECT COUNT(*) FROM ([xContacts] T1 INNER JOIN [xSalutation] T2 ON T2.[SalutationID] = T1.[SalutationID])" & whereString & "  "
        cmxContactsSelect1 = connDefault.GetCommand(scmdbuf, False)

        ' Parameters are added only when the command has none; a command that already carries them
        ' just gets new values below.
        If cmxContactsSelect1.IDbCommand.Parameters.Count = 0 Then
            cmxContactsSelect1.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@strCode", System.Data.DbType.String, 50))
            cmxContactsSelect1.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@strFirstName", System.Data.DbType.String, 50))
            cmxContactsSelect1.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@strLastName", System.Data.DbType.String, 50))
            cmxContactsSelect1.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@intCompanyID", System.Data.DbType.Int32))
        End If

        ' Trailing blanks go and the value is padded to the parameter size with '%': inside
        ' LIKE '%' + @p + '%' the padding matches anything, so an empty value matches every row.
        lV8strCode = StringUtil.PadRight(StringUtil.RTrim(strCode), 50, "%")
        lV9strFirs = StringUtil.PadRight(StringUtil.RTrim(strFirstName), 50, "%")
        lV10strLas = StringUtil.PadRight(StringUtil.RTrim(strLastName), 50, "%")

        cmxContactsSelect1.SetParameter(0, lV8strCode)
        cmxContactsSelect1.SetParameter(1, lV9strFirs)
        cmxContactsSelect1.SetParameter(2, lV10strLas)
        ' The company id is compared with =, not LIKE, so it is used exactly as given.
        cmxContactsSelect1.SetParameter(3, intCompanyID)
        cmxContactsSelect1.ErrorMask = cmxContactsSelect1.ErrorMask Or Deklarit.Data.ErrorMask.NoDataFound
        xContactsSelect1 = cmxContactsSelect1.FetchData()

        ' A null in the first column gives a count of 0.
        If xContactsSelect1.IsDBNull(0) Then
            m_RecordCount = 0
        Else
            m_RecordCount = xContactsSelect1.GetInt32(0)
        End If

        ' The reader is closed before returning; the count stays in m_RecordCount.
        xContactsSelect1.Close()

        Return m_RecordCount

    End Function

    ''' <summary>
    ''' A DataSet that is not a vwContactsDataSet is filled through a temporary typed set and then
    ''' merged in.
    ''' </summary>
    Public Overridable Function Fill(ByVal dataSet As DataSet) As Integer Implements System.Data.IDataAdapter.Fill, IvwContactsDataAdapter.Fill
        ' Fill(vwContactsSet) resolves to the typed overload without criteria, so it reuses the
        ' stored criteria or throws ArgumentException.
        Me.vwContactsSet = TryCast(dataSet, vwContactsDataSet)
        If Not vwContactsSet Is Nothing Then
            Return Fill(vwContactsSet)
        Else
            vwContactsSet = New vwContactsDataSet
            Fill(vwContactsSet)
            ' Merge copies the rows read into the temporary set into the caller's DataSet. The
            ' return is 0 in both branches.
            dataSet.Merge(vwContactsSet)
            Return 0
        End If

    End Function

    ''' <summary>
    ''' Same dispatch as Fill(DataSet), passing startRow and maxRows through to the typed overload
    ''' without criteria.
    ''' </summary>
    Public Overridable Function FillPage(ByVal dataSet As DataSet, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer Implements IvwContactsDataAdapter.FillPage
        Me.vwContactsSet = TryCast(dataSet, vwContactsDataSet)
        If Not vwContactsSet Is Nothing Then
            Return FillPage(vwContactsSet, startRow, maxRows)
        Else
            vwContactsSet = New vwContactsDataSet
            FillPage(vwContactsSet, startRow, maxRows)
            dataSet.Merge(vwContactsSet)
            Return 0
        End If

    End Function

    ''' <summary>
    ''' Reads the criteria of the last call that had them; with none before, it throws
    ''' ArgumentException.
    ''' </summary>
    Public Overridable Function Fill(ByVal dataSet As vwContactsDataSet) As Integer Implements IvwContactsDataAdapter.Fill
        If (Not Me.fillDataParameters Is Nothing) Then
            ' The company id is stored as an Int32 value and comes back through ToString and
            ' Int32.Parse as the same integer.
            Fill(dataSet, Me.fillDataParameters(0).Value.ToString, Me.fillDataParameters(1).Value.ToString, Me.fillDataParameters(2).Value.ToString, Int32.Parse(Me.fillDataParameters(3).Value.ToString))
        Else
            Throw New ArgumentException
        End If
        Return 0
    End Function

    ''' <summary>
    ''' Paging with the criteria of the last call that had them. With none stored, it throws
    ''' ArgumentException.
    ''' </summary>
    Public Overridable Function FillPage(ByVal dataSet As vwContactsDataSet, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer Implements IvwContactsDataAdapter.FillPage
        If (Not Me.fillDataParameters Is Nothing) Then
            FillPage(dataSet, Me.fillDataParameters(0).Value.ToString, Me.fillDataParameters(1).Value.ToString, Me.fillDataParameters(2).Value.ToString, Int32.Parse(Me.fillDataParameters(3).Value.ToString), startRow, maxRows)
        Else
            Throw New ArgumentException
        End If
        Return 0
    End Function

    ''' <summary>
    ''' Expects Fill or FillPage to have set connDefault, vwContactsSet and the criteria first. A
    ''' negative maxRows reads every row, startRow 0 takes the first maxRows rows, and any other
    ''' startRow skips the keys of the first startRow rows.
    ''' </summary>
    Public Sub executePrivate(ByVal startRow As Integer, ByVal maxRows As Integer)

        ' The text from Filter is put straight between WHERE and the conditions.
        m_WhereString = " WHERE " & filterString & "  (TM1.[ContactCode] like '%' + @strCode + '%') AND (TM1.[ContactFirstName] like '%' + @strFirstName + '%') AND (TM1.[ContactLastName] like '%' + @strLastName + '%') AND (TM1.[CompanyID] = @intCompanyID)"

        ' maxRows below 0 selects every matching row, in orderString order.
        If maxRows < 0 Then scmdbuf = "SELECT TM1.[ContactID], TM1.[ContactCode], TM1.[ContactPosition], T2.[SalutationName], TM1.[ContactFirstName], TM1.[ContactLastName], TM1.[ContactInitials], TM1.[ContactPhone1], TM1.[ContactPhone2], TM1.[ContactMobile], TM1.[ContactFax], TM1.[ContactEmail], TM1.[ContactNote], TM1.[ContactIsActive], TM1.[CompanyID], TM1.[DepartmentID] FROM ([xContacts] TM1 INNER JOIN [xSalutation] T2 ON T2.[SalutationID] = TM1.[SalutationID])" & _
                m_WhereString & "" & _
                 orderString & " "
        If maxRows >= 0 Then
            ' With startRow 0 only TOP maxRows is needed. maxRows 0 gives TOP 0, and the loop
            ' below stops before reading anything.
            If startRow = 0 Then
                scmdbuf = "SELECT TOP " & maxRows.ToString & "  TM1.[ContactID], TM1.[ContactCode], TM1.[ContactPosition], T2.[SalutationName], TM1.[ContactFirstName], TM1.[ContactLastName], TM1.[ContactInitials], TM1.[ContactPhone1], TM1.[ContactPhone2], TM1.[ContactMobile], TM1.[ContactFax], TM1.[ContactEmail], TM1.[ContactNote], TM1.[ContactIsActive], TM1.[CompanyID], TM1.[DepartmentID] FROM ([xContacts] TM1 INNER JOIN [xSalutation] T2 ON T2.[SalutationID] = TM1.[SalutationID])" & _
                      m_WhereString & "" & _
                      orderString & ""
            Else
                ' m_WhereString was just set to " WHERE " followed by the conditions, so this test
                ' does not match and the NOT IN condition is joined with " AND ".
                If (m_WhereString.TrimEnd(" "c) = "".TrimEnd(" "c)) Then
                    sWhereSep = " WHERE "
                Else
                    sWhereSep = " AND "
                End If
                Dim lCntAux2 As Integer
                ' Counts matching rows through cmxContactsSelect1. This also reassigns connDefault
                ' and does not apply Filter.
                lCntAux2 = GetInternalRecordCount(AV8strCode, AV9strFirs, AV10strLas, AV11intCom)
                ' Number of rows left for this page; with none, the dataset is left unchanged.
                m_TopRowCount = CType(IIf((lCntAux2 >= (startRow + maxRows)), maxRows, IIf((lCntAux2 >= startRow), lCntAux2 - startRow, 0)), Integer)
                ' Example: a count of 25 with startRow 20 and maxRows 10 gives 5; a count of 15
                ' gives 0. Exit Sub returns before the reader loop and before the Cleanup at the
                ' end; the caller's Finally still disposes the store.
                If m_TopRowCount = 0 Then Exit Sub
                ' Takes the rows whose ContactID is among the first maxRows matching IDs that are
                ' not among the first startRow IDs, with both inner lists in orderString order.
                ' With an empty Order, which rows TOP picks is left to the server.
                scmdbuf = "SELECT TM1.[ContactID], TM1.[ContactCode], TM1.[ContactPosition], T2.[SalutationName], TM1.[ContactFirstName], TM1.[ContactLastName], TM1.[ContactInitials], TM1.[ContactPhone1], TM1.[ContactPhone2], TM1.[ContactMobile], TM1.[ContactFax], TM1.[ContactEmail], TM1.[ContactNote], TM1.[ContactIsActive], TM1.[CompanyID], TM1.[DepartmentID] FROM ([xContacts] TM1 INNER JOIN [xSalutation] T2 ON T2.[SalutationID] = TM1.[SalutationID])" & _
                " WHERE TM1.[ContactID] IN ( SELECT TOP " & maxRows.ToString & " TM1.[ContactID]  FROM ([xContacts] TM1 INNER JOIN [xSalutation] T2 ON T2.[SalutationID] = TM1.[SalutationID])" & _
                      m_WhereString & "" & _
                     sWhereSep & "TM1.[ContactID] NOT IN ( SELECT TOP " & startRow.ToString & " TM1.[ContactID]  FROM ([xContacts] TM1 INNER JOIN [xSalutation] T2 ON T2.[SalutationID] = TM1.[SalutationID])" & _
                      m_WhereString & "" & _
                       orderString & ")" & _
                      orderString & ")" & _
                      orderString & ""
            End If
        End If

        ' connDefault is the connection set by Fill or FillPage, or the one GetInternalRecordCount
        ' just set on the paged path.
        cmxContactsSelect2 = connDefault.GetCommand(scmdbuf, False)

        ' As for the count command, parameters are added only when none are present.
        If cmxContactsSelect2.IDbCommand.Parameters.Count = 0 Then
            cmxContactsSelect2.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@strCode", System.Data.DbType.String, 50))
            cmxContactsSelect2.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@strFirstName", System.Data.DbType.String, 50))
            cmxContactsSelect2.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@strLastName", System.Data.DbType.String, 50))
            cmxContactsSelect2.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@intCompanyID", System.Data.DbType.Int32))
        End If

        ' Trailing blanks go and the value is padded to the parameter size with '%': inside
        ' LIKE '%' + @p + '%' the padding matches anything, so an empty value matches every row.
        lV8strCode = StringUtil.PadRight(StringUtil.RTrim(AV8strCode), 50, "%")
        lV9strFirs = StringUtil.PadRight(StringUtil.RTrim(AV9strFirs), 50, "%")
        lV10strLas = StringUtil.PadRight(StringUtil.RTrim(AV10strLas), 50, "%")

        cmxContactsSelect2.SetParameter(0, lV8strCode)
        cmxContactsSelect2.SetParameter(1, lV9strFirs)
        cmxContactsSelect2.SetParameter(2, lV10strLas)
        ' As in the count query, the company id is sent unpadded for an exact match.
        cmxContactsSelect2.SetParameter(3, AV11intCom)
        cmxContactsSelect2.ErrorMask = cmxContactsSelect2.ErrorMask Or Deklarit.Data.ErrorMask.NoDataFound
        xContactsSelect2 = cmxContactsSelect2.FetchData()

        ' Counts the rows added so the loop can stop at maxRows.
        Dim rowCount As Integer = 0

        ' With maxRows -1 the counter never equals it, so every row is read.
        While cmxContactsSelect2.HasMoreRows AndAlso (rowCount <> maxRows)

            ' Column indexes 0 to 15 follow the order of the SELECT list, which is also the order
            ' of attributeNames and the Attribute enum.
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

            ' The new row is detached until AddRowXcontacts puts it into the table.
            rowxContacts = vwContactsSet.xContacts.NewxContactsRow

            ' A database null is stored as DBNull instead of the default value read into the m_ fields.
            rowxContacts("ContactID") = IIf(m__ContactIDIsNull, Convert.DBNull, m_ContactID)
            rowxContacts("ContactCode") = IIf(m__ContactCodeIsNull, Convert.DBNull, m_ContactCode)
            rowxContacts("ContactPosition") = IIf(m__ContactPositionIsNull, Convert.DBNull, m_ContactPosition)
            rowxContacts("SalutationName") = IIf(m__SalutationNameIsNull, Convert.DBNull, m_SalutationName)
            rowxContacts("ContactFirstName") = IIf(m__ContactFirstNameIsNull, Convert.DBNull, m_ContactFirstName)
            rowxContacts("ContactLastName") = IIf(m__ContactLastNameIsNull, Convert.DBNull, m_ContactLastName)
            rowxContacts("ContactInitials") = IIf(m__ContactInitialsIsNull, Convert.DBNull, m_ContactInitials)
            rowxContacts("ContactPhone1") = IIf(m__ContactPhone1IsNull, Convert.DBNull, m_ContactPhone1)
            rowxContacts("ContactPhone2") = IIf(m__ContactPhone2IsNull, Convert.DBNull, m_ContactPhone2)
            rowxContacts("ContactMobile") = IIf(m__ContactMobileIsNull, Convert.DBNull, m_ContactMobile)
            rowxContacts("ContactFax") = IIf(m__ContactFaxIsNull, Convert.DBNull, m_ContactFax)
            rowxContacts("ContactEmail") = IIf(m__ContactEmailIsNull, Convert.DBNull, m_ContactEmail)
            rowxContacts("ContactNote") = IIf(m__ContactNoteIsNull, Convert.DBNull, m_ContactNote)
            rowxContacts("ContactIsActive") = IIf(m__ContactIsActiveIsNull, Convert.DBNull, m_ContactIsActive)
            rowxContacts("CompanyID") = IIf(m__CompanyIDIsNull, Convert.DBNull, m_CompanyID)
            rowxContacts("DepartmentID") = IIf(m__DepartmentIDIsNull, Convert.DBNull, m_DepartmentID)

            AddRowXcontacts()
            rowCount += 1
            cmxContactsSelect2.HasMoreRows = xContactsSelect2.Read()
        End While


        ' Closed once the rows run out or maxRows rows have been added.
        xContactsSelect2.Close()

        Cleanup()

    End Sub


    ''' <summary>
    ''' Disposes the data store created in the constructor. Fill, FillPage, GetRecordCount and the
    ''' end of executePrivate all call it.
    ''' </summary>
    Protected Sub Cleanup()

        dsDefault.Dispose()

    End Sub

    ' add row to the table xContacts
    Private Sub AddRowXcontacts()

        ' Adds the row built in executePrivate's loop to the typed xContacts table.
        vwContactsSet.xContacts.AddxContactsRow(rowxContacts)
        ' Marks the row as Unchanged, so the loaded rows are not reported as new in the dataset's
        ' changes.
        rowxContacts.AcceptChanges()

    End Sub

    ''' <summary>
    ''' The value is put into the WHERE clause of every later Fill and FillPage, before the
    ''' conditions of this provider.
    ''' </summary>
    Public Property [Filter]() As String Implements IvwContactsDataAdapter.Filter
        Get
            ' Returns the text as set, not the form made by AddFilterString.
            [Filter] = Me.filterCondition
        End Get
        Set(ByVal Value As String)
            Me.filterCondition = Value
            ' Only filterString reaches the SQL, so the Filter setter must be used rather than
            ' changing filterCondition.
            Me.filterString = Deklarit.Data.QueryHelper.AddFilterString(Me.filterCondition)
        End Set
    End Property

    ''' <summary>
    ''' Called from the constructor; both order strings are then computed from this empty list.
    ''' </summary>
    Private Sub Init_order_Xcontacts()

        Order = New ArrayList

    End Sub

    ''' <summary>
    ''' Converts the enum value to an index into attributeNames, so the enum and the array must keep
    ''' the same order.
    ''' </summary>
    Public Shared Function GetAttributeName(ByVal attribute As Attribute) As String
        ' Example: Attribute.SalutationName has value 3, so the result is "T2.[SalutationName]".
        Return attributeNames(CInt(attribute))
    End Function

#End Region

    ''' <summary>
    ''' Values run from 0 in declaration order, matching the positions in attributeNames and the
    ''' reader's column indexes.
    ''' </summary>
    Public Enum Attribute
        ContactID

        ContactCode

        ContactPosition

        SalutationName

        ContactFirstName

        ContactLastName

        ContactInitials

        ContactPhone1

        ContactPhone2

        ContactMobile

        ContactFax

        ContactEmail

        ContactNote

        ContactIsActive

        CompanyID

        DepartmentID

    End Enum

    ''' <summary>
    ''' One item of the Order list: a column and its direction. GetOrderString reads
    ''' OrderAttributeString and OrderAttributeAscending.
    ''' </summary>
    Public Class OrderAttribute
        Public OrderAttributeName As Attribute
        Public OrderAttributeAscending As Boolean
        Public OrderAttributeString As String

        Public Sub New(ByVal orderAttributeName As Attribute, ByVal orderAttributeAscending As Boolean)
            Me.OrderAttributeName = orderAttributeName
            Me.OrderAttributeAscending = orderAttributeAscending
            ' The column text is looked up once, at construction, from attributeNames.
            Me.OrderAttributeString = vwContactsDataAdapter.attributeNames(Me.OrderAttributeName)
        End Sub

        ''' <summary>
        ''' With no direction given, the column sorts ascending.
        ''' </summary>
        Public Sub New(ByVal orderAttributeName As Attribute)
            Me.OrderAttributeName = orderAttributeName
            Me.OrderAttributeAscending = True
            Me.OrderAttributeString = vwContactsDataAdapter.attributeNames(Me.OrderAttributeName)
        End Sub

    End Class

    ''' <summary>
    ''' Clears the state left by earlier calls so that one Fill does not see values from another.
    ''' </summary>
    Private Sub Initialize()
        ' Both resource managers are loaded again on each Fill and FillPage.
        resourceManager = Deklarit.Utils.ResourceManager.Instance
        resourceManagerTables = New System.Resources.ResourceManager("Tables", System.Reflection.Assembly.GetExecutingAssembly)

        ' The criteria are cleared here and set again by the caller right after Initialize
        ' returns.
        AV8strCode = ""
        AV9strFirs = ""
        AV10strLas = ""
        AV11intCom = 0
        scmdbuf = ""
        m_WhereString = ""
        lV8strCode = ""
        lV9strFirs = ""
        lV10strLas = ""

        m_RecordCount = 0
        sWhereSep = ""

        m_TopRowCount = 0

        ' Values and null flags go back to defaults; the reader loop sets every pair again for
        ' each row.
        m__ContactIDIsNull = False
        m_ContactID = 0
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
        m_CompanyID = 0
        m__DepartmentIDIsNull = False
        m_DepartmentID = 0

        ' When no transaction was set, the transaction stored in the thread's named data slot is
        ' used. If the slot holds nothing, the query runs without one.
        If Transaction Is Nothing Then
            Transaction = CType(System.Threading.Thread.GetData(System.Threading.Thread.GetNamedDataSlot(DeklaritTransaction.TransactionSlotName)), System.Data.IDbTransaction)
        End If

    End Sub

End Class
