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
''' Data Adapter class for the vwAddress data provider: the addresses of one company, with the names
''' of their type, suburb, state, postcode and country. Rows are read where CompanyID equals
''' intCompanyID. Only reading is supported: Update always throws.
''' </summary>
Public Class vwAddressDataAdapter
    Implements IDataAdapter, IvwAddressDataAdapter


#Region " Attributes "

    ''' <summary>
    ''' Typed set that receives the rows. Each Fill and FillPage assigns it, and AddRowXaddresses
    ''' appends to its xAddresses table.
    ''' </summary>
    Private vwAddressSet As ZenlaRix.vwAddressDataSet

    ''' <summary>
    ''' Passed to every GetReadWriteConnection call. Once the caller or Initialize has set it, it
    ''' stays set for all later calls on this instance.
    ''' </summary>
    Private daCurrentTransaction As System.Data.IDbTransaction
    ''' <summary>
    ''' filterCondition keeps the raw Filter text. filterString keeps the form that
    ''' QueryHelper.AddFilterString makes of it. Until Filter is set, filterString is Nothing, which
    ''' VB's &amp; operator joins as an empty string.
    ''' </summary>
    Private filterCondition As String
    Private filterString As String
    ''' <summary>
    ''' Both are rebuilt from Order in the constructor and again at each Fill and FillPage.
    ''' orderString is put after the WHERE clause, and in the paging query also inside both
    ''' subqueries.
    ''' </summary>
    Private orderString As String
    Private reverseOrderString As String
    ''' <summary>
    ''' Starts as an empty list, so by default no ORDER BY is sent and the database decides the row
    ''' order.
    ''' </summary>
    Private orderArray As ArrayList
    ''' <summary>
    ''' In the order of the Attribute enum: GetAttributeName and OrderAttribute index this array by
    ''' the enum value.
    ''' </summary>
    Private Shared attributeNames() As String = { _
                                    "TM1.[AddressID]", _
                                    "TM1.[AddressTypeID]", _
                                    "T2.[AddressTypeName]", _
                                    "TM1.[AddressLine1]", _
                                    "TM1.[AddressLine2]", _
                                    "T3.[SuburbName]", _
                                    "T4.[StateName]", _
                                    "T5.[PostcodeNumber]", _
                                    "T6.[CountryName]"}

    ''' <summary>
    ''' Nothing until GetFillParameters first runs. After that, slot 0 holds the intCompanyID of the
    ''' last call that passed criteria.
    ''' </summary>
    Private fillDataParameters() As DbParameter
    Private rowxAddresses As vwAddressDataSet.xAddressesRow
    Private m_RecordCount As Int32
    ''' <summary>
    ''' Rows left for the requested page. It is only tested against zero, to skip the row query.
    ''' </summary>
    Private m_TopRowCount As Int32
    ''' <summary>
    ''' SQL text shared by the count and the row query. On the paging path, GetInternalRecordCount
    ''' overwrites it, so executePrivate must build its row query only after the count has run.
    ''' </summary>
    Private scmdbuf As String
    Private m_WhereString As String
    Private sWhereSep As String
    ''' <summary>
    ''' Company id bound to the row query and the paging count. Fill and FillPage set it after
    ''' Initialize has reset it to 0.
    ''' </summary>
    Private AV8intComp As Integer
    ''' <summary>
    ''' Each IsNull flag is passed to the dsDefault.Db read of its column together with the m_ value
    ''' field that follows it. The pair carries one column from the reader into the row.
    ''' </summary>
    Private m__AddressIDIsNull As Boolean
    Private m_AddressID As Long
    Private m__AddressTypeIDIsNull As Boolean
    Private m_AddressTypeID As Long
    Private m__AddressTypeNameIsNull As Boolean
    Private m_AddressTypeName As String
    Private m__AddressLine1IsNull As Boolean
    Private m_AddressLine1 As String
    Private m__AddressLine2IsNull As Boolean
    Private m_AddressLine2 As String
    Private m__SuburbNameIsNull As Boolean
    Private m_SuburbName As String
    Private m__StateNameIsNull As Boolean
    Private m_StateName As String
    Private m__PostcodeNumberIsNull As Boolean
    Private m_PostcodeNumber As String
    Private m__CountryNameIsNull As Boolean
    Private m_CountryName As String

    Dim dsDefault As Deklarit.Data.DataStore
    Dim resourceManager As System.Resources.ResourceManager
    Dim resourceManagerTables As System.Resources.ResourceManager
    ''' <summary>
    ''' Taken again from dsDefault in each Fill and FillPage and in GetInternalRecordCount, always
    ''' with daCurrentTransaction.
    ''' </summary>
    Dim connDefault As Deklarit.Data.ReadWriteConnection
    ''' <summary>
    ''' Select1 is the COUNT command and its reader. Select2 is the row query and its reader.
    ''' </summary>
    Dim cmxAddressesSelect1 As Deklarit.Data.ReadWriteCommand
    Dim xAddressesSelect1 As System.Data.IDataReader
    Dim cmxAddressesSelect2 As Deklarit.Data.ReadWriteCommand
    Dim xAddressesSelect2 As System.Data.IDataReader

