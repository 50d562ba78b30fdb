' Reads rows of the xConfigurations table whose key, value and PC columns each contain a given
' text, and either counts them or loads them into a vwConfigurationsDataSet. A fill first stores
' the three texts as fill parameters and in the AV fields. It then rebuilds the ORDER BY text from
' Order, and executePrivate builds the SELECT, binds the padded texts and copies each row into the
' typed set. The connection, command, reader and per-row values live in instance fields that these
' methods share and overwrite on every call. Overloads that take no criteria reuse the criteria
' stored by the last call that had them.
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
''' Read-only adapter that counts configuration rows filtered by key, value and PC, or loads them
''' into a vwConfigurationsDataSet.
''' </summary>
Public Class vwConfigurationsDataAdapter

    Implements System.Data.IDataAdapter
    Implements IvwConfigurationsDataAdapter

    ''' <summary>
    ''' The default order is set here and both order strings are built once. Every fill rebuilds
    ''' them, so later changes to Order still take effect.
    ''' </summary>
    Public Sub New()
        dsDefault = New DataStore(New Deklarit.Data.SqlServer2005Handler, "System.Data.SqlClient", ZenlaRix.Configuration.ConnectionString, DeklaritTransaction.TransactionSlotName)
        Init_order_Xconfigurations()
        orderString = GetOrderString(Order, True)
        reverseOrderString = GetOrderString(Order, False)
    End Sub

#Region " Transaction Property "
    ''' <summary>
    ''' Set by the caller, or filled in by Initialize from the thread's transaction slot while it is
    ''' still Nothing. Once set, the value is kept for every later call.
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
    ''' The list must not be Nothing and must hold only OrderAttribute items, because GetOrderString
    ''' reads its Count and casts each item.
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
        ' Example: the default list, one ascending ConfigurationKey entry, gives " ORDER BY
        ' TM1.[ConfigurationKey]" for True, and the same text with " DESC" added for False.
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
            ' Every entry after the first is joined with a comma, so the ORDER BY keyword appears
            ' only once.
            LinkOrder = ", "
        Next
        Return _orderString
    End Function
    ''' <summary>
    ''' Rebuilt from Order by every Fill and FillPage. orderString is the text appended to the
    ''' SELECT or placed inside the ROW_NUMBER window.
    ''' </summary>
    Private orderString, reverseOrderString As String
    ' Key values
    ' Non key values
    Dim AV8strKey, AV9strValu, AV10strPC As String
    ''' <summary>
    ''' The lV fields hold the criteria after right-trimming and '%' padding, in the form bound to
    ''' the query parameters. The AV fields above hold the criteria as the caller passed them, and
    ''' executePrivate pads from those.
    ''' </summary>
    Dim lV8strKey, lV9strValu, lV10strPC As String

    ''' <summary>
    ''' Pairs a column with a sort direction. OrderAttributeString is looked up from attributeNames
    ''' by the enum value, so it is the TM1-aliased column text used in ORDER BY.
    ''' </summary>
    Public Class OrderAttribute
        Public Sub New(ByVal orderAttributeName As Attribute, ByVal orderAttributeAscending As Boolean)
            Me.OrderAttributeName = orderAttributeName
            Me.OrderAttributeAscending = orderAttributeAscending
            OrderAttributeString = attributeNames(Me.OrderAttributeName)
        End Sub
        ''' <summary>
        ''' The one-argument form sorts ascending.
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
    ''' The criteria are stored as fill parameters first, so a later Fill(dataSet) without criteria
    ''' reuses them. Cleanup runs even when the query throws.
    ''' </summary>
    Public Overridable Function GetRecordCount(ByVal strKey As String, ByVal strValue As String, ByVal strPC As String) As Integer Implements IvwConfigurationsDataAdapter.GetRecordCount
        Try
            SetFillParameters(strKey, strValue, strPC)
            GetRecordCount = GetInternalRecordCount(strKey, strValue, strPC)
        Finally
            Cleanup()
        End Try
    End Function

    ''' <summary>
    ''' Does not call Initialize, so the connection uses whatever Transaction holds at that point.
    ''' </summary>
    Private Function GetInternalRecordCount(ByVal strKey As String, ByVal strValue As String, ByVal strPC As String) As Integer
        ' Create Command
        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)
        ' Same fixed conditions as executePrivate, but with no Filter and no ORDER BY.
        Dim filterStringCond As String = " WHERE ([ConfigurationKey] like '%' + @strKey + '%') AND ([ConfigurationValue] like '%' + @strValue + '%') AND ([ConfigurationPC] like '%' + @strPC + '%')"
        ' The count names the table without the TM1 alias and leaves out Filter, so it can exceed
        ' the number of rows a filtered Fill loads.
        scmdbuf = "SELECT COUNT(*) FROM [xConfigurations]" + filterStringCond + "  "
        cmxConfigurationsSelect1 = connDefault.GetCommand(scmdbuf, False)
        ' The three parameters are added only when the command has none, so they are never added
        ' twice to the same command. Their order must match the SetParameter indexes below.
        If cmxConfigurationsSelect1.IDbCommand.Parameters.Count = 0 Then
            cmxConfigurationsSelect1.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@strKey", DbType.String, 50))
            cmxConfigurationsSelect1.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@strValue", DbType.String, 50))
            cmxConfigurationsSelect1.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@strPC", DbType.String, 50))
        End If
        ' Each text is right-trimmed, then '%' is added up to 50 characters, e.g. "Lee" plus 47
        ' '%'. Inside LIKE '%' + @p + '%' the padding does not narrow the match, and an empty
        ' text matches every non-null value.
        lV8strKey = StringUtil.PadRight(StringUtil.RTrim(strKey), 50, "%")
        lV9strValu = StringUtil.PadRight(StringUtil.RTrim(strValue), 50, "%")
        lV10strPC = StringUtil.PadRight(StringUtil.RTrim(strPC), 50, "%")
        cmxConfigurationsSelect1.SetParameter(0, lV8strKey)
        cmxConfigurationsSelect1.SetParameter(1, lV9strValu)
        cmxConfigurationsSelect1.SetParameter(2, lV10strPC)
        ' SingleRow is OR-ed into the command's existing mask rather than replacing it.
        cmxConfigurationsSelect1.ErrorMask = cmxConfigurationsSelect1.ErrorMask Or Deklarit.Data.ErrorMask.SingleRow
        xConfigurationsSelect1 = cmxConfigurationsSelect1.FetchData()
        ' A null first column gives 0; otherwise the count is read as a 32-bit integer.
        If xConfigurationsSelect1.IsDBNull(0) Then
            m_RecordCount = 0
        Else
            m_RecordCount = xConfigurationsSelect1.GetInt32(0)
        End If
        xConfigurationsSelect1.Close()
        Return m_RecordCount
    End Function

    ''' <summary>
    ''' A DataSet of another type is filled through a new vwConfigurationsDataSet
    ''' that is then merged into it. The return value is 0, not a row count.
    ''' </summary>
    Public Overridable Function Fill(ByVal dataSet As System.Data.DataSet) As Integer Implements System.Data.IDataAdapter.Fill, IvwConfigurationsDataAdapter.Fill
        ' The typed path relies on criteria stored by an earlier call. Without them, the typed
        ' Fill throws ArgumentException.
        Me.vwConfigurationsSet = TryCast(dataSet, vwConfigurationsDataSet)
        If Not vwConfigurationsSet Is Nothing Then
            Return Fill(vwConfigurationsSet)
        Else
            ' From here Me.vwConfigurationsSet points at this temporary set, not at the caller's
            ' DataSet.
            Me.vwConfigurationsSet = New vwConfigurationsDataSet()
            Fill(vwConfigurationsSet)
            dataSet.Merge(vwConfigurationsSet)
            Return 0
        End If
    End Function


#Region " FillPage() "
    Public Overridable Function FillPage(ByVal dataSet As System.Data.DataSet, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer Implements IvwConfigurationsDataAdapter.FillPage
        ' Same dispatch as Fill(DataSet), with the page bounds passed on unchanged.
        Me.vwConfigurationsSet = TryCast(dataSet, vwConfigurationsDataSet)
        If Not vwConfigurationsSet Is Nothing Then
            Return FillPage(vwConfigurationsSet, startRow, maxRows)
        Else
            Me.vwConfigurationsSet = New vwConfigurationsDataSet()
            FillPage(vwConfigurationsSet, startRow, maxRows)
            dataSet.Merge(vwConfigurationsSet)
            Return 0
        End If
    End Function
#End Region

    ''' <summary>
    ''' Uses the values held in fillDataParameters, so an earlier call must have stored them. If
    ''' none are stored, this throws ArgumentException.
    ''' </summary>
    Public Overridable Function Fill(ByVal dataSet As vwConfigurationsDataSet) As Integer Implements IvwConfigurationsDataAdapter.Fill
        ' Each stored value is turned back into a string with ToString and passed on as criteria.
        If Not fillDataParameters Is Nothing Then
            Fill(dataSet, fillDataParameters(0).Value.ToString(), fillDataParameters(1).Value.ToString(), fillDataParameters(2).Value.ToString())
        Else
            Throw New ArgumentException()
        End If
        Return 0
    End Function

    ''' <summary>
    ''' Same as the Fill without criteria, but for one page. The bounds go to executePrivate
    ''' unchanged.
    ''' </summary>
    Public Overridable Function FillPage(ByVal dataSet As vwConfigurationsDataSet, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer Implements IvwConfigurationsDataAdapter.FillPage
        If Not fillDataParameters Is Nothing Then
            FillPage(dataSet, fillDataParameters(0).Value.ToString(), fillDataParameters(1).Value.ToString(), fillDataParameters(2).Value.ToString(), startRow, maxRows)
        Else
            Throw New ArgumentException()
        End If
        Return 0
    End Function


#Region " Fill() "

    ''' <summary>
    ''' Rows are appended to dataSet's xConfigurations table, and rows already there are not removed
    ''' here. The return value is 0 whatever was loaded.
    ''' </summary>
    Public Overridable Function Fill(ByVal dataSet As vwConfigurationsDataSet, ByVal strKey As String, ByVal strValue As String, ByVal strPC As String) As Integer Implements IvwConfigurationsDataAdapter.Fill
        ' Initialize runs first because it clears the AV fields and may take the thread's
        ' transaction, which the connection below then uses.
        Initialize()
        ' Create Command
        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)
        Me.vwConfigurationsSet = dataSet
        SetFillParameters(strKey, strValue, strPC)
        AV8strKey = strKey
        AV9strValu = strValue
        AV10strPC = strPC
        ' Rebuilt here so that any change made to Order since construction applies to this fill.
        orderString = GetOrderString(Order, True)
        reverseOrderString = GetOrderString(Order, False)
        Try
            ' startRow 0 with maxRows -1 selects every matching row, with no TOP and no
            ' ROW_NUMBER.
            executePrivate(0, -1)
        Finally
            ' executePrivate also calls Cleanup when it ends normally. This Finally makes Cleanup
            ' run when the query or the row loop throws.
            Cleanup()
        End Try
        Return 0
    End Function

    ''' <summary>
    ''' Like the Fill with criteria, but reads only the page given by startRow and maxRows. A
    ''' negative maxRows reads all rows.
    ''' </summary>
    Public Overridable Function FillPage(ByVal dataSet As vwConfigurationsDataSet, ByVal strKey As String, ByVal strValue As String, ByVal strPC As String, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer Implements IvwConfigurationsDataAdapter.FillPage
        Initialize()
        ' Create Command
        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)
        Me.vwConfigurationsSet = dataSet
        SetFillParameters(strKey, strValue, strPC)
        AV8strKey = strKey
        AV9strValu = strValue
        AV10strPC = strPC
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
    ''' Expects Fill or FillPage to have set connDefault, vwConfigurationsSet and the AV fields
    ''' first.
    ''' </summary>
    Public Sub executePrivate(ByVal startRow As Integer, ByVal maxRows As Integer)
        ' When Filter is set, its text sits between WHERE and the fixed conditions. If Filter was
        ' never set, filterString is Nothing, and VB concatenation treats it as an empty string.
        m_WhereString = " WHERE " + filterString + "  (TM1.[ConfigurationKey] like '%' + @strKey + '%') AND (TM1.[ConfigurationValue] like '%' + @strValue + '%') AND (TM1.[ConfigurationPC] like '%' + @strPC + '%')"
        ' Create Command

        ' Paging implementation
        If maxRows >= 0 Then
            ' A maxRows of 0 or more pages the result. startRow 0 uses TOP: for example, maxRows
            ' 10 gives SELECT TOP 10 with the same WHERE and ORDER BY.
            If startRow = 0 Then
                scmdbuf = "SELECT TOP " & maxRows.ToString() & "  TM1.[ConfigurationKey], TM1.[ConfigurationValue], TM1.[ConfigurationPC]  FROM [xConfigurations] TM1" & m_WhereString + "" & orderString & ""
            Else
                If String.Compare(m_WhereString.TrimEnd(" "c), "".TrimEnd(" "c), False, CultureInfo.CurrentCulture) = 0 Then
                    sWhereSep = " WHERE "
                Else
                    sWhereSep = " AND "
                End If
                ' Other start rows number the matching rows with ROW_NUMBER over orderString and
                ' keep a range: startRow 20 with maxRows 10 keeps numbers 21 to 30. The outer
                ' SELECT * also returns DK_PAGENUM as a fourth column, which the loop never reads.
                scmdbuf = " SELECT * FROM ( SELECT  TM1.[ConfigurationKey], TM1.[ConfigurationValue], TM1.[ConfigurationPC], ROW_NUMBER() OVER  ( " + orderString + " ) AS DK_PAGENUM   FROM [xConfigurations] TM1 " + m_WhereString + " ) AS DK_PAGE WHERE DK_PAGENUM BETWEEN " & (startRow + 1).ToString() & " AND " & (startRow + maxRows).ToString() & " "
            End If
        Else
            ' this was the standard code before paging was implemented
            scmdbuf = "SELECT TM1.[ConfigurationKey], TM1.[ConfigurationValue], TM1.[ConfigurationPC] FROM [xConfigurations] TM1" + m_WhereString + "" + orderString + " "
        End If
        ' end of paging
        cmxConfigurationsSelect2 = connDefault.GetCommand(scmdbuf, False)
        ' Parameters are added only when the command has none. One parameter per name serves each
        ' place that name appears in the SQL.
        If cmxConfigurationsSelect2.IDbCommand.Parameters.Count = 0 Then
            cmxConfigurationsSelect2.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@strKey", DbType.String, 50))
            cmxConfigurationsSelect2.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@strValue", DbType.String, 50))
            cmxConfigurationsSelect2.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@strPC", DbType.String, 50))
        End If
        ' Padded the same way as in GetInternalRecordCount, so a count and a fill with the same
        ' criteria match the same rows, apart from Filter.
        lV8strKey = StringUtil.PadRight(StringUtil.RTrim(AV8strKey), 50, "%")
        lV9strValu = StringUtil.PadRight(StringUtil.RTrim(AV9strValu), 50, "%")
        lV10strPC = StringUtil.PadRight(StringUtil.RTrim(AV10strPC), 50, "%")
        cmxConfigurationsSelect2.SetParameter(0, lV8strKey)
        cmxConfigurationsSelect2.SetParameter(1, lV9strValu)
        cmxConfigurationsSelect2.SetParameter(2, lV10strPC)
        cmxConfigurationsSelect2.ErrorMask = cmxConfigurationsSelect2.ErrorMask Or Deklarit.Data.ErrorMask.SingleRow
        xConfigurationsSelect2 = cmxConfigurationsSelect2.FetchData()
        Dim RowCount As Integer = 0
        ' Columns are read before Read is called, so the reader is already on the first row after
        ' FetchData. With maxRows -1, RowCount never equals maxRows and the loop runs until the
        ' rows run out; with maxRows 10 it stops after 10 rows.
        While (cmxConfigurationsSelect2.HasMoreRows AndAlso RowCount <> maxRows)
            ' Each GetString sets its null flag through the last argument. Below, that flag
            ' decides whether the row gets DBNull or the text.
            m_ConfigurationKey = dsDefault.Db.GetString(xConfigurationsSelect2, 0, m__ConfigurationKeyIsNull)
            m_ConfigurationValue = dsDefault.Db.GetString(xConfigurationsSelect2, 1, m__ConfigurationValueIsNull)
            m_ConfigurationPC = dsDefault.Db.GetString(xConfigurationsSelect2, 2, m__ConfigurationPCIsNull)
            rowxConfigurations = vwConfigurationsSet.xConfigurations.NewxConfigurationsRow()
            ' IIf evaluates both branches. That is harmless here because both are plain values.
            rowxConfigurations.Item("ConfigurationKey") = IIf(m__ConfigurationKeyIsNull, System.Convert.DBNull, m_ConfigurationKey)
            rowxConfigurations.Item("ConfigurationValue") = IIf(m__ConfigurationValueIsNull, System.Convert.DBNull, m_ConfigurationValue)
            rowxConfigurations.Item("ConfigurationPC") = IIf(m__ConfigurationPCIsNull, System.Convert.DBNull, m_ConfigurationPC)
            AddRowXconfigurations()
            RowCount += 1
            cmxConfigurationsSelect2.HasMoreRows = xConfigurationsSelect2.Read()
        End While
        xConfigurationsSelect2.Close()
        ' The data store is disposed here, and again by the caller's Finally.
        Cleanup()
    End Sub

    Protected Sub Cleanup()
        dsDefault.Dispose()
    End Sub

    ''' <summary>
    ''' AcceptChanges marks the new row Unchanged, so loaded rows do not show up as added in the
    ''' dataset's changes.
    ''' </summary>
    Private Sub AddRowXconfigurations()
        vwConfigurationsSet.xConfigurations.AddxConfigurationsRow(rowxConfigurations)
        rowxConfigurations.AcceptChanges()
    End Sub
