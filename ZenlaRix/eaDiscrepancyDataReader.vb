' Reads rows of the eaDiscrepancy table, each paired with the SiteID of its location, and deletes
' eaDiscrepancy rows by status or by location, working through the Deklarit DataStore layer on SQL
' Server. Every Open and Delete call first runs init_reader, which tears down whatever the
' previous call left and builds a fresh DataStore, so an instance serves one query or delete at a
' time. The transaction used comes either from the Transaction property or from a thread-local
' data slot. Dispose, also reached through Close, releases the open reader, then the connection,
' then the DataStore.
Option Strict On
Option Explicit On

Imports Microsoft.VisualBasic
Imports Deklarit.Data
Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports Deklarit
Imports System.Threading


    ''' --- Begin UserCodeAfterNamespaceBeforeClass Section "eaDiscrepancyDataReader" ---

    ''' --- End UserCodeAfterNamespaceBeforeClass Section "eaDiscrepancyDataReader" ---
Public Class eaDiscrepancyDataReader
    Implements IDisposable

    ' Current Transaction
    Dim daCurrentTransaction As IDbTransaction
    ''' <summary>
    ''' True when daCurrentTransaction was taken from the thread slot rather than assigned through
    ''' Transaction; Initialize uses it to decide whether to read the slot again on the next call.
    ''' </summary>
    Dim m_SlotTransaction As Boolean
    Dim scmdbuf As String
    Dim m_Disposed As Boolean ' To avoid calling dispose() twice
    ''' <summary>
    ''' False only while a reader from one of the Open methods may be live; Dispose checks it before
    ''' closing eaDiscrepancySelect7.
    ''' </summary>
    Dim m_Closed As Boolean
    Private dsDefault As DataStore
    Private connDefault As ReadWriteConnection
    Private cmeaDiscrepancySelect7 As ReadWriteCommand
    ''' <summary>
    ''' The reader returned by the Open methods is this same object, so when Dispose closes it, the
    ''' caller's reading also ends.
    ''' </summary>
    Private eaDiscrepancySelect7 As IDataReader
    Private cmeaDiscrepancyDelete2 As ReadWriteCommand
    Private cmeaDiscrepancyDelete3 As ReadWriteCommand

    ' Construct without initialization
    Public Sub New()
        MyBase.New()
    End Sub

    ''' --- Begin UserCodeBeforeInitializeReader Section "eaDiscrepancyDataReader" ---

    ''' --- End UserCodeBeforeInitializeReader Section "eaDiscrepancyDataReader" ---

    Private Sub init_reader()
        ' Any DataStore, connection and reader from an earlier call are released before new ones
        ' are made, so calling an Open method again invalidates the reader returned before.
        If Not (dsDefault Is Nothing) Then Dispose()
        Initialize()
        dsDefault = New DataStore(New SqlServer2005Handler(), "System.Data.SqlClient", Configuration.ConnectionString, DeklaritTransaction.TransactionSlotName)
        m_Disposed = False
        ' Starts as closed; only the Open methods set it to False, so after a Delete call Dispose
        ' skips the reader close.
        m_Closed = True
    End Sub

    ''' --- Begin UserCodeAfterInitializeReader Section "eaDiscrepancyDataReader" ---

    ''' --- End UserCodeAfterInitializeReader Section "eaDiscrepancyDataReader" ---

    ' Set Current Transaction
    Public Property Transaction() As IDbTransaction
        Get
            Return daCurrentTransaction
        End Get
        Set(ByVal Value As IDbTransaction)
            daCurrentTransaction = Value
            ' An assigned transaction is marked as not coming from the slot, so Initialize keeps
            ' it instead of overwriting it from the thread slot.
            m_SlotTransaction = False
        End Set
    End Property

    ''' --- Begin UserCodeAfterTransactionProperty Section "eaDiscrepancyDataReader" ---

    ''' --- End UserCodeAfterTransactionProperty Section "eaDiscrepancyDataReader" ---

    Public Function Open() As IDataReader
        Dim nsyeaDiscrepancySelect7 As Object
        init_reader()
        m_Closed = False
        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)
        ' The LEFT JOIN keeps discrepancies whose LocationID has no eaLocation row, and for those
        ' rows SiteID comes back as DBNull. The NOLOCK hints let the read go ahead without waiting
        ' on other sessions' locks, so it can see uncommitted rows.
        cmeaDiscrepancySelect7 = connDefault.GetCommand("SELECT TM1.[DiscrepancyID], TM1.[DiscrepancyAssetNo], TM1.[LocationID], T2.[SiteID], TM1.[DiscrepancyStatusID] FROM ([eaDiscrepancy] TM1 WITH (NOLOCK) LEFT JOIN [eaLocation] T2 WITH (NOLOCK) ON T2.[LocationID] = TM1.[LocationID]) ORDER BY TM1.[DiscrepancyID] ", False)
        ' set default command behavior
        nsyeaDiscrepancySelect7 = IIf(daCurrentTransaction Is Nothing, Configuration.ReaderCommandBehavior, CommandBehavior.Default)
        ' With no transaction the configured ReaderCommandBehavior is used, and inside one
        ' CommandBehavior.Default is used. IIf returns Object, which is why the value is cast back
        ' to CommandBehavior.
        eaDiscrepancySelect7 = cmeaDiscrepancySelect7.ExecuteReader(CType(nsyeaDiscrepancySelect7, System.Data.CommandBehavior))
        Return eaDiscrepancySelect7
    End Function

    Public Function OpenByDiscrepancyID(ByVal discrepancyID As Long) As IDataReader
        Dim nsyeaDiscrepancySelect7 As Object
        init_reader()
        m_Closed = False
        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)
        cmeaDiscrepancySelect7 = connDefault.GetCommand("SELECT TM1.[DiscrepancyID], TM1.[DiscrepancyAssetNo], TM1.[LocationID], T2.[SiteID], TM1.[DiscrepancyStatusID] FROM ([eaDiscrepancy] TM1 WITH (NOLOCK) LEFT JOIN [eaLocation] T2 WITH (NOLOCK) ON T2.[LocationID] = TM1.[LocationID]) WHERE TM1.[DiscrepancyID] = @DiscrepancyID ORDER BY TM1.[DiscrepancyID] ", False)
        ' The parameter is added only when the command has none, so it sits at index 0 for
        ' SetParameter and is never added twice.
        If cmeaDiscrepancySelect7.IDbCommand.Parameters.Count = 0 Then cmeaDiscrepancySelect7.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@DiscrepancyID", DbType.Int64))
        ' For example, discrepancyID 42 returns only rows whose DiscrepancyID equals 42, and an ID
        ' with no match gives a reader with no rows rather than an error.
        cmeaDiscrepancySelect7.SetParameter(0, discrepancyID)
        ' set default command behavior
        nsyeaDiscrepancySelect7 = IIf(daCurrentTransaction Is Nothing, Configuration.ReaderCommandBehavior, CommandBehavior.Default)
        eaDiscrepancySelect7 = cmeaDiscrepancySelect7.ExecuteReader(CType(nsyeaDiscrepancySelect7, System.Data.CommandBehavior))
        Return eaDiscrepancySelect7
    End Function

    Public Function OpenByLocationID(ByVal locationID As Long) As IDataReader
        Dim nsyeaDiscrepancySelect7 As Object
        init_reader()
        m_Closed = False
        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)
        ' Same columns and ordering as Open, filtered on the discrepancy's own LocationID, so
        ' locationID 12 gives every discrepancy at location 12 in DiscrepancyID order.
        cmeaDiscrepancySelect7 = connDefault.GetCommand("SELECT TM1.[DiscrepancyID], TM1.[DiscrepancyAssetNo], TM1.[LocationID], T2.[SiteID], TM1.[DiscrepancyStatusID] FROM ([eaDiscrepancy] TM1 WITH (NOLOCK) LEFT JOIN [eaLocation] T2 WITH (NOLOCK) ON T2.[LocationID] = TM1.[LocationID]) WHERE TM1.[LocationID] = @LocationID ORDER BY TM1.[DiscrepancyID] ", False)
        If cmeaDiscrepancySelect7.IDbCommand.Parameters.Count = 0 Then cmeaDiscrepancySelect7.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@LocationID", DbType.Int64))
        cmeaDiscrepancySelect7.SetParameter(0, locationID)
        ' set default command behavior
        nsyeaDiscrepancySelect7 = IIf(daCurrentTransaction Is Nothing, Configuration.ReaderCommandBehavior, CommandBehavior.Default)
        eaDiscrepancySelect7 = cmeaDiscrepancySelect7.ExecuteReader(CType(nsyeaDiscrepancySelect7, System.Data.CommandBehavior))
        Return eaDiscrepancySelect7
    End Function

    Public Function OpenByDiscrepancyStatusID(ByVal discrepancyStatusID As Long) As IDataReader
        Dim nsyeaDiscrepancySelect7 As Object
        init_reader()
        m_Closed = False
        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)
        ' Filters on the status column of eaDiscrepancy itself; the joined location plays no part
        ' in the match.
        cmeaDiscrepancySelect7 = connDefault.GetCommand("SELECT TM1.[DiscrepancyID], TM1.[DiscrepancyAssetNo], TM1.[LocationID], T2.[SiteID], TM1.[DiscrepancyStatusID] FROM ([eaDiscrepancy] TM1 WITH (NOLOCK) LEFT JOIN [eaLocation] T2 WITH (NOLOCK) ON T2.[LocationID] = TM1.[LocationID]) WHERE TM1.[DiscrepancyStatusID] = @DiscrepancyStatusID ORDER BY TM1.[DiscrepancyID] ", False)
        If cmeaDiscrepancySelect7.IDbCommand.Parameters.Count = 0 Then cmeaDiscrepancySelect7.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@DiscrepancyStatusID", DbType.Int64))
        cmeaDiscrepancySelect7.SetParameter(0, discrepancyStatusID)
        ' set default command behavior
        nsyeaDiscrepancySelect7 = IIf(daCurrentTransaction Is Nothing, Configuration.ReaderCommandBehavior, CommandBehavior.Default)
        eaDiscrepancySelect7 = cmeaDiscrepancySelect7.ExecuteReader(CType(nsyeaDiscrepancySelect7, System.Data.CommandBehavior))
        Return eaDiscrepancySelect7
    End Function

    ''' <summary>
    ''' Unlike the Open methods, this leaves m_Closed True because no reader is produced; the
    ''' connection stays open until Dispose or the next call.
    ''' </summary>
    Public Function DeleteByDiscrepancyStatusID(ByVal discrepancyStatusID As Long) As Integer
        Dim i As Integer
        i = 0
        init_reader()
        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)
        cmeaDiscrepancyDelete2 = connDefault.GetCommand("DELETE FROM [eaDiscrepancy]  WHERE [DiscrepancyStatusID] = @DiscrepancyStatusID", False)
        If cmeaDiscrepancyDelete2.IDbCommand.Parameters.Count = 0 Then cmeaDiscrepancyDelete2.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@DiscrepancyStatusID", DbType.Int64))
        cmeaDiscrepancyDelete2.SetParameter(0, discrepancyStatusID)
        ' The Integer from ExecuteStmt is returned unchanged, and nothing here checks it, so a
        ' status with no matching rows does not raise an error.
        i = cmeaDiscrepancyDelete2.ExecuteStmt()
        Return i
    End Function


    Public Function DeleteByLocationID(ByVal locationID As Long) As Integer
        Dim i As Integer
        i = 0
        init_reader()
        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)
        ' Removes every discrepancy with this LocationID in one statement, whatever its status.
        cmeaDiscrepancyDelete3 = connDefault.GetCommand("DELETE FROM [eaDiscrepancy]  WHERE [LocationID] = @LocationID", False)
        If cmeaDiscrepancyDelete3.IDbCommand.Parameters.Count = 0 Then cmeaDiscrepancyDelete3.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@LocationID", DbType.Int64))
        cmeaDiscrepancyDelete3.SetParameter(0, locationID)
        i = cmeaDiscrepancyDelete3.ExecuteStmt()
        Return i
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        ' m_Disposed makes any repeated Dispose or Close call do nothing after the first.
        If m_Disposed = False Then
            m_Disposed = True
            ' The nested Try/Finally blocks make the connection close and Cleanup run even if
            ' closing the reader throws, and make Cleanup run even if closing the connection
            ' throws.
            Try
                If Not (m_Closed) AndAlso Not (eaDiscrepancySelect7 Is Nothing) Then
                    m_Closed = True
                    eaDiscrepancySelect7.Close()
                End If
            Finally
                Try
                    If Not (connDefault Is Nothing) Then connDefault.Close()
                Finally
                    Cleanup()
                End Try
            End Try
        End If
    End Sub

    ''' --- Begin UserCodeBeforeCloseFunction Section "eaDiscrepancyDataReader" ---

    ''' --- End UserCodeBeforeCloseFunction Section "eaDiscrepancyDataReader" ---

    Public Sub Close()
        ' Close only forwards to Dispose. The instance can still be reused afterwards, because the
        ' next Open or Delete call rebuilds everything through init_reader.
        Dispose()
    End Sub

    ''' --- Begin UserCodeAfterCloseFunction Section "eaDiscrepancyDataReader" ---

    ''' --- End UserCodeAfterCloseFunction Section "eaDiscrepancyDataReader" ---

    Protected Sub Cleanup()

        ' dsDefault is disposed but not set to Nothing, so the next init_reader still sees it and
        ' calls Dispose. The m_Disposed flag turns that call into a no-op when Close has already
        ' run.
        If Not (dsDefault Is Nothing) Then dsDefault.Dispose()

    End Sub

    ''' --- Begin UserCodeAfterDispose Section "eaDiscrepancyDataReader" ---

    ''' --- End UserCodeAfterDispose Section "eaDiscrepancyDataReader" ---

    Private Sub Initialize()
        m_Disposed = False
        m_Closed = False
        scmdbuf = ""
        ' Worked case: if Transaction is never assigned, the first call reads the slot and sets
        ' m_SlotTransaction. Later calls read the slot again even though Transaction is no longer
        ' Nothing, so a transaction started on the thread afterwards is picked up. After
        ' Transaction = tx, the flag is False and tx is kept.
        If Transaction Is Nothing OrElse m_SlotTransaction Then
            ' get current transaction
            daCurrentTransaction = CType(Thread.GetData(Thread.GetNamedDataSlot(DeklaritTransaction.TransactionSlotName)), IDbTransaction)
            m_SlotTransaction = True
        End If

    End Sub

    ''' --- Begin UserCodeAfterInitialize Section "eaDiscrepancyDataReader" ---

    ''' --- End UserCodeAfterInitialize Section "eaDiscrepancyDataReader" ---

End Class

    ''' --- Begin UserCodeAfterClass Section "eaDiscrepancyDataReader" ---

    ''' --- End UserCodeAfterClass Section "eaDiscrepancyDataReader" ---
