' Opens a forward-only reader over eaSite rows whose SiteName contains a search text and whose
' SiteIsActive equals a flag, with optional Filter text and an ORDER BY built from Order. Open
' resets state, creates a fresh data store, builds and runs the query, and returns the live
' reader. The caller reads it and then calls Close or Dispose, which closes the reader, then the
' connection, then the data store. A second Open first releases whatever the previous one left
' open.
#Region " Imports "

Option Strict On
Option Explicit On 

Imports System
Imports System.Data
Imports System.Data.SqlTypes
Imports System.Collections

Imports Deklarit.Utils


#End Region


''' <summary>
''' Data Reader class for the vwSite business object.
''' </summary>
Public Class vwSiteDataReader
    Implements IDisposable

#Region " Attributes "

    Private daCurrentTransaction		As	System.Data.IDbTransaction
	Private filterCondition			As String
	Private filterString			As String
	Private filterStringCond			As String
	Private orderString			As String
	Private reverseOrderString			As String
	Private orderArray			As ArrayList
	''' <summary>
	''' Indexed by the numeric value of the Attribute enum, so the entries must stay in the same
	''' order as the enum members.
	''' </summary>
	Private Shared attributeNames ()	As String = { _
									"TM1.[SiteID]", _
                                    "TM1.[SiteName]", _
                                    "TM1.[SiteDescription]", _
                                    "TM1.[SiteNotes]"}

#End Region

#Region " Properties and methods "

    Private scmdbuf As String
    Private m_WhereString As String
    ''' <summary>
    ''' m_Disposed lets Dispose run its release steps once per Open; m_SlotTransaction records that
    ''' the current transaction came from the thread's data slot rather than from the Transaction
    ''' property.
    ''' </summary>
    Private m_Disposed As Boolean
    Private m_Closed As Boolean
    Private m_SlotTransaction As Boolean
    Private lV8strSite As [String]

    Private dsDefault As Deklarit.Data.DataStore
    Private connDefault As Deklarit.Data.ReadWriteConnection
    Private cmeaSiteSelect3 As Deklarit.Data.ReadWriteCommand
    Private eaSiteSelect3 As System.Data.IDataReader

    Public Sub New()
        Init_order_Easite()
        orderString = GetOrderString(Order, True)
        reverseOrderString = GetOrderString(Order, False)
    End Sub

    ''' <summary>
    ''' Gives each Open a new data store. m_Closed ends up True here, and Open sets it back to
    ''' False.
    ''' </summary>
    Private Sub init_reader()

        ' Releases what an earlier Open left open.
        If dsDefault IsNot Nothing Then Dispose()

        Initialize()

        orderString = GetOrderString(Order, True)

        reverseOrderString = GetOrderString(Order, False)

        dsDefault = New Deklarit.Data.DataStore(New Deklarit.Data.SqlServer2005Handler(), "System.Data.SqlClient", ZenlaRix.Configuration.ConnectionString, DeklaritTransaction.TransactionSlotName)
        m_Disposed = False
        m_Closed = True

    End Sub

    ''' <summary>
    ''' Asigna o Recupera la transacción en curso a la instancia actual.
    ''' </summary>
    Public Property Transaction() As IDbTransaction
        Get
            Transaction = Me.daCurrentTransaction
        End Get
        Set(ByVal Value As IDbTransaction)
            ' Clearing the slot flag makes Initialize keep this explicitly set transaction instead
            ' of reading the thread slot again.
            Me.daCurrentTransaction = value
            m_SlotTransaction = False
        End Set
    End Property
    
    ''' <summary>
    ''' The returned reader stays tied to this instance's connection, so the caller must call Close
    ''' or Dispose on this object, not only on the reader, to release it.
    ''' </summary>
    Public Function [Open](ByVal strSiteName As String, ByVal blnIsActive As Boolean) As IDataReader

        init_reader()

        m_Closed = False
        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)

        ' Because the Filter text sits between WHERE and the fixed conditions, this clause always
        ' begins with WHERE.
        m_WhereString = " WHERE " & filterString & "  (TM1.[SiteName] like '%' + @strSiteName + '%') AND (TM1.[SiteIsActive] = @blnIsActive)"
		
        scmdbuf = "SELECT TM1.[SiteID], TM1.[SiteName], TM1.[SiteDescription], TM1.[SiteNotes], TM1.[SiteIsActive] FROM [eaSite] TM1" & _
                    m_WhereString & " " & _
                    orderString & "  "

        cmeaSiteSelect3 = connDefault.GetCommand(scmdbuf, False)

        If cmeaSiteSelect3.IDbCommand.Parameters.Count = 0 Then
            cmeaSiteSelect3.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@strSiteName", System.Data.DbType.String, 50))
            cmeaSiteSelect3.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@blnIsActive", System.Data.DbType.Boolean))
        End If

        ' Pads the trimmed search text to 50 characters with '%', so "abc" still matches any name
        ' containing "abc".
        lV8strSite = StringUtil.PadRight(StringUtil.RTrim(strSiteName), 50, "%")

        cmeaSiteSelect3.SetParameter(0, lV8strSite)
        cmeaSiteSelect3.SetParameter(1, blnIsActive)
        cmeaSiteSelect3.ErrorMask = cmeaSiteSelect3.ErrorMask Or Deklarit.Data.ErrorMask.NoDataFound

        ' Outside a transaction the configured reader behavior is used; inside one,
        ' CommandBehavior.Default is used.
        eaSiteSelect3 = cmeaSiteSelect3.ExecuteReader(CType(IIf(daCurrentTransaction Is Nothing, Configuration.ReaderCommandBehavior, CommandBehavior.Default), CommandBehavior))
        Return eaSiteSelect3

    End Function


    ''' <summary>
    ''' The nested Try/Finally blocks make the connection close and the data store disposal still
    ''' run if an earlier step throws.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose

        If Not m_Disposed Then
            m_Disposed = True
            Try
                If eaSiteSelect3 IsNot Nothing Then eaSiteSelect3.Close()

            Finally
                Try
                    If connDefault IsNot Nothing Then connDefault.Close()
                Finally
                    cleanup()
                End Try
            End Try
        End If

    End Sub

    Public Sub Close()
        Dispose()
    End Sub


    Public Property Order() As ArrayList
        Get
            Order = Me.orderArray
        End Get
        Set(ByVal Value As ArrayList)
            Me.orderArray = value
        End Set
    End Property

    ''' <summary>
    ''' Builds the same ORDER BY text as the adapter's version; keys whose ascending flag differs
    ''' from AscendingOrder get DESC, and an empty list gives "".
    ''' </summary>
    Public Shared Function GetOrderString(ByVal ListOrder As ArrayList, ByVal AscendingOrder As Boolean) As String
        Dim strOrder As String = ""
        Dim strSep As String = ""
        If ListOrder.Count > 0 Then
            strSep = " ORDER BY "
        End If

        Dim currentOrder As OrderAttribute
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

    Public Property [Filter]() As String
        Get
            [Filter] = Me.filterCondition
        End Get
        Set(ByVal Value As String)
            Me.filterCondition = value
            Me.filterString = Deklarit.Data.QueryHelper.AddFilterString(Me.filterCondition)
        End Set
    End Property

	Private Sub Init_order_Easite()

        Order = New ArrayList

	End Sub

    Public Shared Function GetAttributeName(ByVal attribute As Attribute) As String
        Return attributeNames(CInt(attribute))
    End Function

    Protected Sub Cleanup()
        If dsDefault IsNot Nothing Then dsDefault.Dispose()
    End Sub

    ''' <summary>
    ''' When no transaction is set, or the current one came from the slot, the thread's named data
    ''' slot is read again, so each Open uses the slot's current value.
    ''' </summary>
    Private Sub Initialize()
        m_Disposed = False
        m_Closed = False

        scmdbuf = ""
        m_WhereString = ""
        lV8strSite = ""
        If Transaction Is Nothing OrElse m_SlotTransaction Then
            Me.daCurrentTransaction = CType(System.Threading.Thread.GetData(System.Threading.Thread.GetNamedDataSlot(DeklaritTransaction.TransactionSlotName)), System.Data.IDbTransaction)
            m_SlotTransaction = True
        End If
    End Sub

#End Region

    Public Enum Attribute
        SiteID

        SiteName

        SiteDescription

        SiteNotes

    End Enum

    ''' <summary>
    ''' One sort key for Order, holding its column text for ORDER BY; the one-argument constructor
    ''' sorts ascending.
    ''' </summary>
    Public Class OrderAttribute
        Public OrderAttributeName As Attribute
        Public OrderAttributeAscending As Boolean
        Public OrderAttributeString As String

        Public Sub New(ByVal orderAttributeName As Attribute, ByVal orderAttributeAscending As Boolean)
            Me.OrderAttributeName = orderAttributeName
            Me.OrderAttributeAscending = orderAttributeAscending
            Me.OrderAttributeString = vwSiteDataReader.attributeNames(Me.OrderAttributeName)
        End Sub

        Public Sub New(ByVal orderAttributeName As Attribute)
            Me.OrderAttributeName = orderAttributeName
            Me.OrderAttributeAscending = True
            Me.OrderAttributeString = vwSiteDataReader.attributeNames(Me.OrderAttributeName)
        End Sub

    End Class


End Class