#End Region

#Region " Filter Property "
    ''' <summary>
    ''' The getter returns the raw text. The setter also builds filterString through QueryHelper,
    ''' and that built text is what executePrivate inserts.
    ''' </summary>
    Public Property Filter() As String Implements IvwConfigurationsDataAdapter.Filter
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
    ''' Rows come ordered by ConfigurationKey unless the caller changes Order before a fill.
    ''' </summary>
    Private Sub Init_order_Xconfigurations()
        Me.Order = New ArrayList()
        Order.Add(New OrderAttribute(Attribute.ConfigurationKey, True))
    End Sub
#End Region

#Region " Attribute names "

    ''' <summary>
    ''' Indexed by the Attribute enum value, so the entries must stay in the enum's order. Each
    ''' entry is the TM1-aliased column as written in ORDER BY.
    ''' </summary>
    Private Shared attributeNames() As String = New String() {"TM1.[ConfigurationKey]", "TM1.[ConfigurationValue]", "TM1.[ConfigurationPC]"}

    Public Enum Attribute
        ''' <summary>
        '''   <para>xConfigurations.ConfigurationKey</para>
        ''' </summary>
        ConfigurationKey
        ''' <summary>
        '''   <para>xConfigurations.ConfigurationValue</para>
        ''' </summary>
        ConfigurationValue
        ''' <summary>
        '''   <para>xConfigurations.ConfigurationPC</para>
        ''' </summary>
        ConfigurationPC
    End Enum

    ''' <summary>
    ''' Returns the aliased column text; for example, ConfigurationPC gives TM1.[ConfigurationPC].
    ''' </summary>
    Public Shared Function GetAttributeName(ByVal attribute As Attribute) As String
        Return attributeNames(attribute)
    End Function
