' Reads and deletes rows of the eaTransaction table through a Deklarit DataStore. Reads return an
' open IDataReader over all rows, or over the rows matching one Int64 key column, ordered by
' TransactionID. Deletes return the number of rows removed for one key value. Every public call
' first runs init_reader, which tears down whatever the previous call left open, picks up the
' transaction to use and builds a fresh DataStore. A returned reader stays valid only until the
' instance is closed, disposed or used for another call, because each of these closes the reader,
' then the connection, then the store.
Imports System
Imports Microsoft.Practices.EnterpriseLibrary.Security
Imports Microsoft.Practices.EnterpriseLibrary.PolicyInjection
Imports System.Configuration
Imports System.Threading

Imports System.Data
Imports System.Data.SqlClient
Imports System.Data.SqlTypes
Imports Deklarit.Data

''' <summary>
''' One instance holds at most one live reader and connection at a time, so callers that need two
''' readers at once must use two instances.
''' </summary>
Public Class eaTransactionDataReader
	Implements IDisposable

    ' This class is inheritable


    ' --------------------  Constructors  -----------------------

    Public Sub New()
        MyBase.New()
    End Sub

    ''' <summary>
    ''' Runs at the start of every public method. Dispose must come before Initialize. Initialize
    ''' resets m_Disposed and m_Closed to False, and Dispose needs the old m_Closed to know whether
    ''' the previous reader is still open. Dispose only runs when connDefault is set, so the very
    ''' first call on an instance skips it.
    ''' </summary>
    Private Sub init_reader()
        If Not connDefault Is Nothing Then Dispose()
        Initialize()
        ' Builds a new store on each call because Dispose has already disposed the previous one.
        ' The slot name lets the store share the thread's transaction slot that Initialize reads.
        dsDefault = New Deklarit.Data.DataStore(New Deklarit.Data.SqlServer2005Handler(), "System.Data.SqlClient", ZenlaRix.Configuration.ConnectionString, DeklaritTransaction.TransactionSlotName)
        ' m_Closed is left True here so that delete methods, which open no reader, never make
        ' Dispose close a stale reader from an earlier Open.
        m_Disposed = False
        m_Closed = True
    End Sub


    ' --------------------  Transaction support  -----------------------

    Public Property Transaction() As System.Data.IDbTransaction
        Get
            Return daCurrentTransaction
        End Get
        Set(ByVal Value As System.Data.IDbTransaction)
            ' Setting a transaction explicitly clears m_SlotTransaction, so Initialize keeps this
            ' value instead of replacing it with the thread slot's. Setting Nothing makes the next
            ' call fall back to the slot again.
            daCurrentTransaction = Value
            m_SlotTransaction = False
        End Set
    End Property


    ' --------------------  Select Command  -----------------------

    Public Function Open() As IDataReader

        init_reader()
        ' Marks the reader as open so Dispose closes it before closing the connection.
        m_Closed = False

        ' The connection is bound to daCurrentTransaction, which is Nothing when neither the
        ' setter nor the thread slot supplied one.
        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)
        ' WITH (NOLOCK) lets SQL Server return uncommitted rows without waiting on locks, so
        ' results can include changes that are later rolled back.
        cmeaTransactionSelect10 = connDefault.GetCommand("SELECT TM1.[TransactionID], TM1.[TransactionDate], TM1.[TransactionLocationToID], TM1.[TransactionLocationFromID], TM1.[TransactionComments], TM1.[TransactionPO], TM1.[TransactionInvoice], TM1.[TransactionAssignedTo], TM1.[TransactionCost], TM1.[TransactionAssignedType], TM1.[TransactionIsCurrent], TM1.[AssetID], TM1.[UserID], TM1.[ReasonID], TM1.[TransactionTypeID], TM1.[ContactID] FROM [eaTransaction] TM1 WITH (NOLOCK) ORDER BY TM1.[TransactionID] ", False)

        ' EXECUTE SELECT STATEMENT 
        eaTransactionSelect10 = cmeaTransactionSelect10.ExecuteReader(CType(IIf(daCurrentTransaction Is Nothing, ZenlaRix.Configuration.ReaderCommandBehavior, CommandBehavior.Default), CommandBehavior))
        ' Outside a transaction the reader runs with the configured ReaderCommandBehavior, while
        ' inside one it uses CommandBehavior.Default. The reader is also kept in
        ' eaTransactionSelect10 so Dispose can close it.
        Return eaTransactionSelect10

    End Function

    ''' <summary>
    ''' Returns zero or one row in practice when TransactionID is unique; the ORDER BY is kept only
    ''' for uniformity with the other readers.
    ''' </summary>
    Public Function OpenByTransactionID(ByVal transactionID As Int64) As IDataReader

        init_reader()
        m_Closed = False

        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)
        cmeaTransactionSelect10 = connDefault.GetCommand("SELECT TM1.[TransactionID], TM1.[TransactionDate], TM1.[TransactionLocationToID], TM1.[TransactionLocationFromID], TM1.[TransactionComments], TM1.[TransactionPO], TM1.[TransactionInvoice], TM1.[TransactionAssignedTo], TM1.[TransactionCost], TM1.[TransactionAssignedType], TM1.[TransactionIsCurrent], TM1.[AssetID], TM1.[UserID], TM1.[ReasonID], TM1.[TransactionTypeID], TM1.[ContactID] FROM [eaTransaction] TM1 WITH (NOLOCK) WHERE TM1.[TransactionID] = @TransactionID ORDER BY TM1.[TransactionID] ", False)
        ' Adds @TransactionID only when the command has no parameters yet, so a command that
        ' already carries it does not get a duplicate. SetParameter at index 0 relies on it being
        ' the only parameter.
        If cmeaTransactionSelect10.IDbCommand.Parameters.Count = 0 Then
            cmeaTransactionSelect10.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@TransactionID", DbType.Int64))
        End If
        cmeaTransactionSelect10.SetParameter(0, transactionID)

        ' EXECUTE SELECT STATEMENT 
        eaTransactionSelect10 = cmeaTransactionSelect10.ExecuteReader(CType(IIf(daCurrentTransaction Is Nothing, ZenlaRix.Configuration.ReaderCommandBehavior, CommandBehavior.Default), CommandBehavior))
        Return eaTransactionSelect10

    End Function

    ''' <summary>
    ''' Same flow as OpenByTransactionID, filtered on ContactID; an unknown ID yields a reader with
    ''' no rows rather than an error.
    ''' </summary>
    Public Function OpenByContactID(ByVal contactID As Int64) As IDataReader

        init_reader()
        m_Closed = False

        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)
        cmeaTransactionSelect10 = connDefault.GetCommand("SELECT TM1.[TransactionID], TM1.[TransactionDate], TM1.[TransactionLocationToID], TM1.[TransactionLocationFromID], TM1.[TransactionComments], TM1.[TransactionPO], TM1.[TransactionInvoice], TM1.[TransactionAssignedTo], TM1.[TransactionCost], TM1.[TransactionAssignedType], TM1.[TransactionIsCurrent], TM1.[AssetID], TM1.[UserID], TM1.[ReasonID], TM1.[TransactionTypeID], TM1.[ContactID] FROM [eaTransaction] TM1 WITH (NOLOCK) WHERE TM1.[ContactID] = @ContactID ORDER BY TM1.[TransactionID] ", False)
        ' Same guard as in the other readers: one parameter, set by position 0.
        If cmeaTransactionSelect10.IDbCommand.Parameters.Count = 0 Then
            cmeaTransactionSelect10.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@ContactID", DbType.Int64))
        End If
        cmeaTransactionSelect10.SetParameter(0, contactID)

        ' EXECUTE SELECT STATEMENT 
        eaTransactionSelect10 = cmeaTransactionSelect10.ExecuteReader(CType(IIf(daCurrentTransaction Is Nothing, ZenlaRix.Configuration.ReaderCommandBehavior, CommandBehavior.Default), CommandBehavior))
        Return eaTransactionSelect10

    End Function

    ''' <summary>
    ''' Filters on AssetID and shares cmeaTransactionSelect10 and eaTransactionSelect10 with the
    ''' other readers, so calling it disposes any reader those left open.
    ''' </summary>
    Public Function OpenByAssetID(ByVal assetID As Int64) As IDataReader

        init_reader()
        m_Closed = False

        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)
        cmeaTransactionSelect10 = connDefault.GetCommand("SELECT TM1.[TransactionID], TM1.[TransactionDate], TM1.[TransactionLocationToID], TM1.[TransactionLocationFromID], TM1.[TransactionComments], TM1.[TransactionPO], TM1.[TransactionInvoice], TM1.[TransactionAssignedTo], TM1.[TransactionCost], TM1.[TransactionAssignedType], TM1.[TransactionIsCurrent], TM1.[AssetID], TM1.[UserID], TM1.[ReasonID], TM1.[TransactionTypeID], TM1.[ContactID] FROM [eaTransaction] TM1 WITH (NOLOCK) WHERE TM1.[AssetID] = @AssetID ORDER BY TM1.[TransactionID] ", False)
        If cmeaTransactionSelect10.IDbCommand.Parameters.Count = 0 Then
            cmeaTransactionSelect10.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@AssetID", DbType.Int64))
        End If
        cmeaTransactionSelect10.SetParameter(0, assetID)

        ' EXECUTE SELECT STATEMENT 
        eaTransactionSelect10 = cmeaTransactionSelect10.ExecuteReader(CType(IIf(daCurrentTransaction Is Nothing, ZenlaRix.Configuration.ReaderCommandBehavior, CommandBehavior.Default), CommandBehavior))
        Return eaTransactionSelect10

    End Function

    ''' <summary>
    ''' Filters on TransactionTypeID; rows come back in TransactionID order, for example IDs 3, 8,
    ''' 15 for type 2.
    ''' </summary>
    Public Function OpenByTransactionTypeID(ByVal transactionTypeID As Int64) As IDataReader

        init_reader()
        m_Closed = False

        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)
        cmeaTransactionSelect10 = connDefault.GetCommand("SELECT TM1.[TransactionID], TM1.[TransactionDate], TM1.[TransactionLocationToID], TM1.[TransactionLocationFromID], TM1.[TransactionComments], TM1.[TransactionPO], TM1.[TransactionInvoice], TM1.[TransactionAssignedTo], TM1.[TransactionCost], TM1.[TransactionAssignedType], TM1.[TransactionIsCurrent], TM1.[AssetID], TM1.[UserID], TM1.[ReasonID], TM1.[TransactionTypeID], TM1.[ContactID] FROM [eaTransaction] TM1 WITH (NOLOCK) WHERE TM1.[TransactionTypeID] = @TransactionTypeID ORDER BY TM1.[TransactionID] ", False)
        If cmeaTransactionSelect10.IDbCommand.Parameters.Count = 0 Then
            cmeaTransactionSelect10.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@TransactionTypeID", DbType.Int64))
        End If
        cmeaTransactionSelect10.SetParameter(0, transactionTypeID)

        ' EXECUTE SELECT STATEMENT 
        eaTransactionSelect10 = cmeaTransactionSelect10.ExecuteReader(CType(IIf(daCurrentTransaction Is Nothing, ZenlaRix.Configuration.ReaderCommandBehavior, CommandBehavior.Default), CommandBehavior))
        Return eaTransactionSelect10

    End Function

    ''' <summary>
    ''' Filters on ReasonID using the same connection, transaction and behaviour rules as Open.
    ''' </summary>
    Public Function OpenByReasonID(ByVal reasonID As Int64) As IDataReader

        init_reader()
        m_Closed = False

        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)
        cmeaTransactionSelect10 = connDefault.GetCommand("SELECT TM1.[TransactionID], TM1.[TransactionDate], TM1.[TransactionLocationToID], TM1.[TransactionLocationFromID], TM1.[TransactionComments], TM1.[TransactionPO], TM1.[TransactionInvoice], TM1.[TransactionAssignedTo], TM1.[TransactionCost], TM1.[TransactionAssignedType], TM1.[TransactionIsCurrent], TM1.[AssetID], TM1.[UserID], TM1.[ReasonID], TM1.[TransactionTypeID], TM1.[ContactID] FROM [eaTransaction] TM1 WITH (NOLOCK) WHERE TM1.[ReasonID] = @ReasonID ORDER BY TM1.[TransactionID] ", False)
        If cmeaTransactionSelect10.IDbCommand.Parameters.Count = 0 Then
            cmeaTransactionSelect10.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@ReasonID", DbType.Int64))
        End If
        cmeaTransactionSelect10.SetParameter(0, reasonID)

        ' EXECUTE SELECT STATEMENT 
        eaTransactionSelect10 = cmeaTransactionSelect10.ExecuteReader(CType(IIf(daCurrentTransaction Is Nothing, ZenlaRix.Configuration.ReaderCommandBehavior, CommandBehavior.Default), CommandBehavior))
        Return eaTransactionSelect10

    End Function

    ''' <summary>
    ''' Filters on UserID; the caller owns the reader only until this instance is next used or
    ''' closed.
    ''' </summary>
    Public Function OpenByUserID(ByVal userID As Int64) As IDataReader

        init_reader()
        m_Closed = False

        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)
        cmeaTransactionSelect10 = connDefault.GetCommand("SELECT TM1.[TransactionID], TM1.[TransactionDate], TM1.[TransactionLocationToID], TM1.[TransactionLocationFromID], TM1.[TransactionComments], TM1.[TransactionPO], TM1.[TransactionInvoice], TM1.[TransactionAssignedTo], TM1.[TransactionCost], TM1.[TransactionAssignedType], TM1.[TransactionIsCurrent], TM1.[AssetID], TM1.[UserID], TM1.[ReasonID], TM1.[TransactionTypeID], TM1.[ContactID] FROM [eaTransaction] TM1 WITH (NOLOCK) WHERE TM1.[UserID] = @UserID ORDER BY TM1.[TransactionID] ", False)
        If cmeaTransactionSelect10.IDbCommand.Parameters.Count = 0 Then
            cmeaTransactionSelect10.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@UserID", DbType.Int64))
        End If
        cmeaTransactionSelect10.SetParameter(0, userID)

        ' EXECUTE SELECT STATEMENT 
        eaTransactionSelect10 = cmeaTransactionSelect10.ExecuteReader(CType(IIf(daCurrentTransaction Is Nothing, ZenlaRix.Configuration.ReaderCommandBehavior, CommandBehavior.Default), CommandBehavior))
        Return eaTransactionSelect10

    End Function

    ''' <summary>
    ''' Deletes every row with the given UserID inside daCurrentTransaction when there is one. It
    ''' returns the count ExecuteStmt reports, 0 when nothing matches. The connection stays
    ''' referenced until the next call or Dispose closes it.
    ''' </summary>
    Public Function DeleteByUserID(ByVal userID As Int64) As Integer

        init_reader()
        Dim nodeletes As Integer = 0

        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)
        ' Each delete method keeps its own command field, numbered 2 to 6, separate from the
        ' shared select command.
        cmeaTransactionDelete2 = connDefault.GetCommand("DELETE FROM [eaTransaction]  WHERE [UserID] = @UserID", False)
        If cmeaTransactionDelete2.IDbCommand.Parameters.Count = 0 Then
            cmeaTransactionDelete2.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@UserID", DbType.Int64))
        End If
        cmeaTransactionDelete2.SetParameter(0, userID)

        ' EXECUTE DELETE STATEMENT 
        nodeletes = cmeaTransactionDelete2.ExecuteStmt()
        Return nodeletes

    End Function

    ''' <summary>
    ''' Same flow as DeleteByUserID, removing rows by ReasonID; with no transaction the delete is
    ''' not grouped with any other statement.
    ''' </summary>
    Public Function DeleteByReasonID(ByVal reasonID As Int64) As Integer

        init_reader()
        Dim nodeletes As Integer = 0

        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)
        cmeaTransactionDelete3 = connDefault.GetCommand("DELETE FROM [eaTransaction]  WHERE [ReasonID] = @ReasonID", False)
        If cmeaTransactionDelete3.IDbCommand.Parameters.Count = 0 Then
            cmeaTransactionDelete3.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@ReasonID", DbType.Int64))
        End If
        cmeaTransactionDelete3.SetParameter(0, reasonID)

        ' EXECUTE DELETE STATEMENT 
        nodeletes = cmeaTransactionDelete3.ExecuteStmt()
        Return nodeletes

    End Function

    ''' <summary>
    ''' Removes every row of the given transaction type and returns how many went, for example 4
    ''' when four rows carried that type.
    ''' </summary>
    Public Function DeleteByTransactionTypeID(ByVal transactionTypeID As Int64) As Integer

        init_reader()
        Dim nodeletes As Integer = 0

        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)
        cmeaTransactionDelete4 = connDefault.GetCommand("DELETE FROM [eaTransaction]  WHERE [TransactionTypeID] = @TransactionTypeID", False)
        If cmeaTransactionDelete4.IDbCommand.Parameters.Count = 0 Then
            cmeaTransactionDelete4.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@TransactionTypeID", DbType.Int64))
        End If
        cmeaTransactionDelete4.SetParameter(0, transactionTypeID)

        ' EXECUTE DELETE STATEMENT 
        nodeletes = cmeaTransactionDelete4.ExecuteStmt()
        Return nodeletes

    End Function

    ''' <summary>
    ''' Removes all transactions for one asset; any reader opened earlier on this instance has
    ''' already been closed by init_reader.
    ''' </summary>
    Public Function DeleteByAssetID(ByVal assetID As Int64) As Integer

        init_reader()
        Dim nodeletes As Integer = 0

        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)
        cmeaTransactionDelete5 = connDefault.GetCommand("DELETE FROM [eaTransaction]  WHERE [AssetID] = @AssetID", False)
        If cmeaTransactionDelete5.IDbCommand.Parameters.Count = 0 Then
            cmeaTransactionDelete5.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@AssetID", DbType.Int64))
        End If
        cmeaTransactionDelete5.SetParameter(0, assetID)

        ' EXECUTE DELETE STATEMENT 
        nodeletes = cmeaTransactionDelete5.ExecuteStmt()
        Return nodeletes

    End Function

    ''' <summary>
    ''' Removes rows by ContactID and returns the affected count.
    ''' </summary>
    Public Function DeleteByContactID(ByVal contactID As Int64) As Integer

        init_reader()
        Dim nodeletes As Integer = 0

        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)
        cmeaTransactionDelete6 = connDefault.GetCommand("DELETE FROM [eaTransaction]  WHERE [ContactID] = @ContactID", False)
        If cmeaTransactionDelete6.IDbCommand.Parameters.Count = 0 Then
            cmeaTransactionDelete6.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@ContactID", DbType.Int64))
        End If
        cmeaTransactionDelete6.SetParameter(0, contactID)

        ' EXECUTE DELETE STATEMENT 
        nodeletes = cmeaTransactionDelete6.ExecuteStmt()
        Return nodeletes

    End Function


#Region " IDisposable Support "

    ''' <summary>
    ''' m_Disposed is set first so a second call does nothing, including calls from init_reader
    ''' after the caller has already disposed. The nested Try/Finally blocks make sure the
    ''' connection is closed even if closing the reader throws, and that the store is disposed even
    ''' if closing the connection throws.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        If Not m_Disposed Then
            m_Disposed = True
            Try
                ' m_Closed is set before Close, so a failing Close is not retried on a later
                ' Dispose.
                If Not m_Closed AndAlso Not eaTransactionSelect10 Is Nothing Then
                    m_Closed = True
                    eaTransactionSelect10.Close()
                End If
            Finally
                Try
                    ' connDefault is never reset to Nothing, so after the first call every later
                    ' init_reader goes through Dispose.
                    If Not connDefault Is Nothing Then connDefault.Close()
                Finally
                    Cleanup()
                End Try
            End Try
        End If

    End Sub

    ''' <summary>
    ''' Same as Dispose; the instance can still be reused, because the next public call rebuilds the
    ''' store.
    ''' </summary>
    Public Sub Close()
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' Disposes only the store; the reader and connection are handled in Dispose before this runs.
    ''' </summary>
    Protected Sub Cleanup()
        If Not dsDefault Is Nothing Then dsDefault.Dispose()

    End Sub

#End Region

#Region " private members "
    Private Sub Initialize()

        m_Disposed = False
        m_Closed = False
        scmdbuf = ""

        ' The thread slot is read when no transaction is set or when the current one came from the
        ' slot. That way each call picks up whatever transaction the thread holds at that moment,
        ' while an explicitly set transaction is kept. An empty slot yields Nothing, meaning no
        ' transaction.
        If Transaction Is Nothing OrElse m_SlotTransaction Then
            daCurrentTransaction = CType(Thread.GetData(Thread.GetNamedDataSlot(DeklaritTransaction.TransactionSlotName)), IDbTransaction)
            m_SlotTransaction = True
        End If

    End Sub


    ''' <summary>
    ''' Transaction used by every command, either set by the caller or taken from the thread slot.
    ''' </summary>
    Private daCurrentTransaction As IDbTransaction
    ''' <summary>
    ''' True when daCurrentTransaction came from the thread slot and may be replaced on the next
    ''' call.
    ''' </summary>
    Private m_SlotTransaction As Boolean
    Private scmdbuf As String
    Private m_Disposed As Boolean
    ''' <summary>
    ''' True when there is no open reader for Dispose to close.
    ''' </summary>
    Private m_Closed As Boolean
    Private dsDefault As DataStore
    Private connDefault As ReadWriteConnection
    Private cmeaTransactionSelect10 As ReadWriteCommand
    ''' <summary>
    ''' Last reader returned by any Open method, closed by Dispose while m_Closed is False.
    ''' </summary>
    Private eaTransactionSelect10 As IDataReader
    Private cmeaTransactionDelete2 As ReadWriteCommand
    Private cmeaTransactionDelete3 As ReadWriteCommand
    Private cmeaTransactionDelete4 As ReadWriteCommand
    Private cmeaTransactionDelete5 As ReadWriteCommand
    Private cmeaTransactionDelete6 As ReadWriteCommand
#End Region

End Class
