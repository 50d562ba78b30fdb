' Opens a data reader over eaAssetCategory rows that match a description substring and an active
' flag, with an optional Filter and an ORDER BY built from Order. Open first tears down any
' earlier reader through init_reader, then builds a new data store, connection and command and
' returns the live IDataReader. The reader stays tied to this object: Close or Dispose closes the
' reader, then the connection, then disposes the data store, and a later Open starts again from
' scratch.
Imports System.Collections

Public Class vwAssetCategoryDataReader
	Implements IDisposable
    Private daCurrentTransaction As System.Data.IDbTransaction
    ''' <summary>
    ''' True when daCurrentTransaction came from the thread data slot rather than from the
    ''' Transaction setter, in which case Initialize reads the slot again on each Open.
    ''' </summary>
    Private m_SlotTransaction As Boolean

#Region "Properties"

	Private filterCondition As String, filterString As String, filterStringCond As String
	Private orderString As String
    Private reverseOrderString As String
    Private orderArray As ArrayList
    Private scmdbuf As String, m_WhereString As String
    ''' <summary>
    ''' m_Disposed stops Dispose from running twice; Initialize clears it so an instance can be
    ''' opened again after Close.
    ''' </summary>
    Private m_Disposed As Boolean, m_Closed As Boolean
    Private lV8strAsse As String

