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
''' Data Adapter class for the vwMaintenanceReport data provider: every asset with its next
''' maintenance, type description and condition. Only reading is supported: Update always throws.
''' </summary>
Public Class vwMaintenanceReportDataAdapter
    Implements IDataAdapter, IvwMaintenanceReportDataAdapter


#Region " Attributes "

    ''' <summary>
    ''' Typed dataset that receives the rows. Fill and FillPage set it before executePrivate runs,
    ''' and AddRowEaasset adds each built row to its eaAsset table.
    ''' </summary>
    Private vwMaintenanceReportSet As ZenlaRix.vwMaintenanceReportDataSet

    ''' <summary>
    ''' Passed to GetReadWriteConnection by every query. If it is Nothing when Fill or FillPage
    ''' starts, Initialize replaces it with the transaction held in the thread's named slot, and
    ''' that value stays set for later calls.
    ''' </summary>
    Private daCurrentTransaction As System.Data.IDbTransaction
    ''' <summary>
    ''' Raw filter text as given to the Filter property. filterString holds the same condition after
    ''' QueryHelper has converted it, and only filterString goes into the SQL.
    ''' </summary>
    Private filterCondition As String
    Private filterString As String
    ''' <summary>
    ''' Rebuilt from Order at the start of every Fill and FillPage, so changes to Order after
    ''' construction still take effect.
    ''' </summary>
    Private orderString As String
    Private reverseOrderString As String
    Private orderArray As ArrayList
    ''' <summary>
    ''' In the order of the Attribute enum: GetAttributeName and OrderAttribute index this array by
    ''' the enum value.
    ''' </summary>
    Private Shared attributeNames() As String = { _
                                    "TM1.[AssetNo]", _
                                    "TM1.[AssetSerialNo]", _
                                    "T2.[AssetTypeDescription]", _
                                    "T3.[ConditionDescription]", _
                                    "TM1.[AssetIsMaintained]", _
                                    "TM1.[AssetNextMaintenance]", _
                                    "TM1.[AssetIsDisposed]"}

    ''' <summary>
    ''' Created once as an empty array on the first GetFillParameters call and returned unchanged
    ''' after that.
    ''' </summary>
    Private fillDataParameters() As DbParameter
    ''' <summary>
    ''' Row being built for the current record. executePrivate fills it and AddRowEaasset adds it,
    ''' so the two methods share it instead of passing it.
    ''' </summary>
    Private roweaAsset As vwMaintenanceReportDataSet.eaAssetRow
    Private m_RecordCount As Int32
    ''' <summary>
    ''' Number of rows still left for the requested page, worked out only in the paging branch of
    ''' executePrivate.
    ''' </summary>
    Private m_TopRowCount As Int32
    ''' <summary>
    ''' SQL text of the command being built. It is overwritten by the count query and by the row
    ''' query.
    ''' </summary>
    Private scmdbuf As String
    Private m_WhereString As String
    Private sWhereSep As String
    ''' <summary>
    ''' Each value field is paired with an IsNull flag read back after the matching Db.Get call. The
    ''' flag decides whether the row column gets DBNull or the value.
    ''' </summary>
    Private m__AssetNoIsNull As Boolean
    Private m_AssetNo As String
    Private m__AssetSerialNoIsNull As Boolean
    Private m_AssetSerialNo As String
    Private m__AssetTypeDescriptionIsNull As Boolean
    Private m_AssetTypeDescription As String
    Private m__ConditionDescriptionIsNull As Boolean
    Private m_ConditionDescription As String
    Private m__AssetIsMaintainedIsNull As Boolean
    Private m_AssetIsMaintained As Boolean
    Private m__AssetNextMaintenanceIsNull As Boolean
    Private m_AssetNextMaintenance As DateTime
    Private m__AssetIsDisposedIsNull As Boolean
    Private m_AssetIsDisposed As Boolean

    ''' <summary>
    ''' Created in the constructor and disposed by Cleanup.
    ''' </summary>
    Dim dsDefault As Deklarit.Data.DataStore
    Dim resourceManager As System.Resources.ResourceManager
    Dim resourceManagerTables As System.Resources.ResourceManager
    Dim connDefault As Deklarit.Data.ReadWriteConnection
    ''' <summary>
    ''' Command and reader pair 1 runs the COUNT query. Pair 2 runs the row query in executePrivate.
    ''' </summary>
    Dim cmeaAssetSelect1 As Deklarit.Data.ReadWriteCommand
    Dim eaAssetSelect1 As System.Data.IDataReader
    Dim cmeaAssetSelect2 As Deklarit.Data.ReadWriteCommand
    Dim eaAssetSelect2 As System.Data.IDataReader

