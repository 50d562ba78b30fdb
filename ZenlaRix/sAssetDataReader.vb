' Runs a substring search over assets joined to their location, site, department, condition, type
' and category rows, and returns a live IDataReader over the matches. Callers set Order (a list of
' OrderAttribute) and, if needed, Filter and Transaction, then call Open with one search text per
' column. Each Open builds a new data store, connection and SQL text, and first closes any earlier
' run. The reader and its connection stay open until Close or Dispose, which close the reader,
' then the connection, then dispose the store. The transaction comes from the Transaction property
' or, failing that, a named thread data slot.
Option Explicit On 

Imports System
Imports System.Data
Imports Deklarit.Utils.StringUtil
Imports Deklarit.Data
Imports Microsoft.VisualBasic
Imports System.Collections

Public Class sAssetDataReader
    Implements IDisposable

    'Variables for transaction control and way of retrieving data:
    Private daCurrentTransaction As IDbTransaction
    ''' <summary>
    ''' True when daCurrentTransaction was read from the thread slot rather than set through
    ''' Transaction, so Initialize knows it may replace it.
    ''' </summary>
    Private m_SlotTransaction As Boolean
    ''' <summary>
    ''' filterCondition keeps the raw Filter text, and filterString keeps the form built from it by
    ''' QueryHelper, which Open places at the start of the WHERE clause.
    ''' </summary>
    Private filterCondition As String
    Private filterString As String
    Private filterStringCond As String
    ''' <summary>
    ''' orderString is the ORDER BY clause used by Open. reverseOrderString lists the same columns
    ''' with every direction flipped.
    ''' </summary>
    Private orderString As String
    Private reverseOrderString As String
    Private orderArray As ArrayList

    'Class BO's Variables
    'sAssetDataReader query variables
    Private scmdbuf As String
    Private m_WhereString As String
    Private m_Disposed As Boolean
    Private m_Closed As Boolean
    Private lV14strAss As String
    Private lV8strLoca As String
    Private lV9strSite As String
    Private lV10strCon As String
    Private lV11strSer As String
    Private lV12strDep As String
    Private lV13strCat As String
    Private dsDefault As Deklarit.Data.DataStore
    Private connDefault As Deklarit.Data.ReadWriteConnection
    Private cmeaAssetSelect3 As Deklarit.Data.ReadWriteCommand
    Private eaAssetSelect3 As IDataReader

    'Name of the columns that will be retrieved in the data reader
    Private Shared attributeNames() As String = {"TM1.[AssetID]", _
        "T2.[LocationName]", _
        "T3.[SiteName]", _
        "T5.[ConditionDescription]", _
        "TM1.[AssetSerialNo]", _
        "T4.[DepartmentName]", _
        "T7.[AssetCategoryDescription]", _
        "TM1.[AssetNo]", _
        "TM1.[AssetIsDisposed]"}

    ''' <summary>
    ''' Order starts as an empty list, so both order strings are empty and Open adds no ORDER BY
    ''' until Order is filled.
    ''' </summary>
    Public Sub New()
        Init_order_Eaasset()
        orderString = GetOrderString(Order, True)
        reverseOrderString = GetOrderString(Order, False)
    End Sub

    ''' <summary>
    ''' Rebuilds the per-query state. Order is read again here because callers may change it after
    ''' construction.
    ''' </summary>
    Private Sub init_reader()

        ' Calling Open a second time therefore closes the earlier reader and connection before
        ' starting a new one.
        If dsDefault IsNot Nothing AndAlso Not m_Disposed Then Dispose()
        eaAssetSelect3 = Nothing
        connDefault = Nothing

        Initialize()

        orderString = GetOrderString(Order, True)
        reverseOrderString = GetOrderString(Order, False)
        dsDefault = New Deklarit.Data.DataStore(New Deklarit.Data.SqlServer2005Handler, "System.Data.SqlClient", Configuration.ConnectionString, DeklaritTransaction.TransactionSlotName)
        m_Disposed = False
        m_Closed = True

    End Sub

    ''' <summary>
    ''' Setting a value switches off the slot lookup in Initialize. Setting Nothing lets the slot be
    ''' used again.
    ''' </summary>
    Public Property Transaction() As System.Data.IDbTransaction
        Get
            Return daCurrentTransaction
        End Get
        Set(ByVal Value As System.Data.IDbTransaction)
            daCurrentTransaction = Value
            m_SlotTransaction = False
        End Set
    End Property

    ''' <summary>
    ''' The returned reader belongs to this object, and its connection stays open until Close or
    ''' Dispose is called here.
    ''' </summary>
    Public Function Open( _
    ByVal strLocationName As String, _
    ByVal strSiteName As String, _
    ByVal strConditionDescription As String, _
    ByVal strSerialNo As String, _
    ByVal strDepartmentName As String, _
    ByVal strCategoryDescription As String, _
    ByVal strAssetNo As String, _
    ByVal boolIsDisposed As Boolean _
    ) As System.Data.IDataReader

        init_reader()
        m_Closed = False
        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)

        ' Every column test wraps its value in '%' wildcards, giving a contains-match. All tests
        ' are joined with AND, and the disposed flag must match exactly.
        m_WhereString = " WHERE " & filterString & " " & _
            " (TM1.[AssetNo] like '%' + @strAssetNo + '%') AND" & _
            " (T2.[LocationName] like '%' + @strLocationName + '%') AND" & _
            " (T3.[SiteName] like '%' + @strSiteName + '%') AND" & _
            " (T5.[ConditionDescription] like '%' + @strConditionDescription + '%') AND" & _
            " (TM1.[AssetSerialNo] like '%' + @strSerialNo + '%') AND" & _
            " (T4.[DepartmentName] like '%' + @strDepartmentName + '%') AND" & _
            " (T7.[AssetCategoryDescription] like '%' + @strCategoryDescription + '%') AND" & _
            " (TM1.[AssetIsDisposed] = @boolIsDisposed)"

        ' The inner joins drop any asset that lacks a related row. Reader ordinals 0 to 8 match
        ' the Attribute enum, and ordinals 9 to 14 carry the key IDs.
        scmdbuf = "SELECT TM1.[AssetID], T2.[LocationName], T3.[SiteName], T5.[ConditionDescription], TM1.[AssetSerialNo], T4.[DepartmentName], T7.[AssetCategoryDescription], TM1.[AssetNo], TM1.[AssetIsDisposed], TM1.[LocationID], T2.[SiteID], TM1.[DepartmentID], TM1.[ConditionID], TM1.[AssetTypeID], T6.[AssetCategoryID] FROM (((((([eaAsset] TM1 INNER JOIN [eaLocation] T2 ON T2.[LocationID] = TM1.[LocationID]) INNER JOIN [eaSite] T3 ON T3.[SiteID] = T2.[SiteID]) INNER JOIN [xDepartment] T4 ON T4.[DepartmentID] = TM1.[DepartmentID]) INNER JOIN [eaCondition] T5 ON T5.[ConditionID] = TM1.[ConditionID]) INNER JOIN [eaAssetType] T6 ON T6.[AssetTypeID] = TM1.[AssetTypeID]) INNER JOIN [eaAssetCategory] T7 ON T7.[AssetCategoryID] = T6.[AssetCategoryID])" & m_WhereString & " " & orderString & "  "

        ' Parameters are added only if the command comes back with none. Their order must match
        ' the SetParameter indexes 0 to 7 below.
        cmeaAssetSelect3 = connDefault.GetCommand(scmdbuf, False)

        'Add parameters
        If cmeaAssetSelect3.IDbCommand.Parameters.Count = 0 Then
            cmeaAssetSelect3.IDbCommand.Parameters.Add(dsDefault.GetDbParameter( _
            "@strAssetNo", DbType.String, 50))
            cmeaAssetSelect3.IDbCommand.Parameters.Add(dsDefault.GetDbParameter( _
                "@strLocationName", DbType.String, 50))
            cmeaAssetSelect3.IDbCommand.Parameters.Add(dsDefault.GetDbParameter( _
                "@strSiteName", DbType.String, 50))
            cmeaAssetSelect3.IDbCommand.Parameters.Add(dsDefault.GetDbParameter( _
                "@strConditionDescription", DbType.String, 50))
            cmeaAssetSelect3.IDbCommand.Parameters.Add(dsDefault.GetDbParameter( _
                "@strSerialNo", DbType.String, 50))
            cmeaAssetSelect3.IDbCommand.Parameters.Add(dsDefault.GetDbParameter( _
                "@strDepartmentName", DbType.String, 50))
            cmeaAssetSelect3.IDbCommand.Parameters.Add(dsDefault.GetDbParameter( _
                "@strCategoryDescription", DbType.String, 50))
            cmeaAssetSelect3.IDbCommand.Parameters.Add(dsDefault.GetDbParameter( _
                "@boolIsDisposed", DbType.Boolean))
        End If

        'Set parameters values
        lV14strAss = PadRight(RTrim(strAssetNo), 50, "%")
        lV8strLoca = PadRight(RTrim(strLocationName), 50, "%")
        lV9strSite = PadRight(RTrim(strSiteName), 50, "%")
        lV10strCon = PadRight(RTrim(strConditionDescription), 50, "%")
        lV11strSer = PadRight(RTrim(strSerialNo), 50, "%")
        lV12strDep = PadRight(RTrim(strDepartmentName), 50, "%")
        lV13strCat = PadRight(RTrim(strCategoryDescription), 50, "%")

        ' Each text was right-trimmed and padded with '%' to 50 characters, the declared parameter
        ' size. For example, "AB" becomes "AB" followed by 48 '%'. An empty text becomes 50 '%',
        ' which matches any non-null value.
        cmeaAssetSelect3.SetParameter(0, lV14strAss)
        cmeaAssetSelect3.SetParameter(1, lV8strLoca)
        cmeaAssetSelect3.SetParameter(2, lV9strSite)
        cmeaAssetSelect3.SetParameter(3, lV10strCon)
        cmeaAssetSelect3.SetParameter(4, lV11strSer)
        cmeaAssetSelect3.SetParameter(5, lV12strDep)
        cmeaAssetSelect3.SetParameter(6, lV13strCat)
        cmeaAssetSelect3.SetParameter(7, boolIsDisposed)

        cmeaAssetSelect3.ErrorMask = cmeaAssetSelect3.ErrorMask Or ErrorMask.NoRowFound

        ' IIf evaluates both branches before choosing. Within a transaction the reader uses the
        ' default behaviour; otherwise it uses the configured one.
        eaAssetSelect3 = _
        cmeaAssetSelect3.ExecuteReader(IIf(daCurrentTransaction Is Nothing, _
                Configuration.ReaderCommandBehavior, _
                CommandBehavior.Default))
        Return eaAssetSelect3

    End Function

    ''' <summary>
    ''' The flag is set first, so repeated calls do nothing. The nested Finally blocks still close
    ''' the connection and dispose the store even if closing the reader throws.
    ''' </summary>
    Public Overloads Sub Dispose() Implements IDisposable.Dispose
        If Not m_Disposed Then
            m_Disposed = True
            Try
                If eaAssetSelect3 IsNot Nothing Then eaAssetSelect3.Close()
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


    ''' <summary>
    ''' Each value indexes attributeNames and also equals the reader ordinal of that column.
    ''' </summary>
    Public Enum Attribute
        AssetID
        LocationName
        SiteName
        ConditionDescription
        AssetSerialNo
        DepartmentName
        AssetCategoryDescription
        AssetNo
        AssetIsDisposed
    End Enum

    Public Property Order() As ArrayList
        Get
            Return orderArray
        End Get
        Set(ByVal Value As ArrayList)
            orderArray = Value
        End Set
    End Property

    ''' <summary>
    ''' Resolves the SQL column text from the enum when constructed, so an out-of-range value fails
    ''' here rather than in the query.
    ''' </summary>
    Public Class OrderAttribute
        Public OrderAttributeName As Attribute
        Public OrderAttributeAscending As Boolean
        Public OrderAttributeString As String

        Public Sub New(ByVal attributeName As Attribute, ByVal ascending As Boolean)
            OrderAttributeName = attributeName
            OrderAttributeAscending = ascending
            OrderAttributeString = attributeNames(OrderAttributeName)
        End Sub

        Public Sub New(ByVal attributeName As Attribute)
            OrderAttributeName = attributeName
            OrderAttributeAscending = True
            OrderAttributeString = attributeNames(OrderAttributeName)
        End Sub
    End Class

    ''' <summary>
    ''' When AscendingOrder is True, items marked ascending get no suffix; when it is False, only
    ''' items marked descending get none. For example, [AssetNo ascending, SiteName descending] with
    ''' True gives " ORDER BY  TM1.[AssetNo],  T3.[SiteName] DESC". An empty list gives "", and a
    ''' Nothing list throws at Count.
    ''' </summary>
    Public Shared Function GetOrderString(ByVal ListOrder As ArrayList, ByVal AscendingOrder As Boolean) As String
        Dim strOrder As String = "", strComma As String = ""

        If ListOrder.Count > 0 Then strComma = " ORDER BY "
        ' Every element must be an OrderAttribute, or the loop's cast fails.
        For Each orderAttributeX As OrderAttribute In ListOrder
            If orderAttributeX.OrderAttributeAscending = AscendingOrder Then
                strOrder += strComma & " " & orderAttributeX.OrderAttributeString
            Else
                strOrder += strComma & " " & orderAttributeX.OrderAttributeString & " DESC"
            End If
            strComma = ", "
        Next
        Return strOrder
    End Function


    ''' <summary>
    ''' The derived filterString is read only by the next Open. Until Filter is set it is Nothing,
    ''' which joins into the SQL as an empty string.
    ''' </summary>
    Public Property Filter() As String
        Get
            Return filterCondition
        End Get
        Set(ByVal Value As String)
            filterCondition = Value
            filterString = QueryHelper.AddFilterString(filterCondition)
        End Set
    End Property

    Private Sub Init_order_Eaasset()
        Order = New ArrayList
    End Sub

    Public Shared Function GetAttributeName(ByVal attribute As Attribute) As String
        Return attributeNames(attribute)
    End Function

    ''' <summary>
    ''' Disposes the data store, which owns the connection taken in Open.
    ''' </summary>
    Protected Sub Cleanup()
        If dsDefault IsNot Nothing Then dsDefault.Dispose()
    End Sub

    ''' <summary>
    ''' Resets the query text and padded values so nothing carries over from a previous Open.
    ''' </summary>
    Private Sub Initialize()
        m_Disposed = False
        m_Closed = False

        scmdbuf = ""
        m_WhereString = ""
        lV14strAss = ""
        lV8strLoca = ""
        lV9strSite = ""
        lV10strCon = ""
        lV11strSer = ""
        lV12strDep = ""
        lV13strCat = ""

        ' The thread-slot transaction is used only when none was set through Transaction, so
        ' an explicit transaction takes priority. The slot is read again on each call.
        If Transaction Is Nothing OrElse m_SlotTransaction Then
            daCurrentTransaction = System.Threading.Thread.GetData(System.Threading.Thread.GetNamedDataSlot(DeklaritTransaction.TransactionSlotName))
            m_SlotTransaction = True
        End If
    End Sub

End Class
