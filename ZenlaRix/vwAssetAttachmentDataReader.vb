' Opens a forward-only data reader over the attachments of one asset, joined with their attachment
' type description, for a caller that reads the rows itself. Each Open disposes anything left from
' the previous call, builds a fresh data store, connection and command, binds the asset id and
' returns the live reader. The caller must call Close or Dispose to close the reader and
' connection and to dispose the data store. Ordering and filtering follow the same Order and
' Filter scheme as the adapter.
Option Explicit On 

Imports System
Imports Deklarit.Data
Imports Deklarit.Utils
Imports System.Data
Imports System.Data.Common
Imports System.Resources
Imports System.Threading

Public Class vwAssetAttachmentDataReader
    Implements IDisposable


    Private daCurrentTransaction As IDbTransaction
    ''' <summary>
    ''' True when the transaction came from the thread slot. Such a transaction is fetched again on
    ''' every Open, while a transaction set through the Transaction property is kept.
    ''' </summary>
    Private m_SlotTransaction As Boolean
    Private filterCondition As String
    Private filterString As String
    Private filterStringCond As String
    Private orderString As String
    Private reverseOrderString As String
    Private orderArray As ArrayList
    Private scmdbuf As String
    Private m_WhereString As String
    Private m_Disposed As Boolean
    Private m_Closed As Boolean

    ' *** DeklaritTransaction used for Transactional Readers
    Private dsDefault As DataStore

    Private connDefault As Deklarit.Data.ReadWriteConnection
    Private cmeaAssetAttachmentSelect3 As Deklarit.Data.ReadWriteCommand
    Private eaAssetAttachmentSelect3 As System.Data.IDataReader


    Public Sub New()
        Init_order_Eaassetattachment()
        orderString = GetOrderString(Order, True)
        reverseOrderString = GetOrderString(Order, False)
    End Sub

    ''' <summary>
    ''' Open calls this after clearing the previous state; it sets m_Closed to True, and Open then
    ''' sets it back to False.
    ''' </summary>
    Private Sub init_reader()
        Initialize()
        orderString = GetOrderString(Order, True)
        reverseOrderString = GetOrderString(Order, False)
        dsDefault = New DataStore(New SqlServer2005Handler(), "System.Data.SqlClient", Configuration.ConnectionString, DeklaritTransaction.TransactionSlotName)
        m_Disposed = False
        m_Closed = True
    End Sub

    Public Property Transaction() As IDbTransaction
        Get
            Return daCurrentTransaction
        End Get
        Set(ByVal Value As IDbTransaction)
            daCurrentTransaction = Value
            ' An explicitly set transaction stops Initialize from replacing it with the
            ' thread-slot value.
            m_SlotTransaction = False
        End Set
    End Property

    ''' <summary>
    ''' Dispose first releases the reader, connection and data store left by any earlier Open; on
    ''' the first call those fields are Nothing and are skipped. The returned reader stays open
    ''' until Close or Dispose is called.
    ''' </summary>
    Public Function Open(ByVal intAssetID As Integer) As IDataReader
        Dispose()
        eaAssetAttachmentSelect3 = Nothing
        connDefault = Nothing
        dsDefault = Nothing
        init_reader()
        m_Closed = False
        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)
        ' The filter text goes directly in front of the asset condition, as in the adapter.
        m_WhereString = " WHERE " + filterString + "  TM1.[AssetID] = @intAssetID"

        scmdbuf = "SELECT TM1.[AssetAttachmentID], TM1.[AssetID], TM1.[AssetAttachmentFileName], T2.[AttachmentTypeDescription], TM1.[AttachmentTypeID] FROM ([eaAssetAttachment] TM1 INNER JOIN [xAttachmentType] T2 ON T2.[AttachmentTypeID] = TM1.[AttachmentTypeID])" + m_WhereString + " " & orderString + "  "

        cmeaAssetAttachmentSelect3 = connDefault.GetCommand(scmdbuf, False)
        If cmeaAssetAttachmentSelect3.IDbCommand.Parameters.Count = 0 Then
            cmeaAssetAttachmentSelect3.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@intAssetID", DbType.Int32))
        End If
        cmeaAssetAttachmentSelect3.SetParameter(0, intAssetID)
        cmeaAssetAttachmentSelect3.ErrorMask = cmeaAssetAttachmentSelect3.ErrorMask Or ErrorMask.IgnoreEof
        ' Without a transaction, the configured reader behavior is used; inside a transaction, the
        ' default behavior applies.
        eaAssetAttachmentSelect3 = cmeaAssetAttachmentSelect3.ExecuteReader(IIf(daCurrentTransaction Is Nothing, Configuration.ReaderCommandBehavior, CommandBehavior.Default))
        Return eaAssetAttachmentSelect3
    End Function

    ' Implement IDisposable.
    Public Sub Dispose() Implements IDisposable.Dispose
        ' This flag makes repeated calls do nothing until the next Open resets it through
        ' init_reader.
        If Not Me.m_Disposed Then
            Me.m_Disposed = True

            ' The nested Finally blocks make the connection close and the data store disposal run
            ' even if closing the reader throws.
            Try
                If eaAssetAttachmentSelect3 IsNot Nothing Then eaAssetAttachmentSelect3.Close()
            Finally
                Try
                    If connDefault IsNot Nothing Then connDefault.Close()
                Finally
                    Cleanup()
                End Try
            End Try
        End If
    End Sub

    Public Sub Close()
        ' Implement similar to DataReader class
        Dispose()
    End Sub


    Public Property Order() As ArrayList
        Get
            Return orderArray
        End Get
        Set(ByVal Value As ArrayList)
            orderArray = Value
        End Set
    End Property


    ''' <summary>
    ''' Works the same as the adapter's version: attributes whose direction differs from
    ''' AscendingOrder get DESC, and an empty list gives an empty string.
    ''' </summary>
    Public Shared Function GetOrderString(ByVal ListOrder As ArrayList, ByVal AscendingOrder As Boolean) As String
        Dim ordAttr As OrderAttribute
        Dim resString As String = ""
        Dim sep As String = ""
        If ListOrder.Count > 0 Then
            sep = " ORDER BY "
        End If
        For Each ordAttr In ListOrder
            If ordAttr.OrderAttributeAscending = AscendingOrder Then
                resString = resString + sep + " " + ordAttr.OrderAttributeString
            Else
                resString = resString + sep + " " + ordAttr.OrderAttributeString + " DESC"
            End If
            sep = ", "
        Next
        Return resString
    End Function

    Public Property Filter() As String
        Get
            Return filterCondition
        End Get
        Set(ByVal Value As String)
            filterCondition = Value
            filterString = QueryHelper.AddFilterString(filterCondition)
        End Set
    End Property


    Private Sub Init_order_Eaassetattachment()
        Order = New ArrayList

        ' The default order is ascending on AssetID.
        Order.Add(New OrderAttribute(Attribute.AssetID, True))
    End Sub

    Public Shared Function GetAttributeName(ByVal attribute As Attribute) As String
        Return attributeNames(attribute)
    End Function

    ''' <summary>
    ''' The enum values index attributeNames, so the two must stay in the same order.
    ''' </summary>
    Public Enum Attribute
        AssetAttachmentID = 0
        AssetID = 1
        AssetAttachmentFileName = 2
        AttachmentTypeDescription = 3
    End Enum

    Public Class OrderAttribute
        Public OrderAttributeName As Attribute
        Public OrderAttributeAscending As Boolean
        Public OrderAttributeString As String

        Public Sub New(ByVal orderAttributeName As Attribute, ByVal orderAttributeAscending As Boolean)
            Me.OrderAttributeName = orderAttributeName
            Me.OrderAttributeAscending = orderAttributeAscending
            Me.OrderAttributeString = vwAssetAttachmentDataReader.attributeNames(Me.OrderAttributeName)
        End Sub

        Public Sub New(ByVal orderAttributeName As Attribute)
            Me.OrderAttributeName = orderAttributeName
            Me.OrderAttributeAscending = True
            Me.OrderAttributeString = vwAssetAttachmentDataReader.attributeNames(Me.OrderAttributeName)
        End Sub
    End Class

    Private Shared attributeNames() As String = {"TM1.[AssetAttachmentID]", "TM1.[AssetID]", _
            "TM1.[AssetAttachmentFileName]", "T2.[AttachmentTypeDescription]"}

    Protected Sub Cleanup()
        ' Checks for Nothing because Dispose runs on the first Open, before any data store exists.
        If dsDefault IsNot Nothing Then dsDefault.Dispose()
    End Sub

    Private Sub Initialize()
        m_Disposed = False
        m_Closed = False

        scmdbuf = ""
        m_WhereString = ""
        ' The slot is read again when no transaction is set or when the current one came from the
        ' slot.
        If Transaction Is Nothing OrElse m_SlotTransaction Then
            daCurrentTransaction = Thread.GetData(Thread.GetNamedDataSlot(DeklaritTransaction.TransactionSlotName))
            m_SlotTransaction = True
        End If
    End Sub

End Class
