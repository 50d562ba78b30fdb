Option Strict Off
Option Explicit On

Imports System.Data.Common
Imports System.Data.SqlClient
Imports System.Resources
Imports System.Threading
Imports Deklarit.Data
Imports Deklarit.Utils

''' <summary>
''' Streams the active contacts of one company from xContacts as a live IDataReader instead of
''' filling a dataset. Open rebuilds state through init_reader, creating a fresh data store and
''' reusing the Filter and Order settings, then runs a single SELECT and hands the reader to the
''' caller. The caller must call Close or Dispose when done, which closes the reader, then the
''' connection, then the data store. A transaction set explicitly is kept across opens, while one
''' taken from the thread's slot is looked up again on each Open.
''' </summary>
Public Class vwContactAssignedToDataReader
    Implements System.IDisposable

    Private daCurrentTransaction As System.Data.IDbTransaction
    ''' <summary>
    ''' True when daCurrentTransaction came from the thread slot; setting Transaction clears it so
    ''' that an explicit transaction is not overwritten.
    ''' </summary>
    Private m_SlotTransaction As Boolean

    Public Property Transaction As System.Data.IDbTransaction
        Get
            Return daCurrentTransaction
        End Get
        Set
            daCurrentTransaction = Value
            m_SlotTransaction = False
        End Set
    End Property

    Private filterCondition As String
    Private filterString As String
    Private filterStringCond As String
    Dim orderString As String
    Dim reverseOrderString As String
    Private orderArray As ArrayList


    Private scmdbuf As String
    Private m_WhereString As String
    Private m_Disposed As Boolean
    Private m_Closed As Boolean
    ''' <summary>
    ''' Created anew by init_reader on every Open and disposed through Cleanup in Dispose.
    ''' </summary>
    Private dsDefault As Deklarit.Data.DataStore
    Private connDefault As Deklarit.Data.ReadWriteConnection
    Private cmxContactsSelect3 As Deklarit.Data.ReadWriteCommand
    Private xContactsSelect3 As System.Data.IDataReader

    ''' <summary>
    ''' Prepares for a new Open. It releases an earlier reader and connection if one exists, resets
    ''' state and order strings, and creates a new data store, leaving the object marked as not
    ''' disposed.
    ''' </summary>
    Private Sub init_reader()
        If connDefault IsNot Nothing Then Dispose()
        Initialize()
        orderString = GetOrderString(Order, True)
        reverseOrderString = GetOrderString(Order, False)
        dsDefault = New Deklarit.Data.DataStore(New Deklarit.Data.SqlServer2005Handler, _
"System.Data.SqlClient", Configuration.ConnectionString, DeklaritTransaction.TransactionSlotName)
        m_Disposed = False
        m_Closed = True
    End Sub

    Public Property Order As ArrayList
        Get
            Return orderArray
        End Get
        Set(ByVal value As ArrayList)
            orderArray = value
        End Set
    End Property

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
            OrderSep = ", "
        Next
        Return OrderString
    End Function

    Public Class OrderAttribute
        Public OrderAttributeName As Attribute
        Public OrderAttributeAscending As Boolean
        Public OrderAttributeString As String

        Public Sub New(ByVal orderAttributeName As Attribute, ByVal orderAttributeAscending As Boolean)
            Me.OrderAttributeName = orderAttributeName
            Me.OrderAttributeAscending = orderAttributeAscending
            Me.OrderAttributeString = attributeNames(Me.OrderAttributeName)
        End Sub

        Public Sub New(ByVal orderAttributeName As Attribute)
            Me.OrderAttributeName = orderAttributeName
            Me.OrderAttributeAscending = True
            Me.OrderAttributeString = attributeNames(Me.OrderAttributeName)
        End Sub
    End Class

    ''' <summary>
    ''' Returns an open reader over the matching rows in the current order, with the filter text
    ''' placed before the fixed company and active conditions. The reader depends on this object's
    ''' connection until Dispose.
    ''' </summary>
    Public Function Open(ByVal intCompanyID As Int32) As System.Data.IDataReader
        init_reader()

        m_Closed = False

        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)


        m_WhereString = " WHERE " & _
                      filterString & _
                      "  (TM1.[CompanyID] = @intCompanyID) AND (TM1.[ContactIsActive] = 1)"

        scmdbuf = "SELECT TM1.[ContactFirstName], TM1.[ContactLastName], TM1.[CompanyID], TM1.[ContactID], TM1.[ContactIsActive]" & _
                  " FROM [xContacts] TM1" & _
                  m_WhereString & _
                  " " & _
                  orderString & _
                  "  "
        cmxContactsSelect3 = connDefault.GetCommand(scmdbuf, False)
        If cmxContactsSelect3.IDbCommand.Parameters.Count = 0 Then
            cmxContactsSelect3.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@intCompanyID", DbType.Int32))
        End If
        cmxContactsSelect3.SetParameter(0, intCompanyID)
        cmxContactsSelect3.ErrorMask = cmxContactsSelect3.ErrorMask Or Deklarit.Data.ErrorMask.FetchNotFound
        ' Outside a transaction the configured reader behavior is used; inside one, the default
        ' behavior is used.
        xContactsSelect3 = cmxContactsSelect3.ExecuteReader(IIf(daCurrentTransaction Is Nothing, Configuration.ReaderCommandBehavior, CommandBehavior.Default))
        Return xContactsSelect3
    End Function

    ''' <summary>
    ''' Runs once per Open because of m_Disposed; the nested Finally blocks make sure the connection
    ''' is closed and the data store disposed even if an earlier close throws.
    ''' </summary>
    Public Sub Dispose() Implements System.IDisposable.Dispose
        If Not m_Disposed Then
            m_Disposed = True
            Try
                If xContactsSelect3 IsNot Nothing Then xContactsSelect3.Close()
            Finally
                Try
                    If connDefault IsNot Nothing Then connDefault.Close()
                Finally
                    If dsDefault IsNot Nothing Then Cleanup()
                End Try
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Same as Dispose.
    ''' </summary>
    Public Sub Close()
        Dispose()
    End Sub

    ''' <summary>
    ''' Stores the raw filter and its QueryHelper form; it takes effect at the next Open.
    ''' </summary>
    Public Property Filter As String
        Get
            Return filterCondition
        End Get
        Set(ByVal value As String)
            filterCondition = value
            filterString = QueryHelper.AddFilterString(filterCondition)
        End Set
    End Property

    Private Sub Init_order_Xcontacts()
        Order = New ArrayList()
        Order.Add(New OrderAttribute(Attribute.CompanyID, True))
    End Sub

    ''' <summary>
    ''' Indexed by the Attribute enum's numeric value, so the two must stay in the same order.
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

    Protected Sub Cleanup()
        dsDefault.Dispose()
    End Sub

    ''' <summary>
    ''' Resets flags and SQL text, and refreshes the transaction from the thread slot when none was
    ''' set or when the current one also came from the slot.
    ''' </summary>
    Private Sub Initialize()
        m_Disposed = False
        m_Closed = False
        scmdbuf = ""
        m_WhereString = ""
        If Transaction Is Nothing OrElse m_SlotTransaction Then
            daCurrentTransaction = CType(Thread.GetData(Thread.GetNamedDataSlot(DeklaritTransaction.TransactionSlotName)), System.Data.IDbTransaction)
            m_SlotTransaction = True
        End If
    End Sub

    ''' <summary>
    ''' Sets the default CompanyID ascending order; no data store is created until Open.
    ''' </summary>
    Public Sub New()

        Init_order_Xcontacts()

        Me.orderString = GetOrderString(Me.Order, True)
        Me.reverseOrderString = GetOrderString(Me.Order, False)


    End Sub

End Class
