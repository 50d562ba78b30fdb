' Loads rows of the eaAssetCategory table from SQL Server into a typed eaAssetCategoryDataSet and
' writes changed rows back. Each public operation calls InitializeMembers to build a fresh data
' store and reset the shared fields, opens a connection, works through the shared current-row and
' reader fields, then calls Cleanup to dispose the store. Reads build a SELECT with optional TOP
' or ROW_NUMBER paging, and LoadDataEaassetcategory walks the reader, adding one row per record.
' Update sends every changed row inside one transaction; each write first checks the row's
' original values against the database, raises eaAssetCategoryUpdating, executes, then raises
' eaAssetCategoryUpdated. Because all of this state lives in instance fields, one instance must
' not run two operations at the same time.
Imports System.Reflection
Imports System.Data.Common
Imports System.Data.SqlTypes
Imports System.Globalization
Imports System.Resources
Imports System.Runtime.Serialization
Imports Deklarit.Data
Imports Deklarit.Utils

''' <summary>
''' Data adapter for the eaAssetCategory table.
''' </summary>
Public Class eaAssetCategoryDataAdapter
  Implements System.Data.IDataAdapter
  Implements IeaAssetCategoryDataAdapter
  ''' <summary>
  ''' Event data for both eaAssetCategoryUpdating and eaAssetCategoryUpdated: the row being written
  ''' and whether it is an insert, update or delete. Row has a setter, but the adapter keeps its own
  ''' reference, so replacing Row in a handler does not change what gets written.
  ''' </summary>
  Public Class eaAssetCategoryEventArgs
    Inherits EventArgs

    Private m_statementType As StatementType
    Private m_dataRow As eaAssetCategoryDataSet.eaAssetCategoryRow

    Public Sub New(ByVal row As eaAssetCategoryDataSet.eaAssetCategoryRow, ByVal statementType As StatementType)
      m_dataRow = row
      m_statementType = statementType
    End Sub

    Public ReadOnly Property StatementType() As StatementType
      Get
        Return m_statementType
      End Get
    End Property

    Public Property Row() As eaAssetCategoryDataSet.eaAssetCategoryRow
      Get
        Return m_dataRow
      End Get
      Set(ByVal value As eaAssetCategoryDataSet.eaAssetCategoryRow)
        m_dataRow = value
      End Set
    End Property
  End Class
  ''' <summary>
  ''' Target dataset for the running operation. InitializeMembers replaces it, and the caller's
  ''' dataset is assigned right after that.
  ''' </summary>
  Private eaAssetCategorySet As eaAssetCategoryDataSet
  ''' <summary>
  ''' Ambient transaction handed to the data store. When it is Nothing, Initialize fills it from the
  ''' thread's named transaction slot.
  ''' </summary>
  Private daCurrentTransaction As IDbTransaction
  ''' <summary>
  ''' Cursor row shared by the scan, load and write methods. It holds the row being read into or
  ''' written out.
  ''' </summary>
  Private roweaAssetCategory As eaAssetCategoryDataSet.eaAssetCategoryRow
  ''' <summary>
  ''' Stays Nothing until GetFillParameters creates it. Once it exists, Fill(dataSet) reads its
  ''' first value as the AssetCategoryID to load.
  ''' </summary>
  Private fillDataParameters() As DbParameter

  ''' <summary>
  ''' Runs at the start of every public operation, so values left by an earlier call are reset. It
  ''' creates a new data store bound to the configured SQL Server connection string and the thread
  ''' transaction slot.
  ''' </summary>
  Private Sub InitializeMembers()
    Me.eaAssetCategorySet = New eaAssetCategoryDataSet
    Me.Initialize()

    dsDefault = New Deklarit.Data.DataStore(New Deklarit.Data.SqlServer2005Handler, "System.Data.SqlClient", Configuration.ConnectionString, DeklaritTransaction.TransactionSlotName)
  End Sub
  Public Property Transaction() As IDbTransaction
    Get
      Return daCurrentTransaction
    End Get
    Set(ByVal Value As IDbTransaction)
      daCurrentTransaction = Value
    End Set
  End Property
  ''' <summary>
  ''' Always reports Passthrough. Assigned values are discarded.
  ''' </summary>
  Public Property MissingMappingAction() As System.Data.MissingMappingAction Implements System.Data.IDataAdapter.MissingMappingAction
    Get
      Return System.Data.MissingMappingAction.Passthrough
    End Get
    Set(ByVal Value As System.Data.MissingMappingAction)

    End Set
  End Property
  ''' <summary>
  ''' Always reports Ignore. Assigned values are discarded.
  ''' </summary>
  Public Property MissingSchemaAction() As System.Data.MissingSchemaAction Implements System.Data.IDataAdapter.MissingSchemaAction
    Get
      Return System.Data.MissingSchemaAction.Ignore
    End Get
    Set(ByVal Value As System.Data.MissingSchemaAction)

    End Set
  End Property
  ''' <summary>
  ''' Returns a new empty collection on every call, so mappings added to it are not kept.
  ''' </summary>
  Public ReadOnly Property TableMappings() As ITableMappingCollection Implements System.Data.IDataAdapter.TableMappings
    Get
      Return New DataTableMappingCollection
    End Get
  End Property
  ''' <summary>
  ''' Does not touch the database and ignores schemaType. It returns the tables already in the
  ''' dataset, and an empty dataset yields a zero-length array (upper bound -1).
  ''' </summary>
  Public Overridable Function FillSchema(ByVal dataSet As System.Data.DataSet, ByVal schemaType As System.Data.SchemaType) As System.Data.DataTable() Implements System.Data.IDataAdapter.FillSchema
    Dim dataTables(dataSet.Tables.Count - 1) As DataTable
    dataSet.Tables.CopyTo(dataTables, 0)

    Return dataTables
  End Function
  ''' <summary>
  ''' Loads the single category named by the record's AssetCategoryID column. CLng throws if that
  ''' column holds DBNull.
  ''' </summary>
  Public Overridable Overloads Function Fill(ByVal dataSet As eaAssetCategoryDataSet, ByVal dataRecord As System.Data.IDataRecord) As Integer
    Return Fill(dataSet, CLng(dataRecord("AssetCategoryID")))
  End Function
  Public Overridable Overloads Function Fill(ByVal dataSet As eaAssetCategoryDataSet, ByVal dataRecord As DataRow) As Integer
    Return Fill(dataSet, CLng(dataRecord("AssetCategoryID")))
  End Function
  ''' <summary>
  ''' Throws eaAssetCategoryNotFoundException when no row matches. It returns 0 whether or not a row
  ''' was loaded.
  ''' </summary>
  Public Overridable Overloads Function Fill(ByVal dataSet As eaAssetCategoryDataSet, ByVal assetCategoryID As Int64) As Integer Implements IeaAssetCategoryDataAdapter.Fill
    If Not FillByAssetCategoryID(dataSet, assetCategoryID) Then
      Throw New eaAssetCategoryNotFoundException(String.Format(CultureInfo.InvariantCulture, resourceManager.GetString("inex"), resourceManagerTables.GetString("eaAssetCategory")))
    End If

    Return 0
  End Function
  Public Overridable Overloads Function Fill(ByVal dataSet As eaAssetCategoryDataSet) As Integer Implements IeaAssetCategoryDataAdapter.Fill
    ' After GetFillParameters has been called, this overload loads only one row. The first
    ' parameter's Value must be set and must parse as an Int64, or Parse throws.
    If Not fillDataParameters Is Nothing Then
      Fill(dataSet, Int64.Parse(fillDataParameters(0).Value.ToString()))
    Else
      Try
        InitializeMembers()
        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)
        eaAssetCategorySet = dataSet
        ' startRow 0 with maxRows -1 selects the plain, unlimited SELECT ordered by
        ' AssetCategoryID.
        LoadChildEaassetcategory(0, -1)

        ' Marks the loaded rows Unchanged, so a later Update does not send them back.
        dataSet.AcceptChanges()
      Finally
        Cleanup()
      End Try
    End If

    Return 0
  End Function
  ''' <summary>
  ''' Returns True when the key matched at least one row, False otherwise. A matching row is added
  ''' to dataSet.
  ''' </summary>
  Public Overridable Overloads Function FillByAssetCategoryID(ByVal dataSet As eaAssetCategoryDataSet, ByVal assetCategoryID As Int64) As Boolean Implements IeaAssetCategoryDataAdapter.FillByAssetCategoryID
    Me.InitializeMembers()
    connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)
    eaAssetCategorySet = dataSet
    ' Creates a detached row that carries only the key. ScanByAssetCategoryID reads its query
    ' parameter from this row, and the same row receives the fetched values.
    roweaAssetCategory = eaAssetCategorySet.eaAssetCategory.NeweaAssetCategoryRow()

    roweaAssetCategory.AssetCategoryID = assetCategoryID
    Try
      LoadByAssetCategoryID(0, -1)
      dataSet.AcceptChanges()
    Finally
      Cleanup()
    End Try

    ' LoadDataEaassetcategory sets RcdFound28 back to 1 whenever it added a row. Example: one
    ' matching row makes i = 1; ScanNext then finds no more records and sets RcdFound28 to 0; the
    ' i > 0 check restores it to 1, so the method returns True.
    If Me.RcdFound28 = 0 Then
      Return False
    End If

    Return True
  End Function
  Public Overridable Overloads Function Fill(ByVal dataSet As System.Data.DataSet) As Integer Implements System.Data.IDataAdapter.Fill, IeaAssetCategoryDataAdapter.Fill
    ' When dataSet is not the typed set, a fresh typed set is filled and merged into the caller's
    ' dataset.
    eaAssetCategorySet = TryCast(dataSet, eaAssetCategoryDataSet)
    If Not eaAssetCategorySet Is Nothing Then
      Return Fill(eaAssetCategorySet)
    Else
      eaAssetCategorySet = New eaAssetCategoryDataSet
      Fill(eaAssetCategorySet)
      dataSet.Merge(eaAssetCategorySet)
      Return 0
    End If
  End Function
  ''' <summary>
  ''' startRow is zero-based. Example: startRow 20 with maxRows 10 produces ROW_NUMBER BETWEEN 21
  ''' AND 30. Rows are appended to the table without clearing it first.
  ''' </summary>
  Public Overridable Function FillPage(ByVal dataSet As eaAssetCategoryDataSet, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer Implements IeaAssetCategoryDataAdapter.FillPage
    Me.InitializeMembers()
    connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)
    eaAssetCategorySet = dataSet
    Try
      LoadChildEaassetcategory(startRow, maxRows)
      dataSet.AcceptChanges()
    Finally
      Cleanup()
    End Try

    Return 0
  End Function
  ''' <summary>
  ''' Counts every row in the table, not just the rows loaded. The count is read with NOLOCK, so it
  ''' can include uncommitted rows.
  ''' </summary>
  Public Overridable Function GetRecordCount() As Integer Implements IeaAssetCategoryDataAdapter.GetRecordCount
    Try
      Me.InitializeMembers()
      Return GetInternalRecordCount()
    Finally
      Cleanup()
    End Try
  End Function
  Private Function GetInternalRecordCount() As Integer
    connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)
    cmeaAssetCategorySelect1 = connDefault.GetCommand("SELECT COUNT(*) FROM [eaAssetCategory] WITH (NOLOCK) ", False)
    eaAssetCategorySelect1 = cmeaAssetCategorySelect1.FetchData()
    ' Maps a NULL result to 0.
    If eaAssetCategorySelect1.IsDBNull(0) Then
      Me.recordCount = 0
    Else
      Me.recordCount = eaAssetCategorySelect1.GetInt32(0)
    End If

    eaAssetCategorySelect1.Close()
    Return Me.recordCount
  End Function
  ''' <summary>
  ''' Creates the parameter array only once and returns that same array each time. A Value set on it
  ''' by the caller is what Fill(dataSet) later parses.
  ''' </summary>
  Public Overridable Function GetFillParameters() As IDataParameter() Implements System.Data.IDataAdapter.GetFillParameters
    If fillDataParameters Is Nothing Then
      Dim dbFactory As DbProviderFactory = DbProviderFactories.GetFactory("System.Data.SqlClient")
      Dim dbParameter1 As DbParameter = dbFactory.CreateParameter()
      dbParameter1.ParameterName = "AssetCategoryID"
      dbParameter1.DbType = DbType.Int64
      Me.fillDataParameters = New DbParameter() {dbParameter1}

    End If
    Return Me.fillDataParameters
  End Function
  ''' <summary>
  ''' Always returns 0, not the number of rows affected. A dataset of another type makes CType
  ''' throw. Nothing takes the ArgumentException branch.
  ''' </summary>
  Public Overridable Function Update(ByVal dataSet As System.Data.DataSet) As Integer Implements System.Data.IDataAdapter.Update, IeaAssetCategoryDataAdapter.Update
    InitializeMembers()
    eaAssetCategorySet = CType(dataSet, eaAssetCategoryDataSet)

    connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)
    If Not eaAssetCategorySet Is Nothing Then
      Try
        ' Every changed row is written in this single transaction. If any write, concurrency check
        ' or event handler throws, all of them roll back and the dataset keeps its pending
        ' changes.
        connDefault.BeginTransaction()
        Dim aRow As eaAssetCategoryDataSet.eaAssetCategoryRow
        For Each aRow In Me.eaAssetCategorySet.eaAssetCategory
          Me.roweaAssetCategory = aRow
          If Helpers.IsRowChanged(Me.roweaAssetCategory) Then
            Me.ReadRowEaassetcategory()
            ' Added rows become inserts; rows that ReadRowEaassetcategory flagged as deleted
            ' become deletes; any other changed row becomes an update.
            If Me.roweaAssetCategory.RowState = DataRowState.Added Then
              InsertEaassetcategory()
            ElseIf _Gxremove Then
              Me.Delete()
            Else
              UpdateEaassetcategory()
            End If
          End If
        Next
        connDefault.Commit()
        ' Runs only after the commit succeeds, so a failed Update leaves the row states intact for
        ' a retry.
        dataSet.AcceptChanges()

      Catch e As Exception
        connDefault.Rollback()
        Throw e

      Finally
        Cleanup()

      End Try

    Else
      Cleanup()
      Throw New System.ArgumentException(resourceManager.GetString("nulldset"))
    End If

    Return 0
  End Function
  Private Sub LoadRowEaassetcategory()
    AddRowEaassetcategory()
  End Sub
  ''' <summary>
  ''' Records the values the row had when it was loaded; CheckOptimisticConcurrencyEaassetcategory
  ''' compares them with the database. Added rows have no Original version, so their current values
  ''' are stored; inserts skip that check anyway.
  ''' </summary>
  Private Sub ReadRowEaassetcategory()
    Gx_mode = Deklarit.Utils.Mode.FromRowState(Me.roweaAssetCategory.RowState)

    If Me.roweaAssetCategory.RowState <> DataRowState.Added Then
      Me.m__AssetCategoryDescriptionOriginal = Me.roweaAssetCategory("AssetCategoryDescription", DataRowVersion.Original)
      Me.m__AssetCategoryIsActiveOriginal = Me.roweaAssetCategory("AssetCategoryIsActive", DataRowVersion.Original)
    Else
      Me.m__AssetCategoryDescriptionOriginal = Me.roweaAssetCategory("AssetCategoryDescription")
      Me.m__AssetCategoryIsActiveOriginal = Me.roweaAssetCategory("AssetCategoryIsActive")
    End If

    _Gxremove = (Me.roweaAssetCategory.RowState = DataRowState.Deleted)
    If _Gxremove Then
      ' A deleted row's Current values cannot be read. The cursor is therefore switched to a copy
      ' built from the Original version, which supplies the key for the DELETE.
      Me.roweaAssetCategory = CType(Deklarit.Utils.DataSetUtil.CloneOriginalDataRow(Me.roweaAssetCategory), eaAssetCategoryDataSet.eaAssetCategoryRow)
    End If
  End Sub

  ''' <summary>
  ''' Reads the row whose key is in the cursor row and overwrites its columns. It sets RcdFound28 to
  ''' 1 when found and 0 when not.
  ''' </summary>
  Private Sub GetByPrimaryKey()
    Dim childCommand As ReadWriteCommand = connDefault.GetCommand("SELECT [AssetCategoryID], [AssetCategoryDescription], [AssetCategoryIsActive] FROM [eaAssetCategory] WITH (NOLOCK) WHERE [AssetCategoryID] = @AssetCategoryID ", False)
    ' Adds the parameter only when the command has none, so a second copy is never appended.
    If (childCommand.IDbCommand.Parameters.Count() = 0) Then
      childCommand.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@AssetCategoryID", DbType.Int64))
    End If

    childCommand.SetParameter(0, roweaAssetCategory("AssetCategoryID"))
    Dim childReader As IDataReader = childCommand.FetchData()
    If childCommand.HasMoreRows Then
      RcdFound28 = 1

      roweaAssetCategory("AssetCategoryID") = dsDefault.Db.GetInt64(childReader, 0)
      roweaAssetCategory("AssetCategoryDescription") = dsDefault.Db.GetString(childReader, 1)
      roweaAssetCategory("AssetCategoryIsActive") = dsDefault.Db.GetBoolean(childReader, 2)

      sMode28 = Gx_mode
      Gx_mode = StatementType.Select
      Gx_mode = sMode28
    Else
      RcdFound28 = 0
    End If

    childReader.Close()
  End Sub
  ''' <summary>
  ''' Skipped for inserts. The re-read uses UPDLOCK inside the Update transaction, so the row stays
  ''' locked until commit. Example: the row loaded with description "A" but now reads "B", or is
  ''' gone: DataChangedException is thrown and the whole Update rolls back.
  ''' </summary>
  Private Sub CheckOptimisticConcurrencyEaassetcategory()
    If Gx_mode <> StatementType.Insert Then
      Dim checkOptCommand As ReadWriteCommand = connDefault.GetCommand("SELECT [AssetCategoryID], [AssetCategoryDescription], [AssetCategoryIsActive] FROM [eaAssetCategory] WITH (UPDLOCK) WHERE [AssetCategoryID] = @AssetCategoryID ", False)
      If (checkOptCommand.IDbCommand.Parameters.Count() = 0) Then
        checkOptCommand.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@AssetCategoryID", DbType.Int64))
      End If

      checkOptCommand.SetParameter(0, roweaAssetCategory("AssetCategoryID"))
      Dim checkOptReader As IDataReader = checkOptCommand.FetchData()

      ' Another session holds the row, so the write is refused with a lock error instead of
      ' waiting.
      If checkOptCommand.Locked Then
        checkOptReader.Close()
        Throw New eaAssetCategoryDataLockedException(String.Format(CultureInfo.InvariantCulture, resourceManager.GetString("lock"), resourceManagerTables.GetString("eaAssetCategory")))
      End If

      If Not (checkOptCommand.HasMoreRows AndAlso _
        Deklarit.Utils.StringUtil.ObjectStringEquals(m__AssetCategoryDescriptionOriginal, dsDefault.Db.GetString(checkOptReader, 1)) AndAlso m__AssetCategoryIsActiveOriginal.Equals(dsDefault.Db.GetBoolean(checkOptReader, 2)) _
        ) Then

        checkOptReader.Close()
        Throw New eaAssetCategoryDataChangedException(String.Format(CultureInfo.InvariantCulture, resourceManager.GetString("waschg"), resourceManagerTables.GetString("eaAssetCategory")))
      End If

      checkOptReader.Close()
    End If
  End Sub
  Private Sub InsertEaassetcategory()

    CheckOptimisticConcurrencyEaassetcategory()
    AfterConfirmEaassetcategory()

    ' The key is not sent; the database generates it. SCOPE_IDENTITY returns that new value from
    ' the same statement batch.
    Dim childCommand As ReadWriteCommand = connDefault.GetCommand("INSERT INTO [eaAssetCategory] ([AssetCategoryDescription], [AssetCategoryIsActive]) VALUES (@AssetCategoryDescription, @AssetCategoryIsActive); SELECT SCOPE_IDENTITY()", False)
    If (childCommand.IDbCommand.Parameters.Count() = 0) Then
      childCommand.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@AssetCategoryDescription", DbType.String, 50))
      childCommand.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@AssetCategoryIsActive", DbType.Boolean))
    End If

    ' With DuplicatePrimaryKey in the error mask, a duplicate is reported through DupKey, which is
    ' checked right after the fetch and turned into a ConstraintException.
    childCommand.ErrorMask = childCommand.ErrorMask Or ErrorMask.DuplicatePrimaryKey

    childCommand.SetParameter(0, roweaAssetCategory("AssetCategoryDescription"))
    childCommand.SetParameter(1, roweaAssetCategory("AssetCategoryIsActive"))

    Dim identityReader As IDataReader = childCommand.FetchData()
    If childCommand.DupKey Then
      identityReader.Close()
      Throw New ConstraintException(String.Format(CultureInfo.InvariantCulture, "Duplicate key in {0}", resourceManagerTables.GetString("eaAssetCategory")))
    End If
    ' SCOPE_IDENTITY returns a decimal, so it is converted to Int64. Writing it into the row lets
    ' the caller and the Updated handlers see the generated key.
    roweaAssetCategory.AssetCategoryID = Convert.ToInt64(identityReader.GetDecimal(0))
    identityReader.Close()

    OneaAssetCategoryUpdated(New eaAssetCategoryEventArgs(roweaAssetCategory, StatementType.Insert))
    EndLevelEaassetcategory()
  End Sub
  Private Sub UpdateEaassetcategory()

    CheckOptimisticConcurrencyEaassetcategory()
    AfterConfirmEaassetcategory()

    ' Matches on the key only; the concurrency check run just before has already compared the
    ' other columns.
    Dim childCommand As ReadWriteCommand = connDefault.GetCommand("UPDATE [eaAssetCategory] SET [AssetCategoryDescription]=@AssetCategoryDescription, [AssetCategoryIsActive]=@AssetCategoryIsActive  WHERE [AssetCategoryID] = @AssetCategoryID", False)
    If (childCommand.IDbCommand.Parameters.Count() = 0) Then
      childCommand.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@AssetCategoryDescription", DbType.String, 50))
      childCommand.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@AssetCategoryIsActive", DbType.Boolean))
      childCommand.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@AssetCategoryID", DbType.Int64))
    End If

    childCommand.SetParameter(0, roweaAssetCategory("AssetCategoryDescription"))
    childCommand.SetParameter(1, roweaAssetCategory("AssetCategoryIsActive"))
    childCommand.SetParameter(2, roweaAssetCategory("AssetCategoryID"))
    childCommand.ExecuteStmt()

    OneaAssetCategoryUpdated(New eaAssetCategoryEventArgs(roweaAssetCategory, StatementType.Update))
    EndLevelEaassetcategory()
  End Sub

  Private Sub Delete()
    ' Set before the check; with Gx_mode still at Insert,
    ' CheckOptimisticConcurrencyEaassetcategory would skip it.
    Me.Gx_mode = StatementType.Delete
    CheckOptimisticConcurrencyEaassetcategory()
    AfterConfirmEaassetcategory()

    Dim childCommand As ReadWriteCommand = connDefault.GetCommand("DELETE FROM [eaAssetCategory]  WHERE [AssetCategoryID] = @AssetCategoryID", False)
    If (childCommand.IDbCommand.Parameters.Count() = 0) Then
      childCommand.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@AssetCategoryID", DbType.Int64))
    End If

    ' With ForeignKey in the error mask, a reference violation is reported through
    ' ForeignKeyError. CheckDeleteErrorsEaassetcategory then turns it into an exception that names
    ' the child table. If neither child table has a match, execution goes on.
    childCommand.ErrorMask = childCommand.ErrorMask Or ErrorMask.ForeignKey

    childCommand.SetParameter(0, roweaAssetCategory("AssetCategoryID"))
    childCommand.ExecuteStmt()
    If childCommand.ForeignKeyError Then
      CheckDeleteErrorsEaassetcategory()
    End If

    OneaAssetCategoryUpdated(New eaAssetCategoryEventArgs(roweaAssetCategory, StatementType.Delete))

    ' Deletes the cursor row, which for a deleted dataset row is the copy built in
    ' ReadRowEaassetcategory.
    Me.roweaAssetCategory.Delete()

    sMode28 = Gx_mode
    Gx_mode = StatementType.Delete
    EndLevelEaassetcategory()
    Gx_mode = sMode28
  End Sub

  ''' <summary>
  ''' Probes the child tables in order, eaMobileNewAssetType first and then eaAssetType. It throws
  ''' for the first table that still references this category.
  ''' </summary>
  Private Sub CheckDeleteErrorsEaassetcategory()
    Dim childCommand1 As ReadWriteCommand = connDefault.GetCommand("SELECT TOP 1 [MobileNewAssetTypeID] FROM [eaMobileNewAssetType] WITH (NOLOCK) WHERE [AssetCategoryID] = @AssetCategoryID ", False)
    If (childCommand1.IDbCommand.Parameters.Count() = 0) Then
      childCommand1.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@AssetCategoryID", DbType.Int64))
    End If

    childCommand1.SetParameter(0, roweaAssetCategory("AssetCategoryID"))
    Dim childReader1 As IDataReader = childCommand1.FetchData()
    If childCommand1.HasMoreRows Then
      childReader1.Close()
      Throw New eaMobileNewAssetTypeInvalidDeleteException(String.Format(resourceManager.GetString("del"), "eaMobileNewAssetType"))
    End If
    childReader1.Close()

    Dim childCommand2 As ReadWriteCommand = connDefault.GetCommand("SELECT TOP 1 [AssetTypeID] FROM [eaAssetType] WITH (NOLOCK) WHERE [AssetCategoryID] = @AssetCategoryID ", False)
    If (childCommand2.IDbCommand.Parameters.Count() = 0) Then
      childCommand2.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@AssetCategoryID", DbType.Int64))
    End If

    childCommand2.SetParameter(0, roweaAssetCategory("AssetCategoryID"))
    Dim childReader2 As IDataReader = childCommand2.FetchData()
    If childCommand2.HasMoreRows Then
      childReader2.Close()
      Throw New eaAssetTypeInvalidDeleteException(String.Format(resourceManager.GetString("del"), "eaAssetType"))
    End If
    childReader2.Close()

  End Sub
  Private Sub EndLevelEaassetcategory()
    IsModified = 0

  End Sub

  ''' <summary>
  ''' Builds one of three query shapes. maxRows below 0 gives an unlimited SELECT. startRow 0 gives
  ''' TOP maxRows. Otherwise ROW_NUMBER selects rows startRow+1 through startRow+maxRows. Example:
  ''' startRow 0 with maxRows 5 gives TOP 5. Only the key is passed as a parameter; the paging
  ''' numbers are written into the SQL text.
  ''' </summary>
  Private Sub ScanByAssetCategoryID(ByVal startRow As Int32, ByVal maxRows As Int32)
    m_WhereString = " WHERE TM1.[AssetCategoryID] = @AssetCategoryID"
    If maxRows >= 0 Then
      If startRow = 0 Then
        Me.scmdbuf = "SELECT TOP " & maxRows.ToString() & "  " + m_SelectString28 + "  FROM [eaAssetCategory] TM1 WITH (NOLOCK)" + m_WhereString + " ORDER BY TM1.[AssetCategoryID]"
      Else
        Me.scmdbuf = " SELECT * FROM ( SELECT  " + m_SelectString28 + ", ROW_NUMBER() OVER " & _
              " (  ORDER BY TM1.[AssetCategoryID] " + ") AS DK_PAGENUM  " & _
              " FROM [eaAssetCategory] TM1 WITH (NOLOCK) " + m_WhereString + " ) AS DK_PAGE" & _
              " WHERE DK_PAGENUM BETWEEN " + (startRow + 1).ToString() + " AND " + (startRow + maxRows).ToString()
      End If
    Else
      Me.scmdbuf = "SELECT " + m_SelectString28 + " FROM [eaAssetCategory] TM1 WITH (NOLOCK)" + m_WhereString + " ORDER BY TM1.[AssetCategoryID] "
    End If
    cmeaAssetCategorySelect4 = connDefault.GetCommand(scmdbuf, False)
    If cmeaAssetCategorySelect4.IDbCommand.Parameters.Count() = 0 Then
      cmeaAssetCategorySelect4.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@AssetCategoryID", DbType.Int64))

    End If
    ' The key comes from the cursor row prepared by FillByAssetCategoryID.
    cmeaAssetCategorySelect4.SetParameter(0, roweaAssetCategory("AssetCategoryID"))

    eaAssetCategorySelect4 = cmeaAssetCategorySelect4.FetchData()
    Me.RcdFound28 = 0
    ' Copies the first fetched record, if any, into the cursor row and sets RcdFound28 to 1.
    ScanLoadEaassetcategory()
    LoadDataEaassetcategory(maxRows)
  End Sub
  ''' <summary>
  ''' Same query shapes as ScanByAssetCategoryID, but with no WHERE clause and no parameter, so the
  ''' scan covers the whole table.
  ''' </summary>
  Private Sub ScanStartEaassetcategory(ByVal startRow As Int32, ByVal maxRows As Int32)
    m_WhereString = ""
    If maxRows >= 0 Then
      If startRow = 0 Then
        Me.scmdbuf = "SELECT TOP " & maxRows.ToString() & "  " + m_SelectString28 + "  FROM [eaAssetCategory] TM1 WITH (NOLOCK)" + m_WhereString + " ORDER BY TM1.[AssetCategoryID]"
      Else
        Me.scmdbuf = " SELECT * FROM ( SELECT  " + m_SelectString28 + ", ROW_NUMBER() OVER " & _
              " (  ORDER BY TM1.[AssetCategoryID] " + ") AS DK_PAGENUM  " & _
              " FROM [eaAssetCategory] TM1 WITH (NOLOCK) " + m_WhereString + " ) AS DK_PAGE" & _
              " WHERE DK_PAGENUM BETWEEN " + (startRow + 1).ToString() + " AND " + (startRow + maxRows).ToString()
      End If
    Else
      Me.scmdbuf = "SELECT " + m_SelectString28 + " FROM [eaAssetCategory] TM1 WITH (NOLOCK)" + m_WhereString + " ORDER BY TM1.[AssetCategoryID] "
    End If
    cmeaAssetCategorySelect4 = connDefault.GetCommand(scmdbuf, False)
    eaAssetCategorySelect4 = cmeaAssetCategorySelect4.FetchData()

    Me.RcdFound28 = 0
    ScanLoadEaassetcategory()
    LoadDataEaassetcategory(maxRows)
  End Sub
  ''' <summary>
  ''' Moves the reader forward and copies the next record into the fresh row that the caller has
  ''' just created.
  ''' </summary>
  Private Sub ScanNextEaassetcategory()
    cmeaAssetCategorySelect4.HasMoreRows = eaAssetCategorySelect4.Read()
    Me.RcdFound28 = 0
    ScanLoadEaassetcategory()
  End Sub
  ''' <summary>
  ''' When no record is available, RcdFound28 keeps the 0 set by the caller, which ends the load
  ''' loop.
  ''' </summary>
  Private Sub ScanLoadEaassetcategory()

    Gx_mode = StatementType.Select
    If cmeaAssetCategorySelect4.HasMoreRows Then
      Me.RcdFound28 = 1

      roweaAssetCategory("AssetCategoryID") = dsDefault.Db.GetInt64(eaAssetCategorySelect4, 0)
      roweaAssetCategory("AssetCategoryDescription") = dsDefault.Db.GetString(eaAssetCategorySelect4, 1)
      roweaAssetCategory("AssetCategoryIsActive") = dsDefault.Db.GetBoolean(eaAssetCategorySelect4, 2)
    End If
  End Sub
  Private Sub ScanEndEaassetcategory()
    eaAssetCategorySelect4.Close()

  End Sub
  Private Sub AfterConfirmEaassetcategory()

    OneaAssetCategoryUpdating(New eaAssetCategoryEventArgs(roweaAssetCategory, Gx_mode))
  End Sub
  Private Sub CreateNewRowEaassetcategory()
    roweaAssetCategory = eaAssetCategorySet.eaAssetCategory.NeweaAssetCategoryRow()
  End Sub
  ''' <summary>
  ''' Creates the first empty row to receive data. The load runs inside BeginLoadData/EndLoadData,
  ''' and the dataset's EnforceConstraints is then restored to its value from before the load.
  ''' </summary>
  Private Sub LoadChildEaassetcategory(ByVal startRow As Integer, ByVal maxRows As Integer)
    CreateNewRowEaassetcategory()
    Dim constraintsChecked As Boolean = eaAssetCategorySet.EnforceConstraints
    eaAssetCategorySet.eaAssetCategory.BeginLoadData()
    ScanStartEaassetcategory(startRow, maxRows)
    eaAssetCategorySet.eaAssetCategory.EndLoadData()
    eaAssetCategorySet.EnforceConstraints = constraintsChecked
  End Sub
  ''' <summary>
  ''' Each pass adds the filled row, creates the next empty row and reads the next record. Because i
  ''' starts at 0 and only grows, maxRows -1 never stops the loop. Example: three records with
  ''' maxRows 2 add two rows.
  ''' </summary>
  Private Sub LoadDataEaassetcategory(ByVal maxRows As Integer)
    Dim i As Int32 = 0
    If RcdFound28 <> 0 Then
      ScanLoadEaassetcategory()
      While RcdFound28 <> 0 AndAlso i <> maxRows
        i += 1
        LoadRowEaassetcategory()
        CreateNewRowEaassetcategory()
        ScanNextEaassetcategory()
      End While
    End If
    If i > 0 Then
      RcdFound28 = 1
    End If
    ScanEndEaassetcategory()

    ' The last empty row created in the loop is never added. The cursor is pointed back at the
    ' last added row instead.
    If eaAssetCategorySet.eaAssetCategory.Count > 0 Then
      roweaAssetCategory = eaAssetCategorySet.eaAssetCategory(eaAssetCategorySet.eaAssetCategory.Count - 1)
    End If
  End Sub
  ''' <summary>
  ''' Unlike LoadChildEaassetcategory, no new row is created here: the key row prepared by
  ''' FillByAssetCategoryID is filled and added.
  ''' </summary>
  Private Sub LoadByAssetCategoryID(ByVal startRow As Integer, ByVal maxRows As Integer)
    Dim constraintsChecked As Boolean = eaAssetCategorySet.EnforceConstraints
    eaAssetCategorySet.eaAssetCategory.BeginLoadData()
    ScanByAssetCategoryID(startRow, maxRows)
    eaAssetCategorySet.eaAssetCategory.EndLoadData()
    eaAssetCategorySet.EnforceConstraints = constraintsChecked

    If eaAssetCategorySet.eaAssetCategory.Count > 0 Then
      roweaAssetCategory = eaAssetCategorySet.eaAssetCategory(eaAssetCategorySet.eaAssetCategory.Count - 1)
    End If
  End Sub
  Private Sub AddRowEaassetcategory()
    eaAssetCategorySet.eaAssetCategory.AddeaAssetCategoryRow(roweaAssetCategory)
  End Sub


  ''' <summary>
  ''' eaAssetCategoryUpdating is raised before each write and eaAssetCategoryUpdated after it, both
  ''' inside the Update transaction. A handler that throws rolls back the whole Update.
  ''' </summary>
  Public Delegate Sub eaAssetCategoryUpdateEventHandler(ByVal sender As Object, ByVal e As eaAssetCategoryEventArgs)
  Public Event eaAssetCategoryUpdated As eaAssetCategoryUpdateEventHandler
  Private Sub OneaAssetCategoryUpdated(ByVal e As eaAssetCategoryEventArgs)
    RaiseEvent eaAssetCategoryUpdated(Me, e)
  End Sub
  Public Event eaAssetCategoryUpdating As eaAssetCategoryUpdateEventHandler
  Private Sub OneaAssetCategoryUpdating(ByVal e As eaAssetCategoryEventArgs)
    RaiseEvent eaAssetCategoryUpdating(Me, e)
  End Sub
  ''' <summary>
  ''' Disposes the data store that InitializeMembers created, so the next operation starts with a
  ''' new one.
  ''' </summary>
  Protected Sub Cleanup()
    dsDefault.Dispose()
  End Sub
  ''' <summary>
  ''' Loads the message and table-name resources and resets the per-operation state. It takes the
  ''' thread's ambient transaction only when no transaction has been assigned.
  ''' </summary>
  Private Sub Initialize()

    Me.resourceManager = Deklarit.Utils.ResourceManager.Instance
    Me.resourceManagerTables = New System.Resources.ResourceManager("Tables", System.Reflection.Assembly.GetExecutingAssembly())

    RcdFound28 = 0
    scmdbuf = ""
    recordCount = 0
    _Gxremove = False
    ' Placeholder objects; ReadRowEaassetcategory overwrites them before any comparison uses them.
    m__AssetCategoryDescriptionOriginal = New Object()
    m__AssetCategoryIsActiveOriginal = New Object()
    IsModified = 0
    m_WhereString = ""

    If Transaction Is Nothing Then
      Transaction = CType(System.Threading.Thread.GetData(System.Threading.Thread.GetNamedDataSlot(DeklaritTransaction.TransactionSlotName)), IDbTransaction)
    End If
  End Sub
  Private ReadOnly m_SelectString28 As String = "TM1.[AssetCategoryID], TM1.[AssetCategoryDescription], TM1.[AssetCategoryIsActive]"
  Private m_WhereString As String
  ''' <summary>
  ''' Set to 1 while a scan has a current record and 0 once it runs out; FillByAssetCategoryID reads
  ''' it as its result.
  ''' </summary>
  Private RcdFound28 As Int16
  Private IsModified As Int16
  Private recordCount As Int32
  Private scmdbuf As String
  Private _Gxremove As Boolean
  Private dsDefault As Deklarit.Data.DataStore
  Private resourceManager As System.Resources.ResourceManager
  Private resourceManagerTables As System.Resources.ResourceManager
  Private connDefault As Deklarit.Data.ReadWriteConnection

  Private cmeaAssetCategorySelect1 As Deklarit.Data.ReadWriteCommand
  Private eaAssetCategorySelect1 As IDataReader
  Private cmeaAssetCategorySelect4 As Deklarit.Data.ReadWriteCommand
  Private eaAssetCategorySelect4 As IDataReader
  ''' <summary>
  ''' Statement type of the current step. It is passed to the event arguments and decides whether
  ''' the concurrency check runs.
  ''' </summary>
  Private Gx_mode As StatementType
  ''' <summary>
  ''' Holds Gx_mode while a step changes it, so the value can be restored afterwards.
  ''' </summary>
  Private sMode28 As StatementType
  Private m__AssetCategoryDescriptionOriginal As Object
  Private m__AssetCategoryIsActiveOriginal As Object

  ''' <summary>
  ''' Thrown by Fill when no row has the requested key.
  ''' </summary>
  <Serializable()> _
  Public Class eaAssetCategoryNotFoundException
    Inherits Deklarit.DataNotFoundException

    Public Sub New()
      MyBase.New()
    End Sub
    Public Sub New(ByVal message As String)
      MyBase.New(message)
    End Sub
    Public Sub New(ByVal message As String, ByVal inner As Exception)
      MyBase.New(message, inner)
    End Sub

    Protected Sub New(ByVal info As SerializationInfo, ByVal context As StreamingContext)
      MyBase.New(info, context)
    End Sub

  End Class
  ''' <summary>
  ''' Thrown when the row to change is locked by another session.
  ''' </summary>
  <Serializable()> _
  Public Class eaAssetCategoryDataLockedException
    Inherits Deklarit.DataLockedException

    Public Sub New()
      MyBase.New()
    End Sub
    Public Sub New(ByVal message As String)
      MyBase.New(message)
    End Sub
    Public Sub New(ByVal message As String, ByVal inner As Exception)
      MyBase.New(message, inner)
    End Sub

    Protected Sub New(ByVal info As SerializationInfo, ByVal context As StreamingContext)
      MyBase.New(info, context)
    End Sub
  End Class
  ''' <summary>
  ''' Thrown when the stored row no longer matches the values originally loaded, or no longer
  ''' exists.
  ''' </summary>
  <Serializable()> _
  Public Class eaAssetCategoryDataChangedException
    Inherits Deklarit.DataChangedException

    Public Sub New()
      MyBase.New()
    End Sub
    Public Sub New(ByVal message As String)
      MyBase.New(message)
    End Sub
    Public Sub New(ByVal message As String, ByVal inner As Exception)
      MyBase.New(message, inner)
    End Sub

    Protected Sub New(ByVal info As SerializationInfo, ByVal context As StreamingContext)
      MyBase.New(info, context)
    End Sub
  End Class
  ''' <summary>
  ''' Thrown when a delete is blocked because eaMobileNewAssetType rows still reference the
  ''' category.
  ''' </summary>
  <Serializable()> _
  Public Class eaMobileNewAssetTypeInvalidDeleteException
    Inherits Deklarit.InvalidDeleteException

    Public Sub New()
      MyBase.New()
    End Sub
    Public Sub New(ByVal message As String)
      MyBase.New(message)
    End Sub
    Public Sub New(ByVal message As String, ByVal inner As Exception)
      MyBase.New(message, inner)
    End Sub

    Protected Sub New(ByVal info As SerializationInfo, ByVal context As StreamingContext)
      MyBase.New(info, context)
    End Sub
  End Class
  ''' <summary>
  ''' Thrown when a delete is blocked because eaAssetType rows still reference the category.
  ''' </summary>
  <Serializable()> _
  Public Class eaAssetTypeInvalidDeleteException
    Inherits Deklarit.InvalidDeleteException

    Public Sub New()
      MyBase.New()
    End Sub
    Public Sub New(ByVal message As String)
      MyBase.New(message)
    End Sub
    Public Sub New(ByVal message As String, ByVal inner As Exception)
      MyBase.New(message, inner)
    End Sub

    Protected Sub New(ByVal info As SerializationInfo, ByVal context As StreamingContext)
      MyBase.New(info, context)
    End Sub
  End Class
End Class
