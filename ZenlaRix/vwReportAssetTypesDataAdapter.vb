Imports Microsoft.VisualBasic
Imports System
Imports System.CodeDom.Compiler
Imports System.Data
Imports System.Data.Common
Imports System.Collections
Imports System.Threading
Imports Deklarit
Imports Deklarit.Data
Imports Deklarit.Utils

''' <summary>
''' Read-only adapter that fills vwReportAssetTypesDataSet.eaAssetType with active asset types
''' joined to their company. Only companies whose name contains the supplier text are included.
''' Update always throws, and added rows are already accepted.
''' </summary>
Public Class vwReportAssetTypesDataAdapter
    Implements IDataAdapter, IvwReportAssetTypesDataAdapter

    Private vwReportAssetTypesSet As vwReportAssetTypesDataSet

    Private daCurrentTransaction As System.Data.IDbTransaction
    Private filterCondition As String
    Private filterString As String
    Private filterStringCond As String
    Private orderString As String
    Private reverseOrderString As String
    Private orderArray As ArrayList
    Private fillDataParameters As DbParameter()

    Private roweaAssetType As vwReportAssetTypesDataSet.eaAssetTypeRow
    Dim m_RecordCount As Integer
    Dim m_TopRowCount As Integer
    Dim m_CompanyID As Int64

    Dim scmdbuf As String
    Dim m_WhereString As String

    Dim sWhereSep As String

    Dim m__AssetTypeNameIsNull As Boolean
    Dim m__AssetTypeDescriptionIsNull As Boolean
    Dim m__CompanyNameIsNull As Boolean
    Dim m__AssetTypeIsActiveIsNull As Boolean
    Dim m_AssetTypeIsActive As Boolean
    Dim m__CompanyIDIsNull As Boolean

    Dim AV8strSupp As String

    Dim lV8strSupp As String


    Dim m_AssetTypeName As String
    Dim m_AssetTypeDescription As String
    Dim m_CompanyName As String


    Private dsDefault As DataStore
    Private resourceManager As System.Resources.ResourceManager
    Private resourceManagerTables As System.Resources.ResourceManager

    Private connDefault As ReadWriteConnection

    Private cmeaAssetTypeSelect1 As ReadWriteCommand
    Private eaAssetTypeSelect1 As IDataReader

    Private cmeaAssetTypeSelect2 As ReadWriteCommand
    Private eaAssetTypeSelect2 As IDataReader

    ''' <summary>
    ''' One ORDER BY entry. OrderAttributeString is looked up in attributeNames by the enum's
    ''' numeric value when the entry is constructed.
    ''' </summary>
    Public Class OrderAttribute

        Public OrderAttributeName As Attribute
        Public OrderAttributeAscending As Boolean
        Public OrderAttributeString As String

        Public Sub New(ByVal orderAttributeName As Attribute, _
            ByVal orderAttributeAscending As Boolean)
            Me.OrderAttributeName = orderAttributeName
            Me.OrderAttributeAscending = orderAttributeAscending
            Me.OrderAttributeString = attributeNames(orderAttributeName)
        End Sub

        Public Sub New(ByVal orderAttributeName As Attribute)
            Me.OrderAttributeName = orderAttributeName
            Me.OrderAttributeAscending = true
            Me.OrderAttributeString = attributeNames(orderAttributeName)
        End Sub

    End Class

    ''' <summary>
    ''' Each value is used as an index into attributeNames, so members and array entries must
    ''' stay in the same order.
    ''' </summary>
    Public Enum Attribute
        ''' <summary>
        '''     Name of the Asset Type
        ''' </summary>
        AssetTypeName
        ''' <summary>
        '''     Brief description of what it is.
        ''' </summary>
        AssetTypeDescription
        ''' <summary>
        '''     The name of the Company
        ''' </summary>
        CompanyName
        ''' <summary>
        '''     Is this Asset Type active?
        ''' </summary>
        AssetTypeIsActive
    End Enum

    ''' <summary>
    ''' These expressions use the TM1 and T2 aliases. Every nested SELECT in the fill queries
    ''' declares both aliases, so the strings are valid at each level.
    ''' </summary>
    Private Shared attributeNames() As String = { _
        "TM1.[AssetTypeName]", _
        "TM1.[AssetTypeDescription]", _
        "T2.[CompanyName]", _
        "TM1.[AssetTypeIsActive]"}

    ''' <summary>
    ''' Creates a new vwReportAssetTypesDataAdapter that will be used
    ''' to access records in the Entity table.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        dsDefault = New DataStore(New Deklarit.Data.SqlServer2005Handler, "System.Data.SqlClient", Configuration.ConnectionString, DeklaritTransaction.TransactionSlotName)
        Me.Init_order_Eaassettype()
        Me.orderString = vwReportAssetTypesDataAdapter.GetOrderString(Me.Order, True)
        Me.reverseOrderString = vwReportAssetTypesDataAdapter.GetOrderString(Me.Order, False)

    End Sub

    ''' <summary>
    ''' Gets or sets the transaction where the adapter will run.
    ''' </summary>
    Public Property Transaction() As System.Data.IDbTransaction
        Get
            Return Me.daCurrentTransaction
        End Get

        Set(ByVal Value As System.Data.IDbTransaction)
            Me.daCurrentTransaction = Value
        End Set
    End Property

    ''' <summary>
    ''' Gets or sets the attributes used for ordering the result records of the adapter.
    ''' </summary>
    Public Property Order() As ArrayList
        Get
            Return Me.orderArray
        End Get

        Set(ByVal Value As ArrayList)
            Me.orderArray = Value
        End Set
    End Property

    ''' <summary>
    ''' Takes a list of OrderAttributes and returns a string to use
    ''' with an SQL ORDER BY clause.
    ''' </summary>
    Public Shared Function GetOrderString(ByVal [ListOrder] As ArrayList, _
        ByVal [AscendingOrder] As Boolean) As String

        ' Example: [CompanyName ascending, AssetTypeName descending] with True gives " ORDER
        ' BY  T2.[CompanyName],  TM1.[AssetTypeName] DESC". With False, the DESC moves to
        ' CompanyName. An empty list gives "", so no ORDER BY is emitted.
        Dim orderAttribute As OrderAttribute
        Dim orderString As String = ""
        Dim attributeSeparator As String = ""

        If ListOrder.Count > 0 Then
            attributeSeparator = " ORDER BY "
        End If

        ' Every item must be an OrderAttribute of this class, or the CType below throws.
        Dim orderAttributeEnumerator As IEnumerator = ListOrder.GetEnumerator
        Try
            Do While (orderAttributeEnumerator.MoveNext())
                orderAttribute = CType(orderAttributeEnumerator.Current, OrderAttribute)

                ' Check if the order for this attribute matches with the required order (Ascending/Descending)
                If (orderAttribute.OrderAttributeAscending = ascendingOrder) Then
                    ' The order for this attribute matches, just add it to the order string as is
                    orderString &= attributeSeparator & " " & orderAttribute.OrderAttributeString
                Else
                    ' Need to reverse the order for this attribute
                    orderString &= attributeSeparator & " " & orderAttribute.OrderAttributeString & " DESC"
                End If

                attributeSeparator = ", "
            Loop
        Finally
            If TypeOf orderAttributeEnumerator Is IDisposable Then
                CType(orderAttributeEnumerator, IDisposable).Dispose()
            End If
        End Try
        Return (orderString)
    End Function

    ''' <summary>
    ''' The setter discards its value, so IDataAdapter callers cannot change how columns are
    ''' mapped.
    ''' </summary>
    Public Property MissingMappingAction() As MissingMappingAction Implements IDataAdapter.MissingMappingAction
        Get
            Return (MissingMappingAction.Passthrough)
        End Get

        Set(ByVal Value As MissingMappingAction)
        End Set
    End Property

    ''' <summary>
    ''' The setter discards its value; reads always report Ignore.
    ''' </summary>
    Public Property MissingSchemaAction As MissingSchemaAction Implements IDataAdapter.MissingSchemaAction
        Get
            Return (MissingSchemaAction.Ignore)
        End Get

        Set(ByVal Value As MissingSchemaAction)
        End Set
    End Property

    ''' <summary>
    ''' A new empty collection is built on every read, so mappings added to it are not kept.
    ''' </summary>
    Public ReadOnly Property TableMappings As ITableMappingCollection Implements IDataAdapter.TableMappings
        Get
            Return New DataTableMappingCollection
        End Get
    End Property

    Public Overridable Function FillSchema(ByVal dataSet As DataSet, ByVal schemaType As SchemaType) As DataTable() Implements IDataAdapter.FillSchema
        Dim tables(dataSet.Tables.Count - 1) As DataTable
        dataSet.Tables.CopyTo(tables, 0)
        Return (tables)
    End Function

    ''' <summary>
    ''' It is illegal to call Update on a read-only data adapter.
    ''' </summary>
    Public Overridable Function Update(ByVal dataSet As DataSet) As Integer Implements IDataAdapter.Update
        Throw New InvalidOperationException
    End Function

    ''' <summary>
    ''' Returns an array of the parameters used by this data adapter's SELECT command
    ''' </summary>
    Public Overridable Function GetFillParameters() As IDataParameter() Implements System.Data.IDataAdapter.GetFillParameters
        ' While in the general case there can be more than one select command in the same
        ' dataadapter, the standard dataadapter generated by the Data Access Factory
        ' at most contains just one SELECT command. Therefore we assume the parameters
        ' returned by Fill only belong to the SELECT command with index 0.
        If (fillDataParameters Is Nothing) Then
            ' Built once and cached. The single parameter at index 0 corresponds to
            ' @strSupplierName in every query.
            Dim factory As DbProviderFactory = DbProviderFactories.GetFactory("System.Data.SqlClient")

            Dim parameter1 As DbParameter = factory.CreateParameter()
            parameter1.ParameterName = "strSupplierName"
            parameter1.DbType = DbType.String

            Me.fillDataParameters = New DbParameter(0) {parameter1}
        End If
        Return (fillDataParameters)
    End Function

    ''' <summary>
    ''' Sets the value of the fill parameters.
    ''' </summary>
    Private Sub SetFillParameters(ByVal strSupplierName As String)
        If (fillDataParameters Is Nothing) Then
            GetFillParameters()
        End If
        ' Parameter positioning is important.
        fillDataParameters(0).Value = strSupplierName
    End Sub

    ''' <summary>
    ''' Reads a set of rows from the Entity table into a vwReportAssetTypesDataSet.
    ''' </summary>
    ''' <returns>
    ''' The number of rows successfully added to or refreshed in the dataSet.
    ''' This number does not include rows affected by statements that simply
    ''' return rows, or rows that could not be added to, or refreshed in the dataSet.
    ''' </returns>
    Public Overridable Overloads Function Fill(ByVal dataSet As vwReportAssetTypesDataSet, ByVal strSupplierName As String) As Integer Implements IvwReportAssetTypesDataAdapter.Fill

        Initialize()

        ' The connection joins daCurrentTransaction, which Initialize may have taken from the
        ' thread's named data slot.
        Me.connDefault = dsDefault.GetReadWriteConnection(Me.daCurrentTransaction)
        Me.vwReportAssetTypesSet = dataSet
        SetFillParameters(strSupplierName)
        Me.AV8strSupp = strSupplierName

        ' Rebuilt on every call so that changes made to Order after construction take effect.
        orderString = GetOrderString(Order, True)
        reverseOrderString = GetOrderString(Order, False)

        Try
            executePrivate(0, -1)

        Finally
            Cleanup()
        End Try

        Return (0)

    End Function

    ''' <summary>
    ''' Read a page of data from the Entity table into a vwReportAssetTypesDataSet
    ''' </summary>
    ''' <param name="startRow">
    ''' An Integer that specifies the zero-based record number to start with
    ''' </param>
    ''' <param name="maxRows">
    ''' An Integer that sets the maximum number of records to retrieve.
    ''' This parameter is ignored if its value is negative
    ''' </param>
    ''' <returns>
    ''' The number of rows successfully added to or refreshed in the dataSet.
    ''' This number does not include rows affected by statements that simply
    ''' return rows, or rows that could not be added to, or refreshed in the dataSet.
    ''' </returns>
    Public Overridable Overloads Function FillPage(ByVal dataSet As vwReportAssetTypesDataSet, ByVal strSupplierName As String, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer Implements IvwReportAssetTypesDataAdapter.FillPage

        ' Same order of steps as Fill: Initialize, then connection, then supplier text.
        Initialize()

        Me.connDefault = dsDefault.GetReadWriteConnection(Me.daCurrentTransaction)
        Me.vwReportAssetTypesSet = dataSet
        SetFillParameters(strSupplierName)
        Me.AV8strSupp = strSupplierName

        orderString = GetOrderString(Order, True)
        reverseOrderString = GetOrderString(Order, False)

        Try

            executePrivate(startRow, maxRows)

        Finally
            Cleanup()
        End Try

        Return (0)

    End Function

    ''' <summary>
    ''' Returns the number of records in the Entity table used to fill dataSet.
    ''' </summary>
    Public Overridable Function GetRecordCount(ByVal strSupplierName As String) As Integer Implements IvwReportAssetTypesDataAdapter.GetRecordCount

        ' This count uses the same join and fixed conditions as Fill, but not the Filter
        ' property.
        Dim iReturnValue As Integer
        Try
            SetFillParameters(strSupplierName)
            iReturnValue=GetInternalRecordCount(strSupplierName)

        Finally
            Cleanup()
        End Try

        Return iReturnValue
    End Function

    Private Function GetInternalRecordCount(ByVal strSupplierName As String) As Integer

        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)

        Dim WhereString As String
        WhereString = " WHERE (T1.[AssetTypeIsActive] = 1) AND (T2.[CompanyName] like '%' + @strSupplierName + '%')"
        scmdbuf = "SELECT COUNT(*) FROM ([eaAssetType] T1 INNER JOIN [xCompanies] T2 ON T2.[CompanyID] = T1.[CompanyID])" & WhereString & "  "

        cmeaAssetTypeSelect1 = connDefault.GetCommand(scmdbuf, False)

        If (cmeaAssetTypeSelect1.IDbCommand.Parameters.Count = 0) Then
            cmeaAssetTypeSelect1.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@strSupplierName", DbType.String, 50))
        End If

        ' Trailing blanks are removed and the text is padded with "%" to 50 characters. For
        ' example, "abc  " becomes "abc" followed by 47 "%". Inside LIKE the extra "%" match
        ' any text, so the test stays "name contains abc". An empty or blank name becomes 50
        ' "%" and matches every non-null company name.
        lV8strSupp = StringUtil.PadRight(StringUtil.RTrim(strSupplierName), 50, "%")
        cmeaAssetTypeSelect1.SetParameter(0, lV8strSupp)

        cmeaAssetTypeSelect1.ErrorMask = cmeaAssetTypeSelect1.ErrorMask Or ErrorMask.EntryNotFound

        eaAssetTypeSelect1 = cmeaAssetTypeSelect1.FetchData

        ' Column 0 is read before any Read call, so FetchData must leave the reader positioned
        ' on the single COUNT row.
        If (eaAssetTypeSelect1.IsDBNull(0)) Then
            m_RecordCount = 0
        Else
            m_RecordCount = eaAssetTypeSelect1.GetInt32(0)
        End If

        eaAssetTypeSelect1.Close()

        Return m_RecordCount

    End Function

    Public Overridable Overloads Function Fill(ByVal dataSet As System.Data.DataSet) As Integer _
        Implements System.Data.IDataAdapter.Fill, ZenlaRix.IvwReportAssetTypesDataAdapter.Fill

        Me.vwReportAssetTypesSet = TryCast(dataSet, vwReportAssetTypesDataSet)

        ' A typed set goes to the typed overload, which takes the supplier text stored by
        ' an earlier call.
        If Not Me.vwReportAssetTypesSet Is Nothing Then
            Return Fill(Me.vwReportAssetTypesSet)
        End If

        Me.vwReportAssetTypesSet = New vwReportAssetTypesDataSet
        Fill(Me.vwReportAssetTypesSet)
        dataSet.Merge(Me.vwReportAssetTypesSet)
        Return (0)
    End Function

    ''' <summary>
    ''' Read a page of data from the Entity table into a DataSet
    ''' </summary>
    Public Overridable Overloads Function FillPage(ByVal dataSet As System.Data.DataSet, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer

        ' Same pattern as Fill(DataSet); the page uses the supplier text stored by an earlier
        ' call.
        Me.vwReportAssetTypesSet = TryCast(dataSet, vwReportAssetTypesDataSet)

        If Not Me.vwReportAssetTypesSet Is Nothing Then
            Return FillPage(Me.vwReportAssetTypesSet, startRow, maxRows)
        End If

        Me.vwReportAssetTypesSet = New vwReportAssetTypesDataSet

        FillPage(Me.vwReportAssetTypesSet, startRow, maxRows)

        dataSet.Merge(Me.vwReportAssetTypesSet)

        Return (0)
    End Function

    ''' <summary>
    ''' Read a page of data from the Entity table into a vwReportAssetTypesDataSet
    ''' using the values previously set by the SetFillParameter method
    ''' </summary>
    Public Overridable Overloads Function Fill(ByVal dataSet As vwReportAssetTypesDataSet) As Integer
        ' Reuses the supplier text held in fillDataParameters(0). If nothing has been stored
        ' yet, ArgumentException is thrown.
        If (Not Me.fillDataParameters Is Nothing) Then
            Fill(dataSet, Me.fillDataParameters(0).Value.ToString)
        Else
            Throw New ArgumentException
        End If
        Return 0
    End Function

    ''' <summary>
    ''' Read a page of data from the Entity table into a vwReportAssetTypesDataSet
    ''' using the values previously set by the SetFillParameter method
    ''' </summary>
    Public Overridable Overloads Function FillPage(ByVal dataSet As vwReportAssetTypesDataSet, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer
        ' Same rule as Fill: with no stored supplier text, ArgumentException is thrown.
        If (Not Me.fillDataParameters Is Nothing) Then
            FillPage(dataSet, Me.fillDataParameters(0).Value.ToString, startRow, maxRows)
        Else
            Throw New ArgumentException
        End If
        Return 0
    End Function


    Public Sub executePrivate(ByVal startRow As Integer, ByVal maxRows As Integer)

        ' filterString is Nothing until Filter is set, and Nothing concatenates as empty. Once
        ' set, it sits between WHERE and the fixed conditions.
        m_WhereString = " WHERE " & filterString & "  (TM1.[AssetTypeIsActive] = 1) AND (T2.[CompanyName] like '%' + @strSupplierName + '%')"

        ' A negative maxRows returns every matching row. A maxRows of zero with startRow 0
        ' builds TOP 0 and reads nothing.
        If maxRows >= 0 Then 

            If startRow = 0 Then
                Me.scmdbuf = "SELECT TOP " & maxRows.ToString() & "  TM1.[AssetTypeID], TM1.[AssetTypeName], TM1.[AssetTypeDescription], T2.[CompanyName], TM1.[AssetTypeIsActive], TM1.[CompanyID] FROM ([eaAssetType] TM1 INNER JOIN [xCompanies] T2 ON T2.[CompanyID] = TM1.[CompanyID])" & m_WhereString & "" & orderString & ""

            Else

                ' At this point m_WhereString always begins with " WHERE ", so the NOT IN
                ' condition is joined with " AND ".
                If m_WhereString.TrimEnd(Chr(32)) = "".TrimEnd(Chr(32)) Then
                    sWhereSep =" WHERE "
                Else
                    sWhereSep=" AND "
                End If

                Dim iRecords as Integer
                iRecords =GetInternalRecordCount(AV8strSupp)
                ' Rows left for this page. With 25 matches and maxRows 10: startRow 20 gives
                ' 5, and startRow 30 gives 0, which returns without running the page query.
                m_TopRowCount = Iif(iRecords>=startRow+maxRows,maxRows,Iif(iRecords>=startRow,iRecords-startRow,0))

                If m_TopRowCount = 0 Then
                    Return
                End If
            
                ' The innermost TOP startRow lists the IDs that come before the page. The
                ' middle TOP maxRows takes the next IDs, excluding those, under the same
                ' order. The outer SELECT fetches those rows and sorts them again. This relies
                ' on AssetTypeID identifying one row and on a repeatable order. With an empty
                ' Order, the server decides which rows each TOP returns.
                Me.scmdbuf = "SELECT TM1.[AssetTypeID], TM1.[AssetTypeName], TM1.[AssetTypeDescription], T2.[CompanyName], TM1.[AssetTypeIsActive], TM1.[CompanyID] FROM ([eaAssetType] TM1 INNER JOIN [xCompanies] T2 ON T2.[CompanyID] = TM1.[CompanyID]) WHERE TM1.[AssetTypeID] IN ( SELECT TOP " & maxRows.ToString() & " TM1.[AssetTypeID]  FROM ([eaAssetType] TM1 INNER JOIN [xCompanies] T2 ON T2.[CompanyID] = TM1.[CompanyID])" & m_WhereString & "" & sWhereSep & "TM1.[AssetTypeID] NOT IN ( SELECT TOP " & startRow.ToString() & " TM1.[AssetTypeID]  FROM ([eaAssetType] TM1 INNER JOIN [xCompanies] T2 ON T2.[CompanyID] = TM1.[CompanyID])" & m_WhereString & "" & orderString & ")" & orderString & ")" & orderString & ""
            End If
        Else
            Me.scmdbuf = "SELECT TM1.[AssetTypeID], TM1.[AssetTypeName], TM1.[AssetTypeDescription], T2.[CompanyName], TM1.[AssetTypeIsActive], TM1.[CompanyID] FROM ([eaAssetType] TM1 INNER JOIN [xCompanies] T2 ON T2.[CompanyID] = TM1.[CompanyID])" & m_WhereString & "" & orderString & " "
        End If

        Me.cmeaAssetTypeSelect2 = connDefault.GetCommand(scmdbuf, False)
        If (cmeaAssetTypeSelect2.IDbCommand.Parameters.Count = 0) Then
            cmeaAssetTypeSelect2.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@strSupplierName", DbType.String, 50))
        End If

        ' Same "%" padding as in GetInternalRecordCount, applied to the supplier text saved by
        ' Fill or FillPage.
        lV8strSupp = StringUtil.PadRight(StringUtil.RTrim(AV8strSupp), 50, "%")
        cmeaAssetTypeSelect2.SetParameter(0, lV8strSupp)

        cmeaAssetTypeSelect2.ErrorMask = cmeaAssetTypeSelect2.ErrorMask Or ErrorMask.EntryNotFound

        eaAssetTypeSelect2 = cmeaAssetTypeSelect2.FetchData

        Dim iReadCounter as Integer
        iReadCounter=0
        ' iReadCounter never equals a negative maxRows, so that case reads to the end. The
        ' first row is read before any Read call, so FetchData must leave the reader on it and
        ' set HasMoreRows.
        Do While (cmeaAssetTypeSelect2.HasMoreRows)  AND ((iReadCounter <> maxRows)) 

            m_AssetTypeName = dsDefault.Db.GetString(eaAssetTypeSelect2, 1, m__AssetTypeNameIsNull)
            m_AssetTypeDescription = dsDefault.Db.GetString(eaAssetTypeSelect2, 2, m__AssetTypeDescriptionIsNull)
            m_CompanyName = dsDefault.Db.GetString(eaAssetTypeSelect2, 3, m__CompanyNameIsNull)
            m_AssetTypeIsActive = dsDefault.Db.GetBoolean(eaAssetTypeSelect2, 4, m__AssetTypeIsActiveIsNull)
            m_CompanyID = dsDefault.Db.GetInt64(eaAssetTypeSelect2, 5, m__CompanyIDIsNull)
            m_CompanyName = dsDefault.Db.GetString(eaAssetTypeSelect2, 3, m__CompanyNameIsNull)

            Me.roweaAssetType = Me.vwReportAssetTypesSet.eaAssetType.NeweaAssetTypeRow()

            ' IIf takes Object arguments, so DBNull.Value can be stored when the column value
            ' is null.
            roweaAssetType.Item("AssetTypeName") = IIf(m__AssetTypeNameIsNull, DBNull.Value, m_AssetTypeName)
            roweaAssetType.Item("AssetTypeDescription") = IIf(m__AssetTypeDescriptionIsNull, DBNull.Value, m_AssetTypeDescription)
            roweaAssetType.Item("CompanyName") = IIf(m__CompanyNameIsNull, DBNull.Value, m_CompanyName)
            roweaAssetType.Item("AssetTypeIsActive") = IIf(m__AssetTypeIsActiveIsNull, DBNull.Value, m_AssetTypeIsActive)

            Me.AddRowEaassettype()

            iReadCounter=iReadCounter+1

            cmeaAssetTypeSelect2.HasMoreRows = eaAssetTypeSelect2.Read()
        Loop

        eaAssetTypeSelect2.Close()
        
        Cleanup()

    End Sub

    ''' <summary>
    ''' Releases any resource used by this object.
    ''' </summary>
    Protected Sub Cleanup()
        dsDefault.Dispose()
    End Sub

    ''' <summary>
    ''' Adds a Eaassettype row to Me.vwReportAssetTypesSet.eaAssetType
    ''' </summary>
    Private Sub AddRowEaassettype()
        Me.vwReportAssetTypesSet.eaAssetType.AddeaAssetTypeRow(Me.roweaAssetType)
        ' The row ends in the Unchanged state, so the filled set reports no pending inserts.
        Me.roweaAssetType.AcceptChanges()
    End Sub

    Public Property Filter() As String
        Get
            Return (Me.filterCondition)
        End Get

        Set(ByVal Value As String)
            Me.filterCondition = Value
            ' Only the QueryHelper result is spliced into the SQL text. It must be valid
            ' against the TM1 and T2 aliases.
            Me.filterString = QueryHelper.AddFilterString(Me.filterCondition)
        End Set
    End Property

    Private Sub Init_order_Eaassettype()
        Order = New System.Collections.ArrayList
    End Sub

    Public Shared Function GetAttributeName(ByVal attribute As Attribute) As String
        Return (attributeNames(attribute))
    End Function

    ''' <summary>
    ''' Initializes class variables.
    ''' </summary>
    Private Sub Initialize()

        resourceManager = Utils.ResourceManager.Instance
        resourceManagerTables = New System.Resources.ResourceManager("Tables", System.Reflection.Assembly.GetExecutingAssembly)

        ' Cleared here, so the supplier text must be assigned after Initialize runs.
        AV8strSupp = ""

        scmdbuf = ""
        m_WhereString = ""
        lV8strSupp = ""
        m_RecordCount = 0
        sWhereSep = ""
        m_TopRowCount = 0
        m__AssetTypeNameIsNull = False
        m_AssetTypeName = ""
        m__AssetTypeDescriptionIsNull = False
        m_AssetTypeDescription = ""
        m__CompanyNameIsNull = False
        m_CompanyName = ""
        m__AssetTypeIsActiveIsNull = False
        m_AssetTypeIsActive = false
        m__CompanyIDIsNull = False
        m_CompanyID = 0

        ' A transaction set by the caller takes precedence. Otherwise the value in the
        ' thread's named data slot is used, which is Nothing when that slot is empty.
        If Me.Transaction Is Nothing Then
            Me.Transaction = Thread.GetData(Thread.GetNamedDataSlot(DeklaritTransaction.TransactionSlotName))
        End If

    End Sub

End Class