#End Region

    ''' <summary>
    ''' Order is empty here, so both order strings are empty; init_reader recomputes them on every
    ''' Open.
    ''' </summary>
    Public Sub New()
        Init_order_Eaassetcategory()
		orderString = GetOrderString(Order, True)
        reverseOrderString = GetOrderString(Order, False)
    End Sub

	''' <summary>
	''' Dispose closes whatever a previous Open left open. A new DataStore is needed because Cleanup
	''' disposed the old one. Order must be set before Open, because the order strings are rebuilt
	''' here.
	''' </summary>
	Private Sub init_reader()
		Dispose()
		eaAssetCategorySelect3 = Nothing
		connDefault = Nothing
		Initialize()
		orderString = GetOrderString(Order, True)
		reverseOrderString = GetOrderString(Order, False)
        dsDefault = New Deklarit.Data.DataStore(New Deklarit.Data.SqlServer2005Handler(), "System.Data.SqlClient", Configuration.ConnectionString, DeklaritTransaction.TransactionSlotName)
		m_Disposed = false
		m_Closed = true
	End Sub

	Public Property Transaction() As System.Data.IDbTransaction
		Get
			Return daCurrentTransaction
		End Get
        Set(ByVal Value As System.Data.IDbTransaction)
            daCurrentTransaction = Value
            ' An explicit value sticks, because clearing the flag stops Initialize from replacing
            ' it with the thread-slot transaction.
            m_SlotTransaction = False
        End Set
    End Property

	Public Function Open( ByVal strAssetCategoryDescription as String , ByVal boolIsActive as Boolean ) As System.Data.IDataReader
		init_reader()
		m_Closed = false
		connDefault = dsDefault.GetReadWriteConnection( daCurrentTransaction)

        ' Build WHERE clause
        m_WhereString = " WHERE " & filterString & "  (TM1.[AssetCategoryDescription] like '%' + @strAssetCategoryDescription + '%') AND (TM1.[AssetCategoryIsActive] = @boolIsActive)"

        scmdbuf = "SELECT TM1.[AssetCategoryID], TM1.[AssetCategoryDescription], TM1.[AssetCategoryIsActive] FROM [eaAssetCategory] TM1" & m_WhereString & " " & orderString & "  "

        cmeaAssetCategorySelect3 = connDefault.GetCommand(scmdbuf, False)
        If cmeaAssetCategorySelect3.IDbCommand.Parameters.Count = 0 Then
            cmeaAssetCategorySelect3.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@strAssetCategoryDescription", DbType.String, 50))
            cmeaAssetCategorySelect3.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@boolIsActive", DbType.Boolean))
        End If
        ' The trimmed description goes through PadRight with length 50 and '%', matching the
        ' parameter size; the LIKE pattern adds '%' on both sides.
        lV8strAsse = Deklarit.Utils.StringUtil.PadRight(Deklarit.Utils.StringUtil.RTrim(strAssetCategoryDescription), 50, "%")
        cmeaAssetCategorySelect3.SetParameter(0, lV8strAsse)
        cmeaAssetCategorySelect3.SetParameter(1, boolIsActive)
        cmeaAssetCategorySelect3.ErrorMask = cmeaAssetCategorySelect3.ErrorMask Or Deklarit.Data.ErrorMask.NoDataFound
        ' Uses Configuration.ReaderCommandBehavior when there is no transaction and
        ' CommandBehavior.Default inside one.
        eaAssetCategorySelect3 = cmeaAssetCategorySelect3.ExecuteReader(CType(IIf(daCurrentTransaction Is Nothing, Configuration.ReaderCommandBehavior, CommandBehavior.Default), CommandBehavior))
        ' The caller reads from this reader but should release it through Close or Dispose on this
        ' object, so the connection and data store are released too.
        Return eaAssetCategorySelect3
    End Function

	Private dsDefault As Deklarit.Data.DataStore
	Private connDefault As Deklarit.Data.ReadWriteConnection
    Private cmeaAssetCategorySelect3 As Deklarit.Data.ReadWriteCommand
    Private eaAssetCategorySelect3 As System.Data.IDataReader
    

	''' <summary>
	''' The nested Finally blocks make the connection close and Cleanup run even when closing the
	''' reader throws.
	''' </summary>
	Public Sub Dispose() Implements IDisposable.Dispose
		' Check to see if Dispose has already been called.
		If Not(m_Disposed) Then
			m_Disposed = True
			Try
				If eaAssetCategorySelect3 IsNot Nothing Then eaAssetCategorySelect3.Close()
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

	Public Property Order() As ArrayList
		Get
			Return orderArray
		End Get
		Set(ByVal Value As ArrayList)
			orderArray = Value
    	End Set
	End Property

    ''' <summary>
    ''' Same ORDER BY builder as the adapter's; an empty Order gives "".
    ''' </summary>
    Public Shared Function GetOrderString(ByVal ListOrder As ArrayList, ByVal AscendingOrder As Boolean) As String
        Dim oa As OrderAttribute
        Dim sOrder As String = ""
        Dim osep As String = ""
        If ListOrder.Count > 0 Then
            osep = " ORDER BY "
        End If
        For Each oa In ListOrder
            If oa.OrderAttributeAscending = AscendingOrder Then
                sOrder = sOrder & osep & " " & oa.OrderAttributeString
            Else
                sOrder = sOrder & osep & " " & oa.OrderAttributeString & " DESC"
            End If
            osep = ", "
        Next
        Return sOrder
    End Function

    ''' <summary>
    ''' Indexed by Attribute values, so the entries must stay in the enum's order.
    ''' </summary>
    Private Shared attributeNames As String() = { _
    "TM1.[AssetCategoryID]", _
    "TM1.[AssetCategoryDescription]", _
    "TM1.[AssetCategoryIsActive]" _
    }

    Public Property Filter() As String
        Get
            Return filterCondition
        End Get
        Set(ByVal Value As String)
            filterCondition = Value
            filterString = Deklarit.Data.QueryHelper.AddFilterString(filterCondition)
        End Set
    End Property
    Private Sub Init_order_Eaassetcategory()
        Order = New ArrayList()
    End Sub

	Public Enum Attribute
		AssetCategoryID
		AssetCategoryDescription
		AssetCategoryIsActive
	End Enum

    Public Shared Function GetAttributeName(ByVal attributeValue As Attribute) As String
        Return attributeNames(attributeValue)
    End Function

	Public Class OrderAttribute
	Public OrderAttributeName as Attribute
	Public OrderAttributeAscending As Boolean
	Public OrderAttributeString As String
	 Public Sub New(ByVal attributeName As Attribute, ByVal ascending As Boolean)
	         Me.OrderAttributeName = attributeName
	         Me.OrderAttributeAscending = ascending
        Me.OrderAttributeString = attributeNames(Me.OrderAttributeName)
    End Sub

	 Public Sub New(ByVal attributeName As Attribute)
	         Me.OrderAttributeName = attributeName
	         Me.OrderAttributeAscending = True
		Me.OrderAttributeString = attributeNames(Me.OrderAttributeName)
    End Sub
	End Class


	''' <summary>
	''' dsDefault is Nothing until the first Open, hence the check.
	''' </summary>
	Protected Sub Cleanup()
		If dsDefault IsNot Nothing Then dsDefault.Dispose()
	End Sub


	''' <summary>
	''' The thread-slot transaction is read only while no Transaction was set, and it is read again
	''' on later calls to Open.
	''' </summary>
	Private Sub Initialize()

        m_Disposed = False
        m_Closed = False
		scmdbuf = ""
        m_WhereString = ""
        lV8strAsse = ""
        If Transaction Is Nothing OrElse m_SlotTransaction Then
            daCurrentTransaction = DirectCast( System.Threading.Thread.GetData(System.Threading.Thread.GetNamedDataSlot(DeklaritTransaction.TransactionSlotName)) , System.Data.IDbTransaction)
            m_SlotTransaction = True
        End If
    End Sub

End Class
