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
''' Data Adapter class for the vwCompanies data provider: companies by code, name, type name, active
''' flag and the show flag of their type. Rows are read where CompanyCode contains strCode,
''' CompanyName contains strName, CompanyTypeName contains strCompanyType, CompanyIsActive equals
''' blnIsActive and CompanyTypeShow equals blnShow (an empty text matches every row). Only reading
''' is supported: Update always throws.
''' </summary>
Public Class vwCompaniesDataAdapter
    Implements IDataAdapter, IvwCompaniesDataAdapter


#Region " Attributes "

    ''' <summary>
    ''' The typed dataset that receives rows. Fill and FillPage set it from their argument, and
    ''' AddRowXcompanies adds each row to its xCompanies table.
    ''' </summary>
    Private vwCompaniesSet As ZenlaRix.vwCompaniesDataSet

    ''' <summary>
    ''' Passed to GetReadWriteConnection. When it is Nothing at Fill time, Initialize takes it from
    ''' the thread's data slot, and it then stays set for later calls on this adapter.
    ''' </summary>
    Private daCurrentTransaction As System.Data.IDbTransaction
    ''' <summary>
    ''' The filter text as the caller gave it, returned unchanged by the Filter getter.
    ''' </summary>
    Private filterCondition As String
    ''' <summary>
    ''' The filter text after QueryHelper.AddFilterString. Only executePrivate puts it into SQL; the
    ''' count query never does.
    ''' </summary>
    Private filterString As String
    ''' <summary>
    ''' The ORDER BY clause used by every query in executePrivate, including both subqueries of the
    ''' paged form. It is rebuilt from Order at the start of each Fill and FillPage.
    ''' </summary>
    Private orderString As String
    Private reverseOrderString As String
    ''' <summary>
    ''' Backs the Order property. It starts empty, so by default the queries have no ORDER BY.
    ''' </summary>
    Private orderArray As ArrayList
    ''' <summary>
    ''' In the order of the Attribute enum: GetAttributeName and OrderAttribute index this array by
    ''' the enum value.
    ''' </summary>
    Private Shared attributeNames() As String = { _
                                    "TM1.[CompanyID]", _
                                    "TM1.[CompanyCode]", _
                                    "TM1.[CompanyName]", _
                                    "T2.[CompanyTypeName]", _
                                    "TM1.[CompanyABN]", _
                                    "TM1.[CompanyWebsite]", _
                                    "TM1.[CompanyDate]", _
                                    "TM1.[CompanyNote]", _
                                    "TM1.[CompanyIsActive]"}

    ''' <summary>
    ''' Holds the criteria at indexes 0 to 4 as strCode, strName, strCompanyType, blnIsActive,
    ''' blnShow. The overloads without criteria read them back by these indexes, so the order must
    ''' match SetFillParameters.
    ''' </summary>
    Private fillDataParameters() As DbParameter
    ''' <summary>
    ''' The row being built from the current reader record before AddRowXcompanies adds it to the
    ''' table.
    ''' </summary>
    Private rowxCompanies As vwCompaniesDataSet.xCompaniesRow
    ''' <summary>
    ''' Result of the last COUNT query, or 0 when the count came back null.
    ''' </summary>
    Private m_RecordCount As Int32
    ''' <summary>
    ''' The number of rows the current page can still hold, worked out from the count before the
    ''' paged query is built.
    ''' </summary>
    Private m_TopRowCount As Int32
    ''' <summary>
    ''' SQL text of the command being prepared: first the count text, then the row query text.
    ''' </summary>
    Private scmdbuf As String
    ''' <summary>
    ''' The full WHERE clause of the row query with the Filter text included, reused in each
    ''' subquery of the paged form.
    ''' </summary>
    Private m_WhereString As String
    Private sWhereSep As String
    ''' <summary>
    ''' The AV criteria are copied here by Fill and FillPage. executePrivate and its paged count
    ''' read them from these fields, not from fillDataParameters.
    ''' </summary>
    Private AV8strCode As String
    ''' <summary>
    ''' The lV values are the LIKE texts after trimming and padding to 50 characters with '%'.
    ''' </summary>
    Private lV8strCode As String
    Private AV9strName As String
    Private lV9strName As String
    Private AV10strCom As String
    Private lV10strCom As String
    Private AV11blnIsA As Boolean
    Private AV12blnSho As Boolean
    ''' <summary>
    ''' Each value and IsNull pair holds one column of the current record and whether the database
    ''' gave null for it. The flag decides between the value and DBNull when the row is filled.
    ''' </summary>
    Private m__CompanyIDIsNull As Boolean
    Private m_CompanyID As Long
    Private m__CompanyCodeIsNull As Boolean
    Private m_CompanyCode As String
    Private m__CompanyNameIsNull As Boolean
    Private m_CompanyName As String
    Private m__CompanyTypeNameIsNull As Boolean
    Private m_CompanyTypeName As String
    Private m__CompanyABNIsNull As Boolean
    Private m_CompanyABN As String
    Private m__CompanyWebsiteIsNull As Boolean
    Private m_CompanyWebsite As String
    Private m__CompanyDateIsNull As Boolean
    Private m_CompanyDate As DateTime
    Private m__CompanyNoteIsNull As Boolean
    Private m_CompanyNote As String
    Private m__CompanyIsActiveIsNull As Boolean
    Private m_CompanyIsActive As Boolean

    Dim dsDefault As Deklarit.Data.DataStore
    Dim resourceManager As System.Resources.ResourceManager
    Dim resourceManagerTables As System.Resources.ResourceManager
    Dim connDefault As Deklarit.Data.ReadWriteConnection
    ''' <summary>
    ''' The count command and its reader, used only by GetInternalRecordCount.
    ''' </summary>
    Dim cmxCompaniesSelect1 As Deklarit.Data.ReadWriteCommand
    Dim xCompaniesSelect1 As System.Data.IDataReader
    ''' <summary>
    ''' The row command and its reader, used only by executePrivate.
    ''' </summary>
    Dim cmxCompaniesSelect2 As Deklarit.Data.ReadWriteCommand
    Dim xCompaniesSelect2 As System.Data.IDataReader

