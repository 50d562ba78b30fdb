Option Strict Off
Option Explicit On

Imports System.Data.Common
Imports System.Data.SqlClient
Imports System.Reflection
Imports System.Resources
Imports System.Threading
Imports Deklarit.Data
Imports Deklarit.Utils

''' <summary>
''' Loads the active contacts of one company from the xContacts table into the xContacts table of a
''' vwContactAssignedToDataSet, either all at once or one page at a time, and can also count them.
''' The Fill and FillPage overloads that take a company id store it in a cached fill parameter and
''' in AV8intComp, and rebuild the ORDER BY text from Order. They then run executePrivate, which
''' builds the SQL, reads each row and appends it through AddRowXcontacts. The overloads without a
''' company id reuse the id held in that cached parameter, so an id-taking call must come first.
''' Filter text is placed before the fixed WHERE conditions, and Update refuses to write changes
''' back.
''' </summary>
Public Class vwContactAssignedToDataAdapter
    Implements System.Data.IDataAdapter, IvwContactAssignedToDataAdapter

    ''' <summary>
    ''' Target dataset of the current fill; each Fill or FillPage sets it before executePrivate adds
    ''' rows to it.
    ''' </summary>
    Private vwContactAssignedToSet As vwContactAssignedToDataSet

    ''' <summary>
    ''' Transaction used to obtain the connection; when it is left unset, Initialize takes one from
    ''' the thread's named transaction slot, and it then stays set for later calls.
    ''' </summary>
    Private daCurrentTransaction As System.Data.IDbTransaction

    Public Property Transaction As System.Data.IDbTransaction
        Get
            Return daCurrentTransaction
        End Get
        Set
            daCurrentTransaction = Value
        End Set
    End Property

    ''' <summary>
    ''' filterCondition holds the caller's raw Filter text, and filterString holds what
    ''' QueryHelper.AddFilterString returned for it, which executePrivate places right after WHERE.
    ''' </summary>
    Private filterCondition As String
    Private filterString As String
    Private filterStringCond As String
    ''' <summary>
    ''' ORDER BY clauses built from Order: orderString keeps each attribute's own direction, and
    ''' reverseOrderString flips every direction.
    ''' </summary>
    Dim orderString As String
    Dim reverseOrderString As String
    ''' <summary>
    ''' List of OrderAttribute items, CompanyID ascending by default; a change takes effect on the
    ''' next Fill or FillPage, which rebuild the order strings.
    ''' </summary>
    Private orderArray As ArrayList

    Public Property Order As ArrayList
        Get
            Return orderArray
        End Get
        Set(ByVal value As ArrayList)
            orderArray = value
        End Set
    End Property

    ''' <summary>
    ''' Builds an ORDER BY clause, adding DESC to each attribute whose ascending flag differs from
    ''' AscendingOrder. A list holding CompanyID ascending gives " ORDER BY  TM1.[CompanyID]" for
    ''' True and the same text plus " DESC" for False. An empty list gives an empty string, so no
    ''' ORDER BY is emitted.
    ''' </summary>
    Public Shared Function GetOrderString(ByVal ListOrder As ArrayList, ByVal AscendingOrder As Boolean) As String
        Dim OrderString As String = ""
        Dim OrderSep As String = ""
        Dim Attr As OrderAttribute
        If ListOrder.Count > 0 Then OrderSep = " ORDER BY "
        For Each Attr In ListOrder
            If Attr.OrderAttributeAscending = AscendingOrder Then
                OrderString = OrderString & OrderSep & " " & Attr.OrderAttributeString
            Else
                OrderString = OrderString & OrderSep & " " & Attr.OrderAttributeString & " DESC"
            End If
            ' Only the first attribute is preceded by ORDER BY; later ones are joined with commas.
            OrderSep = ", "
        Next
        Return OrderString
    End Function

    ''' <summary>
    ''' One sort key: the column enum, its direction, and the column text looked up once in
    ''' attributeNames when the key is constructed.
    ''' </summary>
    Public Class OrderAttribute
        Public OrderAttributeName As Attribute
        Public OrderAttributeAscending As Boolean
        Public OrderAttributeString As String

        Public Sub New(ByVal orderAttributeName As Attribute, ByVal orderAttributeAscending As Boolean)
            Me.OrderAttributeName = orderAttributeName
            Me.OrderAttributeAscending = orderAttributeAscending
            ' attributeNames is indexed by the enum's numeric value, so the enum and the array
            ' must keep the same order.
            Me.OrderAttributeString = attributeNames(Me.OrderAttributeName)
        End Sub

        ''' <summary>
        ''' Direction defaults to ascending.
        ''' </summary>
        Public Sub New(ByVal orderAttributeName As Attribute)
            Me.OrderAttributeName = orderAttributeName
            Me.OrderAttributeAscending = True
            Me.OrderAttributeString = attributeNames(Me.OrderAttributeName)
        End Sub
    End Class

    ''' <summary>
    ''' The mapping and schema action setters ignore their values; the getters always report
    ''' Passthrough and Ignore.
    ''' </summary>
    Public Property MissingMappingAction As System.Data.MissingMappingAction Implements System.Data.IDataAdapter.MissingMappingAction
        Get
            Return System.Data.MissingMappingAction.Passthrough
        End Get
        Set(ByVal Value As System.Data.MissingMappingAction)
            ' no action
        End Set
    End Property

    Public Property MissingSchemaAction As System.Data.MissingSchemaAction Implements System.Data.IDataAdapter.MissingSchemaAction
        Get
            Return System.Data.MissingSchemaAction.Ignore
        End Get
        Set(ByVal Value As System.Data.MissingSchemaAction)
            ' no action
        End Set
    End Property

    ''' <summary>
    ''' A new empty collection is returned on each read, so mappings added to it are not kept.
    ''' </summary>
    Public ReadOnly Property TableMappings As System.Data.ITableMappingCollection Implements System.Data.IDataAdapter.TableMappings
        Get
            Return New System.Data.Common.DataTableMappingCollection()
        End Get
    End Property

    ''' <summary>
    ''' Makes no database access and returns the dataset's existing tables as an array, which is
    ''' empty when the dataset has no tables.
    ''' </summary>
    Public Overridable Function FillSchema(ByVal dataSet As System.Data.DataSet, ByVal schemaType As System.Data.SchemaType) As System.Data.DataTable() Implements System.Data.IDataAdapter.FillSchema
        ' assuming the filled dataset has the correct schema
        Dim tables(dataSet.Tables.Count - 1) As System.Data.DataTable
        dataSet.Tables.CopyTo(tables, 0)
        Return tables
    End Function

    ''' <summary>
    ''' This adapter only reads, so any call to Update throws.
    ''' </summary>
    Public Overridable Function Update(ByVal dataSet As System.Data.DataSet) As Integer Implements System.Data.IDataAdapter.Update
        Throw New System.InvalidOperationException()
    End Function

    ''' <summary>
    ''' Cached single parameter holding the company id; it is created lazily and reused, so the
    ''' overloads without an id can read back the last id given.
    ''' </summary>
    Private fillDataParameters As System.Data.Common.DbParameter()

    ''' <summary>
    ''' Creates the parameter through the SqlClient provider factory on the first call only, named
    ''' intCompanyID, typed Int32 and with no value; later calls return the same array.
    ''' </summary>
    Public Overridable Function GetFillParameters() As System.Data.IDataParameter() Implements System.Data.IDataAdapter.GetFillParameters
        If fillDataParameters Is Nothing Then
            Dim dbProviderFactory = System.Data.Common.DbProviderFactories.GetFactory("System.Data.SqlClient")
            Dim selectCommandParameters0 As System.Data.Common.DbParameter = dbProviderFactory.CreateParameter()
            selectCommandParameters0.ParameterName = "intCompanyID"
            selectCommandParameters0.DbType = System.Data.DbType.Int32
            fillDataParameters = New System.Data.Common.DbParameter() {selectCommandParameters0}
        End If
        Return fillDataParameters
    End Function

    ''' <summary>
    ''' Makes sure the cached parameter exists, then stores the company id in it.
    ''' </summary>
    Private Sub SetFillParameters(ByVal intCompanyID As Int32)
        If fillDataParameters Is Nothing Then
            GetFillParameters()
        End If
        fillDataParameters(0).Value = intCompanyID
    End Sub

    ''' <summary>
    ''' Row being built in executePrivate and handed to AddRowXcontacts.
    ''' </summary>
    Private rowxContacts As vwContactAssignedToDataSet.xContactsRow

    ''' <summary>
    ''' Fills the whole result for a company. The steps run in order: reset state, get a connection,
    ''' record the target dataset and the id, rebuild the order strings from the current Order, then
    ''' query. Passing -1 as maxRows means no row limit. It always returns 0 rather than a row
    ''' count, and Cleanup runs even if the query fails.
    ''' </summary>
    Public Overridable Function Fill(ByVal dataSet As vwContactAssignedToDataSet, ByVal intCompanyID As Int32) As Integer Implements IvwContactAssignedToDataAdapter.Fill
        Initialize()
        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)

        vwContactAssignedToSet = dataSet

        SetFillParameters(intCompanyID)

        AV8intComp = intCompanyID
        orderString = GetOrderString(Order, True)
        reverseOrderString = GetOrderString(Order, False)

        Try
            executePrivate(0, -1)
            Return 0
        Finally
            Cleanup()
        End Try
    End Function

    ''' <summary>
    ''' Works like the full Fill but passes startRow and maxRows on, so executePrivate returns at
    ''' most maxRows rows after skipping startRow rows in the current order; it returns 0.
    ''' </summary>
    Public Overridable Function FillPage(ByVal dataSet As vwContactAssignedToDataSet, ByVal intCompanyID As Int32, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer Implements IvwContactAssignedToDataAdapter.FillPage
        Initialize()
        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)

        vwContactAssignedToSet = dataSet

        SetFillParameters(intCompanyID)
        AV8intComp = intCompanyID
        orderString = GetOrderString(Order, True)
        reverseOrderString = GetOrderString(Order, False)

        Try
            executePrivate(startRow, maxRows)
            Return 0
        Finally
            Cleanup()
        End Try
    End Function

    ''' <summary>
    ''' Counts through GetInternalRecordCount and releases the data store afterwards; unlike Fill,
    ''' it does not call Initialize first.
    ''' </summary>
    Public Overridable Function GetRecordCount(ByVal intCompanyID As Int32) As Integer Implements IvwContactAssignedToDataAdapter.GetRecordCount

        Try
            SetFillParameters(intCompanyID)
            Return GetInternalRecordCount(intCompanyID)
        Finally
            Cleanup()
        End Try
    End Function

    ''' <summary>
    ''' Counts the company's active contacts with a separate COUNT(*) query that applies neither the
    ''' Filter text nor the ordering, so the count can differ from a filtered Fill.
    ''' </summary>
    Private Function GetInternalRecordCount(ByVal intCompanyID As Int32) As Integer
        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)
        Dim WhereClause As String = " WHERE ([CompanyID] = @intCompanyID) AND ([ContactIsActive] = 1)"
        scmdbuf = "SELECT COUNT(*) FROM [xContacts]" & WhereClause & _
                  "  "
        cmxContactsSelect1 = connDefault.GetCommand(scmdbuf, False)
        ' Adds the parameter only when the command has none, so a command that already carries it
        ' does not get a second one; the value is then set at position 0.
        If cmxContactsSelect1.IDbCommand.Parameters.Count = 0 Then
            cmxContactsSelect1.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@intCompanyID", DbType.Int32))
        End If
        cmxContactsSelect1.SetParameter(0, intCompanyID)

        cmxContactsSelect1.ErrorMask = cmxContactsSelect1.ErrorMask Or Deklarit.Data.ErrorMask.FetchNotFound
        xContactsSelect1 = cmxContactsSelect1.FetchData()

        ' A NULL count is treated as 0.
        If xContactsSelect1.IsDBNull(0) Then
            m_RecordCount = 0
        Else
            m_RecordCount = xContactsSelect1.GetInt32(0)
        End If

        xContactsSelect1.Close()

        Return m_RecordCount
    End Function

    ''' <summary>
    ''' Accepts any DataSet. A typed vwContactAssignedToDataSet is filled directly; for any other
    ''' dataset, a new typed set is filled and then merged into it. Both paths use the company id
    ''' left in the cached fill parameter.
    ''' </summary>
    Public Overridable Function Fill(ByVal dataSet As System.Data.DataSet) As Integer Implements System.Data.IDataAdapter.Fill, IvwContactAssignedToDataAdapter.Fill
        vwContactAssignedToSet = TryCast(dataSet, vwContactAssignedToDataSet)
        If Not vwContactAssignedToSet Is Nothing Then
            Return Fill(vwContactAssignedToSet)
        Else
            vwContactAssignedToSet = New vwContactAssignedToDataSet()
            Fill(vwContactAssignedToSet)
            dataSet.Merge(vwContactAssignedToSet)
            Return 0
        End If
    End Function

    ''' <summary>
    ''' Paged counterpart of the generic Fill, with the same choice between filling directly and
    ''' merging.
    ''' </summary>
    Public Overridable Function FillPage(ByVal dataSet As System.Data.DataSet, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer Implements IvwContactAssignedToDataAdapter.FillPage
        vwContactAssignedToSet = TryCast(dataSet, vwContactAssignedToDataSet)
        If Not vwContactAssignedToSet Is Nothing Then
            Return FillPage(vwContactAssignedToSet, startRow, maxRows)
        Else
            vwContactAssignedToSet = New vwContactAssignedToDataSet()
            FillPage(vwContactAssignedToSet, startRow, maxRows)
            dataSet.Merge(vwContactAssignedToSet)
            Return 0
        End If
    End Function

    ''' <summary>
    ''' Refills using the company id from the last id-taking call: the cached parameter's value is
    ''' turned into text and parsed as Int32. Throws ArgumentException when no parameter was ever
    ''' created.
    ''' </summary>
    Public Overridable Function Fill(ByVal dataSet As vwContactAssignedToDataSet) As Integer Implements IvwContactAssignedToDataAdapter.Fill
        If Not fillDataParameters Is Nothing Then
            Fill(dataSet, Int32.Parse(fillDataParameters(0).Value.ToString()))
        Else
            Throw New ArgumentException()
        End If
        Return 0
    End Function

    ''' <summary>
    ''' Paged version of the previous overload, with the same need for a prior company id.
    ''' </summary>
    Public Overridable Function FillPage(ByVal dataSet As vwContactAssignedToDataSet, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer Implements IvwContactAssignedToDataAdapter.FillPage
        If Not fillDataParameters Is Nothing Then
            FillPage(dataSet, Int32.Parse(fillDataParameters(0).Value.ToString()), startRow, maxRows)
        Else
            Throw New ArgumentException()
        End If
        Return 0
    End Function

    ' Cursor name        : xContactsSelect2
    ' Table Name         : xContacts
    ' Where Clause       : ([CompanyID] = @intCompanyID) AND ([ContactIsActive] = 1)

    Private sWhereSep As String
    ''' <summary>
    ''' Per-row buffers: each value read from the reader, paired with a flag saying whether that
    ''' column was NULL.
    ''' </summary>
    Private m__ContactFirstNameIsNull As Boolean
    Private m_ContactFirstName As String
    Private m__ContactLastNameIsNull As Boolean
    Private m_ContactLastName As String
    Private m__CompanyIDIsNull As Boolean
    Private m_CompanyID As Int64
    Private m__ContactIDIsNull As Boolean
    Private m_ContactID As Int64
    ''' <summary>
    ''' Data store built in the constructor; Cleanup disposes it after each fill or count.
    ''' </summary>
    Private dsDefault As Deklarit.Data.DataStore
    Private resourceManager As System.Resources.ResourceManager
    Private resourceManagerTables As System.Resources.ResourceManager
    Private connDefault As Deklarit.Data.ReadWriteConnection
    Private cmxContactsSelect1 As Deklarit.Data.ReadWriteCommand
    Private xContactsSelect1 As System.Data.IDataReader
    ''' <summary>
    ''' Company id for executePrivate, set by Fill and FillPage before the query runs.
    ''' </summary>
    Private AV8intComp As Int32
    Private scmdbuf As String
    Private m_WhereString As String
    Private m_RecordCount As Int32
    Private cmxContactsSelect2 As Deklarit.Data.ReadWriteCommand
    Private xContactsSelect2 As System.Data.IDataReader
    Private m__ContactIsActiveIsNull As Boolean
    Private m_ContactIsActive As Boolean

    ''' <summary>
    ''' Builds one of three SELECTs and copies the rows into vwContactAssignedToSet. A maxRows below
    ''' 0 selects all matching rows, and startRow 0 with a limit uses TOP. Otherwise ROW_NUMBER over
    ''' orderString numbers the rows and keeps rows startRow+1 to startRow+maxRows; for example,
    ''' startRow 20 and maxRows 10 keep DK_PAGENUM 21 to 30.
    ''' </summary>
    Sub executePrivate(ByVal startRow As Integer, ByVal maxRows As Integer)
        ' filterString goes directly before the fixed company and active conditions; if Filter was
        ' never set it is Nothing, which VB concatenates as an empty string.
        m_WhereString = " WHERE " & _
                      filterString & _
                      "  (TM1.[CompanyID] = @intCompanyID) AND (TM1.[ContactIsActive] = 1)"

        If maxRows >= 0 Then
            If startRow = 0 Then
                scmdbuf = "SELECT TOP " & maxRows.ToString() & _
                          "  TM1.[ContactFirstName], TM1.[ContactLastName], TM1.[CompanyID], TM1.[ContactID], TM1.[ContactIsActive] " & _
                          " FROM [xContacts] TM1" & _
                          m_WhereString & _
                          "" & _
                          orderString & _
                          ""
            Else
                If m_WhereString.TrimEnd(New [Char]() {" "c}) = "".TrimEnd(New [Char]() {" "c}) Then
                    sWhereSep = " WHERE "
                Else
                    sWhereSep = " AND "
                End If

                ' The row numbers follow the same ORDER BY that the unpaged queries use, so pages
                ' line up with a full fill in the same order.
                scmdbuf = " SELECT * FROM ( SELECT  TM1.[ContactFirstName], TM1.[ContactLastName], TM1.[CompanyID], TM1.[ContactID], TM1.[ContactIsActive], ROW_NUMBER() OVER " & _
                          " ( " & orderString & " ) AS DK_PAGENUM " & _
                          "  FROM [xContacts] TM1 " & m_WhereString & " ) AS DK_PAGE" & _
                          " WHERE DK_PAGENUM BETWEEN " & (startRow + 1).ToString & " AND " & (startRow + maxRows).ToString()
            End If
        Else
            scmdbuf = "SELECT TM1.[ContactFirstName], TM1.[ContactLastName], TM1.[CompanyID], TM1.[ContactID], TM1.[ContactIsActive]" & _
                      " FROM [xContacts] TM1" & _
                      m_WhereString & _
                      "" & _
                      orderString & _
                      " "
        End If


        cmxContactsSelect2 = connDefault.GetCommand(scmdbuf, False)

        If cmxContactsSelect2.IDbCommand.Parameters.Count = 0 Then
            cmxContactsSelect2.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@intCompanyID", DbType.Int32))
        End If
        ' Position 0 is the @intCompanyID parameter added above.
        cmxContactsSelect2.SetParameter(0, AV8intComp)

        cmxContactsSelect2.ErrorMask = cmxContactsSelect2.ErrorMask Or Deklarit.Data.ErrorMask.FetchNotFound
        xContactsSelect2 = cmxContactsSelect2.FetchData()

        ' nRow counts copied rows; with maxRows -1 it never equals maxRows, so the loop reads
        ' until the reader has no more rows.
        Dim nRow As Int32 = 0
        While cmxContactsSelect2.HasMoreRows AndAlso nRow <> maxRows
            m_ContactFirstName = dsDefault.Db.GetString(xContactsSelect2, 0, m__ContactFirstNameIsNull)
            m_ContactLastName = dsDefault.Db.GetString(xContactsSelect2, 1, m__ContactLastNameIsNull)
            m_CompanyID = dsDefault.Db.GetInt64(xContactsSelect2, 2, m__CompanyIDIsNull)
            m_ContactID = dsDefault.Db.GetInt64(xContactsSelect2, 3, m__ContactIDIsNull)
            m_ContactIsActive = dsDefault.Db.GetBoolean(xContactsSelect2, 4, m__ContactIsActiveIsNull)

            rowxContacts = vwContactAssignedToSet.xContacts.NewxContactsRow

            ' Each NULL flag set by the reader decides between DBNull and the buffered value for
            ' its column.
            rowxContacts("ContactFirstName") = IIf(m__ContactFirstNameIsNull, DBNull.Value, m_ContactFirstName)
            rowxContacts("ContactLastName") = IIf(m__ContactLastNameIsNull, DBNull.Value, m_ContactLastName)
            rowxContacts("CompanyID") = IIf(m__CompanyIDIsNull, DBNull.Value, m_CompanyID)
            rowxContacts("ContactID") = IIf(m__ContactIDIsNull, DBNull.Value, m_ContactID)
            AddRowXcontacts()
            nRow += 1
            ' Advances the reader; a False result ends the loop when no row remains.
            cmxContactsSelect2.HasMoreRows = xContactsSelect2.Read()
        End While
        xContactsSelect2.Close()
        Cleanup()
    End Sub

    Protected Sub Cleanup()
        dsDefault.Dispose()
    End Sub

    ''' <summary>
    ''' Adds the row and accepts it, so loaded rows are marked Unchanged rather than pending
    ''' inserts.
    ''' </summary>
    Private Sub AddRowXcontacts()
        vwContactAssignedToSet.xContacts.AddxContactsRow(rowxContacts)
        rowxContacts.AcceptChanges()
    End Sub

    ''' <summary>
    ''' Setting the filter stores the raw text and its QueryHelper form; it applies to Fill and
    ''' FillPage but not to GetRecordCount.
    ''' </summary>
    Public Property Filter As String Implements IvwContactAssignedToDataAdapter.Filter
        Get
            Return filterCondition
        End Get
        Set(ByVal value As String)
            filterCondition = value
            filterString = QueryHelper.AddFilterString(filterCondition)
        End Set
    End Property

    ''' <summary>
    ''' Default sort is CompanyID ascending.
    ''' </summary>
    Private Sub Init_order_Xcontacts()
        Order = New ArrayList()
        Order.Add(New OrderAttribute(Attribute.CompanyID, True))
    End Sub

    ''' <summary>
    ''' Column text for each Attribute value, indexed by the enum's numeric value; TM1 is the alias
    ''' used in executePrivate's FROM clause.
    ''' </summary>
    Private Shared attributeNames() As String = _
    {"TM1.[ContactFirstName]", "TM1.[ContactLastName]", "TM1.[CompanyID]", "TM1.[ContactID]"}

    Public Shared Function GetAttributeName(ByVal attribute As Attribute) As String
        Return attributeNames(attribute)
    End Function

    Public Enum Attribute
        ContactFirstName
        ContactLastName
        CompanyID
        ContactID
    End Enum

    ''' <summary>
    ''' Creates the SQL Server data store from the configured connection string and the transaction
    ''' slot name, then sets the default order and precomputes the order strings.
    ''' </summary>
    Public Sub New()
        dsDefault = New Deklarit.Data.DataStore(New Deklarit.Data.SqlServer2005Handler, _
"System.Data.SqlClient", Configuration.ConnectionString, DeklaritTransaction.TransactionSlotName)
        Init_order_Xcontacts()
        Me.orderString = GetOrderString(Me.Order, True)
        Me.reverseOrderString = GetOrderString(Me.Order, False)
    End Sub

    ''' <summary>
    ''' Resets per-call fields before a fill so that values from an earlier call do not carry over.
    ''' </summary>
    Private Sub Initialize()
        resourceManager = Deklarit.Utils.ResourceManager.Instance
        resourceManagerTables = New System.Resources.ResourceManager("Tables", _
                                   System.Reflection.Assembly.GetExecutingAssembly())

        AV8intComp = 0
        scmdbuf = ""
        m_WhereString = ""
        m_RecordCount = 0

        sWhereSep = ""
        m__ContactFirstNameIsNull = False
        m_ContactFirstName = ""
        m__ContactLastNameIsNull = False
        m_ContactLastName = ""
        m__CompanyIDIsNull = False
        m_CompanyID = 0
        m__ContactIDIsNull = False
        m_ContactID = 0
        m__ContactIsActiveIsNull = False
        m_ContactIsActive = False

        ' Joins a transaction stored in the thread's named slot when none was set; once set, it
        ' remains for later calls on this adapter.
        If Transaction Is Nothing Then
            Transaction = CType(Thread.GetData(Thread.GetNamedDataSlot(DeklaritTransaction.TransactionSlotName)), System.Data.IDbTransaction)
        End If

    End Sub

End Class
