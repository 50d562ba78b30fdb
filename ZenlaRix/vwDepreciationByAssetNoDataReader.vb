' Opens a forward-only reader over eaDepreciation rows for one AssetID, applying Filter and Order
' the same way as the adapter. Each Open first disposes the previous reader, connection and
' DataStore. init_reader then builds a fresh DataStore, and Initialize resolves the transaction.
' The SELECT runs and its reader goes back to the caller, while Dispose or Close releases reader,
' connection and store together.
Imports System
Imports System.Data
Imports System.Data.Common
Imports System.Collections
Imports System.Threading

Imports Microsoft.VisualBasic

Imports Deklarit.Data
Imports Deklarit.Model

Public Class vwDepreciationByAssetNoDataReader
  Implements IDisposable


#Region "Private members declarations"
  ' Transaction member
  Private daCurrentTransaction As IDbTransaction
  ''' <summary>
  ''' True when daCurrentTransaction came from the thread slot rather than from the Transaction
  ''' setter; while true, Initialize looks the slot up again on each Open.
  ''' </summary>
  Private m_SlotTransaction As Boolean
  ' Specifies filter condition and its string representation
  Private filterCondition As String
  Private filterString As String
  Private filterStringCond As String
  ' Specifies arraylist of orderings and the string representation 
  Private orderString As String
  Private reverseOrderString As String
  Private orderArray As ArrayList
  ' Local variables
  Private scmdbuf As String
  Private m_WhereString As String

  ''' <summary>
  ''' Keeps Dispose from running twice; cleared again on each Open.
  ''' </summary>
  Private m_Disposed As Boolean
  Private m_Closed As Boolean

  ''' <summary>
  ''' Created anew on every Open, unlike the adapter, which keeps one per instance.
  ''' </summary>
  Private dsDefault As DataStore

  Private connDefault As ReadWriteConnection
  Private cmeaDepreciationSelect3 As ReadWriteCommand
  Private eaDepreciationSelect3 As IDataReader

#End Region

#Region "Enumerations and attributes"
  ' Enumeration used for specifying ordering attributes

  Public Enum Attribute
    AssetID
    DepreciationPurchaseOrder
    DepreciationPurchaseDate
    DepreciationPurchaseCost
    DepreciationSalvageValue
    DepreciationID
    DepreciationPeriod
    DepreciationCurrentValue
    DepreciationLastDepreciationDate
  End Enum

  ''' <summary>
  ''' Same layout as the adapter's table: the Attribute value indexes it.
  ''' </summary>
  Private Shared attributeNames() As String = {"TM1.[AssetID]", "TM1.[DepreciationPurchaseOrder]", "TM1.[DepreciationPurchaseDate]", "TM1.[DepreciationPurchaseCost]", "TM1.[DepreciationSalvageValue]", "TM1.[DepreciationID]", "TM1.[DepreciationPeriod]", "TM1.[DepreciationCurrentValue]", "TM1.[DepreciationLastDepreciationDate]"}

  Public Class OrderAttribute
    Public OrderAttributeName As vwDepreciationByAssetNoDataReader.Attribute
    Public OrderAttributeAscending As Boolean
    Public OrderAttributeString As String

    Public Sub New(ByVal orderAttributeName As vwDepreciationByAssetNoDataReader.Attribute, ByVal orderAttributeAscending As Boolean)
      Me.OrderAttributeName = orderAttributeName
      Me.OrderAttributeAscending = orderAttributeAscending
      Me.OrderAttributeString = attributeNames(Me.OrderAttributeName)
    End Sub

    Public Sub New(ByVal orderAttributeName As vwDepreciationByAssetNoDataReader.Attribute)
      Me.New(orderAttributeName, True)
    End Sub

  End Class

#End Region

#Region "Constructors"
  ''' <summary>
  ''' Sets the default order; no DataStore exists until Open.
  ''' </summary>
  Public Sub New()
    MyBase.New()
    Me.Init_order_Eadepreciation()
    Me.orderString = GetOrderString(Order, True)
    Me.reverseOrderString = GetOrderString(Order, False)
  End Sub

  ' Initializes the data reader
  Private Sub init_reader()
    ' Initialize runs before the DataStore is created; the m_Closed = True set below is
    ' overwritten by Open.
    Me.Initialize()
    Me.orderString = GetOrderString(Order, True)
    Me.reverseOrderString = GetOrderString(Order, False)
    Me.dsDefault = New Deklarit.Data.DataStore(New Deklarit.Data.SqlServer2005Handler, "System.Data.SqlClient", Configuration.ConnectionString, DeklaritTransaction.TransactionSlotName)
    m_Disposed = False
    m_Closed = True
  
  End Sub

#End Region

#Region "Transaction support"

  Public Property Transaction() As IDbTransaction
    Get
      Return Me.daCurrentTransaction
    End Get
    Set(ByVal Value As IDbTransaction)
      Me.daCurrentTransaction = Value
      ' An explicit transaction stops Initialize from replacing it with the thread-slot value.
      Me.m_SlotTransaction = False
    End Set
  End Property
#End Region

