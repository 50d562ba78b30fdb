' Reads the eaLocation table through forward-only data readers (all rows, rows for one location
' ID, or rows for one site ID) and deletes rows by site ID. Each public operation starts with
' init_reader, which releases the previous connection and store, resolves the transaction and
' builds a new DataStore, so every call replaces the reader and connection of the call before it.
' The caller reads the returned IDataReader and then calls Close or Dispose, which closes the
' reader, then the connection, and then disposes the store.
Option Strict On
Option Explicit On 
Option Compare Binary

Imports System
Imports System.Data
Imports System.Threading

Imports Deklarit.Data

Public Class eaLocationDataReader : Implements IDisposable


    Dim daCurrentTransaction As IDbTransaction
    ''' <summary>
    ''' True when daCurrentTransaction was taken from the thread's named slot rather than set
    ''' through the Transaction property, so Initialize knows it may look it up again.
    ''' </summary>
    Dim m_SlotTransaction As Boolean

#Region "    init_reader"

    Dim scmdbuf As String

    ''' <summary>
    ''' m_Disposed stops Dispose from running twice, and m_Closed stays False only while a reader
    ''' opened here has not yet been closed.
    ''' </summary>
    Dim m_Disposed As Boolean
    Dim m_Closed As Boolean

    Dim dsDefault As DataStore
    Dim connDefault As ReadWriteConnection
    Dim cmeaLocationSelect6 As ReadWriteCommand
    Dim eaLocationSelect6 As IDataReader
    Dim cmeaLocationDelete2 As ReadWriteCommand

