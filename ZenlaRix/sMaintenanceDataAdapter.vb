' Reads the eaMaintenance rows of one MaintenanceOccursID into the eaMaintenance table of a
' sMaintenanceDataSet, either all at once or one page at a time, and counts those rows. Fill and
' FillPage store the criteria in a one-element parameter array, take a connection from the data
' store and rebuild the ORDER BY text from Order. They then hand control to executePrivate, which
' builds the SELECT text, runs it and adds each row already accepted. The overloads without
' criteria read the value back from that array, so a call with criteria must come first. Filter
' and Order are instance state kept across calls, and each fill and count ends by disposing the
' data store in a Finally.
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
''' Data Adapter class for the sMaintenance data provider: the maintenance plans of one occurrence.
''' Rows are read where MaintenanceOccursID equals intOccursID. Only reading is supported: Update
''' always throws.
''' </summary>
Public Class sMaintenanceDataAdapter
    Implements IDataAdapter, IsMaintenanceDataAdapter


#Region " Attributes "

    ''' <summary>
    ''' The typed set the current fill writes into; each Fill and FillPage sets it before
    ''' executePrivate runs.
    ''' </summary>
    Private sMaintenanceSet As ZenlaRix.sMaintenanceDataSet

    ''' <summary>
    ''' Passed to GetReadWriteConnection. When it is Nothing at Initialize, it is taken from the
    ''' thread's named data slot and then stays set for later calls.
    ''' </summary>
    Private daCurrentTransaction As System.Data.IDbTransaction
    ''' <summary>
    ''' Holds the raw Filter text for the getter; filterString holds the form from
    ''' QueryHelper.AddFilterString that executePrivate puts into the WHERE clause.
    ''' </summary>
    Private filterCondition As String
    Private filterString As String
    ''' <summary>
    ''' The constructor and each Fill or FillPage with criteria rebuild these from Order, so a
    ''' change to Order takes effect at the next fill.
    ''' </summary>
    Private orderString As String
    Private reverseOrderString As String
    ''' <summary>
    ''' Holds OrderAttribute items; it starts empty, which gives no ORDER BY.
    ''' </summary>
    Private orderArray As ArrayList
    ''' <summary>
    ''' In the order of the Attribute enum: GetAttributeName and OrderAttribute index this array by
    ''' the enum value.
    ''' </summary>
    Private Shared attributeNames() As String = { _
                                    "TM1.[MaintenanceID]", _
                                    "TM1.[MaintenanceOccursID]"}

    ''' <summary>
    ''' Created lazily by GetFillParameters; its one element holds the intOccursID of the last call
    ''' with criteria.
    ''' </summary>
    Private fillDataParameters() As DbParameter
    Private roweaMaintenance As sMaintenanceDataSet.eaMaintenanceRow
    ''' <summary>
    ''' m_RecordCount is the last COUNT(*) result; m_TopRowCount is the number of rows left for the
    ''' requested page.
    ''' </summary>
    Private m_RecordCount As Int32
    Private m_TopRowCount As Int32
    ''' <summary>
    ''' SQL text of the last command built, reused by both the count and the row query.
    ''' </summary>
    Private scmdbuf As String
    Private m_WhereString As String
    Private sWhereSep As String
    Private AV8intOccu As Integer
    ''' <summary>
    ''' Each IsNull flag pairs with the value field below it; Db.GetInt64 sets both for the current
    ''' row.
    ''' </summary>
    Private m__MaintenanceIDIsNull As Boolean
    Private m_MaintenanceID As Long
    Private m__MaintenanceOccursIDIsNull As Boolean
    Private m_MaintenanceOccursID As Long

    Dim dsDefault As Deklarit.Data.DataStore
    Dim resourceManager As System.Resources.ResourceManager
    Dim resourceManagerTables As System.Resources.ResourceManager
    Dim connDefault As Deklarit.Data.ReadWriteConnection
    ''' <summary>
    ''' Select1 runs the COUNT query and Select2 the row query; each reader is closed after it is
    ''' read.
    ''' </summary>
    Dim cmeaMaintenanceSelect1 As Deklarit.Data.ReadWriteCommand
    Dim eaMaintenanceSelect1 As System.Data.IDataReader
    Dim cmeaMaintenanceSelect2 As Deklarit.Data.ReadWriteCommand
    Dim eaMaintenanceSelect2 As System.Data.IDataReader

#End Region


