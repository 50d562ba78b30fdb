' Reads the active locations of one site whose name contains a given text from the eaLocation
' table into a vwLocationDataSet, acting as a read-only data adapter. Every public Fill and
' FillPage overload ends up in the overload that takes a site ID and name text. That overload
' resets per-call state in Initialize, gets a connection from the DataStore, stores the criteria
' in fields and calls executePrivate. executePrivate builds the SQL, binds the parameters and
' copies each row into the dataset. Criteria kept in fillDataParameters let the parameterless
' overloads repeat the last query, and the Order list becomes ORDER BY text before each query.
Imports System.Data.Common
Imports Deklarit.Data
Imports Deklarit.Utils


Public Class vwLocationDataAdapter
    Implements System.Data.IDataAdapter, IvwLocationDataAdapter

    ''' <summary>
    ''' Target dataset of the current fill; executePrivate and AddRowEalocation add rows to its
    ''' eaLocation table.
    ''' </summary>
    Private vwLocationSet As vwLocationDataSet
    ''' <summary>
    ''' Passed to the DataStore when a connection is requested; Initialize fills it from the named
    ''' thread data slot when nothing has been set.
    ''' </summary>
    Private daCurrentTransaction As IDbTransaction


    ''' <summary>
    ''' Raw text given to Filter; filterString holds its QueryHelper form, which executePrivate puts
    ''' into the WHERE clause.
    ''' </summary>
    Private filterCondition As String
    Private filterString As String
    Private filterStringCond As String
    Private orderString As String
    Private reverseOrderString As String
    ''' <summary>
    ''' Ordering list behind orderString; the constructor starts it with SiteID ascending.
    ''' </summary>
    Private orderArray As ArrayList

    ''' <summary>
    ''' Created lazily by GetFillParameters; index 0 holds the site ID and index 1 the name text,
    ''' which the parameterless Fill and FillPage overloads read back.
    ''' </summary>
    Private fillDataParameters() As DbParameter

    Private roweaLocation As vwLocationDataSet.eaLocationRow
    ''' <summary>
    ''' AV8intSite and AV9strLoca carry the current call's criteria from Fill or FillPage into
    ''' executePrivate.
    ''' </summary>
    Private AV8intSite As Int32
    Private m_RecordCount As Integer
    Private m_LocationID As Long
    Private m_SiteID As Long
    Private scmdbuf As String
    Private m_WhereString As String
    Private sWhereSep As String
    ''' <summary>
    ''' Null flags filled by the Db getters for each column; executePrivate uses them to write
    ''' DBNull instead of the value.
    ''' </summary>
    Private m__LocationIDIsNull As Boolean
    Private m__SiteIDIsNull As Boolean
    Private m__LocationNameIsNull As Boolean
    Private m__LocationDescriptionIsNull As Boolean
    Private m__LocationNotesIsNull As Boolean
    Private m__LocationIsActiveIsNull As Boolean
    Private m_LocationIsActive As Boolean
    Private AV9strLoca As String
    Private lV9strLoca As String
    Private m_LocationName As String
    Private m_LocationDescription As String
    Private m_LocationNotes As String
    Private dsDefault As DataStore
    Private resourceManager As System.Resources.ResourceManager
    Private resourceManagerTables As System.Resources.ResourceManager
    Private connDefault As ReadWriteConnection
    Private cmeaLocationSelect1 As ReadWriteCommand
    Private eaLocationSelect1 As IDataReader
    Private cmeaLocationSelect2 As ReadWriteCommand
    Private eaLocationSelect2 As IDataReader

    Public Sub New()
        MyBase.New()
        ' SQL Server handler, SqlClient provider and configured connection string; the slot name
        ' lets the store see a transaction kept in thread data.
        dsDefault = New DataStore(New SqlServer2005Handler, "System.Data.SqlClient", Configuration.ConnectionString, DeklaritTransaction.TransactionSlotName)
        Init_order_Ealocation()
        ' Computed here for a fresh adapter; each fill recomputes both strings, so changes to
        ' Order made later still take effect.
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

    ''' <summary>
    ''' Example: Order = [SiteID ascending] with AscendingOrder True gives " ORDER BY
    ''' TM1.[SiteID]"; with False it gives " ORDER BY  TM1.[SiteID] DESC". A second attribute is
    ''' appended after ", ".
    ''' </summary>
    Public Shared Function GetOrderString(ByVal ListOrder As ArrayList, ByVal AscendingOrder As Boolean) As String
        Dim Att As OrderAttribute
        Dim sOrder As String = ""
        Dim orderPrefix As String = ""

        ' An empty list returns "", so the query gets no ORDER BY at all.
        If ListOrder.Count > 0 Then
            orderPrefix = " ORDER BY "
        End If

        For Each Att In ListOrder
            ' Attributes whose direction equals AscendingOrder are written plain and the others
            ' get DESC, so passing False flips every direction.
            If Att.OrderAttributeAscending = AscendingOrder Then
                sOrder &= orderPrefix + " " + Att.OrderAttributeString
            Else
                sOrder &= orderPrefix + " " + Att.OrderAttributeString & " DESC"
            End If
            orderPrefix = ", "
        Next

        Return sOrder
    End Function

    Public Property Order() As ArrayList
        Get
            Return orderArray
        End Get
        Set(ByVal Value As ArrayList)
            orderArray = Value
        End Set
    End Property

    Public Property MissingMappingAction() As System.Data.MissingMappingAction Implements System.Data.IDataAdapter.MissingMappingAction
        Get
            ' Always Passthrough; the setter discards the value.
            Return System.Data.MissingMappingAction.Passthrough
        End Get
        Set(ByVal value As System.Data.MissingMappingAction)
            'This property is currently ignored.
        End Set
    End Property

    Public Property MissingSchemaAction() As System.Data.MissingSchemaAction Implements System.Data.IDataAdapter.MissingSchemaAction
        Get
            Return System.Data.MissingSchemaAction.Ignore
        End Get
        Set(ByVal value As System.Data.MissingSchemaAction)
            'This property is currently ignored.
        End Set
    End Property

    Public ReadOnly Property TableMappings() As System.Data.ITableMappingCollection Implements System.Data.IDataAdapter.TableMappings
        Get
            ' A new empty collection is returned on every call, so mappings added to it are not
            ' kept.
            'All dataset names will have the same name as the map as it is not possible
            'to rename or map the dataset names during a fill
            Return New System.Data.Common.DataTableMappingCollection
        End Get
    End Property

    Public Overridable Function FillSchema(ByVal dataSet As DataSet, ByVal schemaType As SchemaType) As DataTable() Implements System.Data.IDataAdapter.FillSchema

        ' Returns the dataset's existing tables unchanged and reads no schema from the database;
        ' schemaType is not used. An empty dataset gives a zero-length array, since the upper
        ' bound is Count - 1 = -1.
        Dim tables(dataSet.Tables.Count - 1) As DataTable
        dataSet.Tables.CopyTo(tables, 0)
        Return tables
    End Function

    Public Overridable Function Update(ByVal dataSet As DataSet) As Integer Implements System.Data.IDataAdapter.Update
        ' Writing back is not supported; every Update call throws.
        Throw New InvalidOperationException
    End Function

    'Modify this method to define what parameters should be used
    ' while running the Fill method.
    Public Overridable Function GetFillParameters() As IDataParameter() Implements System.Data.IDataAdapter.GetFillParameters

        ' Created once per adapter through the SqlClient provider factory and then reused; their
        ' Value stays unset until SetFillParameters runs.
        If fillDataParameters Is Nothing Then
            Dim dbFactory As DbProviderFactory = DbProviderFactories.GetFactory("System.Data.SqlClient")
            Dim parameterintSiteID As DbParameter = dbFactory.CreateParameter
            parameterintSiteID.ParameterName = "intSiteID"
            parameterintSiteID.DbType = DbType.Int32
            Dim parameterstrLocationName As DbParameter = dbFactory.CreateParameter
            parameterstrLocationName.ParameterName = "strLocationName"
            parameterstrLocationName.DbType = DbType.String
            fillDataParameters = New DbParameter() {parameterintSiteID, parameterstrLocationName}
        End If
        Return fillDataParameters
    End Function


    'Modify this method to set the parameters
    ' while running the Fill method.
    Private Sub SetFillParameters(ByVal intSiteID As Int32, ByVal strLocationName As String)
        ' Makes sure the array exists so indexes 0 and 1 below are valid.
        If fillDataParameters Is Nothing Then
            GetFillParameters()
        End If
        fillDataParameters(0).Value = intSiteID
        fillDataParameters(1).Value = strLocationName
    End Sub


    Public Overridable Function [Fill](ByVal dataSet As vwLocationDataSet, _
        ByVal intSiteID As Int32, _
        ByVal strLocationName As String) As Int32 Implements IvwLocationDataAdapter.Fill

        ' Initialize must run before the connection is requested, because it may take the
        ' transaction from the thread data slot.
        Initialize()
        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)
        vwLocationSet = dataSet
        ' Keeps the criteria so the parameterless Fill overloads can run this query again later.
        SetFillParameters(intSiteID, strLocationName)

        AV8intSite = intSiteID

        AV9strLoca = strLocationName
        orderString = GetOrderString(Order, True)
        reverseOrderString = GetOrderString(Order, False)

        Try

            ' startRow 0 with maxRows -1 selects every matching row, with no TOP and no paging.
            Call executePrivate(0, -1)
        Finally
            Cleanup()
        End Try
        ' Returns 0, not the number of rows loaded.
        Return 0
    End Function

    Public Overridable Function [FillPage](ByVal dataSet As vwLocationDataSet, _
        ByVal intSiteID As Int32, _
        ByVal strLocationName As String, _
        ByVal startRow As Integer, ByVal maxRows As Integer) As Int32 Implements IvwLocationDataAdapter.FillPage

        Initialize()
        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)

        vwLocationSet = dataSet
        SetFillParameters(intSiteID, strLocationName)

        AV8intSite = intSiteID

        AV9strLoca = strLocationName
        orderString = GetOrderString(Order, True)
        reverseOrderString = GetOrderString(Order, False)

        Try
            ' Example: startRow 20 and maxRows 10 load the 21st to 30th rows in Order sequence.
            Call executePrivate(startRow, maxRows)
        Finally
            Cleanup()
        End Try
        Return 0
    End Function

    Public Overridable Function GetRecordCount(ByVal intSiteID As Int32, _
        ByVal strLocationName As String) As Int32 Implements IvwLocationDataAdapter.GetRecordCount

        Try
            SetFillParameters(intSiteID, strLocationName)
            Return GetInternalRecordCount(intSiteID, strLocationName)
        Finally
            Cleanup()
        End Try
    End Function

    Private Function GetInternalRecordCount(ByVal intSiteID As Int32, _
       ByVal strLocationName As String) As Int32

        ' Initialize is not called on this path, so an unset transaction is not looked up in the
        ' thread slot.
        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)

        ' Same site, name and active conditions as executePrivate, but without the Filter text.
        Dim WhereString As String = " WHERE ([SiteID] = @intSiteID) AND ([LocationName] like '%' + @strLocationName + '%') AND ([LocationIsActive] = 1)"
        scmdbuf = "SELECT COUNT(*) FROM [eaLocation]" + WhereString + "  "
        cmeaLocationSelect1 = connDefault.GetCommand(scmdbuf, False)
        ' Parameters are added only when the command has none yet, so a command that already
        ' carries them does not get duplicates.
        If (cmeaLocationSelect1.IDbCommand.Parameters.Count = 0) Then
            cmeaLocationSelect1.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@intSiteID", DbType.Int32))
            cmeaLocationSelect1.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@strLocationName", DbType.String, 50))
        End If
        ' Trailing blanks are trimmed and the text is padded with '%' up to the 50-character
        ' parameter size, so the LIKE pattern still matches any name that contains the text.
        lV9strLoca = StringUtil.PadRight(StringUtil.RTrim(strLocationName), 50, "%")
        cmeaLocationSelect1.SetParameter(0, intSiteID)
        cmeaLocationSelect1.SetParameter(1, lV9strLoca)
        cmeaLocationSelect1.ErrorMask = cmeaLocationSelect1.ErrorMask Or CType(1, ErrorMask)
        eaLocationSelect1 = cmeaLocationSelect1.FetchData
        ' A NULL count is reported as 0.
        If eaLocationSelect1.IsDBNull(0) Then
            m_RecordCount = 0
        Else
            m_RecordCount = eaLocationSelect1.GetInt32(0)
        End If
        eaLocationSelect1.Close()
        Return m_RecordCount
    End Function


    Public Overridable Function [Fill](ByVal dataSet As DataSet) As Int32 Implements System.Data.IDataAdapter.Fill, IvwLocationDataAdapter.Fill
        ' A DataSet of any other type is filled through a new vwLocationDataSet and merged.
        vwLocationSet = TryCast(dataSet, vwLocationDataSet)

        If (Not vwLocationSet Is Nothing) Then
            ' The typed path needs criteria already stored in fillDataParameters.
            Return Fill(vwLocationSet)
        Else
            vwLocationSet = New vwLocationDataSet
            Fill(vwLocationSet)
            ' Rows are loaded into a fresh typed dataset and then merged into the caller's
            ' DataSet; the result is always 0.
            dataSet.Merge(vwLocationSet)
            Return 0
        End If
    End Function

    Public Overridable Function [FillPage](ByVal dataSet As DataSet, _
        ByVal startRow As Integer, ByVal maxRows As Integer) As Int32 Implements IvwLocationDataAdapter.FillPage
        vwLocationSet = TryCast(dataSet, vwLocationDataSet)

        If (Not vwLocationSet Is Nothing) Then
            Return FillPage(vwLocationSet, startRow, maxRows)
        Else
            vwLocationSet = New vwLocationDataSet
            FillPage(vwLocationSet, startRow, maxRows)
            dataSet.Merge(vwLocationSet)
            Return 0
        End If
    End Function


    Public Overridable Function [Fill](ByVal dataSet As vwLocationDataSet) As Int32 Implements IvwLocationDataAdapter.Fill

        ' Values are read back as text, so the site parameter must hold a value whose ToString
        ' parses as an integer (7 gives "7", then 7).
        If Not fillDataParameters Is Nothing Then
            Fill(dataSet, Integer.Parse(fillDataParameters(0).Value.ToString), fillDataParameters(1).Value.ToString)

        Else
            ' No criteria have been supplied through GetFillParameters or an earlier Fill.
            Throw New ArgumentException
        End If
        Return 0
    End Function

    Public Overridable Function [FillPage](ByVal dataSet As vwLocationDataSet, _
         ByVal startRow As Integer, ByVal maxRows As Integer) As Int32 Implements IvwLocationDataAdapter.FillPage
        If Not fillDataParameters Is Nothing Then
            FillPage(dataSet, Integer.Parse(fillDataParameters(0).Value.ToString), fillDataParameters(1).Value.ToString, startRow, maxRows)

        Else
            Throw New ArgumentException
        End If
        Return 0
    End Function

    Public Sub executePrivate(ByVal startRow As Integer, ByVal maxRows As Integer)

        ' Filter text sits between WHERE and the fixed conditions; with no filter set,
        ' filterString is Nothing and adds nothing to the string.
        m_WhereString = " WHERE " & filterString + "  (TM1.[SiteID] = @intSiteID) AND (TM1.[LocationName] like '%' + @strLocationName + '%') AND (TM1.[LocationIsActive] = 1)"

        ' There are three query shapes: TOP n for a first page, a ROW_NUMBER window for later
        ' pages, and a plain SELECT when maxRows is negative.
        If maxRows >= 0 Then
            If startRow = 0 Then
                scmdbuf = "SELECT TOP " & maxRows.ToString() + "  TM1.[LocationID], TM1.[SiteID], TM1.[LocationName], TM1.[LocationDescription], TM1.[LocationNotes], TM1.[LocationIsActive] " & _
    " FROM [eaLocation] TM1" + m_WhereString + "" + orderString & ""
            Else

                If String.Compare(m_WhereString.TrimEnd(" "c), "".TrimEnd(" "c), False, Globalization.CultureInfo.CurrentCulture) = 0 Then
                    sWhereSep = " WHERE "
                Else

                    sWhereSep = " AND "
                End If
                ' orderString carries its own ORDER BY keyword inside OVER(), so Order must not be
                ' empty here. Example: startRow 20 and maxRows 10 give BETWEEN 21 AND 30.
                scmdbuf = " SELECT * FROM ( SELECT  TM1.[LocationID], TM1.[SiteID], TM1.[LocationName], TM1.[LocationDescription], TM1.[LocationNotes], TM1.[LocationIsActive], ROW_NUMBER() OVER " & " ( " & orderString + " ) AS DK_PAGENUM  " & _
    " FROM [eaLocation] TM1 " & m_WhereString & " ) AS DK_PAGE WHERE DK_PAGENUM BETWEEN " & (startRow + 1).ToString & " AND " & (startRow + maxRows).ToString
            End If
        Else
            scmdbuf = "SELECT TM1.[LocationID], TM1.[SiteID], TM1.[LocationName], TM1.[LocationDescription], TM1.[LocationNotes], TM1.[LocationIsActive]" & _
    " FROM [eaLocation] TM1" + m_WhereString + "" + orderString & " "
        End If
        cmeaLocationSelect2 = connDefault.GetCommand(scmdbuf, False)
        If (cmeaLocationSelect2.IDbCommand.Parameters.Count = 0) Then
            cmeaLocationSelect2.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@intSiteID", DbType.Int32))
            cmeaLocationSelect2.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@strLocationName", DbType.String, 50))
        End If
        ' Uses the name text stored by Fill or FillPage, padded the same way as in
        ' GetInternalRecordCount.
        lV9strLoca = StringUtil.PadRight(StringUtil.RTrim(AV9strLoca), 50, "%")
        cmeaLocationSelect2.SetParameter(0, AV8intSite)
        cmeaLocationSelect2.SetParameter(1, lV9strLoca)
        cmeaLocationSelect2.ErrorMask = cmeaLocationSelect2.ErrorMask Or CType(1, ErrorMask)
        eaLocationSelect2 = cmeaLocationSelect2.FetchData
        Dim i As Int32 = 0
        ' The current row is read before Read is called, so the loop relies on FetchData leaving
        ' the reader on the first row with HasMoreRows set. With maxRows -1, i never equals it and
        ' the loop runs to the end.
        Do While cmeaLocationSelect2.HasMoreRows AndAlso i <> maxRows
            Me.m_LocationID = dsDefault.Db.GetInt64(eaLocationSelect2, 0, m__LocationIDIsNull)
            Me.m_SiteID = dsDefault.Db.GetInt64(eaLocationSelect2, 1, m__SiteIDIsNull)
            Me.m_LocationName = dsDefault.Db.GetString(eaLocationSelect2, 2, m__LocationNameIsNull)
            Me.m_LocationDescription = dsDefault.Db.GetString(eaLocationSelect2, 3, m__LocationDescriptionIsNull)
            Me.m_LocationNotes = dsDefault.Db.GetString(eaLocationSelect2, 4, m__LocationNotesIsNull)
            Me.m_LocationIsActive = dsDefault.Db.GetBoolean(eaLocationSelect2, 5, m__LocationIsActiveIsNull)
            ' New rows are detached until AddRowEalocation; each column gets either its value or
            ' DBNull, depending on its null flag.
            roweaLocation = vwLocationSet.eaLocation.NeweaLocationRow()
            roweaLocation.Item("LocationID") = IIf(m__LocationIDIsNull, DBNull.Value, m_LocationID)
            roweaLocation.Item("SiteID") = IIf(m__SiteIDIsNull, DBNull.Value, m_SiteID)
            roweaLocation.Item("LocationName") = IIf(m__LocationNameIsNull, DBNull.Value, m_LocationName)
            roweaLocation.Item("LocationDescription") = IIf(m__LocationDescriptionIsNull, DBNull.Value, m_LocationDescription)
            roweaLocation.Item("LocationNotes") = IIf(m__LocationNotesIsNull, DBNull.Value, m_LocationNotes)
            AddRowEalocation()
            i += 1
            ' Advances the reader; a False result ends the loop.
            cmeaLocationSelect2.HasMoreRows = eaLocationSelect2.Read
        Loop
        eaLocationSelect2.Close()
        ' Disposes the DataStore after reading; the calling Fill runs Cleanup again in its Finally
        ' block.
        Cleanup()
    End Sub

    Protected Sub Cleanup()
        dsDefault.Dispose()
    End Sub

    Private Sub AddRowEalocation()
        vwLocationSet.eaLocation.AddeaLocationRow(roweaLocation)
        ' Marks the row Unchanged, so loaded rows do not show up as pending inserts.
        roweaLocation.AcceptChanges()
    End Sub


    Public Property Filter() As String Implements IvwLocationDataAdapter.Filter
        Get
            Return filterCondition
        End Get
        Set(ByVal value As String)
            filterCondition = value
            ' Takes effect on the next fill, where executePrivate puts filterString into the WHERE
            ' clause.
            filterString = QueryHelper.AddFilterString(filterCondition)
        End Set
    End Property
    Private Sub Init_order_Ealocation()
        ' Default ordering is by SiteID ascending.
        Order = New ArrayList()
        Order.Add(New OrderAttribute(Attribute.SiteID, True))
    End Sub

    Public Shared Function GetAttributeName(ByVal attribute As Attribute) As String
        ' The enum value is used as an index, so attributeNames must list the columns in the same
        ' order as the Attribute members.
        Return attributeNames(CInt(attribute))
    End Function

    Private Shared attributeNames() As String = {"TM1.[LocationID]", _
    "TM1.[SiteID]", _
    "TM1.[LocationName]", _
    "TM1.[LocationDescription]", _
    "TM1.[LocationNotes]"}

    ''' <summary>
    ''' One ORDER BY entry; its column text is resolved from attributeNames when the entry is
    ''' constructed.
    ''' </summary>
    Public Class OrderAttribute
        Public OrderAttributeName As Attribute
        Public OrderAttributeAscending As Boolean
        Public OrderAttributeString As String

        Public Sub New(ByVal orderAttributeName As Attribute, ByVal orderAttributeAscending As Boolean)
            Me.OrderAttributeName = orderAttributeName
            Me.OrderAttributeAscending = orderAttributeAscending
            Me.OrderAttributeString = attributeNames(CInt(Me.OrderAttributeName))
        End Sub
        ''' <summary>
        ''' With no direction given, the entry sorts ascending.
        ''' </summary>
        Public Sub New(ByVal orderAttributeName As Attribute)
            Me.OrderAttributeName = orderAttributeName
            Me.OrderAttributeAscending = True
            Me.OrderAttributeString = attributeNames(CInt(Me.OrderAttributeName))
        End Sub

    End Class

    ''' <summary>
    ''' Resets every per-call field so values from an earlier fill do not carry over.
    ''' </summary>
    Private Sub Initialize()

        resourceManager = Deklarit.Utils.ResourceManager.Instance
        resourceManagerTables = New System.Resources.ResourceManager("Tables", System.Reflection.Assembly.GetExecutingAssembly)
        AV8intSite = 0

        AV9strLoca = ""

        scmdbuf = ""
        m_WhereString = ""
        lV9strLoca = ""

        m_RecordCount = 0
        sWhereSep = ""
        m__LocationIDIsNull = False
        m_LocationID = 0
        m__SiteIDIsNull = False
        m_SiteID = 0
        m__LocationNameIsNull = False
        m_LocationName = ""
        m__LocationDescriptionIsNull = False
        m_LocationDescription = ""
        m__LocationNotesIsNull = False
        m_LocationNotes = ""
        m__LocationIsActiveIsNull = False
        m_LocationIsActive = False

        ' A transaction found in the slot is stored in Transaction, so later fills on this
        ' instance keep using it instead of looking the slot up again.
        If (Transaction Is Nothing) Then
            Transaction = DirectCast(System.Threading.Thread.GetData(System.Threading.Thread.GetNamedDataSlot(DeklaritTransaction.TransactionSlotName)), IDbTransaction)
        End If
    End Sub

    ''' <summary>
    ''' Values 0 to 4 index attributeNames and the order used by OrderAttribute.
    ''' </summary>
    Public Enum Attribute
        LocationID
        SiteID
        LocationName
        LocationDescription
        LocationNotes

    End Enum

End Class
