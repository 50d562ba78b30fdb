' Reads contacts of company 1 whose first and last names contain given fragments from the
' xContacts table into a typed vwEmployeeFilterByNameDataSet, and exposes this through
' IDataAdapter. Every Fill and FillPage overload ends in the overload that takes the two names.
' That overload stores the names as fill parameters, rebuilds the ORDER BY text from Order and
' calls executePrivate, which builds the SQL, binds the padded name parameters and copies the
' rows. GetRecordCount runs a matching COUNT(*) query. The names from the last call stay in
' fillDataParameters, so a parameterless Fill reuses them, and each fill or count call ends with
' Cleanup disposing the shared DataStore.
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
Imports System.Security.Permissions
Imports System.Security
Imports System.ComponentModel

Public Class vwEmployeeFilterByNameDataAdapter

    Implements System.Data.IDataAdapter
    Implements IvwEmployeeFilterByNameDataAdapter

    Public Sub New()
        ' The DataStore is created only here, so every later Fill, FillPage and GetRecordCount on
        ' this instance works through this one object, which Cleanup disposes.
        dsDefault = New DataStore(New Deklarit.Data.SqlServer2005Handler, "System.Data.SqlClient", ZenlaRix.Configuration.ConnectionString, DeklaritTransaction.TransactionSlotName)
        Init_order_Xcontacts()
        ' orderString is the ascending form of Order and reverseOrderString the inverted one; both
        ' are recomputed on each fill, so a changed Order takes effect on the next call.
        orderString = GetOrderString(Order, True)
        reverseOrderString = GetOrderString(Order, False)
    End Sub

