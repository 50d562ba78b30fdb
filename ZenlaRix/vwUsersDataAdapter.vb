' Counts users joined to their privilege description, or loads them into a vwUsersDataSet,
' filtered by a name substring, a description substring and the active flag. Results can be paged
' and sorted by the caller. The Fill and FillPage overloads that take a DataSet or a bare
' vwUsersDataSet reuse the filter values stored in fillDataParameters by an earlier GetRecordCount
' or four-argument call, so one of those must run first. The four-argument versions store the
' values, copy them into the AV fields, rebuild the order strings and call executePrivate, which
' builds the SQL, binds padded parameters and appends rows. Update always throws.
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
''' Read-only adapter that counts users filtered by name, privilege description and active flag, or
''' loads them into a vwUsersDataSet.
''' </summary>
Public Class vwUsersDataAdapter

    Implements System.Data.IDataAdapter
    Implements IvwUsersDataAdapter

    Public Sub New()
        ' The DataStore is created once per adapter here, and every count and fill then asks it
        ' for a connection.
        dsDefault = New DataStore(New Deklarit.Data.SqlServer2005Handler, "System.Data.SqlClient", ZenlaRix.Configuration.ConnectionString, DeklaritTransaction.TransactionSlotName)
        Init_order_Xusers()
        ' Fill and FillPage rebuild both strings from Order, so changes made to Order after
        ' construction still apply.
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
    ''' <summary>
    ''' Fill and FillPage read this list on every call. Setting it to Nothing makes GetOrderString
    ''' throw on ListOrder.Count.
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
        Dim _orderString As String = ""
        Dim LinkOrder As String = ""
        ' Only the first entry is preceded by ORDER BY, and later entries get a comma. With
        ' [UserName ascending, UserID descending] and AscendingOrder True the result is " ORDER BY
        ' TM1.[UserName],  TM1.[UserID] DESC". With False, each direction flips and DESC lands on
        ' UserName instead.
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
    ''' <summary>
    ''' orderString follows the WHERE clause in the plain and TOP queries, and sits inside
    ''' ROW_NUMBER() OVER in the windowed page.
    ''' </summary>
    Private orderString, reverseOrderString As String
    ' Key values
    ' Non key values
    Dim AV8strName, AV9strDesc As String
    Dim AV10blnIsAc As Boolean
    Dim lV8strName, lV9strDesc As String

    ''' <summary>
    ''' Pairs a column with a direction. The column text is looked up once in the constructor, by
    ''' the enum value's position in attributeNames.
    ''' </summary>
    Public Class OrderAttribute
        Public Sub New(ByVal orderAttributeName As Attribute, ByVal orderAttributeAscending As Boolean)
            Me.OrderAttributeName = orderAttributeName
            Me.OrderAttributeAscending = orderAttributeAscending
            ' Attribute.PrivilegeDescription has value 5 and maps to "T2.[PrivilegeDescription]".
            ' A value outside 0 to 5 throws IndexOutOfRangeException.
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
    ''' The filter values are stored in fillDataParameters before counting, so a later parameterless
    ''' Fill or FillPage repeats this filter. Cleanup runs even when the query fails.
    ''' </summary>
    Public Overridable Function GetRecordCount(ByVal strName As String, ByVal strDescription As String, ByVal blnIsActive As Boolean) As Integer Implements IvwUsersDataAdapter.GetRecordCount
        Try
            SetFillParameters(strName, strDescription, blnIsActive)
            GetRecordCount = GetInternalRecordCount(strName, strDescription, blnIsActive)
        Finally
            Cleanup()
        End Try
    End Function

    Private Function GetInternalRecordCount(ByVal strName As String, ByVal strDescription As String, ByVal blnIsActive As Boolean) As Integer
        ' Create Command
        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)
        ' Same fixed conditions as executePrivate, but with no Filter and no ORDER BY.
        Dim filterStringCond As String = " WHERE (T1.[UserName] like '%' + @strName + '%') AND (T2.[PrivilegeDescription] like '%' + @strDescription + '%') AND (T1.[UserIsActive] = @blnIsActive)"
        scmdbuf = "SELECT COUNT(*) FROM ([xUsers] T1 INNER JOIN [xPrivileges] T2 ON T2.[PrivilegeID] = T1.[PrivilegeID])" + filterStringCond + "  "
        cmxUsersSelect1 = connDefault.GetCommand(scmdbuf, False)
        ' Parameters are added only when the command has none. SetParameter indexes 0 to 2 follow
        ' this Add order.
        If cmxUsersSelect1.IDbCommand.Parameters.Count = 0 Then
            cmxUsersSelect1.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@strName", DbType.String, 50))
            cmxUsersSelect1.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@strDescription", DbType.String, 50))
            cmxUsersSelect1.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@blnIsActive", DbType.Boolean))
        End If
        ' Each text is right-trimmed, then '%' is added up to 50 characters, e.g. "Lee" plus 47
        ' '%'. Inside LIKE '%' + @p + '%' the padding does not narrow the match, and an empty
        ' text matches every non-null value.
        lV8strName = StringUtil.PadRight(StringUtil.RTrim(strName), 50, "%")
        lV9strDesc = StringUtil.PadRight(StringUtil.RTrim(strDescription), 50, "%")
        cmxUsersSelect1.SetParameter(0, lV8strName)
        cmxUsersSelect1.SetParameter(1, lV9strDesc)
        cmxUsersSelect1.SetParameter(2, blnIsActive)
        cmxUsersSelect1.ErrorMask = cmxUsersSelect1.ErrorMask Or Deklarit.Data.ErrorMask.SingleRow
        xUsersSelect1 = cmxUsersSelect1.FetchData()
        ' COUNT(*) returns one row even when nothing matches. A DBNull in it is still mapped to 0.
        If xUsersSelect1.IsDBNull(0) Then
            m_RecordCount = 0
        Else
            m_RecordCount = xUsersSelect1.GetInt32(0)
        End If
        xUsersSelect1.Close()
        Return m_RecordCount
    End Function

    ''' <summary>
    ''' A DataSet of another type is filled through a new vwUsersDataSet
    ''' that is then merged into it. The return value is 0, not a row count.
    ''' </summary>
    Public Overridable Function Fill(ByVal dataSet As System.Data.DataSet) As Integer Implements System.Data.IDataAdapter.Fill, IvwUsersDataAdapter.Fill
        Me.vwUsersSet = TryCast(dataSet, vwUsersDataSet)
        If Not vwUsersSet Is Nothing Then
            Return Fill(vwUsersSet)
        Else
            Me.vwUsersSet = New vwUsersDataSet()
            ' The new set is filled with the stored parameters, and Merge then copies its rows
            ' into the caller's DataSet.
            Fill(vwUsersSet)
            dataSet.Merge(vwUsersSet)
            Return 0
        End If
    End Function


#Region " FillPage() "
    ''' <summary>
    ''' Routes like Fill(DataSet). startRow and maxRows pass through unchanged to the
    ''' stored-parameter FillPage.
    ''' </summary>
    Public Overridable Function FillPage(ByVal dataSet As System.Data.DataSet, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer Implements IvwUsersDataAdapter.FillPage
        Me.vwUsersSet = TryCast(dataSet, vwUsersDataSet)
        If Not vwUsersSet Is Nothing Then
            Return FillPage(vwUsersSet, startRow, maxRows)
        Else
            Me.vwUsersSet = New vwUsersDataSet()
            FillPage(vwUsersSet, startRow, maxRows)
            dataSet.Merge(vwUsersSet)
            Return 0
        End If
    End Function
#End Region

    ''' <summary>
    ''' Uses the values held in fillDataParameters, so an earlier call must have stored them. If
    ''' none are stored, this throws ArgumentException.
    ''' </summary>
    Public Overridable Function Fill(ByVal dataSet As vwUsersDataSet) As Integer Implements IvwUsersDataAdapter.Fill
        If Not fillDataParameters Is Nothing Then
            ' Option Strict Off lets the Object in Value pass as the Boolean argument.
            Fill(dataSet, fillDataParameters(0).Value.ToString(), fillDataParameters(1).Value.ToString(), fillDataParameters(2).Value)
        Else
            Throw New ArgumentException()
        End If
        Return 0
    End Function

    ''' <summary>
    ''' Like Fill(vwUsersDataSet), this needs stored parameters and throws ArgumentException without
    ''' them.
    ''' </summary>
    Public Overridable Function FillPage(ByVal dataSet As vwUsersDataSet, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer Implements IvwUsersDataAdapter.FillPage
        If Not fillDataParameters Is Nothing Then
            FillPage(dataSet, fillDataParameters(0).Value.ToString(), fillDataParameters(1).Value.ToString(), fillDataParameters(2).Value, startRow, maxRows)
        Else
            Throw New ArgumentException()
        End If
        Return 0
    End Function


#Region " Fill() "

    ''' <summary>
    ''' Rows are appended to dataSet's xUsers table, and rows already there are not removed here.
    ''' The return value is 0 whatever was loaded.
    ''' </summary>
    Public Overridable Function Fill(ByVal dataSet As vwUsersDataSet, ByVal strName As String, ByVal strDescription As String, ByVal blnIsActive As Boolean) As Integer Implements IvwUsersDataAdapter.Fill
        ' Per-call fields are reset first, so values from an earlier fill do not leak into this
        ' one.
        Initialize()
        ' Create Command
        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)
        Me.vwUsersSet = dataSet
        ' Storing the values lets a later parameterless Fill or FillPage repeat this same filter.
        SetFillParameters(strName, strDescription, blnIsActive)
        AV8strName = strName
        AV9strDesc = strDescription
        AV10blnIsAc = blnIsActive
        orderString = GetOrderString(Order, True)
        reverseOrderString = GetOrderString(Order, False)
        Try
            ' startRow 0 with maxRows -1 selects the unpaged query. The read loop then runs until
            ' rows run out, because RowCount never equals -1.
            executePrivate(0, -1)
        Finally
            Cleanup()
        End Try
        Return 0
    End Function

    Public Overridable Function FillPage(ByVal dataSet As vwUsersDataSet, ByVal strName As String, ByVal strDescription As String, ByVal blnIsActive As Boolean, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer Implements IvwUsersDataAdapter.FillPage
        Initialize()
        ' Create Command
        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)
        Me.vwUsersSet = dataSet
        SetFillParameters(strName, strDescription, blnIsActive)
        AV8strName = strName
        AV9strDesc = strDescription
        AV10blnIsAc = blnIsActive
        orderString = GetOrderString(Order, True)
        reverseOrderString = GetOrderString(Order, False)
        Try
            ' For example, startRow 20 and maxRows 10 load the rows numbered 21 to 30 in the
            ' current Order.
            executePrivate(startRow, maxRows)
        Finally
            Cleanup()
        End Try
        Return 0
    End Function

#End Region

#Region " Helper Sub-routines "
    ''' <summary>
    ''' The connection, vwUsersSet and the AV fields must already be set, as Fill and FillPage do
    ''' before calling this.
    ''' </summary>
    Public Sub executePrivate(ByVal startRow As Integer, ByVal maxRows As Integer)
        ' filterString is inserted as is, right after WHERE and before the fixed conditions. When
        ' Filter was never set it is Nothing, which VB concatenates as an empty string.
        m_WhereString = " WHERE " + filterString + "  (TM1.[UserName] like '%' + @strName + '%') AND (T2.[PrivilegeDescription] like '%' + @strDescription + '%') AND (TM1.[UserIsActive] = @blnIsActive)"
        ' Create Command

        ' Paging implementation
        If maxRows >= 0 Then
            ' With a non-negative maxRows and startRow 0, TOP maxRows limits the rows, so maxRows
            ' 0 loads nothing. A larger startRow uses the ROW_NUMBER window, and a negative
            ' maxRows reads every match.
            If startRow = 0 Then
                scmdbuf = "SELECT TOP " & maxRows.ToString() & "  TM1.[UserID], TM1.[UserName], TM1.[UserPassword], TM1.[UserIsActive], TM1.[PrivilegeID], T2.[PrivilegeDescription]  FROM ([xUsers] TM1 INNER JOIN [xPrivileges] T2 ON T2.[PrivilegeID] = TM1.[PrivilegeID])" & m_WhereString + "" & orderString & ""
            Else
                If String.Compare(m_WhereString.TrimEnd(" "c), "".TrimEnd(" "c), False, CultureInfo.CurrentCulture) = 0 Then
                    sWhereSep = " WHERE "
                Else
                    sWhereSep = " AND "
                End If
                ' ROW_NUMBER takes its ordering from orderString inside OVER, so Order should hold
                ' at least one entry when startRow is above 0. DK_PAGENUM counts from 1, which
                ' makes startRow a 0-based offset.
                scmdbuf = " SELECT * FROM ( SELECT  TM1.[UserID], TM1.[UserName], TM1.[UserPassword], TM1.[UserIsActive], TM1.[PrivilegeID], T2.[PrivilegeDescription], ROW_NUMBER() OVER  ( " + orderString + " ) AS DK_PAGENUM   FROM ([xUsers] TM1 INNER JOIN [xPrivileges] T2 ON T2.[PrivilegeID] = TM1.[PrivilegeID]) " + m_WhereString + " ) AS DK_PAGE WHERE DK_PAGENUM BETWEEN " & (startRow + 1).ToString() & " AND " & (startRow + maxRows).ToString() & " "
            End If
        Else
            ' this was the standard code before paging was implemented
            scmdbuf = "SELECT TM1.[UserID], TM1.[UserName], TM1.[UserPassword], TM1.[UserIsActive], TM1.[PrivilegeID], T2.[PrivilegeDescription] FROM ([xUsers] TM1 INNER JOIN [xPrivileges] T2 ON T2.[PrivilegeID] = TM1.[PrivilegeID])" + m_WhereString + "" + orderString + " "
        End If
        ' end of paging
        cmxUsersSelect2 = connDefault.GetCommand(scmdbuf, False)
        ' The parameter order matches the SetParameter indexes below.
        If cmxUsersSelect2.IDbCommand.Parameters.Count = 0 Then
            cmxUsersSelect2.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@strName", DbType.String, 50))
            cmxUsersSelect2.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@strDescription", DbType.String, 50))
            cmxUsersSelect2.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@blnIsActive", DbType.Boolean))
        End If
        ' The padding is the same as in GetInternalRecordCount, applied here to the values that
        ' Fill stored in the AV fields.
        lV8strName = StringUtil.PadRight(StringUtil.RTrim(AV8strName), 50, "%")
        lV9strDesc = StringUtil.PadRight(StringUtil.RTrim(AV9strDesc), 50, "%")
        cmxUsersSelect2.SetParameter(0, lV8strName)
        cmxUsersSelect2.SetParameter(1, lV9strDesc)
        cmxUsersSelect2.SetParameter(2, AV10blnIsAc)
        cmxUsersSelect2.ErrorMask = cmxUsersSelect2.ErrorMask Or Deklarit.Data.ErrorMask.SingleRow
        ' The loop reads the current row before calling Read. FetchData is therefore relied on to
        ' leave the reader on its first row, with HasMoreRows set.
        xUsersSelect2 = cmxUsersSelect2.FetchData()
        Dim RowCount As Integer = 0
        ' The RowCount check caps the rows at maxRows even when the SQL already limits them.
        While (cmxUsersSelect2.HasMoreRows AndAlso RowCount <> maxRows)
            ' Each typed read also sets its IsNull flag, which the block below turns into DBNull.
            m_UserID = dsDefault.Db.GetInt64(xUsersSelect2, 0, m__UserIDIsNull)
            m_UserName = dsDefault.Db.GetString(xUsersSelect2, 1, m__UserNameIsNull)
            m_UserPassword = dsDefault.Db.GetString(xUsersSelect2, 2, m__UserPasswordIsNull)
            m_UserIsActive = dsDefault.Db.GetBoolean(xUsersSelect2, 3, m__UserIsActiveIsNull)
            m_PrivilegeID = dsDefault.Db.GetInt64(xUsersSelect2, 4, m__PrivilegeIDIsNull)
            m_PrivilegeDescription = dsDefault.Db.GetString(xUsersSelect2, 5, m__PrivilegeDescriptionIsNull)
            rowxUsers = vwUsersSet.xUsers.NewxUsersRow()
            ' IIf returns Object and evaluates both branches. A null column is stored as DBNull
            ' rather than as the default left in the m_ field.
            rowxUsers.Item("UserID") = IIf(m__UserIDIsNull, System.Convert.DBNull, m_UserID)
            rowxUsers.Item("UserName") = IIf(m__UserNameIsNull, System.Convert.DBNull, m_UserName)
            rowxUsers.Item("UserPassword") = IIf(m__UserPasswordIsNull, System.Convert.DBNull, m_UserPassword)
            rowxUsers.Item("UserIsActive") = IIf(m__UserIsActiveIsNull, System.Convert.DBNull, m_UserIsActive)
            rowxUsers.Item("PrivilegeID") = IIf(m__PrivilegeIDIsNull, System.Convert.DBNull, m_PrivilegeID)
            rowxUsers.Item("PrivilegeDescription") = IIf(m__PrivilegeDescriptionIsNull, System.Convert.DBNull, m_PrivilegeDescription)
            AddRowXusers()
            RowCount += 1
            cmxUsersSelect2.HasMoreRows = xUsersSelect2.Read()
        End While
        xUsersSelect2.Close()
        Cleanup()
    End Sub

    Protected Sub Cleanup()
        dsDefault.Dispose()
    End Sub

    Private Sub AddRowXusers()
        vwUsersSet.xUsers.AddxUsersRow(rowxUsers)
        ' AcceptChanges marks each loaded row Unchanged, so loaded rows do not look like pending
        ' edits.
        rowxUsers.AcceptChanges()
    End Sub
#End Region

#Region " Filter Property "
    ''' <summary>
    ''' Only executePrivate uses filterString. GetRecordCount ignores Filter, so with a Filter set
    ''' the count can differ from the rows loaded.
    ''' </summary>
    Public Property Filter() As String Implements IvwUsersDataAdapter.Filter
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
    ''' Rows come ordered by UserID unless the caller changes Order before a fill.
    ''' </summary>
    Private Sub Init_order_Xusers()
        Me.Order = New ArrayList()
        Order.Add(New OrderAttribute(Attribute.UserID, True))
    End Sub
#End Region

#Region " Attribute names "

    ''' <summary>
    ''' The array positions follow the Attribute declaration order, UserID at 0 through
    ''' PrivilegeDescription at 5. OrderAttribute and GetAttributeName index by enum value, so
    ''' reordering either side breaks the mapping.
    ''' </summary>
    Private Shared attributeNames() As String = New String() {"TM1.[UserID]", "TM1.[UserName]", "TM1.[UserPassword]", "TM1.[UserIsActive]", "TM1.[PrivilegeID]", "T2.[PrivilegeDescription]"}

    Public Enum Attribute
        ''' <summary>
        '''   <para>xUsers.UserID</para>
        ''' </summary>
        UserID
        ''' <summary>
        '''   <para>xUsers.UserName</para>
        ''' </summary>
        UserName
        ''' <summary>
        '''   <para>xUsers.UserPassword</para>
        ''' </summary>
        UserPassword
        ''' <summary>
        '''   <para>xUsers.UserIsActive</para>
        ''' </summary>
        UserIsActive
        ''' <summary>
        '''   <para>xUsers.PrivilegeID</para>
        ''' </summary>
        PrivilegeID
        ''' <summary>
        '''   <para>T2.[PrivilegeDescription]</para>
        ''' </summary>
        PrivilegeDescription
    End Enum

    ''' <summary>
    ''' Returns the same qualified column text used in ORDER BY. For example, Attribute.UserName
    ''' gives "TM1.[UserName]".
    ''' </summary>
    Public Shared Function GetAttributeName(ByVal attribute As Attribute) As String
        Return attributeNames(attribute)
    End Function
