' Loads eaDepreciation rows for one AssetID into a typed vwDepreciationByAssetNoDataSet, acting as
' a read-only IDataAdapter. Every Fill and FillPage path ends in executePrivate, which builds a
' SELECT from the stored asset id, the Filter text and the Order list. It reads each row into
' shared per-row fields and adds it to the set as an accepted row. The asset id travels through
' fillDataParameters, so the overloads without an id reuse the one from the last call that took
' one. Every Fill and FillPage returns 0, GetRecordCount runs a separate COUNT query, and Update
' throws.
Imports System
Imports System.Data
Imports System.Data.Common
Imports System.Collections
Imports System.Threading

Imports Microsoft.VisualBasic

Imports Deklarit.Data
Imports Deklarit.Model
Public Class vwDepreciationByAssetNoDataAdapter
  Implements IDataAdapter
  Implements IvwDepreciationByAssetNoDataAdapter


#Region "Private members declarations"


  ''' <summary>
  ''' Target set for the current fill; the DataSet overloads point it at either the caller's typed
  ''' set or a temporary one that is later merged.
  ''' </summary>
  Private vwDepreciationByAssetNoSet As vwDepreciationByAssetNoDataSet
  ''' <summary>
  ''' Transaction passed to GetReadWriteConnection; when left unset, Initialize fills it from the
  ''' thread slot.
  ''' </summary>
  Private daCurrentTransaction As IDbTransaction
  ' Specifies filter condition and its string representation
  Private filterCondition As String
  ''' <summary>
  ''' Text produced by QueryHelper.AddFilterString, concatenated directly after WHERE in
  ''' executePrivate.
  ''' </summary>
  Private filterString As String
  Private filterStringCond As String
  ' Specifies arraylist of orderings and the string representation 
  Private orderString As String
    ''' <summary>
    ''' ORDER BY text with every direction flipped, rebuilt alongside orderString on each fill.
    ''' </summary>
    Private reverseOrderString As String
    ''' <summary>
    ''' List of OrderAttribute items; the constructor seeds it with AssetID ascending.
    ''' </summary>
    Private orderArray As ArrayList
  ' Data parameters used in the last Fill method
  Private fillDataParameters() As DbParameter

  ''' <summary>
  ''' Row currently being populated; executePrivate creates it and AddRowEadepreciation adds and
  ''' accepts it.
  ''' </summary>
  Private roweaDepreciation As vwDepreciationByAssetNoDataSet.eaDepreciationRow

  ' Local variables for fill parameters

  Private AV8intAsse As Integer ' Parameter for fill
  ''' <summary>
  ''' Result of the last COUNT query, reset to 0 by Initialize.
  ''' </summary>
  Private m_RecordCount As Integer


  ''' <summary>
  ''' Scratch values for one result row, overwritten for every row read in executePrivate.
  ''' </summary>
  Private m_DepreciationPeriod As Integer
  Private m_DepreciationID As Int64
  Private m_AssetID As Int64
  Private m_DepreciationPurchaseCost As Decimal
  Private m_DepreciationSalvageValue As Decimal
  Private m_DepreciationCurrentValue As Decimal

  Private scmdbuf As String
  Private m_WhereString As String
  Private sWhereSep As String

  ' Local variables used in the execute method

  Private m_DepreciationPurchaseDate As Date
  Private m_DepreciationLastDepreciationDate As Date

  ''' <summary>
  ''' Null flags handed to the Db getters for the matching column; when a flag is set, the row gets
  ''' DBNull instead of the scratch value.
  ''' </summary>
  Private m__DepreciationPurchaseOrderIsNull As Boolean
  Private m__DepreciationPurchaseDateIsNull As Boolean
  Private m__DepreciationPurchaseCostIsNull As Boolean
  Private m__DepreciationSalvageValueIsNull As Boolean
  Private m__DepreciationIDIsNull As Boolean
  Private m__DepreciationPeriodIsNull As Boolean
  Private m__DepreciationCurrentValueIsNull As Boolean
  Private m__DepreciationLastDepreciationDateIsNull As Boolean
  Private m__AssetIDIsNull As Boolean
  Private m_DepreciationPurchaseOrder As String

  ''' <summary>
  ''' One DataStore per adapter, built when the instance is created for SQL Server 2005 on
  ''' Configuration.ConnectionString; fills and counts take their connection from it, and Cleanup
  ''' disposes it at the end of each.
  ''' </summary>
  Private dsDefault As New DataStore(New SqlServer2005Handler, "System.Data.SqlClient", Configuration.ConnectionString, DeklaritTransaction.TransactionSlotName)

    Private resourceManager As System.Resources.ResourceManager
    Private resourceManagerTables As System.Resources.ResourceManager
    ' Data access components for SelectDA
    Private connDefault As ReadWriteConnection
    ''' <summary>
    ''' Command and reader pair for the COUNT query; the second pair serves the row query.
    ''' </summary>
    Private cmeaDepreciationSelect1 As ReadWriteCommand
    Private eaDepreciationSelect1 As IDataReader
    Private cmeaDepreciationSelect2 As ReadWriteCommand
    Private eaDepreciationSelect2 As IDataReader