#Region " Properties and methods "

    Public Sub New()
        ' Every Fill, FillPage and GetRecordCount uses this single data store. Cleanup disposes it.
        dsDefault = New Deklarit.Data.DataStore(New Deklarit.Data.SqlServer2005Handler(), "System.Data.SqlClient", ZenlaRix.Configuration.ConnectionString, DeklaritTransaction.TransactionSlotName)

        Init_order_Eamaintenance()
        ' Order is empty at this point, so both strings are "" until entries are added.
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
        ' Example: MaintenanceID ascending, then MaintenanceOccursID descending, with
        ' AscendingOrder True, gives " ORDER BY  TM1.[MaintenanceID],  TM1.[MaintenanceOccursID]
        ' DESC"; with False, DESC moves to the first column instead.
        Dim strOrder As String = ""
        Dim strSep As String = ""
        If ListOrder.Count > 0 Then
            strSep = " ORDER BY "
        End If

        Dim currentOrder As OrderAttribute
        For Each currentOrder In ListOrder
            ' A column gets DESC when its own direction differs from the requested one.
            If currentOrder.OrderAttributeAscending = AscendingOrder Then
                strOrder = strOrder & strSep & " " & currentOrder.OrderAttributeString
            Else
                strOrder = strOrder & strSep & " " & currentOrder.OrderAttributeString & " DESC"
            End If
            strSep = ", "
        Next currentOrder

        Return strOrder
    End Function

    Public Property MissingMappingAction As MissingMappingAction Implements System.Data.IDataAdapter.MissingMappingAction
        Get
            ' The getter always returns Passthrough and the setter discards its value.
            Return System.Data.MissingMappingAction.Passthrough
        End Get
        Set(value As MissingMappingAction)

        End Set
    End Property

    Public Property MissingSchemaAction As MissingSchemaAction Implements System.Data.IDataAdapter.MissingSchemaAction
        Get
            ' The getter always returns Ignore and the setter discards its value.
            Return System.Data.MissingSchemaAction.Ignore
        End Get
        Set(value As MissingSchemaAction)

        End Set
    End Property

    Public ReadOnly Property TableMappings As ITableMappingCollection Implements System.Data.IDataAdapter.TableMappings
        Get
            ' Each get returns a new empty collection, so mappings added to it are not kept.
            Return New DataTableMappingCollection()
        End Get
    End Property

    Public Overridable Function FillSchema(dataSet As DataSet, schemaType As SchemaType) As DataTable() Implements System.Data.IDataAdapter.FillSchema
        ' Copies the tables already in dataSet and reads nothing from the database; a set with no
        ' tables gives a zero-length array.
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

            ' The parameter is built through the SqlClient provider factory; only its Value is
            ' read back by the overloads without criteria.
            Dim dbProvider As DbProviderFactory = DbProviderFactories.GetFactory("System.Data.SqlClient")
            Dim paramintOccursID As DbParameter
            paramintOccursID = dbProvider.CreateParameter()
            paramintOccursID.ParameterName = "intOccursID"
            paramintOccursID.DbType = DbType.Int32

            fillDataParameters = {paramintOccursID}

        End If

        Return fillDataParameters
    End Function

    Private Sub SetFillParameters(ByVal intOccursID As Integer)
        GetFillParameters()
        ' The Integer stored here is turned back into a number by Int32.Parse on its string form.
        fillDataParameters(0).Value = intOccursID
    End Sub

    Public Overridable Function Fill(ByVal dataSet As sMaintenanceDataSet, ByVal intOccursID As Integer) As Integer Implements IsMaintenanceDataAdapter.Fill
        ' Initialize runs before the connection is taken: it may pick up the thread's transaction.
        Initialize()
        ' A connection is taken for each fill, using the transaction Initialize may have found.
        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)
        Me.sMaintenanceSet = dataSet
        SetFillParameters(intOccursID)

        ' Set after Initialize, which zeroes it.
        AV8intOccu = intOccursID

        orderString = GetOrderString(Order, True)
        reverseOrderString = GetOrderString(Order, False)

        Try

            ' startRow 0 with maxRows -1 takes the branch without TOP and reads every row.
            executePrivate(0, -1)


        Finally

            Me.Cleanup()

        End Try

        ' Returns 0, not the number of rows read.
        Return 0

    End Function

    Public Overridable Function FillPage(ByVal dataSet As sMaintenanceDataSet, ByVal intOccursID As Integer, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer Implements IsMaintenanceDataAdapter.FillPage
        Initialize()
        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)
        Me.sMaintenanceSet = dataSet
        SetFillParameters(intOccursID)

        AV8intOccu = intOccursID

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
    Public Overridable Function GetRecordCount(ByVal intOccursID As Integer) As Integer Implements IsMaintenanceDataAdapter.GetRecordCount
        Dim intReturnValue As Integer

        Try
            ' Does not call Initialize, so it uses whatever Transaction holds at this moment.
            SetFillParameters(intOccursID)
            intReturnValue = GetInternalRecordCount(intOccursID)

        Finally

            Me.Cleanup()

        End Try

        Return intReturnValue
    End Function

    Private Function GetInternalRecordCount(ByVal intOccursID As Integer) As Integer

        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)
        ' Only the occurrence condition applies here; Filter and ORDER BY are not used.
        Dim whereString As String = " WHERE ([MaintenanceOccursID] = @intOccursID)"

        scmdbuf = "SELECT COUNT(*) FROM [eaMaintenance]" & whereString & "  "
        cmeaMaintenanceSelect1 = connDefault.GetCommand(scmdbuf, False)

        ' The parameter is added only when the command returned by GetCommand has none yet.
        If cmeaMaintenanceSelect1.IDbCommand.Parameters.Count = 0 Then
            cmeaMaintenanceSelect1.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@intOccursID", System.Data.DbType.Int32))
        End If

        cmeaMaintenanceSelect1.SetParameter(0, intOccursID)
        cmeaMaintenanceSelect1.ErrorMask = cmeaMaintenanceSelect1.ErrorMask Or Deklarit.Data.ErrorMask.NoDataFound
        eaMaintenanceSelect1 = cmeaMaintenanceSelect1.FetchData()

        ' A NULL count is read as 0.
        If eaMaintenanceSelect1.IsDBNull(0) Then
            m_RecordCount = 0
        Else
            m_RecordCount = eaMaintenanceSelect1.GetInt32(0)
        End If

        eaMaintenanceSelect1.Close()

        Return m_RecordCount

    End Function

    ''' <summary>
    ''' A DataSet that is not a sMaintenanceDataSet is filled through a temporary typed set and then
    ''' merged in.
    ''' </summary>
    Public Overridable Function Fill(ByVal dataSet As DataSet) As Integer Implements System.Data.IDataAdapter.Fill, IsMaintenanceDataAdapter.Fill
        ' TryCast gives Nothing for any other DataSet type, which selects the merge path.
        Me.sMaintenanceSet = TryCast(dataSet, sMaintenanceDataSet)
        If Not sMaintenanceSet Is Nothing Then
            Return Fill(sMaintenanceSet)
        Else
            sMaintenanceSet = New sMaintenanceDataSet
            Fill(sMaintenanceSet)
            ' Merge copies the rows of the temporary set into the caller's set. Without earlier
            ' criteria, the inner Fill throws ArgumentException before this point.
            dataSet.Merge(sMaintenanceSet)
            Return 0
        End If

    End Function

    Public Overridable Function FillPage(ByVal dataSet As DataSet, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer Implements IsMaintenanceDataAdapter.FillPage
        Me.sMaintenanceSet = TryCast(dataSet, sMaintenanceDataSet)
        If Not sMaintenanceSet Is Nothing Then
            Return FillPage(sMaintenanceSet, startRow, maxRows)
        Else
            sMaintenanceSet = New sMaintenanceDataSet
            FillPage(sMaintenanceSet, startRow, maxRows)
            dataSet.Merge(sMaintenanceSet)
            Return 0
        End If

    End Function

    ''' <summary>
    ''' Reads the criteria of the last call that had them; with none before, it throws
    ''' ArgumentException.
    ''' </summary>
    Public Overridable Function Fill(ByVal dataSet As sMaintenanceDataSet) As Integer Implements IsMaintenanceDataAdapter.Fill
        If (Not Me.fillDataParameters Is Nothing) Then
            ' The stored value round-trips through its string form.
            Fill(dataSet, Int32.Parse(Me.fillDataParameters(0).Value.ToString))
        Else
            Throw New ArgumentException
        End If
        Return 0
    End Function

    Public Overridable Function FillPage(ByVal dataSet As sMaintenanceDataSet, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer Implements IsMaintenanceDataAdapter.FillPage
        If (Not Me.fillDataParameters Is Nothing) Then
            FillPage(dataSet, Int32.Parse(Me.fillDataParameters(0).Value.ToString), startRow, maxRows)
        Else
            Throw New ArgumentException
        End If
        Return 0
    End Function

    ''' <summary>
    ''' Expects Fill or FillPage to have set connDefault, sMaintenanceSet and the criteria first. A
    ''' negative maxRows reads every row, startRow 0 takes the first maxRows rows, and any other
    ''' startRow skips the keys of the first startRow rows.
    ''' </summary>
    Public Sub executePrivate(ByVal startRow As Integer, ByVal maxRows As Integer)

        ' The text from Filter is put straight between WHERE and the conditions.
        m_WhereString = " WHERE " & filterString & "  (TM1.[MaintenanceOccursID] = @intOccursID)"

        ' With a negative maxRows there is no TOP, and the read loop's rowCount never equals
        ' maxRows, so only the end of data stops it.
        If maxRows < 0 Then scmdbuf = "SELECT TM1.[MaintenanceID], TM1.[MaintenanceOccursID] FROM [eaMaintenance] TM1" & _
                m_WhereString & "" & _
                 orderString & " "
        If maxRows >= 0 Then
            If startRow = 0 Then
                ' startRow 0 uses TOP maxRows; maxRows 0 gives TOP 0 and no rows.
                scmdbuf = "SELECT TOP " & maxRows.ToString & "  TM1.[MaintenanceID], TM1.[MaintenanceOccursID] FROM [eaMaintenance] TM1" & _
                      m_WhereString & "" & _
                      orderString & ""
            Else
                ' m_WhereString always begins with " WHERE ", so this test is false and sWhereSep
                ' becomes " AND ".
                If (m_WhereString.TrimEnd(" "c) = "".TrimEnd(" "c)) Then
                    sWhereSep = " WHERE "
                Else
                    sWhereSep = " AND "
                End If
                Dim lCntAux2 As Integer
                ' GetInternalRecordCount takes connDefault afresh and does not apply Filter, so
                ' this count covers every row of the occurrence.
                lCntAux2 = GetInternalRecordCount(AV8intOccu)
                ' Number of rows left for this page; with none, the dataset is left unchanged.
                m_TopRowCount = CType(IIf((lCntAux2 >= (startRow + maxRows)), maxRows, IIf((lCntAux2 >= startRow), lCntAux2 - startRow, 0)), Integer)
                ' Example: with 25 matching rows, startRow 20 and maxRows 10 give 25 - 20 = 5;
                ' startRow 30 gives 0 and leaves here, and the Finally in FillPage still runs
                ' Cleanup.
                If m_TopRowCount = 0 Then Exit Sub
                ' The innermost query takes the keys of the first startRow rows under the same
                ' WHERE and ORDER BY. The middle one takes TOP maxRows keys outside that set, and
                ' the outer one reads those rows in order. m_TopRowCount only decides the early
                ' exit; TOP uses maxRows.
                scmdbuf = "SELECT TM1.[MaintenanceID], TM1.[MaintenanceOccursID] FROM [eaMaintenance] TM1" & _
                " WHERE TM1.[MaintenanceID] IN ( SELECT TOP " & maxRows.ToString & " TM1.[MaintenanceID]  FROM [eaMaintenance] TM1" & _
                      m_WhereString & "" & _
                     sWhereSep & "TM1.[MaintenanceID] NOT IN ( SELECT TOP " & startRow.ToString & " TM1.[MaintenanceID]  FROM [eaMaintenance] TM1" & _
                      m_WhereString & "" & _
                       orderString & ")" & _
                      orderString & ")" & _
                      orderString & ""
            End If
        End If

        cmeaMaintenanceSelect2 = connDefault.GetCommand(scmdbuf, False)

        If cmeaMaintenanceSelect2.IDbCommand.Parameters.Count = 0 Then
            cmeaMaintenanceSelect2.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@intOccursID", System.Data.DbType.Int32))
        End If

        ' All three places where @intOccursID appears in the paging query share this one
        ' parameter, so one value serves them all.
        cmeaMaintenanceSelect2.SetParameter(0, AV8intOccu)
        cmeaMaintenanceSelect2.ErrorMask = cmeaMaintenanceSelect2.ErrorMask Or Deklarit.Data.ErrorMask.NoDataFound
        eaMaintenanceSelect2 = cmeaMaintenanceSelect2.FetchData()

        Dim rowCount As Integer = 0

        ' Stops at the end of the data or when rowCount reaches maxRows.
        While cmeaMaintenanceSelect2.HasMoreRows AndAlso (rowCount <> maxRows)

            m_MaintenanceID = dsDefault.Db.GetInt64(eaMaintenanceSelect2, 0, m__MaintenanceIDIsNull)
            m_MaintenanceOccursID = dsDefault.Db.GetInt64(eaMaintenanceSelect2, 1, m__MaintenanceOccursIDIsNull)

            roweaMaintenance = sMaintenanceSet.eaMaintenance.NeweaMaintenanceRow

            ' A true IsNull flag writes DBNull; otherwise the Long read from the column is stored.
            roweaMaintenance("MaintenanceID") = IIf(m__MaintenanceIDIsNull, Convert.DBNull, m_MaintenanceID)
            roweaMaintenance("MaintenanceOccursID") = IIf(m__MaintenanceOccursIDIsNull, Convert.DBNull, m_MaintenanceOccursID)

            AddRowEamaintenance()
            rowCount += 1
            cmeaMaintenanceSelect2.HasMoreRows = eaMaintenanceSelect2.Read()
        End While


        eaMaintenanceSelect2.Close()

        ' Disposes here and again in the Finally of the calling Fill or FillPage.
        Cleanup()

    End Sub


    Protected Sub Cleanup()

        ' Disposes the data store created in the constructor. It is called at the end of
        ' executePrivate and in the Finally of each Fill, FillPage and GetRecordCount.
        dsDefault.Dispose()

    End Sub

    ' add row to the table eaMaintenance
    Private Sub AddRowEamaintenance()

        sMaintenanceSet.eaMaintenance.AddeaMaintenanceRow(roweaMaintenance)
        ' Marks the row unchanged, so the set shows no pending inserts after a fill.
        roweaMaintenance.AcceptChanges()

    End Sub

    ''' <summary>
    ''' The value is put into the WHERE clause of every later Fill and FillPage, before the
    ''' conditions of this provider.
    ''' </summary>
    Public Property [Filter]() As String Implements IsMaintenanceDataAdapter.Filter
        Get
            [Filter] = Me.filterCondition
        End Get
        Set(ByVal Value As String)
            Me.filterCondition = Value
            ' The getter returns the raw text, while fills use the converted form.
            Me.filterString = Deklarit.Data.QueryHelper.AddFilterString(Me.filterCondition)
        End Set
    End Property

    Private Sub Init_order_Eamaintenance()

        ' A new empty list, which gives an empty ORDER BY.
        Order = New ArrayList

    End Sub

    Public Shared Function GetAttributeName(ByVal attribute As Attribute) As String
        ' The enum value is the array index; a value outside 0 to 1 throws
        ' IndexOutOfRangeException.
        Return attributeNames(CInt(attribute))
    End Function

#End Region

    Public Enum Attribute
        MaintenanceID

        MaintenanceOccursID

    End Enum

    ''' <summary>
    ''' One entry in Order: the column, its direction and its SQL name, resolved once at
    ''' construction.
    ''' </summary>
    Public Class OrderAttribute
        Public OrderAttributeName As Attribute
        Public OrderAttributeAscending As Boolean
        Public OrderAttributeString As String

        Public Sub New(ByVal orderAttributeName As Attribute, ByVal orderAttributeAscending As Boolean)
            Me.OrderAttributeName = orderAttributeName
            Me.OrderAttributeAscending = orderAttributeAscending
            Me.OrderAttributeString = sMaintenanceDataAdapter.attributeNames(Me.OrderAttributeName)
        End Sub

        ''' <summary>
        ''' Without a direction, the column sorts ascending.
        ''' </summary>
        Public Sub New(ByVal orderAttributeName As Attribute)
            Me.OrderAttributeName = orderAttributeName
            Me.OrderAttributeAscending = True
            Me.OrderAttributeString = sMaintenanceDataAdapter.attributeNames(Me.OrderAttributeName)
        End Sub

    End Class

    ''' <summary>
    ''' Resets the per-fill working fields to zero or empty, so nothing from the previous fill
    ''' carries over.
    ''' </summary>
    Private Sub Initialize()
        resourceManager = Deklarit.Utils.ResourceManager.Instance
        resourceManagerTables = New System.Resources.ResourceManager("Tables", System.Reflection.Assembly.GetExecutingAssembly)

        AV8intOccu = 0
        scmdbuf = ""
        m_WhereString = ""

        m_RecordCount = 0
        sWhereSep = ""

        m_TopRowCount = 0

        m__MaintenanceIDIsNull = False
        m_MaintenanceID = 0
        m__MaintenanceOccursIDIsNull = False
        m_MaintenanceOccursID = 0

        ' Reads the thread slot only when no transaction is set; once found, it is kept for later
        ' fills and counts.
        If Transaction Is Nothing Then
            Transaction = CType(System.Threading.Thread.GetData(System.Threading.Thread.GetNamedDataSlot(DeklaritTransaction.TransactionSlotName)), System.Data.IDbTransaction)
        End If

    End Sub

End Class
