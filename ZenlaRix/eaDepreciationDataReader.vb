' Reads and deletes rows of the eaDepreciation table through a Deklarit DataStore over SQL Server.
' Each public operation first calls init_reader, which releases any earlier connection, resolves
' the transaction and builds a fresh DataStore. It then opens a read-write connection and runs a
' parameterized command. The open methods return a live IDataReader sorted by DepreciationID,
' which stays tied to this object's connection. Callers must finish reading before calling Dispose
' or Close, which shut the reader, the connection and the DataStore in that order.
Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports System.Security.Principal
Imports System.Configuration
Imports System.Threading
Imports Deklarit.Data
Imports Deklarit.DnaUtl.Collections

Public Class eaDepreciationDataReader : Implements IDisposable
   Private daCurrentTransaction As IDbTransaction
   ''' <summary>
   ''' True when the current transaction came from the thread slot rather than the setter, so
   ''' Initialize fetches it again on every operation.
   ''' </summary>
   Private m_SlotTransaction As Boolean
   Private scmdbuf As String
   Private m_Disposed As Boolean
   ''' <summary>
   ''' True means no reader is open for Dispose to close; init_reader sets it, the open methods
   ''' clear it, and DeleteByAssetID leaves it set.
   ''' </summary>
   Private m_Closed As Boolean

   Private dsDefault As DataStore
   Private connDefault As ReadWriteConnection
   Private cmeaDepreciationSelect6 As ReadWriteCommand
   Private eaDepreciationSelect6 As IDataReader
   Private cmeaDepreciationDelete2 As ReadWriteCommand

   Public Sub New()
   End Sub

   Private Sub init_reader()
      ' Disposing first closes the reader and connection from a previous call, so one instance can
      ' be reused without leaking them.
      If Not (connDefault Is Nothing) Then Dispose()
      Initialize()

      dsDefault = New DataStore(New Deklarit.Data.SqlServer2005Handler, "System.Data.SqlClient", Configuration.ConnectionString, ZenlaRix.DeklaritTransaction.TransactionSlotName)

      m_Disposed = False
      m_Closed = True
   End Sub

   Public Property Transaction() As IDbTransaction
      Get
         Return daCurrentTransaction
      End Get
      Set(ByVal Value As IDbTransaction)
         daCurrentTransaction = Value
         ' An explicit transaction stops the slot lookup; assigning Nothing brings the slot back,
         ' since Initialize then sees no transaction.
         m_SlotTransaction = False
      End Set
   End Property

   Public Function Open() As IDataReader
      init_reader()
      m_Closed = False

      connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)

      cmeaDepreciationSelect6 = connDefault.GetCommand("SELECT TM1.[DepreciationID], TM1.[DepreciationPurchaseOrder], TM1.[DepreciationBeginDate], TM1.[DepreciationPurchaseDate], TM1.[DepreciationLastDepreciationDate], TM1.[DepreciationPurchaseCost], TM1.[DepreciationSalvageValue], TM1.[DepreciationPeriod], TM1.[DepreciationCurrentValue], TM1.[AssetID] FROM [eaDepreciation] TM1 WITH (NOLOCK) " _
         & "ORDER BY TM1.[DepreciationID] ", False)
      ' Outside a transaction the configured reader behavior is used; inside one,
      ' CommandBehavior.Default is used.
      eaDepreciationSelect6 = cmeaDepreciationSelect6.ExecuteReader(IIf(daCurrentTransaction Is Nothing, Configuration.ReaderCommandBehavior, CommandBehavior.Default))

      Return eaDepreciationSelect6
   End Function

   Public Function OpenByDepreciationID(ByVal depreciationID As Long) As IDataReader
      init_reader()
      m_Closed = False

      connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)

      cmeaDepreciationSelect6 = connDefault.GetCommand("SELECT TM1.[DepreciationID], TM1.[DepreciationPurchaseOrder], TM1.[DepreciationBeginDate], TM1.[DepreciationPurchaseDate], TM1.[DepreciationLastDepreciationDate], TM1.[DepreciationPurchaseCost], TM1.[DepreciationSalvageValue], TM1.[DepreciationPeriod], TM1.[DepreciationCurrentValue], TM1.[AssetID] FROM [eaDepreciation] TM1 WITH (NOLOCK) " _
         & "WHERE TM1.[DepreciationID] = @DepreciationID " _
         & "ORDER BY TM1.[DepreciationID] ", False)

      With cmeaDepreciationSelect6.IDbCommand
         ' The parameter is added only when the command has none, so SetParameter index 0 refers
         ' to @DepreciationID.
         If .Parameters.Count = 0 Then
            .Parameters.Add(dsDefault.GetDbParameter("@DepreciationID", DbType.Int64))
         End If
         cmeaDepreciationSelect6.SetParameter(0, depreciationID)
      End With

      eaDepreciationSelect6 = cmeaDepreciationSelect6.ExecuteReader(IIf(daCurrentTransaction Is Nothing, Configuration.ReaderCommandBehavior, CommandBehavior.Default))

      Return eaDepreciationSelect6
   End Function

   Public Function OpenByAssetID(ByVal assetID As Long) As IDataReader
      init_reader()
      m_Closed = False

      connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)

      cmeaDepreciationSelect6 = connDefault.GetCommand("SELECT TM1.[DepreciationID], TM1.[DepreciationPurchaseOrder], TM1.[DepreciationBeginDate], TM1.[DepreciationPurchaseDate], TM1.[DepreciationLastDepreciationDate], TM1.[DepreciationPurchaseCost], TM1.[DepreciationSalvageValue], TM1.[DepreciationPeriod], TM1.[DepreciationCurrentValue], TM1.[AssetID] FROM [eaDepreciation] TM1 WITH (NOLOCK) " _
         & "WHERE TM1.[AssetID] = @AssetID " _
         & "ORDER BY TM1.[DepreciationID] ", False)

      With cmeaDepreciationSelect6.IDbCommand
         ' Same pattern as the lookup by DepreciationID: index 0 is @AssetID.
         If .Parameters.Count = 0 Then
            .Parameters.Add(dsDefault.GetDbParameter("@AssetID", DbType.Int64))
         End If
         cmeaDepreciationSelect6.SetParameter(0, assetID)
      End With

      eaDepreciationSelect6 = cmeaDepreciationSelect6.ExecuteReader(IIf(daCurrentTransaction Is Nothing, Configuration.ReaderCommandBehavior, CommandBehavior.Default))

      Return eaDepreciationSelect6
   End Function

   ''' <summary>
   ''' Removes every depreciation row of one asset and returns the count that ExecuteStmt reports.
   ''' The connection stays open until Dispose or Close.
   ''' </summary>
   Public Function DeleteByAssetID(ByVal assetID As Long) As Integer
      init_reader()

      Dim rowsAffected As Integer = 0

      connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)

      cmeaDepreciationDelete2 = connDefault.GetCommand("DELETE FROM [eaDepreciation]  " _
         & "WHERE [AssetID] = @AssetID" _
         , False)

      With cmeaDepreciationDelete2.IDbCommand
         If .Parameters.Count = 0 Then
            .Parameters.Add(dsDefault.GetDbParameter("@AssetID", DbType.Int64))
         End If
         cmeaDepreciationDelete2.SetParameter(0, assetID)
      End With

      rowsAffected = cmeaDepreciationDelete2.ExecuteStmt()
      Return rowsAffected
   End Function

   Public Sub Dispose() Implements IDisposable.Dispose
      ' The flag makes repeated calls harmless, such as Close after Dispose.
      If Not m_Disposed Then
         m_Disposed = True
         Try
            If Not m_Closed AndAlso Not (eaDepreciationSelect6 Is Nothing) Then
               m_Closed = True
               eaDepreciationSelect6.Close()
            End If
         Finally
            ' The nested Finally blocks still close the connection and dispose the DataStore if
            ' closing the reader throws.
            Try
               If Not (connDefault Is Nothing) Then connDefault.Close()
            Finally
               Cleanup()
            End Try
         End Try
      End If
   End Sub

   Public Sub Close()
      ' synonym
      Dispose()
   End Sub

   Protected Sub Cleanup()
      If Not (dsDefault Is Nothing) Then dsDefault.Dispose()
   End Sub

   Private Sub Initialize()
      m_Disposed = False
      m_Closed = False
      scmdbuf = ""
      ' With no transaction set, the one stored in the thread's named slot is picked up, looked
      ' up again on each call.
      If (Transaction Is Nothing) OrElse m_SlotTransaction Then
         ' If the named slot holds nothing, the result is Nothing and commands run without a
         ' transaction.
         daCurrentTransaction = CType(Thread.GetData(Thread.GetNamedDataSlot(ZenlaRix.DeklaritTransaction.TransactionSlotName)), IDbTransaction)
         m_SlotTransaction = True
      End If
   End Sub

End Class
