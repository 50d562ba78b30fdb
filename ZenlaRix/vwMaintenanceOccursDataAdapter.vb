' Searches maintenance occurrences by description and reads them into the eaMaintenanceOccurs
' table of a vwMaintenanceOccursDataSet, either all matches or one page. The criteria overloads of
' Fill and FillPage store the description in the fill parameters and in AV8strDesc, run Initialize
' and take a connection under the current transaction. They then call executePrivate, which binds
' the padded description to @strDescription, builds the SQL and adds each row as accepted. The
' overloads without criteria reuse the description stored by the last call that had one, and
' paging counts matches first through GetInternalRecordCount. Cleanup disposes the data store
' after each call.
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
''' Data Adapter class for the vwMaintenanceOccurs data provider: maintenance occurrences by
''' description. Rows are read where MaintenanceOccursDescription contains strDescription (an empty
''' text matches every row). Only reading is supported: Update always throws.
''' </summary>
Public Class vwMaintenanceOccursDataAdapter
    Implements IDataAdapter, IvwMaintenanceOccursDataAdapter


#Region " Attributes "

    ''' <summary>
    ''' Typed dataset that receives the rows; each fill sets it before executePrivate, and
    ''' AddRowEamaintenanceoccurs adds to its table.
    ''' </summary>
    Private vwMaintenanceOccursSet As ZenlaRix.vwMaintenanceOccursDataSet

    ''' <summary>
    ''' Transaction passed to the data store when a connection is taken; if it is Nothing at fill
    ''' time, Initialize takes it from the thread's named data slot.
    ''' </summary>
    Private daCurrentTransaction As System.Data.IDbTransaction
    ''' <summary>
    ''' Raw text given to Filter; filterString holds what QueryHelper.AddFilterString made of it,
    ''' and executePrivate puts that directly after WHERE.
    ''' </summary>
    Private filterCondition As String
    Private filterString As String
    ''' <summary>
    ''' Rebuilt from Order at the start of every criteria Fill and FillPage.
    ''' </summary>
    Private orderString As String
    Private reverseOrderString As String
    ''' <summary>
    ''' List of OrderAttribute items; GetOrderString casts every item to OrderAttribute, so an item
    ''' of any other type throws while the SQL is built.
    ''' </summary>
    Private orderArray As ArrayList
    ''' <summary>
    ''' In the order of the Attribute enum: GetAttributeName and OrderAttribute index this array by
    ''' the enum value.
    ''' </summary>
    Private Shared attributeNames() As String = { _
                                    "TM1.[MaintenanceOccursID]", _
                                    "TM1.[MaintenanceOccursDescription]", _
                                    "TM1.[MaintenanceOccursNoOfDays]", _
                                    "TM1.[MaintenanceOccursNoOfMonths]", _
                                    "TM1.[MaintenanceOccursDayOfTheWeek]", _
                                    "TM1.[MaintenanceOccursNoOfWeeks]"}

    ''' <summary>
    ''' Holds the single strDescription parameter once GetFillParameters has created it; Nothing
    ''' until then, which the overloads without criteria check.
    ''' </summary>
    Private fillDataParameters() As DbParameter
    ''' <summary>
    ''' Row being built inside the read loop; AddRowEamaintenanceoccurs adds exactly this row.
    ''' </summary>
    Private roweaMaintenanceOccurs As vwMaintenanceOccursDataSet.eaMaintenanceOccursRow
    ''' <summary>
    ''' Per-call working state that Initialize resets: the last count, the rows left for a page and
    ''' the SQL text of the last command.
    ''' </summary>
    Private m_RecordCount As Int32
    Private m_TopRowCount As Int32
    Private scmdbuf As String
    Private m_WhereString As String
    Private sWhereSep As String
    Private AV8strDesc As String
    Private lV8strDesc As String
    ''' <summary>
    ''' Each column has a null flag that the data store's read sets; the flag decides whether DBNull
    ''' or the value goes into the row.
    ''' </summary>
    Private m__MaintenanceOccursIDIsNull As Boolean
    Private m_MaintenanceOccursID As Long
    Private m__MaintenanceOccursDescriptionIsNull As Boolean
    Private m_MaintenanceOccursDescription As String
    Private m__MaintenanceOccursNoOfDaysIsNull As Boolean
    Private m_MaintenanceOccursNoOfDays As Integer
    Private m__MaintenanceOccursNoOfMonthsIsNull As Boolean
    Private m_MaintenanceOccursNoOfMonths As Integer
    Private m__MaintenanceOccursDayOfTheWeekIsNull As Boolean
    Private m_MaintenanceOccursDayOfTheWeek As Integer
    Private m__MaintenanceOccursNoOfWeeksIsNull As Boolean
    Private m_MaintenanceOccursNoOfWeeks As Integer

    Dim dsDefault As Deklarit.Data.DataStore
    Dim resourceManager As System.Resources.ResourceManager
    Dim resourceManagerTables As System.Resources.ResourceManager
    Dim connDefault As Deklarit.Data.ReadWriteConnection
    ''' <summary>
    ''' Select1 runs the COUNT(*) query and Select2 the row query.
    ''' </summary>
    Dim cmeaMaintenanceOccursSelect1 As Deklarit.Data.ReadWriteCommand
    Dim eaMaintenanceOccursSelect1 As System.Data.IDataReader
    Dim cmeaMaintenanceOccursSelect2 As Deklarit.Data.ReadWriteCommand
    Dim eaMaintenanceOccursSelect2 As System.Data.IDataReader

#End Region


#Region " Properties and methods "

    ''' <summary>
    ''' Order starts empty, so both order strings begin as "" and no ORDER BY is sent until items
    ''' are added.
    ''' </summary>
    Public Sub New()
        ' Every Fill, FillPage and GetRecordCount uses this single data store. Cleanup disposes it.
        dsDefault = New Deklarit.Data.DataStore(New Deklarit.Data.SqlServer2005Handler(), "System.Data.SqlClient", ZenlaRix.Configuration.ConnectionString, DeklaritTransaction.TransactionSlotName)

        Init_order_Eamaintenanceoccurs()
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
    ''' The list object itself is stored, so items added to it later affect the next fill; Nothing
    ''' makes GetOrderString throw at ListOrder.Count.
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
        ' Example: items (MaintenanceOccursNoOfDays ascending, MaintenanceOccursID descending)
        ' with AscendingOrder True give " ORDER BY  TM1.[MaintenanceOccursNoOfDays],
        ' TM1.[MaintenanceOccursID] DESC".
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
    ''' The getter always returns Passthrough, and the setter discards whatever is assigned.
    ''' </summary>
    Public Property MissingMappingAction As MissingMappingAction Implements System.Data.IDataAdapter.MissingMappingAction
        Get
            Return System.Data.MissingMappingAction.Passthrough
        End Get
        Set(value As MissingMappingAction)

        End Set
    End Property

    ''' <summary>
    ''' Fixed at Ignore in the same way; assigned values are dropped.
    ''' </summary>
    Public Property MissingSchemaAction As MissingSchemaAction Implements System.Data.IDataAdapter.MissingSchemaAction
        Get
            Return System.Data.MissingSchemaAction.Ignore
        End Get
        Set(value As MissingSchemaAction)

        End Set
    End Property

    ''' <summary>
    ''' Each read returns a new empty collection, so mappings added to it are not kept and have no
    ''' effect on Fill.
    ''' </summary>
    Public ReadOnly Property TableMappings As ITableMappingCollection Implements System.Data.IDataAdapter.TableMappings
        Get
            Return New DataTableMappingCollection()
        End Get
    End Property

    ''' <summary>
    ''' Adds no schema: it returns the tables the dataset already has, ignores schemaType, and gives
    ''' a zero-length array for a dataset with no tables.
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
        If fillDataParameters Is Nothing Then

            ' The parameter comes from the SqlClient provider factory and is named without '@';
            ' the queries do not use it but bind their own @strDescription, so it only carries the
            ' stored value.
            Dim dbProvider As DbProviderFactory = DbProviderFactories.GetFactory("System.Data.SqlClient")
            Dim paramstrDescription As DbParameter
            paramstrDescription = dbProvider.CreateParameter()
            paramstrDescription.ParameterName = "strDescription"
            paramstrDescription.DbType = DbType.String

            fillDataParameters = {paramstrDescription}

        End If

        Return fillDataParameters
    End Function

    ''' <summary>
    ''' Makes sure the parameter array exists, then stores the description in its single entry; both
    ''' criteria fills and GetRecordCount call it.
    ''' </summary>
    Private Sub SetFillParameters(ByVal strDescription As String)
        GetFillParameters()
        fillDataParameters(0).Value = strDescription
    End Sub

    ''' <summary>
    ''' Reads every match into dataSet, added to the rows already there; the return value is 0, not
    ''' the number of rows read.
    ''' </summary>
    Public Overridable Function Fill(ByVal dataSet As vwMaintenanceOccursDataSet, ByVal strDescription As String) As Integer Implements IvwMaintenanceOccursDataAdapter.Fill
        ' Initialize runs before the connection is taken: it may pick up the thread's transaction.
        Initialize()
        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)
        Me.vwMaintenanceOccursSet = dataSet
        ' Stored before reading, so a later Fill or FillPage without criteria repeats this search.
        SetFillParameters(strDescription)

        ' Must come after Initialize, which clears AV8strDesc to "".
        AV8strDesc = strDescription

        orderString = GetOrderString(Order, True)
        reverseOrderString = GetOrderString(Order, False)

        Try

            ' Start 0 with maxRows -1 is the "all rows" case of executePrivate.
            executePrivate(0, -1)


        Finally

            ' Runs whether or not executePrivate throws.
            Me.Cleanup()

        End Try

        Return 0

    End Function

    ''' <summary>
    ''' startRow is the number of ordered matches to skip and maxRows the page size; the return
    ''' value is 0.
    ''' </summary>
    Public Overridable Function FillPage(ByVal dataSet As vwMaintenanceOccursDataSet, ByVal strDescription As String, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer Implements IvwMaintenanceOccursDataAdapter.FillPage
        Initialize()
        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)
        Me.vwMaintenanceOccursSet = dataSet
        SetFillParameters(strDescription)

        AV8strDesc = strDescription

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
    ''' The count uses the same conditions as Fill, without Filter.
    ''' </summary>
    Public Overridable Function GetRecordCount(ByVal strDescription As String) As Integer Implements IvwMaintenanceOccursDataAdapter.GetRecordCount
        ' Does not call Initialize, so it uses Transaction as it was last set or picked up.
        Dim intReturnValue As Integer

        Try
            ' Storing the description here also changes what a later fill without criteria
            ' searches for.
            SetFillParameters(strDescription)
            intReturnValue = GetInternalRecordCount(strDescription)

        Finally

            Me.Cleanup()

        End Try

        Return intReturnValue
    End Function

    ''' <summary>
    ''' Takes the description as an argument: GetRecordCount passes its own, and executePrivate
    ''' passes AV8strDesc.
    ''' </summary>
    Private Function GetInternalRecordCount(ByVal strDescription As String) As Integer

        ' Takes the connection again and replaces connDefault; during paging this happens before
        ' the page query is built on connDefault.
        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)
        Dim whereString As String = " WHERE ([MaintenanceOccursDescription] like '%' + @strDescription + '%')"

        scmdbuf = "SELECT COUNT(*) FROM [eaMaintenanceOccurs]" & whereString & "  "
        cmeaMaintenanceOccursSelect1 = connDefault.GetCommand(scmdbuf, False)

        ' The parameter is added only when the command has none, so SetParameter(0, ...) always
        ' targets the single @strDescription.
        If cmeaMaintenanceOccursSelect1.IDbCommand.Parameters.Count = 0 Then
            cmeaMaintenanceOccursSelect1.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@strDescription", System.Data.DbType.String, 50))
        End If

        ' Trailing blanks go and the value is padded to the parameter size with '%': inside
        ' LIKE '%' + @p + '%' the padding matches anything, so an empty value matches every row.
        lV8strDesc = StringUtil.PadRight(StringUtil.RTrim(strDescription), 50, "%")

        cmeaMaintenanceOccursSelect1.SetParameter(0, lV8strDesc)
        cmeaMaintenanceOccursSelect1.ErrorMask = cmeaMaintenanceOccursSelect1.ErrorMask Or Deklarit.Data.ErrorMask.NoDataFound
        eaMaintenanceOccursSelect1 = cmeaMaintenanceOccursSelect1.FetchData()

        ' A NULL in the single result column is read as a count of 0.
        If eaMaintenanceOccursSelect1.IsDBNull(0) Then
            m_RecordCount = 0
        Else
            m_RecordCount = eaMaintenanceOccursSelect1.GetInt32(0)
        End If

        eaMaintenanceOccursSelect1.Close()

        Return m_RecordCount

    End Function

    ''' <summary>
    ''' A DataSet that is not a vwMaintenanceOccursDataSet is filled through a temporary typed set and then
    ''' merged in.
    ''' </summary>
    Public Overridable Function Fill(ByVal dataSet As DataSet) As Integer Implements System.Data.IDataAdapter.Fill, IvwMaintenanceOccursDataAdapter.Fill
        ' A typed set goes to the overload without criteria, which reuses the last stored
        ' description.
        Me.vwMaintenanceOccursSet = TryCast(dataSet, vwMaintenanceOccursDataSet)
        If Not vwMaintenanceOccursSet Is Nothing Then
            Return Fill(vwMaintenanceOccursSet)
        Else
            ' Otherwise a temporary typed set is filled the same way and merged into dataSet.
            vwMaintenanceOccursSet = New vwMaintenanceOccursDataSet
            Fill(vwMaintenanceOccursSet)
            dataSet.Merge(vwMaintenanceOccursSet)
            Return 0
        End If

    End Function

    ''' <summary>
    ''' Same two paths as Fill(DataSet), with startRow and maxRows passed through unchanged.
    ''' </summary>
    Public Overridable Function FillPage(ByVal dataSet As DataSet, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer Implements IvwMaintenanceOccursDataAdapter.FillPage
        Me.vwMaintenanceOccursSet = TryCast(dataSet, vwMaintenanceOccursDataSet)
        If Not vwMaintenanceOccursSet Is Nothing Then
            Return FillPage(vwMaintenanceOccursSet, startRow, maxRows)
        Else
            vwMaintenanceOccursSet = New vwMaintenanceOccursDataSet
            FillPage(vwMaintenanceOccursSet, startRow, maxRows)
            dataSet.Merge(vwMaintenanceOccursSet)
            Return 0
        End If

    End Function

    ''' <summary>
    ''' Reads the criteria of the last call that had them; with none before, it throws
    ''' ArgumentException.
    ''' </summary>
    Public Overridable Function Fill(ByVal dataSet As vwMaintenanceOccursDataSet) As Integer Implements IvwMaintenanceOccursDataAdapter.Fill
        If (Not Me.fillDataParameters Is Nothing) Then
            ' The stored parameter value is turned back into text and handed to the criteria
            ' overload.
            Fill(dataSet, Me.fillDataParameters(0).Value.ToString)
        Else
            Throw New ArgumentException
        End If
        Return 0
    End Function

    Public Overridable Function FillPage(ByVal dataSet As vwMaintenanceOccursDataSet, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer Implements IvwMaintenanceOccursDataAdapter.FillPage
        If (Not Me.fillDataParameters Is Nothing) Then
            ' Same reuse of the stored description as Fill, with the page limits passed on.
            FillPage(dataSet, Me.fillDataParameters(0).Value.ToString, startRow, maxRows)
        Else
            Throw New ArgumentException
        End If
        Return 0
    End Function

    ''' <summary>
    ''' Expects Fill or FillPage to have set connDefault, vwMaintenanceOccursSet and the criteria
    ''' first. A negative maxRows reads every row, startRow 0 takes the first maxRows rows, and any
    ''' other startRow skips the keys of the first startRow rows.
    ''' </summary>
    Public Sub executePrivate(ByVal startRow As Integer, ByVal maxRows As Integer)

        ' The text from Filter is put straight between WHERE and the conditions.
        m_WhereString = " WHERE " & filterString & "  (TM1.[MaintenanceOccursDescription] like '%' + @strDescription + '%')"

        ' All rows matching the description, ordered by orderString if Order has items.
        If maxRows < 0 Then scmdbuf = "SELECT TM1.[MaintenanceOccursID], TM1.[MaintenanceOccursDescription], TM1.[MaintenanceOccursNoOfDays], TM1.[MaintenanceOccursNoOfMonths], TM1.[MaintenanceOccursDayOfTheWeek], TM1.[MaintenanceOccursNoOfWeeks] FROM [eaMaintenanceOccurs] TM1" & _
                m_WhereString & "" & _
                 orderString & " "
        If maxRows >= 0 Then
            ' The first page needs no count: TOP maxRows over the ordered matches already is the
            ' page.
            If startRow = 0 Then
                scmdbuf = "SELECT TOP " & maxRows.ToString & "  TM1.[MaintenanceOccursID], TM1.[MaintenanceOccursDescription], TM1.[MaintenanceOccursNoOfDays], TM1.[MaintenanceOccursNoOfMonths], TM1.[MaintenanceOccursDayOfTheWeek], TM1.[MaintenanceOccursNoOfWeeks] FROM [eaMaintenanceOccurs] TM1" & _
                      m_WhereString & "" & _
                      orderString & ""
            Else
                ' m_WhereString always starts with " WHERE ", so this test never matches here and
                ' sWhereSep is " AND ".
                If (m_WhereString.TrimEnd(" "c) = "".TrimEnd(" "c)) Then
                    sWhereSep = " WHERE "
                Else
                    sWhereSep = " AND "
                End If
                Dim lCntAux2 As Integer
                ' Counted with the same description as the page query.
                lCntAux2 = GetInternalRecordCount(AV8strDesc)
                ' Number of rows left for this page; with none, the dataset is left unchanged.
                m_TopRowCount = CType(IIf((lCntAux2 >= (startRow + maxRows)), maxRows, IIf((lCntAux2 >= startRow), lCntAux2 - startRow, 0)), Integer)
                ' Example: 25 matches, startRow 20, maxRows 10 gives 25 < 30 but 25 >= 20, so 5;
                ' with 15 matches it gives 0 and the sub returns here, leaving Cleanup to the
                ' caller's Finally.
                If m_TopRowCount = 0 Then Exit Sub
                ' The innermost query takes the keys of the first startRow matches in orderString
                ' order, the middle one the next TOP maxRows keys not among them, and the outer
                ' one reads those rows ordered; all three uses of @strDescription read the one
                ' parameter.
                scmdbuf = "SELECT TM1.[MaintenanceOccursID], TM1.[MaintenanceOccursDescription], TM1.[MaintenanceOccursNoOfDays], TM1.[MaintenanceOccursNoOfMonths], TM1.[MaintenanceOccursDayOfTheWeek], TM1.[MaintenanceOccursNoOfWeeks] FROM [eaMaintenanceOccurs] TM1" & _
                " WHERE TM1.[MaintenanceOccursID] IN ( SELECT TOP " & maxRows.ToString & " TM1.[MaintenanceOccursID]  FROM [eaMaintenanceOccurs] TM1" & _
                      m_WhereString & "" & _
                     sWhereSep & "TM1.[MaintenanceOccursID] NOT IN ( SELECT TOP " & startRow.ToString & " TM1.[MaintenanceOccursID]  FROM [eaMaintenanceOccurs] TM1" & _
                      m_WhereString & "" & _
                       orderString & ")" & _
                      orderString & ")" & _
                      orderString & ""
            End If
        End If

        cmeaMaintenanceOccursSelect2 = connDefault.GetCommand(scmdbuf, False)

        ' Added only when the command has no parameters, so position 0 below is always
        ' @strDescription.
        If cmeaMaintenanceOccursSelect2.IDbCommand.Parameters.Count = 0 Then
            cmeaMaintenanceOccursSelect2.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@strDescription", System.Data.DbType.String, 50))
        End If

        ' Trailing blanks go and the value is padded to the parameter size with '%': inside
        ' LIKE '%' + @p + '%' the padding matches anything, so an empty value matches every row.
        lV8strDesc = StringUtil.PadRight(StringUtil.RTrim(AV8strDesc), 50, "%")

        ' The padded value from AV8strDesc is bound, not the raw criterion.
        cmeaMaintenanceOccursSelect2.SetParameter(0, lV8strDesc)
        cmeaMaintenanceOccursSelect2.ErrorMask = cmeaMaintenanceOccursSelect2.ErrorMask Or Deklarit.Data.ErrorMask.NoDataFound
        eaMaintenanceOccursSelect2 = cmeaMaintenanceOccursSelect2.FetchData()

        Dim rowCount As Integer = 0

        ' The loop stops when the reader runs out or rowCount reaches maxRows; a negative maxRows
        ' never equals rowCount, so every match is read.
        While cmeaMaintenanceOccursSelect2.HasMoreRows AndAlso (rowCount <> maxRows)

            ' The key is read as Int64 and the four count columns as Int32, each setting its own
            ' null flag.
            m_MaintenanceOccursID = dsDefault.Db.GetInt64(eaMaintenanceOccursSelect2, 0, m__MaintenanceOccursIDIsNull)
            m_MaintenanceOccursDescription = dsDefault.Db.GetString(eaMaintenanceOccursSelect2, 1, m__MaintenanceOccursDescriptionIsNull)
            m_MaintenanceOccursNoOfDays = dsDefault.Db.GetInt32(eaMaintenanceOccursSelect2, 2, m__MaintenanceOccursNoOfDaysIsNull)
            m_MaintenanceOccursNoOfMonths = dsDefault.Db.GetInt32(eaMaintenanceOccursSelect2, 3, m__MaintenanceOccursNoOfMonthsIsNull)
            m_MaintenanceOccursDayOfTheWeek = dsDefault.Db.GetInt32(eaMaintenanceOccursSelect2, 4, m__MaintenanceOccursDayOfTheWeekIsNull)
            m_MaintenanceOccursNoOfWeeks = dsDefault.Db.GetInt32(eaMaintenanceOccursSelect2, 5, m__MaintenanceOccursNoOfWeeksIsNull)

            ' The new row belongs to the target table but is only added by
            ' AddRowEamaintenanceoccurs.
            roweaMaintenanceOccurs = vwMaintenanceOccursSet.eaMaintenanceOccurs.NeweaMaintenanceOccursRow

            roweaMaintenanceOccurs("MaintenanceOccursID") = IIf(m__MaintenanceOccursIDIsNull, Convert.DBNull, m_MaintenanceOccursID)
            roweaMaintenanceOccurs("MaintenanceOccursDescription") = IIf(m__MaintenanceOccursDescriptionIsNull, Convert.DBNull, m_MaintenanceOccursDescription)
            roweaMaintenanceOccurs("MaintenanceOccursNoOfDays") = IIf(m__MaintenanceOccursNoOfDaysIsNull, Convert.DBNull, m_MaintenanceOccursNoOfDays)
            roweaMaintenanceOccurs("MaintenanceOccursNoOfMonths") = IIf(m__MaintenanceOccursNoOfMonthsIsNull, Convert.DBNull, m_MaintenanceOccursNoOfMonths)
            roweaMaintenanceOccurs("MaintenanceOccursDayOfTheWeek") = IIf(m__MaintenanceOccursDayOfTheWeekIsNull, Convert.DBNull, m_MaintenanceOccursDayOfTheWeek)
            roweaMaintenanceOccurs("MaintenanceOccursNoOfWeeks") = IIf(m__MaintenanceOccursNoOfWeeksIsNull, Convert.DBNull, m_MaintenanceOccursNoOfWeeks)

            AddRowEamaintenanceoccurs()
            rowCount += 1
            ' HasMoreRows is refreshed from Read after each row, which ends the loop once the
            ' reader is exhausted.
            cmeaMaintenanceOccursSelect2.HasMoreRows = eaMaintenanceOccursSelect2.Read()
        End While


        ' The reader is closed before Cleanup disposes the store.
        eaMaintenanceOccursSelect2.Close()

        Cleanup()

    End Sub


    ''' <summary>
    ''' Disposes the store created in the constructor; the fill and count methods call it in their
    ''' Finally blocks, and executePrivate calls it at its normal end.
    ''' </summary>
    Protected Sub Cleanup()

        dsDefault.Dispose()

    End Sub

    ' add row to the table eaMaintenanceOccurs
    Private Sub AddRowEamaintenanceoccurs()

        vwMaintenanceOccursSet.eaMaintenanceOccurs.AddeaMaintenanceOccursRow(roweaMaintenanceOccurs)
        ' The row is marked Unchanged, so the dataset shows no pending inserts for the rows read.
        roweaMaintenanceOccurs.AcceptChanges()

    End Sub

    ''' <summary>
    ''' The value is put into the WHERE clause of every later Fill and FillPage, before the
    ''' conditions of this provider.
    ''' </summary>
    Public Property [Filter]() As String Implements IvwMaintenanceOccursDataAdapter.Filter
        Get
            [Filter] = Me.filterCondition
        End Get
        Set(ByVal Value As String)
            Me.filterCondition = Value
            ' The converted text is computed once here and used by every later executePrivate.
            Me.filterString = Deklarit.Data.QueryHelper.AddFilterString(Me.filterCondition)
        End Set
    End Property

    Private Sub Init_order_Eamaintenanceoccurs()

        ' A fresh empty list means no sort columns.
        Order = New ArrayList

    End Sub

    ''' <summary>
    ''' Example: Attribute.MaintenanceOccursNoOfWeeks (5) gives "TM1.[MaintenanceOccursNoOfWeeks]";
    ''' a value outside 0 to 5 throws IndexOutOfRangeException.
    ''' </summary>
    Public Shared Function GetAttributeName(ByVal attribute As Attribute) As String
        Return attributeNames(CInt(attribute))
    End Function

#End Region

    ''' <summary>
    ''' The values 0 to 5 index attributeNames, so members and array entries must keep the same
    ''' order.
    ''' </summary>
    Public Enum Attribute
        MaintenanceOccursID

        MaintenanceOccursDescription

        MaintenanceOccursNoOfDays

        MaintenanceOccursNoOfMonths

        MaintenanceOccursDayOfTheWeek

        MaintenanceOccursNoOfWeeks

    End Enum

    ''' <summary>
    ''' One sort column for Order. Its SQL text is looked up once in the constructor, so changing
    ''' OrderAttributeName afterwards does not change OrderAttributeString.
    ''' </summary>
    Public Class OrderAttribute
        Public OrderAttributeName As Attribute
        Public OrderAttributeAscending As Boolean
        Public OrderAttributeString As String

        Public Sub New(ByVal orderAttributeName As Attribute, ByVal orderAttributeAscending As Boolean)
            Me.OrderAttributeName = orderAttributeName
            Me.OrderAttributeAscending = orderAttributeAscending
            Me.OrderAttributeString = vwMaintenanceOccursDataAdapter.attributeNames(Me.OrderAttributeName)
        End Sub

        ''' <summary>
        ''' Same as the other constructor, with the direction fixed to ascending.
        ''' </summary>
        Public Sub New(ByVal orderAttributeName As Attribute)
            Me.OrderAttributeName = orderAttributeName
            Me.OrderAttributeAscending = True
            Me.OrderAttributeString = vwMaintenanceOccursDataAdapter.attributeNames(Me.OrderAttributeName)
        End Sub

    End Class

    ''' <summary>
    ''' Resets the per-call fields, including the description, so that nothing from a previous call
    ''' carries over until the caller assigns new criteria.
    ''' </summary>
    Private Sub Initialize()
        resourceManager = Deklarit.Utils.ResourceManager.Instance
        resourceManagerTables = New System.Resources.ResourceManager("Tables", System.Reflection.Assembly.GetExecutingAssembly)

        AV8strDesc = ""
        scmdbuf = ""
        m_WhereString = ""
        lV8strDesc = ""

        m_RecordCount = 0
        sWhereSep = ""

        m_TopRowCount = 0

        m__MaintenanceOccursIDIsNull = False
        m_MaintenanceOccursID = 0
        m__MaintenanceOccursDescriptionIsNull = False
        m_MaintenanceOccursDescription = ""
        m__MaintenanceOccursNoOfDaysIsNull = False
        m_MaintenanceOccursNoOfDays = 0
        m__MaintenanceOccursNoOfMonthsIsNull = False
        m_MaintenanceOccursNoOfMonths = 0
        m__MaintenanceOccursDayOfTheWeekIsNull = False
        m_MaintenanceOccursDayOfTheWeek = 0
        m__MaintenanceOccursNoOfWeeksIsNull = False
        m_MaintenanceOccursNoOfWeeks = 0

        ' Only when no transaction is set: the one found in the thread slot is stored in
        ' Transaction, so later calls on this instance keep using it.
        If Transaction Is Nothing Then
            Transaction = CType(System.Threading.Thread.GetData(System.Threading.Thread.GetNamedDataSlot(DeklaritTransaction.TransactionSlotName)), System.Data.IDbTransaction)
        End If

    End Sub

End Class
