' Reads rows of the eaAssetAttachment table through a DeKlarit DataStore on SQL Server, returning
' either all rows or the rows that match one key column, and deletes rows by asset or by
' attachment type. Every public operation first calls init_reader, which disposes whatever the
' previous call left open, resolves the transaction and builds a fresh DataStore, so an instance
' serves one operation at a time. The Open methods return a live IDataReader that stays tied to
' this instance's connection. The caller must finish reading before calling Close or Dispose or
' starting another operation, because each of these closes that reader. The delete methods leave
' their connection open until that same teardown.
#Region "Imports statements"

Imports System
Imports Deklarit.Data
Imports Deklarit.eaDataObjects

#End Region

''' <summary>
''' Holds at most one connection, one open reader and one DataStore at a time; the fields below are
''' replaced on every operation.
''' </summary>
Public Class eaAssetAttachmentDataReader
    Implements IDisposable

#Region "Private member variables"


    Public Sub New()
        ' Empty sub
    End Sub

    ''' <summary>
    ''' Shared setup for every public method. Dispose runs only when an earlier call has opened a
    ''' connection, so the first call on a new instance skips it.
    ''' </summary>
    Private Sub init_reader()
        ' Release the reader, connection and data store left by an earlier call on this instance.
        If Not connDefault Is Nothing Then Dispose()
        ' Initialize clears the disposed flag set by the Dispose above, so the new connection and
        ' reader can be released later. It also settles daCurrentTransaction before any connection
        ' is requested.
        Initialize()
        dsDefault = New Deklarit.Data.DataStore(New Deklarit.Data.SqlServer2005Handler(), "System.Data.SqlClient", _
                Configuration.ConnectionString, DeklaritTransaction.TransactionSlotName)
                
        m_Disposed = False
        ' True here means no reader is open yet. The Open methods set it to False, while the
        ' delete methods leave it True, so Dispose does not try to close a reader after a delete.
        m_Closed = True
    End Sub

    Private daCurrentTransaction As IDbTransaction
    ''' <summary>
    ''' True when daCurrentTransaction came from the thread slot rather than from the property;
    ''' Initialize then fetches it again on each call.
    ''' </summary>
    Private m_SlotTransaction As Boolean
    Public Property Transaction() As IDbTransaction
        Get
            Return daCurrentTransaction
        End Get
        Set(ByVal Value As IDbTransaction)
            daCurrentTransaction = Value
            ' Clearing the flag makes this explicit value win over the thread slot. Assigning
            ' Nothing still lets Initialize fall back to the slot.
            m_SlotTransaction = False
        End Set
    End Property

    Private scmdbuf As String
    ''' <summary>
    ''' Returns every row, ordered by AssetAttachmentID. NOLOCK lets the read proceed without
    ''' waiting for row locks, so uncommitted changes may be seen. Outside a transaction the reader
    ''' uses Configuration.ReaderCommandBehavior; inside one it uses CommandBehavior.Default.
    ''' </summary>
    Public Function Open() As IDataReader
        init_reader()
            
        ' Update state variables
        m_Closed = False

        ' Create DeKlarit connections
        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)

        ' Create DeKlarit commands
        cmeaAssetAttachmentSelect7 = connDefault.GetCommand( _
            "SELECT TM1.[AssetAttachmentID], TM1.[AssetAttachmentFileName], TM1.[AssetID], TM1.[AttachmentTypeID]" & _
            " FROM [eaAssetAttachment] TM1 WITH (NOLOCK)" & _
            " ORDER BY TM1.[AssetAttachmentID]" & _
            " ", False)

        ' Execute DeKlarit cmeaAssetAttachmentSelect7
        eaAssetAttachmentSelect7 = cmeaAssetAttachmentSelect7.ExecuteReader(IIf(daCurrentTransaction Is Nothing, Configuration.ReaderCommandBehavior, CommandBehavior.Default))
        ' The same reader is kept in eaAssetAttachmentSelect7 so that Dispose can close it before
        ' the connection.
        Return eaAssetAttachmentSelect7
    End Function

    ''' <summary>
    ''' Returns the rows whose AssetAttachmentID equals the argument, or an empty reader when none
    ''' match.
    ''' </summary>
    Public Function OpenByAssetAttachmentID(ByVal assetAttachmentID As Int64) As IDataReader
        init_reader()
            
        ' Update state variables
        m_Closed = False

        ' Create DeKlarit connections
        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)

        ' Create DeKlarit commands
        cmeaAssetAttachmentSelect7 = connDefault.GetCommand( _
            "SELECT TM1.[AssetAttachmentID], TM1.[AssetAttachmentFileName], TM1.[AssetID], TM1.[AttachmentTypeID]" & _
            " FROM [eaAssetAttachment] TM1 WITH (NOLOCK)" & _
            " WHERE TM1.[AssetAttachmentID] = @AssetAttachmentID" & _
            " ORDER BY TM1.[AssetAttachmentID]" & _
            " ", False)

        ' Set parameter values for cmeaAssetAttachmentSelect7
        If cmeaAssetAttachmentSelect7.IDbCommand.Parameters.Count = 0 Then
            ' The parameter is added only when the command has none, so a command that already
            ' carries it does not get a second copy. SetParameter then fills it by position 0.
            cmeaAssetAttachmentSelect7.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@AssetAttachmentID", DbType.Int64))
        End If
        cmeaAssetAttachmentSelect7.SetParameter(0, assetAttachmentID)

        ' Execute DeKlarit cmeaAssetAttachmentSelect7
        eaAssetAttachmentSelect7 = cmeaAssetAttachmentSelect7.ExecuteReader(IIf(daCurrentTransaction Is Nothing, Configuration.ReaderCommandBehavior, CommandBehavior.Default))
        Return eaAssetAttachmentSelect7
    End Function

    ''' <summary>
    ''' Returns the attachments of one asset in AssetAttachmentID order, or an empty reader when the
    ''' asset has none.
    ''' </summary>
    Public Function OpenByAssetID(ByVal assetID As Int64) As IDataReader
        init_reader()
            
        ' Update state variables
        m_Closed = False

        ' Create DeKlarit connections
        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)

        ' Create DeKlarit commands
        cmeaAssetAttachmentSelect7 = connDefault.GetCommand( _
            "SELECT TM1.[AssetAttachmentID], TM1.[AssetAttachmentFileName], TM1.[AssetID], TM1.[AttachmentTypeID]" & _
            " FROM [eaAssetAttachment] TM1 WITH (NOLOCK)" & _
            " WHERE TM1.[AssetID] = @AssetID" & _
            " ORDER BY TM1.[AssetAttachmentID]" & _
            " ", False)

        ' Set parameter values for cmeaAssetAttachmentSelect7
        If cmeaAssetAttachmentSelect7.IDbCommand.Parameters.Count = 0 Then
            cmeaAssetAttachmentSelect7.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@AssetID", DbType.Int64))
        End If
        cmeaAssetAttachmentSelect7.SetParameter(0, assetID)

        ' Execute DeKlarit cmeaAssetAttachmentSelect7
        eaAssetAttachmentSelect7 = cmeaAssetAttachmentSelect7.ExecuteReader(IIf(daCurrentTransaction Is Nothing, Configuration.ReaderCommandBehavior, CommandBehavior.Default))
        Return eaAssetAttachmentSelect7
    End Function

    ''' <summary>
    ''' Returns the rows of one attachment type in AssetAttachmentID order, or an empty reader when
    ''' none match.
    ''' </summary>
    Public Function OpenByAttachmentTypeID(ByVal attachmentTypeID As Int64) As IDataReader
        init_reader()
            
        m_Closed = False

        ' Create DeKlarit connections
        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)

        ' Create DeKlarit commands
        cmeaAssetAttachmentSelect7 = connDefault.GetCommand( _
            "SELECT TM1.[AssetAttachmentID], TM1.[AssetAttachmentFileName], TM1.[AssetID], TM1.[AttachmentTypeID]" & _
            " FROM [eaAssetAttachment] TM1 WITH (NOLOCK)" & _
            " WHERE TM1.[AttachmentTypeID] = @AttachmentTypeID" & _
            " ORDER BY TM1.[AssetAttachmentID]" & _
            " ", False)

        ' Create DeKlarit parameters
        If cmeaAssetAttachmentSelect7.IDbCommand.Parameters.Count = 0 Then
            cmeaAssetAttachmentSelect7.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@AttachmentTypeID", DbType.Int64))
        End If
        cmeaAssetAttachmentSelect7.SetParameter(0, attachmentTypeID)
        eaAssetAttachmentSelect7 = cmeaAssetAttachmentSelect7.ExecuteReader(IIf(daCurrentTransaction Is Nothing, Configuration.ReaderCommandBehavior, CommandBehavior.Default))
        Return eaAssetAttachmentSelect7
    End Function

    ''' <summary>
    ''' Deletes every row with the given attachment type and returns the count reported by
    ''' ExecuteStmt, for example 3 when three rows matched and 0 when none did. The connection stays
    ''' open until Close, Dispose or the next call.
    ''' </summary>
    Public Function DeleteByAttachmentTypeID(ByVal attachmentTypeID As Int64) As Integer
        init_reader()
            
        Dim i As Integer = 0

        ' Create DeKlarit connections
        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)

        ' Create DeKlarit commands
        cmeaAssetAttachmentDelete2 = connDefault.GetCommand( _
            "DELETE FROM [eaAssetAttachment] " & _
            " WHERE [AttachmentTypeID] = @AttachmentTypeID", False)

        ' Create DeKlarit parameters
        If cmeaAssetAttachmentDelete2.IDbCommand.Parameters.Count = 0 Then
            cmeaAssetAttachmentDelete2.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@AttachmentTypeID", DbType.Int64))
        End If
        cmeaAssetAttachmentDelete2.SetParameter(0, attachmentTypeID)
        i = cmeaAssetAttachmentDelete2.ExecuteStmt()

        Return i
    End Function


    ''' <summary>
    ''' Works like DeleteByAttachmentTypeID but matches on AssetID, using its own command field.
    ''' </summary>
    Public Function DeleteByAssetID(ByVal assetID As Int64) As Integer
        init_reader()
            
        Dim i As Integer = 0

        ' Create DeKlarit connections
        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)

        ' Create DeKlarit commands
        cmeaAssetAttachmentDelete3 = connDefault.GetCommand( _
            "DELETE FROM [eaAssetAttachment] " & _
            " WHERE [AssetID] = @AssetID", False)

        ' Create DeKlarit parameters
        If cmeaAssetAttachmentDelete3.IDbCommand.Parameters.Count = 0 Then
            cmeaAssetAttachmentDelete3.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@AssetID", DbType.Int64))
        End If
        cmeaAssetAttachmentDelete3.SetParameter(0, assetID)
        i = cmeaAssetAttachmentDelete3.ExecuteStmt()

        Return i
    End Function


#End Region
    Private cmeaAssetAttachmentSelect7 As ReadWriteCommand
    ''' <summary>
    ''' The reader last handed out by an Open method; Dispose closes it only while m_Closed is
    ''' False.
    ''' </summary>
    Private eaAssetAttachmentSelect7 As IDataReader
    Private cmeaAssetAttachmentDelete2 As ReadWriteCommand
    Private cmeaAssetAttachmentDelete3 As ReadWriteCommand

#Region "Implementation of IDisposable"
    '*********************************************************************
    '
    ' The following code implements the Dispose method and the IDisposable 
    ' interface.
    '*********************************************************************
    Private m_Disposed As Boolean
    Private m_Closed As Boolean
    Private dsDefault As DataStore
    Private connDefault As ReadWriteConnection

    ''' <summary>
    ''' Runs once per init_reader cycle, because m_Disposed blocks a second pass until Initialize
    ''' clears it. The nested Try/Finally blocks keep the order reader, then connection, then
    ''' DataStore. The later steps still run when an earlier one throws.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        If m_Disposed = False Then
            m_Disposed = True

            Try
                ' Close the open reader before the connection.
                If m_Closed = False AndAlso Not eaAssetAttachmentSelect7 Is Nothing Then
                    ' The flag is set before Close so that a failing Close is not attempted again
                    ' by a later Dispose.
                    m_Closed = True
                    eaAssetAttachmentSelect7.Close()
                End If
            Finally
                Try
                    If Not connDefault Is Nothing Then connDefault.Close()
                Finally
                    ' Release DeKlarit objects
                    Cleanup()
                End Try
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Alias for Dispose. The instance can be used again afterwards, because every public method
    ''' rebuilds its state through init_reader.
    ''' </summary>
    Public Sub Close()
        Dispose()
    End Sub

    ''' <summary>
    ''' Disposes the DataStore but keeps the reference in the field; init_reader replaces it on the
    ''' next call.
    ''' </summary>
    Protected Sub Cleanup()
        If Not dsDefault Is Nothing Then dsDefault.Dispose()
    End Sub

#End Region

#Region "Initialization of private member variables"

    Private Sub Initialize()
        ' Initialize Disposable object.
        m_Disposed = False

        ' Initialize DataReader object.
        m_Closed = False
        scmdbuf = ""

        ' Get current transaction from thread local storage if not set
        If Transaction Is Nothing OrElse m_SlotTransaction Then
            ' This makes the instance join whatever transaction the calling thread has placed in
            ' the DeKlarit slot. It only does so when no transaction was assigned through the
            ' property, so an explicit assignment takes precedence. A transaction taken from the
            ' slot is looked up again on each call.
            daCurrentTransaction = CType(System.Threading.Thread.GetData(System.Threading.Thread.GetNamedDataSlot(DeklaritTransaction.TransactionSlotName)), IDbTransaction)
            ' Marks the transaction as coming from the slot, so the next Initialize looks it up
            ' again even when this lookup returned one.
            m_SlotTransaction = True
        End If
    End Sub

#End Region

End Class