#End Region


#Region " Properties and methods "

    Public Sub New()
        ' Every Fill, FillPage and GetRecordCount uses this single data store. Cleanup disposes it.
        dsDefault = New Deklarit.Data.DataStore(New Deklarit.Data.SqlServer2005Handler(), "System.Data.SqlClient", ZenlaRix.Configuration.ConnectionString, DeklaritTransaction.TransactionSlotName)

        ' Order must be a list before GetOrderString runs, because GetOrderString reads
        ' ListOrder.Count. With the empty list, both order strings come out as "".
        Init_order_Eaasset()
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
    ''' Items must be OrderAttribute objects. GetOrderString converts each element to
    ''' OrderAttribute, so an item of any other type fails with an InvalidCastException when the
    ''' order string is built.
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
        ' Only the first item gets " ORDER BY "; later items are joined with ", ". For example,
        ' Order = [AssetNo ascending, AssetNextMaintenance descending] with AscendingOrder True
        ' gives " ORDER BY  TM1.[AssetNo],  TM1.[AssetNextMaintenance] DESC". With False it gives
        ' " ORDER BY  TM1.[AssetNo] DESC,  TM1.[AssetNextMaintenance]".
        If ListOrder.Count > 0 Then
            strSep = " ORDER BY "
        End If

        Dim currentOrder As OrderAttribute
        For Each currentOrder In ListOrder
            ' DESC is appended only when the item's direction differs from the requested one. That
            ' is how a single Order list yields both the normal and the reversed string.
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
    ''' Always reports Passthrough. The setter discards any value it is given.
    ''' </summary>
    Public Property MissingMappingAction As MissingMappingAction Implements System.Data.IDataAdapter.MissingMappingAction
        Get
            Return System.Data.MissingMappingAction.Passthrough
        End Get
        Set(value As MissingMappingAction)

        End Set
    End Property

    ''' <summary>
    ''' Always reports Ignore. The setter discards any value it is given.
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
    ''' Does not touch the database, and schemaType is not used. The result is just a copy of the
    ''' tables already present in dataSet.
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

    Public Overridable Function GetFillParameters() As IDataParameter() Implements System.Data.IDataAdapter.GetFillParameters
        If fillDataParameters Is Nothing Then

            fillDataParameters = New DbParameter() {}

        End If

        Return fillDataParameters
    End Function

    ''' <summary>
    ''' Always returns 0, not the number of rows loaded.
    ''' </summary>
    Public Overridable Function Fill(ByVal dataSet As vwMaintenanceReportDataSet) As Integer Implements IvwMaintenanceReportDataAdapter.Fill
        ' Initialize runs before the connection is taken: it may pick up the thread's transaction.
        Initialize()
        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)
        Me.vwMaintenanceReportSet = dataSet

        ' Recomputed here so the SQL uses the Order list as it stands at fill time, not as it
        ' stood at construction.
        orderString = GetOrderString(Order, True)
        reverseOrderString = GetOrderString(Order, False)

        Try

            ' A maxRows of -1 selects the branch without TOP, and the read loop's counter never
            ' reaches -1, so every matching row is loaded.
            executePrivate(0, -1)


        Finally

            ' Runs on failure as well, so the data store is disposed even when the query throws.
            Me.Cleanup()

        End Try

        Return 0

    End Function

    ''' <summary>
    ''' Works like Fill, except that startRow rows are skipped and at most maxRows rows are loaded.
    ''' It also returns 0.
    ''' </summary>
    Public Overridable Function FillPage(ByVal dataSet As vwMaintenanceReportDataSet, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer Implements IvwMaintenanceReportDataAdapter.FillPage
        Initialize()
        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)
        Me.vwMaintenanceReportSet = dataSet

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
    ''' Counts every row, without Filter.
    ''' </summary>
    Public Overridable Function GetRecordCount() As Integer Implements IvwMaintenanceReportDataAdapter.GetRecordCount
        Dim intReturnValue As Integer

        Try
            ' Initialize is not called here, so daCurrentTransaction is used as it currently
            ' stands and the thread slot is not consulted.
            intReturnValue = GetInternalRecordCount()

        Finally

            Me.Cleanup()

        End Try

        Return intReturnValue
    End Function

    Private Function GetInternalRecordCount() As Integer

        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)
        ' Stays empty, so the count covers every joined row whatever Filter holds.
        Dim whereString As String = ""

        ' Uses the same inner joins as the row query. An asset without a matching type or
        ' condition row is therefore neither counted nor listed.
        scmdbuf = "SELECT COUNT(*) FROM (([eaAsset] T1 INNER JOIN [eaAssetType] T2 ON T2.[AssetTypeID] = T1.[AssetTypeID]) INNER JOIN [eaCondition] T3 ON T3.[ConditionID] = T1.[ConditionID])" & whereString & "  "
        cmeaAssetSelect1 = connDefault.GetCommand(scmdbuf, False)

        cmeaAssetSelect1.ErrorMask = cmeaAssetSelect1.ErrorMask Or Deklarit.Data.ErrorMask.NoDataFound
        eaAssetSelect1 = cmeaAssetSelect1.FetchData()

        ' A null count is treated as 0.
        If eaAssetSelect1.IsDBNull(0) Then
            m_RecordCount = 0
        Else
            m_RecordCount = eaAssetSelect1.GetInt32(0)
        End If

        ' Closed here, before executePrivate goes on to open the row reader on the same
        ' connection.
        eaAssetSelect1.Close()

        Return m_RecordCount

    End Function

    ''' <summary>
    ''' A DataSet that is not a vwMaintenanceReportDataSet is filled through a temporary typed set and then
    ''' merged in.
    ''' </summary>
    Public Overridable Function Fill(ByVal dataSet As DataSet) As Integer Implements System.Data.IDataAdapter.Fill, IvwMaintenanceReportDataAdapter.Fill
        ' TryCast yields Nothing for any DataSet that is not the typed one, which selects the
        ' merge path below.
        Me.vwMaintenanceReportSet = TryCast(dataSet, vwMaintenanceReportDataSet)
        If Not vwMaintenanceReportSet Is Nothing Then
            Return Fill(vwMaintenanceReportSet)
        Else
            vwMaintenanceReportSet = New vwMaintenanceReportDataSet
            Fill(vwMaintenanceReportSet)
            ' Merge copies the eaAsset rows from the temporary set into the caller's dataset. The
            ' caller's set gets no row count, because 0 is always returned.
            dataSet.Merge(vwMaintenanceReportSet)
            Return 0
        End If

    End Function

    Public Overridable Function FillPage(ByVal dataSet As DataSet, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer Implements IvwMaintenanceReportDataAdapter.FillPage
        ' Same dispatch as Fill(DataSet), but the paging arguments are passed through.
        Me.vwMaintenanceReportSet = TryCast(dataSet, vwMaintenanceReportDataSet)
        If Not vwMaintenanceReportSet Is Nothing Then
            Return FillPage(vwMaintenanceReportSet, startRow, maxRows)
        Else
            vwMaintenanceReportSet = New vwMaintenanceReportDataSet
            FillPage(vwMaintenanceReportSet, startRow, maxRows)
            dataSet.Merge(vwMaintenanceReportSet)
            Return 0
        End If

    End Function

    ''' <summary>
    ''' Expects Fill or FillPage to have set connDefault, vwMaintenanceReportSet and the criteria
    ''' first. A negative maxRows reads every row, startRow 0 takes the first maxRows rows, and any
    ''' other startRow skips the keys of the first startRow rows.
    ''' </summary>
    Public Sub executePrivate(ByVal startRow As Integer, ByVal maxRows As Integer)

        ' Filter alone makes the WHERE clause.
        m_WhereString = "" & filterString

        ' A negative maxRows means no limit, so no TOP clause is added.
        If maxRows < 0 Then scmdbuf = "SELECT TM1.[AssetNo], TM1.[AssetSerialNo], T2.[AssetTypeDescription], T3.[ConditionDescription], TM1.[AssetIsMaintained], TM1.[AssetNextMaintenance], TM1.[AssetIsDisposed] FROM (([eaAsset] TM1 INNER JOIN [eaAssetType] T2 ON T2.[AssetTypeID] = TM1.[AssetTypeID]) INNER JOIN [eaCondition] T3 ON T3.[ConditionID] = TM1.[ConditionID])" & _
                m_WhereString & "" & _
                 orderString & " "
        If maxRows >= 0 Then
            ' The first page needs no skipping, so a plain TOP maxRows is enough. With maxRows 0,
            ' this becomes TOP 0, and the loop also stops at once because rowCount starts equal to
            ' maxRows.
            If startRow = 0 Then
                scmdbuf = "SELECT TOP " & maxRows.ToString & "  TM1.[AssetNo], TM1.[AssetSerialNo], T2.[AssetTypeDescription], T3.[ConditionDescription], TM1.[AssetIsMaintained], TM1.[AssetNextMaintenance], TM1.[AssetIsDisposed] FROM (([eaAsset] TM1 INNER JOIN [eaAssetType] T2 ON T2.[AssetTypeID] = TM1.[AssetTypeID]) INNER JOIN [eaCondition] T3 ON T3.[ConditionID] = TM1.[ConditionID])" & _
                      m_WhereString & "" & _
                      orderString & ""
            Else
                ' m_WhereString is placed straight after FROM, so when it is blank the NOT IN test
                ' needs its own WHERE. When it is not blank, the test is joined to the filter with
                ' AND.
                If (m_WhereString.TrimEnd(" "c) = "".TrimEnd(" "c)) Then
                    sWhereSep = " WHERE "
                Else
                    sWhereSep = " AND "
                End If
                Dim lCntAux2 As Integer
                ' The total comes from the unfiltered count query, not from the filtered rows.
                lCntAux2 = GetInternalRecordCount()
                ' Number of rows left for this page; with none, the dataset is left unchanged.
                m_TopRowCount = CType(IIf((lCntAux2 >= (startRow + maxRows)), maxRows, IIf((lCntAux2 >= startRow), lCntAux2 - startRow, 0)), Integer)
                ' Leaving here skips the Cleanup at the end of this method. The caller's Finally
                ' block still disposes the data store.
                If m_TopRowCount = 0 Then Exit Sub
                ' The innermost query picks the AssetIDs of the first startRow rows in orderString
                ' order. The middle query takes the next maxRows AssetIDs that are not among them.
                ' The outer query returns those assets' columns in the same order. For example,
                ' startRow 20 and maxRows 10 give rows 21 to 30.
                scmdbuf = "SELECT TM1.[AssetNo], TM1.[AssetSerialNo], T2.[AssetTypeDescription], T3.[ConditionDescription], TM1.[AssetIsMaintained], TM1.[AssetNextMaintenance], TM1.[AssetIsDisposed] FROM (([eaAsset] TM1 INNER JOIN [eaAssetType] T2 ON T2.[AssetTypeID] = TM1.[AssetTypeID]) INNER JOIN [eaCondition] T3 ON T3.[ConditionID] = TM1.[ConditionID])" & _
                " WHERE TM1.[AssetID] IN ( SELECT TOP " & maxRows.ToString & " TM1.[AssetID]  FROM (([eaAsset] TM1 INNER JOIN [eaAssetType] T2 ON T2.[AssetTypeID] = TM1.[AssetTypeID]) INNER JOIN [eaCondition] T3 ON T3.[ConditionID] = TM1.[ConditionID])" & _
                      m_WhereString & "" & _
                     sWhereSep & "TM1.[AssetID] NOT IN ( SELECT TOP " & startRow.ToString & " TM1.[AssetID]  FROM (([eaAsset] TM1 INNER JOIN [eaAssetType] T2 ON T2.[AssetTypeID] = TM1.[AssetTypeID]) INNER JOIN [eaCondition] T3 ON T3.[ConditionID] = TM1.[ConditionID])" & _
                      m_WhereString & "" & _
                       orderString & ")" & _
                      orderString & ")" & _
                      orderString & ""
            End If
        End If

        ' Runs on the connection that Fill or FillPage opened with the current transaction.
        cmeaAssetSelect2 = connDefault.GetCommand(scmdbuf, False)

        cmeaAssetSelect2.ErrorMask = cmeaAssetSelect2.ErrorMask Or Deklarit.Data.ErrorMask.NoDataFound
        eaAssetSelect2 = cmeaAssetSelect2.FetchData()

        ' Counts the rows added, so a non-negative maxRows caps the loop even when the query
        ' returns more rows.
        Dim rowCount As Integer = 0

        ' With maxRows -1 the counter never equals it, so every row is read.
        While cmeaAssetSelect2.HasMoreRows AndAlso (rowCount <> maxRows)

            ' Columns are read by position, 0 to 6, matching the order of the SELECT list in every
            ' branch above. Changing either side means changing both.
            m_AssetNo = dsDefault.Db.GetString(eaAssetSelect2, 0, m__AssetNoIsNull)
            m_AssetSerialNo = dsDefault.Db.GetString(eaAssetSelect2, 1, m__AssetSerialNoIsNull)
            m_AssetTypeDescription = dsDefault.Db.GetString(eaAssetSelect2, 2, m__AssetTypeDescriptionIsNull)
            m_ConditionDescription = dsDefault.Db.GetString(eaAssetSelect2, 3, m__ConditionDescriptionIsNull)
            m_AssetIsMaintained = dsDefault.Db.GetBoolean(eaAssetSelect2, 4, m__AssetIsMaintainedIsNull)
            m_AssetNextMaintenance = dsDefault.Db.GetDateTime(eaAssetSelect2, 5, m__AssetNextMaintenanceIsNull)
            m_AssetIsDisposed = dsDefault.Db.GetBoolean(eaAssetSelect2, 6, m__AssetIsDisposedIsNull)

            ' Creates a row with the eaAsset table's schema. It is not yet part of the table.
            roweaAsset = vwMaintenanceReportSet.eaAsset.NeweaAssetRow

            ' A database null is stored as DBNull instead of the default value read into the m_ fields.
            roweaAsset("AssetNo") = IIf(m__AssetNoIsNull, Convert.DBNull, m_AssetNo)
            roweaAsset("AssetSerialNo") = IIf(m__AssetSerialNoIsNull, Convert.DBNull, m_AssetSerialNo)
            roweaAsset("AssetTypeDescription") = IIf(m__AssetTypeDescriptionIsNull, Convert.DBNull, m_AssetTypeDescription)
            roweaAsset("ConditionDescription") = IIf(m__ConditionDescriptionIsNull, Convert.DBNull, m_ConditionDescription)
            roweaAsset("AssetIsMaintained") = IIf(m__AssetIsMaintainedIsNull, Convert.DBNull, m_AssetIsMaintained)
            roweaAsset("AssetNextMaintenance") = IIf(m__AssetNextMaintenanceIsNull, Convert.DBNull, m_AssetNextMaintenance)
            roweaAsset("AssetIsDisposed") = IIf(m__AssetIsDisposedIsNull, Convert.DBNull, m_AssetIsDisposed)

            AddRowEaasset()
            rowCount += 1
            ' Read returns False after the last row, which ends the loop.
            cmeaAssetSelect2.HasMoreRows = eaAssetSelect2.Read()
        End While


        eaAssetSelect2.Close()

        ' Disposes the data store on normal completion. The caller's Finally block calls Cleanup
        ' again afterwards.
        Cleanup()

    End Sub


    ''' <summary>
    ''' Disposes the data store created in the constructor. It is called from the Finally blocks of
    ''' Fill, FillPage and GetRecordCount, and at the end of executePrivate.
    ''' </summary>
    Protected Sub Cleanup()

        dsDefault.Dispose()

    End Sub

    ' add row to the table eaAsset
    Private Sub AddRowEaasset()

        ' The row is added while still detached and takes on the Added state once it is in the
        ' table.
        vwMaintenanceReportSet.eaAsset.AddeaAssetRow(roweaAsset)
        ' Marks the row as Unchanged, so the loaded rows are not reported as new in the dataset's
        ' changes.
        roweaAsset.AcceptChanges()

    End Sub

    ''' <summary>
    ''' The value makes the WHERE clause of every later Fill and FillPage.
    ''' </summary>
    Public Property [Filter]() As String Implements IvwMaintenanceReportDataAdapter.Filter
        Get
            ' Returns the filter text as it was set, not the converted string used in the SQL.
            [Filter] = Me.filterCondition
        End Get
        Set(ByVal Value As String)
            Me.filterCondition = Value
            ' Converted once, when the filter is set, not on each fill.
            Me.filterString = Deklarit.Data.QueryHelper.GetFilterString(Me.filterCondition)
        End Set
    End Property

    Private Sub Init_order_Eaasset()

        ' Replaces any existing ordering with an empty list, so rows come back in no specified
        ' order until items are added.
        Order = New ArrayList

    End Sub

    ''' <summary>
    ''' Converts the enum value to an index into attributeNames, so the enum and the array must keep
    ''' the same order.
    ''' </summary>
    Public Shared Function GetAttributeName(ByVal attribute As Attribute) As String
        ' An Attribute value outside 0 to 6 indexes past the array and throws an
        ' IndexOutOfRangeException.
        Return attributeNames(CInt(attribute))
    End Function

#End Region

    ''' <summary>
    ''' The underlying values 0 to 6 are used as indexes into attributeNames.
    ''' </summary>
    Public Enum Attribute
        AssetNo

        AssetSerialNo

        AssetTypeDescription

        ConditionDescription

        AssetIsMaintained

        AssetNextMaintenance

        AssetIsDisposed

    End Enum

    ''' <summary>
    ''' One ORDER BY item: an attribute and its direction. GetOrderString reads only
    ''' OrderAttributeString and OrderAttributeAscending.
    ''' </summary>
    Public Class OrderAttribute
        Public OrderAttributeName As Attribute
        Public OrderAttributeAscending As Boolean
        Public OrderAttributeString As String

        Public Sub New(ByVal orderAttributeName As Attribute, ByVal orderAttributeAscending As Boolean)
            Me.OrderAttributeName = orderAttributeName
            Me.OrderAttributeAscending = orderAttributeAscending
            ' The column text is looked up once, here. Changing OrderAttributeName afterwards does
            ' not update OrderAttributeString.
            Me.OrderAttributeString = vwMaintenanceReportDataAdapter.attributeNames(Me.OrderAttributeName)
        End Sub

        ''' <summary>
        ''' Without a direction argument, the item sorts ascending.
        ''' </summary>
        Public Sub New(ByVal orderAttributeName As Attribute)
            Me.OrderAttributeName = orderAttributeName
            Me.OrderAttributeAscending = True
            Me.OrderAttributeString = vwMaintenanceReportDataAdapter.attributeNames(Me.OrderAttributeName)
        End Sub

    End Class

    ''' <summary>
    ''' Clears the state left by earlier calls so that one Fill does not see values from another.
    ''' </summary>
    Private Sub Initialize()
        resourceManager = Deklarit.Utils.ResourceManager.Instance
        resourceManagerTables = New System.Resources.ResourceManager("Tables", System.Reflection.Assembly.GetExecutingAssembly)

        ' Resets the SQL text and the paging values, so the branches of executePrivate start from
        ' empty values.
        scmdbuf = ""
        m_WhereString = ""

        m_RecordCount = 0
        sWhereSep = ""

        m_TopRowCount = 0

        ' Each flag is cleared and each value set back to its type's default before the next read.
        m__AssetNoIsNull = False
        m_AssetNo = ""
        m__AssetSerialNoIsNull = False
        m_AssetSerialNo = ""
        m__AssetTypeDescriptionIsNull = False
        m_AssetTypeDescription = ""
        m__ConditionDescriptionIsNull = False
        m_ConditionDescription = ""
        m__AssetIsMaintainedIsNull = False
        m_AssetIsMaintained = False
        m__AssetNextMaintenanceIsNull = False
        m_AssetNextMaintenance = DateTime.MinValue
        m__AssetIsDisposedIsNull = False
        m_AssetIsDisposed = False

        ' When no transaction was set, the transaction stored in the thread's named data slot is
        ' used. If the slot holds nothing, the query runs without one.
        If Transaction Is Nothing Then
            ' The slot's content is cast to IDbTransaction, so any other object stored there
            ' throws an InvalidCastException. Because this sets the Transaction property, the
            ' value found is also used by later calls on this adapter.
            Transaction = CType(System.Threading.Thread.GetData(System.Threading.Thread.GetNamedDataSlot(DeklaritTransaction.TransactionSlotName)), System.Data.IDbTransaction)
        End If

    End Sub

End Class
