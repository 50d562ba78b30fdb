' Reads company type rows (ID and name) from the xCompanyTypes table into a vwCompanyTypesDataSet,
' keeping the rows whose name contains a given text and whose show flag matches, with an optional
' Filter, ORDER BY and paging. Each Fill or FillPage that takes criteria first resets the per-call
' fields in Initialize and takes a connection for the current transaction. It then stores the
' criteria both in the fill parameters and in AV8strComp and AV9blnShow, and rebuilds the order
' strings from Order. Finally it runs executePrivate, which builds the SQL text, binds the padded
' name and the flag, and adds one row per record. The overloads without criteria read back the
' stored fill parameters, and those taking a plain DataSet work through a temporary typed set.
' Each of these calls ends in Cleanup on the data store made in the constructor.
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
''' Data Adapter class for the vwCompanyTypes data provider: company types by name and show flag.
''' Rows are read where CompanyTypeName contains strCompanyType and CompanyTypeShow equals blnShow
''' (an empty text matches every row). Only reading is supported: Update always throws.
''' </summary>
Public Class vwCompanyTypesDataAdapter
    Implements IDataAdapter, IvwCompanyTypesDataAdapter


#Region " Attributes "

    ''' <summary>
    ''' Target of the current fill; the Fill and FillPage overloads set it before executePrivate
    ''' adds rows to its xCompanyTypes table.
    ''' </summary>
    Private vwCompanyTypesSet As ZenlaRix.vwCompanyTypesDataSet

    ''' <summary>
    ''' Once set, either by the caller or by Initialize from the thread slot, it is kept for every
    ''' later call on this adapter.
    ''' </summary>
    Private daCurrentTransaction As System.Data.IDbTransaction
    ''' <summary>
    ''' filterCondition holds the text given to Filter; filterString holds what
    ''' QueryHelper.AddFilterString makes of it, and only filterString reaches the SQL.
    ''' </summary>
    Private filterCondition As String
    Private filterString As String
    Private orderString As String
    Private reverseOrderString As String
    ''' <summary>
    ''' List of OrderAttribute items; GetOrderString turns it into the ORDER BY clause on each Fill
    ''' and FillPage.
    ''' </summary>
    Private orderArray As ArrayList
    ''' <summary>
    ''' In the order of the Attribute enum: GetAttributeName and OrderAttribute index this array by
    ''' the enum value.
    ''' </summary>
    Private Shared attributeNames() As String = { _
                                    "TM1.[CompanyTypeID]", _
                                    "TM1.[CompanyTypeName]"}

    Private fillDataParameters() As DbParameter
    Private rowxCompanyTypes As vwCompanyTypesDataSet.xCompanyTypesRow
    Private m_RecordCount As Int32
    Private m_TopRowCount As Int32
    Private scmdbuf As String
    Private m_WhereString As String
    Private sWhereSep As String
    Private AV8strComp As String
    ''' <summary>
    ''' AV8strComp and AV9blnShow hold the criteria of the running call so that executePrivate and
    ''' the paging count can read them; lV8strComp is the name text after trimming and padding.
    ''' </summary>
    Private lV8strComp As String
    Private AV9blnShow As Boolean
    ''' <summary>
    ''' Per-row buffer: each value read from the reader comes with a flag telling whether the column
    ''' was NULL.
    ''' </summary>
    Private m__CompanyTypeIDIsNull As Boolean
    Private m_CompanyTypeID As Long
    Private m__CompanyTypeNameIsNull As Boolean
    Private m_CompanyTypeName As String

    Dim dsDefault As Deklarit.Data.DataStore
    Dim resourceManager As System.Resources.ResourceManager
    Dim resourceManagerTables As System.Resources.ResourceManager
    Dim connDefault As Deklarit.Data.ReadWriteConnection
    Dim cmxCompanyTypesSelect1 As Deklarit.Data.ReadWriteCommand
    Dim xCompanyTypesSelect1 As System.Data.IDataReader
    Dim cmxCompanyTypesSelect2 As Deklarit.Data.ReadWriteCommand
    Dim xCompanyTypesSelect2 As System.Data.IDataReader

#End Region