#Region " Transaction Property "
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
    ''' Joins the attributes with " ORDER BY " before the first and ", " before each later one,
    ''' adding " DESC" when an attribute's direction differs from AscendingOrder. For the default
    ''' list [CompanyID ascending], True gives " ORDER BY  TM1.[CompanyID]" and False gives " ORDER
    ''' BY  TM1.[CompanyID] DESC". An empty list gives "", so no ORDER BY clause is added.
    ''' </summary>
    Public Shared Function GetOrderString(ByVal ListOrder As ArrayList, ByVal AscendingOrder As Boolean) As String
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
            LinkOrder = ", "
        Next
        Return _orderString
    End Function
    Private orderString, reverseOrderString As String
    ' Key values
    ' Non key values
    Dim AV8strFirs, AV9strLast As String
    ''' <summary>
    ''' Hold the name fragments after trimming and padding with '%' to the 50-character parameter
    ''' size; these are the values actually bound to the query.
    ''' </summary>
    Dim lV8strFirs, lV9strLast As String

    ''' <summary>
    ''' Pairs an Attribute with a direction and caches its SQL column text from attributeNames at
    ''' construction, so GetOrderString only concatenates strings.
    ''' </summary>
    Public Class OrderAttribute
        Public Sub New(ByVal orderAttributeName As Attribute, ByVal orderAttributeAscending As Boolean)
            Me.OrderAttributeName = orderAttributeName
            Me.OrderAttributeAscending = orderAttributeAscending
            OrderAttributeString = attributeNames(Me.OrderAttributeName)
        End Sub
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
    ''' Records the names in fillDataParameters before counting, so a later parameterless Fill
    ''' filters on the same names. The Finally disposes the DataStore even when the query throws.
    ''' </summary>
    Public Overridable Function GetRecordCount(ByVal strFirstName As String, ByVal strLastName As String) As Integer Implements IvwEmployeeFilterByNameDataAdapter.GetRecordCount
        Try
            SetFillParameters(strFirstName, strLastName)
            GetRecordCount = GetInternalRecordCount(strFirstName, strLastName)
        Finally
            Cleanup()
        End Try
    End Function

    Private Function GetInternalRecordCount(ByVal strFirstName As String, ByVal strLastName As String) As Integer
        ' Create Command
        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)
        ' The fixed filter matches the one in executePrivate except that it has no table alias and
        ' omits the user Filter, so the count can differ from the rows a filtered Fill returns.
        Dim filterStringCond As String = " WHERE ([CompanyID] = 1) AND ([ContactFirstName] like '%' + @strFirstName + '%') AND ([ContactLastName] like '%' + @strLastName + '%')"
        scmdbuf = "SELECT COUNT(*) FROM [xContacts]" + filterStringCond + "  "
        cmxContactsSelect1 = connDefault.GetCommand(scmdbuf, False)
        ' Parameters are added only when the command has none, so a command that comes back from
        ' GetCommand already carrying its two parameters does not get them twice.
        If cmxContactsSelect1.IDbCommand.Parameters.Count = 0 Then
            cmxContactsSelect1.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@strFirstName", DbType.String, 50))
            cmxContactsSelect1.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@strLastName", DbType.String, 50))
        End If
        ' RTrim drops trailing spaces and PadRight fills with '%' up to 50 characters; for example
        ' "Ann " becomes "Ann" followed by 47 '%' characters. Inside LIKE '%' + @p + '%' the
        ' padding acts as extra wildcards.
        lV8strFirs = StringUtil.PadRight(StringUtil.RTrim(strFirstName), 50, "%")
        lV9strLast = StringUtil.PadRight(StringUtil.RTrim(strLastName), 50, "%")
        cmxContactsSelect1.SetParameter(0, lV8strFirs)
        cmxContactsSelect1.SetParameter(1, lV9strLast)
        cmxContactsSelect1.ErrorMask = cmxContactsSelect1.ErrorMask Or Deklarit.Data.ErrorMask.SingleRow
        xContactsSelect1 = cmxContactsSelect1.FetchData()
        ' A NULL count is reported as 0 rather than throwing on GetInt32.
        If xContactsSelect1.IsDBNull(0) Then
            m_RecordCount = 0
        Else
            m_RecordCount = xContactsSelect1.GetInt32(0)
        End If
        xContactsSelect1.Close()
        Return m_RecordCount
    End Function

    ''' <summary>
    ''' A DataSet of another type is filled through a new vwEmployeeFilterByNameDataSet
    ''' that is then merged into it. The return value is 0, not a row count.
    ''' </summary>
    Public Overridable Function Fill(ByVal dataSet As System.Data.DataSet) As Integer Implements System.Data.IDataAdapter.Fill, IvwEmployeeFilterByNameDataAdapter.Fill
        ' When the caller's DataSet is already the typed set, rows go straight into it and the
        ' call returns whatever the typed overload returns.
        Me.vwEmployeeFilterByNameSet = TryCast(dataSet, vwEmployeeFilterByNameDataSet)
        If Not vwEmployeeFilterByNameSet Is Nothing Then
            Return Fill(vwEmployeeFilterByNameSet)
        Else
            Me.vwEmployeeFilterByNameSet = New vwEmployeeFilterByNameDataSet()
            Fill(vwEmployeeFilterByNameSet)
            dataSet.Merge(vwEmployeeFilterByNameSet)
            Return 0
        End If
    End Function