#End Region


#Region " Properties and methods "

    ''' <summary>
    ''' With the empty Order built here, both order strings start as "".
    ''' </summary>
    Public Sub New()
        ' Every Fill, FillPage and GetRecordCount uses this single data store. Cleanup disposes it.
        dsDefault = New Deklarit.Data.DataStore(New Deklarit.Data.SqlServer2005Handler(), "System.Data.SqlClient", ZenlaRix.Configuration.ConnectionString, DeklaritTransaction.TransactionSlotName)

        ' Must run before GetOrderString, which reads Order.Count and would throw
        ' NullReferenceException on a Nothing list.
        Init_order_Xaddresses()
        orderString = GetOrderString(Order, True)
        reverseOrderString = GetOrderString(Order, False)

    End Sub

    ''' <summary>
    ''' Left Nothing, it is filled from the thread's named data slot by the first Fill or FillPage.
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
    ''' Holds OrderAttribute entries. Changes take effect at the next Fill or FillPage, where the
    ''' order strings are rebuilt. Setting it to Nothing makes that rebuild throw.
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
        ' Only a non-empty list gets the ORDER BY prefix. After the first entry the separator
        ' becomes a comma.
        If ListOrder.Count > 0 Then
            strSep = " ORDER BY "
        End If

        Dim currentOrder As OrderAttribute
        ' Every element must be an OrderAttribute, or the loop throws InvalidCastException.
        For Each currentOrder In ListOrder
            If currentOrder.OrderAttributeAscending = AscendingOrder Then
                ' Example: entries AddressTypeName ascending and AddressID descending. With
                ' AscendingOrder True this gives " ORDER BY  T2.[AddressTypeName],
                ' TM1.[AddressID] DESC". With False it gives " ORDER BY  T2.[AddressTypeName]
                ' DESC,  TM1.[AddressID]".
                strOrder = strOrder & strSep & " " & currentOrder.OrderAttributeString
            Else
                strOrder = strOrder & strSep & " " & currentOrder.OrderAttributeString & " DESC"
            End If
            strSep = ", "
        Next currentOrder

        Return strOrder
    End Function

    ''' <summary>
    ''' The getter always returns Passthrough and the setter discards its value.
    ''' </summary>
    Public Property MissingMappingAction As MissingMappingAction Implements System.Data.IDataAdapter.MissingMappingAction
        Get
            Return System.Data.MissingMappingAction.Passthrough
        End Get
        Set(value As MissingMappingAction)

        End Set
    End Property

    ''' <summary>
    ''' The getter always returns Ignore and the setter discards its value.
    ''' </summary>
    Public Property MissingSchemaAction As MissingSchemaAction Implements System.Data.IDataAdapter.MissingSchemaAction
        Get
            Return System.Data.MissingSchemaAction.Ignore
        End Get
        Set(value As MissingSchemaAction)

        End Set
    End Property

    ''' <summary>
    ''' Each get returns a new empty collection, so mappings added to it are not kept.
    ''' </summary>
    Public ReadOnly Property TableMappings As ITableMappingCollection Implements System.Data.IDataAdapter.TableMappings
        Get
            Return New DataTableMappingCollection()
        End Get
    End Property

    ''' <summary>
    ''' Returns the tables already in dataSet and ignores schemaType. Nothing is read from the
    ''' database. A set with no tables gives an empty array, because the bound is -1.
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
        ' Created on first use and then reused. The parameter has no "@" prefix and no size. The
        ' queries bind their own @intCompanyID command parameter.
        If fillDataParameters Is Nothing Then

            Dim dbProvider As DbProviderFactory = DbProviderFactories.GetFactory("System.Data.SqlClient")
            Dim paramintCompanyID As DbParameter
            paramintCompanyID = dbProvider.CreateParameter()
            paramintCompanyID.ParameterName = "intCompanyID"
            paramintCompanyID.DbType = DbType.Int32

            fillDataParameters = {paramintCompanyID}

        End If

        Return fillDataParameters
    End Function

    Private Sub SetFillParameters(ByVal intCompanyID As Integer)
        ' Makes sure the array exists before slot 0 is written.
        GetFillParameters()
        fillDataParameters(0).Value = intCompanyID
    End Sub

    ''' <summary>
    ''' Always returns 0, not the number of rows loaded.
    ''' </summary>
    Public Overridable Function Fill(ByVal dataSet As vwAddressDataSet, ByVal intCompanyID As Integer) As Integer Implements IvwAddressDataAdapter.Fill
        ' Initialize runs before the connection is taken: it may pick up the thread's transaction.
        Initialize()
        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)
        Me.vwAddressSet = dataSet
        SetFillParameters(intCompanyID)

        ' Set after Initialize, which resets it to 0. Assigning it earlier would lose the value.
        AV8intComp = intCompanyID

        ' Rebuilt here so that changes to Order made since construction apply to this fill.
        orderString = GetOrderString(Order, True)
        reverseOrderString = GetOrderString(Order, False)

        Try

            ' startRow 0 with maxRows -1 takes the unpaged path and reads every matching row.
            executePrivate(0, -1)


        Finally

            ' Runs whether or not executePrivate throws.
            Me.Cleanup()

        End Try

        Return 0

    End Function

    ''' <summary>
    ''' startRow is the number of rows to skip and maxRows is the page size. Rows are appended to
    ''' the set, and the return value is 0.
    ''' </summary>
    Public Overridable Function FillPage(ByVal dataSet As vwAddressDataSet, ByVal intCompanyID As Integer, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer Implements IvwAddressDataAdapter.FillPage
        Initialize()
        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)
        Me.vwAddressSet = dataSet
        SetFillParameters(intCompanyID)

        AV8intComp = intCompanyID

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
    Public Overridable Function GetRecordCount(ByVal intCompanyID As Integer) As Integer Implements IvwAddressDataAdapter.GetRecordCount
        ' Initialize is not called here, so an unset Transaction is not taken from the thread
        ' slot. The count runs with whatever daCurrentTransaction holds.
        Dim intReturnValue As Integer

        Try
            ' The id is also stored for the overloads without criteria.
            SetFillParameters(intCompanyID)
            intReturnValue = GetInternalRecordCount(intCompanyID)

        Finally

            Me.Cleanup()

        End Try

        Return intReturnValue
    End Function

    Private Function GetInternalRecordCount(ByVal intCompanyID As Integer) As Integer

        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)
        ' The count query uses alias T1 where the row query uses TM1. Each alias is local to its
        ' own query.
        Dim whereString As String = " WHERE (T1.[CompanyID] = @intCompanyID)"

        ' The five inner joins match the row query. An address with no matching type, suburb,
        ' state, postcode or country row is therefore left out of both the count and the rows.
        scmdbuf = "SELECT COUNT(*) FROM ((((([xAddresses] T1 INNER JOIN [xAddressTypes] T2 ON T2.[AddressTypeID] = T1.[AddressTypeID]) INNER JOIN [xSuburbs] T3 ON T3.[SuburbID] = T1.[SuburbID]) INNER JOIN [xStates] T4 ON T4.[StateID] = T1.[StateID]) INNER JOIN [xPostcodes] T5 ON T5.[PostcodeID] = T1.[PostcodeID]) INNER JOIN [xCountries] T6 ON T6.[CountryID] = T1.[CountryID])" & whereString & "  "
        cmxAddressesSelect1 = connDefault.GetCommand(scmdbuf, False)

        ' The parameter is added only to a command that has none yet, so a command that already
        ' carries it does not get a second one.
        If cmxAddressesSelect1.IDbCommand.Parameters.Count = 0 Then
            cmxAddressesSelect1.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@intCompanyID", System.Data.DbType.Int32))
        End If

        cmxAddressesSelect1.SetParameter(0, intCompanyID)
        cmxAddressesSelect1.ErrorMask = cmxAddressesSelect1.ErrorMask Or Deklarit.Data.ErrorMask.NoDataFound
        xAddressesSelect1 = cmxAddressesSelect1.FetchData()

        ' COUNT(*) without GROUP BY returns one row. A null in it is reported as 0.
        If xAddressesSelect1.IsDBNull(0) Then
            m_RecordCount = 0
        Else
            m_RecordCount = xAddressesSelect1.GetInt32(0)
        End If

        ' Closed here, before the paging path of executePrivate opens its row reader.
        xAddressesSelect1.Close()

        Return m_RecordCount

    End Function

    ''' <summary>
    ''' A DataSet that is not a vwAddressDataSet is filled through a temporary typed set and then
    ''' merged in.
    ''' </summary>
    Public Overridable Function Fill(ByVal dataSet As DataSet) As Integer Implements System.Data.IDataAdapter.Fill, IvwAddressDataAdapter.Fill
        ' TryCast gives Nothing for any set that is not a vwAddressDataSet, and that selects the
        ' merge path.
        Me.vwAddressSet = TryCast(dataSet, vwAddressDataSet)
        If Not vwAddressSet Is Nothing Then
            ' Goes through the overload without criteria, so an earlier call with an intCompanyID
            ' is required.
            Return Fill(vwAddressSet)
        Else
            vwAddressSet = New vwAddressDataSet
            Fill(vwAddressSet)
            ' Rows are copied into the caller's set by Merge. The return value is 0.
            dataSet.Merge(vwAddressSet)
            Return 0
        End If

    End Function

    ''' <summary>
    ''' Same two paths as Fill(DataSet), with startRow and maxRows passed through.
    ''' </summary>
    Public Overridable Function FillPage(ByVal dataSet As DataSet, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer Implements IvwAddressDataAdapter.FillPage
        Me.vwAddressSet = TryCast(dataSet, vwAddressDataSet)
        If Not vwAddressSet Is Nothing Then
            Return FillPage(vwAddressSet, startRow, maxRows)
        Else
            vwAddressSet = New vwAddressDataSet
            FillPage(vwAddressSet, startRow, maxRows)
            dataSet.Merge(vwAddressSet)
            Return 0
        End If

    End Function

    ''' <summary>
    ''' Reads the criteria of the last call that had them; with none before, it throws
    ''' ArgumentException.
    ''' </summary>
    Public Overridable Function Fill(ByVal dataSet As vwAddressDataSet) As Integer Implements IvwAddressDataAdapter.Fill
        ' The stored value goes through ToString and Int32.Parse. A value put into the public
        ' parameter from outside must therefore be the text of an Int32, or a FormatException
        ' follows.
        If (Not Me.fillDataParameters Is Nothing) Then
            Fill(dataSet, Int32.Parse(Me.fillDataParameters(0).Value.ToString))
        Else
            Throw New ArgumentException
        End If
        Return 0
    End Function

    ''' <summary>
    ''' Reuses the stored id in the same way and passes the paging arguments on unchanged.
    ''' </summary>
    Public Overridable Function FillPage(ByVal dataSet As vwAddressDataSet, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer Implements IvwAddressDataAdapter.FillPage
        If (Not Me.fillDataParameters Is Nothing) Then
            FillPage(dataSet, Int32.Parse(Me.fillDataParameters(0).Value.ToString), startRow, maxRows)
        Else
            Throw New ArgumentException
        End If
        Return 0
    End Function

    ''' <summary>
    ''' Expects Fill or FillPage to have set connDefault, vwAddressSet and the criteria first. A
    ''' negative maxRows reads every row, startRow 0 takes the first maxRows rows, and any other
    ''' startRow skips the keys of the first startRow rows.
    ''' </summary>
    Public Sub executePrivate(ByVal startRow As Integer, ByVal maxRows As Integer)

        ' The text from Filter is put straight between WHERE and the conditions.
        m_WhereString = " WHERE " & filterString & "  (TM1.[CompanyID] = @intCompanyID)"

        ' Unpaged query, whose text is the full select, then the WHERE clause, then the order.
        ' With no Filter, the WHERE clause reads " WHERE   (TM1.[CompanyID] = @intCompanyID)".
        If maxRows < 0 Then scmdbuf = "SELECT TM1.[AddressID], TM1.[AddressTypeID], T2.[AddressTypeName], TM1.[AddressLine1], TM1.[AddressLine2], T3.[SuburbName], T4.[StateName], T5.[PostcodeNumber], T6.[CountryName] FROM ((((([xAddresses] TM1 INNER JOIN [xAddressTypes] T2 ON T2.[AddressTypeID] = TM1.[AddressTypeID]) INNER JOIN [xSuburbs] T3 ON T3.[SuburbID] = TM1.[SuburbID]) INNER JOIN [xStates] T4 ON T4.[StateID] = TM1.[StateID]) INNER JOIN [xPostcodes] T5 ON T5.[PostcodeID] = TM1.[PostcodeID]) INNER JOIN [xCountries] T6 ON T6.[CountryID] = TM1.[CountryID])" & _
                m_WhereString & "" & _
                 orderString & " "
        ' maxRows 0 takes this path and gives TOP 0, so no rows are read.
        If maxRows >= 0 Then
            If startRow = 0 Then
                ' First page. For maxRows 10, this is "SELECT TOP 10" over the filtered, ordered
                ' query.
                scmdbuf = "SELECT TOP " & maxRows.ToString & "  TM1.[AddressID], TM1.[AddressTypeID], T2.[AddressTypeName], TM1.[AddressLine1], TM1.[AddressLine2], T3.[SuburbName], T4.[StateName], T5.[PostcodeNumber], T6.[CountryName] FROM ((((([xAddresses] TM1 INNER JOIN [xAddressTypes] T2 ON T2.[AddressTypeID] = TM1.[AddressTypeID]) INNER JOIN [xSuburbs] T3 ON T3.[SuburbID] = TM1.[SuburbID]) INNER JOIN [xStates] T4 ON T4.[StateID] = TM1.[StateID]) INNER JOIN [xPostcodes] T5 ON T5.[PostcodeID] = TM1.[PostcodeID]) INNER JOIN [xCountries] T6 ON T6.[CountryID] = TM1.[CountryID])" & _
                      m_WhereString & "" & _
                      orderString & ""
            Else
                ' m_WhereString was just given " WHERE " and a condition, so it never trims to
                ' empty here and sWhereSep becomes " AND ".
                If (m_WhereString.TrimEnd(" "c) = "".TrimEnd(" "c)) Then
                    sWhereSep = " WHERE "
                Else
                    sWhereSep = " AND "
                End If
                Dim lCntAux2 As Integer
                ' Runs a second query on the same company id and replaces connDefault and scmdbuf
                ' before the page query is built.
                lCntAux2 = GetInternalRecordCount(AV8intComp)
                ' Number of rows left for this page; with none, the dataset is left unchanged.
                m_TopRowCount = CType(IIf((lCntAux2 >= (startRow + maxRows)), maxRows, IIf((lCntAux2 >= startRow), lCntAux2 - startRow, 0)), Integer)
                ' Example: count 25, startRow 20, maxRows 10 gives 5, because 25 is below 30 but
                ' not below 20. startRow 30 gives 0 and returns early without a row reader. The
                ' caller's Finally still runs Cleanup.
                If m_TopRowCount = 0 Then Exit Sub
                ' Keeps the rows whose AddressID is among the first maxRows ids left after the
                ' first startRow ids are removed. The same WHERE clause and orderString apply at
                ' each level. For startRow 20 and maxRows 10, ids 1 to 20 in that order are
                ' dropped and the next 10 are returned.
                scmdbuf = "SELECT TM1.[AddressID], TM1.[AddressTypeID], T2.[AddressTypeName], TM1.[AddressLine1], TM1.[AddressLine2], T3.[SuburbName], T4.[StateName], T5.[PostcodeNumber], T6.[CountryName] FROM ((((([xAddresses] TM1 INNER JOIN [xAddressTypes] T2 ON T2.[AddressTypeID] = TM1.[AddressTypeID]) INNER JOIN [xSuburbs] T3 ON T3.[SuburbID] = TM1.[SuburbID]) INNER JOIN [xStates] T4 ON T4.[StateID] = TM1.[StateID]) INNER JOIN [xPostcodes] T5 ON T5.[PostcodeID] = TM1.[PostcodeID]) INNER JOIN [xCountries] T6 ON T6.[CountryID] = TM1.[CountryID])" & _
                " WHERE TM1.[AddressID] IN ( SELECT TOP " & maxRows.ToString & " TM1.[AddressID]  FROM ((((([xAddresses] TM1 INNER JOIN [xAddressTypes] T2 ON T2.[AddressTypeID] = TM1.[AddressTypeID]) INNER JOIN [xSuburbs] T3 ON T3.[SuburbID] = TM1.[SuburbID]) INNER JOIN [xStates] T4 ON T4.[StateID] = TM1.[StateID]) INNER JOIN [xPostcodes] T5 ON T5.[PostcodeID] = TM1.[PostcodeID]) INNER JOIN [xCountries] T6 ON T6.[CountryID] = TM1.[CountryID])" & _
                      m_WhereString & "" & _
                     sWhereSep & "TM1.[AddressID] NOT IN ( SELECT TOP " & startRow.ToString & " TM1.[AddressID]  FROM ((((([xAddresses] TM1 INNER JOIN [xAddressTypes] T2 ON T2.[AddressTypeID] = TM1.[AddressTypeID]) INNER JOIN [xSuburbs] T3 ON T3.[SuburbID] = TM1.[SuburbID]) INNER JOIN [xStates] T4 ON T4.[StateID] = TM1.[StateID]) INNER JOIN [xPostcodes] T5 ON T5.[PostcodeID] = TM1.[PostcodeID]) INNER JOIN [xCountries] T6 ON T6.[CountryID] = TM1.[CountryID])" & _
                      m_WhereString & "" & _
                       orderString & ")" & _
                      orderString & ")" & _
                      orderString & ""
            End If
        End If

        ' Row query command, built from whichever of the three texts was chosen above.
        cmxAddressesSelect2 = connDefault.GetCommand(scmdbuf, False)

        If cmxAddressesSelect2.IDbCommand.Parameters.Count = 0 Then
            cmxAddressesSelect2.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@intCompanyID", System.Data.DbType.Int32))
        End If

        ' Bound from AV8intComp, the same id that the paging count used.
        cmxAddressesSelect2.SetParameter(0, AV8intComp)
        cmxAddressesSelect2.ErrorMask = cmxAddressesSelect2.ErrorMask Or Deklarit.Data.ErrorMask.NoDataFound
        xAddressesSelect2 = cmxAddressesSelect2.FetchData()

        Dim rowCount As Integer = 0

        ' With maxRows -1 the counter never equals it, so every row is read.
        While cmxAddressesSelect2.HasMoreRows AndAlso (rowCount <> maxRows)

            ' Ordinals 0 to 8 follow the select column order, which matches both the Attribute
            ' enum and attributeNames. A change to the select list must keep all three in step.
            m_AddressID = dsDefault.Db.GetInt64(xAddressesSelect2, 0, m__AddressIDIsNull)
            m_AddressTypeID = dsDefault.Db.GetInt64(xAddressesSelect2, 1, m__AddressTypeIDIsNull)
            m_AddressTypeName = dsDefault.Db.GetString(xAddressesSelect2, 2, m__AddressTypeNameIsNull)
            m_AddressLine1 = dsDefault.Db.GetString(xAddressesSelect2, 3, m__AddressLine1IsNull)
            m_AddressLine2 = dsDefault.Db.GetString(xAddressesSelect2, 4, m__AddressLine2IsNull)
            m_SuburbName = dsDefault.Db.GetString(xAddressesSelect2, 5, m__SuburbNameIsNull)
            m_StateName = dsDefault.Db.GetString(xAddressesSelect2, 6, m__StateNameIsNull)
            m_PostcodeNumber = dsDefault.Db.GetString(xAddressesSelect2, 7, m__PostcodeNumberIsNull)
            m_CountryName = dsDefault.Db.GetString(xAddressesSelect2, 8, m__CountryNameIsNull)

            ' The row is created from the set's table but is not attached until AddRowXaddresses.
            rowxAddresses = vwAddressSet.xAddresses.NewxAddressesRow

            ' A database null is stored as DBNull instead of the default value read into the m_ fields.
            rowxAddresses("AddressID") = IIf(m__AddressIDIsNull, Convert.DBNull, m_AddressID)
            rowxAddresses("AddressTypeID") = IIf(m__AddressTypeIDIsNull, Convert.DBNull, m_AddressTypeID)
            rowxAddresses("AddressTypeName") = IIf(m__AddressTypeNameIsNull, Convert.DBNull, m_AddressTypeName)
            rowxAddresses("AddressLine1") = IIf(m__AddressLine1IsNull, Convert.DBNull, m_AddressLine1)
            rowxAddresses("AddressLine2") = IIf(m__AddressLine2IsNull, Convert.DBNull, m_AddressLine2)
            rowxAddresses("SuburbName") = IIf(m__SuburbNameIsNull, Convert.DBNull, m_SuburbName)
            rowxAddresses("StateName") = IIf(m__StateNameIsNull, Convert.DBNull, m_StateName)
            rowxAddresses("PostcodeNumber") = IIf(m__PostcodeNumberIsNull, Convert.DBNull, m_PostcodeNumber)
            rowxAddresses("CountryName") = IIf(m__CountryNameIsNull, Convert.DBNull, m_CountryName)

            AddRowXaddresses()
            rowCount += 1
            ' Moves the reader forward. A False result after the last row ends the loop.
            cmxAddressesSelect2.HasMoreRows = xAddressesSelect2.Read()
        End While


        ' Closed after the loop, including when maxRows stopped it early.
        xAddressesSelect2.Close()

        ' Disposes the data store on success. The Finally blocks of Fill and FillPage call Cleanup
        ' again.
        Cleanup()

    End Sub


    ''' <summary>
    ''' Disposes only the data store. Readers are closed by executePrivate and
    ''' GetInternalRecordCount themselves.
    ''' </summary>
    Protected Sub Cleanup()

        dsDefault.Dispose()

    End Sub

    ' add row to the table xAddresses
    Private Sub AddRowXaddresses()

        ' Rows already in the table are not cleared here, so each fill adds to what the set holds.
        vwAddressSet.xAddresses.AddxAddressesRow(rowxAddresses)
        ' Marks the row as Unchanged, so the loaded rows are not reported as new in the dataset's
        ' changes.
        rowxAddresses.AcceptChanges()

    End Sub

    ''' <summary>
    ''' The value is put into the WHERE clause of every later Fill and FillPage, before the
    ''' conditions of this provider.
    ''' </summary>
    Public Property [Filter]() As String Implements IvwAddressDataAdapter.Filter
        Get
            ' Returns the raw text as given, not the form stored in filterString.
            [Filter] = Me.filterCondition
        End Get
        Set(ByVal Value As String)
            Me.filterCondition = Value
            Me.filterString = Deklarit.Data.QueryHelper.AddFilterString(Me.filterCondition)
        End Set
    End Property

    ''' <summary>
    ''' No entries are added, so there is no default sort unless the caller fills Order.
    ''' </summary>
    Private Sub Init_order_Xaddresses()

        Order = New ArrayList

    End Sub

    ''' <summary>
    ''' Converts the enum value to an index into attributeNames, so the enum and the array must keep
    ''' the same order.
    ''' </summary>
    Public Shared Function GetAttributeName(ByVal attribute As Attribute) As String
        ' The enum value is used as the array index. A value outside the nine members throws
        ' IndexOutOfRangeException.
        Return attributeNames(CInt(attribute))
    End Function

#End Region

    ''' <summary>
    ''' The member order matches attributeNames and the select column ordinals 0 to 8.
    ''' </summary>
    Public Enum Attribute
        AddressID

        AddressTypeID

        AddressTypeName

        AddressLine1

        AddressLine2

        SuburbName

        StateName

        PostcodeNumber

        CountryName

    End Enum

    ''' <summary>
    ''' One sort column. Its SQL name is looked up once, at construction.
    ''' </summary>
    Public Class OrderAttribute
        Public OrderAttributeName As Attribute
        Public OrderAttributeAscending As Boolean
        Public OrderAttributeString As String

        Public Sub New(ByVal orderAttributeName As Attribute, ByVal orderAttributeAscending As Boolean)
            Me.OrderAttributeName = orderAttributeName
            Me.OrderAttributeAscending = orderAttributeAscending
            ' Example: New OrderAttribute(Attribute.SuburbName, False) stores "T3.[SuburbName]",
            ' which GetOrderString marks DESC when it builds the ascending string.
            Me.OrderAttributeString = vwAddressDataAdapter.attributeNames(Me.OrderAttributeName)
        End Sub

        Public Sub New(ByVal orderAttributeName As Attribute)
            Me.OrderAttributeName = orderAttributeName
            ' The one-argument form defaults to ascending.
            Me.OrderAttributeAscending = True
            Me.OrderAttributeString = vwAddressDataAdapter.attributeNames(Me.OrderAttributeName)
        End Sub

    End Class

    ''' <summary>
    ''' Clears the state left by earlier calls so that one Fill does not see values from another.
    ''' </summary>
    Private Sub Initialize()
        ' Both resource managers are built again on every Fill and FillPage.
        resourceManager = Deklarit.Utils.ResourceManager.Instance
        resourceManagerTables = New System.Resources.ResourceManager("Tables", System.Reflection.Assembly.GetExecutingAssembly)

        ' Program values are cleared first. Fill and FillPage then write the criteria back.
        AV8intComp = 0
        scmdbuf = ""
        m_WhereString = ""

        m_RecordCount = 0
        sWhereSep = ""

        m_TopRowCount = 0

        ' Each IsNull flag and value field is reset, so a failed read cannot leave data from an
        ' earlier fill.
        m__AddressIDIsNull = False
        m_AddressID = 0
        m__AddressTypeIDIsNull = False
        m_AddressTypeID = 0
        m__AddressTypeNameIsNull = False
        m_AddressTypeName = ""
        m__AddressLine1IsNull = False
        m_AddressLine1 = ""
        m__AddressLine2IsNull = False
        m_AddressLine2 = ""
        m__SuburbNameIsNull = False
        m_SuburbName = ""
        m__StateNameIsNull = False
        m_StateName = ""
        m__PostcodeNumberIsNull = False
        m_PostcodeNumber = ""
        m__CountryNameIsNull = False
        m_CountryName = ""

        ' When no transaction was set, the transaction stored in the thread's named data slot is
        ' used. If the slot holds nothing, the query runs without one.
        If Transaction Is Nothing Then
            ' GetData returns Object. CType throws InvalidCastException if the slot holds
            ' something that is not an IDbTransaction. The result is stored through the
            ' Transaction setter, so it persists for later calls.
            Transaction = CType(System.Threading.Thread.GetData(System.Threading.Thread.GetNamedDataSlot(DeklaritTransaction.TransactionSlotName)), System.Data.IDbTransaction)
        End If

    End Sub

End Class