#Region " Properties and methods "

    Public Sub New()
        ' Every Fill, FillPage and GetRecordCount uses this single data store. Cleanup disposes it.
        dsDefault = New Deklarit.Data.DataStore(New Deklarit.Data.SqlServer2005Handler(), "System.Data.SqlClient", ZenlaRix.Configuration.ConnectionString, DeklaritTransaction.TransactionSlotName)

        ' Order starts as an empty list, so both order strings are "" until the caller fills
        ' Order.
        Init_order_Xcompanytypes()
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
        Dim strOrder As String = ""
        Dim strSep As String = ""
        ' The separator starts as " ORDER BY " only when there are items; after the first item it
        ' becomes ", ".
        If ListOrder.Count > 0 Then
            strSep = " ORDER BY "
        End If

        Dim currentOrder As OrderAttribute
        For Each currentOrder In ListOrder
            ' A column keeps its own direction when AscendingOrder is True and is flipped when it
            ' is False. Example: Order holding (CompanyTypeName, ascending) and (CompanyTypeID,
            ' descending) gives " ORDER BY  TM1.[CompanyTypeName],  TM1.[CompanyTypeID] DESC" for
            ' True, and " ORDER BY  TM1.[CompanyTypeName] DESC,  TM1.[CompanyTypeID]" for False.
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
            ' The setter stores nothing, so this getter returns Passthrough whatever value was
            ' assigned.
            Return System.Data.MissingMappingAction.Passthrough
        End Get
        Set(value As MissingMappingAction)

        End Set
    End Property

    Public Property MissingSchemaAction As MissingSchemaAction Implements System.Data.IDataAdapter.MissingSchemaAction
        Get
            ' As with MissingMappingAction, assignments are not kept and Ignore is returned every
            ' time.
            Return System.Data.MissingSchemaAction.Ignore
        End Get
        Set(value As MissingSchemaAction)

        End Set
    End Property

    Public ReadOnly Property TableMappings As ITableMappingCollection Implements System.Data.IDataAdapter.TableMappings
        Get
            ' A new empty collection is returned on every read, so mappings added to it are not
            ' kept.
            Return New DataTableMappingCollection()
        End Get
    End Property

    Public Overridable Function FillSchema(dataSet As DataSet, schemaType As SchemaType) As DataTable() Implements System.Data.IDataAdapter.FillSchema
        ' No schema is loaded; the schemaType argument is not used, and the DataSet's current
        ' tables are returned as they are. With no tables, the upper bound is -1 and the array is
        ' empty.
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

            ' The parameter names carry no '@' and are only used to hold the last criteria; the
            ' commands in GetInternalRecordCount and executePrivate get their own '@' parameters
            ' from dsDefault.
            Dim dbProvider As DbProviderFactory = DbProviderFactories.GetFactory("System.Data.SqlClient")
            Dim paramstrCompanyType As DbParameter
            paramstrCompanyType = dbProvider.CreateParameter()
            paramstrCompanyType.ParameterName = "strCompanyType"
            paramstrCompanyType.DbType = DbType.String
            Dim paramblnShow As DbParameter
            paramblnShow = dbProvider.CreateParameter()
            paramblnShow.ParameterName = "blnShow"
            paramblnShow.DbType = DbType.Boolean

            fillDataParameters = {paramstrCompanyType, paramblnShow}

        End If

        Return fillDataParameters
    End Function

    Private Sub SetFillParameters(ByVal strCompanyType As String, ByVal blnShow As Boolean)
        GetFillParameters()
        ' Slot 0 is the name text and slot 1 the show flag; the overloads without criteria read
        ' them back by these indexes.
        fillDataParameters(0).Value = strCompanyType
        fillDataParameters(1).Value = blnShow
    End Sub

    Public Overridable Function Fill(ByVal dataSet As vwCompanyTypesDataSet, ByVal strCompanyType As String, ByVal blnShow As Boolean) As Integer Implements IvwCompanyTypesDataAdapter.Fill
        ' Initialize runs before the connection is taken: it may pick up the thread's transaction.
        Initialize()
        ' The connection is bound to daCurrentTransaction, which Initialize may have just filled
        ' from the thread slot.
        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)
        Me.vwCompanyTypesSet = dataSet
        SetFillParameters(strCompanyType, blnShow)

        AV8strComp = strCompanyType
        AV9blnShow = blnShow

        ' Rebuilt on every call, so changes made to Order after construction take effect here.
        orderString = GetOrderString(Order, True)
        reverseOrderString = GetOrderString(Order, False)

        Try

            executePrivate(0, -1)


        Finally

            Me.Cleanup()

        End Try

        ' The return value is 0 whatever the number of rows read.
        Return 0

    End Function

    ''' <summary>
    ''' startRow is the number of matching rows to skip and maxRows the page size; a negative
    ''' maxRows reads every row from the start, as in Fill.
    ''' </summary>
    Public Overridable Function FillPage(ByVal dataSet As vwCompanyTypesDataSet, ByVal strCompanyType As String, ByVal blnShow As Boolean, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer Implements IvwCompanyTypesDataAdapter.FillPage
        Initialize()
        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)
        Me.vwCompanyTypesSet = dataSet
        SetFillParameters(strCompanyType, blnShow)

        AV8strComp = strCompanyType
        AV9blnShow = blnShow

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
    Public Overridable Function GetRecordCount(ByVal strCompanyType As String, ByVal blnShow As Boolean) As Integer Implements IvwCompanyTypesDataAdapter.GetRecordCount
        Dim intReturnValue As Integer

        Try
            ' Initialize is not called here, so the connection uses only a transaction already set
            ' through Transaction or by an earlier Fill.
            SetFillParameters(strCompanyType, blnShow)
            intReturnValue = GetInternalRecordCount(strCompanyType, blnShow)

        Finally

            Me.Cleanup()

        End Try

        Return intReturnValue
    End Function

    Private Function GetInternalRecordCount(ByVal strCompanyType As String, ByVal blnShow As Boolean) As Integer

        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)
        Dim whereString As String = " WHERE ([CompanyTypeName] like '%' + @strCompanyType + '%') AND ([CompanyTypeShow] = @blnShow)"

        ' The WHERE clause here has no TM1 alias and no Filter text, unlike the query in
        ' executePrivate.
        scmdbuf = "SELECT COUNT(*) FROM [xCompanyTypes]" & whereString & "  "
        cmxCompanyTypesSelect1 = connDefault.GetCommand(scmdbuf, False)

        ' The two parameters are added only when the command has none, so a command that already
        ' carries them just gets new values.
        If cmxCompanyTypesSelect1.IDbCommand.Parameters.Count = 0 Then
            cmxCompanyTypesSelect1.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@strCompanyType", System.Data.DbType.String, 50))
            cmxCompanyTypesSelect1.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@blnShow", System.Data.DbType.Boolean))
        End If

        ' Trailing blanks go and the value is padded to the parameter size with '%': inside
        ' LIKE '%' + @p + '%' the padding matches anything, so an empty value matches every row.
        lV8strComp = StringUtil.PadRight(StringUtil.RTrim(strCompanyType), 50, "%")

        ' Example: "Retail  " loses its trailing blanks and becomes "Retail" followed by 44 '%'
        ' characters, 50 in all, which still matches every name containing "Retail".
        cmxCompanyTypesSelect1.SetParameter(0, lV8strComp)
        cmxCompanyTypesSelect1.SetParameter(1, blnShow)
        cmxCompanyTypesSelect1.ErrorMask = cmxCompanyTypesSelect1.ErrorMask Or Deklarit.Data.ErrorMask.NoDataFound
        xCompanyTypesSelect1 = cmxCompanyTypesSelect1.FetchData()

        ' A NULL count is read as 0.
        If xCompanyTypesSelect1.IsDBNull(0) Then
            m_RecordCount = 0
        Else
            m_RecordCount = xCompanyTypesSelect1.GetInt32(0)
        End If

        xCompanyTypesSelect1.Close()

        Return m_RecordCount

    End Function

    ''' <summary>
    ''' A DataSet that is not a vwCompanyTypesDataSet is filled through a temporary typed set and then
    ''' merged in.
    ''' </summary>
    Public Overridable Function Fill(ByVal dataSet As DataSet) As Integer Implements System.Data.IDataAdapter.Fill, IvwCompanyTypesDataAdapter.Fill
        Me.vwCompanyTypesSet = TryCast(dataSet, vwCompanyTypesDataSet)
        If Not vwCompanyTypesSet Is Nothing Then
            ' This overload has no criteria of its own: it relies on those stored by an earlier
            ' call and throws ArgumentException when there are none.
            Return Fill(vwCompanyTypesSet)
        Else
            vwCompanyTypesSet = New vwCompanyTypesDataSet
            Fill(vwCompanyTypesSet)
            ' The rows read into the temporary typed set are merged into the caller's DataSet; 0
            ' is returned in both branches.
            dataSet.Merge(vwCompanyTypesSet)
            Return 0
        End If

    End Function

    Public Overridable Function FillPage(ByVal dataSet As DataSet, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer Implements IvwCompanyTypesDataAdapter.FillPage
        Me.vwCompanyTypesSet = TryCast(dataSet, vwCompanyTypesDataSet)
        If Not vwCompanyTypesSet Is Nothing Then
            ' As in Fill(DataSet), the criteria come from an earlier call that had them.
            Return FillPage(vwCompanyTypesSet, startRow, maxRows)
        Else
            vwCompanyTypesSet = New vwCompanyTypesDataSet
            FillPage(vwCompanyTypesSet, startRow, maxRows)
            dataSet.Merge(vwCompanyTypesSet)
            Return 0
        End If

    End Function

    ''' <summary>
    ''' Reads the criteria of the last call that had them; with none before, it throws
    ''' ArgumentException.
    ''' </summary>
    Public Overridable Function Fill(ByVal dataSet As vwCompanyTypesDataSet) As Integer Implements IvwCompanyTypesDataAdapter.Fill
        If (Not Me.fillDataParameters Is Nothing) Then
            ' The flag was stored as a Boolean, whose ToString gives "True" or "False", and
            ' Boolean.Parse turns that back into the same value.
            Fill(dataSet, Me.fillDataParameters(0).Value.ToString, Boolean.Parse(Me.fillDataParameters(1).Value.ToString))
        Else
            Throw New ArgumentException
        End If
        Return 0
    End Function

    Public Overridable Function FillPage(ByVal dataSet As vwCompanyTypesDataSet, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer Implements IvwCompanyTypesDataAdapter.FillPage
        If (Not Me.fillDataParameters Is Nothing) Then
            FillPage(dataSet, Me.fillDataParameters(0).Value.ToString, Boolean.Parse(Me.fillDataParameters(1).Value.ToString), startRow, maxRows)
        Else
            Throw New ArgumentException
        End If
        Return 0
    End Function

    ''' <summary>
    ''' Expects Fill or FillPage to have set connDefault, vwCompanyTypesSet and the criteria first.
    ''' A negative maxRows reads every row, startRow 0 takes the first maxRows rows, and any other
    ''' startRow skips the keys of the first startRow rows.
    ''' </summary>
    Public Sub executePrivate(ByVal startRow As Integer, ByVal maxRows As Integer)

        ' The text from Filter is put straight between WHERE and the conditions.
        m_WhereString = " WHERE " & filterString & "  (TM1.[CompanyTypeName] like '%' + @strCompanyType + '%') AND (TM1.[CompanyTypeShow] = @blnShow)"

        ' A negative maxRows gives a plain SELECT of every matching row in orderString's order.
        If maxRows < 0 Then scmdbuf = "SELECT TM1.[CompanyTypeID], TM1.[CompanyTypeName] FROM [xCompanyTypes] TM1" & _
                m_WhereString & "" & _
                 orderString & " "
        If maxRows >= 0 Then
            If startRow = 0 Then
                ' Without an ORDER BY (empty Order), which rows TOP returns is left to the server.
                ' With maxRows 0 the query asks for TOP 0 and the loop below reads nothing.
                scmdbuf = "SELECT TOP " & maxRows.ToString & "  TM1.[CompanyTypeID], TM1.[CompanyTypeName] FROM [xCompanyTypes] TM1" & _
                      m_WhereString & "" & _
                      orderString & ""
            Else
                ' m_WhereString was just set to a text starting with " WHERE ", so it never trims
                ' to empty here and the NOT IN condition is joined with " AND ".
                If (m_WhereString.TrimEnd(" "c) = "".TrimEnd(" "c)) Then
                    sWhereSep = " WHERE "
                Else
                    sWhereSep = " AND "
                End If
                Dim lCntAux2 As Integer
                lCntAux2 = GetInternalRecordCount(AV8strComp, AV9blnShow)
                ' Number of rows left for this page; with none, the dataset is left unchanged.
                m_TopRowCount = CType(IIf((lCntAux2 >= (startRow + maxRows)), maxRows, IIf((lCntAux2 >= startRow), lCntAux2 - startRow, 0)), Integer)
                ' On this early exit the Cleanup at the end of this method is skipped, but the
                ' Finally block of Fill or FillPage still runs Cleanup.
                If m_TopRowCount = 0 Then Exit Sub
                ' Three nested queries: the innermost takes the IDs of the first startRow matching
                ' rows in order, the middle one takes the next maxRows matching IDs that are not
                ' among them, and the outer one returns those rows in order. Example: startRow 20
                ' and maxRows 10 give the 21st to 30th matching rows. The TOP values use maxRows
                ' and startRow, while m_TopRowCount is used only for the early exit.
                scmdbuf = "SELECT TM1.[CompanyTypeID], TM1.[CompanyTypeName] FROM [xCompanyTypes] TM1" & _
                " WHERE TM1.[CompanyTypeID] IN ( SELECT TOP " & maxRows.ToString & " TM1.[CompanyTypeID]  FROM [xCompanyTypes] TM1" & _
                      m_WhereString & "" & _
                     sWhereSep & "TM1.[CompanyTypeID] NOT IN ( SELECT TOP " & startRow.ToString & " TM1.[CompanyTypeID]  FROM [xCompanyTypes] TM1" & _
                      m_WhereString & "" & _
                       orderString & ")" & _
                      orderString & ")" & _
                      orderString & ""
            End If
        End If

        cmxCompanyTypesSelect2 = connDefault.GetCommand(scmdbuf, False)

        If cmxCompanyTypesSelect2.IDbCommand.Parameters.Count = 0 Then
            cmxCompanyTypesSelect2.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@strCompanyType", System.Data.DbType.String, 50))
            cmxCompanyTypesSelect2.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@blnShow", System.Data.DbType.Boolean))
        End If

        ' Trailing blanks go and the value is padded to the parameter size with '%': inside
        ' LIKE '%' + @p + '%' the padding matches anything, so an empty value matches every row.
        lV8strComp = StringUtil.PadRight(StringUtil.RTrim(AV8strComp), 50, "%")

        cmxCompanyTypesSelect2.SetParameter(0, lV8strComp)
        cmxCompanyTypesSelect2.SetParameter(1, AV9blnShow)
        cmxCompanyTypesSelect2.ErrorMask = cmxCompanyTypesSelect2.ErrorMask Or Deklarit.Data.ErrorMask.NoDataFound
        xCompanyTypesSelect2 = cmxCompanyTypesSelect2.FetchData()

        Dim rowCount As Integer = 0

        ' rowCount stops the loop at maxRows; a negative maxRows is never reached, so every row is
        ' read.
        While cmxCompanyTypesSelect2.HasMoreRows AndAlso (rowCount <> maxRows)

            ' A NULL column sets its flag and the row field is then given DBNull instead of the
            ' buffer value.
            m_CompanyTypeID = dsDefault.Db.GetInt64(xCompanyTypesSelect2, 0, m__CompanyTypeIDIsNull)
            m_CompanyTypeName = dsDefault.Db.GetString(xCompanyTypesSelect2, 1, m__CompanyTypeNameIsNull)

            rowxCompanyTypes = vwCompanyTypesSet.xCompanyTypes.NewxCompanyTypesRow

            rowxCompanyTypes("CompanyTypeID") = IIf(m__CompanyTypeIDIsNull, Convert.DBNull, m_CompanyTypeID)
            rowxCompanyTypes("CompanyTypeName") = IIf(m__CompanyTypeNameIsNull, Convert.DBNull, m_CompanyTypeName)

            ' The new row is added to the table, and AcceptChanges there marks it as unchanged
            ' rather than as a pending insert.
            AddRowXcompanytypes()
            rowCount += 1
            cmxCompanyTypesSelect2.HasMoreRows = xCompanyTypesSelect2.Read()
        End While


        xCompanyTypesSelect2.Close()

        ' Fill and FillPage call Cleanup again in their Finally blocks after this returns.
        Cleanup()

    End Sub


    Protected Sub Cleanup()

        ' dsDefault is created only in the constructor, and this is the only place it is disposed.
        dsDefault.Dispose()

    End Sub

    ' add row to the table xCompanyTypes
    Private Sub AddRowXcompanytypes()

        vwCompanyTypesSet.xCompanyTypes.AddxCompanyTypesRow(rowxCompanyTypes)
        rowxCompanyTypes.AcceptChanges()

    End Sub

    ''' <summary>
    ''' The value is put into the WHERE clause of every later Fill and FillPage, before the
    ''' conditions of this provider.
    ''' </summary>
    Public Property [Filter]() As String Implements IvwCompanyTypesDataAdapter.Filter
        Get
            [Filter] = Me.filterCondition
        End Get
        Set(ByVal Value As String)
            Me.filterCondition = Value
            ' Only the processed filterString is used in SQL; the getter returns the raw text as
            ' it was given.
            Me.filterString = Deklarit.Data.QueryHelper.AddFilterString(Me.filterCondition)
        End Set
    End Property

    Private Sub Init_order_Xcompanytypes()

        Order = New ArrayList

    End Sub

    Public Shared Function GetAttributeName(ByVal attribute As Attribute) As String
        ' The enum value is used as the index into attributeNames, so the enum and the array must
        ' list the columns in the same order.
        Return attributeNames(CInt(attribute))
    End Function

#End Region

    Public Enum Attribute
        CompanyTypeID

        CompanyTypeName

    End Enum

    ''' <summary>
    ''' One item of Order: the column, its direction, and the column text looked up when the item is
    ''' created.
    ''' </summary>
    Public Class OrderAttribute
        Public OrderAttributeName As Attribute
        Public OrderAttributeAscending As Boolean
        Public OrderAttributeString As String

        Public Sub New(ByVal orderAttributeName As Attribute, ByVal orderAttributeAscending As Boolean)
            Me.OrderAttributeName = orderAttributeName
            Me.OrderAttributeAscending = orderAttributeAscending
            ' The column text is fixed at construction; changing OrderAttributeName afterwards
            ' does not update OrderAttributeString.
            Me.OrderAttributeString = vwCompanyTypesDataAdapter.attributeNames(Me.OrderAttributeName)
        End Sub

        Public Sub New(ByVal orderAttributeName As Attribute)
            Me.OrderAttributeName = orderAttributeName
            ' The one-argument constructor sorts ascending.
            Me.OrderAttributeAscending = True
            Me.OrderAttributeString = vwCompanyTypesDataAdapter.attributeNames(Me.OrderAttributeName)
        End Sub

    End Class

    Private Sub Initialize()
        resourceManager = Deklarit.Utils.ResourceManager.Instance
        ' Both resource managers are made on every call; no code here reads them after they are
        ' assigned.
        resourceManagerTables = New System.Resources.ResourceManager("Tables", System.Reflection.Assembly.GetExecutingAssembly)

        ' Resets the per-call fields so that no criteria, SQL text or row values carry over from
        ' an earlier call on the same adapter.
        AV8strComp = ""
        AV9blnShow = False
        scmdbuf = ""
        m_WhereString = ""
        lV8strComp = ""

        m_RecordCount = 0
        sWhereSep = ""

        m_TopRowCount = 0

        m__CompanyTypeIDIsNull = False
        m_CompanyTypeID = 0
        m__CompanyTypeNameIsNull = False
        m_CompanyTypeName = ""

        ' The transaction is taken from the named thread data slot only when none is set; once
        ' assigned, it stays for every later call.
        If Transaction Is Nothing Then
            Transaction = CType(System.Threading.Thread.GetData(System.Threading.Thread.GetNamedDataSlot(DeklaritTransaction.TransactionSlotName)), System.Data.IDbTransaction)
        End If

    End Sub

End Class