#End Region

    ''' <summary>
    ''' Resets the per-fill state and criteria so nothing carries over from an earlier call. Fill
    ''' and FillPage set the criteria again right after this.
    ''' </summary>
    Private Sub Initialize()
        resourceManager = Deklarit.Utils.ResourceManager.Instance
        resourceManagerTables = New System.Resources.ResourceManager("Tables", System.Reflection.Assembly.GetExecutingAssembly())
        ' Program variables
        AV8strKey = ""
        AV9strValu = ""
        AV10strPC = ""
        scmdbuf = ""
        m_WhereString = ""
        lV8strKey = ""
        lV9strValu = ""
        lV10strPC = ""
        ' Physical variables
        m_RecordCount = Nothing
        sWhereSep = ""
        m__ConfigurationKeyIsNull = False
        m_ConfigurationKey = ""
        m__ConfigurationValueIsNull = False
        m_ConfigurationValue = ""
        m__ConfigurationPCIsNull = False
        m_ConfigurationPC = ""
        ' Only an unset Transaction is replaced, using the value in the named thread slot. This is
        ' the same slot name the DataStore was given.
        If Transaction Is Nothing Then
            Transaction = CType(Thread.GetData(Thread.GetNamedDataSlot(DeklaritTransaction.TransactionSlotName)), IDbTransaction)
        End If
    End Sub
    ' Dataset
    Dim vwConfigurationsSet As vwConfigurationsDataSet
    ' Status variables
    Dim m_RecordCount As Integer
    ' Temp variables
    Dim m_ConfigurationKey As String
    Dim m_ConfigurationValue As String
    Dim m_ConfigurationPC As String
    Dim scmdbuf As String
    Dim m_WhereString As String
    Dim sWhereSep As String
    ' whether each field is null
    Dim m__ConfigurationKeyIsNull As Boolean
    Dim m__ConfigurationValueIsNull As Boolean
    Dim m__ConfigurationPCIsNull As Boolean
    ' Rowtypes
    Dim rowxConfigurations As vwConfigurationsDataSet.xConfigurationsRow
    ' Datastore attributes
    Dim dsDefault As DataStore
    Dim resourceManager As System.Resources.ResourceManager
    Dim resourceManagerTables As System.Resources.ResourceManager
    ' Connection objects
    Dim connDefault As ReadWriteConnection
    ' Command objects
    Dim cmxConfigurationsSelect1 As ReadWriteCommand
    Dim cmxConfigurationsSelect2 As ReadWriteCommand
    ' DataReader objects
    Dim xConfigurationsSelect1 As IDataReader
    Dim xConfigurationsSelect2 As IDataReader

