' Reads attachment rows, with their ID, file name and type ID, from the xAttachment table for one
' contact ID, and either counts them or loads them into a vwContactAttachmentDataSet. Fill and
' FillPage reset the working fields, take a connection and store the ID both as a fill parameter
' and in AV8intCont. They then rebuild the ORDER BY text and hand off to executePrivate, which
' builds the SELECT, binds the ID and copies each row. Paging past the first page first calls
' GetInternalRecordCount to find how many rows remain. Order starts empty, so no ORDER BY is added
' unless the caller adds entries.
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
''' Data Adapter class for the vwContactAttachment data provider: the attachments of one contact
''' (intContactAttachmentID is the contact's ID). Rows are read where ContactID equals
''' intContactAttachmentID. Only reading is supported: Update always throws.
''' </summary>
Public Class vwContactAttachmentDataAdapter
    Implements IDataAdapter, IvwContactAttachmentDataAdapter


#Region " Attributes "

    ''' <summary>
    ''' The typed set that rows are added to. Each Fill or FillPage points it at the set being
    ''' filled.
    ''' </summary>
    Private vwContactAttachmentSet As ZenlaRix.vwContactAttachmentDataSet

    Private daCurrentTransaction As System.Data.IDbTransaction
    Private filterCondition As String
    Private filterString As String
    ''' <summary>
    ''' Built from Order by each Fill and FillPage. orderString is the text appended to the main
    ''' query and to the paging subqueries.
    ''' </summary>
    Private orderString As String
    Private reverseOrderString As String
    Private orderArray As ArrayList
    ''' <summary>
    ''' In the order of the Attribute enum: GetAttributeName and OrderAttribute index this array by
    ''' the enum value.
    ''' </summary>
    Private Shared attributeNames() As String = { _
                                    "TM1.[AttachmentID]", _
                                    "TM1.[AttachmentFileName]", _
                                    "TM1.[AttachmentTypeID]"}

    Private fillDataParameters() As DbParameter
    Private rowxAttachment As vwContactAttachmentDataSet.xAttachmentRow
    Private m_RecordCount As Int32
    ''' <summary>
    ''' The number of rows left for the requested page, computed in executePrivate. Only a value of
    ''' zero changes what happens.
    ''' </summary>
    Private m_TopRowCount As Int32
    Private scmdbuf As String
    Private m_WhereString As String
    Private sWhereSep As String
    Private AV8intCont As Integer
    Private m__AttachmentIDIsNull As Boolean
    Private m_AttachmentID As Long
    Private m__AttachmentFileNameIsNull As Boolean
    Private m_AttachmentFileName As String
    Private m__AttachmentTypeIDIsNull As Boolean
    Private m_AttachmentTypeID As Long

    Dim dsDefault As Deklarit.Data.DataStore
    Dim resourceManager As System.Resources.ResourceManager
    Dim resourceManagerTables As System.Resources.ResourceManager
    ''' <summary>
    ''' Taken again by every Fill, FillPage and count, inside the current Transaction when one is
    ''' set.
    ''' </summary>
    Dim connDefault As Deklarit.Data.ReadWriteConnection
    ''' <summary>
    ''' Select1 and its reader serve the count; Select2 and its reader serve the row query.
    ''' </summary>
    Dim cmxAttachmentSelect1 As Deklarit.Data.ReadWriteCommand
    Dim xAttachmentSelect1 As System.Data.IDataReader
    Dim cmxAttachmentSelect2 As Deklarit.Data.ReadWriteCommand
    Dim xAttachmentSelect2 As System.Data.IDataReader

#End Region


#Region " Properties and methods "

    Public Sub New()
        ' Every Fill, FillPage and GetRecordCount uses this single data store. Cleanup disposes it.
        dsDefault = New Deklarit.Data.DataStore(New Deklarit.Data.SqlServer2005Handler(), "System.Data.SqlClient", ZenlaRix.Configuration.ConnectionString, DeklaritTransaction.TransactionSlotName)

        Init_order_Xattachment()
        ' Order is empty at this point, so both strings come out empty.
        orderString = GetOrderString(Order, True)
        reverseOrderString = GetOrderString(Order, False)

    End Sub

    ''' <summary>
    ''' Set by the caller, or by Initialize from the thread's transaction slot while it is still
    ''' Nothing. Once set, it is kept for later calls.
    ''' </summary>
    Public Property Transaction() As IDbTransaction
        Get
            Transaction = Me.daCurrentTransaction
        End Get
        Set(ByVal Value As IDbTransaction)
            Me.daCurrentTransaction = Value
        End Set
    End Property

    ''' <summary>
    ''' Must not be Nothing, since GetOrderString reads its Count, and each item must be an
    ''' OrderAttribute.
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
        ' Example: AttachmentFileName ascending, then AttachmentID descending, gives " ORDER BY
        ' TM1.[AttachmentFileName],  TM1.[AttachmentID] DESC" for True; False moves DESC to the
        ' other column.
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
    ''' Always Passthrough; the setter discards the value.
    ''' </summary>
    Public Property MissingMappingAction As MissingMappingAction Implements System.Data.IDataAdapter.MissingMappingAction
        Get
            Return System.Data.MissingMappingAction.Passthrough
        End Get
        Set(value As MissingMappingAction)

        End Set
    End Property

    ''' <summary>
    ''' Always Ignore; the setter discards the value.
    ''' </summary>
    Public Property MissingSchemaAction As MissingSchemaAction Implements System.Data.IDataAdapter.MissingSchemaAction
        Get
            Return System.Data.MissingSchemaAction.Ignore
        End Get
        Set(value As MissingSchemaAction)

        End Set
    End Property

    ''' <summary>
    ''' Returns a new empty collection on each get, so mappings added to it are lost.
    ''' </summary>
    Public ReadOnly Property TableMappings As ITableMappingCollection Implements System.Data.IDataAdapter.TableMappings
        Get
            Return New DataTableMappingCollection()
        End Get
    End Property

    ''' <summary>
    ''' Returns the DataSet's existing tables in a new array. schemaType is ignored and no schema is
    ''' added. With no tables, the array is empty.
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

            Dim dbProvider As DbProviderFactory = DbProviderFactories.GetFactory("System.Data.SqlClient")
            Dim paramintContactAttachmentID As DbParameter
            paramintContactAttachmentID = dbProvider.CreateParameter()
            ' Named without the @ used in the SQL. Its value only carries the ID from one call to
            ' a later one.
            paramintContactAttachmentID.ParameterName = "intContactAttachmentID"
            paramintContactAttachmentID.DbType = DbType.Int32

            fillDataParameters = {paramintContactAttachmentID}

        End If

        Return fillDataParameters
    End Function

    Private Sub SetFillParameters(ByVal intContactAttachmentID As Integer)
        ' GetFillParameters builds the array only on its first call, so this keeps overwriting one
        ' shared parameter.
        GetFillParameters()
        fillDataParameters(0).Value = intContactAttachmentID
    End Sub

    Public Overridable Function Fill(ByVal dataSet As vwContactAttachmentDataSet, ByVal intContactAttachmentID As Integer) As Integer Implements IvwContactAttachmentDataAdapter.Fill
        ' Initialize runs before the connection is taken: it may pick up the thread's transaction.
        Initialize()
        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)
        Me.vwContactAttachmentSet = dataSet
        SetFillParameters(intContactAttachmentID)

        ' Assigned after Initialize, which zeroes it.
        AV8intCont = intContactAttachmentID

        ' Rebuilt so that changes made to Order since construction apply to this fill.
        orderString = GetOrderString(Order, True)
        reverseOrderString = GetOrderString(Order, False)

        Try

            ' maxRows -1 reads every matching row, with no TOP.
            executePrivate(0, -1)


        Finally

            ' executePrivate also calls Cleanup on a normal exit. This Finally covers exceptions
            ' and executePrivate's early exit when a page is empty.
            Me.Cleanup()

        End Try

        Return 0

    End Function

    ''' <summary>
    ''' Same steps as Fill, but reads one page. A negative maxRows reads every row.
    ''' </summary>
    Public Overridable Function FillPage(ByVal dataSet As vwContactAttachmentDataSet, ByVal intContactAttachmentID As Integer, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer Implements IvwContactAttachmentDataAdapter.FillPage
        Initialize()
        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)
        Me.vwContactAttachmentSet = dataSet
        SetFillParameters(intContactAttachmentID)

        AV8intCont = intContactAttachmentID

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
    Public Overridable Function GetRecordCount(ByVal intContactAttachmentID As Integer) As Integer Implements IvwContactAttachmentDataAdapter.GetRecordCount
        Dim intReturnValue As Integer

        Try
            ' The ID is stored first, so a later Fill or FillPage without an ID reuses it.
            SetFillParameters(intContactAttachmentID)
            intReturnValue = GetInternalRecordCount(intContactAttachmentID)

        Finally

            Me.Cleanup()

        End Try

        Return intReturnValue
    End Function

    Private Function GetInternalRecordCount(ByVal intContactAttachmentID As Integer) As Integer

        ' Takes a fresh connection. When executePrivate calls this while paging, connDefault is
        ' replaced before the row command is made from it.
        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)
        Dim whereString As String = " WHERE ([ContactID] = @intContactAttachmentID)"

        ' The table has no alias here and no Filter is applied.
        scmdbuf = "SELECT COUNT(*) FROM [xAttachment]" & whereString & "  "
        cmxAttachmentSelect1 = connDefault.GetCommand(scmdbuf, False)

        ' Added only when the command has none, so the parameter is never added twice.
        If cmxAttachmentSelect1.IDbCommand.Parameters.Count = 0 Then
            cmxAttachmentSelect1.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@intContactAttachmentID", System.Data.DbType.Int32))
        End If

        cmxAttachmentSelect1.SetParameter(0, intContactAttachmentID)
        ' NoDataFound is OR-ed into the existing mask instead of replacing it.
        cmxAttachmentSelect1.ErrorMask = cmxAttachmentSelect1.ErrorMask Or Deklarit.Data.ErrorMask.NoDataFound
        xAttachmentSelect1 = cmxAttachmentSelect1.FetchData()

        ' A null count is taken as 0.
        If xAttachmentSelect1.IsDBNull(0) Then
            m_RecordCount = 0
        Else
            m_RecordCount = xAttachmentSelect1.GetInt32(0)
        End If

        xAttachmentSelect1.Close()

        Return m_RecordCount

    End Function

    ''' <summary>
    ''' A DataSet that is not a vwContactAttachmentDataSet is filled through a temporary typed set and then
    ''' merged in.
    ''' </summary>
    Public Overridable Function Fill(ByVal dataSet As DataSet) As Integer Implements System.Data.IDataAdapter.Fill, IvwContactAttachmentDataAdapter.Fill
        ' The typed path needs an ID stored by an earlier call; otherwise the typed Fill throws
        ' ArgumentException.
        Me.vwContactAttachmentSet = TryCast(dataSet, vwContactAttachmentDataSet)
        If Not vwContactAttachmentSet Is Nothing Then
            Return Fill(vwContactAttachmentSet)
        Else
            ' From here vwContactAttachmentSet holds this temporary set rather than the caller's
            ' DataSet.
            vwContactAttachmentSet = New vwContactAttachmentDataSet
            Fill(vwContactAttachmentSet)
            dataSet.Merge(vwContactAttachmentSet)
            Return 0
        End If

    End Function

    Public Overridable Function FillPage(ByVal dataSet As DataSet, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer Implements IvwContactAttachmentDataAdapter.FillPage
        ' Same dispatch as Fill(DataSet), with the page bounds passed on.
        Me.vwContactAttachmentSet = TryCast(dataSet, vwContactAttachmentDataSet)
        If Not vwContactAttachmentSet Is Nothing Then
            Return FillPage(vwContactAttachmentSet, startRow, maxRows)
        Else
            vwContactAttachmentSet = New vwContactAttachmentDataSet
            FillPage(vwContactAttachmentSet, startRow, maxRows)
            dataSet.Merge(vwContactAttachmentSet)
            Return 0
        End If

    End Function

    ''' <summary>
    ''' Reads the criteria of the last call that had them; with none before, it throws
    ''' ArgumentException.
    ''' </summary>
    Public Overridable Function Fill(ByVal dataSet As vwContactAttachmentDataSet) As Integer Implements IvwContactAttachmentDataAdapter.Fill
        If (Not Me.fillDataParameters Is Nothing) Then
            ' The stored value is turned back into an Integer through its text. A value that is
            ' not a whole number makes Int32.Parse throw FormatException.
            Fill(dataSet, Int32.Parse(Me.fillDataParameters(0).Value.ToString))
        Else
            Throw New ArgumentException
        End If
        Return 0
    End Function

    Public Overridable Function FillPage(ByVal dataSet As vwContactAttachmentDataSet, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer Implements IvwContactAttachmentDataAdapter.FillPage
        If (Not Me.fillDataParameters Is Nothing) Then
            ' Same round trip as in Fill; the page bounds go through unchanged.
            FillPage(dataSet, Int32.Parse(Me.fillDataParameters(0).Value.ToString), startRow, maxRows)
        Else
            Throw New ArgumentException
        End If
        Return 0
    End Function

    ''' <summary>
    ''' Expects Fill or FillPage to have set connDefault, vwContactAttachmentSet and the criteria
    ''' first. A negative maxRows reads every row, startRow 0 takes the first maxRows rows, and any
    ''' other startRow skips the keys of the first startRow rows.
    ''' </summary>
    Public Sub executePrivate(ByVal startRow As Integer, ByVal maxRows As Integer)

        ' The text from Filter is put straight between WHERE and the conditions.
        m_WhereString = " WHERE " & filterString & "  (TM1.[ContactID] = @intContactAttachmentID)"

        ' A negative maxRows gives the plain query with no TOP.
        If maxRows < 0 Then scmdbuf = "SELECT TM1.[AttachmentID], TM1.[AttachmentFileName], TM1.[AttachmentTypeID] FROM [xAttachment] TM1" & _
                m_WhereString & "" & _
                 orderString & " "
        If maxRows >= 0 Then
            If startRow = 0 Then
                ' For the first page, TOP alone is enough: maxRows 10 gives SELECT TOP 10.
                scmdbuf = "SELECT TOP " & maxRows.ToString & "  TM1.[AttachmentID], TM1.[AttachmentFileName], TM1.[AttachmentTypeID] FROM [xAttachment] TM1" & _
                      m_WhereString & "" & _
                      orderString & ""
            Else
                ' m_WhereString always begins with WHERE, so this test is never true. sWhereSep is
                ' therefore " AND ", which joins the NOT IN test to the existing conditions.
                If (m_WhereString.TrimEnd(" "c) = "".TrimEnd(" "c)) Then
                    sWhereSep = " WHERE "
                Else
                    sWhereSep = " AND "
                End If
                Dim lCntAux2 As Integer
                ' Counts the rows for the same ID without Filter. This call replaces connDefault,
                ' and the row command below is taken from the new connection.
                lCntAux2 = GetInternalRecordCount(AV8intCont)
                ' Number of rows left for this page; with none, the dataset is left unchanged.
                m_TopRowCount = CType(IIf((lCntAux2 >= (startRow + maxRows)), maxRows, IIf((lCntAux2 >= startRow), lCntAux2 - startRow, 0)), Integer)
                ' Example with startRow 20 and maxRows 10: a count of 35 gives 10 and a count of
                ' 25 gives 5. A count of 15 gives 0, which ends the method here before the query
                ' runs; the caller's Finally still runs Cleanup.
                If m_TopRowCount = 0 Then Exit Sub
                ' Takes the next maxRows IDs after skipping the first startRow IDs in orderString
                ' order. For example, startRow 20 and maxRows 10 give an inner SELECT TOP 10 whose
                ' NOT IN test excludes a SELECT TOP 20.
                scmdbuf = "SELECT TM1.[AttachmentID], TM1.[AttachmentFileName], TM1.[AttachmentTypeID] FROM [xAttachment] TM1" & _
                " WHERE TM1.[AttachmentID] IN ( SELECT TOP " & maxRows.ToString & " TM1.[AttachmentID]  FROM [xAttachment] TM1" & _
                      m_WhereString & "" & _
                     sWhereSep & "TM1.[AttachmentID] NOT IN ( SELECT TOP " & startRow.ToString & " TM1.[AttachmentID]  FROM [xAttachment] TM1" & _
                      m_WhereString & "" & _
                       orderString & ")" & _
                      orderString & ")" & _
                      orderString & ""
            End If
        End If

        cmxAttachmentSelect2 = connDefault.GetCommand(scmdbuf, False)

        ' Added only when the command has none. This one parameter serves every place
        ' @intContactAttachmentID appears in the SQL, including the paging subqueries.
        If cmxAttachmentSelect2.IDbCommand.Parameters.Count = 0 Then
            cmxAttachmentSelect2.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@intContactAttachmentID", System.Data.DbType.Int32))
        End If

        cmxAttachmentSelect2.SetParameter(0, AV8intCont)
        cmxAttachmentSelect2.ErrorMask = cmxAttachmentSelect2.ErrorMask Or Deklarit.Data.ErrorMask.NoDataFound
        xAttachmentSelect2 = cmxAttachmentSelect2.FetchData()

        Dim rowCount As Integer = 0

        ' Columns are read before Read is called, so the reader is already on the first row after
        ' FetchData. With maxRows -1, rowCount never equals maxRows, so every row is read;
        ' otherwise the loop stops after maxRows rows.
        While cmxAttachmentSelect2.HasMoreRows AndAlso (rowCount <> maxRows)

            ' Each Get call sets its matching null flag through the last argument.
            m_AttachmentID = dsDefault.Db.GetInt64(xAttachmentSelect2, 0, m__AttachmentIDIsNull)
            m_AttachmentFileName = dsDefault.Db.GetString(xAttachmentSelect2, 1, m__AttachmentFileNameIsNull)
            m_AttachmentTypeID = dsDefault.Db.GetInt64(xAttachmentSelect2, 2, m__AttachmentTypeIDIsNull)

            rowxAttachment = vwContactAttachmentSet.xAttachment.NewxAttachmentRow

            ' When the null flag is set, the row gets DBNull; otherwise it gets the value, boxed
            ' by IIf.
            rowxAttachment("AttachmentID") = IIf(m__AttachmentIDIsNull, Convert.DBNull, m_AttachmentID)
            rowxAttachment("AttachmentFileName") = IIf(m__AttachmentFileNameIsNull, Convert.DBNull, m_AttachmentFileName)
            rowxAttachment("AttachmentTypeID") = IIf(m__AttachmentTypeIDIsNull, Convert.DBNull, m_AttachmentTypeID)

            AddRowXattachment()
            rowCount += 1
            cmxAttachmentSelect2.HasMoreRows = xAttachmentSelect2.Read()
        End While


        xAttachmentSelect2.Close()

        ' Disposes the data store; the caller's Finally disposes it again.
        Cleanup()

    End Sub


    Protected Sub Cleanup()

        dsDefault.Dispose()

    End Sub

    ' add row to the table xAttachment
    Private Sub AddRowXattachment()

        ' AcceptChanges marks the row Unchanged, so loaded rows are not reported as added.
        vwContactAttachmentSet.xAttachment.AddxAttachmentRow(rowxAttachment)
        rowxAttachment.AcceptChanges()

    End Sub

    ''' <summary>
    ''' The value is put into the WHERE clause of every later Fill and FillPage, before the
    ''' conditions of this provider.
    ''' </summary>
    Public Property [Filter]() As String Implements IvwContactAttachmentDataAdapter.Filter
        Get
            [Filter] = Me.filterCondition
        End Get
        Set(ByVal Value As String)
            Me.filterCondition = Value
            Me.filterString = Deklarit.Data.QueryHelper.AddFilterString(Me.filterCondition)
        End Set
    End Property

    ''' <summary>
    ''' Order starts empty, so queries get no ORDER BY until the caller adds OrderAttribute entries.
    ''' </summary>
    Private Sub Init_order_Xattachment()

        Order = New ArrayList

    End Sub

    ''' <summary>
    ''' Returns the aliased column text; for example, AttachmentTypeID gives TM1.[AttachmentTypeID].
    ''' </summary>
    Public Shared Function GetAttributeName(ByVal attribute As Attribute) As String
        Return attributeNames(CInt(attribute))
    End Function

#End Region

    ''' <summary>
    ''' The values 0 to 2 index attributeNames, so any new member needs a matching entry at the same
    ''' position.
    ''' </summary>
    Public Enum Attribute
        AttachmentID

        AttachmentFileName

        AttachmentTypeID

    End Enum

    ''' <summary>
    ''' Pairs a column with a sort direction. OrderAttributeString is the aliased column text that
    ''' GetOrderString writes into ORDER BY.
    ''' </summary>
    Public Class OrderAttribute
        Public OrderAttributeName As Attribute
        Public OrderAttributeAscending As Boolean
        Public OrderAttributeString As String

        Public Sub New(ByVal orderAttributeName As Attribute, ByVal orderAttributeAscending As Boolean)
            Me.OrderAttributeName = orderAttributeName
            Me.OrderAttributeAscending = orderAttributeAscending
            Me.OrderAttributeString = vwContactAttachmentDataAdapter.attributeNames(Me.OrderAttributeName)
        End Sub

        ''' <summary>
        ''' The one-argument form sorts ascending.
        ''' </summary>
        Public Sub New(ByVal orderAttributeName As Attribute)
            Me.OrderAttributeName = orderAttributeName
            Me.OrderAttributeAscending = True
            Me.OrderAttributeString = vwContactAttachmentDataAdapter.attributeNames(Me.OrderAttributeName)
        End Sub

    End Class

    ''' <summary>
    ''' Clears per-call state so nothing carries over from an earlier fill.
    ''' </summary>
    Private Sub Initialize()
        resourceManager = Deklarit.Utils.ResourceManager.Instance
        resourceManagerTables = New System.Resources.ResourceManager("Tables", System.Reflection.Assembly.GetExecutingAssembly)

        AV8intCont = 0
        scmdbuf = ""
        m_WhereString = ""

        m_RecordCount = 0
        sWhereSep = ""

        m_TopRowCount = 0

        m__AttachmentIDIsNull = False
        m_AttachmentID = 0
        m__AttachmentFileNameIsNull = False
        m_AttachmentFileName = ""
        m__AttachmentTypeIDIsNull = False
        m_AttachmentTypeID = 0

        ' Only an unset Transaction is filled in from the named thread slot, which is the slot
        ' name the DataStore was given.
        If Transaction Is Nothing Then
            Transaction = CType(System.Threading.Thread.GetData(System.Threading.Thread.GetNamedDataSlot(DeklaritTransaction.TransactionSlotName)), System.Data.IDbTransaction)
        End If

    End Sub

End Class
