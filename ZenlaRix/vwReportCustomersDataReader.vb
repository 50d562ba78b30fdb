' Opens a forward-only reader over customer addresses. It joins addresses with suburb, state,
' postcode, country, company and company-type rows, and keeps only active, shown companies of type
' 'Customer' whose name contains a search text. Callers set Order, Filter and, if wanted,
' Transaction, then call Open. Open disposes any earlier run, builds a fresh data store, assembles
' the SQL from the filter, the fixed conditions and the order string, and returns the live reader.
' Dispose, or Close, releases the reader, connection and store in that order.
Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports Deklarit
Imports Deklarit.Data
Imports Deklarit.Utils.StringUtil
Imports Deklarit.Data.QueryHelper
Imports ZenlaRix.Configuration
Imports System.Collections


Public Class vwReportCustomersDataReader
Implements IDisposable

#Region "Members"

    Private daCurrentTransaction As IDbTransaction
    ''' <summary>
    ''' True when daCurrentTransaction was taken from the thread's named data slot and may be
    ''' replaced on the next Open; False once a caller assigns Transaction.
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

    Private lV8strComp As String
    Private dsDefault As DataStore
    Private connDefault As ReadWriteConnection
    Private cmxAddressesSelect3 As ReadWriteCommand
    Private xAddressesSelect3 As IDataReader

#End Region

#Region "ctor"

    Public Sub New()

        Init_order_Xaddresses()

        ' At construction Order is an empty list, so both strings are empty; init_reader
        ' recomputes them on every Open, so an Order set later is honoured.
        orderString = GetOrderString(Order, True)
        reverseOrderString = GetOrderString(Order, False)

    End Sub

    Private Sub init_reader()
        Initialize()

        orderString = GetOrderString(Order, True)
        reverseOrderString = GetOrderString(Order, False)

        ' A new data store is created on each Open, so Dispose can release the previous one
        ' without affecting the new query.
        dsDefault = New DataStore(New SqlServer2005Handler(), "System.Data.SqlClient", Configuration.ConnectionString, DeklaritTransaction.TransactionSlotName)

        m_Disposed = False
        m_Closed = True

    End Sub

#End Region

#Region "Transactions support"

    Public Property Transaction() As IDbTransaction
        Get
            Return daCurrentTransaction
        End Get
        Set(ByVal Value As IDbTransaction)
            daCurrentTransaction = Value
            ' Marks the transaction as caller-owned, so Initialize will not overwrite it from the
            ' thread slot.
            m_SlotTransaction = False
        End Set
    End Property

#End Region

#Region "Open and Dispose"

    Public Function Open(ByVal strCompanyName As String) As IDataReader

        ' On reopening, the previous reader, connection and store are released first; on the first
        ' Open after New, dsDefault is Nothing and this step is skipped.
        If Not m_Disposed AndAlso dsDefault IsNot Nothing Then Dispose()
        xAddressesSelect3 = Nothing
        connDefault = Nothing
        dsDefault = Nothing
        init_reader()
        m_Closed = False

        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)
        ' filterString is joined straight onto the fixed conditions with no connector between
        ' them. When no Filter was set it is Nothing and concatenates as an empty string. The
        ' search text is bound as a parameter rather than inlined.
        m_WhereString = " WHERE " + filterString + "  (T6.[CompanyIsActive] = 1) AND (T7.[CompanyTypeShow] = 1) AND (T6.[CompanyName] like '%' + @strCompanyName + '%') AND (T7.[CompanyTypeName] = 'Customer')"

        scmdbuf = "SELECT TM1.[AddressID], TM1.[CompanyID], T6.[CompanyCode], T6.[CompanyName], T6.[CompanyABN], T6.[CompanyDate], T6.[CompanyIsActive], T6.[CompanyNote], T7.[CompanyTypeName], T6.[CompanyWebsite], TM1.[AddressLine1], TM1.[AddressLine2], T2.[SuburbName], T4.[PostcodeNumber], T3.[StateName], T5.[CountryName], TM1.[SuburbID], TM1.[StateID], TM1.[PostcodeID], TM1.[CountryID], T6.[CompanyTypeID], T7.[CompanyTypeShow] FROM (((((([xAddresses] TM1 INNER JOIN [xSuburbs] T2 ON T2.[SuburbID] = TM1.[SuburbID]) INNER JOIN [xStates] T3 ON T3.[StateID] = TM1.[StateID]) INNER JOIN [xPostcodes] T4 ON T4.[PostcodeID] = TM1.[PostcodeID]) INNER JOIN [xCountries] T5 ON T5.[CountryID] = TM1.[CountryID]) INNER JOIN [xCompanies] T6 ON T6.[CompanyID] = TM1.[CompanyID]) INNER JOIN [xCompanyTypes] T7 ON T7.[CompanyTypeID] = T6.[CompanyTypeID])" + m_WhereString + " " + orderString + "  "

        cmxAddressesSelect3 = connDefault.GetCommand( _
           scmdbuf, False)
        ' The parameter is added only when the command has none, so a command that already carries
        ' it does not get a duplicate.
        If cmxAddressesSelect3.IDbCommand.Parameters.Count = 0 Then
            cmxAddressesSelect3.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@strCompanyName", DbType.String, 50))
        End If
        ' Trailing spaces are trimmed, then '%' is padded out to 50 characters; 'Acme ' becomes
        ' 'Acme' followed by 46 '%'. Inside the LIKE '%...%' pattern, the extra wildcards only
        ' allow any suffix.
        lV8strComp = PadRight(RTrim(strCompanyName), 50, "%")

        cmxAddressesSelect3.SetParameter(0, lV8strComp)

        ' The KeyNotFound flag is OR-ed in, so any flags already set on the mask are kept.
        cmxAddressesSelect3.ErrorMask = cmxAddressesSelect3.ErrorMask Or ErrorMask.KeyNotFound

        ' Outside a transaction ReaderCommandBehavior is used; inside one, the default behaviour
        ' applies. IIf returns Object, hence the CType.
        xAddressesSelect3 = cmxAddressesSelect3.ExecuteReader(CType(IIf(daCurrentTransaction Is Nothing, ReaderCommandBehavior, CommandBehavior.Default), CommandBehavior))

        Return xAddressesSelect3
    End Function


    Public Sub Dispose() Implements IDisposable.Dispose
        ' The flag is set before anything is closed, so repeated Dispose or Close calls do
        ' nothing. The nested Finally blocks still close the connection and clean up when closing
        ' the reader throws.
        If Not m_Disposed Then
            m_Disposed = True
            Try
                If xAddressesSelect3 IsNot Nothing Then xAddressesSelect3.Close()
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
        Dispose()
    End Sub

#End Region

#Region "Ordering"

    ''' <summary>
    ''' The list is read at each Open, so changes to it apply to the next query, not the current
    ''' reader.
    ''' </summary>
    Public Property Order() As ArrayList
        Get
            Return orderArray
        End Get
        Set(ByVal Value As ArrayList)
            orderArray = Value
        End Set
    End Property

    ''' <summary>
    ''' Builds the ORDER BY clause; ListOrder must not be Nothing, and an empty list gives "".
    ''' Example with CompanyName ascending and CountryName descending: True yields " ORDER BY
    ''' T6.[CompanyName],  T5.[CountryName] DESC", while False flips each direction, giving " ORDER
    ''' BY  T6.[CompanyName] DESC,  T5.[CountryName]".
    ''' </summary>
    Public Shared Function GetOrderString( _
        ByVal ListOrder As ArrayList, ByVal AscendingOrder As Boolean) As String
        Dim strOrderResult As String = ""
        Dim strSeparator As String = ""
        Dim oaOrderAttribute As OrderAttribute

        If ListOrder.Count > 0 Then strSeparator = " ORDER BY "

        For Each oaOrderAttribute In ListOrder
            If oaOrderAttribute.OrderAttributeAscending = AscendingOrder Then
                strOrderResult += strSeparator + " " + _
                oaOrderAttribute.OrderAttributeString
            Else
                strOrderResult += strSeparator + " " + _
                oaOrderAttribute.OrderAttributeString + " DESC"
            End If
            strSeparator = ", "
        Next oaOrderAttribute

        Return strOrderResult
    End Function

#End Region

#Region "Filtering"

    Public Property Filter() As String
        Get
            Return filterCondition
        End Get

        Set(ByVal Value As String)
            filterCondition = Value
            ' The filter is translated once, when it is set, and takes effect at the next Open.
            filterString = AddFilterString(filterCondition)
        End Set
    End Property

#End Region

#Region "Aliases"

    Private Overloads Sub Init_order_Xaddresses()
        Order = New ArrayList()

    End Sub

    Public Enum Attribute
        CompanyID
        CompanyCode
        CompanyName
        CompanyABN
        CompanyDate
        CompanyIsActive
        CompanyNote
        CompanyTypeName
        CompanyWebsite
        AddressLine1
        AddressLine2
        SuburbName
        PostcodeNumber
        StateName
        CountryName
    End Enum

    ''' <summary>
    ''' Indexed by the numeric value of Attribute, so the entries must follow the enum's declaration
    ''' order one for one.
    ''' </summary>
    Private Shared attributeNames() As String = New String() { _
      "TM1.[CompanyID]", "T6.[CompanyCode]", "T6.[CompanyName]", _
      "T6.[CompanyABN]", "T6.[CompanyDate]", "T6.[CompanyIsActive]", _
      "T6.[CompanyNote]", "T7.[CompanyTypeName]", "T6.[CompanyWebsite]", _
      "TM1.[AddressLine1]", "TM1.[AddressLine2]", "T2.[SuburbName]", _
      "T4.[PostcodeNumber]", "T3.[StateName]", "T5.[CountryName]"}

    Public Shared Function GetAttributeName(ByVal attribute As Attribute) As String
        Return attributeNames(CInt(attribute))
    End Function

#End Region

#Region "Order by attributes"

    Public Class OrderAttribute
        Public OrderAttributeName As Attribute
        Public OrderAttributeAscending As Boolean
        Public OrderAttributeString As String

        Public Sub New(ByVal orderAttributeName As Attribute, ByVal orderAttributeAscending As Boolean)
            Me.OrderAttributeName = orderAttributeName
            Me.OrderAttributeAscending = orderAttributeAscending
            ' The column expression is resolved once here, so GetOrderString needs no lookup.
            Me.OrderAttributeString = attributeNames(CInt(Me.OrderAttributeName))
        End Sub

        Public Sub New(ByVal orderAttributeName As Attribute)
            Me.OrderAttributeName = orderAttributeName
            Me.OrderAttributeAscending = True
            Me.OrderAttributeString = attributeNames(CInt(Me.OrderAttributeName))
        End Sub
    End Class

#End Region

#Region "Cleanup"

    Protected Sub Cleanup()
        ' Only the data store is released here; Dispose has already closed the reader and the
        ' connection.
        If dsDefault IsNot Nothing Then dsDefault.Dispose()
    End Sub

#End Region

#Region "Initialization"

    Private Sub Initialize()
        m_Disposed = False
        m_Closed = False

        scmdbuf = ""
        m_WhereString = ""

        lV8strComp = ""

        'set transaction from the context if available
        If Transaction Is Nothing OrElse m_SlotTransaction Then
            ' Reads the thread's transaction slot on each Open while no caller-set transaction
            ' exists, so a context transaction started later is picked up. If the slot is empty,
            ' the query runs without a transaction.
            daCurrentTransaction = CType(Threading.Thread.GetData( _
                Threading.Thread.GetNamedDataSlot(DeklaritTransaction.TransactionSlotName)), _
                IDbTransaction)
            m_SlotTransaction = True
        End If
    End Sub

#End Region

End Class
