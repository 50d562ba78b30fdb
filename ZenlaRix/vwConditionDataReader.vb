' Opens a forward-only data reader over eaCondition rows that match a description substring and an
' active flag, building WHERE and ORDER BY the same way as the adapter but with no paging. Each
' Open first releases any earlier connection through Dispose, resets state in Initialize, creates
' a fresh data store and then runs the query. The caller reads the returned reader and ends with
' Close or Dispose, which closes the reader and the connection and disposes the store. The
' transaction is either set explicitly or taken from the thread's named data slot at each Open.
Option Strict Off
Option Explicit On

Public Class vwConditionDataReader
       Implements System.IDisposable

       Dim daCurrentTransaction As System.Data.IDbTransaction
       ''' <summary>
       ''' True when daCurrentTransaction came from the thread slot, so the next Open fetches it
       ''' again; setting Transaction clears it and keeps the explicit value.
       ''' </summary>
       Dim m_SlotTransaction As Boolean
	Dim filterCondition As String
	Dim filterString As String
	Dim filterStringCond As String
       Dim orderString As String
	Dim reverseOrderString As String
	Dim orderArray As System.Collections.ArrayList
       Dim scmdbuf As String
       Dim m_WhereString As String
       ''' <summary>
       ''' Guards Dispose so that repeated Close or Dispose calls do nothing; init_reader clears it
       ''' so the object can be opened again.
       ''' </summary>
       Dim m_Disposed As Boolean
       Dim m_Closed As Boolean
       Dim lV8strDesc As String
       Dim dsDefault As Deklarit.Data.DataStore
       Private connDefault As Deklarit.Data.ReadWriteConnection
       Private cmeaConditionSelect3 As Deklarit.Data.ReadWriteCommand
       Private eaConditionSelect3 As System.Data.IDataReader

       ''' <summary>
       ''' No data store is created here; init_reader builds a new one on each Open.
       ''' </summary>
       Public Sub New()
           Init_order_Eacondition()
           Me.orderString = GetOrderString(Me.Order, True)
           Me.reverseOrderString = GetOrderString(Me.Order, False)
       End Sub

       Private Sub init_reader()
           ' A connection that is still set means an earlier Open, and disposing first closes that
           ' reader and connection; if it was already disposed, the m_Disposed guard makes this
           ' call do nothing.
           If Not Me.connDefault Is Nothing Then Dispose()
           Initialize()
           Me.orderString = Me.GetOrderString(Me.Order, True)
           Me.reverseOrderString = Me.GetOrderString(Me.Order, False)
           ' A new store is needed for each Open because Dispose disposes the previous one.
           dsDefault = New Deklarit.Data.DataStore(New Deklarit.Data.SqlServer2005Handler(), "System.Data.SqlClient", ZenlaRix.Configuration.ConnectionString, DeklaritTransaction.TransactionSlotName)
           Me.m_Disposed = False
           Me.m_Closed = True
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
	
	' The method that opens the DataReader
       Public Function Open(ByVal strDescription As String, ByVal boolIsActive As Boolean) As System.Data.IDataReader
           init_reader()
           m_Closed = False
           ' Taken after Initialize, so a transaction from the thread slot is already in place.
           connDefault = Me.dsDefault.GetReadWriteConnection(daCurrentTransaction)

           ' If no Filter property has been set or if it's an empty string the Where clause does not contain the Filter string
           ' Build fetch command
           Me.m_WhereString = " WHERE " & Me.filterString & _
   "  (TM1.[ConditionDescription] like '%' + @strDescription + '%')" & _
   " AND (TM1.[ConditionIsActive] = @boolIsActive)"

           ' Filter text goes directly after WHERE, as in the adapter; init_reader rebuilt the
           ' order strings, so changes to Order made before Open apply.
           Me.scmdbuf = "SELECT TM1.[ConditionID], TM1.[ConditionDescription], TM1.[ConditionIsActive]" & _
            " FROM [eaCondition] TM1" & m_WhereString & " " + orderString + "  "

           cmeaConditionSelect3 = Me.connDefault.GetCommand(scmdbuf, False)

           If Me.cmeaConditionSelect3.IDbCommand.Parameters.Count = 0 Then
               Me.cmeaConditionSelect3.IDbCommand.Parameters.Add(Me.dsDefault.GetDbParameter("@strDescription", DbType.String, 50))
               Me.cmeaConditionSelect3.IDbCommand.Parameters.Add(Me.dsDefault.GetDbParameter("@boolIsActive", System.Data.DbType.Boolean))
           End If

           ' Same pattern as the adapter: trailing blanks are removed and the text is padded with
           ' '%' to 50 characters, so 'abc' becomes 'abc' followed by 47 '%'.
           Me.lV8strDesc = Deklarit.Utils.StringUtil.PadRight(Deklarit.Utils.StringUtil.RTrim(strDescription), 50, "%")

           Me.cmeaConditionSelect3.SetParameter(0, lV8strDesc)
           Me.cmeaConditionSelect3.SetParameter(1, boolIsActive)
           Me.cmeaConditionSelect3.ErrorMask = Me.cmeaConditionSelect3.ErrorMask Or Deklarit.Data.ErrorMask.Warning_NoRowFound

           ' Execute fetch command
           Me.eaConditionSelect3 = Me.cmeaConditionSelect3.ExecuteReader(IIf(Me.daCurrentTransaction Is Nothing, Configuration.ReaderCommandBehavior, CommandBehavior.Default))

           ' The reader is returned open and stays tied to this object's connection, so it must be
           ' read before Close or Dispose; outside a transaction the command behavior comes from
           ' Configuration.ReaderCommandBehavior, and inside one it is Default.
           Open = eaConditionSelect3
       End Function

       Public Sub Dispose() Implements System.IDisposable.Dispose
           If m_Disposed = False Then
               m_Disposed = True

               ' The nested Try blocks make the connection close and Cleanup run even if closing
               ' the reader throws.
               Try
                   If Not Me.eaConditionSelect3 Is Nothing Then Me.eaConditionSelect3.Close()
               Finally
                   Try
                       If Not Me.connDefault Is Nothing Then Me.connDefault.Close()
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
               Return Me.orderArray
           End Get
           Set(ByVal Value As System.Collections.ArrayList)
               Me.orderArray = Value
           End Set
       End Property

       ''' <summary>
       ''' Same as the adapter's version: AscendingOrder True keeps each key's direction, False
       ''' flips them, and an empty Order gives no ORDER BY.
       ''' </summary>
       Public Shared Function GetOrderString(ByVal ListOrder As System.Collections.ArrayList, ByVal AscendingOrder As Boolean) As String

           Dim OrderString As String = ""
           Dim Separator As String = ""

           If ListOrder.Count > 0 Then
               Separator = " ORDER BY "
           End If

           For Each OrderAttributeObject As vwConditionDataReader.OrderAttribute In ListOrder
               If OrderAttributeObject.OrderAttributeAscending = AscendingOrder Then
                   OrderString &= Separator & " " & OrderAttributeObject.OrderAttributeString
               Else
                   OrderString &= Separator & " " & OrderAttributeObject.OrderAttributeString & " DESC"
               End If
               Separator = ", "
           Next OrderAttributeObject

           Return OrderString

       End Function

       Public Property Filter() As String
           Get
               Return Me.filterCondition
           End Get
           Set(ByVal Value As String)
               Me.filterCondition = Value
               filterString = Deklarit.Data.QueryHelper.AddFilterString(filterCondition)
           End Set
       End Property

       Private Sub Init_order_Eacondition()
           Order = New System.Collections.ArrayList()
       End Sub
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
       ''' Indexed by Attribute, so the enum and this array must stay in the same order.
       ''' </summary>
       Private Shared attributeNames() As String = {"TM1.[ConditionID]", "TM1.[ConditionDescription]", "TM1.[ConditionIsActive]"}
       Public Enum Attribute
           ConditionID
           ConditionDescription
           ConditionIsActive
       End Enum
       Public Shared Function GetAttributeName(ByVal attribute As Attribute) As String
           Return attributeNames(attribute)
       End Function

       #Region "Cleanup"
       Protected Sub Cleanup()
           ' Checks for Nothing because Dispose can run before any Open has created a store.
           If Not dsDefault Is Nothing Then dsDefault.Dispose()
       End Sub
	#End Region

       Private Sub Initialize()
           Me.m_Disposed = False
           Me.m_Closed = False
           scmdbuf = ""
           m_WhereString = ""
           lV8strDesc = ""
           ' Refetches from the slot both when no transaction is set and when the current one came
           ' from the slot, so a slot change between Opens is picked up.
           If Transaction Is Nothing OrElse m_SlotTransaction Then
               daCurrentTransaction = DirectCast(System.Threading.Thread.GetData(System.Threading.Thread.GetNamedDataSlot(DeklaritTransaction.TransactionSlotName)), System.Data.IDbTransaction)
               m_SlotTransaction = True
           End If
       End Sub

   End Class
