' Opens a forward-only IDataReader over contacts of company 1 whose first and last names contain
' given fragments, using the same SQL and parameter padding as the adapter's unpaged fill. Open
' first disposes any previous reader, connection and DataStore, then builds a fresh DataStore
' through init_reader, runs the query and hands the live reader to the caller. The reader,
' connection and DataStore stay open until Close or Dispose releases them. One instance therefore
' serves one open reader at a time, and calling Open again closes the previous one.
Option Strict Off
Option Explicit On

Imports System
Imports System.Collections
Imports Deklarit.Data
Imports Deklarit.Utils
Imports System.Resources
Imports System.Data.Common
Imports System.Threading
Imports System.Security.Permissions
Imports System.Security

Public Class vwEmployeeFilterByNameDataReader
    Implements IDisposable

    Public Sub New()
        Init_order_Xcontacts()
        orderString = GetOrderString(Order, True)
        reverseOrderString = GetOrderString(Order, False)
    End Sub

    Private Sub init_reader()
        Initialize()
        orderString = GetOrderString(Order, True)
        reverseOrderString = GetOrderString(Order, False)
        ' A new DataStore is created for each Open because Dispose released the previous one.
        dsDefault = New DataStore(New Deklarit.Data.SqlServer2005Handler, "System.Data.SqlClient", ZenlaRix.Configuration.ConnectionString, DeklaritTransaction.TransactionSlotName)
        ' Clearing m_Disposed lets the next Dispose or Close release what this Open acquires.
        m_Disposed = False
        m_Closed = True
    End Sub


#Region " Transaction Property "
    Public Property Transaction() As System.Data.IDbTransaction
        Get
            Return daCurrentTransaction
        End Get
        Set(ByVal Value As System.Data.IDbTransaction)
            daCurrentTransaction = Value
            m_SlotTransaction = False
        End Set
    End Property
    Private daCurrentTransaction As IDbTransaction
    ''' <summary>
    ''' True while daCurrentTransaction came from the thread slot rather than from the setter.
    ''' </summary>
    Private m_SlotTransaction As Boolean
#End Region

#Region " Fill() "
    Public Function Open(ByVal strFirstName As String, ByVal strLastName As String) As System.Data.IDataReader
        ' Create Command
        Me.Dispose()
        init_reader()
        m_Closed = False
        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)
        ' filterString comes from the Filter property and is placed before the fixed company and
        ' name conditions; when unset it adds nothing.
        m_WhereString = " WHERE " + filterString + "  (TM1.[CompanyID] = 1) AND (TM1.[ContactFirstName] like '%' + @strFirstName + '%') AND (TM1.[ContactLastName] like '%' + @strLastName + '%')"
        scmdbuf = "SELECT TM1.[ContactID], TM1.[ContactFirstName], TM1.[ContactLastName], TM1.[CompanyID] FROM [xContacts] TM1" + m_WhereString + " " + orderString & "  "
        cmxContactsSelect3 = connDefault.GetCommand(scmdbuf, False)
        If cmxContactsSelect3.IDbCommand.Parameters.Count = 0 Then
            cmxContactsSelect3.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@strFirstName", DbType.String, 50))
            cmxContactsSelect3.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@strLastName", DbType.String, 50))
        End If
        ' Trimmed and padded with '%' to 50 characters; for example "Lee" becomes "Lee" followed
        ' by 47 '%' characters, matching the declared parameter size.
        lV8strFirs = StringUtil.PadRight(StringUtil.RTrim(strFirstName), 50, "%")
        lV9strLast = StringUtil.PadRight(StringUtil.RTrim(strLastName), 50, "%")
        cmxContactsSelect3.SetParameter(0, lV8strFirs)
        cmxContactsSelect3.SetParameter(1, lV9strLast)
        cmxContactsSelect3.ErrorMask = cmxContactsSelect3.ErrorMask Or Deklarit.Data.ErrorMask.SingleRow
        ' Without a transaction the configured reader behavior is used; with one,
        ' CommandBehavior.Default is passed. The returned reader is the one Dispose later closes.
        xContactsSelect3 = cmxContactsSelect3.ExecuteReader(IIf(daCurrentTransaction Is Nothing, Configuration.ReaderCommandBehavior, System.Data.CommandBehavior.Default))
        Return xContactsSelect3
    End Function
#End Region

#Region " IDisposable "
    ''' <summary>
    ''' Releases in order: the reader, then the connection, then the DataStore. The nested Finally
    ''' blocks let each later step run even if an earlier close throws, and m_Disposed makes
    ''' repeated calls do nothing.
    ''' </summary>
    Public Sub Dispose() Implements System.IDisposable.Dispose
        If Not (m_Disposed) Then
            m_Disposed = True
            Try
                If xContactsSelect3 IsNot Nothing Then xContactsSelect3.Close()
            Finally
                Try
                    If connDefault IsNot Nothing Then connDefault.Close()
                Finally
                    Cleanup()
                End Try
            End Try
        End If
    End Sub
#End Region

#Region " Close() "
    Public Sub Close()
        Me.Dispose()
    End Sub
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
    ''' Same ordering rules as in the adapter; the default [CompanyID ascending] list gives " ORDER
    ''' BY  TM1.[CompanyID]".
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
    Private scmdbuf, orderString, reverseOrderString, m_WhereString As String
    Private m_Disposed, m_Closed As Boolean
    ' Key values
    ' Non key values
    Dim lV8strFirs, lV9strLast As String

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

#Region " Filter Property "
    Public Property Filter() As String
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
    Private Sub Init_order_Xcontacts()
        Me.Order = New ArrayList()
        Order.Add(New OrderAttribute(Attribute.CompanyID, True))
    End Sub
#End Region

#Region " Attribute names "

    ''' <summary>
    ''' Indexed by the Attribute enum's value, so entries must stay in the enum's declaration order.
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


    Protected Sub Cleanup()
        ' The null check covers Dispose running before any Open has created a DataStore.
        If dsDefault IsNot Nothing Then dsDefault.Dispose()
    End Sub

    Private Sub Initialize()
        m_Disposed = False
        m_Closed = False
        scmdbuf = ""
        m_WhereString = ""
        lV8strFirs = ""
        lV9strLast = ""
        ' An explicitly set Transaction takes precedence. Otherwise the transaction in the
        ' thread's named data slot is used, looked up again on each call on this instance.
        If Transaction Is Nothing OrElse m_SlotTransaction Then
            daCurrentTransaction = CType(Thread.GetData(Thread.GetNamedDataSlot(DeklaritTransaction.TransactionSlotName)), IDbTransaction)
            m_SlotTransaction = True
        End If
    End Sub
    ' Datastore attributes
    Dim dsDefault As DataStore
    ' Connection objects
    Dim connDefault As ReadWriteConnection
    ' Command objects
    Dim cmxContactsSelect3 As ReadWriteCommand
    ' DataReader objects
    Dim xContactsSelect3 As IDataReader

End Class