#Region "IDataAdapter Implementation"

#Region " FillSchema() "
    ''' <summary>
    ''' Returns the tables the DataSet already holds, copied into a new array. schemaType is ignored
    ''' and no schema is added. An empty DataSet gives an empty array.
    ''' </summary>
    Public Overridable Function FillSchema(ByVal dataSet As System.Data.DataSet, ByVal schemaType As System.Data.SchemaType) As System.Data.DataTable() Implements System.Data.IDataAdapter.FillSchema
        Dim dataTables(dataSet.Tables.Count - 1) As DataTable
        dataSet.Tables.CopyTo(dataTables, 0)
        Return dataTables
    End Function
#End Region

#Region " GetFillParameters() "

    ''' <summary>
    ''' The parameter array is built once through the SqlClient factory, with names but no values.
    ''' Later calls return the same array, so values a caller sets on it feed the Fill overloads
    ''' without criteria.
    ''' </summary>
    Public Overridable Function GetFillParameters() As System.Data.IDataParameter() Implements System.Data.IDataAdapter.GetFillParameters
        If fillDataParameters Is Nothing Then

            Dim factory As DbProviderFactory = System.Data.Common.DbProviderFactories.GetFactory("System.Data.SqlClient")
            Dim fillDataParameterstrKey As DbParameter = factory.CreateParameter()
            fillDataParameterstrKey.ParameterName = "strKey"
            fillDataParameterstrKey.DbType = DbType.String

            Dim fillDataParameterstrValue As DbParameter = factory.CreateParameter()
            fillDataParameterstrValue.ParameterName = "strValue"
            fillDataParameterstrValue.DbType = DbType.String

            Dim fillDataParameterstrPC As DbParameter = factory.CreateParameter()
            fillDataParameterstrPC.ParameterName = "strPC"
            fillDataParameterstrPC.DbType = DbType.String

            fillDataParameters = New System.Data.Common.DbParameter() {fillDataParameterstrKey, fillDataParameterstrValue, fillDataParameterstrPC}
        End If
        Return fillDataParameters
    End Function

    ''' <summary>
    ''' Writes the criteria into the shared parameter array, creating the array first when it is
    ''' missing.
    ''' </summary>
    Private Sub SetFillParameters(ByVal strKey As String, ByVal strValue As String, ByVal strPC As String)
        If fillDataParameters Is Nothing Then
            GetFillParameters()
        End If
        fillDataParameters(0).Value = strKey
        fillDataParameters(1).Value = strValue
        fillDataParameters(2).Value = strPC
    End Sub

    Private fillDataParameters() As System.Data.Common.DbParameter

#End Region

#Region " Update() Implementation "

    ''' <summary>
    ''' Always throws, because the adapter only reads.
    ''' </summary>
    Public Overridable Function Update(ByVal dataSet As System.Data.DataSet) As Integer Implements System.Data.IDataAdapter.Update
        Throw New InvalidOperationException()
    End Function
#End Region

#Region " TableMappings property "
    ''' <summary>
    ''' Returns a new empty collection on every get, so mappings added to it are not kept.
    ''' </summary>
    Public ReadOnly Property TableMappings() As System.Data.ITableMappingCollection Implements System.Data.IDataAdapter.TableMappings
        Get
            Return New Data.Common.DataTableMappingCollection()
        End Get
    End Property
#End Region

#Region " MissingMappingAction property "
    ''' <summary>
    ''' Always Passthrough; the setter discards the value.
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
    ''' Always Ignore; the setter discards the value.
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
