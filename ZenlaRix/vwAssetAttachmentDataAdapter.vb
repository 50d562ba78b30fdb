' Reads the attachment rows of one asset, joined with their attachment type description, from SQL
' Server into the eaAssetAttachment table of a vwAssetAttachmentDataSet. Each typed Fill or
' FillPage resets the working state, stores the asset id in the fill parameter array and rebuilds
' the ORDER BY text from Order. It then hands off to executePrivate, which builds the SELECT,
' copies rows one by one into new data rows and closes the reader. The untyped IDataAdapter
' members route to the typed ones and reuse the asset id stored by an earlier call. GetRecordCount
' runs a COUNT over the same join, and writing back is not supported.
Option Explicit On 

Imports System
Imports Deklarit.Data
Imports Deklarit.Utils
Imports System.Data
Imports System.Data.Common
Imports System.Resources
Imports System.Reflection
Imports System.Threading

Public Class vwAssetAttachmentDataAdapter
    Implements System.Data.IDataAdapter
    Implements IvwAssetAttachmentDataAdapter

    ''' <summary>
    ''' The data set that the current fill writes to; the untyped overloads may point it at a fresh
    ''' set that is merged into the caller's set afterwards.
    ''' </summary>
    Private vwAssetAttachmentSet As vwAssetAttachmentDataSet
    ''' <summary>
    ''' This transaction is passed to the data store when a connection is requested; Initialize
    ''' takes it from the thread's named data slot when none has been set.
    ''' </summary>
    Private daCurrentTransaction As IDbTransaction
    Private filterCondition As String
    ''' <summary>
    ''' Holds the text from QueryHelper.AddFilterString, which executePrivate places in front of the
    ''' asset condition in its WHERE clause; it is Nothing until Filter is set, and VB string
    ''' concatenation treats that as empty.
    ''' </summary>
    Private filterString As String
    Private filterStringCond As String
    ''' <summary>
    ''' Ascending and reversed ORDER BY text built from Order; the SQL built in this class uses
    ''' orderString.
    ''' </summary>
    Private orderString As String
    Private reverseOrderString As String
    Private orderArray As ArrayList
    ''' <summary>
    ''' A one-element parameter array that holds the asset id of the last typed fill or count; the
    ''' overloads without an id parse it back from here.
    ''' </summary>
    Private fillDataParameters() As DbParameter
    Private roweaAssetAttachment As vwAssetAttachmentDataSet.eaAssetAttachmentRow
    Private AV8intAsse As Integer
    Private m_RecordCount As Integer
    ''' <summary>
    ''' Per-column buffers and null flags that are filled for each fetched row before being copied
    ''' into the data row; Initialize resets them.
    ''' </summary>
    Private m_AssetAttachmentID As Int64
    Private m_AssetID As Int64
    Private m_AttachmentTypeID As Int64
    Private scmdbuf As String
    Private m_WhereString As String
    Private sWhereSep As String
    Private m__AssetAttachmentIDIsNull As Boolean
    Private m__AssetIDIsNull As Boolean
    Private m__AssetAttachmentFileNameIsNull As Boolean
    Private m__AttachmentTypeDescriptionIsNull As Boolean
    Private m__AttachmentTypeIDIsNull As Boolean
    Private m_AssetAttachmentFileName As String
    Private m_AttachmentTypeDescription As String
    ''' <summary>
    ''' A SQL Server data store that uses the System.Data.SqlClient provider, the configured
    ''' connection string and the named thread slot for transactions; it is created once per adapter
    ''' instance, and Cleanup disposes it.
    ''' </summary>
    Private dsDefault As New DataStore(New SqlServer2005Handler(), "System.Data.SqlClient", Configuration.ConnectionString, DeklaritTransaction.TransactionSlotName)

    Private resourceManager As System.Resources.ResourceManager
    Private resourceManagerTables As System.Resources.ResourceManager


    Private connDefault As Deklarit.Data.ReadWriteConnection
    Private cmeaAssetAttachmentSelect1 As Deklarit.Data.ReadWriteCommand
    Private eaAssetAttachmentSelect1 As System.Data.IDataReader
    Private cmeaAssetAttachmentSelect2 As Deklarit.Data.ReadWriteCommand
    Private eaAssetAttachmentSelect2 As System.Data.IDataReader


    ''' <summary>
    ''' Sets the default order, ascending on AssetID, and precomputes its ORDER BY text.
    ''' </summary>
    Public Sub New()
        Init_order_Eaassetattachment()
        orderString = GetOrderString(Order, True)
        reverseOrderString = GetOrderString(Order, False)
    End Sub
    Public Property Transaction() As IDbTransaction
        Get
            Return daCurrentTransaction
        End Get
        Set(ByVal Value As IDbTransaction)
            daCurrentTransaction = Value
        End Set
    End Property


    Public Property Order() As ArrayList
        Get
            Return orderArray
        End Get
        Set(ByVal Value As ArrayList)
            orderArray = Value
        End Set
    End Property


    ''' <summary>
    ''' Joins the order attributes into an ORDER BY clause. An attribute gets DESC when its own
    ''' direction differs from AscendingOrder, so passing False reverses every attribute. With the
    ''' default single ascending AssetID entry, True gives " ORDER BY  TM1.[AssetID]" and False
    ''' gives " ORDER BY  TM1.[AssetID] DESC"; an empty list gives an empty string.
    ''' </summary>
    Public Shared Function GetOrderString(ByVal ListOrder As ArrayList, ByVal AscendingOrder As Boolean) As String
        Dim ordAttr As OrderAttribute
        Dim resString As String = ""
        Dim sep As String = ""
        If ListOrder.Count > 0 Then
            sep = " ORDER BY "
        End If
        For Each ordAttr In ListOrder
            If ordAttr.OrderAttributeAscending = AscendingOrder Then
                resString = resString + sep + " " + ordAttr.OrderAttributeString
            Else
                resString = resString + sep + " " + ordAttr.OrderAttributeString + " DESC"
            End If
            ' Each attribute after the first is separated by a comma instead of the ORDER BY
            ' keyword.
            sep = ", "
        Next
        Return resString
    End Function


    ''' <summary>
    ''' The adapter does its own column mapping, so it reports Passthrough and discards any value
    ''' that is set.
    ''' </summary>
    Property MissingMappingAction() As System.Data.MissingMappingAction Implements System.Data.IDataAdapter.MissingMappingAction
        Get
            Return System.Data.MissingMappingAction.Passthrough
        End Get
        Set(ByVal Value As System.Data.MissingMappingAction)
            ' Just ignore it
        End Set
    End Property

    Property MissingSchemaAction() As System.Data.MissingSchemaAction Implements System.Data.IDataAdapter.MissingSchemaAction
        Get
            Return System.Data.MissingSchemaAction.Ignore
        End Get
        Set(ByVal Value As System.Data.MissingSchemaAction)
            ' Just ignore it
        End Set
    End Property

    ''' <summary>
    ''' Each read returns a new, empty collection, so mappings added to it have no effect.
    ''' </summary>
    ReadOnly Property TableMappings() As System.Data.ITableMappingCollection Implements System.Data.IDataAdapter.TableMappings
        Get
            TableMappings = New DataTableMappingCollection
        End Get
    End Property

    ''' <summary>
    ''' Returns the tables already in the data set and leaves their schema unchanged; schemaType is
    ''' not used.
    ''' </summary>
    Public Overridable Function FillSchema(ByVal dataSet As System.Data.DataSet, ByVal schemaType As System.Data.SchemaType) As System.Data.DataTable() Implements System.Data.IDataAdapter.FillSchema
        Dim tables(dataSet.Tables.Count - 1) As DataTable
        dataSet.Tables.CopyTo(tables, 0)
        Return tables
    End Function

    ''' <summary>
    ''' The adapter only reads, so every Update call throws.
    ''' </summary>
    Public Overridable Function Update(ByVal dataSet As System.Data.DataSet) As Integer Implements System.Data.IDataAdapter.Update
        Throw New InvalidOperationException
    End Function

    ''' <summary>
    ''' On the first call, creates the single Int32 intAssetID parameter through the SqlClient
    ''' provider factory; later calls return the same array. The parameter's value stays unset until
    ''' SetFillParameters runs.
    ''' </summary>
    Public Overridable Function GetFillParameters() As System.Data.IDataParameter() Implements System.Data.IDataAdapter.GetFillParameters
        If fillDataParameters Is Nothing Then
            Dim providerFactory As DbProviderFactory = DbProviderFactories.GetFactory("System.Data.SqlClient")
            Dim param1 As DbParameter = providerFactory.CreateParameter()
            param1.ParameterName = "intAssetID"
            param1.DbType = DbType.Int32
            Me.fillDataParameters = New DbParameter() {param1}
        End If
        Return fillDataParameters
    End Function

    ''' <summary>
    ''' The parameter array is created on first use, and every call stores the given id in it.
    ''' </summary>
    Private Sub SetFillParameters(ByVal intAssetID As Integer)
        If fillDataParameters Is Nothing Then
            GetFillParameters()
        End If
        fillDataParameters(0).Value = intAssetID
    End Sub

    ''' <summary>
    ''' Fills the whole result for one asset. Initialize must come first because it clears
    ''' AV8intAsse and picks up the thread-slot transaction that is used for the connection. Returns
    ''' 0 whatever the number of rows.
    ''' </summary>
    Public Overridable Function Fill(ByVal dataSet As vwAssetAttachmentDataSet, ByVal intAssetID As Integer) As Integer Implements IvwAssetAttachmentDataAdapter.Fill
        'Initialize working variables
        Initialize()
        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)
        'Initialize parameters
        vwAssetAttachmentSet = dataSet
        SetFillParameters(intAssetID)
        ' This is set after Initialize, which would otherwise leave it at zero.
        AV8intAsse = intAssetID
        'Execute Query
        orderString = GetOrderString(Order, True)
        reverseOrderString = GetOrderString(Order, False)
        Try
            ' A start row of 0 and a max rows of -1 select the unpaged query and read until the
            ' reader is exhausted.
            executePrivate(0, -1)
        Finally
            ' Cleanup disposes the data store even when the query throws.
            Cleanup()
        End Try
        Return 0
    End Function

    ''' <summary>
    ''' Works like Fill but passes startRow and maxRows through, so executePrivate chooses TOP or
    ''' ROW_NUMBER paging.
    ''' </summary>
    Public Overridable Function FillPage(ByVal dataSet As vwAssetAttachmentDataSet, ByVal intAssetID As Integer, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer Implements IvwAssetAttachmentDataAdapter.FillPage
        'Initialize working variables
        Initialize()
        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)
        'Initialize parameters
        vwAssetAttachmentSet = dataSet
        SetFillParameters(intAssetID)
        AV8intAsse = intAssetID
        'Execute Query
        orderString = GetOrderString(Order, True)
        reverseOrderString = GetOrderString(Order, False)
        Try
            executePrivate(startRow, maxRows)
        Finally
            Cleanup()
        End Try
        Return 0
    End Function

    ''' <summary>
    ''' Counts the matching rows for the asset and also stores the id, so the Fill and FillPage
    ''' overloads without an id can reuse it. The Filter text is not part of the count query.
    ''' </summary>
    Public Overridable Function GetRecordCount(ByVal intAssetID As Integer) As Integer Implements IvwAssetAttachmentDataAdapter.GetRecordCount
        Try
            Me.SetFillParameters(intAssetID)
            Return Me.GetInternalRecordCount(intAssetID)
        Finally
            Cleanup()
        End Try
    End Function

    ''' <summary>
    ''' Does not call Initialize, so it uses whatever transaction the Transaction property already
    ''' holds.
    ''' </summary>
    Private Function GetInternalRecordCount(ByVal intAssetID As Integer) As Integer
        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)
        Dim sWhereString As String
        sWhereString = " WHERE T1.[AssetID] = @intAssetID"
        scmdbuf = "SELECT COUNT(*) FROM ([eaAssetAttachment] T1 INNER JOIN [xAttachmentType] T2 ON T2.[AttachmentTypeID] = T1.[AttachmentTypeID])" + sWhereString + "  "
        cmeaAssetAttachmentSelect1 = connDefault.GetCommand(scmdbuf, False)
        ' The parameter is added only when the command has none, so a command that already carries
        ' it does not get a second copy.
        If cmeaAssetAttachmentSelect1.IDbCommand.Parameters.Count = 0 Then
            cmeaAssetAttachmentSelect1.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@intAssetID", DbType.Int32))
        End If
        cmeaAssetAttachmentSelect1.SetParameter(0, intAssetID)
        ' Adds IgnoreEof to the flags already in the mask.
        cmeaAssetAttachmentSelect1.ErrorMask = cmeaAssetAttachmentSelect1.ErrorMask Or ErrorMask.IgnoreEof
        eaAssetAttachmentSelect1 = cmeaAssetAttachmentSelect1.FetchData()
        ' A NULL count is reported as 0.
        If eaAssetAttachmentSelect1.IsDBNull(0) Then
            m_RecordCount = 0
        Else
            m_RecordCount = eaAssetAttachmentSelect1.GetInt32(0)
        End If
        eaAssetAttachmentSelect1.Close()
        Return m_RecordCount
    End Function


    ''' <summary>
    ''' A typed data set is filled directly. Any other DataSet gets a fresh typed set that is filled
    ''' and then merged into it, so its own tables receive the rows. Both paths use the asset id
    ''' stored by an earlier call.
    ''' </summary>
    Public Overridable Function Fill(ByVal dataSet As System.Data.DataSet) As Integer Implements System.Data.IDataAdapter.Fill, IvwAssetAttachmentDataAdapter.Fill
        vwAssetAttachmentSet = TryCast(dataSet, vwAssetAttachmentDataSet)
        If Not vwAssetAttachmentSet Is Nothing Then
            Return Fill(vwAssetAttachmentSet)
        Else
            vwAssetAttachmentSet = New vwAssetAttachmentDataSet
            Fill(vwAssetAttachmentSet)
            dataSet.Merge(vwAssetAttachmentSet)
            Return 0
        End If
    End Function

    Public Overridable Function FillPage(ByVal dataSet As System.Data.DataSet, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer Implements IvwAssetAttachmentDataAdapter.FillPage
        vwAssetAttachmentSet = TryCast(dataSet, vwAssetAttachmentDataSet)
        If Not vwAssetAttachmentSet Is Nothing Then
            Return FillPage(vwAssetAttachmentSet, startRow, maxRows)
        Else
            vwAssetAttachmentSet = New vwAssetAttachmentDataSet
            FillPage(vwAssetAttachmentSet, startRow, maxRows)
            dataSet.Merge(vwAssetAttachmentSet)
            Return 0
        End If
    End Function

    ''' <summary>
    ''' Needs an earlier call that stored an asset id, such as a typed fill with an id or
    ''' GetRecordCount; with no parameter array yet, it throws ArgumentException. The stored value
    ''' is converted to its string form and parsed back to Integer.
    ''' </summary>
    Public Overridable Function Fill(ByVal dataSet As vwAssetAttachmentDataSet) As Integer Implements IvwAssetAttachmentDataAdapter.Fill
        If Not fillDataParameters Is Nothing Then
            Fill(dataSet, Integer.Parse(fillDataParameters(0).Value.ToString))
        Else
            Throw New ArgumentException
        End If
        Return 0
    End Function

    ''' <summary>
    ''' The paged counterpart of the overload above, with the same need for a stored asset id.
    ''' </summary>
    Public Overridable Function FillPage(ByVal dataSet As vwAssetAttachmentDataSet, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer Implements IvwAssetAttachmentDataAdapter.FillPage
        If Not fillDataParameters Is Nothing Then
            FillPage(dataSet, Integer.Parse(fillDataParameters(0).Value.ToString), startRow, maxRows)
        Else
            Throw New ArgumentException
        End If
        Return 0
    End Function


    ''' <summary>
    ''' Builds one of three SELECT forms over the attachment and attachment type join and runs it
    ''' with the asset id bound. It then copies rows into the target table until the reader ends or
    ''' maxRows rows have been added.
    ''' </summary>
    Public Sub executePrivate(ByVal startRow As Integer, ByVal maxRows As Integer)
        Dim totalRecordsFetched As Integer

        ' filterString is joined directly in front of the asset condition, so a non-empty filter
        ' must supply its own trailing connector for the clause to be valid.
        m_WhereString = " WHERE " + filterString + "  TM1.[AssetID] = @intAssetID"
        ' A negative maxRows means no limit; zero or more selects one of the paged forms.
        If maxRows >= 0 Then
            If startRow = 0 Then
                ' The first page uses TOP maxRows with the normal ORDER BY; for example, maxRows
                ' 10 gives SELECT TOP 10.
                scmdbuf = "SELECT TOP " + maxRows.ToString() & "  TM1.[AssetAttachmentID], TM1.[AssetID], TM1.[AssetAttachmentFileName], T2.[AttachmentTypeDescription], TM1.[AttachmentTypeID]  FROM ([eaAssetAttachment] TM1 INNER JOIN [xAttachmentType] T2 ON T2.[AttachmentTypeID] = TM1.[AttachmentTypeID])" + m_WhereString + "" & orderString + ""
            Else
                If String.Compare(m_WhereString.TrimEnd(" "c), "".TrimEnd(" "c), False, System.Globalization.CultureInfo.CurrentCulture) = 0 Then
                    sWhereSep = " WHERE "
                Else
                    sWhereSep = " AND "
                End If
                ' Later pages number the rows with ROW_NUMBER over orderString and keep numbers
                ' startRow+1 through startRow+maxRows; for example, startRow 20 and maxRows 10
                ' select rows 21 through 30. The ORDER BY inside OVER comes from orderString, so
                ' Order must not be empty here.
                scmdbuf = " SELECT * FROM ( SELECT  TM1.[AssetAttachmentID], TM1.[AssetID], TM1.[AssetAttachmentFileName], T2.[AttachmentTypeDescription], TM1.[AttachmentTypeID], ROW_NUMBER() OVER " & _
                        " ( " & orderString & " ) AS DK_PAGENUM   " & _
                        "FROM ([eaAssetAttachment] TM1 INNER JOIN [xAttachmentType] T2 ON T2.[AttachmentTypeID] = TM1.[AttachmentTypeID]) " + _
                        m_WhereString + " ) AS DK_PAGE WHERE DK_PAGENUM BETWEEN " & (startRow + 1).ToString & " AND " & (startRow + maxRows).ToString

            End If
        Else
                ' The unpaged form, which Fill uses.
                scmdbuf = "SELECT TM1.[AssetAttachmentID], TM1.[AssetID], TM1.[AssetAttachmentFileName], T2.[AttachmentTypeDescription], TM1.[AttachmentTypeID]" & _
                        " FROM ([eaAssetAttachment] TM1 INNER JOIN [xAttachmentType] T2 ON T2.[AttachmentTypeID] = TM1.[AttachmentTypeID])" + _
                        m_WhereString + "" & orderString + " "
        End If

        cmeaAssetAttachmentSelect2 = connDefault.GetCommand(scmdbuf, False)
        If cmeaAssetAttachmentSelect2.IDbCommand.Parameters.Count = 0 Then
            cmeaAssetAttachmentSelect2.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@intAssetID", DbType.Int32))
        End If
        cmeaAssetAttachmentSelect2.SetParameter(0, AV8intAsse)
        cmeaAssetAttachmentSelect2.ErrorMask = cmeaAssetAttachmentSelect2.ErrorMask Or ErrorMask.IgnoreEof
        eaAssetAttachmentSelect2 = cmeaAssetAttachmentSelect2.FetchData()

        totalRecordsFetched = 0

        ' With maxRows -1, the count never equals the limit, so every row is read. For a page, the
        ' database already limits the rows, and the count acts as a second bound.
        While cmeaAssetAttachmentSelect2.HasMoreRows And totalRecordsFetched <> maxRows

            m_AssetAttachmentID = dsDefault.Db.GetInt64(eaAssetAttachmentSelect2, 0, m__AssetAttachmentIDIsNull)
            m_AssetID = dsDefault.Db.GetInt64(eaAssetAttachmentSelect2, 1, m__AssetIDIsNull)
            m_AssetAttachmentFileName = dsDefault.Db.GetString(eaAssetAttachmentSelect2, 2, m__AssetAttachmentFileNameIsNull)
            m_AttachmentTypeDescription = dsDefault.Db.GetString(eaAssetAttachmentSelect2, 3, m__AttachmentTypeDescriptionIsNull)
            m_AttachmentTypeID = dsDefault.Db.GetInt64(eaAssetAttachmentSelect2, 4, m__AttachmentTypeIDIsNull)

            m_AttachmentTypeDescription = dsDefault.Db.GetString(eaAssetAttachmentSelect2, 3, m__AttachmentTypeDescriptionIsNull)

            ' Each column gets DBNull when its null flag is set.
            Me.roweaAssetAttachment = vwAssetAttachmentSet.eaAssetAttachment.NeweaAssetAttachmentRow()
            Me.roweaAssetAttachment("AssetAttachmentID") = IIf(m__AssetAttachmentIDIsNull, Convert.DBNull, m_AssetAttachmentID)
            Me.roweaAssetAttachment("AssetID") = IIf(m__AssetIDIsNull, Convert.DBNull, m_AssetID)
            Me.roweaAssetAttachment("AssetAttachmentFileName") = IIf(m__AssetAttachmentFileNameIsNull, Convert.DBNull, m_AssetAttachmentFileName)
            Me.roweaAssetAttachment("AttachmentTypeDescription") = IIf(m__AttachmentTypeDescriptionIsNull, Convert.DBNull, m_AttachmentTypeDescription)
            AddRowEaassetattachment()
            totalRecordsFetched = totalRecordsFetched + 1
            ' The result of advancing the reader decides whether the loop runs again.
            cmeaAssetAttachmentSelect2.HasMoreRows = eaAssetAttachmentSelect2.Read()
        End While
        eaAssetAttachmentSelect2.Close()
        Cleanup()
    End Sub

    ''' <summary>
    ''' Disposes the shared data store; Fill and FillPage reach this both from executePrivate and
    ''' from their Finally blocks.
    ''' </summary>
    Protected Sub Cleanup()
        dsDefault.Dispose()
    End Sub


    ''' <summary>
    ''' AcceptChanges marks the new row as Unchanged, so the filled table shows no pending inserts.
    ''' </summary>
    Private Sub AddRowEaassetattachment()
        vwAssetAttachmentSet.eaAssetAttachment.AddeaAssetAttachmentRow(roweaAssetAttachment)
        roweaAssetAttachment.AcceptChanges()
    End Sub

    'PROTOTYPE DEFINITION
    Public Property Filter() As String Implements IvwAssetAttachmentDataAdapter.Filter
        Get
            Return filterCondition
        End Get
        Set(ByVal Value As String)
            ' The raw condition is kept for the getter, while executePrivate uses the processed
            ' form.
            filterCondition = Value
            filterString = QueryHelper.AddFilterString(filterCondition)
        End Set
    End Property


    'PROTOTYPE DEFINITION
    Private Sub Init_order_Eaassetattachment()
        ' The default order is ascending on AssetID.
        Order = New ArrayList
        Order.Add(New OrderAttribute(Attribute.AssetID, True))
    End Sub

    'PROTOTYPE DEFINITION
    Public Shared Function GetAttributeName(ByVal attribute As Attribute) As String
        ' Maps an Attribute to its column expression, using the enum value as the array index.
        Return attributeNames(attribute)
    End Function
    ''' <summary>
    ''' The values are indexes into attributeNames, so the two must stay in the same order.
    ''' </summary>
    Public Enum Attribute
        AssetAttachmentID = 0
        AssetID = 1
        AssetAttachmentFileName = 2
        AttachmentTypeDescription = 3
    End Enum

    ''' <summary>
    ''' One ORDER BY entry; its column text is resolved from attributeNames when it is constructed.
    ''' </summary>
    Public Class OrderAttribute
        Public OrderAttributeName As Attribute
        Public OrderAttributeAscending As Boolean
        Public OrderAttributeString As String

        Public Sub New(ByVal orderAttributeName As Attribute, ByVal orderAttributeAscending As Boolean)
            Me.OrderAttributeName = orderAttributeName
            Me.OrderAttributeAscending = orderAttributeAscending
            Me.OrderAttributeString = vwAssetAttachmentDataAdapter.attributeNames(Me.OrderAttributeName)
        End Sub

        Public Sub New(ByVal orderAttributeName As Attribute)
            Me.OrderAttributeName = orderAttributeName
            Me.OrderAttributeAscending = True
            Me.OrderAttributeString = vwAssetAttachmentDataAdapter.attributeNames(Me.OrderAttributeName)
        End Sub
    End Class

    ''' <summary>
    ''' Column expressions with the table aliases used in the SELECT statements.
    ''' </summary>
    Private Shared attributeNames() As String = {"TM1.[AssetAttachmentID]", "TM1.[AssetID]", _
            "TM1.[AssetAttachmentFileName]", "T2.[AttachmentTypeDescription]"}

    ''' <summary>
    ''' Resets every per-fill buffer and null flag. The transaction is replaced only when none is
    ''' set, so a transaction assigned through the Transaction property is kept.
    ''' </summary>
    Private Sub Initialize()
        resourceManager = Deklarit.Utils.ResourceManager.Instance
        resourceManagerTables = _
                New System.Resources.ResourceManager("Tables", Assembly.GetExecutingAssembly)

        AV8intAsse = 0
        scmdbuf = ""
        m_WhereString = ""
        m_RecordCount = 0
        sWhereSep = ""
        m__AssetAttachmentIDIsNull = False
        m_AssetAttachmentID = 0
        m__AssetIDIsNull = False
        m_AssetID = 0
        m__AssetAttachmentFileNameIsNull = False
        m_AssetAttachmentFileName = ""
        m__AttachmentTypeDescriptionIsNull = False
        m_AttachmentTypeDescription = ""
        m__AttachmentTypeIDIsNull = False
        m_AttachmentTypeID = 0

        If Transaction Is Nothing Then
            ' Reads the named thread data slot, which gives Nothing if nothing was stored there on
            ' this thread.
            Transaction = Thread.GetData(Thread.GetNamedDataSlot(DeklaritTransaction.TransactionSlotName))
        End If
    End Sub


End Class