#End Region

#Region "Enumerations and attributes"
  ' Enumeration used for specifying ordering attributes

  Public Enum Attribute
    ''' <summary>
    ''' Member order must match attributeNames, because an Attribute's numeric value indexes that
    ''' array.
    ''' </summary>
    AssetID
    DepreciationPurchaseOrder
    DepreciationPurchaseDate
    DepreciationPurchaseCost
    DepreciationSalvageValue
    DepreciationID
    DepreciationPeriod
    DepreciationCurrentValue
    DepreciationLastDepreciationDate
  End Enum

  ''' <summary>
  ''' Indexed by Attribute value, for example Attribute.DepreciationID is 5 and maps to
  ''' "TM1.[DepreciationID]"; the TM1 prefix matches the alias used in the row queries.
  ''' </summary>
  Private Shared attributeNames() As String = {"TM1.[AssetID]", "TM1.[DepreciationPurchaseOrder]", "TM1.[DepreciationPurchaseDate]", "TM1.[DepreciationPurchaseCost]", "TM1.[DepreciationSalvageValue]", "TM1.[DepreciationID]", "TM1.[DepreciationPeriod]", "TM1.[DepreciationCurrentValue]", "TM1.[DepreciationLastDepreciationDate]"}

  ''' <summary>
  ''' One ORDER BY term: the column, its direction, and the column text looked up once in
  ''' attributeNames when the item is created.
  ''' </summary>
  Public Class OrderAttribute
    Public OrderAttributeName As vwDepreciationByAssetNoDataAdapter.Attribute
    Public OrderAttributeAscending As Boolean
    Public OrderAttributeString As String

    Public Sub New(ByVal orderAttributeName As vwDepreciationByAssetNoDataAdapter.Attribute, ByVal orderAttributeAscending As Boolean)
      Me.OrderAttributeName = orderAttributeName
      Me.OrderAttributeAscending = orderAttributeAscending
      Me.OrderAttributeString = attributeNames(Me.OrderAttributeName)
    End Sub

    ''' <summary>
    ''' Defaults to ascending.
    ''' </summary>
    Public Sub New(ByVal orderAttributeName As vwDepreciationByAssetNoDataAdapter.Attribute)
      Me.New(orderAttributeName, True)
    End Sub

  End Class

#End Region

#Region "Constructors"
  ''' <summary>
  ''' Seeds the default order and precomputes the order strings; Fill and FillPage rebuild them, so
  ''' later changes to Order still apply.
  ''' </summary>
  Public Sub New()
    MyBase.New()
    Me.Init_order_Eadepreciation()
    Me.orderString = GetOrderString(Order, True)
    Me.reverseOrderString = GetOrderString(Order, False)
  End Sub

#End Region

#Region "Transaction support"

  ''' <summary>
  ''' Setting this before a fill overrides the thread-slot lookup in Initialize.
  ''' </summary>
  Public Property Transaction() As IDbTransaction
    Get
      Return Me.daCurrentTransaction
    End Get
    Set(ByVal Value As IDbTransaction)
      Me.daCurrentTransaction = Value
    End Set
  End Property
