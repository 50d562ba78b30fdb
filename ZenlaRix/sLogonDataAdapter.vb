' Finds the users whose UserName and UserPassword equal the given texts and whose UserIsActive
' equals a given flag, joined to xPrivileges through PrivilegeID. For each match it copies UserID,
' UserIsActive, PrivilegeLevel and PrivilegeDescription into the xUsers table of a typed dataset,
' either all at once or one page at a time. Each Fill or FillPage that takes criteria resets state
' in Initialize, takes a connection for the current transaction, saves the three criteria,
' rebuilds the ORDER BY text from Order and calls executePrivate, which builds and runs the SQL
' and copies the rows. The overloads without criteria replay the values kept in the fill
' parameters, so a call with criteria must come first. A COUNT(*) over the same join serves
' GetRecordCount and sizes each page, and Cleanup disposes the data store after every call.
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
''' Data Adapter class for the sLogon data provider: the user whose name and password are the given
''' ones, with the level and description of the privilege. Rows are read where UserName is strName,
''' UserPassword is strPassword and UserIsActive equals blnIsActive. Only reading is supported:
''' Update always throws.
''' </summary>
Public Class sLogonDataAdapter
    Implements IDataAdapter, IsLogonDataAdapter


#Region " Attributes "

    ''' <summary>
    ''' Target of the current fill, set by each Fill or FillPage; AddRowXusers adds rows to its
    ''' xUsers table.
    ''' </summary>
    Private sLogonSet As ZenlaRix.sLogonDataSet

    ''' <summary>
    ''' Set through Transaction, or by Initialize from the thread's named data slot while it is
    ''' still Nothing; both queries pass it to GetReadWriteConnection.
    ''' </summary>
    Private daCurrentTransaction As System.Data.IDbTransaction
    ''' <summary>
    ''' filterCondition keeps the text given to Filter; filterString is what
    ''' QueryHelper.AddFilterString made of it, and executePrivate puts that into its WHERE clause.
    ''' </summary>
    Private filterCondition As String
    Private filterString As String
    ''' <summary>
    ''' Rebuilt from Order before every typed fill, so a change to Order takes effect on the next
    ''' call.
    ''' </summary>
    Private orderString As String
    Private reverseOrderString As String
    Private orderArray As ArrayList
    ''' <summary>
    ''' In the order of the Attribute enum: GetAttributeName and OrderAttribute index this array by
    ''' the enum value.
    ''' </summary>
    Private Shared attributeNames() As String = { _
                                    "TM1.[UserID]", _
                                    "TM1.[UserIsActive]", _
                                    "T2.[PrivilegeLevel]", _
                                    "T2.[PrivilegeDescription]"}

    ''' <summary>
    ''' Nothing until GetFillParameters first runs; the overloads without criteria test it to know
    ''' whether criteria were ever given.
    ''' </summary>
    Private fillDataParameters() As DbParameter
    Private rowxUsers As sLogonDataSet.xUsersRow
    Private m_RecordCount As Int32
    Private m_TopRowCount As Int32
    Private scmdbuf As String
    Private m_WhereString As String
    Private sWhereSep As String
    ''' <summary>
    ''' AV8strName, AV9strPass and AV10blnIsA hold the criteria of the current fill; executePrivate
    ''' binds them unchanged, for exact matches.
    ''' </summary>
    Private AV8strName As String
    Private AV9strPass As String
    Private AV10blnIsA As Boolean
    ''' <summary>
    ''' Each column has a null flag filled by the Db getters for the current row, so a NULL value
    ''' can be stored as DBNull.
    ''' </summary>
    Private m__UserIDIsNull As Boolean
    Private m_UserID As Long
    Private m__UserIsActiveIsNull As Boolean
    Private m_UserIsActive As Boolean
    Private m__PrivilegeLevelIsNull As Boolean
    Private m_PrivilegeLevel As Integer
    Private m__PrivilegeDescriptionIsNull As Boolean
    Private m_PrivilegeDescription As String

    Dim dsDefault As Deklarit.Data.DataStore
    Dim resourceManager As System.Resources.ResourceManager
    Dim resourceManagerTables As System.Resources.ResourceManager
    Dim connDefault As Deklarit.Data.ReadWriteConnection
    ''' <summary>
    ''' Select1 runs the COUNT query and Select2 runs the row query; each reader is closed as soon
    ''' as it has been read.
    ''' </summary>
    Dim cmxUsersSelect1 As Deklarit.Data.ReadWriteCommand
    Dim xUsersSelect1 As System.Data.IDataReader
    Dim cmxUsersSelect2 As Deklarit.Data.ReadWriteCommand
    Dim xUsersSelect2 As System.Data.IDataReader

#End Region


#Region " Properties and methods "

    Public Sub New()
        ' Every Fill, FillPage and GetRecordCount uses this single data store. Cleanup disposes it.
        dsDefault = New Deklarit.Data.DataStore(New Deklarit.Data.SqlServer2005Handler(), "System.Data.SqlClient", ZenlaRix.Configuration.ConnectionString, DeklaritTransaction.TransactionSlotName)

        ' Order starts as an empty list, so both order strings start as "" and no ORDER BY is sent
        ' until entries are added.
        Init_order_Xusers()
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
    ''' Holds OrderAttribute items; GetOrderString converts each item to OrderAttribute as it loops,
    ''' so an item of another type raises an InvalidCastException when a fill builds the order text.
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
        If ListOrder.Count > 0 Then
            strSep = " ORDER BY "
        End If

        Dim currentOrder As OrderAttribute
        ' For PrivilegeLevel descending then UserID ascending, True gives " ORDER BY
        ' T2.[PrivilegeLevel] DESC,  TM1.[UserID]" and False gives " ORDER BY
        ' T2.[PrivilegeLevel],  TM1.[UserID] DESC".
        For Each currentOrder In ListOrder
            If currentOrder.OrderAttributeAscending = AscendingOrder Then
                strOrder = strOrder & strSep & " " & currentOrder.OrderAttributeString
            Else
                strOrder = strOrder & strSep & " " & currentOrder.OrderAttributeString & " DESC"
            End If
            ' From the second column on, entries are joined with a comma instead of the ORDER BY
            ' keyword.
            strSep = ", "
        Next currentOrder

        Return strOrder
    End Function

    ''' <summary>
    ''' The setter discards the value, and the getter always returns Passthrough.
    ''' </summary>
    Public Property MissingMappingAction As MissingMappingAction Implements System.Data.IDataAdapter.MissingMappingAction
        Get
            Return System.Data.MissingMappingAction.Passthrough
        End Get
        Set(value As MissingMappingAction)

        End Set
    End Property

    ''' <summary>
    ''' As with MissingMappingAction, the setter discards the value and the getter always returns
    ''' Ignore.
    ''' </summary>
    Public Property MissingSchemaAction As MissingSchemaAction Implements System.Data.IDataAdapter.MissingSchemaAction
        Get
            Return System.Data.MissingSchemaAction.Ignore
        End Get
        Set(value As MissingSchemaAction)

        End Set
    End Property

    ''' <summary>
    ''' Every read returns a new empty collection, and the fills never consult table mappings.
    ''' </summary>
    Public ReadOnly Property TableMappings As ITableMappingCollection Implements System.Data.IDataAdapter.TableMappings
        Get
            Return New DataTableMappingCollection()
        End Get
    End Property

    ''' <summary>
    ''' No schema is created: the tables already in dataSet are returned, whatever schemaType is. A
    ''' dataSet with no tables gives an empty array, because the upper bound is Count - 1 = -1.
    ''' </summary>
    Public Overridable Function FillSchema(dataSet As DataSet, schemaType As SchemaType) As DataTable() Implements System.Data.IDataAdapter.FillSchema
        Dim tableArray(dataSet.Tables.Count - 1) As DataTable
        dataSet.Tables.CopyTo(tableArray, 0)
        Return tableArray
    End Function

    Public Overridable Function Update(dataSet As DataSet) As Integer Implements System.Data.IDataAdapter.Update
        Throw New InvalidOperationException
    End Function

    ''' <summary>
    ''' Created once; SetFillParameters keeps the values of the last call with criteria, which the
    ''' Fill and FillPage overloads without criteria read back.
    ''' </summary>
    Public Overridable Function GetFillParameters() As IDataParameter() Implements System.Data.IDataAdapter.GetFillParameters
        ' These parameter objects only hold the saved criteria; the queries bind their own command
        ' parameters in GetInternalRecordCount and executePrivate.
        If fillDataParameters Is Nothing Then

            Dim dbProvider As DbProviderFactory = DbProviderFactories.GetFactory("System.Data.SqlClient")
            Dim paramstrName As DbParameter
            paramstrName = dbProvider.CreateParameter()
            paramstrName.ParameterName = "strName"
            paramstrName.DbType = DbType.String
            Dim paramstrPassword As DbParameter
            paramstrPassword = dbProvider.CreateParameter()
            paramstrPassword.ParameterName = "strPassword"
            paramstrPassword.DbType = DbType.String
            Dim paramblnIsActive As DbParameter
            paramblnIsActive = dbProvider.CreateParameter()
            paramblnIsActive.ParameterName = "blnIsActive"
            paramblnIsActive.DbType = DbType.Boolean

            ' The order is name, password, flag; SetFillParameters and the overloads without
            ' criteria use indexes 0, 1 and 2.
            fillDataParameters = {paramstrName, paramstrPassword, paramblnIsActive}

        End If

        Return fillDataParameters
    End Function

    Private Sub SetFillParameters(ByVal strName As String, ByVal strPassword As String, ByVal blnIsActive As Boolean)
        GetFillParameters()
        fillDataParameters(0).Value = strName
        fillDataParameters(1).Value = strPassword
        ' The flag is boxed as a Boolean, and its ToString gives "True" or "False" for
        ' Boolean.Parse to read back.
        fillDataParameters(2).Value = blnIsActive
    End Sub

    Public Overridable Function Fill(ByVal dataSet As sLogonDataSet, ByVal strName As String, ByVal strPassword As String, ByVal blnIsActive As Boolean) As Integer Implements IsLogonDataAdapter.Fill
        ' Initialize runs before the connection is taken: it may pick up the thread's transaction.
        Initialize()
        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)
        Me.sLogonSet = dataSet
        SetFillParameters(strName, strPassword, blnIsActive)

        ' executePrivate and its page count read the criteria from these fields, not from its own
        ' arguments.
        AV8strName = strName
        AV9strPass = strPassword
        AV10blnIsA = blnIsActive

        orderString = GetOrderString(Order, True)
        reverseOrderString = GetOrderString(Order, False)

        Try

            ' startRow 0 with maxRows -1 takes the unpaged branch of executePrivate, which reads
            ' every matching user.
            executePrivate(0, -1)


        Finally

            ' Cleanup disposes dsDefault even when executePrivate throws; after a normal run
            ' executePrivate has already called it itself.
            Me.Cleanup()

        End Try

        ' Returns 0 whatever the number of rows added; the rows themselves are in dataSet.xUsers.
        Return 0

    End Function

    Public Overridable Function FillPage(ByVal dataSet As sLogonDataSet, ByVal strName As String, ByVal strPassword As String, ByVal blnIsActive As Boolean, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer Implements IsLogonDataAdapter.FillPage
        Initialize()
        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)
        Me.sLogonSet = dataSet
        SetFillParameters(strName, strPassword, blnIsActive)

        AV8strName = strName
        AV9strPass = strPassword
        AV10blnIsA = blnIsActive

        orderString = GetOrderString(Order, True)
        reverseOrderString = GetOrderString(Order, False)

        Try

            ' A zero startRow gives the first maxRows rows. Any other value first counts the
            ' matching rows to size the page.
            executePrivate(startRow, maxRows)


        Finally

            Me.Cleanup()

        End Try

        Return 0

    End Function

    ''' <summary>
    ''' The count uses the same conditions as Fill, without Filter.
    ''' </summary>
    Public Overridable Function GetRecordCount(ByVal strName As String, ByVal strPassword As String, ByVal blnIsActive As Boolean) As Integer Implements IsLogonDataAdapter.GetRecordCount
        ' Initialize is not called here, so the count runs with whatever Transaction holds at that
        ' moment.
        Dim intReturnValue As Integer

        Try
            ' The criteria are saved as in Fill, so a later Fill without criteria repeats this
            ' lookup.
            SetFillParameters(strName, strPassword, blnIsActive)
            intReturnValue = GetInternalRecordCount(strName, strPassword, blnIsActive)

        Finally

            Me.Cleanup()

        End Try

        Return intReturnValue
    End Function

    Private Function GetInternalRecordCount(ByVal strName As String, ByVal strPassword As String, ByVal blnIsActive As Boolean) As Integer

        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)
        ' The conditions match those of the row query, but without Filter text; this count is used
        ' both by GetRecordCount and for paging.
        Dim whereString As String = " WHERE (T1.[UserName] = @strName) AND (T1.[UserPassword] = @strPassword) AND (T1.[UserIsActive] = @blnIsActive)"

        ' The inner join is counted as well, so a user whose PrivilegeID has no xPrivileges row is
        ' neither counted nor returned by the row query.
        scmdbuf = "SELECT COUNT(*) FROM ([xUsers] T1 INNER JOIN [xPrivileges] T2 ON T2.[PrivilegeID] = T1.[PrivilegeID])" & whereString & "  "
        cmxUsersSelect1 = connDefault.GetCommand(scmdbuf, False)

        ' Parameters are added only when the command has none, so a command that already has them
        ' only gets new values.
        If cmxUsersSelect1.IDbCommand.Parameters.Count = 0 Then
            cmxUsersSelect1.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@strName", System.Data.DbType.String, 50))
            cmxUsersSelect1.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@strPassword", System.Data.DbType.String, 50))
            cmxUsersSelect1.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@blnIsActive", System.Data.DbType.Boolean))
        End If

        ' The values are bound as given, with no trimming or padding, so only equal text matches.
        cmxUsersSelect1.SetParameter(0, strName)
        cmxUsersSelect1.SetParameter(1, strPassword)
        cmxUsersSelect1.SetParameter(2, blnIsActive)
        cmxUsersSelect1.ErrorMask = cmxUsersSelect1.ErrorMask Or Deklarit.Data.ErrorMask.NoDataFound
        xUsersSelect1 = cmxUsersSelect1.FetchData()

        ' COUNT(*) returns one row; a NULL in it is read as 0.
        If xUsersSelect1.IsDBNull(0) Then
            m_RecordCount = 0
        Else
            m_RecordCount = xUsersSelect1.GetInt32(0)
        End If

        ' The reader is closed before returning, so the connection is free for the row query that
        ' executePrivate runs next.
        xUsersSelect1.Close()

        Return m_RecordCount

    End Function

    ''' <summary>
    ''' A DataSet that is not a sLogonDataSet is filled through a temporary typed set and then
    ''' merged in.
    ''' </summary>
    Public Overridable Function Fill(ByVal dataSet As DataSet) As Integer Implements System.Data.IDataAdapter.Fill, IsLogonDataAdapter.Fill
        ' The field is replaced in both branches, so AddRowXusers writes to the typed set that is
        ' actually being filled.
        Me.sLogonSet = TryCast(dataSet, sLogonDataSet)
        If Not sLogonSet Is Nothing Then
            ' This path depends on earlier criteria: Fill(sLogonDataSet) throws ArgumentException
            ' if none were given.
            Return Fill(sLogonSet)
        Else
            sLogonSet = New sLogonDataSet
            Fill(sLogonSet)
            ' Merge copies the filled xUsers table and its rows into the caller's DataSet.
            dataSet.Merge(sLogonSet)
            Return 0
        End If

    End Function

    Public Overridable Function FillPage(ByVal dataSet As DataSet, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer Implements IsLogonDataAdapter.FillPage
        Me.sLogonSet = TryCast(dataSet, sLogonDataSet)
        If Not sLogonSet Is Nothing Then
            Return FillPage(sLogonSet, startRow, maxRows)
        Else
            sLogonSet = New sLogonDataSet
            FillPage(sLogonSet, startRow, maxRows)
            dataSet.Merge(sLogonSet)
            Return 0
        End If

    End Function

    ''' <summary>
    ''' Reads the criteria of the last call that had them; with none before, it throws
    ''' ArgumentException.
    ''' </summary>
    Public Overridable Function Fill(ByVal dataSet As sLogonDataSet) As Integer Implements IsLogonDataAdapter.Fill
        If (Not Me.fillDataParameters Is Nothing) Then
            ' The strings come back through Value.ToString, and the flag is restored by parsing
            ' its "True" or "False" text.
            Fill(dataSet, Me.fillDataParameters(0).Value.ToString, Me.fillDataParameters(1).Value.ToString, Boolean.Parse(Me.fillDataParameters(2).Value.ToString))
        Else
            Throw New ArgumentException
        End If
        Return 0
    End Function

    Public Overridable Function FillPage(ByVal dataSet As sLogonDataSet, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer Implements IsLogonDataAdapter.FillPage
        If (Not Me.fillDataParameters Is Nothing) Then
            ' Repeats the saved criteria with the new page bounds, just as Fill does without
            ' paging.
            FillPage(dataSet, Me.fillDataParameters(0).Value.ToString, Me.fillDataParameters(1).Value.ToString, Boolean.Parse(Me.fillDataParameters(2).Value.ToString), startRow, maxRows)
        Else
            Throw New ArgumentException
        End If
        Return 0
    End Function

    ''' <summary>
    ''' Expects Fill or FillPage to have set connDefault, sLogonSet and the criteria first. A
    ''' negative maxRows reads every row, startRow 0 takes the first maxRows rows, and any other
    ''' startRow skips the keys of the first startRow rows.
    ''' </summary>
    Public Sub executePrivate(ByVal startRow As Integer, ByVal maxRows As Integer)

        ' The text from Filter is put straight between WHERE and the conditions.
        m_WhereString = " WHERE " & filterString & "  (TM1.[UserName] = @strName) AND (TM1.[UserPassword] = @strPassword) AND (TM1.[UserIsActive] = @blnIsActive)"

        ' With a negative maxRows there is no TOP, and all matching users come back in Order.
        If maxRows < 0 Then scmdbuf = "SELECT TM1.[UserID], TM1.[UserIsActive], T2.[PrivilegeLevel], T2.[PrivilegeDescription] FROM ([xUsers] TM1 INNER JOIN [xPrivileges] T2 ON T2.[PrivilegeID] = TM1.[PrivilegeID])" & _
                m_WhereString & "" & _
                 orderString & " "
        If maxRows >= 0 Then
            If startRow = 0 Then
                ' With startRow 0 the query is TOP maxRows; with maxRows 0 no row is returned.
                scmdbuf = "SELECT TOP " & maxRows.ToString & "  TM1.[UserID], TM1.[UserIsActive], T2.[PrivilegeLevel], T2.[PrivilegeDescription] FROM ([xUsers] TM1 INNER JOIN [xPrivileges] T2 ON T2.[PrivilegeID] = TM1.[PrivilegeID])" & _
                      m_WhereString & "" & _
                      orderString & ""
            Else
                ' At this point m_WhereString always begins with " WHERE ", so it is never blank
                ' and sWhereSep becomes " AND ".
                If (m_WhereString.TrimEnd(" "c) = "".TrimEnd(" "c)) Then
                    sWhereSep = " WHERE "
                Else
                    sWhereSep = " AND "
                End If
                Dim lCntAux2 As Integer
                ' Counts the matching users with the saved criteria to find how many remain after
                ' startRow.
                lCntAux2 = GetInternalRecordCount(AV8strName, AV9strPass, AV10blnIsA)
                ' Number of rows left for this page; with none, the dataset is left unchanged.
                m_TopRowCount = CType(IIf((lCntAux2 >= (startRow + maxRows)), maxRows, IIf((lCntAux2 >= startRow), lCntAux2 - startRow, 0)), Integer)
                ' With 3 matching users, startRow 1 and maxRows 1: 3 >= 2, so the page holds 1
                ' row. With startRow 5 and maxRows 2, 3 is below both 7 and 5, so the result is 0
                ' and the method returns before querying, while FillPage's Finally still runs
                ' Cleanup.
                If m_TopRowCount = 0 Then Exit Sub
                ' Each level repeats the join, so order columns from T2 are valid in every
                ' subquery. The innermost TOP startRow lists the UserIDs before the page, the
                ' middle TOP maxRows takes the next matching UserIDs not among them, and the outer
                ' query returns those rows in Order.
                scmdbuf = "SELECT TM1.[UserID], TM1.[UserIsActive], T2.[PrivilegeLevel], T2.[PrivilegeDescription] FROM ([xUsers] TM1 INNER JOIN [xPrivileges] T2 ON T2.[PrivilegeID] = TM1.[PrivilegeID])" & _
                " WHERE TM1.[UserID] IN ( SELECT TOP " & maxRows.ToString & " TM1.[UserID]  FROM ([xUsers] TM1 INNER JOIN [xPrivileges] T2 ON T2.[PrivilegeID] = TM1.[PrivilegeID])" & _
                      m_WhereString & "" & _
                     sWhereSep & "TM1.[UserID] NOT IN ( SELECT TOP " & startRow.ToString & " TM1.[UserID]  FROM ([xUsers] TM1 INNER JOIN [xPrivileges] T2 ON T2.[PrivilegeID] = TM1.[PrivilegeID])" & _
                      m_WhereString & "" & _
                       orderString & ")" & _
                      orderString & ")" & _
                      orderString & ""
            End If
        End If

        ' The command text is whichever query the branches above built.
        cmxUsersSelect2 = connDefault.GetCommand(scmdbuf, False)

        If cmxUsersSelect2.IDbCommand.Parameters.Count = 0 Then
            cmxUsersSelect2.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@strName", System.Data.DbType.String, 50))
            cmxUsersSelect2.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@strPassword", System.Data.DbType.String, 50))
            cmxUsersSelect2.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@blnIsActive", System.Data.DbType.Boolean))
        End If

        ' The saved criteria are bound in the same order in which the parameters were added.
        cmxUsersSelect2.SetParameter(0, AV8strName)
        cmxUsersSelect2.SetParameter(1, AV9strPass)
        cmxUsersSelect2.SetParameter(2, AV10blnIsA)
        cmxUsersSelect2.ErrorMask = cmxUsersSelect2.ErrorMask Or Deklarit.Data.ErrorMask.NoDataFound
        xUsersSelect2 = cmxUsersSelect2.FetchData()

        Dim rowCount As Integer = 0

        ' Each row is copied before Read is called, so the first row is taken as already current
        ' while HasMoreRows is set. With maxRows -1, rowCount never equals it and every row is
        ' read; otherwise the loop stops after maxRows rows.
        While cmxUsersSelect2.HasMoreRows AndAlso (rowCount <> maxRows)

            m_UserID = dsDefault.Db.GetInt64(xUsersSelect2, 0, m__UserIDIsNull)
            ' Each getter reads one column by position (0 to 3, in SELECT order) and sets that
            ' column's null flag.
            m_UserIsActive = dsDefault.Db.GetBoolean(xUsersSelect2, 1, m__UserIsActiveIsNull)
            m_PrivilegeLevel = dsDefault.Db.GetInt32(xUsersSelect2, 2, m__PrivilegeLevelIsNull)
            m_PrivilegeDescription = dsDefault.Db.GetString(xUsersSelect2, 3, m__PrivilegeDescriptionIsNull)

            rowxUsers = sLogonSet.xUsers.NewxUsersRow

            ' A NULL column is stored as DBNull rather than the default value left in its field.
            rowxUsers("UserID") = IIf(m__UserIDIsNull, Convert.DBNull, m_UserID)
            rowxUsers("UserIsActive") = IIf(m__UserIsActiveIsNull, Convert.DBNull, m_UserIsActive)
            rowxUsers("PrivilegeLevel") = IIf(m__PrivilegeLevelIsNull, Convert.DBNull, m_PrivilegeLevel)
            rowxUsers("PrivilegeDescription") = IIf(m__PrivilegeDescriptionIsNull, Convert.DBNull, m_PrivilegeDescription)

            AddRowXusers()
            rowCount += 1
            cmxUsersSelect2.HasMoreRows = xUsersSelect2.Read()
        End While


        xUsersSelect2.Close()

        Cleanup()

    End Sub


    Protected Sub Cleanup()

        dsDefault.Dispose()

    End Sub

    ' add row to the table xUsers
    Private Sub AddRowXusers()

        sLogonSet.xUsers.AddxUsersRow(rowxUsers)
        ' AcceptChanges marks the new row Unchanged, so the filled table shows no pending inserts.
        rowxUsers.AcceptChanges()

    End Sub

    ''' <summary>
    ''' The value is put into the WHERE clause of every later Fill and FillPage, before the
    ''' conditions of this provider.
    ''' </summary>
    Public Property [Filter]() As String Implements IsLogonDataAdapter.Filter
        Get
            [Filter] = Me.filterCondition
        End Get
        Set(ByVal Value As String)
            Me.filterCondition = Value
            ' Both fields are replaced together, so the raw text that Filter returns and the WHERE
            ' text always come from the same value.
            Me.filterString = Deklarit.Data.QueryHelper.AddFilterString(Me.filterCondition)
        End Set
    End Property

    Private Sub Init_order_Xusers()

        Order = New ArrayList

    End Sub

    ''' <summary>
    ''' The enum value is the array index: PrivilegeLevel, value 2, gives "T2.[PrivilegeLevel]".
    ''' </summary>
    Public Shared Function GetAttributeName(ByVal attribute As Attribute) As String
        Return attributeNames(CInt(attribute))
    End Function

#End Region

    ''' <summary>
    ''' Each member's value indexes attributeNames, so a new member needs a matching entry at the
    ''' same position.
    ''' </summary>
    Public Enum Attribute
        UserID

        UserIsActive

        PrivilegeLevel

        PrivilegeDescription

    End Enum

    ''' <summary>
    ''' One entry of Order: the column, its direction, and the SQL text copied from attributeNames
    ''' when the entry is made.
    ''' </summary>
    Public Class OrderAttribute
        Public OrderAttributeName As Attribute
        Public OrderAttributeAscending As Boolean
        Public OrderAttributeString As String

        Public Sub New(ByVal orderAttributeName As Attribute, ByVal orderAttributeAscending As Boolean)
            Me.OrderAttributeName = orderAttributeName
            Me.OrderAttributeAscending = orderAttributeAscending
            Me.OrderAttributeString = sLogonDataAdapter.attributeNames(Me.OrderAttributeName)
        End Sub

        Public Sub New(ByVal orderAttributeName As Attribute)
            Me.OrderAttributeName = orderAttributeName
            Me.OrderAttributeAscending = True
            Me.OrderAttributeString = sLogonDataAdapter.attributeNames(Me.OrderAttributeName)
        End Sub

    End Class

    ''' <summary>
    ''' Resets the per-call fields before each typed fill, including the flag, which goes back to
    ''' False.
    ''' </summary>
    Private Sub Initialize()
        resourceManager = Deklarit.Utils.ResourceManager.Instance
        resourceManagerTables = New System.Resources.ResourceManager("Tables", System.Reflection.Assembly.GetExecutingAssembly)

        AV8strName = ""
        AV9strPass = ""
        AV10blnIsA = False
        scmdbuf = ""
        m_WhereString = ""

        m_RecordCount = 0
        sWhereSep = ""

        m_TopRowCount = 0

        m__UserIDIsNull = False
        m_UserID = 0
        m__UserIsActiveIsNull = False
        m_UserIsActive = False
        m__PrivilegeLevelIsNull = False
        m_PrivilegeLevel = 0
        m__PrivilegeDescriptionIsNull = False
        m_PrivilegeDescription = ""

        ' A transaction taken from the thread slot stays in Transaction, so later calls keep using
        ' it instead of checking the slot again.
        If Transaction Is Nothing Then
            Transaction = CType(System.Threading.Thread.GetData(System.Threading.Thread.GetNamedDataSlot(DeklaritTransaction.TransactionSlotName)), System.Data.IDbTransaction)
        End If

    End Sub

End Class