#End Region

    ''' <summary>
    ''' Loads the resource managers and resets every per-call field before a fill.
    ''' </summary>
    Private Sub Initialize()
        resourceManager = Deklarit.Utils.ResourceManager.Instance
        resourceManagerTables = New System.Resources.ResourceManager("Tables", System.Reflection.Assembly.GetExecutingAssembly())
        ' Program variables
        AV8strName = ""
        AV9strDesc = ""
        AV10blnIsAc = False
        scmdbuf = ""
        m_WhereString = ""
        lV8strName = ""
        lV9strDesc = ""
        ' Physical variables
        m_RecordCount = Nothing
        sWhereSep = ""
        m__UserIDIsNull = False
        m_UserID = Nothing
        m__UserNameIsNull = False
        m_UserName = ""
        m__UserPasswordIsNull = False
        m_UserPassword = ""
        m__UserIsActiveIsNull = False
        m_UserIsActive = False
        m__PrivilegeIDIsNull = False
        m_PrivilegeID = Nothing
        m__PrivilegeDescriptionIsNull = False
        m_PrivilegeDescription = ""
        ' A transaction already set on the adapter wins. Otherwise the one stored in the thread's
        ' named data slot is used, which may be Nothing.
        If Transaction Is Nothing Then
            Transaction = CType(Thread.GetData(Thread.GetNamedDataSlot(DeklaritTransaction.TransactionSlotName)), IDbTransaction)
        End If
    End Sub
    ' Dataset
    Dim vwUsersSet As vwUsersDataSet
    ' Status variables
    Dim m_RecordCount As Integer
    ' Temp variables
    Dim m_UserID As Int64
    Dim m_UserName As String
    Dim m_UserPassword As String
    Dim m_UserIsActive As Boolean
    Dim m_PrivilegeID As Int64
    Dim m_PrivilegeDescription As String
    Dim scmdbuf As String
    Dim m_WhereString As String
    Dim sWhereSep As String
    ' whether each field is null
    Dim m__UserIDIsNull As Boolean
    Dim m__UserNameIsNull As Boolean
    Dim m__UserPasswordIsNull As Boolean
    Dim m__UserIsActiveIsNull As Boolean
    Dim m__PrivilegeIDIsNull As Boolean
    Dim m__PrivilegeDescriptionIsNull As Boolean
    ' Rowtypes
    Dim rowxUsers As vwUsersDataSet.xUsersRow
    ' Datastore attributes
    Dim dsDefault As DataStore
    Dim resourceManager As System.Resources.ResourceManager
    Dim resourceManagerTables As System.Resources.ResourceManager
    ' Connection objects
    Dim connDefault As ReadWriteConnection
    ' Command objects
    Dim cmxUsersSelect1 As ReadWriteCommand
    Dim cmxUsersSelect2 As ReadWriteCommand
    ' DataReader objects
    Dim xUsersSelect1 As IDataReader
    Dim xUsersSelect2 As IDataReader

#Region "IDataAdapter Implementation"

#Region " FillSchema() "
    Public Overridable Function FillSchema(ByVal dataSet As System.Data.DataSet, ByVal schemaType As System.Data.SchemaType) As System.Data.DataTable() Implements System.Data.IDataAdapter.FillSchema
        ' Returns the tables already in the DataSet without querying the database. An empty
        ' DataSet gives a zero-length array, since the bound is -1.
        Dim dataTables(dataSet.Tables.Count - 1) As DataTable
        dataSet.Tables.CopyTo(dataTables, 0)
        Return dataTables
    End Function
#End Region

#Region " GetFillParameters() "

    ''' <summary>
    ''' The array is created once and kept. Fill reads this same array, so setting a Value here
    ''' changes the filter that the parameterless Fill and FillPage use.
    ''' </summary>
    Public Overridable Function GetFillParameters() As System.Data.IDataParameter() Implements System.Data.IDataAdapter.GetFillParameters
        If fillDataParameters Is Nothing Then

            Dim factory As DbProviderFactory = System.Data.Common.DbProviderFactories.GetFactory("System.Data.SqlClient")
            Dim fillDataParameterstrName As DbParameter = factory.CreateParameter()
            ' These names carry no "@" because the parameters here only hold values. The SQL
            ' commands build their own parameters.
            fillDataParameterstrName.ParameterName = "strName"
            fillDataParameterstrName.DbType = DbType.String

            Dim fillDataParameterstrDescription As DbParameter = factory.CreateParameter()
            fillDataParameterstrDescription.ParameterName = "strDescription"
            fillDataParameterstrDescription.DbType = DbType.String

            Dim fillDataParameterblnIsActive As DbParameter = factory.CreateParameter()
            fillDataParameterblnIsActive.ParameterName = "blnIsActive"
            fillDataParameterblnIsActive.DbType = DbType.Boolean

            fillDataParameters = New System.Data.Common.DbParameter() {fillDataParameterstrName, fillDataParameterstrDescription, fillDataParameterblnIsActive}
        End If
        Return fillDataParameters
    End Function

    ''' <summary>
    ''' The array is created on first use and its values are then overwritten in place.
    ''' </summary>
    Private Sub SetFillParameters(ByVal strName As String, ByVal strDescription As String, ByVal blnIsActive As Boolean)
        If fillDataParameters Is Nothing Then
            GetFillParameters()
        End If
        fillDataParameters(0).Value = strName
        fillDataParameters(1).Value = strDescription
        fillDataParameters(2).Value = blnIsActive
    End Sub

    Private fillDataParameters() As System.Data.Common.DbParameter

#End Region

#Region " Update() Implementation "

    ''' <summary>
    ''' Always throws.
    ''' </summary>
    Public Overridable Function Update(ByVal dataSet As System.Data.DataSet) As Integer Implements System.Data.IDataAdapter.Update
        Throw New InvalidOperationException()
    End Function
#End Region

#Region " TableMappings property "
    Public ReadOnly Property TableMappings() As System.Data.ITableMappingCollection Implements System.Data.IDataAdapter.TableMappings
        Get
            ' A new empty collection comes back on every call, so mappings added to it are not
            ' kept.
            Return New Data.Common.DataTableMappingCollection()
        End Get
    End Property
#End Region

#Region " MissingMappingAction property "
    ''' <summary>
    ''' The setter ignores its value, and the getter always returns Passthrough.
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
    ''' The setter ignores its value, and the getter always returns Ignore.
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