#End Region

#Region "ListOrder"
  Public Property Order() As ArrayList
    Get
      Return Me.orderArray
    End Get
    Set(ByVal Value As ArrayList)
      Me.orderArray = Value
    End Set
  End Property

  ''' <summary>
  ''' AscendingOrder True keeps each item's direction and False flips it. Example: [AssetID
  ''' ascending, DepreciationPeriod descending] with True gives " ORDER BY  TM1.[AssetID],
  ''' TM1.[DepreciationPeriod] DESC"; with False the DESC moves to AssetID. An empty list yields "".
  ''' </summary>
  Public Shared Function GetOrderString(ByVal ListOrder As ArrayList, ByVal AscendingOrder As Boolean) As String
    Dim orderItem As vwDepreciationByAssetNoDataAdapter.OrderAttribute
    Dim orderString As String = ""
    Dim separator As String = ""

    If ListOrder.Count > 0 Then separator = " ORDER BY "
    For Each orderItem In ListOrder
      If (orderItem.OrderAttributeAscending = AscendingOrder) Then
        orderString = orderString & separator & " " & orderItem.OrderAttributeString
      Else
        orderString = orderString & separator & " " & orderItem.OrderAttributeString & " DESC"
      End If
      separator = ", "
    Next orderItem
    Return (orderString)
  End Function
#End Region

#Region "IDataAdapter Interface Implementation"

  ''' <summary>
  ''' Fixed value; the setter ignores what it is given.
  ''' </summary>
  Property MissingMappingAction() As MissingMappingAction Implements IDataAdapter.MissingMappingAction
    Get
      Return (System.Data.MissingMappingAction.Passthrough)
    End Get
    Set(ByVal Value As MissingMappingAction)
    End Set
  End Property

  ''' <summary>
  ''' Fixed value; the setter ignores what it is given.
  ''' </summary>
  Property MissingSchemaAction() As MissingSchemaAction Implements IDataAdapter.MissingSchemaAction
    Get
      Return (System.Data.MissingSchemaAction.Ignore)
    End Get
    Set(ByVal Value As MissingSchemaAction)
    End Set
  End Property

  ''' <summary>
  ''' Returns a new empty collection on each call, so mappings added to it are not kept.
  ''' </summary>
  ReadOnly Property TableMappings() As ITableMappingCollection Implements IDataAdapter.TableMappings
    Get
      Return New DataTableMappingCollection()
    End Get
  End Property

  ''' <summary>
  ''' Hands back the set's existing tables unchanged; schemaType is not used and no schema is read
  ''' from the database.
  ''' </summary>
  Public Overridable Function FillSchema(ByVal dataSet As DataSet, ByVal schemaType As SchemaType) As DataTable() Implements IDataAdapter.FillSchema
    Dim dataTableArray(dataSet.Tables.Count - 1) As DataTable
    dataSet.Tables.CopyTo(dataTableArray, 0)
    Return dataTableArray
  End Function

  ''' <summary>
  ''' Always throws: rows are loaded and accepted but never written back through this adapter.
  ''' </summary>
  Public Overridable Function Update(ByVal dataSet As DataSet) As Integer Implements IDataAdapter.Update
    Throw New InvalidOperationException
  End Function

  ''' <summary>
  ''' Lazily creates the single Int32 parameter named intAssetID through the SqlClient provider
  ''' factory; later calls return the same array, holding the last id set by SetFillParameters.
  ''' </summary>
  Public Overridable Function GetFillParameters() As IDataParameter() Implements IDataAdapter.GetFillParameters
    If (fillDataParameters Is Nothing) Then
      Dim factory As DbProviderFactory = System.Data.Common.DbProviderFactories.GetFactory("System.Data.SqlClient")
      Dim dbParameter0 As DbParameter = factory.CreateParameter
      dbParameter0.ParameterName = "intAssetID"
      dbParameter0.DbType = DbType.Int32
      fillDataParameters = New DbParameter() {dbParameter0}
    End If
    Return fillDataParameters
  End Function

  ''' <summary>
  ''' Records the id in the fill parameter so the id-less Fill and FillPage overloads can reuse it.
  ''' </summary>
  Private Sub SetFillParameters(ByVal intAssetID As Integer)
    If (fillDataParameters Is Nothing) Then
      GetFillParameters()
    End If
    fillDataParameters(0).Value = intAssetID
  End Sub

