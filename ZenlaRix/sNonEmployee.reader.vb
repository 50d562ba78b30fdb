' Opens a forward data reader over contacts whose CompanyID differs from a given company id, with
' optional Filter and Order, and holds the resources behind it until it is disposed. Open calls
' init_reader, which disposes any earlier open, resets state, picks the transaction and creates a
' new data store. It then builds the SELECT, binds @intCompanyId and returns the reader from
' ExecuteReader. The caller reads the rows and then calls Close or Dispose, which closes the
' reader, then the connection, then disposes the data store.
#If Not PocketPC Then
Option Strict On
#End If
Option Explicit On 


Public Class sNonEmployeeDataReader
	Implements IDisposable

       Private daCurrentTransaction As System.Data.IDbTransaction
       ''' <summary>
       ''' True when daCurrentTransaction came from the thread data slot rather than from the
       ''' Transaction setter; setting Transaction clears it.
       ''' </summary>
       Private m_SlotTransaction As Boolean

       Private filterCondition As String
       Private filterString As String
       Private filterStringCond As String
       Private orderString As String
       Private reverseOrderString As String
       Private orderArray As System.Collections.ArrayList
	
	Private scmdbuf As String
	Private m_WhereString As String
	''' <summary>
	''' Keeps Dispose from running twice for one Open; Open resets it.
	''' </summary>
	Private m_Disposed As Boolean
	Private m_Closed As Boolean
	
	Private dsDefault As Deklarit.Data.DataStore
	
	Private connDefault As Deklarit.Data.ReadWriteConnection
	
	Private cmxContactsSelect3 As Deklarit.Data.ReadWriteCommand
	Private xContactsSelect3 As System.Data.IDataReader
   ''' <summary>
   ''' Column expressions indexed by the Attribute enum; OrderAttribute and GetAttributeName read
   ''' from it.
   ''' </summary>
   Private Shared attributeNames As String() = {"TM1.[ContactFirstName]", "TM1.[ContactLastName]", "TM1.[ContactID]", "TM1.[CompanyID]"}

       Public Sub New()
           Init_order_Xcontacts()
           orderString = GetOrderString(Order, True)
           reverseOrderString = GetOrderString(Order, False)
       End Sub

       ''' <summary>
       ''' The order strings are rebuilt here, so changes to Order apply on the next Open. When a
       ''' connection exists from an earlier open, its resources are released first.
       ''' </summary>
       Private Sub init_reader()
           If Not connDefault Is Nothing Then Dispose()
           Initialize()

           Me.orderString = GetOrderString(Me.Order, True)
           Me.reverseOrderString = GetOrderString(Me.Order, False)

           dsDefault = New Deklarit.Data.DataStore(New Deklarit.Data.SqlServer2005Handler(), "System.Data.SqlClient", Configuration.ConnectionString, DeklaritTransaction.TransactionSlotName)
           m_Disposed = False
           m_Closed = True
       End Sub

       Public Property Transaction() As System.Data.IDbTransaction
           Get
               Return daCurrentTransaction
           End Get
           Set(ByVal Value As System.Data.IDbTransaction)
               daCurrentTransaction = Value
               m_SlotTransaction = False
           End Set
       End Property

       ''' <summary>
       ''' This method does not close the returned reader; the caller must call Close or Dispose.
       ''' The filter text sits directly before the company condition.
       ''' </summary>
       Public Function Open( _
       ByVal intCompanyId As Integer _
       ) As System.Data.IDataReader

           init_reader()
           m_Closed = False


           connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)

           m_WhereString = " WHERE " & filterString & "  TM1.[CompanyID] <> @intCompanyId"

           scmdbuf = "SELECT TM1.[ContactFirstName], TM1.[ContactLastName], TM1.[ContactID], TM1.[CompanyID] FROM [xContacts] TM1" & m_WhereString & " " & orderString & "  "
           cmxContactsSelect3 = connDefault.GetCommand(scmdbuf, False)

           If cmxContactsSelect3.IDbCommand.Parameters.Count = 0 Then
               cmxContactsSelect3.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@intCompanyId", System.Data.DbType.Int32))
           End If

           cmxContactsSelect3.SetParameter(0, intCompanyId)


           cmxContactsSelect3.ErrorMask = cmxContactsSelect3.ErrorMask Or CType(1, Deklarit.Data.ErrorMask)

           ' Without a transaction the configured reader behavior is used; inside a transaction
           ' Default is used.
           xContactsSelect3 = cmxContactsSelect3.ExecuteReader(CType(IIf(daCurrentTransaction Is Nothing, Configuration.ReaderCommandBehavior, Data.CommandBehavior.Default), Data.CommandBehavior))

           Open = xContactsSelect3
       End Function

       ''' <summary>
       ''' Nested Finally blocks make the connection close and Cleanup run even when closing the
       ''' reader throws. Once m_Disposed is set, later calls do nothing until the next Open.
       ''' </summary>
       Public Sub Dispose() Implements IDisposable.Dispose
           If (Not m_Disposed) Then
               m_Disposed = True

               Try
                   If Not xContactsSelect3 Is Nothing Then xContactsSelect3.Close()
               Finally
                   Try
                       If Not connDefault Is Nothing Then connDefault.Close()
                   Finally
                       Cleanup()
                   End Try
               End Try
           End If
       End Sub

       Public Sub Close()
           Dispose()
       End Sub
       Public Property Order() As System.Collections.ArrayList
           Get
               Return orderArray
           End Get
           Set(ByVal Value As System.Collections.ArrayList)
               orderArray = Value
           End Set
       End Property


       ''' <summary>
       ''' Builds ORDER BY text the same way as the adapter's version: the direction follows whether
       ''' each flag equals AscendingOrder, and an empty list gives an empty string.
       ''' </summary>
       Public Shared Function GetOrderString(ByVal ListOrder As System.Collections.ArrayList, ByVal AscendingOrder As Boolean) As String
           Dim orderString As String = ""
           Dim separator As String = ""
           If (ListOrder.Count > 0) Then
               separator = " ORDER BY "
           End If
           For Each orderAttr As OrderAttribute In ListOrder
               If (orderAttr.OrderAttributeAscending = AscendingOrder) Then
                   orderString = orderString & separator & " " & orderAttr.OrderAttributeString
               Else
                   orderString = orderString & separator & " " & orderAttr.OrderAttributeString & " DESC"
               End If
               separator = ", "
           Next orderAttr

           Return orderString
       End Function

       Public Property Filter() As String
           Get
               Return filterCondition
           End Get
           Set(ByVal Value As String)
               filterCondition = Value
               filterString = Deklarit.Data.QueryHelper.AddFilterString(filterCondition)
           End Set
       End Property

       Private Sub Init_order_Xcontacts()
           Order = New System.Collections.ArrayList
       End Sub

       Public Shared Function GetAttributeName(ByVal attribute As sNonEmployeeDataReader.Attribute) As String
           Return attributeNames(CType(attribute, Integer))
       End Function

       ''' <summary>
       ''' Checks for Nothing because Dispose can run before any Open has created the data store.
       ''' </summary>
       Protected Sub Cleanup()
           If Not dsDefault Is Nothing Then dsDefault.Dispose()

       End Sub
       Private Sub Initialize()
           m_Disposed = False
           m_Closed = False
           scmdbuf = ""
           m_WhereString = ""

           ' With no transaction set, the one in this thread's named data slot is used, looked up
           ' again on each call.
           If (Transaction Is Nothing) OrElse m_SlotTransaction Then
               daCurrentTransaction = CType(System.Threading.Thread.GetData(System.Threading.Thread.GetNamedDataSlot(DeklaritTransaction.TransactionSlotName)), System.Data.IDbTransaction)
               m_SlotTransaction = True
           End If
       End Sub

	
    
	''' <summary>
	''' Mirrors the adapter's OrderAttribute, taking its SQL text from this class's attributeNames.
	''' </summary>
	Public Class OrderAttribute
		Inherits Object
		
		
		Public OrderAttributeName As Attribute
		Public OrderAttributeAscending As Boolean
		Public OrderAttributeString As String
		
		Public Sub New(ByVal orderAttributeName As Attribute, ByVal orderAttributeAscending As Boolean)
			MyBase.New
			Me.OrderAttributeName = orderAttributeName
			Me.OrderAttributeAscending = orderAttributeAscending
			Me.OrderAttributeString = attributeNames(CType(Me.OrderAttributeName, Integer))
		End Sub
		Public Sub New(ByVal orderAttributeName As Attribute)
			MyBase.New
			Me.OrderAttributeName = orderAttributeName
			Me.OrderAttributeAscending = True
			Me.OrderAttributeString = attributeNames(CType(Me.OrderAttributeName, Integer))
		End Sub
	End Class
	
	''' <summary>
	''' Values index attributeNames, so their order must match that array.
	''' </summary>
	Public Enum Attribute As Integer
		ContactFirstName = 0
		ContactLastName = 1
		ContactID = 2
		CompanyID = 3
	End Enum
	
End Class