#End Region


#Region " Properties and methods "

    Public Sub New()
        ' Every Fill, FillPage and GetRecordCount uses this single data store. Cleanup disposes it.
        dsDefault = New Deklarit.Data.DataStore(New Deklarit.Data.SqlServer2005Handler(), "System.Data.SqlClient", ZenlaRix.Configuration.ConnectionString, DeklaritTransaction.TransactionSlotName)

        ' Order starts as an empty list, so both order strings are "" until entries are added.
        Init_order_Xcompanies()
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
    ''' Entries must be OrderAttribute objects, because GetOrderString reads each one as that type.
    ''' Changes take effect at the next Fill or FillPage, which rebuild orderString.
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
        ' Example: Order holds CompanyName ascending, then CompanyDate descending. With
        ' AscendingOrder True this gives " ORDER BY  TM1.[CompanyName],  TM1.[CompanyDate] DESC".
        ' With False it gives " ORDER BY  TM1.[CompanyName] DESC,  TM1.[CompanyDate]".
        Dim strOrder As String = ""
        Dim strSep As String = ""
        ' The ORDER BY keyword goes before the first item only. After that, strSep becomes a
        ' comma.
        If ListOrder.Count > 0 Then
            strSep = " ORDER BY "
        End If

        Dim currentOrder As OrderAttribute
        For Each currentOrder In ListOrder
            ' An item is written without DESC when its own direction equals AscendingOrder, so
            ' passing False flips every item.
            If currentOrder.OrderAttributeAscending = AscendingOrder Then
                strOrder = strOrder & strSep & " " & currentOrder.OrderAttributeString
            Else
                strOrder = strOrder & strSep & " " & currentOrder.OrderAttributeString & " DESC"
            End If
            strSep = ", "
        Next currentOrder

        Return strOrder
    End Function

    Public Property MissingMappingAction As MissingMappingAction Implements System.Data.IDataAdapter.MissingMappingAction
        Get
            ' The getter always returns Passthrough, and the setter discards the value it is
            ' given.
            Return System.Data.MissingMappingAction.Passthrough
        End Get
        Set(value As MissingMappingAction)

        End Set
    End Property

    Public Property MissingSchemaAction As MissingSchemaAction Implements System.Data.IDataAdapter.MissingSchemaAction
        Get
            ' The getter always returns Ignore, and values that are set are dropped.
            Return System.Data.MissingSchemaAction.Ignore
        End Get
        Set(value As MissingSchemaAction)

        End Set
    End Property

    Public ReadOnly Property TableMappings As ITableMappingCollection Implements System.Data.IDataAdapter.TableMappings
        Get
            ' A new empty collection is returned on every read, so mappings added to it are not
            ' kept and play no part in filling.
            Return New DataTableMappingCollection()
        End Get
    End Property

    Public Overridable Function FillSchema(dataSet As DataSet, schemaType As SchemaType) As DataTable() Implements System.Data.IDataAdapter.FillSchema
        ' Returns the tables the dataset already has, without reading schema from the database;
        ' schemaType is not used. A dataset with no tables gives an empty array.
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
        ' The parameters are made once through the SqlClient provider factory. Later calls return
        ' the same array, holding whatever values the last SetFillParameters stored.
        If fillDataParameters Is Nothing Then

            Dim dbProvider As DbProviderFactory = DbProviderFactories.GetFactory("System.Data.SqlClient")
            Dim paramstrCode As DbParameter
            paramstrCode = dbProvider.CreateParameter()
            paramstrCode.ParameterName = "strCode"
            paramstrCode.DbType = DbType.String
            Dim paramstrName As DbParameter
            paramstrName = dbProvider.CreateParameter()
            paramstrName.ParameterName = "strName"
            paramstrName.DbType = DbType.String
            Dim paramstrCompanyType As DbParameter
            paramstrCompanyType = dbProvider.CreateParameter()
            paramstrCompanyType.ParameterName = "strCompanyType"
            paramstrCompanyType.DbType = DbType.String
            Dim paramblnIsActive As DbParameter
            paramblnIsActive = dbProvider.CreateParameter()
            paramblnIsActive.ParameterName = "blnIsActive"
            paramblnIsActive.DbType = DbType.Boolean
            Dim paramblnShow As DbParameter
            paramblnShow = dbProvider.CreateParameter()
            paramblnShow.ParameterName = "blnShow"
            paramblnShow.DbType = DbType.Boolean

            fillDataParameters = {paramstrCode, paramstrName, paramstrCompanyType, paramblnIsActive, paramblnShow}

        End If

        Return fillDataParameters
    End Function

    Private Sub SetFillParameters(ByVal strCode As String, ByVal strName As String, ByVal strCompanyType As String, ByVal blnIsActive As Boolean, ByVal blnShow As Boolean)
        ' Called first so the array exists before values are stored into it by index.
        GetFillParameters()
        fillDataParameters(0).Value = strCode
        fillDataParameters(1).Value = strName
        fillDataParameters(2).Value = strCompanyType
        fillDataParameters(3).Value = blnIsActive
        fillDataParameters(4).Value = blnShow
    End Sub

    ''' <summary>
    ''' Always returns 0, not the number of rows loaded.
    ''' </summary>
    Public Overridable Function Fill(ByVal dataSet As vwCompaniesDataSet, ByVal strCode As String, ByVal strName As String, ByVal strCompanyType As String, ByVal blnIsActive As Boolean, ByVal blnShow As Boolean) As Integer Implements IvwCompaniesDataAdapter.Fill
        ' Initialize runs before the connection is taken: it may pick up the thread's transaction.
        Initialize()
        ' GetInternalRecordCount asks dsDefault for a connection again with the same
        ' daCurrentTransaction, so a paged fill and its count use one transaction setting.
        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)
        Me.vwCompaniesSet = dataSet
        ' Stored so that Fill(dataSet) and FillPage(dataSet, startRow, maxRows) can repeat this
        ' query later without criteria.
        SetFillParameters(strCode, strName, strCompanyType, blnIsActive, blnShow)

        ' Copied after Initialize, which blanks these fields. Setting them before that call would
        ' lose the criteria.
        AV8strCode = strCode
        AV9strName = strName
        AV10strCom = strCompanyType
        AV11blnIsA = blnIsActive
        AV12blnSho = blnShow

        ' Rebuilt on each call so changes to Order made since construction or the last fill take
        ' effect.
        orderString = GetOrderString(Order, True)
        reverseOrderString = GetOrderString(Order, False)

        Try

            ' startRow 0 with maxRows -1 selects every matching row in one unpaged query.
            executePrivate(0, -1)


        Finally

            ' Runs even when the query throws.
            Me.Cleanup()

        End Try

        Return 0

    End Function

    Public Overridable Function FillPage(ByVal dataSet As vwCompaniesDataSet, ByVal strCode As String, ByVal strName As String, ByVal strCompanyType As String, ByVal blnIsActive As Boolean, ByVal blnShow As Boolean, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer Implements IvwCompaniesDataAdapter.FillPage
        Initialize()
        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)
        Me.vwCompaniesSet = dataSet
        SetFillParameters(strCode, strName, strCompanyType, blnIsActive, blnShow)

        AV8strCode = strCode
        AV9strName = strName
        AV10strCom = strCompanyType
        AV11blnIsA = blnIsActive
        AV12blnSho = blnShow

        orderString = GetOrderString(Order, True)
        reverseOrderString = GetOrderString(Order, False)

        Try

            ' startRow counts from 0: startRow 20 with maxRows 10 asks for the 21st to 30th
            ' matching rows in Order.
            executePrivate(startRow, maxRows)


        Finally

            Me.Cleanup()

        End Try

        Return 0

    End Function

    ''' <summary>
    ''' The count uses the same conditions as Fill, without Filter.
    ''' </summary>
    Public Overridable Function GetRecordCount(ByVal strCode As String, ByVal strName As String, ByVal strCompanyType As String, ByVal blnIsActive As Boolean, ByVal blnShow As Boolean) As Integer Implements IvwCompaniesDataAdapter.GetRecordCount
        Dim intReturnValue As Integer

        Try
            ' Initialize is not called here, unlike in Fill. The thread-slot transaction is
            ' therefore used only if an earlier Fill already stored it in Transaction. The
            ' criteria are still stored, so a later Fill without criteria reuses them.
            SetFillParameters(strCode, strName, strCompanyType, blnIsActive, blnShow)
            intReturnValue = GetInternalRecordCount(strCode, strName, strCompanyType, blnIsActive, blnShow)

        Finally

            Me.Cleanup()

        End Try

        Return intReturnValue
    End Function

    Private Function GetInternalRecordCount(ByVal strCode As String, ByVal strName As String, ByVal strCompanyType As String, ByVal blnIsActive As Boolean, ByVal blnShow As Boolean) As Integer

        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)
        ' These are the conditions of executePrivate under the alias T1, without filterString.
        Dim whereString As String = " WHERE (T1.[CompanyCode] like '%' + @strCode + '%') AND (T1.[CompanyName] like '%' + @strName + '%') AND (T2.[CompanyTypeName] like '%' + @strCompanyType + '%') AND (T1.[CompanyIsActive] = @blnIsActive) AND (T2.[CompanyTypeShow] = @blnShow)"

        ' Counts over the same inner join the row query uses, so companies with no matching
        ' company type are left out of both.
        scmdbuf = "SELECT COUNT(*) FROM ([xCompanies] T1 INNER JOIN [xCompanyTypes] T2 ON T2.[CompanyTypeID] = T1.[CompanyTypeID])" & whereString & "  "
        cmxCompaniesSelect1 = connDefault.GetCommand(scmdbuf, False)

        ' Parameters are added only when the command returned by GetCommand has none, so a command
        ' that already carries them does not get a second set.
        If cmxCompaniesSelect1.IDbCommand.Parameters.Count = 0 Then
            cmxCompaniesSelect1.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@strCode", System.Data.DbType.String, 50))
            cmxCompaniesSelect1.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@strName", System.Data.DbType.String, 50))
            cmxCompaniesSelect1.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@strCompanyType", System.Data.DbType.String, 50))
            cmxCompaniesSelect1.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@blnIsActive", System.Data.DbType.Boolean))
            cmxCompaniesSelect1.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@blnShow", System.Data.DbType.Boolean))
        End If

        ' Trailing blanks go and the value is padded to the parameter size with '%': inside
        ' LIKE '%' + @p + '%' the padding matches anything, so an empty value matches every row.
        lV8strCode = StringUtil.PadRight(StringUtil.RTrim(strCode), 50, "%")
        lV9strName = StringUtil.PadRight(StringUtil.RTrim(strName), 50, "%")
        lV10strCom = StringUtil.PadRight(StringUtil.RTrim(strCompanyType), 50, "%")

        ' Values are bound by position, in the order the parameters were added: code, name, type,
        ' active, show.
        cmxCompaniesSelect1.SetParameter(0, lV8strCode)
        cmxCompaniesSelect1.SetParameter(1, lV9strName)
        cmxCompaniesSelect1.SetParameter(2, lV10strCom)
        cmxCompaniesSelect1.SetParameter(3, blnIsActive)
        cmxCompaniesSelect1.SetParameter(4, blnShow)
        cmxCompaniesSelect1.ErrorMask = cmxCompaniesSelect1.ErrorMask Or Deklarit.Data.ErrorMask.NoDataFound
        xCompaniesSelect1 = cmxCompaniesSelect1.FetchData()

        ' A null count is taken as 0.
        If xCompaniesSelect1.IsDBNull(0) Then
            m_RecordCount = 0
        Else
            m_RecordCount = xCompaniesSelect1.GetInt32(0)
        End If

        ' Closed before returning, because executePrivate issues its row query on the same
        ' connection right after this call.
        xCompaniesSelect1.Close()

        Return m_RecordCount

    End Function

    ''' <summary>
    ''' A DataSet that is not a vwCompaniesDataSet is filled through a temporary typed set and then
    ''' merged in.
    ''' </summary>
    Public Overridable Function Fill(ByVal dataSet As DataSet) As Integer Implements System.Data.IDataAdapter.Fill, IvwCompaniesDataAdapter.Fill
        ' TryCast gives Nothing for a dataset of any other type, which selects the merge path
        ' below.
        Me.vwCompaniesSet = TryCast(dataSet, vwCompaniesDataSet)
        If Not vwCompaniesSet Is Nothing Then
            Return Fill(vwCompaniesSet)
        Else
            vwCompaniesSet = New vwCompaniesDataSet
            ' Uses the criteria of the last call that had them, and throws ArgumentException when
            ' there were none.
            Fill(vwCompaniesSet)
            ' Merge copies the rows of the temporary typed set into the caller's dataset.
            dataSet.Merge(vwCompaniesSet)
            Return 0
        End If

    End Function

    Public Overridable Function FillPage(ByVal dataSet As DataSet, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer Implements IvwCompaniesDataAdapter.FillPage
        ' Same dispatch as Fill(DataSet), with startRow and maxRows passed through.
        Me.vwCompaniesSet = TryCast(dataSet, vwCompaniesDataSet)
        If Not vwCompaniesSet Is Nothing Then
            Return FillPage(vwCompaniesSet, startRow, maxRows)
        Else
            vwCompaniesSet = New vwCompaniesDataSet
            FillPage(vwCompaniesSet, startRow, maxRows)
            dataSet.Merge(vwCompaniesSet)
            Return 0
        End If

    End Function

    ''' <summary>
    ''' Reads the criteria of the last call that had them; with none before, it throws
    ''' ArgumentException.
    ''' </summary>
    Public Overridable Function Fill(ByVal dataSet As vwCompaniesDataSet) As Integer Implements IvwCompaniesDataAdapter.Fill
        If (Not Me.fillDataParameters Is Nothing) Then
            ' The criteria are read back as text and parsed again. Boolean.Parse accepts the
            ' "True" and "False" text produced by Boolean.ToString.
            Fill(dataSet, Me.fillDataParameters(0).Value.ToString, Me.fillDataParameters(1).Value.ToString, Me.fillDataParameters(2).Value.ToString, Boolean.Parse(Me.fillDataParameters(3).Value.ToString), Boolean.Parse(Me.fillDataParameters(4).Value.ToString))
        Else
            Throw New ArgumentException
        End If
        Return 0
    End Function

    Public Overridable Function FillPage(ByVal dataSet As vwCompaniesDataSet, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer Implements IvwCompaniesDataAdapter.FillPage
        If (Not Me.fillDataParameters Is Nothing) Then
            FillPage(dataSet, Me.fillDataParameters(0).Value.ToString, Me.fillDataParameters(1).Value.ToString, Me.fillDataParameters(2).Value.ToString, Boolean.Parse(Me.fillDataParameters(3).Value.ToString), Boolean.Parse(Me.fillDataParameters(4).Value.ToString), startRow, maxRows)
        Else
            Throw New ArgumentException
        End If
        Return 0
    End Function

    ''' <summary>
    ''' Expects Fill or FillPage to have set connDefault, vwCompaniesSet and the criteria first. A
    ''' negative maxRows reads every row, startRow 0 takes the first maxRows rows, and any other
    ''' startRow skips the keys of the first startRow rows.
    ''' </summary>
    Public Sub executePrivate(ByVal startRow As Integer, ByVal maxRows As Integer)

        ' The text from Filter is put straight between WHERE and the conditions.
        m_WhereString = " WHERE " & filterString & "  (TM1.[CompanyCode] like '%' + @strCode + '%') AND (TM1.[CompanyName] like '%' + @strName + '%') AND (T2.[CompanyTypeName] like '%' + @strCompanyType + '%') AND (TM1.[CompanyIsActive] = @blnIsActive) AND (T2.[CompanyTypeShow] = @blnShow)"

        ' A negative maxRows gives one query that returns every matching row in Order.
        If maxRows < 0 Then scmdbuf = "SELECT TM1.[CompanyID], TM1.[CompanyCode], TM1.[CompanyName], T2.[CompanyTypeName], TM1.[CompanyABN], TM1.[CompanyWebsite], TM1.[CompanyDate], TM1.[CompanyNote], TM1.[CompanyIsActive] FROM ([xCompanies] TM1 INNER JOIN [xCompanyTypes] T2 ON T2.[CompanyTypeID] = TM1.[CompanyTypeID])" & _
                m_WhereString & "" & _
                 orderString & " "
        If maxRows >= 0 Then
            If startRow = 0 Then
                ' With startRow 0 the rows are limited with TOP, so maxRows 0 gives a query that
                ' returns nothing.
                scmdbuf = "SELECT TOP " & maxRows.ToString & "  TM1.[CompanyID], TM1.[CompanyCode], TM1.[CompanyName], T2.[CompanyTypeName], TM1.[CompanyABN], TM1.[CompanyWebsite], TM1.[CompanyDate], TM1.[CompanyNote], TM1.[CompanyIsActive] FROM ([xCompanies] TM1 INNER JOIN [xCompanyTypes] T2 ON T2.[CompanyTypeID] = TM1.[CompanyTypeID])" & _
                      m_WhereString & "" & _
                      orderString & ""
            Else
                ' m_WhereString always begins with " WHERE ", so it never equals "" and the
                ' separator becomes " AND ".
                If (m_WhereString.TrimEnd(" "c) = "".TrimEnd(" "c)) Then
                    sWhereSep = " WHERE "
                Else
                    sWhereSep = " AND "
                End If
                Dim lCntAux2 As Integer
                ' Counts with the AV criteria set by Fill or FillPage. Filter does not take part
                ' in this count.
                lCntAux2 = GetInternalRecordCount(AV8strCode, AV9strName, AV10strCom, AV11blnIsA, AV12blnSho)
                ' Number of rows left for this page; with none, the dataset is left unchanged.
                m_TopRowCount = CType(IIf((lCntAux2 >= (startRow + maxRows)), maxRows, IIf((lCntAux2 >= startRow), lCntAux2 - startRow, 0)), Integer)
                ' Example with startRow 20 and maxRows 10: 40 matching rows give 10, 25 give 5,
                ' and 15 give 0. With 0 the method returns here, skipping the Cleanup at its end,
                ' which the caller's Finally then runs.
                If m_TopRowCount = 0 Then Exit Sub
                ' The innermost query takes the CompanyID keys of the first startRow rows in
                ' Order. The middle query takes the first maxRows keys not among them. The outer
                ' query reads the full rows for those keys, sorted by Order again. With startRow
                ' 20 and maxRows 10 this yields rows 21 to 30.
                scmdbuf = "SELECT TM1.[CompanyID], TM1.[CompanyCode], TM1.[CompanyName], T2.[CompanyTypeName], TM1.[CompanyABN], TM1.[CompanyWebsite], TM1.[CompanyDate], TM1.[CompanyNote], TM1.[CompanyIsActive] FROM ([xCompanies] TM1 INNER JOIN [xCompanyTypes] T2 ON T2.[CompanyTypeID] = TM1.[CompanyTypeID])" & _
                " WHERE TM1.[CompanyID] IN ( SELECT TOP " & maxRows.ToString & " TM1.[CompanyID]  FROM ([xCompanies] TM1 INNER JOIN [xCompanyTypes] T2 ON T2.[CompanyTypeID] = TM1.[CompanyTypeID])" & _
                      m_WhereString & "" & _
                     sWhereSep & "TM1.[CompanyID] NOT IN ( SELECT TOP " & startRow.ToString & " TM1.[CompanyID]  FROM ([xCompanies] TM1 INNER JOIN [xCompanyTypes] T2 ON T2.[CompanyTypeID] = TM1.[CompanyTypeID])" & _
                      m_WhereString & "" & _
                       orderString & ")" & _
                      orderString & ")" & _
                      orderString & ""
            End If
        End If

        cmxCompaniesSelect2 = connDefault.GetCommand(scmdbuf, False)

        ' Parameters are added only when the command has none, in the order that SetParameter uses
        ' below.
        If cmxCompaniesSelect2.IDbCommand.Parameters.Count = 0 Then
            cmxCompaniesSelect2.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@strCode", System.Data.DbType.String, 50))
            cmxCompaniesSelect2.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@strName", System.Data.DbType.String, 50))
            cmxCompaniesSelect2.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@strCompanyType", System.Data.DbType.String, 50))
            cmxCompaniesSelect2.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@blnIsActive", System.Data.DbType.Boolean))
            cmxCompaniesSelect2.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@blnShow", System.Data.DbType.Boolean))
        End If

        ' Trailing blanks go and the value is padded to the parameter size with '%': inside
        ' LIKE '%' + @p + '%' the padding matches anything, so an empty value matches every row.
        lV8strCode = StringUtil.PadRight(StringUtil.RTrim(AV8strCode), 50, "%")
        lV9strName = StringUtil.PadRight(StringUtil.RTrim(AV9strName), 50, "%")
        lV10strCom = StringUtil.PadRight(StringUtil.RTrim(AV10strCom), 50, "%")

        ' The padded LIKE texts and the two flags are bound by position.
        cmxCompaniesSelect2.SetParameter(0, lV8strCode)
        cmxCompaniesSelect2.SetParameter(1, lV9strName)
        cmxCompaniesSelect2.SetParameter(2, lV10strCom)
        cmxCompaniesSelect2.SetParameter(3, AV11blnIsA)
        cmxCompaniesSelect2.SetParameter(4, AV12blnSho)
        cmxCompaniesSelect2.ErrorMask = cmxCompaniesSelect2.ErrorMask Or Deklarit.Data.ErrorMask.NoDataFound
        xCompaniesSelect2 = cmxCompaniesSelect2.FetchData()

        ' Counts the rows added, so the loop can stop at maxRows.
        Dim rowCount As Integer = 0

        ' With maxRows -1 the counter never equals it, so every row is read.
        While cmxCompaniesSelect2.HasMoreRows AndAlso (rowCount <> maxRows)

            ' Columns are read by their position in the SELECT list, so the list and these indexes
            ' must change together. No Read call comes before this, so the reader is expected to
            ' stand on the first record after FetchData.
            m_CompanyID = dsDefault.Db.GetInt64(xCompaniesSelect2, 0, m__CompanyIDIsNull)
            m_CompanyCode = dsDefault.Db.GetString(xCompaniesSelect2, 1, m__CompanyCodeIsNull)
            m_CompanyName = dsDefault.Db.GetString(xCompaniesSelect2, 2, m__CompanyNameIsNull)
            m_CompanyTypeName = dsDefault.Db.GetString(xCompaniesSelect2, 3, m__CompanyTypeNameIsNull)
            m_CompanyABN = dsDefault.Db.GetString(xCompaniesSelect2, 4, m__CompanyABNIsNull)
            m_CompanyWebsite = dsDefault.Db.GetString(xCompaniesSelect2, 5, m__CompanyWebsiteIsNull)
            m_CompanyDate = dsDefault.Db.GetDateTime(xCompaniesSelect2, 6, m__CompanyDateIsNull)
            m_CompanyNote = dsDefault.Db.GetString(xCompaniesSelect2, 7, m__CompanyNoteIsNull)
            m_CompanyIsActive = dsDefault.Db.GetBoolean(xCompaniesSelect2, 8, m__CompanyIsActiveIsNull)

            ' A new row is made from the table's schema; it is not in the table until
            ' AddRowXcompanies.
            rowxCompanies = vwCompaniesSet.xCompanies.NewxCompaniesRow

            ' A database null is stored as DBNull instead of the default value read into the m_ fields.
            rowxCompanies("CompanyID") = IIf(m__CompanyIDIsNull, Convert.DBNull, m_CompanyID)
            rowxCompanies("CompanyCode") = IIf(m__CompanyCodeIsNull, Convert.DBNull, m_CompanyCode)
            rowxCompanies("CompanyName") = IIf(m__CompanyNameIsNull, Convert.DBNull, m_CompanyName)
            rowxCompanies("CompanyTypeName") = IIf(m__CompanyTypeNameIsNull, Convert.DBNull, m_CompanyTypeName)
            rowxCompanies("CompanyABN") = IIf(m__CompanyABNIsNull, Convert.DBNull, m_CompanyABN)
            rowxCompanies("CompanyWebsite") = IIf(m__CompanyWebsiteIsNull, Convert.DBNull, m_CompanyWebsite)
            rowxCompanies("CompanyDate") = IIf(m__CompanyDateIsNull, Convert.DBNull, m_CompanyDate)
            rowxCompanies("CompanyNote") = IIf(m__CompanyNoteIsNull, Convert.DBNull, m_CompanyNote)
            rowxCompanies("CompanyIsActive") = IIf(m__CompanyIsActiveIsNull, Convert.DBNull, m_CompanyIsActive)

            AddRowXcompanies()
            rowCount += 1
            ' Read moves to the next record. False ends the loop after the last row.
            cmxCompaniesSelect2.HasMoreRows = xCompaniesSelect2.Read()
        End While


        xCompaniesSelect2.Close()

        ' The Finally blocks of Fill and FillPage call Cleanup again after this.
        Cleanup()

    End Sub


    ''' <summary>
    ''' Called at the end of executePrivate and from the Finally blocks of Fill, FillPage and
    ''' GetRecordCount.
    ''' </summary>
    Protected Sub Cleanup()

        dsDefault.Dispose()

    End Sub

    ' add row to the table xCompanies
    Private Sub AddRowXcompanies()

        ' Adds the row built in executePrivate to the xCompanies table of the set passed to Fill
        ' or FillPage.
        vwCompaniesSet.xCompanies.AddxCompaniesRow(rowxCompanies)
        ' Marks the row as Unchanged, so the loaded rows are not reported as new in the dataset's
        ' changes.
        rowxCompanies.AcceptChanges()

    End Sub

    ''' <summary>
    ''' The value is put into the WHERE clause of every later Fill and FillPage, before the
    ''' conditions of this provider.
    ''' </summary>
    Public Property [Filter]() As String Implements IvwCompaniesDataAdapter.Filter
        Get
            [Filter] = Me.filterCondition
        End Get
        Set(ByVal Value As String)
            Me.filterCondition = Value
            ' filterString is worked out once here. The raw text is kept in filterCondition for
            ' the getter.
            Me.filterString = Deklarit.Data.QueryHelper.AddFilterString(Me.filterCondition)
        End Set
    End Property

    Private Sub Init_order_Xcompanies()

        ' Set through the Order property, so orderArray is an empty list rather than Nothing after
        ' construction.
        Order = New ArrayList

    End Sub

    ''' <summary>
    ''' Converts the enum value to an index into attributeNames, so the enum and the array must keep
    ''' the same order.
    ''' </summary>
    Public Shared Function GetAttributeName(ByVal attribute As Attribute) As String
        ' Example: Attribute.CompanyTypeName has the value 3 and gives "T2.[CompanyTypeName]".
        Return attributeNames(CInt(attribute))
    End Function

#End Region

    ''' <summary>
    ''' The values 0 to 8 match the entries of attributeNames one for one. CompanyTypeName is the
    ''' only column taken from the type table T2.
    ''' </summary>
    Public Enum Attribute
        CompanyID

        CompanyCode

        CompanyName

        CompanyTypeName

        CompanyABN

        CompanyWebsite

        CompanyDate

        CompanyNote

        CompanyIsActive

    End Enum

    ''' <summary>
    ''' One sort key for Order: the column, its direction, and the SQL column text taken from
    ''' attributeNames.
    ''' </summary>
    Public Class OrderAttribute
        Public OrderAttributeName As Attribute
        Public OrderAttributeAscending As Boolean
        ''' <summary>
        ''' Set from attributeNames only in the constructors; changing OrderAttributeName afterwards
        ''' does not update it.
        ''' </summary>
        Public OrderAttributeString As String

        Public Sub New(ByVal orderAttributeName As Attribute, ByVal orderAttributeAscending As Boolean)
            Me.OrderAttributeName = orderAttributeName
            Me.OrderAttributeAscending = orderAttributeAscending
            Me.OrderAttributeString = vwCompaniesDataAdapter.attributeNames(Me.OrderAttributeName)
        End Sub

        ''' <summary>
        ''' The one-argument form sorts ascending.
        ''' </summary>
        Public Sub New(ByVal orderAttributeName As Attribute)
            Me.OrderAttributeName = orderAttributeName
            Me.OrderAttributeAscending = True
            Me.OrderAttributeString = vwCompaniesDataAdapter.attributeNames(Me.OrderAttributeName)
        End Sub

    End Class

    ''' <summary>
    ''' Clears the state left by earlier calls so that one Fill does not see values from another.
    ''' </summary>
    Private Sub Initialize()
        resourceManager = Deklarit.Utils.ResourceManager.Instance
        resourceManagerTables = New System.Resources.ResourceManager("Tables", System.Reflection.Assembly.GetExecutingAssembly)

        ' The criteria are reset to empty and False until Fill or FillPage copies the new ones in.
        AV8strCode = ""
        AV9strName = ""
        AV10strCom = ""
        AV11blnIsA = False
        AV12blnSho = False
        scmdbuf = ""
        m_WhereString = ""
        lV8strCode = ""
        lV9strName = ""
        lV10strCom = ""

        m_RecordCount = 0
        sWhereSep = ""

        m_TopRowCount = 0

        ' The current-record buffers go back to default values with their null flags cleared.
        m__CompanyIDIsNull = False
        m_CompanyID = 0
        m__CompanyCodeIsNull = False
        m_CompanyCode = ""
        m__CompanyNameIsNull = False
        m_CompanyName = ""
        m__CompanyTypeNameIsNull = False
        m_CompanyTypeName = ""
        m__CompanyABNIsNull = False
        m_CompanyABN = ""
        m__CompanyWebsiteIsNull = False
        m_CompanyWebsite = ""
        m__CompanyDateIsNull = False
        m_CompanyDate = DateTime.MinValue
        m__CompanyNoteIsNull = False
        m_CompanyNote = ""
        m__CompanyIsActiveIsNull = False
        m_CompanyIsActive = False

        ' When no transaction was set, the transaction stored in the thread's named data slot is
        ' used. If the slot holds nothing, the query runs without one.
        If Transaction Is Nothing Then
            Transaction = CType(System.Threading.Thread.GetData(System.Threading.Thread.GetNamedDataSlot(DeklaritTransaction.TransactionSlotName)), System.Data.IDbTransaction)
        End If

    End Sub

End Class
