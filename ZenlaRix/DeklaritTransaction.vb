Imports System.Threading

''' <summary>
''' A transaction on the data layer's database that every adapter, reader and facade used on the
''' thread that opened it joins: it is kept in the thread's data slot named TransactionSlotName,
''' which they read when no transaction was given to them. Commit or Rollback ends it and empties
''' the slot; Dispose rolls back one still open.
''' </summary>
Public Class DeklaritTransaction
    Implements Deklarit.Data.IDeklaritTransaction

    Public Const TransactionSlotName As String = "ZenlaRix.DeklaritTransaction"

    Private m_Connection As IDbConnection
    Private m_Transaction As IDbTransaction

    Public Sub New()
        Me.New(IsolationLevel.ReadCommitted)
    End Sub

    Public Sub New(ByVal level As IsolationLevel)
        m_Connection = Deklarit.Data.DataStore.OpenConnection(Configuration.ConnectionString)
        m_Transaction = m_Connection.BeginTransaction(level)
        Thread.SetData(Thread.GetNamedDataSlot(TransactionSlotName), m_Transaction)
    End Sub

    ''' <summary>The open transaction; Nothing once it has ended.</summary>
    Public ReadOnly Property Transaction() As IDbTransaction
        Get
            Return m_Transaction
        End Get
    End Property

    Public Sub Commit() Implements Deklarit.Data.IDeklaritTransaction.Commit
        If m_Transaction Is Nothing Then Return
        m_Transaction.Commit()
        Finish()
    End Sub

    Public Sub Rollback() Implements Deklarit.Data.IDeklaritTransaction.Rollback
        If m_Transaction Is Nothing Then Return
        m_Transaction.Rollback()
        Finish()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Rollback()
    End Sub

    Private Sub Finish()
        Dim slot As LocalDataStoreSlot = Thread.GetNamedDataSlot(TransactionSlotName)
        If Thread.GetData(slot) Is m_Transaction Then Thread.SetData(slot, Nothing)
        m_Transaction.Dispose()
        m_Transaction = Nothing
        m_Connection.Close()
        m_Connection = Nothing
    End Sub

End Class
