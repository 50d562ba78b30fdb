' Opens a forward-only reader over the same active-location, active-site query, for callers that
' stream rows instead of filling a data set. Open first disposes any previous reader, then builds
' a fresh DataStore through init_reader, applies Filter and Order, and returns the live
' IDataReader. The caller reads from it and must then call Close or Dispose, which closes the
' reader, then the connection, then the DataStore. A transaction set through the property is kept
' across opens, while one taken from the thread data slot is looked up again on each Open.
Option Strict Off
Option Explicit On 

Imports System.Data
Imports System.Data.Common
Imports System.Configuration
Imports Deklarit.Data
Imports Deklarit.Utils

Public Class vwReportLocationDataReader
    Implements IDisposable

    Private daCurrentTransaction As IDbTransaction
    ''' <summary>
    ''' True when daCurrentTransaction came from the thread data slot, so Initialize refreshes it on
    ''' each Open; setting Transaction clears it.
    ''' </summary>
    Private m_SlotTransaction As Boolean

    Private Shared attributeNames As String() = New String() {"T2.[SiteDescription]", _
                                                          "TM1.[LocationDescription]", _
                                                          "TM1.[LocationIsActive]", _
                                                          "T2.[SiteIsActive]"}

    Private filterCondition As String
    Private filterString As String
    Private filterStringCond As String

    Public Sub New()
        MyBase.New()

        Init_order_Ealocation()
        orderString = GetOrderString(Order, True)
        reverseOrderString = GetOrderString(Order, False)
    End Sub

    ''' <summary>
    ''' Runs on every Open. It rebuilds the order strings from the current Order and creates a new
    ''' DataStore, because Dispose released the previous one.
    ''' </summary>
    Private Sub init_reader()
        Initialize()

        orderString = GetOrderString(Order, True)
        reverseOrderString = GetOrderString(Order, False)

        dsDefault = New DataStore(New SqlServer2005Handler(), _
                        "System.Data.SqlClient", _
                        Configuration.ConnectionString, _
                        DeklaritTransaction.TransactionSlotName)

        ' Re-arms Dispose so that the resources opened next are released exactly once.
        m_Disposed = False
        m_Closed = True
    End Sub

    Public Property Transaction() As IDbTransaction
        Get
            Return daCurrentTransaction
        End Get
        Set(ByVal Value As IDbTransaction)
            daCurrentTransaction = Value
            m_SlotTransaction = False
        End Set
    End Property

    Private scmdbuf As String
    Private m_WhereString As String

    Private m_Disposed As Boolean
    Private m_Closed As Boolean
    Private lV8strSite As String
    Private dsDefault As DataStore
    Private connDefault As ReadWriteConnection
    Private cmeaLocationSelect3 As ReadWriteCommand
    Private eaLocationSelect3 As IDataReader


    ''' <summary>
    ''' Returns the open reader; its connection and DataStore stay alive until Close or Dispose is
    ''' called on this object.
    ''' </summary>
    Public Function Open(ByVal strSiteDescription As String) As IDataReader
        ' Releases anything left from a previous Open. On the first call the fields are still
        ' Nothing, which Dispose and Cleanup both check for.
        Dispose()
        init_reader()
        m_Closed = False

        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)


        ' The filter goes directly after WHERE, as in the adapter; the search text is bound as
        ' @strSiteDescription and matched as a contained substring.
        m_WhereString = " WHERE " + filterString + "  (TM1.[LocationIsActive] = 1) AND (T2.[SiteIsActive] = 1) AND (T2.[SiteDescription] like '%' + @strSiteDescription + '%')"


        scmdbuf = "SELECT TM1.[LocationID], T2.[SiteDescription], TM1.[LocationDescription], TM1.[LocationIsActive], T2.[SiteIsActive], TM1.[SiteID] FROM ([eaLocation] TM1 INNER JOIN [eaSite] T2 ON T2.[SiteID] = TM1.[SiteID])" & m_WhereString & " " & orderString & "  "
        cmeaLocationSelect3 = connDefault.GetCommand(scmdbuf, False)


        If (cmeaLocationSelect3.IDbCommand.Parameters.Count = 0) Then
            cmeaLocationSelect3.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@strSiteDescription", DbType.String, 50))
        End If
        ' Pads the trimmed search text with % to the 50-character parameter size; the extra
        ' wildcards do not narrow the match.
        lV8strSite = StringUtil.PadRight(StringUtil.RTrim(strSiteDescription), 50, "%")
        cmeaLocationSelect3.SetParameter(0, lV8strSite)
        cmeaLocationSelect3.ErrorMask = cmeaLocationSelect3.ErrorMask Or ErrorMask.ExecuteReader_MoreThanOneRow
        ' With no transaction, the configured reader behavior is used; inside a transaction,
        ' CommandBehavior.Default is used instead.
        eaLocationSelect3 = cmeaLocationSelect3.ExecuteReader(CType(IIf(daCurrentTransaction Is Nothing, Configuration.ReaderCommandBehavior, CommandBehavior.Default), CommandBehavior))

        Return eaLocationSelect3
    End Function

    ''' <summary>
    ''' Nested Finally blocks make sure the connection is closed and the DataStore released even if
    ''' closing the reader throws; m_Disposed makes repeated calls do nothing.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        If Not m_Disposed Then
            m_Disposed = True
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

    Public Sub Close()
        Dispose()
    End Sub

    Private orderArray As ArrayList

    Public Property Order() As ArrayList
        Get
            Return orderArray
        End Get
        Set(ByVal Value As ArrayList)
            orderArray = Value
        End Set
    End Property

    ''' <summary>
    ''' Same clause builder as the adapter's: an empty list gives "", and items whose direction
    ''' differs from AscendingOrder get DESC.
    ''' </summary>
    Public Shared Function GetOrderString(ByVal ListOrder As ArrayList, ByVal AscendingOrder As Boolean) As String
        Dim order As OrderAttribute

        Dim orderString As String = ""
        Dim sep As String = ""

        If ListOrder.Count > 0 Then
            sep = " ORDER BY "
        End If
        For Each order In ListOrder
            If order.OrderAttributeAscending = AscendingOrder Then
                orderString = orderString & sep & " " & order.OrderAttributeString
            Else
                orderString = orderString & sep & " " & order.OrderAttributeString & " DESC"
            End If
            sep = ", "
        Next

        Return orderString
    End Function

    Private orderString As String
    Private reverseOrderString As String

    Public Property Filter() As String
        Get
            Return filterCondition
        End Get
        Set(ByVal Value As String)
            filterCondition = Value
            filterString = QueryHelper.AddFilterString(filterCondition)
        End Set
    End Property

#Region "order by list"

    Public Enum Attribute As Integer
        SiteDescription = 0
        LocationDescription
        LocationIsActive
        SiteIsActive
    End Enum

    Public Class OrderAttribute

        Public Sub New(ByVal orderAttributeName As Attribute, ByVal orderAttributeAscending As Boolean)
            MyBase.New()
            Me.OrderAttributeName = orderAttributeName
            Me.OrderAttributeAscending = orderAttributeAscending
            Me.OrderAttributeString = attributeNames(CInt(Me.OrderAttributeName))
        End Sub

        Public Sub New(ByVal orderAttributeName As Attribute)
            MyBase.New()
            Me.OrderAttributeName = orderAttributeName
            Me.OrderAttributeAscending = True
            Me.OrderAttributeString = attributeNames(CInt(Me.OrderAttributeName))
        End Sub

        Public OrderAttributeName As Attribute
        Public OrderAttributeAscending As Boolean
        Public OrderAttributeString As String

    End Class

    Private Sub Init_order_Ealocation()
        Order = New ArrayList
    End Sub

    Public Shared Function GetAttributeName(ByVal attribute As Attribute) As String
        Return attributeNames(attribute)
    End Function

#End Region

    ''' <summary>
    ''' The null check covers Dispose running before any DataStore exists, as on the first Open.
    ''' </summary>
    Protected Sub Cleanup()
        If dsDefault IsNot Nothing Then dsDefault.Dispose()
    End Sub

#Region "Initialize and other auxiliary methods"

    Private Sub Initialize()
        m_Disposed = False
        m_Closed = False

        scmdbuf = ""
        m_WhereString = ""
        lV8strSite = ""

        ' An explicitly set transaction is kept; otherwise the thread-slot transaction is read
        ' again and flagged, so a later Open picks up the slot's current value.
        If Transaction Is Nothing OrElse m_SlotTransaction Then
            daCurrentTransaction = CType(System.Threading.Thread.GetData(System.Threading.Thread.GetNamedDataSlot(DeklaritTransaction.TransactionSlotName)), IDbTransaction)
            m_SlotTransaction = True
        End If
    End Sub
#End Region

End Class
