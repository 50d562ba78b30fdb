' Opens a forward-only data reader over the active locations of one site whose name contains a
' given text, using the same criteria, ordering and filter handling as the eaLocation adapter.
' Open disposes any earlier DataStore, builds a fresh one through init_reader, chooses the
' transaction, composes and binds the SELECT, and hands the live reader to the caller. The reader
' and its connection stay open until Close or Dispose, which close the reader, then the
' connection, then the DataStore. Order and Filter must be set before Open, because the SQL text
' is built there.
Imports Deklarit.Data
Imports Deklarit.Utils


Public Class vwLocationDataReader
    Implements IDisposable

    Private daCurrentTransaction As IDbTransaction
    ''' <summary>
    ''' True when daCurrentTransaction came from the thread slot, so Initialize looks it up again on
    ''' each Open; the Transaction setter clears it.
    ''' </summary>
    Private m_SlotTransaction As Boolean
    Private filterCondition As String
    Private filterString As String
    Private filterStringCond As String
    Private orderString As String
    Private reverseOrderString As String
    Private orderArray As ArrayList

    Private scmdbuf As String
    Private m_WhereString As String
    ''' <summary>
    ''' Keeps Dispose from running twice; init_reader resets it for the next Open.
    ''' </summary>
    Private m_Disposed As Boolean
    Private m_Closed As Boolean
    Private lV9strLoca As String
    Private dsDefault As DataStore
    Private connDefault As ReadWriteConnection
    Private cmeaLocationSelect3 As ReadWriteCommand
    Private eaLocationSelect3 As IDataReader


    Private Shared attributeNames() As String = {"TM1.[LocationID]", _
    "TM1.[SiteID]", _
    "TM1.[LocationName]", _
    "TM1.[LocationDescription]", _
    "TM1.[LocationNotes]"}

    Public Sub New()
        MyBase.New()
        Init_order_Ealocation()
        orderString = GetOrderString(Order, True)
        reverseOrderString = GetOrderString(Order, False)
    End Sub

    Private Sub init_reader()
        Call Initialize()
        orderString = GetOrderString(Order, True)
        reverseOrderString = GetOrderString(Order, False)
        ' Each Open gets its own DataStore, which Dispose releases through Cleanup.
        dsDefault = New DataStore(New SqlServer2005Handler, "System.Data.SqlClient", Configuration.ConnectionString, DeklaritTransaction.TransactionSlotName)
        m_Disposed = False
        m_Closed = True
    End Sub

    Public Property Transaction() As IDbTransaction
        Get
            Return daCurrentTransaction
        End Get

        Set(ByVal Value As IDbTransaction)
            daCurrentTransaction = Value
            ' An explicitly set transaction is kept across later Open calls.
            m_SlotTransaction = False
        End Set
    End Property

    Public Function Open(ByVal intSiteID As Int32, _
        ByVal strLocationName As String) As IDataReader

        ' An earlier Open is closed first, so one instance holds at most one open reader.
        If dsDefault IsNot Nothing Then Dispose()
        init_reader()

        m_Closed = False
        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)
        m_WhereString = " WHERE " & filterString + "  (TM1.[SiteID] = @intSiteID) AND (TM1.[LocationName] like '%' + @strLocationName + '%') AND (TM1.[LocationIsActive] = 1)"
        scmdbuf = "SELECT TM1.[LocationID], TM1.[SiteID], TM1.[LocationName], TM1.[LocationDescription], TM1.[LocationNotes], TM1.[LocationIsActive]" & _
        " FROM [eaLocation] TM1" + m_WhereString + " " + orderString + "  "
        cmeaLocationSelect3 = connDefault.GetCommand(scmdbuf, False)
        If (cmeaLocationSelect3.IDbCommand.Parameters.Count = 0) Then
            cmeaLocationSelect3.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@intSiteID", DbType.Int32))
            cmeaLocationSelect3.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@strLocationName", DbType.String, 50))
        End If
        lV9strLoca = StringUtil.PadRight(StringUtil.RTrim(strLocationName), 50, "%")
        cmeaLocationSelect3.SetParameter(0, intSiteID)
        cmeaLocationSelect3.SetParameter(1, lV9strLoca)

        cmeaLocationSelect3.ErrorMask = cmeaLocationSelect3.ErrorMask Or CType(1, ErrorMask)
        ' Without a transaction, the configured reader behavior is used; inside a transaction,
        ' Default is used. IIf returns Object, hence the conversions.
        eaLocationSelect3 = cmeaLocationSelect3.ExecuteReader(CType(CInt(IIf(daCurrentTransaction Is Nothing, Configuration.ReaderCommandBehavior, CommandBehavior.Default)), CommandBehavior))

        ' The caller reads from this reader but must Close or Dispose this object to release the
        ' reader, connection and DataStore.
        Return eaLocationSelect3

    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        If Not m_Disposed Then

            ' Set first, so a repeated call does nothing.
            m_Disposed = True
            ' Nested Finally blocks make the connection close and Cleanup run even when closing an
            ' earlier step throws.
            Try
                If eaLocationSelect3 IsNot Nothing Then eaLocationSelect3.Close()
            Finally
                Try

                    If connDefault IsNot Nothing Then connDefault.Close()
                Finally
                    Cleanup()
                End Try
            End Try

        End If

    End Sub
    Public Sub [Close]()

        ' Close and Dispose do the same thing.
        [Dispose]()
    End Sub
    Public Property Order() As ArrayList
        Get
            Return orderArray
        End Get
        Set(ByVal Value As ArrayList)
            orderArray = Value
        End Set
    End Property

    Public Shared Function GetOrderString(ByVal ListOrder As ArrayList, ByVal AscendingOrder As Boolean) As String
        Dim Att As OrderAttribute
        Dim sOrder As String = ""
        Dim orderPrefix As String = ""

        If ListOrder.Count > 0 Then
            orderPrefix = " ORDER BY "
        End If

        For Each Att In ListOrder
            If Att.OrderAttributeAscending = AscendingOrder Then
                sOrder &= orderPrefix + " " + Att.OrderAttributeString
            Else
                sOrder &= orderPrefix + " " + Att.OrderAttributeString & " DESC"
            End If
            orderPrefix = ", "
        Next

        Return sOrder
    End Function
    Public Property Filter() As String
        Get
            Return filterCondition
        End Get
        Set(ByVal value As String)
            filterCondition = value
            filterString = QueryHelper.AddFilterString(filterCondition)
        End Set
    End Property
    Private Sub Init_order_Ealocation()
        Order = New ArrayList()
        Order.Add(New OrderAttribute(Attribute.SiteID, True))
    End Sub

    Public Shared Function GetAttributeName(ByVal attribute As Attribute) As String
        ' The enum value indexes attributeNames, whose order must match the Attribute members.
        Return attributeNames(CInt(attribute))
    End Function

    Protected Sub Cleanup()
        ' Calling Dispose before any Open finds no DataStore and does nothing here.
        If dsDefault IsNot Nothing Then dsDefault.Dispose()
    End Sub

    Private Sub Initialize()

        m_Disposed = False
        m_Closed = False

        scmdbuf = ""
        m_WhereString = ""

        lV9strLoca = ""

        ' An explicitly set transaction wins; otherwise the one in the named thread data slot is
        ' used, looked up again on each Open.
        If (Transaction Is Nothing) OrElse m_SlotTransaction Then
            daCurrentTransaction = DirectCast(System.Threading.Thread.GetData(System.Threading.Thread.GetNamedDataSlot(DeklaritTransaction.TransactionSlotName)), IDbTransaction)
            m_SlotTransaction = True
        End If
    End Sub

    Public Class OrderAttribute
        Public OrderAttributeName As Attribute
        Public OrderAttributeAscending As Boolean
        Public OrderAttributeString As String

        Public Sub New(ByVal orderAttributeName As Attribute, ByVal orderAttributeAscending As Boolean)
            Me.OrderAttributeName = orderAttributeName
            Me.OrderAttributeAscending = orderAttributeAscending
            Me.OrderAttributeString = attributeNames(CInt(Me.OrderAttributeName))
        End Sub
        Public Sub New(ByVal orderAttributeName As Attribute)
            Me.OrderAttributeName = orderAttributeName
            Me.OrderAttributeAscending = True
            Me.OrderAttributeString = attributeNames(CInt(Me.OrderAttributeName))

        End Sub


    End Class

    Public Enum Attribute
        LocationID
        SiteID
        LocationName
        LocationDescription
        LocationNotes
    End Enum

End Class
