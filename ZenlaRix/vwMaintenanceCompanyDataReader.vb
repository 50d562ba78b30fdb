' Opens a forward-only IDataReader over CompanyID and CompanyName of xCompanies, filtered and
' sorted by the Filter and Order set beforehand. This object owns the reader, the connection and
' the DataStore until Close or Dispose is called. Each Open first disposes any earlier state and
' builds a fresh DataStore. It then uses the thread slot's transaction unless one was assigned
' through Transaction.
Imports Deklarit.Data
Imports System.Threading

'''<summary>
''' Data Reader Class, returning all the members at once.
'''</summary>
Public Class vwMaintenanceCompanyDataReader
 Implements IDisposable

    Private daCurrentTransaction As IDbTransaction

    Private filterCondition As String
    Private filterString As String
    Private filterStringCond As String
    Private orderString As String
    Private reverseOrderString As String
    Private orderArray As ArrayList
    Private scmdbuf As String
    Private m_WhereString As String
    Private m_Disposed As Boolean
    Private m_Closed As Boolean
    ''' <summary>
    ''' True when daCurrentTransaction came from the thread slot; an explicit Transaction assignment
    ''' clears it.
    ''' </summary>
    Private m_AmbientTransaction As Boolean

Public Sub New()
MyBase.New()
    Init_order_Xcompanies()
    orderString = GetOrderString(Order, True)
    reverseOrderString = GetOrderString(Order, False)
End Sub

''' <summary>
''' Runs at the start of every Open. It releases anything left from an earlier Open, then builds a
''' new DataStore and recomputes the order strings.
''' </summary>
Private Sub init_reader()
    ' On a new instance dsDefault is Nothing, so nothing is disposed before the first Open.
    If Not m_Disposed AndAlso dsDefault IsNot Nothing Then Dispose()
    xCompaniesSelect3 = Nothing
    connDefault = Nothing
    Initialize()
    orderString = GetOrderString(Order, True)
    reverseOrderString = GetOrderString(Order, False)
    dsDefault = new DataStore(New SqlServer2005Handler(), "System.Data.SqlClient", Configuration.ConnectionString, DeklaritTransaction.TransactionSlotName)
        m_Disposed = False
        m_Closed = True
End Sub

Public Property Transaction() As IDbTransaction
Get
    Return daCurrentTransaction
End Get
Set(ByVal Value As IDbTransaction)
    daCurrentTransaction = Value
    ' An explicit value overrides the thread slot; Initialize will not replace it on later Opens.
    m_AmbientTransaction = False
End Set
End Property


''' <summary>
''' Builds the SELECT from filterString and orderString and executes it. The returned reader stays
''' open until Close or Dispose is called on this object.
''' </summary>
Public Function Open() As IDataReader
    init_reader()
    m_Closed = False
    connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)

    m_WhereString = "" & filterString & "  "
    scmdbuf = "SELECT TM1.[CompanyID], TM1.[CompanyName] FROM [xCompanies] TM1" & m_WhereString & " " & orderString & "  "

cmxCompaniesSelect3 = connDefault.GetCommand(scmdbuf, False)
cmxCompaniesSelect3.ErrorMask = cmxCompaniesSelect3.ErrorMask Or ErrorMask.ReturnNoRows

' Configuration.ReaderCommandBehavior is used only when there is no transaction; inside a
' transaction, Default is used.
xCompaniesSelect3 = cmxCompaniesSelect3.ExecuteReader(CType(IIf(daCurrentTransaction Is Nothing, Configuration.ReaderCommandBehavior, CommandBehavior.Default), CommandBehavior))
    Return xCompaniesSelect3

End Function

    ''' <summary>
    ''' m_Disposed makes repeated calls do nothing. The nested Finally blocks close the connection
    ''' and dispose the store even if closing the reader throws.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        If Not m_Disposed Then
            m_Disposed = True
            Try
                If xCompaniesSelect3 IsNot Nothing Then xCompaniesSelect3.Close()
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