#End Region

#Region "FillDataSet"
  ''' <summary>
  ''' Resets state, opens the connection under the current transaction, and reads every matching row
  ''' (maxRows -1 means no limit). Cleanup runs even when the query fails.
  ''' </summary>
  Public Overridable Function Fill(ByVal dataSet As vwDepreciationByAssetNoDataSet, ByVal intAssetID As Integer) As Integer Implements IvwDepreciationByAssetNoDataAdapter.Fill

    Me.Initialize()
    Me.connDefault = Me.dsDefault.GetReadWriteConnection(Me.daCurrentTransaction)
    Me.vwDepreciationByAssetNoSet = dataSet
    SetFillParameters(intAssetID)
    AV8intAsse = intAssetID ' Save parameters local
    Me.orderString = GetOrderString(Order, True)
    Me.reverseOrderString = GetOrderString(Order, False)
    Try
      Me.executePrivate(0, -1)
    Finally
      Cleanup()
    End Try

    Return (0)

  End Function

  ''' <summary>
  ''' Same as Fill, but passes startRow and maxRows through to executePrivate for paging.
  ''' </summary>
  Public Overridable Function FillPage(ByVal dataSet As vwDepreciationByAssetNoDataSet, ByVal intAssetID As Integer, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer Implements IvwDepreciationByAssetNoDataAdapter.FillPage
    Me.Initialize()
    Me.connDefault = Me.dsDefault.GetReadWriteConnection(Me.daCurrentTransaction)
    Me.vwDepreciationByAssetNoSet = dataSet
    SetFillParameters(intAssetID)
    AV8intAsse = intAssetID ' Save parameters local
    Me.orderString = GetOrderString(Order, True)
    Me.reverseOrderString = GetOrderString(Order, False)
    Try
      Me.executePrivate(startRow, maxRows)
    Finally
      Cleanup()
    End Try

    Return (0)
  End Function


  ''' <summary>
  ''' Also stores the id as the fill parameter, so a later id-less Fill uses it.
  ''' </summary>
  Public Overridable Function GetRecordCount(ByVal intAssetID As Integer) As Integer Implements IvwDepreciationByAssetNoDataAdapter.GetRecordCount

    Try

      SetFillParameters(intAssetID)

      Return GetInternalRecordCount(intAssetID)

    Finally
      ' Clean up generated data objects.
      Cleanup()
    End Try

  End Function

  ''' <summary>
  ''' Counts the asset's rows in eaDepreciation directly; unlike executePrivate it uses neither the
  ''' Filter text nor the ordering. The parameter is added only when the command has none.
  ''' </summary>
  Private Function GetInternalRecordCount(ByVal intAssetID As Integer) As Integer


    Me.connDefault = Me.dsDefault.GetReadWriteConnection(Me.daCurrentTransaction)

    Dim sWhere As String
    sWhere = " WHERE [AssetID] = @intAssetID"

    scmdbuf = "SELECT COUNT(*) FROM [eaDepreciation]" & sWhere & "  "
    Me.cmeaDepreciationSelect1 = Me.connDefault.GetCommand(scmdbuf, False)
    If Me.cmeaDepreciationSelect1.IDbCommand.Parameters.Count = 0 Then
      Me.cmeaDepreciationSelect1.IDbCommand.Parameters.Add(Me.dsDefault.GetDbParameter("@intAssetID", DbType.Int32))
    End If
    Me.cmeaDepreciationSelect1.SetParameter(0, intAssetID)
    Me.cmeaDepreciationSelect1.ErrorMask = Me.cmeaDepreciationSelect1.ErrorMask Or ErrorMask.DataTruncation
    Me.eaDepreciationSelect1 = Me.cmeaDepreciationSelect1.FetchData()

    ' COUNT(*) gives a single value; a DBNull there maps to 0.
    If Me.eaDepreciationSelect1.IsDBNull(0) Then
      m_RecordCount = 0
    Else
      m_RecordCount = Me.eaDepreciationSelect1.GetInt32(0)
    End If

    Me.eaDepreciationSelect1.Close()


    Return m_RecordCount
  End Function

  ''' <summary>
  ''' Fills the caller's set directly when it is the typed set; otherwise fills a new typed set with
  ''' the stored asset id and merges it into the caller's set.
  ''' </summary>
  Public Overridable Function Fill(ByVal dataSet As DataSet) As Integer Implements IDataAdapter.Fill, IvwDepreciationByAssetNoDataAdapter.Fill
    Me.vwDepreciationByAssetNoSet = TryCast(dataSet, vwDepreciationByAssetNoDataSet)
    If Not Me.vwDepreciationByAssetNoSet Is Nothing Then
      Return Fill(Me.vwDepreciationByAssetNoSet)
    Else
      Me.vwDepreciationByAssetNoSet = New vwDepreciationByAssetNoDataSet
      Fill(Me.vwDepreciationByAssetNoSet)
      dataSet.Merge(Me.vwDepreciationByAssetNoSet)
      Return (0)
    End If
  End Function

  Public Overridable Function FillPage(ByVal dataSet As DataSet, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer Implements IvwDepreciationByAssetNoDataAdapter.FillPage
    Me.vwDepreciationByAssetNoSet = TryCast(dataSet, vwDepreciationByAssetNoDataSet)
    If Not Me.vwDepreciationByAssetNoSet Is Nothing Then
      Return FillPage(Me.vwDepreciationByAssetNoSet, startRow, maxRows)
    Else
      Me.vwDepreciationByAssetNoSet = New vwDepreciationByAssetNoDataSet
      FillPage(Me.vwDepreciationByAssetNoSet, startRow, maxRows)
      dataSet.Merge(Me.vwDepreciationByAssetNoSet)
      Return (0)
    End If
  End Function

  ''' <summary>
  ''' Needs fillDataParameters from an earlier id-taking call or from GetFillParameters; with no
  ''' parameter array it throws ArgumentException. The stored value is parsed back to Integer.
  ''' </summary>
  Public Overridable Function Fill(ByVal dataSet As vwDepreciationByAssetNoDataSet) As Integer Implements IvwDepreciationByAssetNoDataAdapter.Fill
    If Not Me.fillDataParameters Is Nothing Then
      ' add the parameters here
      Fill(dataSet, Integer.Parse(Me.fillDataParameters(0).Value.ToString()))
    Else
      Throw New ArgumentException
    End If
    Return (0)
  End Function

  ''' <summary>
  ''' Paged counterpart of the id-less Fill, with the same ArgumentException when no parameter array
  ''' exists.
  ''' </summary>
  Public Overridable Function FillPage(ByVal dataSet As vwDepreciationByAssetNoDataSet, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer Implements IvwDepreciationByAssetNoDataAdapter.FillPage
    If Not Me.fillDataParameters Is Nothing Then
      ' add the parameters here
      FillPage(dataSet, Integer.Parse(Me.fillDataParameters(0).Value.ToString()), startRow, maxRows)
    Else
      Throw New ArgumentException
    End If
    Return (0)
  End Function


  ''' <summary>
  ''' Relies on AV8intAsse, filterString, orderString and connDefault being set by the caller. A
  ''' negative maxRows gives a plain SELECT, startRow 0 uses TOP, and any other start wraps the
  ''' query in ROW_NUMBER paging.
  ''' </summary>
  Public Sub executePrivate(ByVal startRow As Integer, ByVal maxRows As Integer)
    ' Check filter
    ' The text produced from Filter is placed between WHERE and the asset condition. An unset
    ' filter concatenates as an empty string.
    Me.m_WhereString = " WHERE " & Me.filterString & "  TM1.[AssetID] = @intAssetID"

    ' Use MSSQL Top option if startRow = 0 and maxRows specified

    If maxRows >= 0 Then
      ' Example: startRow 0 and maxRows 20 give SELECT TOP 20 with the ORDER BY from orderString.
      If startRow = 0 Then
        Me.scmdbuf = "SELECT TOP " & maxRows.ToString & "  TM1.[DepreciationPurchaseOrder], TM1.[DepreciationPurchaseDate], TM1.[DepreciationPurchaseCost], TM1.[DepreciationSalvageValue], TM1.[DepreciationID], TM1.[DepreciationPeriod], TM1.[DepreciationCurrentValue], TM1.[DepreciationLastDepreciationDate], TM1.[AssetID] " & " FROM [eaDepreciation] TM1" & m_WhereString & "" & orderString & ""
      Else

        ' m_WhereString begins with WHERE at this point, so after trimming it never equals the
        ' empty string and sWhereSep becomes " AND ".
        If m_WhereString.TrimEnd("  ") = "".TrimEnd("  ") Then
          sWhereSep = " WHERE "
        Else
          sWhereSep = " AND "
        End If

        ' ROW_NUMBER takes orderString as its ORDER BY, and the outer filter keeps 1-based
        ' numbers: startRow 10 and maxRows 5 give BETWEEN 11 AND 15, the 11th to 15th rows.
        Me.scmdbuf = " SELECT * FROM ( " & _
        "SELECT  TM1.[DepreciationPurchaseOrder], TM1.[DepreciationPurchaseDate], TM1.[DepreciationPurchaseCost], TM1.[DepreciationSalvageValue], TM1.[DepreciationID], TM1.[DepreciationPeriod], TM1.[DepreciationCurrentValue], TM1.[DepreciationLastDepreciationDate], TM1.[AssetID], ROW_NUMBER() OVER  ( " & _
         orderString & " ) AS DK_PAGENUM  " & _
        " FROM [eaDepreciation] TM1 " & m_WhereString & _
        " ) AS DK_PAGE WHERE DK_PAGENUM BETWEEN " & (startRow + 1).ToString & " AND " & (startRow + maxRows).ToString

      End If
    Else
      ' Negative maxRows: every matching row, in Order.
      Me.scmdbuf = "SELECT TM1.[DepreciationPurchaseOrder], TM1.[DepreciationPurchaseDate], TM1.[DepreciationPurchaseCost], TM1.[DepreciationSalvageValue], TM1.[DepreciationID], TM1.[DepreciationPeriod], TM1.[DepreciationCurrentValue], TM1.[DepreciationLastDepreciationDate], TM1.[AssetID]" & " FROM [eaDepreciation] TM1" & m_WhereString & "" & orderString & " "
    End If

    ' The parameter is added only if the command has none, then bound to the stored asset id.
    Me.cmeaDepreciationSelect2 = Me.connDefault.GetCommand(scmdbuf, False)
    If Me.cmeaDepreciationSelect2.IDbCommand.Parameters.Count = 0 Then
      Me.cmeaDepreciationSelect2.IDbCommand.Parameters.Add(Me.dsDefault.GetDbParameter("@intAssetID", DbType.Int32))
    End If
    Me.cmeaDepreciationSelect2.SetParameter(0, AV8intAsse)
    Me.cmeaDepreciationSelect2.ErrorMask = Me.cmeaDepreciationSelect2.ErrorMask Or ErrorMask.DataTruncation
    Me.eaDepreciationSelect2 = Me.cmeaDepreciationSelect2.FetchData()

    Dim i As Int32 = 0
    ' i counts copied rows. With maxRows -1 it never equals maxRows, so the loop runs until rows
    ' run out; with maxRows 0 it does not run at all. Each pass ends by calling Read and storing
    ' the result in HasMoreRows.
    While (Me.cmeaDepreciationSelect2.HasMoreRows And i <> maxRows)
      ' Ordinals 0 to 8 follow the column order of the three SELECT texts above, so those texts
      ' must keep that order.
      m_DepreciationPurchaseOrder = Me.dsDefault.Db.GetString(Me.eaDepreciationSelect2, 0, m__DepreciationPurchaseOrderIsNull)
      m_DepreciationPurchaseDate = Me.dsDefault.Db.GetDateTime(Me.eaDepreciationSelect2, 1, m__DepreciationPurchaseDateIsNull)
      m_DepreciationPurchaseCost = Me.dsDefault.Db.GetDecimal(Me.eaDepreciationSelect2, 2, m__DepreciationPurchaseCostIsNull)
      m_DepreciationSalvageValue = Me.dsDefault.Db.GetDecimal(Me.eaDepreciationSelect2, 3, m__DepreciationSalvageValueIsNull)
      m_DepreciationID = Me.dsDefault.Db.GetInt64(Me.eaDepreciationSelect2, 4, m__DepreciationIDIsNull)
      m_DepreciationPeriod = Me.dsDefault.Db.GetInt32(Me.eaDepreciationSelect2, 5, m__DepreciationPeriodIsNull)
      m_DepreciationCurrentValue = Me.dsDefault.Db.GetDecimal(Me.eaDepreciationSelect2, 6, m__DepreciationCurrentValueIsNull)
      m_DepreciationLastDepreciationDate = Me.dsDefault.Db.GetDateTime(Me.eaDepreciationSelect2, 7, m__DepreciationLastDepreciationDateIsNull)
      m_AssetID = Me.dsDefault.Db.GetInt64(Me.eaDepreciationSelect2, 8, m__AssetIDIsNull)

      roweaDepreciation = vwDepreciationByAssetNoSet.eaDepreciation.NeweaDepreciationRow

      ' IIf evaluates both arguments, then picks DBNull when the column's flag is set.
      roweaDepreciation("DepreciationPurchaseOrder") = IIf(m__DepreciationPurchaseOrderIsNull, System.Convert.DBNull, m_DepreciationPurchaseOrder)
      roweaDepreciation("DepreciationPurchaseDate") = IIf(m__DepreciationPurchaseDateIsNull, System.Convert.DBNull, m_DepreciationPurchaseDate)
      roweaDepreciation("DepreciationPurchaseCost") = IIf(m__DepreciationPurchaseCostIsNull, System.Convert.DBNull, m_DepreciationPurchaseCost)
      roweaDepreciation("DepreciationSalvageValue") = IIf(m__DepreciationSalvageValueIsNull, System.Convert.DBNull, m_DepreciationSalvageValue)
      roweaDepreciation("DepreciationID") = IIf(m__DepreciationIDIsNull, System.Convert.DBNull, m_DepreciationID)
      roweaDepreciation("DepreciationPeriod") = IIf(m__DepreciationPeriodIsNull, System.Convert.DBNull, m_DepreciationPeriod)
      roweaDepreciation("DepreciationCurrentValue") = IIf(m__DepreciationCurrentValueIsNull, System.Convert.DBNull, m_DepreciationCurrentValue)
      roweaDepreciation("DepreciationLastDepreciationDate") = IIf(m__DepreciationLastDepreciationDateIsNull, System.Convert.DBNull, m_DepreciationLastDepreciationDate)

      AddRowEadepreciation()

      i = i + 1
      Me.cmeaDepreciationSelect2.HasMoreRows = Me.eaDepreciationSelect2.Read()

    End While
    ' Close data reader
    Me.eaDepreciationSelect2.Close()
    ' Disposes the DataStore here; Fill and FillPage call Cleanup again in their Finally blocks.
    Cleanup()

  End Sub

  Protected Sub Cleanup()
    Me.dsDefault.Dispose()
  End Sub

  ''' <summary>
  ''' AcceptChanges marks the new row Unchanged, so the set holds no pending inserts after a fill.
  ''' </summary>
  Private Sub AddRowEadepreciation()
    ' Add Eadepreciation row to DataSet 
    Me.vwDepreciationByAssetNoSet.eaDepreciation.AddeaDepreciationRow(roweaDepreciation)
    ' Remove next line if you do not want to accept rows and apply transaction externally 
    Me.roweaDepreciation.AcceptChanges()
  End Sub

  ''' <summary>
  ''' Stores the raw condition and its converted form; the converted form is used by the next fill
  ''' but not by GetRecordCount.
  ''' </summary>
  Public Property Filter() As String Implements IvwDepreciationByAssetNoDataAdapter.Filter
    Get
      Return (Me.filterCondition)
    End Get
    Set(ByVal Value As String)
      Me.filterCondition = Value
      Me.filterString = Deklarit.Data.QueryHelper.AddFilterString(Me.filterCondition)
    End Set
  End Property

#End Region

#Region "Standard ordering"

  Private Sub Init_order_Eadepreciation()
    Order = New ArrayList
    Order.Add(New vwDepreciationByAssetNoDataAdapter.OrderAttribute(vwDepreciationByAssetNoDataAdapter.Attribute.AssetID, True))
  End Sub

  ''' <summary>
  ''' Returns the TM1-qualified column text for an Attribute.
  ''' </summary>
  Public Shared Function GetAttributeName(ByVal attribute As vwDepreciationByAssetNoDataAdapter.Attribute) As String
    Return (attributeNames(attribute))
  End Function

#End Region

#Region "Initialization"
  ''' <summary>
  ''' Resets the SQL text and per-row scratch values before each fill.
  ''' </summary>
  Private Sub Initialize()
    Me.resourceManager = Deklarit.Utils.ResourceManager.Instance
    Me.resourceManagerTables = New Resources.ResourceManager("Tables", Reflection.Assembly.GetExecutingAssembly())
    ' Nothing makes it 0; Fill and FillPage assign the real id right after Initialize.
    AV8intAsse = Nothing
    Me.scmdbuf = ""
    Me.m_WhereString = ""
    Me.m_RecordCount = 0
    Me.sWhereSep = ""
    m__DepreciationPurchaseOrderIsNull = False
    m_DepreciationPurchaseOrder = ""
    m__DepreciationPurchaseDateIsNull = False
    m_DepreciationPurchaseDate = Nothing
    m__DepreciationPurchaseCostIsNull = False
    m_DepreciationPurchaseCost = Nothing
    m__DepreciationSalvageValueIsNull = False
    m_DepreciationSalvageValue = Nothing
    m__DepreciationIDIsNull = False
    m_DepreciationID = Nothing
    m__DepreciationPeriodIsNull = False
    m_DepreciationPeriod = Nothing
    m__DepreciationCurrentValueIsNull = False
    m_DepreciationCurrentValue = Nothing
    m__DepreciationLastDepreciationDateIsNull = False
    m_DepreciationLastDepreciationDate = Nothing
    m__AssetIDIsNull = False
    m_AssetID = Nothing

    ' If no transaction is specified, get it from the
    ' local thread slot
    If Transaction Is Nothing Then
      ' When the slot holds a transaction, Transaction is then no longer Nothing, so this adapter
      ' keeps that transaction for later fills.
      Transaction = CType(Thread.GetData(Thread.GetNamedDataSlot(DeklaritTransaction.TransactionSlotName)), IDbTransaction)
    End If
  End Sub

#End Region

End Class