#Region " FillPage() "
    ''' <summary>
    ''' Same dispatch as Fill(DataSet), with a row window passed on to the typed FillPage.
    ''' </summary>
    Public Overridable Function FillPage(ByVal dataSet As System.Data.DataSet, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer Implements IvwEmployeeFilterByNameDataAdapter.FillPage
        Me.vwEmployeeFilterByNameSet = TryCast(dataSet, vwEmployeeFilterByNameDataSet)
        If Not vwEmployeeFilterByNameSet Is Nothing Then
            Return FillPage(vwEmployeeFilterByNameSet, startRow, maxRows)
        Else
            Me.vwEmployeeFilterByNameSet = New vwEmployeeFilterByNameDataSet()
            FillPage(vwEmployeeFilterByNameSet, startRow, maxRows)
            dataSet.Merge(vwEmployeeFilterByNameSet)
            Return 0
        End If
    End Function
#End Region

    Public Overridable Function Fill(ByVal dataSet As vwEmployeeFilterByNameDataSet) As Integer Implements IvwEmployeeFilterByNameDataAdapter.Fill
        ' fillDataParameters exists only after GetFillParameters, GetRecordCount or a named
        ' Fill/FillPage has run; before that, there are no names to filter on and an
        ' ArgumentException is thrown.
        If Not fillDataParameters Is Nothing Then
            Fill(dataSet, fillDataParameters(0).Value.ToString(), fillDataParameters(1).Value.ToString())
        Else
            Throw New ArgumentException()
        End If
        Return 0
    End Function

    Public Overridable Function FillPage(ByVal dataSet As vwEmployeeFilterByNameDataSet, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer Implements IvwEmployeeFilterByNameDataAdapter.FillPage
        If Not fillDataParameters Is Nothing Then
            FillPage(dataSet, fillDataParameters(0).Value.ToString(), fillDataParameters(1).Value.ToString(), startRow, maxRows)
        Else
            Throw New ArgumentException()
        End If
        Return 0
    End Function


#Region " Fill() "

    Public Overridable Function Fill(ByVal dataSet As vwEmployeeFilterByNameDataSet, ByVal strFirstName As String, ByVal strLastName As String) As Integer Implements IvwEmployeeFilterByNameDataAdapter.Fill
        ' Initialize resets the working fields and picks up the thread's transaction before the
        ' connection is taken, so it must come first.
        Initialize()
        ' Create Command
        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)
        Me.vwEmployeeFilterByNameSet = dataSet
        SetFillParameters(strFirstName, strLastName)
        AV8strFirs = strFirstName
        AV9strLast = strLastName
        ' Recomputed here so that changes made to the Order list after construction are reflected
        ' in the query.
        orderString = GetOrderString(Order, True)
        reverseOrderString = GetOrderString(Order, False)
        Try
            ' startRow 0 with maxRows -1 selects the unpaged query in executePrivate, and because
            ' RowCount never equals -1 the read loop runs until the reader is exhausted.
            executePrivate(0, -1)
        Finally
            Cleanup()
        End Try
        Return 0
    End Function

    Public Overridable Function FillPage(ByVal dataSet As vwEmployeeFilterByNameDataSet, ByVal strFirstName As String, ByVal strLastName As String, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer Implements IvwEmployeeFilterByNameDataAdapter.FillPage
        Initialize()
        ' Create Command
        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)
        Me.vwEmployeeFilterByNameSet = dataSet
        SetFillParameters(strFirstName, strLastName)
        AV8strFirs = strFirstName
        AV9strLast = strLastName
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
    ''' Builds one of three SELECTs from startRow and maxRows, binds the padded name parameters, and
    ''' appends each fetched row to the dataset's xContacts table. The caller must have set
    ''' connDefault, AV8strFirs, AV9strLast and orderString first.
    ''' </summary>
    Public Sub executePrivate(ByVal startRow As Integer, ByVal maxRows As Integer)
        ' filterString, set through the Filter property, is spliced in before the fixed
        ' conditions. When no filter was set it is Nothing, which VB string concatenation treats
        ' as empty.
        m_WhereString = " WHERE " + filterString + "  (TM1.[CompanyID] = 1) AND (TM1.[ContactFirstName] like '%' + @strFirstName + '%') AND (TM1.[ContactLastName] like '%' + @strLastName + '%')"
        ' Create Command

        ' Paging implementation
        If maxRows >= 0 Then
            ' For the first page a TOP clause is enough; for example maxRows 10 gives "SELECT TOP
            ' 10 ...".
            If startRow = 0 Then
                scmdbuf = "SELECT TOP " & maxRows.ToString() & "  TM1.[ContactID], TM1.[ContactFirstName], TM1.[ContactLastName], TM1.[CompanyID]  FROM [xContacts] TM1" & m_WhereString + "" & orderString & ""
            Else
                If String.Compare(m_WhereString.TrimEnd(" "c), "".TrimEnd(" "c), False, CultureInfo.CurrentCulture) = 0 Then
                    sWhereSep = " WHERE "
                Else
                    sWhereSep = " AND "
                End If
                ' Later pages number rows with ROW_NUMBER over orderString and keep a window; for
                ' example startRow 20 and maxRows 10 keep DK_PAGENUM BETWEEN 21 AND 30.
                scmdbuf = " SELECT * FROM ( SELECT  TM1.[ContactID], TM1.[ContactFirstName], TM1.[ContactLastName], TM1.[CompanyID], ROW_NUMBER() OVER  ( " + orderString + " ) AS DK_PAGENUM   FROM [xContacts] TM1 " + m_WhereString + " ) AS DK_PAGE WHERE DK_PAGENUM BETWEEN " & (startRow + 1).ToString() & " AND " & (startRow + maxRows).ToString() & " "
            End If
        Else
            ' this was the standard code before paging was implemented
            scmdbuf = "SELECT TM1.[ContactID], TM1.[ContactFirstName], TM1.[ContactLastName], TM1.[CompanyID] FROM [xContacts] TM1" + m_WhereString + "" + orderString + " "
        End If
        ' end of paging
        cmxContactsSelect2 = connDefault.GetCommand(scmdbuf, False)
        If cmxContactsSelect2.IDbCommand.Parameters.Count = 0 Then
            cmxContactsSelect2.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@strFirstName", DbType.String, 50))
            cmxContactsSelect2.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@strLastName", DbType.String, 50))
        End If
        lV8strFirs = StringUtil.PadRight(StringUtil.RTrim(AV8strFirs), 50, "%")
        lV9strLast = StringUtil.PadRight(StringUtil.RTrim(AV9strLast), 50, "%")
        cmxContactsSelect2.SetParameter(0, lV8strFirs)
        cmxContactsSelect2.SetParameter(1, lV9strLast)
        cmxContactsSelect2.ErrorMask = cmxContactsSelect2.ErrorMask Or Deklarit.Data.ErrorMask.SingleRow
        xContactsSelect2 = cmxContactsSelect2.FetchData()
        Dim RowCount As Integer = 0
        ' HasMoreRows is checked before each row and refreshed from Read after it, and the
        ' RowCount test stops a TOP or BETWEEN page at maxRows.
        While (cmxContactsSelect2.HasMoreRows AndAlso RowCount <> maxRows)
            ' Each getter reports NULL through its ByRef flag, which the IIf calls below turn into
            ' DBNull in the row.
            m_ContactID = dsDefault.Db.GetInt64(xContactsSelect2, 0, m__ContactIDIsNull)
            m_ContactFirstName = dsDefault.Db.GetString(xContactsSelect2, 1, m__ContactFirstNameIsNull)
            m_ContactLastName = dsDefault.Db.GetString(xContactsSelect2, 2, m__ContactLastNameIsNull)
            m_CompanyID = dsDefault.Db.GetInt64(xContactsSelect2, 3, m__CompanyIDIsNull)
            rowxContacts = vwEmployeeFilterByNameSet.xContacts.NewxContactsRow()
            rowxContacts.Item("ContactID") = IIf(m__ContactIDIsNull, System.Convert.DBNull, m_ContactID)
            rowxContacts.Item("ContactFirstName") = IIf(m__ContactFirstNameIsNull, System.Convert.DBNull, m_ContactFirstName)
            rowxContacts.Item("ContactLastName") = IIf(m__ContactLastNameIsNull, System.Convert.DBNull, m_ContactLastName)
            AddRowXcontacts()
            RowCount += 1
            cmxContactsSelect2.HasMoreRows = xContactsSelect2.Read()
        End While
        xContactsSelect2.Close()
        ' Disposes the DataStore here as well, so the Cleanup in the calling Fill's Finally runs a
        ' second time.
        Cleanup()
    End Sub

    Protected Sub Cleanup()
        dsDefault.Dispose()
    End Sub

    ''' <summary>
    ''' AcceptChanges marks the new row Unchanged, so the filled dataset has no pending Added rows.
    ''' </summary>
    Private Sub AddRowXcontacts()
        vwEmployeeFilterByNameSet.xContacts.AddxContactsRow(rowxContacts)
        rowxContacts.AcceptChanges()
    End Sub
