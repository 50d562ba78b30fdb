' Reads rows of the eaDepreciationClassMethod table, either all of them or those matching one ID,
' each as ID and description ordered by ID, and returns an open IDataReader. Each open call first
' releases any earlier reader, connection and data store, then builds a fresh DataStore and gets a
' connection bound to the current transaction. That transaction is the one assigned through
' Transaction or, if none is assigned, the one held in the thread's named data slot. Close or
' dispose the object after reading so the reader is closed before its connection.
Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports Microsoft.VisualBasic
Imports Deklarit.Data
Public Class eaDepreciationClassMethodDataReader
	Implements IDisposable
	Private daCurrentTransaction As IDbTransaction
	''' <summary>
	''' True when daCurrentTransaction came from the thread data slot, so Initialize reads the slot
	''' again on each open; the Transaction setter clears it.
	''' </summary>
	Private m_SlotTransaction As Boolean
	Private scmdbuf As String
	Private m_Disposed As Boolean
	Private m_Closed As Boolean
	Private dsDefault As DataStore
	Private connDefault As ReadWriteConnection
	Private cmeaDepreciationClassMethodSelect5 As ReadWriteCommand
	Private eaDepreciationClassMethodSelect5 As IDataReader

	Private Sub init_reader()
		' Opening a second time first releases the previous reader, connection and data store;
		' Dispose sets m_Disposed, and Initialize then resets it.
		If connDefault IsNot Nothing Then Dispose()
		Initialize()

		dsDefault = New DataStore(New Deklarit.Data.SqlServer2005Handler(), "System.Data.SqlClient", Configuration.ConnectionString, DeklaritTransaction.TransactionSlotName)

		m_Disposed = False
		m_Closed = True
	End Sub
	Public Property Transaction() As IDbTransaction
		Get
			Return daCurrentTransaction
		End Get
		Set(ByVal Value As IDbTransaction)
			daCurrentTransaction = value
			m_SlotTransaction = False
		End Set
	End Property

	Public Function Open() As IDataReader
		init_reader()
		m_Closed = False
		connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)
		cmeaDepreciationClassMethodSelect5 = connDefault.GetCommand("SELECT TM1.[DepreciationClassMethodID], TM1.[DepreciationClassMethodDescription] FROM [eaDepreciationClassMethod] TM1 WITH (NOLOCK) ORDER BY TM1.[DepreciationClassMethodID] ", False)
		' The configured reader behavior applies only when there is no transaction; inside a
		' transaction CommandBehavior.Default is used.
		eaDepreciationClassMethodSelect5 = cmeaDepreciationClassMethodSelect5.ExecuteReader(IIf(daCurrentTransaction Is Nothing, Configuration.ReaderCommandBehavior, CommandBehavior.Default))
    Return eaDepreciationClassMethodSelect5
	End Function

	Public Function OpenByDepreciationClassMethodID(ByVal depreciationClassMethodID As Long) As IDataReader
		init_reader()
		m_Closed = False
		connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)
		cmeaDepreciationClassMethodSelect5 = connDefault.GetCommand("SELECT TM1.[DepreciationClassMethodID], TM1.[DepreciationClassMethodDescription] FROM [eaDepreciationClassMethod] TM1 WITH (NOLOCK) WHERE TM1.[DepreciationClassMethodID] = @DepreciationClassMethodID ORDER BY TM1.[DepreciationClassMethodID] ", False)
		' The parameter is added only when the command has none, so a command that already has it
		' does not get a duplicate.
		If cmeaDepreciationClassMethodSelect5.IDbCommand.Parameters.Count = 0 Then cmeaDepreciationClassMethodSelect5.IDbCommand.Parameters.Add(dsDefault.GetDbParameter( "@DepreciationClassMethodID", DbType.Int64))
		cmeaDepreciationClassMethodSelect5.SetParameter(0,depreciationClassMethodID)
		eaDepreciationClassMethodSelect5 = cmeaDepreciationClassMethodSelect5.ExecuteReader(IIf(daCurrentTransaction Is Nothing, Configuration.ReaderCommandBehavior, CommandBehavior.Default))
    Return eaDepreciationClassMethodSelect5
	End Function

	Public Sub Dispose() Implements IDisposable.Dispose
		' Because of this flag, repeated Dispose or Close calls do nothing.
		If Not (m_Disposed) Then
			m_Disposed = True
			Try
				If Not (m_Closed) AndAlso (Not (eaDepreciationClassMethodSelect5) Is Nothing) Then
					m_Closed = True
					eaDepreciationClassMethodSelect5.Close()
				End If
			Finally
				' The nested Finally blocks make sure the connection is closed and the data store
				' is disposed even if closing the reader throws.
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

	Protected Sub Cleanup()
		                If dsDefault IsNot Nothing Then dsDefault.Dispose()
	End Sub

	Private Sub Initialize()
		m_Disposed = False
		m_Closed = False
		scmdbuf = ""

		' An assigned transaction takes priority; otherwise the slot value is used, and it may be
		' Nothing.
		If (Transaction Is Nothing) OrElse m_SlotTransaction Then
			daCurrentTransaction = CType(System.Threading.Thread.GetData(System.Threading.Thread.GetNamedDataSlot(DeklaritTransaction.TransactionSlotName)), IDbTransaction)
			m_SlotTransaction = True
		End If
		
	End Sub
End Class
