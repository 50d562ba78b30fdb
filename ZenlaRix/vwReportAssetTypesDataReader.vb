Imports Microsoft.VisualBasic
Imports System
Imports System.CodeDom.Compiler
Imports System.Data
Imports System.Data.Common
Imports System.Collections
Imports System.Threading
Imports Deklarit
Imports Deklarit.Data
Imports Deklarit.Utils

''' <summary>
''' Forward-only counterpart of the adapter. Open returns a live reader over the same query and
''' order, and Dispose or Close must be called to release the reader, its connection and its
''' store.
''' </summary>
Public Class vwReportAssetTypesDataReader
    Implements IDisposable

    Private daCurrentTransaction As System.Data.IDbTransaction
    Private m_SlotTransaction As Boolean
    Private filterCondition As String
    Private filterString As String
    Private filterStringCond As String
    Private orderString As String
    Private reverseOrderString As String
    Private orderArray As ArrayList

    Dim scmdbuf As String
    Dim m_WhereString As String

    Dim m_Disposed As Boolean
    Dim m_Closed As Boolean

    Dim lV8strSupp As String


    Private dsDefault As DataStore

    Private connDefault As ReadWriteConnection

    Private cmeaAssetTypeSelect3 As ReadWriteCommand
    Private eaAssetTypeSelect3 As IDataReader

    Public Class OrderAttribute

        Public OrderAttributeName As Attribute
        Public OrderAttributeAscending As Boolean
        Public OrderAttributeString As String

        Public Sub New(ByVal orderAttributeName As Attribute, _
            ByVal orderAttributeAscending As Boolean)
            Me.OrderAttributeName = orderAttributeName
            Me.OrderAttributeAscending = orderAttributeAscending
            Me.OrderAttributeString = attributeNames(orderAttributeName)
        End Sub

        Public Sub New(ByVal orderAttributeName As Attribute)
            Me.OrderAttributeName = orderAttributeName
            Me.OrderAttributeAscending = true
            Me.OrderAttributeString = attributeNames(orderAttributeName)
        End Sub

    End Class

    ''' <summary>
    ''' Each value is used as an index into attributeNames, so members and array entries must
    ''' stay in the same order.
    ''' </summary>
    Public Enum Attribute
        ''' <summary>
        '''     Name of the Asset Type
        ''' </summary>
        AssetTypeName
        ''' <summary>
        '''     Brief description of what it is.
        ''' </summary>
        AssetTypeDescription
        ''' <summary>
        '''     The name of the Company
        ''' </summary>
        CompanyName
        ''' <summary>
        '''     Is this Asset Type active?
        ''' </summary>
        AssetTypeIsActive
    End Enum

    Private Shared attributeNames() As String = { _
        "TM1.[AssetTypeName]", _
        "TM1.[AssetTypeDescription]", _
        "T2.[CompanyName]", _
        "TM1.[AssetTypeIsActive]"}

    ''' <summary>
    ''' Creates a new vwReportAssetTypesDataReader that will be used
    ''' to access records in the Entity table.
    ''' </summary>
    Public Sub New()
        MyBase.New()


        ' No DataStore is created here; each Open creates its own through init_reader.
        Me.Init_order_Eaassettype()
        Me.orderString = vwReportAssetTypesDataReader.GetOrderString(Me.Order, True)
        Me.reverseOrderString = vwReportAssetTypesDataReader.GetOrderString(Me.Order, False)

    End Sub

    Private Sub init_reader()

        ' Runs first so that a thread transaction is known before Open connects. It sets
        ' m_Closed to False, which the line below resets to True until Open marks the reader
        ' open.
        Initialize()

        Me.orderString = vwReportAssetTypesDataReader.GetOrderString(Me.Order, True)
        Me.reverseOrderString = vwReportAssetTypesDataReader.GetOrderString(Me.Order, False)

        ' A new store on every Open means a reader that has been disposed can be opened again.
        dsDefault = New DataStore(New Deklarit.Data.SqlServer2005Handler, "System.Data.SqlClient", Configuration.ConnectionString, DeklaritTransaction.TransactionSlotName)
        m_Disposed = False
        m_Closed = True

    End Sub

    ''' <summary>
    ''' Gets or sets the transaction where the adapter will run.
    ''' </summary>
    Public Property Transaction() As System.Data.IDbTransaction
        Get
            Return Me.daCurrentTransaction
        End Get

        Set(ByVal Value As System.Data.IDbTransaction)
            Me.daCurrentTransaction = Value
            Me.m_SlotTransaction = False
        End Set
    End Property

    ''' <summary>
    ''' Reads a set of rows from the Entity table.
    ''' Returns a data reader that allows the caller to read those rows.
    ''' </summary>
    Public Function Open(ByVal strSupplierName As String) As IDataReader

        ' init_reader clears m_Disposed, so calling Open after Dispose works with a fresh
        ' store.
        Dispose()
        init_reader()

        m_Closed = False

        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)

        ' filterString is Nothing until Filter is set, and then concatenates as empty.
        m_WhereString = " WHERE " & filterString & "  (TM1.[AssetTypeIsActive] = 1) AND (T2.[CompanyName] like '%' + @strSupplierName + '%')"
        scmdbuf = "SELECT TM1.[AssetTypeID], TM1.[AssetTypeName], TM1.[AssetTypeDescription], T2.[CompanyName], TM1.[AssetTypeIsActive], TM1.[CompanyID] FROM ([eaAssetType] TM1 INNER JOIN [xCompanies] T2 ON T2.[CompanyID] = TM1.[CompanyID])" & m_WhereString & " " & orderString & "  "

        cmeaAssetTypeSelect3 = connDefault.GetCommand(scmdbuf, False)

        If (cmeaAssetTypeSelect3.IDbCommand.Parameters.Count = 0) Then
            cmeaAssetTypeSelect3.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@strSupplierName", DbType.String, 50))
        End If

        ' Same "%" padding as the adapter: "abc" becomes "abc" plus 47 "%", and blank text
        ' matches every non-null company name.
        lV8strSupp = StringUtil.PadRight(StringUtil.RTrim(strSupplierName), 50, "%")
        cmeaAssetTypeSelect3.SetParameter(0, lV8strSupp)

        cmeaAssetTypeSelect3.ErrorMask = cmeaAssetTypeSelect3.ErrorMask Or ErrorMask.EntryNotFound

        ' Configuration.ReaderCommandBehavior applies only when there is no transaction;
        ' inside one, CommandBehavior.Default is used.
        eaAssetTypeSelect3 = cmeaAssetTypeSelect3.ExecuteReader(Iif(daCurrentTransaction Is Nothing, Configuration.ReaderCommandBehavior, CommandBehavior.Default))

        ' The reader stays open on the connection until Dispose or Close is called.
        Return (eaAssetTypeSelect3)

    End Function

    ''' <summary>
    ''' Takes care of releasing the datareader and its associated database connection.
    ''' This method must always be called to avoid leaving resources locked
    ''' (you can do the same thing by calling Close if you like)
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose

        ' m_Disposed makes repeated Dispose or Close calls do nothing.
        If Not m_Disposed Then

            m_Disposed = True

            ' The nested Finally blocks close the reader, then the connection, then dispose
            ' the store. Each step runs even when the one before it throws.
            Try
                If Not eaAssetTypeSelect3 Is Nothing Then eaAssetTypeSelect3.Close()

            Finally
                Try
                        If Not connDefault Is Nothing Then connDefault.Close()

                    Finally
                        Cleanup()
                End Try
            End Try


        End If

    End Sub

    ''' <summary>
    ''' Releases any resources used by the data adapter.
    ''' This will make sure that all datareaders currently open will be disposed
    ''' (avoiding them to leave locks that could block the application).
    ''' </summary>
    ''' <remarks>
    ''' Calling Close is the same as calling Dispose.
    ''' </remarks>
    Public Sub Close()
        Dispose()
    End Sub


    ''' <summary>
    ''' Gets or sets the attributes used for ordering the result records of the adapter.
    ''' </summary>
    Public Property Order() As ArrayList
        Get
            Return Me.orderArray
        End Get

        Set(ByVal Value As ArrayList)
            Me.orderArray = Value
        End Set
    End Property

    ''' <summary>
    ''' Takes a list of OrderAttributes and returns a string to use
    ''' with an SQL ORDER BY clause.
    ''' </summary>
    Public Shared Function GetOrderString(ByVal [ListOrder] As ArrayList, _
        ByVal [AscendingOrder] As Boolean) As String

        Dim orderAttribute As OrderAttribute
        Dim orderString As String = ""
        Dim attributeSeparator As String = ""

        ' Same rules as the adapter's GetOrderString. An empty list yields "", leaving the
        ' result order to the server.
        If ListOrder.Count > 0 Then
            attributeSeparator = " ORDER BY "
        End If

        Dim orderAttributeEnumerator As IEnumerator = ListOrder.GetEnumerator
        Try
            Do While (orderAttributeEnumerator.MoveNext())
                orderAttribute = CType(orderAttributeEnumerator.Current, OrderAttribute)

                ' Check if the order for this attribute matches with the required order (Ascending/Descending)
                If (orderAttribute.OrderAttributeAscending = ascendingOrder) Then
                    ' The order for this attribute matches, just add it to the order string as is
                    orderString &= attributeSeparator & " " & orderAttribute.OrderAttributeString
                Else
                    ' Need to reverse the order for this attribute
                    orderString &= attributeSeparator & " " & orderAttribute.OrderAttributeString & " DESC"
                End If

                attributeSeparator = ", "
            Loop
        Finally
            If TypeOf orderAttributeEnumerator Is IDisposable Then
                CType(orderAttributeEnumerator, IDisposable).Dispose()
            End If
        End Try
        Return (orderString)
    End Function


    Public Property Filter() As String
        Get
            Return (Me.filterCondition)
        End Get

        Set(ByVal Value As String)
            Me.filterCondition = Value
            Me.filterString = QueryHelper.AddFilterString(Me.filterCondition)
        End Set
    End Property

    Private Sub Init_order_Eaassettype()
        Order = New System.Collections.ArrayList
    End Sub

    Public Shared Function GetAttributeName(ByVal attribute As Attribute) As String
        Return (attributeNames(attribute))
    End Function

    ''' <summary>
    ''' Releases any resource used by this object.
    ''' </summary>
    Protected Sub Cleanup()
        If Not dsDefault Is Nothing Then dsDefault.Dispose()
    End Sub

    ''' <summary>
    ''' Initializes class variables.
    ''' </summary>
    Private Sub Initialize()

        m_Disposed = False
        m_Closed = False
        scmdbuf = ""
        m_WhereString = ""
        lV8strSupp = ""
        If Me.Transaction Is Nothing OrElse Me.m_SlotTransaction Then
            Me.daCurrentTransaction = Thread.GetData(Thread.GetNamedDataSlot(DeklaritTransaction.TransactionSlotName))
            Me.m_SlotTransaction = True
        End If

    End Sub

End Class