Public Property Order() As ArrayList
Get
    Return orderArray
End Get 
Set(ByVal Value As ArrayList)
    orderArray = Value
End Set 
End Property

    ''' <summary>
    ''' Same ordering rules as the adapter's GetOrderString: entries whose flag differs from
    ''' AscendingOrder get DESC.
    ''' </summary>
    Public Shared Function GetOrderString(ByVal ListOrder As ArrayList, ByVal AscendingOrder As Boolean) As String
        Dim OrderString As String = ""
        Dim sBegin As String = ""
        If ListOrder.Count > 0 Then
            sBegin = " ORDER BY "
        End If
        For Each ao As OrderAttribute In ListOrder
            If ao.OrderAttributeAscending = AscendingOrder Then
                OrderString = OrderString & sBegin & " " & ao.OrderAttributeString
            Else
                OrderString = OrderString & sBegin & " " & ao.OrderAttributeString & " DESC"
            End If
            sBegin = ", "
        Next
        Return OrderString
    End Function

#Region "Filter and Order Properties and Methods"

Public Property Filter() As String 
Get
    Return filterCondition
End Get
Set(ByVal Value As String)
    filterCondition = Value
        filterString = QueryHelper.GetFilterString(filterCondition)
        filterStringCond = QueryHelper.AddFilterString(filterCondition)
End Set
End Property

Private Sub Init_order_Xcompanies()
Order = New ArrayList
End Sub


Public Overloads Shared Function GetAttributeName(ByVal attribute As vwMaintenanceCompanyDataReader.Attribute) As String
Return attributeNames(CInt(attribute))
End Function

Public Class OrderAttribute
    Public OrderAttributeName As vwMaintenanceCompanyDataReader.Attribute
    Public OrderAttributeAscending As Boolean
    Public OrderAttributeString As String

    Public Sub New(ByVal orderAttributeName As vwMaintenanceCompanyDataReader.Attribute, ByVal  orderAttributeAscending As Boolean)
        Me.OrderAttributeName = orderAttributeName
        Me.OrderAttributeAscending = orderAttributeAscending
        Me.OrderAttributeString = vwMaintenanceCompanyDataReader.attributeNames(CInt(Me.OrderAttributeName))
    End Sub

    Public Sub New(ByVal orderAttributeName As vwMaintenanceCompanyDataReader.Attribute)
        Me.OrderAttributeName = orderAttributeName
        Me.OrderAttributeAscending = True
        Me.OrderAttributeString = vwMaintenanceCompanyDataReader.attributeNames(CInt(Me.OrderAttributeName))
    End Sub

End Class

#End Region


'Field added for performance reasons
Private Shared attributeNames() As String = {"TM1.[CompanyID]", "TM1.[CompanyName]"}


    ''' <summary>
    ''' Nothing until the first Open and replaced by init_reader on each one.
    ''' </summary>
    Private dsDefault As DataStore 
    Public Enum Attribute As Integer
        CompanyID
        CompanyName
    End Enum


private connDefault As ReadWriteConnection
private cmxCompaniesSelect3 As ReadWriteCommand
private xCompaniesSelect3 As System.Data.IDataReader




	Protected Sub Cleanup()
    	If dsDefault IsNot Nothing Then dsDefault.Dispose()
    End Sub

Private Sub Initialize()

m_Disposed = False
m_Closed = False
scmdbuf = ""
m_WhereString = ""

' The slot is read again on every Open while m_AmbientTransaction is True, so each Open picks up
' the thread's current transaction.
If Me.Transaction Is Nothing OrElse m_AmbientTransaction Then
        daCurrentTransaction = CType(Thread.GetData(Thread.GetNamedDataSlot(DeklaritTransaction.TransactionSlotName)), IDbTransaction)
        m_AmbientTransaction = True
    End If
End Sub
End Class
