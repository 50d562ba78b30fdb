' Reads rows of the eaMissingStock table, each with its asset's AssetNo, and deletes rows by
' asset. Every open or delete call starts with init_reader, which releases any earlier connection,
' picks the transaction and builds a new SQL Server DataStore. The transaction is either the one
' set through Transaction or the one stored in the thread's named data slot. Callers read the
' returned IDataReader, then call Close or Dispose, which closes the reader, then the connection,
' then the DataStore, with Finally blocks so a failure in an earlier step still runs the later
' ones.
Option Strict Off
Option Explicit On 

Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports System.Configuration
Imports Deklarit.Data

Public Class eaMissingStockDataReader
	Implements IDisposable
	Dim daCurrentTransaction As System.Data.IDbTransaction
	''' <summary>
	''' True when daCurrentTransaction came from the thread slot and not from the Transaction
	''' setter, so Initialize reloads it from the slot on each call.
	''' </summary>
	Dim m_SlotTransaction As Boolean
	Dim scmdbuf As String
	Dim m_Disposed As Boolean
	Dim m_Closed As Boolean
	
	Dim dsDefault As DataStore
	Dim connDefault As ReadWriteConnection
	Dim cmeaMissingStockSelect6 As ReadWriteCommand
	Dim eaMissingStockSelect6 As IDataReader
	Dim cmeaMissingStockDelete2 As ReadWriteCommand
	Private Sub init_reader()
		' Reusing an instance first releases the previous reader, connection and store.
		If Not connDefault Is Nothing Then Dispose()
		Initialize
		dsDefault = New DataStore(New SqlServer2005Handler, "System.Data.SqlClient", Configuration.ConnectionString, DeklaritTransaction.TransactionSlotName)
		m_Disposed = False
		' Marks that no reader is open yet; the Open methods set it back to False.
		m_Closed = True
		
	End Sub
    Public Property Transaction() As IDbTransaction
        Set(ByVal Value As IDbTransaction)
            daCurrentTransaction = Value
            ' A transaction set here is kept across calls, because Initialize reloads from the
            ' thread slot only when none is set or the current one came from the slot.
            m_SlotTransaction = False
        End Set
        Get
            Return daCurrentTransaction
        End Get
    End Property
	
	'**
	' * Opens data reader by executing command(s).
	' * @return DataReader of values.
	' */
	Public Function Open() As IDataReader
		init_reader
		m_Closed = False

		
		connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)
		' The LEFT JOIN keeps missing-stock rows that have no matching eaAsset row, and AssetNo is
		' then null; NOLOCK lets the read see uncommitted rows.
		cmeaMissingStockSelect6 = connDefault.GetCommand("SELECT TM1.[MissingStockID], T2.[AssetNo], TM1.[MissingStockLocationID], TM1.[AssetID] FROM ([eaMissingStock] TM1 WITH (NOLOCK) LEFT JOIN [eaAsset] T2 WITH (NOLOCK) ON T2.[AssetID] = TM1.[AssetID]) ORDER BY TM1.[MissingStockID] " , False)
		' Without a transaction the configured reader behavior is used; inside one,
		' CommandBehavior.Default is used.
		eaMissingStockSelect6 = cmeaMissingStockSelect6.ExecuteReader(IIf(daCurrentTransaction Is Nothing, Configuration.ReaderCommandBehavior, CommandBehavior.Default))
		Return eaMissingStockSelect6
	End Function
	
	'**
	' * Opens data reader by executing command(s).
	' * @return DataReader of values.
	' */
	Public Function OpenByMissingStockID(MissingStockID As Long) As IDataReader
		init_reader
		m_Closed = False

		
		connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)
		cmeaMissingStockSelect6 = connDefault.GetCommand("SELECT TM1.[MissingStockID], T2.[AssetNo], TM1.[MissingStockLocationID], TM1.[AssetID] FROM ([eaMissingStock] TM1 WITH (NOLOCK) LEFT JOIN [eaAsset] T2 WITH (NOLOCK) ON T2.[AssetID] = TM1.[AssetID]) WHERE TM1.[MissingStockID] = @MissingStockID ORDER BY TM1.[MissingStockID] " , False)
		' The parameter is added only when the command has none, so a command that already has it
		' does not get a second one; SetParameter then fills index 0.
		If (cmeaMissingStockSelect6.IDbCommand.Parameters.Count = 0) Then cmeaMissingStockSelect6.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@MissingStockID", DbType.Int64))
		cmeaMissingStockSelect6.SetParameter(0, MissingStockID)
		eaMissingStockSelect6 = cmeaMissingStockSelect6.ExecuteReader(IIf(daCurrentTransaction Is Nothing, Configuration.ReaderCommandBehavior, CommandBehavior.Default))
		Return eaMissingStockSelect6
	End Function
	
	'**
	' * Opens data reader by executing command(s).
	' * @return DataReader of values.
	' */
	Public Function OpenByAssetID(AssetID As Long) As IDataReader
		init_reader
		m_Closed = False

		
		connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)
		cmeaMissingStockSelect6 = connDefault.GetCommand("SELECT TM1.[MissingStockID], T2.[AssetNo], TM1.[MissingStockLocationID], TM1.[AssetID] FROM ([eaMissingStock] TM1 WITH (NOLOCK) LEFT JOIN [eaAsset] T2 WITH (NOLOCK) ON T2.[AssetID] = TM1.[AssetID]) WHERE TM1.[AssetID] = @AssetID ORDER BY TM1.[MissingStockID] " , False)
		If (cmeaMissingStockSelect6.IDbCommand.Parameters.Count = 0) Then cmeaMissingStockSelect6.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@AssetID", DbType.Int64))
		cmeaMissingStockSelect6.SetParameter(0, AssetID)
		eaMissingStockSelect6 = cmeaMissingStockSelect6.ExecuteReader(IIf(daCurrentTransaction Is Nothing, Configuration.ReaderCommandBehavior, CommandBehavior.Default))
		Return eaMissingStockSelect6
	End Function
	
	'**
	' * Deletes the records of an asset.
	' * @return Number of records deleted.
	' */
	Public Function DeleteByAssetID(AssetID As Long) As Integer
		' m_Closed stays True here, so Dispose does not try to close a reader.
		init_reader
		Dim intResult As Integer
		intResult = 0

		
		connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)
		cmeaMissingStockDelete2 = connDefault.GetCommand("DELETE FROM [eaMissingStock]  WHERE [AssetID] = @AssetID" , False)
		If (cmeaMissingStockDelete2.IDbCommand.Parameters.Count = 0) Then cmeaMissingStockDelete2.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@AssetID", DbType.Int64))
		cmeaMissingStockDelete2.SetParameter(0, AssetID)
		' Returns the value from ExecuteStmt, which is the count of deleted rows and is 0 when the
		' asset has none.
		intResult = cmeaMissingStockDelete2.ExecuteStmt()
		Return intResult
	End Function
	
	Public Sub Dispose() Implements IDisposable.Dispose
		' After the first call, Close and Dispose do nothing until init_reader clears m_Disposed.
		If Not m_Disposed Then
			m_Disposed = True
			Try
				' The reader is closed only when an Open method left it open.
				If (Not (m_Closed Or eaMissingStockSelect6 Is Nothing )) Then
					m_Closed = True
					eaMissingStockSelect6.Close()
				End If
					
			Finally
				Try
					If Not connDefault Is Nothing Then connDefault.Close
				Finally
					If Not dsDefault Is Nothing Then Cleanup()
				End Try
			End Try
		End If
	End Sub
	
	''' <summary>
	''' Close only calls Dispose.
	''' </summary>
	Public Sub Close()
		Dispose()
	End Sub
	
	' close resources held
	Protected Sub Cleanup()
		dsDefault.Dispose
	End Sub

	Private Sub Initialize()
		m_Disposed = False
		m_Closed = False
		scmdbuf = ""
		  ' The Transaction getter returns daCurrentTransaction, so this checks the current
		  ' transaction.
		  If (Transaction Is Nothing) OrElse m_SlotTransaction Then
			  daCurrentTransaction = System.Threading.Thread.GetData(System.Threading.Thread.GetNamedDataSlot(DeklaritTransaction.TransactionSlotName))
			  m_SlotTransaction = True
		  End If
		
	End Sub
	
End Class