#Region "OpenDataReader"
  ''' <summary>
  ''' Runs the unpaged query for the asset with filterString and orderString. The returned reader
  ''' stays open and belongs to this object; Dispose closes it together with the connection and
  ''' DataStore.
  ''' </summary>
  Public Function Open(ByVal intAssetID As Integer) As IDataReader

    ' Releases anything left from a previous Open before the fields are reused.
    Me.Dispose()
    init_reader()
    Me.m_Closed = False

    ' Use default data store
    Me.connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)

    Me.m_WhereString = " WHERE " + Me.filterString + "  TM1.[AssetID] = @intAssetID"
    Me.scmdbuf = "SELECT TM1.[DepreciationPurchaseOrder], TM1.[DepreciationPurchaseDate], TM1.[DepreciationPurchaseCost], TM1.[DepreciationSalvageValue], TM1.[DepreciationID], TM1.[DepreciationPeriod], TM1.[DepreciationCurrentValue], TM1.[DepreciationLastDepreciationDate], TM1.[AssetID]" & " FROM [eaDepreciation] TM1" & m_WhereString & " " & orderString & "  "

    Me.cmeaDepreciationSelect3 = Me.connDefault.GetCommand(scmdbuf, False)
    If Me.cmeaDepreciationSelect3.IDbCommand.Parameters.Count = 0 Then
      Me.cmeaDepreciationSelect3.IDbCommand.Parameters.Add(Me.dsDefault.GetDbParameter("@intAssetID", DbType.Int32))
    End If
    Me.cmeaDepreciationSelect3.SetParameter(0, intAssetID)
    Me.cmeaDepreciationSelect3.ErrorMask = Me.cmeaDepreciationSelect3.ErrorMask Or ErrorMask.DataTruncation
    ' With no transaction the command behavior comes from Configuration.ReaderCommandBehavior;
    ' inside a transaction Default is used.
    Me.eaDepreciationSelect3 = Me.cmeaDepreciationSelect3.ExecuteReader(IIf(daCurrentTransaction Is Nothing, Configuration.ReaderCommandBehavior, CommandBehavior.Default))

    Return Me.eaDepreciationSelect3

  End Function

  ' Close data reader
  Public Sub Dispose() Implements IDisposable.Dispose
    ' The nested Finally blocks close the connection and dispose the DataStore even if closing the
    ' reader throws.
    If Not Me.m_Disposed Then
      Me.m_Disposed = True
      Try
        If Me.eaDepreciationSelect3 IsNot Nothing Then Me.eaDepreciationSelect3.Close()
      Finally
        Try
          If Me.connDefault IsNot Nothing Then Me.connDefault.Close()
        Finally
          Cleanup()
        End Try
      End Try
    End If
  End Sub

  Public Sub Close()
    Me.Dispose()

  End Sub

#End Region

#Region "ListOrder"
  Public Property Order() As ArrayList
    Get
      Return Me.orderArray
    End Get
    Set(ByVal Value As ArrayList)
      Me.orderArray = Value
    End Set
  End Property

  ''' <summary>
  ''' Same algorithm as the adapter's GetOrderString: False flips every direction, and an empty list
  ''' gives "".
  ''' </summary>
  Public Shared Function GetOrderString(ByVal ListOrder As ArrayList, ByVal AscendingOrder As Boolean) As String
    Dim orderItem As vwDepreciationByAssetNoDataReader.OrderAttribute
    Dim orderString As String = ""
    Dim separator As String = ""

    If ListOrder.Count > 0 Then separator = " ORDER BY "
    For Each orderItem In ListOrder
      If (orderItem.OrderAttributeAscending = AscendingOrder) Then
        orderString = orderString & separator & " " & orderItem.OrderAttributeString
      Else
        orderString = orderString & separator & " " & orderItem.OrderAttributeString & " DESC"
      End If
      separator = ", "
    Next orderItem
    Return (orderString)
  End Function
#End Region

  ''' <summary>
  ''' The converted text is placed right after WHERE on the next Open.
  ''' </summary>
  Public Property Filter() As String
    Get
      Return (Me.filterCondition)
    End Get
    Set(ByVal Value As String)
      Me.filterCondition = Value
      Me.filterString = Deklarit.Data.QueryHelper.AddFilterString(Me.filterCondition)
    End Set
  End Property

#Region "Standard ordering"

  Private Sub Init_order_Eadepreciation()
    Order = New ArrayList
    Order.Add(New vwDepreciationByAssetNoDataReader.OrderAttribute(vwDepreciationByAssetNoDataReader.Attribute.AssetID, True))
  End Sub

  Public Shared Function GetAttributeName(ByVal attribute As vwDepreciationByAssetNoDataReader.Attribute) As String
    Return (attributeNames(attribute))
  End Function

#End Region

  ''' <summary>
  ''' The null check covers Dispose running before any Open created a DataStore.
  ''' </summary>
  Protected Sub Cleanup()
    If Me.dsDefault IsNot Nothing Then Me.dsDefault.Dispose()
  End Sub

#Region "Initialization"

  ''' <summary>
  ''' Called from init_reader on every Open, so the transaction is resolved again each time.
  ''' </summary>
  Private Sub Initialize()
    Me.m_Disposed = False
    Me.m_Closed = False
    Me.scmdbuf = ""
    Me.m_WhereString = ""

    ' If no transaction is specified, get it from the
    ' local thread slot
    If Transaction Is Nothing OrElse Me.m_SlotTransaction Then
      ' Only consulted while no transaction is set. A transaction taken here is looked up again
      ' on later Open calls.
      Me.daCurrentTransaction = CType(Thread.GetData _
         (Thread.GetNamedDataSlot(DeklaritTransaction.TransactionSlotName)), IDbTransaction)
      Me.m_SlotTransaction = True
    End If
  End Sub

#End Region

End Class