#End Region

    Private Sub init_reader()
        ' Releases the connection and store left by an earlier call before their fields are
        ' overwritten.
        If connDefault IsNot Nothing Then Dispose()
        Initialize()
        dsDefault = New DataStore(New SqlServer2005Handler(), "System.Data.SqlClient", Configuration.ConnectionString, DeklaritTransaction.TransactionSlotName)
        m_Disposed = False
        ' The Open methods set this to False once they start, while DeleteBySiteID leaves it True
        ' because it opens no reader for Dispose to close.
        m_Closed = True
    End Sub

    Public Property Transaction() As IDbTransaction
        Get
            Return daCurrentTransaction
        End Get
        Set(ByVal Value As IDbTransaction)
            daCurrentTransaction = Value
            ' Marks the transaction as explicit so Initialize keeps it, though a value of Nothing
            ' still lets Initialize fall back to the thread slot.
            m_SlotTransaction = False
        End Set
    End Property

    Public Function Open() As IDataReader
        init_reader()

        m_Closed = False
        
        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)

        cmeaLocationSelect6 = connDefault.GetCommand("SELECT TM1.[LocationID], TM1.[LocationName], TM1.[LocationDescription], TM1.[LocationNotes], TM1.[LocationIsActive], TM1.[SiteID] FROM [eaLocation] TM1 WITH (NOLOCK) ORDER BY TM1.[LocationID] ", False)

        ' Without a transaction the configured reader behavior is used, and inside one
        ' CommandBehavior.Default is used instead.
        eaLocationSelect6 = cmeaLocationSelect6.ExecuteReader(CType(IIf(daCurrentTransaction Is Nothing, Configuration.ReaderCommandBehavior, CommandBehavior.Default), CommandBehavior))


        Return eaLocationSelect6
    End Function

    Public Function OpenByLocationID(ByVal locationID As Int64) As IDataReader
        init_reader()

        m_Closed = False
        
        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)

        cmeaLocationSelect6 = connDefault.GetCommand("SELECT TM1.[LocationID], TM1.[LocationName], TM1.[LocationDescription], TM1.[LocationNotes], TM1.[LocationIsActive], TM1.[SiteID] FROM [eaLocation] TM1 WITH (NOLOCK) WHERE TM1.[LocationID] = @LocationID ORDER BY TM1.[LocationID] ", False)

        ' The parameter is added only when the command has none, so it is never added twice, and
        ' SetParameter then fills index 0.
        If cmeaLocationSelect6.IDbCommand.Parameters.Count = 0 Then
            cmeaLocationSelect6.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@LocationID", DbType.Int64))
        End If

        cmeaLocationSelect6.SetParameter(0, locationID)


        eaLocationSelect6 = cmeaLocationSelect6.ExecuteReader(CType(IIf(daCurrentTransaction Is Nothing, Configuration.ReaderCommandBehavior, CommandBehavior.Default), CommandBehavior))


        Return eaLocationSelect6
    End Function

    Public Function OpenBySiteID(ByVal siteID As Int64) As IDataReader
        init_reader()

        m_Closed = False
        
        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)

        cmeaLocationSelect6 = connDefault.GetCommand("SELECT TM1.[LocationID], TM1.[LocationName], TM1.[LocationDescription], TM1.[LocationNotes], TM1.[LocationIsActive], TM1.[SiteID] FROM [eaLocation] TM1 WITH (NOLOCK) WHERE TM1.[SiteID] = @SiteID ORDER BY TM1.[LocationID] ", False)

        If cmeaLocationSelect6.IDbCommand.Parameters.Count = 0 Then
            cmeaLocationSelect6.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@SiteID", DbType.Int64))
        End If

        cmeaLocationSelect6.SetParameter(0, siteID)


        eaLocationSelect6 = cmeaLocationSelect6.ExecuteReader(CType(IIf(daCurrentTransaction Is Nothing, Configuration.ReaderCommandBehavior, CommandBehavior.Default), CommandBehavior))


        Return eaLocationSelect6
    End Function

    ''' <summary>
    ''' Returns the row count from ExecuteStmt, which is 0 when no location has that site ID. The
    ''' connection stays open until the caller calls Close or Dispose.
    ''' </summary>
    Public Function DeleteBySiteID(ByVal siteID As Int64) As Integer
        init_reader()

        Dim recs As Integer = 0

        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)
        cmeaLocationDelete2 = connDefault.GetCommand("DELETE FROM [eaLocation]  WHERE [SiteID] = @SiteID", False)

        If cmeaLocationDelete2.IDbCommand.Parameters.Count = 0 Then
            cmeaLocationDelete2.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@SiteID", DbType.Int64))
        End If

        cmeaLocationDelete2.SetParameter(0, siteID)

        recs = cmeaLocationDelete2.ExecuteStmt()

        Return recs
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose

        If m_Disposed = False Then
            m_Disposed = True

            ' The nested Try/Finally blocks make sure the connection is closed and the store is
            ' disposed even if closing the reader throws.
            Try
                'Dispose readers.

                If m_Closed = False AndAlso eaLocationSelect6 IsNot Nothing Then
                    m_Closed = True
                    eaLocationSelect6.Close()
                End If

            Finally
                'Release connections.

                Try
                    'Close() handles open transaction errors
                    'and (if there is no transaction) release
                    'the connection back to the pool.
                    If connDefault IsNot Nothing Then
                        connDefault.Close()
                    End If

                Finally

                    'Next, cleanup references and other resources.
                    Cleanup()

                End Try

            End Try

        End If

    End Sub

    ''' <summary>
    ''' Close has the same effect as Dispose, so any later Close does nothing until another Open or
    ''' DeleteBySiteID resets the flags.
    ''' </summary>
    Public Sub Close()
        Dispose()
    End Sub

    Protected Sub Cleanup()
        'Dispose the defined stores.
        'Dispose of only the readerstores we created for this report.
        'Allow the calling site to dispose of all other stores.

        If dsDefault IsNot Nothing Then
            dsDefault.Dispose()
        End If
    End Sub

    Private Sub Initialize()
        ' Resetting both flags lets the next Dispose run again after an earlier one.
        m_Disposed = False
        m_Closed = False
        scmdbuf = ""
        If Transaction Is Nothing OrElse m_SlotTransaction Then
            ' An explicitly set Transaction takes precedence; the ambient one from the thread slot
            ' is used only when none was set, and looked up again on each call.
            daCurrentTransaction = CType(Thread.GetData(Thread.GetNamedDataSlot(DeklaritTransaction.TransactionSlotName)), IDbTransaction)
            m_SlotTransaction = True
        End If
    End Sub

End Class
