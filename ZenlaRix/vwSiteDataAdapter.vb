' Loads rows of the eaSite table into a typed vwSiteDataSet, either all at once or one page at a
' time, and counts matching rows; a row matches when its SiteName contains a search text and its
' SiteIsActive equals a flag. Each parameterized Fill or FillPage stores its arguments in the
' shared parameter array and in fields, rebuilds the ORDER BY text from Order, and calls
' executePrivate. executePrivate builds the SQL, runs it through the data store and copies each
' row into the eaSite table. The parameterless overloads replay the values kept from an earlier
' call, and the data store is disposed after each fill or count.
#Region " Imports "

Option Strict On
Option Explicit On 

Imports System
Imports System.Data
Imports System.Data.Common
Imports System.Data.SqlTypes
Imports System.Reflection
Imports System.Collections

Imports Deklarit.Utils


#End Region

''' <summary>
''' Data Adapter class for the vwSite business object.
''' </summary>
Public Class vwSiteDataAdapter
    Implements IDataAdapter
Implements IvwSiteDataAdapter


#Region " Attributes "

    ''' <summary>
    ''' Target dataset for the current fill; executePrivate and AddRowEasite write into its eaSite
    ''' table.
    ''' </summary>
    Private vwSiteSet				 As _
    ZenlaRix.vwSiteDataSet

    ''' <summary>
    ''' Passed to the data store whenever a connection is obtained; Initialize fills it from the
    ''' thread's named data slot when none has been set.
    ''' </summary>
    Private daCurrentTransaction		As	System.Data.IDbTransaction
	Private filterCondition			As String
	''' <summary>
	''' Output of AddFilterString for the Filter text, inserted right after WHERE and ahead of the
	''' fixed conditions.
	''' </summary>
	Private filterString			As String
	Private filterStringCond			As String
	Private orderString			As String
	Private reverseOrderString			As String
	''' <summary>
	''' Holds OrderAttribute items; GetOrderString casts every element to that type, so anything
	''' else in the list fails at run time.
	''' </summary>
	Private orderArray			As ArrayList
	''' <summary>
	''' Indexed by the numeric value of the Attribute enum, so the entries must stay in the same
	''' order as the enum members.
	''' </summary>
	Private Shared attributeNames ()	As String = { _
									"TM1.[SiteID]", _
                                    "TM1.[SiteName]", _
                                    "TM1.[SiteDescription]", _
                                    "TM1.[SiteNotes]"}

    ''' <summary>
    ''' Built lazily; index 0 is the site name and index 1 the active flag, and their Values are
    ''' what the parameterless Fill and FillPage overloads replay.
    ''' </summary>
    Private fillDataParameters() As DbParameter
    Private roweaSite As vwSiteDataSet.eaSiteRow
    Private m_RecordCount As Int32
    Private m_TopRowCount As Int32
    ''' <summary>
    ''' Per-row buffers filled by executePrivate, each paired with an IsNull flag that decides
    ''' whether DBNull or the value goes into the new row.
    ''' </summary>
    Private m_SiteID As Long
    Private scmdbuf As String
    Private m_WhereString As String
    Private sWhereSep As String
    Private AV9blnIsAc As Boolean
    Private m__SiteIDIsNull As Boolean
    Private m__SiteNameIsNull As Boolean
    Private m__SiteDescriptionIsNull As Boolean
    Private m__SiteNotesIsNull As Boolean
    Private m__SiteIsActiveIsNull As Boolean
    Private m_SiteIsActive As Boolean
    ''' <summary>
    ''' AV8strSite and AV9blnIsAc keep the current call's arguments for executePrivate and its
    ''' record count; lV8strSite holds the padded search text actually sent as the parameter.
    ''' </summary>
    Private AV8strSite As [String]
    Private lV8strSite As [String]
    Private m_SiteName As [String]
    Private m_SiteDescription As [String]
    Private m_SiteNotes As [String]

    Dim dsDefault As Deklarit.Data.DataStore
    Dim resourceManager As System.Resources.ResourceManager
    Dim resourceManagerTables As System.Resources.ResourceManager
    Dim connDefault As Deklarit.Data.ReadWriteConnection
    Dim cmeaSiteSelect1 As Deklarit.Data.ReadWriteCommand
    Dim eaSiteSelect1 As System.Data.IDataReader
    Dim cmeaSiteSelect2 As Deklarit.Data.ReadWriteCommand
    Dim eaSiteSelect2 As System.Data.IDataReader

#End Region


#Region " Properties and methods "

    ''' <summary>
    ''' The Order list starts empty, so the order strings computed here are empty; every fill
    ''' rebuilds them from Order.
    ''' </summary>
    Public Sub New()
        dsDefault = New Deklarit.Data.DataStore(New Deklarit.Data.SqlServer2005Handler(), "System.Data.SqlClient", ZenlaRix.Configuration.ConnectionString, DeklaritTransaction.TransactionSlotName)

        Init_order_Easite()
        orderString = GetOrderString(Order, True)
        reverseOrderString = GetOrderString(Order, False)

    End Sub

    Public Property Transaction() As IDbTransaction
        Get
            Transaction = Me.daCurrentTransaction
        End Get
        Set(ByVal Value As IDbTransaction)
            Me.daCurrentTransaction = value
        End Set
    End Property

    Public Property Order() As ArrayList
        Get
            Order = Me.orderArray
        End Get
        Set(ByVal Value As ArrayList)
            Me.orderArray = value
        End Set
    End Property

    ''' <summary>
    ''' Joins the sort keys into one ORDER BY clause; a key gets DESC when its ascending flag
    ''' differs from AscendingOrder. E.g. SiteName ascending then SiteID descending gives " ORDER BY
    ''' TM1.[SiteName],  TM1.[SiteID] DESC" for True, and with False the directions swap. An empty
    ''' list gives "".
    ''' </summary>
    Public Shared Function GetOrderString(ByVal ListOrder As ArrayList, ByVal AscendingOrder As Boolean) As String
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
            strSep = ", "
        Next currentOrder

        Return strOrder
    End Function

    ''' <summary>
    ''' The getter always reports Passthrough and the setter discards its value; MissingSchemaAction
    ''' below behaves the same way with Ignore.
    ''' </summary>
    Public Property MissingMappingAction As MissingMappingAction Implements System.Data.IDataAdapter.MissingMappingAction
        Get
            Return System.Data.MissingMappingAction.Passthrough
        End Get
        Set(value As MissingMappingAction)

        End Set
    End Property

    Public Property MissingSchemaAction As MissingSchemaAction Implements System.Data.IDataAdapter.MissingSchemaAction
        Get
            Return System.Data.MissingSchemaAction.Ignore
        End Get
        Set(value As MissingSchemaAction)

        End Set
    End Property

    ''' <summary>
    ''' A new, empty collection is returned on each access, so mappings added to it are not kept.
    ''' </summary>
    Public ReadOnly Property TableMappings As ITableMappingCollection Implements System.Data.IDataAdapter.TableMappings
        Get
            Return New DataTableMappingCollection()
        End Get
    End Property

    ''' <summary>
    ''' Returns the dataset's current tables as they are; schemaType is not consulted and nothing is
    ''' read from the database.
    ''' </summary>
    Public Overridable Function FillSchema(dataSet As DataSet, schemaType As SchemaType) As DataTable() Implements System.Data.IDataAdapter.FillSchema

        ' Create a new array with one element per table in the dataset
        Dim tableArray(dataSet.Tables.Count - 1) As DataTable

        ' Copy all existing tables into the new array
        dataSet.Tables.CopyTo(tableArray, 0)

        Return tableArray
    End Function

    ''' <summary>
    ''' Writing changes back is not supported; every call throws InvalidOperationException.
    ''' </summary>
    Public Overridable Function Update(dataSet As DataSet) As Integer Implements System.Data.IDataAdapter.Update
        Throw New InvalidOperationException
    End Function

    ''' <summary>
    ''' Creates the two parameters through the provider factory on the first call only; later calls
    ''' return the same array, so values set on it persist between fills.
    ''' </summary>
    Public Overridable Function GetFillParameters() As IDataParameter() Implements System.Data.IDataAdapter.GetFillParameters
        If fillDataParameters Is Nothing Then

            Dim dbProvider As DbProviderFactory = DbProviderFactories.GetFactory("System.Data.SqlClient")
            Dim paramstrSiteName As DbParameter
            paramstrSiteName = dbProvider.CreateParameter()
            paramstrSiteName.ParameterName = "strSiteName"
            paramstrSiteName.DbType = DbType.String
            Dim paramblnIsActive As DbParameter
            paramblnIsActive = dbProvider.CreateParameter()
            paramblnIsActive.ParameterName = "blnIsActive"
            paramblnIsActive.DbType = DbType.Boolean

            fillDataParameters = {paramstrSiteName, paramblnIsActive}

        End If

        Return fillDataParameters
    End Function

    ''' <summary>
    ''' Creates the array first if needed, then stores the arguments so the parameterless overloads
    ''' can replay them.
    ''' </summary>
    Private Sub SetFillParameters(ByVal strSiteName As String, ByVal blnIsActive As Boolean)
        If fillDataParameters Is Nothing Then
            GetFillParameters()
        End If
        fillDataParameters(0).Value = strSiteName
        fillDataParameters(1).Value = blnIsActive
    End Sub

    ''' <summary>
    ''' Resets state, opens a connection in the current transaction and loads every match; maxRows
    ''' of -1 makes executePrivate build the unpaged query. The data store is disposed in Finally
    ''' even when the query throws, and 0 is returned whatever was loaded.
    ''' </summary>
    Public Overridable Function Fill(ByVal dataSet As vwSiteDataSet, ByVal strSiteName As String, ByVal blnIsActive As Boolean) As Integer Implements IvwSiteDataAdapter.Fill
        Initialize()
        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)
        Me.vwSiteSet = dataSet
        SetFillParameters(strSiteName, blnIsActive)

        AV8strSite = strSiteName
        AV9blnIsAc = blnIsActive

        orderString = GetOrderString(Order, True)
        reverseOrderString = GetOrderString(Order, False)

        Try

            executePrivate(0, -1)


        Finally

            Me.cleanup()

        End Try

        Return 0

    End Function

    ''' <summary>
    ''' Same sequence as Fill but passes the page bounds through; startRow 20 with maxRows 10 asks
    ''' for rows 21 to 30 of the ordered result.
    ''' </summary>
    Public Overridable Function FillPage(ByVal dataSet As vwSiteDataSet, ByVal strSiteName As String, ByVal blnIsActive As Boolean, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer Implements IvwSiteDataAdapter.FillPage
        Initialize()
        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)
        Me.vwSiteSet = dataSet
        SetFillParameters(strSiteName, blnIsActive)

        AV8strSite = strSiteName
        AV9blnIsAc = blnIsActive

        orderString = GetOrderString(Order, True)
        reverseOrderString = GetOrderString(Order, False)

        Try

            executePrivate(startRow, maxRows)


        Finally

            Me.cleanup()

        End Try

        Return 0

    End Function

    ''' <summary>
    ''' Counts matches without loading rows and disposes the data store afterwards; the arguments
    ''' are also stored in the parameter array.
    ''' </summary>
    Public Overridable Function GetRecordCount(ByVal strSiteName As String, ByVal blnIsActive As Boolean) As Integer Implements IvwSiteDataAdapter.GetRecordCount
        Dim intReturnValue As Integer

        Try
            SetFillParameters(strSiteName, blnIsActive)
            intReturnValue = GetInternalRecordCount(strSiteName, blnIsActive)

        Finally

            Me.cleanup()

        End Try

        Return intReturnValue
    End Function

    ''' <summary>
    ''' Runs its own COUNT query on a connection in the current transaction; executePrivate also
    ''' calls it to size a page.
    ''' </summary>
    Private Function GetInternalRecordCount(ByVal strSiteName As String, ByVal blnIsActive As Boolean) As Integer

        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)
        ' Queries the bare table without the Filter text or the TM1 alias, so the count reflects
        ' only the two fixed conditions.
        Dim whereString As String = " WHERE ([SiteName] like '%' + @strSiteName + '%') AND ([SiteIsActive] = @blnIsActive)"

        scmdbuf = "SELECT COUNT(*) FROM [eaSite]" & whereString & "  "
        cmeaSiteSelect1 = connDefault.GetCommand(scmdbuf, False)


        ' Parameters are added only when the command has none yet, so a command that already
        ' carries them does not get duplicates.
        If cmeaSiteSelect1.IDbCommand.Parameters.Count = 0 Then
            cmeaSiteSelect1.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@strSiteName", System.Data.DbType.String, 50))
            cmeaSiteSelect1.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@blnIsActive", System.Data.DbType.Boolean))
        End If

        ' Trims trailing spaces and pads to 50 characters with '%'; "abc" becomes "abc" followed
        ' by 47 '%' characters, which still matches any name containing "abc" in the LIKE test.
        lV8strSite = StringUtil.PadRight(StringUtil.RTrim(strSiteName), 50, "%")

        cmeaSiteSelect1.SetParameter(0, lV8strSite)
        cmeaSiteSelect1.SetParameter(1, blnIsActive)
        cmeaSiteSelect1.ErrorMask = cmeaSiteSelect1.ErrorMask Or Deklarit.Data.ErrorMask.NoDataFound
        eaSiteSelect1 = cmeaSiteSelect1.FetchData()

        ' A DBNull count is read as zero.
        If eaSiteSelect1.IsDBNull(0) Then
            m_RecordCount = 0
        Else
            m_RecordCount = eaSiteSelect1.GetInt32(0)
        End If

        eaSiteSelect1.Close()

        Return m_RecordCount

    End Function

    ''' <summary>
    ''' A typed dataset is filled directly; any other dataset is filled through a temporary typed
    ''' set whose rows Merge copies into it.
    ''' </summary>
    Public Overridable Function Fill(ByVal dataSet As DataSet) As Integer Implements System.Data.IDataAdapter.Fill, IvwSiteDataAdapter.Fill
        Me.vwSiteSet = TryCast(dataSet, vwSiteDataSet)
        If Not vwSiteSet Is Nothing Then
            Return Fill(vwSiteSet)
        Else
            vwSiteSet = New vwSiteDataSet
            Fill(vwSiteSet)
            dataSet.Merge(vwSiteSet)
            Return 0
        End If

    End Function

    ''' <summary>
    ''' Same typed-or-merge approach as Fill(DataSet), applied to one page.
    ''' </summary>
    Public Overridable Function FillPage(ByVal dataSet As DataSet, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer
        Me.vwSiteSet = TryCast(dataSet, vwSiteDataSet)
        If Not vwSiteSet Is Nothing Then
            Return FillPage(vwSiteSet, startRow, maxRows)
        Else
            vwSiteSet = New vwSiteDataSet
            FillPage(vwSiteSet, startRow, maxRows)
            dataSet.Merge(vwSiteSet)
            Return 0
        End If

    End Function

    ''' <summary>
    ''' Replays the stored values; Boolean.Parse expects the flag's text to be True or False.
    ''' Without an earlier parameterized call the array is missing and ArgumentException is thrown.
    ''' </summary>
    Public Overridable Function Fill(ByVal dataSet As vwSiteDataSet) As Integer
        If (Not Me.fillDataParameters Is Nothing) Then
            Fill(dataSet, Me.fillDataParameters(0).Value.ToString, Boolean.Parse(Me.fillDataParameters(1).Value.ToString))
        Else
            Throw New ArgumentException
        End If
        Return 0
    End Function

    Public Overridable Function FillPage(ByVal dataSet As vwSiteDataSet, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer
        If (Not Me.fillDataParameters Is Nothing) Then
            FillPage(dataSet, Me.fillDataParameters(0).Value.ToString, Boolean.Parse(Me.fillDataParameters(1).Value.ToString), startRow, maxRows)
        Else
            Throw New ArgumentException
        End If
        Return 0
    End Function

    ''' <summary>
    ''' Picks one of three queries from the page bounds, binds the parameters, and reads rows into
    ''' eaSite until the reader ends or maxRows rows have been added.
    ''' </summary>
    Public Sub executePrivate(ByVal startRow As Integer, ByVal maxRows As Integer)
		
		' Because the Filter text sits between WHERE and the fixed conditions, this clause always
		' begins with WHERE.
		m_WhereString = " WHERE " & filterString & "  (TM1.[SiteName] like '%' + @strSiteName + '%') AND (TM1.[SiteIsActive] = @blnIsActive)"

        If maxRows < 0 Then scmdbuf = "SELECT TM1.[SiteID], TM1.[SiteName], TM1.[SiteDescription], TM1.[SiteNotes], TM1.[SiteIsActive] FROM [eaSite] TM1" & _
                m_WhereString & "" & _
                 orderString & " "
        ' For the first page a TOP maxRows query is enough; later pages need the nested form
        ' below.
        If maxRows >= 0 Then
            If startRow = 0 Then
                scmdbuf = "SELECT TOP " & maxRows.ToString & "  TM1.[SiteID], TM1.[SiteName], TM1.[SiteDescription], TM1.[SiteNotes], TM1.[SiteIsActive] FROM [eaSite] TM1" & _
                      m_WhereString & "" & _
                      orderString & ""
            Else
                ' m_WhereString always begins with WHERE, so this selects AND to join the NOT IN
                ' test onto it.
                If (m_WhereString.TrimEnd(" "c) = "".TrimEnd(" "c)) Then
                    sWhereSep = " WHERE "
                Else
                    sWhereSep = " AND "
                End If
                Dim lCntAux2 As Integer
                lCntAux2 = GetInternalRecordCount(AV8strSite, AV9blnIsAc)
                ' Rows actually on the page: with 25 matches, startRow 20 and maxRows 10, 25 is
                ' below 30 but not below 20, giving 5; with startRow 30 it gives 0 and the method
                ' returns without querying.
                m_TopRowCount = CType(IIf((lCntAux2 >= (startRow + maxRows)), maxRows, IIf((lCntAux2 >= startRow), lCntAux2 - startRow, 0)), Integer)
                If m_TopRowCount = 0 Then Exit Sub
                ' The inner query takes the TOP startRow matching IDs, the middle one the TOP
                ' maxRows matching IDs not among them, and the outer one reads full rows for those
                ' IDs; each level uses the same ORDER BY, so startRow 20 skips 20 IDs and keeps
                ' the next 10.
                scmdbuf = "SELECT TM1.[SiteID], TM1.[SiteName], TM1.[SiteDescription], TM1.[SiteNotes], TM1.[SiteIsActive] FROM [eaSite] TM1" & _
                " WHERE TM1.[SiteID] IN ( SELECT TOP " & maxRows.ToString & " TM1.[SiteID]  FROM [eaSite] TM1" & _
                      m_WhereString & "" & _
                     sWhereSep & "TM1.[SiteID] NOT IN ( SELECT TOP " & startRow.ToString & " TM1.[SiteID]  FROM [eaSite] TM1" & _
                      m_WhereString & "" & _
                       orderString & ")" & _
                      orderString & ")" & _
                      orderString & ""
            End If
        End If

        cmeaSiteSelect2 = connDefault.GetCommand(scmdbuf, False)

        If cmeaSiteSelect2.IDbCommand.Parameters.Count = 0 Then
            cmeaSiteSelect2.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@strSiteName", System.Data.DbType.String, 50))
            cmeaSiteSelect2.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@blnIsActive", System.Data.DbType.Boolean))
        End If

        ' Recomputed from AV8strSite because GetInternalRecordCount may have replaced lV8strSite
        ' while sizing the page.
        lV8strSite = StringUtil.PadRight(StringUtil.RTrim(AV8strSite), 50, "%")

        cmeaSiteSelect2.SetParameter(0, lV8strSite)
        cmeaSiteSelect2.SetParameter(1, AV9blnIsAc)
        cmeaSiteSelect2.ErrorMask = cmeaSiteSelect2.ErrorMask Or Deklarit.Data.ErrorMask.NoDataFound
        eaSiteSelect2 = cmeaSiteSelect2.FetchData()

        Dim rowCount As Integer = 0

        ' Stops when the command reports no more rows or rowCount reaches maxRows; with maxRows -1
        ' the count never matches, so every row is read.
        While cmeaSiteSelect2.HasMoreRows AndAlso (rowCount <> maxRows)

            m_SiteID = dsDefault.Db.GetInt64(eaSiteSelect2, 0, m__SiteIDIsNull)
            m_SiteName = dsDefault.Db.GetString(eaSiteSelect2, 1, m__SiteNameIsNull)
            m_SiteDescription = dsDefault.Db.GetString(eaSiteSelect2, 2, m__SiteDescriptionIsNull)
            m_SiteNotes = dsDefault.Db.GetString(eaSiteSelect2, 3, m__SiteNotesIsNull)
            m_SiteIsActive = dsDefault.Db.GetBoolean(eaSiteSelect2, 4, m__SiteIsActiveIsNull)

            ' A new row is filled column by column, using the null flags from the reads to choose
            ' DBNull or the value.
            roweaSite = vwSiteSet.eaSite.NeweaSiteRow

            roweaSite("SiteID") = IIf(m__SiteIDIsNull, Convert.DBNull, m_SiteID)
            roweaSite("SiteName") = IIf(m__SiteNameIsNull, Convert.DBNull, m_SiteName)
            roweaSite("SiteDescription") = IIf(m__SiteDescriptionIsNull, Convert.DBNull, m_SiteDescription)
            roweaSite("SiteNotes") = IIf(m__SiteNotesIsNull, Convert.DBNull, m_SiteNotes)

            AddRowEasite()
            rowCount += 1
            cmeaSiteSelect2.HasMoreRows = eaSiteSelect2.Read()
        End While


        eaSiteSelect2.Close()

        Cleanup()

    End Sub


    Protected Sub Cleanup()

        dsDefault.Dispose()

    End Sub

    ' add row to the table eaSite
    Private Sub AddRowEasite()

        ' Marks the added row Unchanged, so the dataset does not treat loaded rows as pending
        ' inserts.
        vwSiteSet.eaSite.AddeaSiteRow(roweaSite)
        roweaSite.AcceptChanges()

    End Sub

    ''' <summary>
    ''' Setting it stores the raw condition and the converted text that executePrivate inserts into
    ''' the WHERE clause.
    ''' </summary>
    Public Property [Filter]() As String
        Get
            [Filter] = Me.filterCondition
        End Get
        Set(ByVal Value As String)
            Me.filterCondition = value
            Me.filterString = Deklarit.Data.QueryHelper.AddFilterString(Me.filterCondition)
        End Set
    End Property

	Private Sub Init_order_Easite()

        Order = New ArrayList

	End Sub

    ''' <summary>
    ''' Maps an Attribute to its qualified column name through the enum's numeric value.
    ''' </summary>
    Public Shared Function GetAttributeName(ByVal attribute As Attribute) As String
        Return attributeNames(CInt(attribute))
    End Function