#End Region

#Region " Filter Property "
    ''' <summary>
    ''' The setter stores the raw condition and the QueryHelper form used in executePrivate's WHERE
    ''' clause; GetRecordCount ignores it.
    ''' </summary>
    Public Property Filter() As String Implements IvwEmployeeFilterByNameDataAdapter.Filter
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
    ''' The default sort is CompanyID ascending; assigning Order or editing this list replaces it.
    ''' </summary>
    Private Sub Init_order_Xcontacts()
        Me.Order = New ArrayList()
        Order.Add(New OrderAttribute(Attribute.CompanyID, True))
    End Sub
#End Region

#Region " Attribute names "

    ''' <summary>
    ''' Indexed by the Attribute enum's value, so its order must match the enum declaration; for
    ''' example ContactLastName = 3 maps to "TM1.[ContactLastName]".
    ''' </summary>
    Private Shared attributeNames() As String = New String() {"TM1.[CompanyID]", "TM1.[ContactID]", "TM1.[ContactFirstName]", "TM1.[ContactLastName]"}

    Public Enum Attribute
        ''' <summary>
        '''   <para>xContacts.CompanyID</para>
        ''' </summary>
        CompanyID
        ''' <summary>
        '''   <para>xContacts.ContactID</para>
        ''' </summary>
        ContactID
        ''' <summary>
        '''   <para>xContacts.ContactFirstName</para>
        ''' </summary>
        ContactFirstName
        ''' <summary>
        '''   <para>xContacts.ContactLastName</para>
        ''' </summary>
        ContactLastName
    End Enum

    Public Shared Function GetAttributeName(ByVal attribute As Attribute) As String
        Return attributeNames(attribute)
    End Function
