' Loads contacts whose CompanyID differs from a given company id into the xContacts table of a
' typed sNonEmployeeDataSet, either all at once or one page at a time, and counts such rows. Each
' Fill or FillPage that takes a company id first resets per-call state in Initialize and opens a
' connection on the current transaction. It then stores the id both in the cached fill parameter
' and in AV8intComp, rebuilds the ORDER BY text from Order, and runs executePrivate, which builds
' the SQL, copies rows into the data set and disposes the data store. The overloads without a
' company id reuse the id stored by an earlier call, so a call that takes an id must run first.
' Filter adds its own condition ahead of the company condition.
#If Not PocketPC Then
Option Strict On
#End If
Option Explicit On


Public Class sNonEmployeeDataAdapter
Implements System.Data.IDataAdapter, IsNonEmployeeDataAdapter



''' <summary>
''' Target data set of the current fill; it is set at the start of each Fill or FillPage, and
''' executePrivate and AddRowXcontacts write rows into it.
''' </summary>
Private sNonEmployeeSet As sNonEmployeeDataSet
Private daCurrentTransaction As System.Data.IDbTransaction

''' <summary>
''' Raw text given to Filter; filterString holds the form that is inserted into the WHERE clause.
''' </summary>
Private filterCondition As String
Private filterString As String
Private filterStringCond As String
''' <summary>
''' ORDER BY text that GetOrderString builds from Order; it is rebuilt on each fill, so changing
''' Order between calls takes effect.
''' </summary>
Private orderString As String
Private reverseOrderString As String
Private orderArray As System.Collections.ArrayList


''' <summary>
''' Created on first use as a one-element array; element 0 holds the company id that the Fill and
''' FillPage overloads without an id read back.
''' </summary>
Private fillDataParameters() As System.Data.Common.DbParameter

Private rowxContacts As ZenlaRix.sNonEmployeeDataSet.xContactsRow

Private AV8intComp As Integer

Private m_RecordCount As Integer

''' <summary>
''' Number of rows the requested page can hold, given the current row count; zero makes
''' executePrivate return without querying.
''' </summary>
Private m_TopRowCount As Integer

Private m_ContactID As Long
Private m_CompanyID As Long

Private scmdbuf As String
Private m_WhereString As String
Private sWhereSep As String

''' <summary>
''' Null flags set by the Db.GetString and Db.GetInt64 reads for the current row; a True flag stores
''' DBNull in the matching column.
''' </summary>
Private m__ContactFirstNameIsNull As Boolean
Private m__ContactLastNameIsNull As Boolean
Private m__ContactIDIsNull As Boolean
Private m__CompanyIDIsNull As Boolean

Private m_ContactFirstName As String
Private m_ContactLastName As String

Private dsDefault As Deklarit.Data.DataStore

Private resourceManager As System.Resources.ResourceManager
Private resourceManagerTables As System.Resources.ResourceManager

Private connDefault As Deklarit.Data.ReadWriteConnection

Private cmxContactsSelect1 As Deklarit.Data.ReadWriteCommand
Private xContactsSelect1 As System.Data.IDataReader

Private cmxContactsSelect2 As Deklarit.Data.ReadWriteCommand
Private xContactsSelect2 As System.Data.IDataReader
''' <summary>
''' Column expressions indexed by the Attribute enum value; their order must stay in step with that
''' enum and with the select lists below.
''' </summary>
Private Shared attributeNames As String() = {"TM1.[ContactFirstName]", "TM1.[ContactLastName]", "TM1.[ContactID]", "TM1.[CompanyID]"}


  ''' <summary>
  ''' Creates the data store for SQL Server over System.Data.SqlClient, using the configured
  ''' connection string and the transaction slot name. Order starts empty, so both order strings are
  ''' empty.
  ''' </summary>
  Public Sub New()
      dsDefault = New Deklarit.Data.DataStore(New Deklarit.Data.SqlServer2005Handler(), "System.Data.SqlClient", Configuration.ConnectionString, DeklaritTransaction.TransactionSlotName)
      Init_order_Xcontacts()
      orderString = GetOrderString(Order, True)
      reverseOrderString = GetOrderString(Order, False)
  End Sub

  Public Property Transaction() As System.Data.IDbTransaction
      Get
          Return daCurrentTransaction
      End Get
      Set(ByVal Value As System.Data.IDbTransaction)
          daCurrentTransaction = Value
      End Set
  End Property

  Public Property Order() As System.Collections.ArrayList
      Get
          Return orderArray
      End Get
      Set(ByVal Value As System.Collections.ArrayList)
          orderArray = Value
      End Set
  End Property


  ''' <summary>
  ''' Joins the order attributes into an ORDER BY clause. An attribute whose ascending flag equals
  ''' AscendingOrder is emitted plain, otherwise with DESC, so passing False reverses every
  ''' direction. Example: ContactLastName ascending then ContactID descending gives " ORDER BY
  ''' TM1.[ContactLastName],  TM1.[ContactID] DESC" for True. An empty list gives an empty string,
  ''' and ListOrder must not be Nothing.
  ''' </summary>
  Public Shared Function GetOrderString(ByVal ListOrder As System.Collections.ArrayList, ByVal AscendingOrder As Boolean) As String
      Dim orderString As String = ""
      Dim separator As String = ""
      If (ListOrder.Count > 0) Then
          separator = " ORDER BY "
      End If
      For Each orderAttr As OrderAttribute In ListOrder
          If (orderAttr.OrderAttributeAscending = AscendingOrder) Then
              orderString = orderString & separator & " " & orderAttr.OrderAttributeString
          Else
              orderString = orderString & separator & " " & orderAttr.OrderAttributeString & " DESC"
          End If
          separator = ", "
      Next orderAttr

      Return orderString
  End Function

  ''' <summary>
  ''' Fixed at Passthrough; the setter discards any value.
  ''' </summary>
  Public Property MissingMappingAction() As System.Data.MissingMappingAction Implements System.Data.IDataAdapter.MissingMappingAction
      Get
          Return System.Data.MissingMappingAction.Passthrough
      End Get
      Set(ByVal Value As System.Data.MissingMappingAction)
      End Set
  End Property

  ''' <summary>
  ''' Fixed at Ignore; the setter discards any value.
  ''' </summary>
  Public Property MissingSchemaAction() As System.Data.MissingSchemaAction Implements System.Data.IDataAdapter.MissingSchemaAction
      Get
          Return System.Data.MissingSchemaAction.Ignore
      End Get
      Set(ByVal Value As System.Data.MissingSchemaAction)
      End Set
  End Property

  ''' <summary>
  ''' Returns a new empty collection on every get, so mappings added to it are not kept.
  ''' </summary>
  Public ReadOnly Property TableMappings() As System.Data.ITableMappingCollection Implements System.Data.IDataAdapter.TableMappings
      Get
          Return New System.Data.Common.DataTableMappingCollection()
      End Get
  End Property

  ''' <summary>
  ''' Leaves the schema unchanged and ignores schemaType, returning the data set's existing tables
  ''' as an array; a data set with no tables gives an empty array.
  ''' </summary>
  Public Overridable Function FillSchema(ByVal dataSet As System.Data.DataSet, ByVal schemaType As System.Data.SchemaType) As System.Data.DataTable() Implements System.Data.IDataAdapter.FillSchema

      Dim dtReturn As DataTable()
      ReDim dtReturn(dataSet.Tables.Count - 1)
      dataSet.Tables.CopyTo(dtReturn, 0)

      Return dtReturn
  End Function

  ''' <summary>
  ''' The adapter only reads; every Update call throws.
  ''' </summary>
  Public Overridable Function Update(ByVal dataSet As System.Data.DataSet) As Integer Implements System.Data.IDataAdapter.Update
      Throw New System.InvalidOperationException()
  End Function


  ''' <summary>
  ''' Builds a single Int32 parameter named intCompanyId through the SqlClient provider factory and
  ''' caches it; later calls return the same array.
  ''' </summary>
  Public Overridable Function GetFillParameters() As System.Data.IDataParameter() Implements System.Data.IDataAdapter.GetFillParameters
      If fillDataParameters Is Nothing Then
          Dim factory As Common.DbProviderFactory = Common.DbProviderFactories.GetFactory("System.Data.SqlClient")
          Dim param_intCompanyId As Common.DbParameter = factory.CreateParameter()
          param_intCompanyId.ParameterName = "intCompanyId"
          param_intCompanyId.DbType = System.Data.DbType.Int32

          fillDataParameters = New System.Data.Common.DbParameter() {param_intCompanyId}
      End If

      Return fillDataParameters
  End Function


  ''' <summary>
  ''' The parameters are created when fillDataParameters is still Nothing. Every call
  ''' stores the given company id, replacing any earlier value.
  ''' </summary>
  Private Sub SetFillParameters(ByVal intCompanyId As Integer)
      If fillDataParameters Is Nothing Then
          GetFillParameters()
      End If
      fillDataParameters(0).Value = intCompanyId
  End Sub

  ''' <summary>
  ''' Loads every matching row, because executePrivate with maxRows -1 reads without a TOP limit.
  ''' Cleanup runs in Finally, so the data store is disposed even when the query fails. Returns 0,
  ''' not the number of rows loaded.
  ''' </summary>
  Public Overridable Function Fill(ByVal dataSet As sNonEmployeeDataSet, ByVal intCompanyId As Integer) As Integer Implements IsNonEmployeeDataAdapter.Fill
      Initialize()

      ' Initialize has already taken the thread-slot transaction when none was set, so the
      ' connection joins it.
      connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)


      Me.sNonEmployeeSet = dataSet
      SetFillParameters(intCompanyId)

      Me.AV8intComp = intCompanyId

      Me.orderString = GetOrderString(Me.Order, True)
      Me.reverseOrderString = GetOrderString(Me.Order, False)

      Try
          executePrivate(0, -1)
      Finally
          Cleanup()
      End Try

      Return 0
  End Function

  ''' <summary>
  ''' Loads at most maxRows rows after skipping startRow rows in Order's order; the arguments go
  ''' straight to executePrivate, which does the paging.
  ''' </summary>
  Public Overridable Function FillPage(ByVal dataSet As sNonEmployeeDataSet, ByVal intCompanyId As Integer, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer Implements IsNonEmployeeDataAdapter.FillPage
      Initialize()

      connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)


      Me.sNonEmployeeSet = dataSet
      SetFillParameters(intCompanyId)

      Me.AV8intComp = intCompanyId

      Me.orderString = GetOrderString(Me.Order, True)
      Me.reverseOrderString = GetOrderString(Me.Order, False)
      Try
          executePrivate(startRow, maxRows)
      Finally
          Cleanup()
      End Try

      Return 0
  End Function

  ''' <summary>
  ''' Also stores intCompanyId as the fill parameter, so a later Fill without an id uses it. It does
  ''' not call Initialize, so it uses whatever Transaction holds.
  ''' </summary>
  Public Overridable Function GetRecordCount( _
  ByVal intCompanyId As Integer _
  ) As Integer Implements IsNonEmployeeDataAdapter.GetRecordCount


      Dim rc As Integer
      Try
          SetFillParameters(intCompanyId)
          rc = GetInternalRecordCount(intCompanyId)
      Finally
          Cleanup()
      End Try
      Return rc
  End Function

  ''' <summary>
  ''' Counts rows whose CompanyID differs from intCompanyId with a COUNT(*) query on a connection
  ''' taken from the data store; the result is kept in m_RecordCount.
  ''' </summary>
  Private Function GetInternalRecordCount( _
  ByVal intCompanyId As Integer _
  ) As Integer

      connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)

      Dim whereString As String = " WHERE [CompanyID] <> @intCompanyId"

      scmdbuf = "SELECT COUNT(*) FROM [xContacts]" & whereString & "  "
      cmxContactsSelect1 = connDefault.GetCommand(scmdbuf, False)

      ' The parameter is added only when the command has none, so a command that already carries
      ' it is not given a second.
      If cmxContactsSelect1.IDbCommand.Parameters.Count = 0 Then
          cmxContactsSelect1.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@intCompanyId", System.Data.DbType.Int32))
      End If

      cmxContactsSelect1.SetParameter(0, intCompanyId)


      cmxContactsSelect1.ErrorMask = cmxContactsSelect1.ErrorMask Or CType(1, Deklarit.Data.ErrorMask)

      xContactsSelect1 = cmxContactsSelect1.FetchData()

      ' A NULL count stores Nothing, which is 0 for an Integer.
      If xContactsSelect1.IsDBNull(0) Then
          m_RecordCount = Nothing
      Else
          m_RecordCount = xContactsSelect1.GetInt32(0)
      End If

      xContactsSelect1.Close()

      Return m_RecordCount
  End Function

  ''' <summary>
  ''' A typed set is filled directly. Any other DataSet gets a new typed set that is filled and then
  ''' merged into it, and 0 is returned. Both paths need a company id stored by an earlier call.
  ''' </summary>
  Public Overridable Function Fill(ByVal dataSet As System.Data.DataSet) As Integer Implements System.Data.IDataAdapter.Fill, IsNonEmployeeDataAdapter.Fill
      sNonEmployeeSet = TryCast(dataSet, sNonEmployeeDataSet)

      If Not (sNonEmployeeSet Is Nothing) Then
          Return Fill(sNonEmployeeSet)

      Else
          sNonEmployeeSet = New sNonEmployeeDataSet()
          Fill(sNonEmployeeSet)
          dataSet.Merge(sNonEmployeeSet)
          Return 0
      End If
  End Function

  ''' <summary>
  ''' Same dispatch as Fill(DataSet), but for one page.
  ''' </summary>
  Public Overridable Function FillPage(ByVal dataSet As System.Data.DataSet, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer Implements IsNonEmployeeDataAdapter.FillPage
      sNonEmployeeSet = TryCast(dataSet, sNonEmployeeDataSet)

      If (Not (sNonEmployeeSet Is Nothing)) Then
          Return FillPage(sNonEmployeeSet, startRow, maxRows)
      Else
          sNonEmployeeSet = New sNonEmployeeDataSet()
          FillPage(sNonEmployeeSet, startRow, maxRows)
          dataSet.Merge(sNonEmployeeSet)
          Return 0
      End If
  End Function

  ''' <summary>
  ''' Reads the stored company id back through its string form; with no parameter array yet it
  ''' throws ArgumentException.
  ''' </summary>
  Public Overridable Function Fill( _
  ByVal dataSet As sNonEmployeeDataSet _
  ) As Integer Implements IsNonEmployeeDataAdapter.Fill

      If Not (fillDataParameters Is Nothing) Then
          Fill(dataSet, Integer.Parse(fillDataParameters(0).Value.ToString()))
      Else
          Throw New ArgumentException()
      End If

      Return 0
  End Function

  ''' <summary>
  ''' Paged form of the Fill without an id, with the same requirement for a stored id.
  ''' </summary>
  Public Overridable Function FillPage( _
  ByVal dataSet As sNonEmployeeDataSet, ByVal startRow As Integer, ByVal maxRows As Integer _
  ) As Integer Implements IsNonEmployeeDataAdapter.FillPage

      If Not (fillDataParameters Is Nothing) Then
          FillPage(dataSet, Integer.Parse(fillDataParameters(0).Value.ToString()), startRow, maxRows)
      Else
          Throw New ArgumentException()
      End If

      Return 0
  End Function

  ''' <summary>
  ''' Builds one of three SELECTs on xContacts: all rows when maxRows is negative, TOP maxRows when
  ''' startRow is 0, and otherwise a nested query that skips the first startRow ids in order. It
  ''' then copies each row into the typed set.
  ''' </summary>
  Sub executePrivate(ByVal startRow As Integer, ByVal maxRows As Integer)

      ' filterString goes directly before the company condition, which always ends the clause, so
      ' m_WhereString is never blank.
      m_WhereString = " WHERE " & filterString & "  TM1.[CompanyID] <> @intCompanyId"

      If maxRows >= 0 Then
          If startRow = 0 Then
              scmdbuf = "SELECT TOP " & maxRows.ToString() & "  TM1.[ContactFirstName], TM1.[ContactLastName], TM1.[ContactID], TM1.[CompanyID] FROM [xContacts] TM1" & m_WhereString & "" & orderString & ""
          Else

              ' Since m_WhereString always starts with " WHERE ", this comparison never matches
              ' and sWhereSep is " AND ".
              If String.Compare(m_WhereString.TrimEnd(" "c), "".TrimEnd(" "c), False, System.Globalization.CultureInfo.CurrentCulture) = 0 Then
                  sWhereSep = " WHERE "
              Else
                  sWhereSep = " AND "
              End If

              Dim rc As Integer = GetInternalRecordCount(AV8intComp)

              ' Example: startRow 20 and maxRows 10 give 10 rows when rc is 40, 5 rows when rc is
              ' 25, and 0 rows when rc is 15.
              m_TopRowCount = CType(IIf(rc >= startRow + maxRows, maxRows, IIf(rc >= startRow, rc - startRow, 0)), Integer)

              ' An empty page returns before the query; Cleanup still runs from the caller's
              ' Finally.
              If m_TopRowCount = 0 Then
                  Return
              End If

              ' The innermost query picks the first startRow ids in order, the middle one takes
              ' the next maxRows ids not among them, and the outer one reads those rows' columns
              ' in order. Example: startRow 20 and maxRows 10 skip the ids of the first 20 ordered
              ' rows and keep the next 10.
              scmdbuf = "SELECT TM1.[ContactFirstName], TM1.[ContactLastName], TM1.[ContactID], TM1.[CompanyID] FROM [xContacts] TM1" & " WHERE TM1.[ContactID] IN ( " & "SELECT TOP " & maxRows.ToString() & " TM1.[ContactID] " & " FROM [xContacts] TM1" & m_WhereString & "" & sWhereSep & "TM1.[ContactID] NOT IN ( SELECT TOP " & startRow.ToString() & " TM1.[ContactID] " & " FROM [xContacts] TM1" & m_WhereString & "" & orderString & ")" & orderString & ")" & orderString & ""
          End If
      Else
          scmdbuf = "SELECT TM1.[ContactFirstName], TM1.[ContactLastName], TM1.[ContactID], TM1.[CompanyID] FROM [xContacts] TM1" & m_WhereString & "" & orderString & " "
      End If

      cmxContactsSelect2 = connDefault.GetCommand(scmdbuf, False)


      If cmxContactsSelect2.IDbCommand.Parameters.Count = 0 Then
          cmxContactsSelect2.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@intCompanyId", System.Data.DbType.Int32))
      End If

      cmxContactsSelect2.SetParameter(0, AV8intComp)

      cmxContactsSelect2.ErrorMask = cmxContactsSelect2.ErrorMask Or CType(1, Deklarit.Data.ErrorMask)

      xContactsSelect2 = cmxContactsSelect2.FetchData()
      Dim nRecsCount As System.Int32 = 0

      ' With maxRows -1 the count never equals it, so the loop stops only when no rows remain;
      ' otherwise it stops after maxRows rows.
      While cmxContactsSelect2.HasMoreRows AndAlso (nRecsCount <> maxRows)
          m_ContactFirstName = dsDefault.Db.GetString(xContactsSelect2, 0, m__ContactFirstNameIsNull)
          m_ContactLastName = dsDefault.Db.GetString(xContactsSelect2, 1, m__ContactLastNameIsNull)
          m_ContactID = dsDefault.Db.GetInt64(xContactsSelect2, 2, m__ContactIDIsNull)
          m_CompanyID = dsDefault.Db.GetInt64(xContactsSelect2, 3, m__CompanyIDIsNull)
          ' A new row for the target set's xContacts table; the null flags from the reads above
          ' choose DBNull per column.
          rowxContacts = sNonEmployeeSet.xContacts.NewxContactsRow()

          rowxContacts("ContactFirstName") = IIf(m__ContactFirstNameIsNull, DBNull.Value, m_ContactFirstName)
          rowxContacts("ContactLastName") = IIf(m__ContactLastNameIsNull, DBNull.Value, m_ContactLastName)
          rowxContacts("ContactID") = IIf(m__ContactIDIsNull, DBNull.Value, m_ContactID)
          rowxContacts("CompanyID") = IIf(m__CompanyIDIsNull, DBNull.Value, m_CompanyID)
          AddRowXcontacts()
          nRecsCount += 1
          cmxContactsSelect2.HasMoreRows = xContactsSelect2.Read()
      End While

      ' The reader is closed before Cleanup disposes the data store; the caller's Finally calls
      ' Cleanup again.
      xContactsSelect2.Close()
      Cleanup()
  End Sub


  Protected Sub Cleanup()
      dsDefault.Dispose()

  End Sub

  ''' <summary>
  ''' AcceptChanges marks each loaded row Unchanged, so the set records no pending inserts from a
  ''' fill.
  ''' </summary>
  Private Sub AddRowXcontacts()
      sNonEmployeeSet.xContacts.AddxContactsRow(rowxContacts)
      rowxContacts.AcceptChanges()
  End Sub

  ''' <summary>
  ''' Setting Filter rebuilds filterString at once; the new filter applies from the next fill.
  ''' </summary>
  Public Property Filter() As String Implements IsNonEmployeeDataAdapter.Filter
      Get
          Return filterCondition
      End Get
      Set(ByVal Value As String)
          filterCondition = Value
          filterString = Deklarit.Data.QueryHelper.AddFilterString(filterCondition)
      End Set
  End Property
  Private Sub Init_order_Xcontacts()
      Order = New System.Collections.ArrayList
  End Sub


  ''' <summary>
  ''' Maps an Attribute to its column expression; a value outside 0 to 3 throws
  ''' IndexOutOfRangeException.
  ''' </summary>
  Public Shared Function GetAttributeName(ByVal attribute As sNonEmployeeDataAdapter.Attribute) As String
      Return attributeNames(CType(attribute, Integer))
  End Function


  ''' <summary>
  ''' Resets the per-call fields and loads the resource managers. When Transaction is Nothing, it
  ''' takes the transaction from this thread's named data slot and keeps it, so later calls reuse
  ''' that transaction even if the slot changes.
  ''' </summary>
  Private Sub Initialize()
      resourceManager = Deklarit.Utils.ResourceManager.Instance
      resourceManagerTables = New Resources.ResourceManager("Tables", System.Reflection.Assembly.GetExecutingAssembly)

      AV8intComp = 0
      scmdbuf = ""
      m_WhereString = ""

      m_RecordCount = 0
      sWhereSep = ""
      m_TopRowCount = 0

      m__ContactFirstNameIsNull = False

      m_ContactFirstName = ""

      m__ContactLastNameIsNull = False

      m_ContactLastName = ""

      m__ContactIDIsNull = False

      m_ContactID = 0

      m__CompanyIDIsNull = False

      m_CompanyID = 0

      If (Transaction Is Nothing) Then
          Transaction = CType(System.Threading.Thread.GetData(System.Threading.Thread.GetNamedDataSlot(DeklaritTransaction.TransactionSlotName)), System.Data.IDbTransaction)
      End If
  End Sub



''' <summary>
''' One ORDER BY entry; its SQL text is looked up in attributeNames from the enum value when it is
''' constructed. The one-argument constructor sorts ascending.
''' </summary>
Public Class OrderAttribute
Inherits Object


Public OrderAttributeName As Attribute
Public OrderAttributeAscending As Boolean
Public OrderAttributeString As String

Public Sub New(ByVal orderAttributeName As Attribute, ByVal orderAttributeAscending As Boolean)
MyBase.New
Me.OrderAttributeName = orderAttributeName
Me.OrderAttributeAscending = orderAttributeAscending
Me.OrderAttributeString = attributeNames(CType(Me.OrderAttributeName, Integer))
End Sub
Public Sub New(ByVal orderAttributeName As Attribute)
MyBase.New
Me.OrderAttributeName = orderAttributeName
Me.OrderAttributeAscending = True
Me.OrderAttributeString = attributeNames(CType(Me.OrderAttributeName, Integer))
End Sub
End Class

''' <summary>
''' Values 0 to 3 index attributeNames; renumbering them changes which column is selected or
''' ordered.
''' </summary>
Public Enum Attribute As Integer
ContactFirstName = 0
ContactLastName = 1
ContactID = 2
CompanyID = 3
End Enum

End Class