#End Region

    Public Enum Attribute
        SiteID

        SiteName

        SiteDescription

        SiteNotes

    End Enum

    ''' <summary>
    ''' One sort key for Order: the attribute, its direction and the column text GetOrderString
    ''' writes into ORDER BY; the one-argument constructor sorts ascending.
    ''' </summary>
    Public Class OrderAttribute
        Public OrderAttributeName As Attribute
        Public OrderAttributeAscending As Boolean
        Public OrderAttributeString As String

        Public Sub New(ByVal orderAttributeName As Attribute, ByVal orderAttributeAscending As Boolean)
            Me.OrderAttributeName = orderAttributeName
            Me.OrderAttributeAscending = orderAttributeAscending
            Me.OrderAttributeString = vwSiteDataAdapter.attributeNames(Me.OrderAttributeName)
        End Sub

        Public Sub New(ByVal orderAttributeName As Attribute)
            Me.OrderAttributeName = orderAttributeName
            Me.OrderAttributeAscending = True
            Me.OrderAttributeString = vwSiteDataAdapter.attributeNames(Me.OrderAttributeName)
        End Sub

    End Class

    ''' <summary>
    ''' Resets all per-call fields so values from a previous fill do not carry over. When no
    ''' transaction has been set, it takes one from the thread's named data slot, and that
    ''' transaction stays in Transaction for later calls.
    ''' </summary>
    Private Sub Initialize()
        resourceManager = Deklarit.Utils.ResourceManager.Instance
        resourceManagerTables = New System.Resources.ResourceManager("Tables", System.Reflection.Assembly.GetExecutingAssembly)

        AV8strSite = ""
        AV9blnIsAc = False
        scmdbuf = ""
        m_WhereString = ""
        lV8strSite = ""

        m_RecordCount = 0
        sWhereSep = ""

        m_TopRowCount = 0

        m__SiteIDIsNull = False
        m_SiteID = 0
        m__SiteNameIsNull = False
        m_SiteName = ""
        m__SiteDescriptionIsNull = False
        m_SiteDescription = ""
        m__SiteNotesIsNull = False
        m_SiteNotes = ""
        m__SiteIsActiveIsNull = False
        m_SiteIsActive = False

        If Transaction Is Nothing Then
            Transaction = CType(System.Threading.Thread.GetData(System.Threading.Thread.GetNamedDataSlot(DeklaritTransaction.TransactionSlotName)), System.Data.IDbTransaction)
        End If

    End Sub

End Class