#End Region

    ''' <summary>
    ''' Resets every working field and, if no Transaction was assigned, takes the one stored in the
    ''' thread's named data slot. Once taken, that transaction stays on the instance for later
    ''' calls.
    ''' </summary>
    Private Sub Initialize()
        resourceManager = Deklarit.Utils.ResourceManager.Instance
        resourceManagerTables = New System.Resources.ResourceManager("Tables", System.Reflection.Assembly.GetExecutingAssembly())
        ' Program variables
        AV8strFirs = ""
        AV9strLast = ""
        scmdbuf = ""
        m_WhereString = ""
        lV8strFirs = ""
        lV9strLast = ""
        ' Physical variables
        m_RecordCount = Nothing
        sWhereSep = ""
        m__ContactIDIsNull = False
        m_ContactID = Nothing
        m__ContactFirstNameIsNull = False
        m_ContactFirstName = ""
        m__ContactLastNameIsNull = False
        m_ContactLastName = ""
        m__CompanyIDIsNull = False
        m_CompanyID = Nothing
        If Transaction Is Nothing Then
            Transaction = CType(Thread.GetData(Thread.GetNamedDataSlot(DeklaritTransaction.TransactionSlotName)), IDbTransaction)
        End If
    End Sub
    ' Dataset
    Dim vwEmployeeFilterByNameSet As vwEmployeeFilterByNameDataSet
    ' Status variables
    Dim m_RecordCount As Integer
    ' Temp variables
    Dim m_ContactID As Int64
    Dim m_CompanyID As Int64
    Dim m_ContactFirstName As String
    Dim m_ContactLastName As String
    Dim scmdbuf As String
    Dim m_WhereString As String
    Dim sWhereSep As String
    ' whether each field is null
    Dim m__ContactIDIsNull As Boolean
    Dim m__ContactFirstNameIsNull As Boolean
    Dim m__ContactLastNameIsNull As Boolean
    Dim m__CompanyIDIsNull As Boolean
    ' Rowtypes
    Dim rowxContacts As vwEmployeeFilterByNameDataSet.xContactsRow
    ' Datastore attributes
    Dim dsDefault As DataStore
    Dim resourceManager As System.Resources.ResourceManager
    Dim resourceManagerTables As System.Resources.ResourceManager
    ' Connection objects
    Dim connDefault As ReadWriteConnection
    ' Command objects
    Dim cmxContactsSelect1 As ReadWriteCommand
    Dim cmxContactsSelect2 As ReadWriteCommand
    ' DataReader objects
    Dim xContactsSelect1 As IDataReader
    Dim xContactsSelect2 As IDataReader

#Region "IDataAdapter Implementation"

#Region " FillSchema() "
    ''' <summary>
    ''' Returns the DataSet's existing tables without changing its schema, and schemaType is not
    ''' used. An empty DataSet yields a zero-length array because the bound is Count - 1 = -1.
    ''' </summary>
    Public Overridable Function FillSchema(ByVal dataSet As System.Data.DataSet, ByVal schemaType As System.Data.SchemaType) As System.Data.DataTable() Implements System.Data.IDataAdapter.FillSchema
        Dim dataTables(dataSet.Tables.Count - 1) As DataTable
        dataSet.Tables.CopyTo(dataTables, 0)
        Return dataTables
    End Function
#End Region

#Region " GetFillParameters() "

    ''' <summary>
    ''' The parameter array is created once and cached, and the same array is returned each time, so
    ''' Values a caller sets on it are what the parameterless Fill and FillPage later read.
    ''' </summary>
    Public Overridable Function GetFillParameters() As System.Data.IDataParameter() Implements System.Data.IDataAdapter.GetFillParameters
        If fillDataParameters Is Nothing Then

            Dim factory As DbProviderFactory = System.Data.Common.DbProviderFactories.GetFactory("System.Data.SqlClient")
            Dim fillDataParameterFirstName As DbParameter = factory.CreateParameter()
            fillDataParameterFirstName.ParameterName = "strFirstName"
            fillDataParameterFirstName.DbType = DbType.String

            Dim fillDataParameterLastName As DbParameter = factory.CreateParameter()
            fillDataParameterLastName.ParameterName = "strLastName"
            fillDataParameterLastName.DbType = DbType.String

            fillDataParameters = New System.Data.Common.DbParameter() {fillDataParameterFirstName, fillDataParameterLastName}
        End If
        Return fillDataParameters
    End Function

    ''' <summary>
    ''' Ensures the cached array exists, then overwrites both Values; index 0 is the first name and
    ''' index 1 the last name.
    ''' </summary>
    Private Sub SetFillParameters( _
                ByVal strFirstName As String, _
                ByVal strLastName As String)
        If fillDataParameters Is Nothing Then
            GetFillParameters()
        End If
        fillDataParameters(0).Value = strFirstName
        fillDataParameters(1).Value = strLastName
    End Sub

    Private fillDataParameters() As System.Data.Common.DbParameter

#End Region

#Region " Update() Implementation "

    ''' <summary>
    ''' The adapter is read-only, so any attempt to write changes back fails.
    ''' </summary>
    Public Overridable Function Update(ByVal dataSet As System.Data.DataSet) As Integer Implements System.Data.IDataAdapter.Update
        Throw New InvalidOperationException()
    End Function
#End Region

#Region " TableMappings property "
    ''' <summary>
    ''' A new empty collection is returned on each get, so mappings added to it are not kept.
    ''' </summary>
    Public ReadOnly Property TableMappings() As System.Data.ITableMappingCollection Implements System.Data.IDataAdapter.TableMappings
        Get
            Return New Data.Common.DataTableMappingCollection()
        End Get
    End Property
#End Region

#Region " MissingMappingAction property "
    ''' <summary>
    ''' Both mapping properties report fixed values and ignore assignments.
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
