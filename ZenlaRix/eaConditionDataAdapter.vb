' Loads rows of the eaCondition table from SQL Server into a typed eaConditionDataSet and writes
' the dataset's changes back, through a Deklarit data store. Each public entry point calls
' InitializeMembers, which builds a new store and resets fields, and finishes with Cleanup, which
' disposes that store. Reads run a cursor loop (scan start, load, next, end) that fills the shared
' row field roweaCondition and appends it to the table. Update walks the changed rows inside one
' transaction and sends each one to insert, update or delete. Each of these checks concurrency,
' raises eaConditionUpdating, runs its statement and raises eaConditionUpdated. The row, reader
' and mode fields are shared by every step of a call, so overlapping calls on one instance would
' overwrite each other's state.
Option Strict Off
Option Explicit On

Public Class eaConditionDataAdapter
  Implements System.Data.IDataAdapter, IeaConditionDataAdapter

  ''' <summary>
  ''' Signature for both events; handlers get the adapter as sender and the row being written.
  ''' </summary>
  Public Delegate Sub eaConditionUpdateEventHandler(ByVal sender As Object, ByVal e As eaConditionEventArgs)

  ''' <summary>
  ''' Carries the row plus the statement type (Insert, Update or Delete) that the write step is
  ''' about to run or has just run.
  ''' </summary>
  Public Class eaConditionEventArgs
    Inherits System.EventArgs

    Private m_statementType As System.Data.StatementType
    Private m_dataRow As eaConditionDataSet.eaConditionRow

    Public Sub New(ByVal row As eaConditionDataSet.eaConditionRow, ByVal statementType As System.Data.StatementType)
      m_dataRow = row
      m_statementType = statementType
    End Sub

    Public ReadOnly Property StatementType() As System.Data.StatementType
      Get
        Return m_statementType
      End Get
    End Property

    Public Property Row() As eaConditionDataSet.eaConditionRow
      Get
        Return m_dataRow
      End Get
      Set(ByVal Value As eaConditionDataSet.eaConditionRow)
        m_dataRow = Value
      End Set
    End Property
  End Class

  ''' <summary>
  ''' Raised by Fill(dataSet, conditionID) when FillByConditionID finds no row for the key.
  ''' </summary>
  <Serializable()> Public Class eaConditionNotFoundException
    Inherits Deklarit.DataNotFoundException

    Public Sub New()
      MyBase.New()
    End Sub

    Public Sub New(ByVal message As String)
      MyBase.New(message)
    End Sub

    Public Sub New(ByVal message As String, _
                   ByVal inner As Exception)
      MyBase.New(message, inner)
    End Sub

    Protected Sub New(ByVal info As System.Runtime.Serialization.SerializationInfo, _
                                ByVal context As System.Runtime.Serialization.StreamingContext)
      MyBase.New(info, context)
    End Sub
  End Class
  ''' <summary>
  ''' Raised by the concurrency check when the UPDLOCK read reports the row as locked.
  ''' </summary>
  <Serializable()> Public Class eaConditionDataLockedException
    Inherits Deklarit.DataLockedException

    Public Sub New()
      MyBase.New()
    End Sub

    Public Sub New(ByVal message As String)
      MyBase.New(message)
    End Sub

    Public Sub New(ByVal message As String, _
                   ByVal inner As Exception)
      MyBase.New(message, inner)
    End Sub

    Protected Sub New(ByVal info As System.Runtime.Serialization.SerializationInfo, _
                                ByVal context As System.Runtime.Serialization.StreamingContext)
      MyBase.New(info, context)
    End Sub
  End Class
  ''' <summary>
  ''' Raised when the row is gone or its stored columns no longer match the values captured from the
  ''' row's original version.
  ''' </summary>
  <Serializable()> Public Class eaConditionDataChangedException
    Inherits Deklarit.DataChangedException

    Public Sub New()
      MyBase.New()
    End Sub

    Public Sub New(ByVal message As String)
      MyBase.New(message)
    End Sub

    Public Sub New(ByVal message As String, _
                   ByVal inner As Exception)
      MyBase.New(message, inner)
    End Sub

    Protected Sub New(ByVal info As System.Runtime.Serialization.SerializationInfo, _
                                ByVal context As System.Runtime.Serialization.StreamingContext)
      MyBase.New(info, context)
    End Sub
  End Class
  ''' <summary>
  ''' Raised on delete when a foreign-key error occurs and an eaMobileMaintenance row still
  ''' references the condition.
  ''' </summary>
  <Serializable()> Public Class eaMobileMaintenanceInvalidDeleteException
    Inherits Deklarit.InvalidDeleteException

    Public Sub New()
      MyBase.New()
    End Sub

    Public Sub New(ByVal message As String)
      MyBase.New(message)
    End Sub

    Public Sub New(ByVal message As String, _
                   ByVal inner As Exception)
      MyBase.New(message, inner)
    End Sub

    Protected Sub New(ByVal info As System.Runtime.Serialization.SerializationInfo, _
                                ByVal context As System.Runtime.Serialization.StreamingContext)
      MyBase.New(info, context)
    End Sub
  End Class
  ''' <summary>
  ''' Raised on delete when a foreign-key error occurs and an eaAsset row still references the
  ''' condition.
  ''' </summary>
  <Serializable()> Public Class eaAssetInvalidDeleteException
    Inherits Deklarit.InvalidDeleteException

    Public Sub New()
      MyBase.New()
    End Sub

    Public Sub New(ByVal message As String)
      MyBase.New(message)
    End Sub

    Public Sub New(ByVal message As String, _
                   ByVal inner As Exception)
      MyBase.New(message, inner)
    End Sub

    Protected Sub New(ByVal info As System.Runtime.Serialization.SerializationInfo, _
                                ByVal context As System.Runtime.Serialization.StreamingContext)
      MyBase.New(info, context)
    End Sub
  End Class

  Private eaConditionSet As eaConditionDataSet
  Private daCurrentTransaction As IDbTransaction
  ''' <summary>
  ''' Current row shared by the scan steps, which fill it, and by the write steps, which read its
  ''' columns as parameters.
  ''' </summary>
  Private roweaCondition As eaConditionDataSet.eaConditionRow
  ''' <summary>
  ''' Stays Nothing until GetFillParameters creates it; once set, Fill(dataSet) loads only the key
  ''' held in its first element.
  ''' </summary>
  Private fillDataParameters() As System.Data.Common.DbParameter
  ''' <summary>
  ''' Column order here fixes the ordinals 0, 1 and 2 read by ScanLoadEacondition.
  ''' </summary>
  Private ReadOnly m_SelectString30 As String = "TM1.[ConditionID], TM1.[ConditionDescription], TM1.[ConditionIsActive]"

  Public Event eaConditionUpdated As eaConditionUpdateEventHandler

  Public Event eaConditionUpdating As eaConditionUpdateEventHandler

  ''' <summary>
  ''' Set to 1 when the last scan produced at least one row and to 0 otherwise; FillByConditionID
  ''' turns it into its result.
  ''' </summary>
  Dim RcdFound30 As Short
  Dim IsModified As Short
  Dim recordCount As Integer
  Dim scmdbuf As String
  Dim m_WhereString As String
  Dim _Gxremove As Boolean

  Dim dsDefault As Deklarit.Data.DataStore
  Dim resourceManager As System.Resources.ResourceManager
  Dim resourceManagerTables As System.Resources.ResourceManager

  Dim Gx_mode As StatementType
  Dim sMode30 As StatementType
  ''' <summary>
  ''' Filled by ReadRowEacondition and compared against the database by
  ''' CheckOptimisticConcurrencyEacondition.
  ''' </summary>
  Dim m__ConditionDescriptionOriginal As Object
  Dim m__ConditionIsActiveOriginal As Object

  Private connDefault As Deklarit.Data.ReadWriteConnection
  Private cmeaConditionSelect1 As Deklarit.Data.ReadWriteCommand
  Private eaConditionSelect1 As IDataReader
  Private cmeaConditionSelect4 As Deklarit.Data.ReadWriteCommand
  Private eaConditionSelect4 As IDataReader

  ''' <summary>
  ''' Runs first in every entry point, so each call starts with a fresh dataset, reset fields and a
  ''' new store that Cleanup later disposes.
  ''' </summary>
  Private Sub InitializeMembers()
    eaConditionSet = New eaConditionDataSet()
    Initialize()
    dsDefault = New Deklarit.Data.DataStore(New Deklarit.Data.SqlServer2005Handler, _
                                            "System.Data.SqlClient", _
                                            Configuration.ConnectionString, _
                                            DeklaritTransaction.TransactionSlotName)
  End Sub

  ''' <summary>
  ''' If this is still Nothing when Initialize runs, it is filled from the thread data slot named by
  ''' DeklaritTransaction.TransactionSlotName.
  ''' </summary>
  Public Property Transaction() As IDbTransaction
    Get
      Return daCurrentTransaction
    End Get
    Set(ByVal Value As IDbTransaction)
      daCurrentTransaction = Value
    End Set
  End Property

  ''' <summary>
  ''' The setter discards its value, so the getter returns Passthrough every time.
  ''' </summary>
  Public Property MissingMappingAction() As System.Data.MissingMappingAction Implements System.Data.IDataAdapter.MissingMappingAction
    Get
      Return System.Data.MissingMappingAction.Passthrough
    End Get
    Set(ByVal Value As System.Data.MissingMappingAction)
    End Set
  End Property
  ''' <summary>
  ''' The setter discards its value, so the getter returns Ignore every time.
  ''' </summary>
  Public Property MissingSchemaAction() As System.Data.MissingSchemaAction Implements System.Data.IDataAdapter.MissingSchemaAction
    Get
      Return System.Data.MissingSchemaAction.Ignore
    End Get
    Set(ByVal Value As System.Data.MissingSchemaAction)
    End Set
  End Property
  ''' <summary>
  ''' A new empty collection is built on each read, so any mapping added to it is lost.
  ''' </summary>
  Public ReadOnly Property TableMappings() As System.Data.ITableMappingCollection Implements System.Data.IDataAdapter.TableMappings
    Get
      Return New System.Data.Common.DataTableMappingCollection
    End Get
  End Property

  ''' <summary>
  ''' Reads no schema from the database; it copies the dataset's existing tables into an array, e.g.
  ''' a dataset with 2 tables gives a 2-element array, and schemaType is not used.
  ''' </summary>
  Public Overridable Function FillSchema(ByVal dataSet As System.Data.DataSet, ByVal schemaType As System.Data.SchemaType) As System.Data.DataTable() Implements System.Data.IDataAdapter.FillSchema
    Dim dataTables() As System.Data.DataTable
    ReDim dataTables(dataSet.Tables.Count - 1)
    dataSet.Tables.CopyTo(dataTables, 0)
    Return dataTables
  End Function

  ' Fills the dataSet with the DataRecord given as parameter.
  Public Overridable Function Fill(ByVal dataSet As eaConditionDataSet, _
                            ByVal dataRecord As System.Data.IDataRecord) As Integer
   
    ' The ConditionID column is cast to Long and used as the key for a single-row fill.
    Return Fill(dataSet, _
                CType(dataRecord.Item("ConditionID"), Long))

  End Function

  ' Fills the dataSet with the DataRow given as parameter.
  Public Overridable Function Fill(ByVal dataSet As eaConditionDataSet, _
                            ByVal dataRecord As System.Data.DataRow) As Integer

    Return Fill(dataSet, _
                CType(dataRecord.Item("ConditionID"), Long))

  End Function

  ''' <summary>
  ''' Delegates to FillByConditionID and turns a miss into eaConditionNotFoundException; it returns
  ''' 0, not a row count.
  ''' </summary>
  Public Overridable Function Fill(ByVal dataSet As eaConditionDataSet, _
                            ByVal conditionID As Long) As Integer Implements IeaConditionDataAdapter.Fill
    If Not FillByConditionID(dataSet, conditionID) Then
      Throw New eaConditionNotFoundException(String.Format(System.Globalization.CultureInfo.InvariantCulture, _
                                                           resourceManager.GetString("inex"), _
                                                           resourceManagerTables.GetString("eaCondition")))
    End If
    Return 0
  End Function

  ''' <summary>
  ''' With fill parameters present, the first parameter's value is parsed as the key, e.g. Value 42
  ''' loads only condition 42; otherwise every row is loaded.
  ''' </summary>
  Public Overridable Function Fill(ByVal dataSet As eaConditionDataSet) As Integer Implements IeaConditionDataAdapter.Fill
   
    If (Not fillDataParameters Is Nothing) Then
      Fill(dataSet, _
           Long.Parse(fillDataParameters(0).Value.ToString()))
    Else
      Try
        InitializeMembers()
        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)
        eaConditionSet = dataSet
        ' startRow 0 with maxRows -1 selects the unlimited query form, which has no TOP and no
        ' paging.
        LoadChildEacondition(0, -1)
        dataSet.AcceptChanges()
      Finally
        Cleanup()
      End Try
    End If
    Return 0
  End Function

  ''' <summary>
  ''' Seeds a detached row holding the key, because ScanByConditionID reads the query parameter from
  ''' roweaCondition; the scan then fills this row and adds it to the table if a match exists.
  ''' </summary>
  Public Overridable Function FillByConditionID(ByVal dataSet As eaConditionDataSet, _
                                           ByVal conditionID As Long) As Boolean Implements IeaConditionDataAdapter.FillByConditionID

    InitializeMembers()
    Try
      connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)
      eaConditionSet = dataSet
      roweaCondition = eaConditionSet.eaCondition.NeweaConditionRow()
      roweaCondition.ConditionID = conditionID
      LoadByConditionID(0, -1)
      dataSet.AcceptChanges()
    Finally
      Cleanup()
    End Try
    ' RcdFound30 is still readable after Cleanup because only the store is disposed, not the
    ' fields.
    If RcdFound30 = 0 Then
      FillByConditionID = False
    Else
      FillByConditionID = True
    End If

  End Function

  Public Overridable Function Fill(ByVal dataSet As System.Data.DataSet) As Integer Implements System.Data.IDataAdapter.Fill, IeaConditionDataAdapter.Fill

    ' TryCast yields Nothing when dataSet is some other DataSet type, which then takes the merge branch.
    eaConditionSet = TryCast(dataSet, eaConditionDataSet)

    ' A typed dataset is filled directly; any other DataSet is filled through a temporary typed
    ' set that is then merged into it.
    If Not (eaConditionSet Is Nothing) Then
      Return Fill(eaConditionSet)
    Else
      eaConditionSet = New eaConditionDataSet()
      Fill(eaConditionSet)
      dataSet.Merge(eaConditionSet)
      Return 0
    End If

  End Function

  ''' <summary>
  ''' startRow is the count of rows to skip and maxRows is the page size, e.g. startRow 20 and
  ''' maxRows 10 yield rows 21 to 30 in ConditionID order; the return value is 0.
  ''' </summary>
  Public Overridable Function FillPage(ByVal dataSet As eaConditionDataSet, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer Implements IeaConditionDataAdapter.FillPage
   
    InitializeMembers()
    Try
      connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)
      eaConditionSet = dataSet
      LoadChildEacondition(startRow, maxRows)
      dataSet.AcceptChanges()
    Finally
      Cleanup()
    End Try
    Return 0

  End Function
  Public Overridable Function GetRecordCount() As Integer Implements IeaConditionDataAdapter.GetRecordCount
    Try
      InitializeMembers()
      Return GetInternalRecordCount()
    Finally
      Cleanup()
    End Try
  End Function

  ''' <summary>
  ''' Needs InitializeMembers to have run, since it uses dsDefault; a DBNull count is reported as 0.
  ''' </summary>
  Private Function GetInternalRecordCount() As Integer

    connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)
    cmeaConditionSelect1 = connDefault.GetCommand("SELECT COUNT(*) FROM [eaCondition] WITH (NOLOCK) ", False)
    eaConditionSelect1 = cmeaConditionSelect1.FetchData()
    If eaConditionSelect1.IsDBNull(0) Then
      recordCount = 0
    Else
      recordCount = eaConditionSelect1.GetInt32(0)
    End If
    eaConditionSelect1.Close()

    Return recordCount

  End Function
  ''' <summary>
  ''' Creates a single Int64 parameter named ConditionID once and returns the same array afterwards,
  ''' so a value the caller sets on it is seen by the next Fill(dataSet).
  ''' </summary>
  Public Overridable Function GetFillParameters() As System.Data.IDataParameter() Implements System.Data.IDataAdapter.GetFillParameters
    If (fillDataParameters Is Nothing) Then
      Dim dbFactory As System.Data.Common.DbProviderFactory
      dbFactory = System.Data.Common.DbProviderFactories.GetFactory("System.Data.SqlClient")
      Dim parameter As System.Data.Common.DbParameter
      parameter = dbFactory.CreateParameter()
      parameter.ParameterName = "ConditionID"
      parameter.DbType = System.Data.DbType.Int64
      fillDataParameters = New System.Data.Common.DbParameter() {parameter}
    End If
    Return fillDataParameters
  End Function
  Public Overridable Function Update(ByVal dataSet As System.Data.DataSet) As Integer Implements System.Data.IDataAdapter.Update, IeaConditionDataAdapter.Update

    InitializeMembers()

    Try
      ' A DataSet of another type makes CType throw; the catch disposes the store and rethrows.
      ' Passing Nothing leads to the ArgumentException branch below.
      eaConditionSet = CType(dataSet, eaConditionDataSet)

      connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)
    Catch
      Cleanup()
      Throw
    End Try

    If Not (eaConditionSet Is Nothing) Then
  
      Try
        ' All rows share one transaction, so an exception on any row rolls back the writes of
        ' every earlier row.
        connDefault.BeginTransaction()
        For Each roweaCondition In eaConditionSet.eaCondition
          ' Rows that are not new, modified or deleted are skipped.
          If Deklarit.Data.Helpers.IsRowChanged(roweaCondition) Then
            ' Has to run before the branch, since it sets Gx_mode and _Gxremove and replaces a
            ' deleted row with a readable clone.
            ReadRowEacondition()
            If roweaCondition.RowState = DataRowState.Added Then
              InsertEacondition()
            ElseIf _Gxremove Then
              Delete()
            Else
              UpdateEacondition()
            End If
          End If

        Next

        ' AcceptChanges runs only after the commit, so on failure the row states stay pending and
        ' the same dataset can be submitted again.
        connDefault.Commit()
        dataSet.AcceptChanges()

      Catch exc As Exception
        connDefault.Rollback()
        Throw exc

      Finally
        Cleanup()
      End Try

    Else
      Cleanup()
      Throw New ArgumentException(resourceManager.GetString("nulldset"))
    End If

    Return 0

  End Function
  
  ''' <summary>
  ''' Appends the current scanned row to the table; used for each row in the load loop.
  ''' </summary>
  Private Sub LoadRowEacondition()

    ' load the other columns
    AddRowEacondition()

  End Sub
  ''' <summary>
  ''' Maps the row state to Gx_mode and captures the values the concurrency check will compare. A
  ''' new row has no original version, so its current values are used instead.
  ''' </summary>
  Private Sub ReadRowEacondition()

    Gx_mode = Deklarit.Utils.Mode.FromRowState(roweaCondition.RowState)
    If Not (roweaCondition.RowState = DataRowState.Added) Then

      m__ConditionDescriptionOriginal = roweaCondition("ConditionDescription", DataRowVersion.Original)
      m__ConditionIsActiveOriginal = roweaCondition("ConditionIsActive", DataRowVersion.Original)

    Else
      m__ConditionDescriptionOriginal = roweaCondition("ConditionDescription")
      m__ConditionIsActiveOriginal = roweaCondition("ConditionIsActive")
    End If
   
    _Gxremove = (roweaCondition.RowState = DataRowState.Deleted)

    If _Gxremove Then

      ' A deleted row's current values can't be read, so a clone carrying its original values
      ' takes its place for the statements that follow.
      roweaCondition = CType(Deklarit.Utils.DataSetUtil.CloneOriginalDataRow(roweaCondition), eaConditionDataSet.eaConditionRow)
    End If


  End Sub

  ''' <summary>
  ''' Reads the current row's key from the database and overwrites its columns, setting RcdFound30
  ''' to 1 on a hit and 0 on a miss.
  ''' </summary>
  Private Sub GetByPrimaryKey()
    Dim rdc As Deklarit.Data.ReadWriteCommand
    rdc = connDefault.GetCommand("SELECT [ConditionID], [ConditionDescription], [ConditionIsActive] FROM [eaCondition] WITH (NOLOCK) WHERE [ConditionID] = @ConditionID ", False)
    If rdc.IDbCommand.Parameters.Count = 0 Then
      rdc.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@ConditionID", DbType.Int64))
    End If

    rdc.SetParameter(0, roweaCondition("ConditionID"))
    Dim dr As IDataReader = rdc.FetchData()
    If rdc.HasMoreRows Then
      RcdFound30 = 1

      Me.roweaCondition("ConditionID") = dsDefault.Db.GetInt64(dr, 0)

      Me.roweaCondition("ConditionDescription") = dsDefault.Db.GetString(dr, 1)

      Me.roweaCondition("ConditionIsActive") = dsDefault.Db.GetBoolean(dr, 2)

      ' Saving and then restoring Gx_mode leaves its value the same as before the lookup.
      sMode30 = Gx_mode
      Gx_mode = StatementType.Select
      Gx_mode = sMode30
    Else
      RcdFound30 = 0
    End If
    dr.Close()

  End Sub

  ''' <summary>
  ''' For update and delete, re-reads the row under UPDLOCK so it stays locked until the transaction
  ''' ends, then compares it with the captured originals; an Insert mode skips the check.
  ''' </summary>
  Private Sub CheckOptimisticConcurrencyEacondition()
    If Not (Gx_mode = StatementType.Insert) Then

      Dim rdc As Deklarit.Data.ReadWriteCommand
      rdc = connDefault.GetCommand("SELECT [ConditionID], [ConditionDescription], [ConditionIsActive] FROM [eaCondition] WITH (UPDLOCK) WHERE [ConditionID] = @ConditionID ", False)
      If rdc.IDbCommand.Parameters.Count = 0 Then
        rdc.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@ConditionID", DbType.Int64))
      End If

      rdc.SetParameter(0, roweaCondition("ConditionID"))
      Dim dr As IDataReader = rdc.FetchData()
      If rdc.Locked Then
        dr.Close()

        Throw New eaConditionDataLockedException(String.Format(System.Globalization.CultureInfo.InvariantCulture, _
                                                     resourceManager.GetString("lock"), _
                                                     resourceManagerTables.GetString("eaCondition")))

      End If
      ' OrElse stops at a missing row before any column read. Otherwise a difference throws, e.g.
      ' original description "A" against stored "B" raises eaConditionDataChangedException.
      If (rdc.HasMoreRows = False) OrElse (Not Deklarit.Utils.StringUtil.ObjectStringEquals(m__ConditionDescriptionOriginal, _
                                                   dsDefault.Db.GetString(dr, 1))) OrElse (Not m__ConditionIsActiveOriginal.Equals(dsDefault.Db.GetBoolean(dr, 2))) Then
        dr.Close()

        Throw New eaConditionDataChangedException(String.Format(System.Globalization.CultureInfo.InvariantCulture, _
                                                     resourceManager.GetString("waschg"), _
                                                     resourceManagerTables.GetString("eaCondition")))

      End If

      dr.Close()
    End If
  End Sub

  ''' <summary>
  ''' Inserts without the key, because the database generates ConditionID, then writes the generated
  ''' value back into the row so that callers and event handlers see it.
  ''' </summary>
  Private Sub InsertEacondition()

    CheckOptimisticConcurrencyEacondition()
    AfterConfirmEacondition()
    Dim cmbuf As Deklarit.Data.ReadWriteCommand
    cmbuf = connDefault.GetCommand("INSERT INTO [eaCondition] ([ConditionDescription], [ConditionIsActive]) VALUES (@ConditionDescription, @ConditionIsActive); SELECT SCOPE_IDENTITY()", False)

    If cmbuf.IDbCommand.Parameters.Count = 0 Then
      cmbuf.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@ConditionDescription", DbType.String, 50))
      cmbuf.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@ConditionIsActive", DbType.Boolean))
    End If

    ' Adding DuplicatesOnInsert to the mask is what lets the duplicate case be checked through
    ' DupKey below.
    cmbuf.ErrorMask = cmbuf.ErrorMask Or Deklarit.Data.ErrorMask.DuplicatesOnInsert
    cmbuf.SetParameter(0, Me.roweaCondition("ConditionDescription"))
    cmbuf.SetParameter(1, Me.roweaCondition("ConditionIsActive"))

    Dim dr As IDataReader = cmbuf.FetchData()
    If cmbuf.DupKey Then
      dr.Close()
      Throw New ConstraintException(String.Format(System.Globalization.CultureInfo.InvariantCulture, "Duplicate key in {0}", resourceManagerTables.GetString("eaCondition")))
    End If


    ' SCOPE_IDENTITY returns a decimal, so it is read with GetDecimal and converted to Int64 for
    ' the key column.
    Me.roweaCondition.ConditionID = Convert.ToInt64(dr.GetDecimal(0))

    dr.Close()

    OneaConditionUpdated(New eaConditionEventArgs(roweaCondition, StatementType.Insert))

    EndLevelEacondition()
  End Sub

  ''' <summary>
  ''' The WHERE clause holds only the key, since the row was already compared and locked by the
  ''' concurrency check.
  ''' </summary>
  Private Sub UpdateEacondition()

    CheckOptimisticConcurrencyEacondition()
    AfterConfirmEacondition()
    Dim cmbuf As Deklarit.Data.ReadWriteCommand
    cmbuf = connDefault.GetCommand("UPDATE [eaCondition] SET [ConditionDescription]=@ConditionDescription, [ConditionIsActive]=@ConditionIsActive " & _
                                   " WHERE [ConditionID] = @ConditionID", False)

    If cmbuf.IDbCommand.Parameters.Count = 0 Then
      cmbuf.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@ConditionDescription", DbType.String, 50))
      cmbuf.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@ConditionIsActive", DbType.Boolean))
      cmbuf.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@ConditionID", DbType.Int64))
    End If

    cmbuf.SetParameter(0, Me.roweaCondition("ConditionDescription"))
    cmbuf.SetParameter(1, Me.roweaCondition("ConditionIsActive"))
    cmbuf.SetParameter(2, Me.roweaCondition("ConditionID"))
    cmbuf.ExecuteStmt()

    OneaConditionUpdated(New eaConditionEventArgs(roweaCondition, StatementType.Update))

    EndLevelEacondition()

  End Sub

  ''' <summary>
  ''' Gx_mode is forced to Delete so that the concurrency check runs and the Updating event reports
  ''' Delete.
  ''' </summary>
  Private Sub Delete()

    Gx_mode = StatementType.Delete

    CheckOptimisticConcurrencyEacondition()
    AfterConfirmEacondition()
    Dim cmbuf As Deklarit.Data.ReadWriteCommand
    cmbuf = connDefault.GetCommand("DELETE FROM [eaCondition] " & _
                                   " WHERE [ConditionID] = @ConditionID", False)

    If cmbuf.IDbCommand.Parameters.Count = 0 Then
      cmbuf.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@ConditionID", DbType.Int64))
    End If

    ' DeleteErrors lets a foreign-key violation be seen through ForeignKeyError instead of the
    ' statement failing directly.
    cmbuf.ErrorMask = cmbuf.ErrorMask Or Deklarit.Data.ErrorMask.DeleteErrors
    cmbuf.SetParameter(0, Me.roweaCondition("ConditionID"))
    cmbuf.ExecuteStmt()
    If cmbuf.ForeignKeyError Then
      ' Looks up which referencing table blocks the delete and throws the matching exception; if
      ' neither table has a match, execution continues.
      CheckDeleteErrorsEacondition()
    End If

    ' The Updated event fires before the row is marked deleted, so handlers can still read its
    ' columns.
    OneaConditionUpdated(New eaConditionEventArgs(roweaCondition, StatementType.Delete))
    Me.roweaCondition.Delete()

    sMode30 = Gx_mode
    Gx_mode = StatementType.Delete
    EndLevelEacondition()
    Gx_mode = sMode30

  End Sub

  ''' <summary>
  ''' Checks eaMobileMaintenance first and then eaAsset, and throws for the first table that still
  ''' has a row with this ConditionID.
  ''' </summary>
  Private Sub CheckDeleteErrorsEacondition()

    ' Check if it is possible to delete eaCondition 
    Dim rdc As Deklarit.Data.ReadWriteCommand
    rdc = connDefault.GetCommand("SELECT TOP 1 [MobileMaintenanceID] FROM [eaMobileMaintenance] WITH (NOLOCK) WHERE [ConditionID] = @ConditionID ", False)
    If rdc.IDbCommand.Parameters.Count = 0 Then
      rdc.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@ConditionID", DbType.Int64))
    End If

    rdc.SetParameter(0, roweaCondition("ConditionID"))
    Dim dr As IDataReader = rdc.FetchData()
    If rdc.HasMoreRows = True Then
      dr.Close()

      Throw New eaMobileMaintenanceInvalidDeleteException(String.Format(resourceManager.GetString("del"), _
                                               "eaMobileMaintenance"))

    End If
    dr.Close()
    ' Check if it is possible to delete eaCondition 
    rdc = connDefault.GetCommand("SELECT TOP 1 [AssetID] FROM [eaAsset] WITH (NOLOCK) WHERE [ConditionID] = @ConditionID ", False)
    If rdc.IDbCommand.Parameters.Count = 0 Then
      rdc.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@ConditionID", DbType.Int64))
    End If

    rdc.SetParameter(0, roweaCondition("ConditionID"))
    dr = rdc.FetchData()
    If rdc.HasMoreRows = True Then
      dr.Close()

      Throw New eaAssetInvalidDeleteException(String.Format(resourceManager.GetString("del"), _
                                               "eaAsset"))

    End If
    dr.Close()
  End Sub

  Private Sub EndLevelEacondition()

    IsModified = 0

  End Sub


  ''' <summary>
  ''' Builds one of three queries filtered on the key: maxRows below 0 gives no limit, startRow 0
  ''' gives TOP maxRows, and any other startRow gives a ROW_NUMBER window from startRow + 1 to
  ''' startRow + maxRows.
  ''' </summary>
  Private Sub ScanByConditionID(ByVal startRow As Integer, ByVal maxRows As Integer)
    m_WhereString = " WHERE TM1.[ConditionID] = @ConditionID"

    If maxRows >= 0 Then
      If startRow = 0 Then
        scmdbuf = "SELECT TOP " + maxRows.ToString + "  " _
                      + m_SelectString30 + " " _
                      + " FROM [eaCondition] TM1 WITH (NOLOCK)" + m_WhereString + " ORDER BY TM1.[ConditionID]"
      Else
        scmdbuf = " SELECT * FROM ( SELECT  " _
                  + m_SelectString30 + ", ROW_NUMBER() OVER " _
                  + " ( " + " ORDER BY TM1.[ConditionID] ) AS DK_PAGENUM  " _
                  + " FROM [eaCondition] TM1 WITH (NOLOCK) " + m_WhereString + " ) AS DK_PAGE WHERE DK_PAGENUM BETWEEN " _
                  + (startRow + 1).ToString + " AND " + (startRow + maxRows _
                                                         ).ToString
      End If
    Else
      scmdbuf = "SELECT " + m_SelectString30 + " FROM [eaCondition] TM1 WITH (NOLOCK)" + m_WhereString + " ORDER BY TM1.[ConditionID] "
    End If
    cmeaConditionSelect4 = connDefault.GetCommand(scmdbuf, False)
    If cmeaConditionSelect4.IDbCommand.Parameters.Count = 0 Then
      cmeaConditionSelect4.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@ConditionID", DbType.Int64))
    End If

    ' The key comes from the row seeded by FillByConditionID.
    cmeaConditionSelect4.SetParameter(0, roweaCondition("ConditionID"))
    eaConditionSelect4 = cmeaConditionSelect4.FetchData()

    ' RcdFound30 is reset so that ScanLoadEacondition decides, from the reader's first row,
    ' whether the load loop runs.
    RcdFound30 = 0
    ScanLoadEacondition()
    LoadDataEacondition(maxRows)

  End Sub

  ''' <summary>
  ''' Same query forms as ScanByConditionID but with an empty WHERE, so it reads the whole table and
  ''' binds no parameter.
  ''' </summary>
  Private Sub ScanStartEacondition(ByVal startRow As Integer, ByVal maxRows As Integer)

    m_WhereString = ""

    If maxRows >= 0 Then
      If startRow = 0 Then
        scmdbuf = "SELECT TOP " + maxRows.ToString + "  " _
                      + m_SelectString30 + " " _
                      + " FROM [eaCondition] TM1 WITH (NOLOCK)" + m_WhereString + " ORDER BY TM1.[ConditionID]"
      Else
        scmdbuf = " SELECT * FROM ( SELECT  " _
                  + m_SelectString30 + ", ROW_NUMBER() OVER " _
                  + " ( " + " ORDER BY TM1.[ConditionID] ) AS DK_PAGENUM  " _
                  + " FROM [eaCondition] TM1 WITH (NOLOCK) " + m_WhereString + " ) AS DK_PAGE WHERE DK_PAGENUM BETWEEN " _
                  + (startRow + 1).ToString + " AND " + (startRow + maxRows _
                                                         ).ToString
      End If
    Else
      scmdbuf = "SELECT " + m_SelectString30 + " FROM [eaCondition] TM1 WITH (NOLOCK)" + m_WhereString + " ORDER BY TM1.[ConditionID] "
    End If
    cmeaConditionSelect4 = connDefault.GetCommand(scmdbuf, False)
    eaConditionSelect4 = cmeaConditionSelect4.FetchData()

    RcdFound30 = 0
    ScanLoadEacondition()
    LoadDataEacondition(maxRows)

  End Sub

  ''' <summary>
  ''' Stores the Read result in HasMoreRows so ScanLoadEacondition sees when the reader is
  ''' exhausted.
  ''' </summary>
  Private Sub ScanNextEacondition()

    cmeaConditionSelect4.HasMoreRows = eaConditionSelect4.Read()

    RcdFound30 = 0
    ScanLoadEacondition()

  End Sub

  ''' <summary>
  ''' Copies the reader's current record into roweaCondition by ordinal when a record is present;
  ''' RcdFound30 stays 0 at the end of the data.
  ''' </summary>
  Private Sub ScanLoadEacondition()

    Gx_mode = StatementType.Select

    If cmeaConditionSelect4.HasMoreRows Then
      RcdFound30 = 1
      ' Fill key
      Me.roweaCondition("ConditionID") = dsDefault.Db.GetInt64(eaConditionSelect4, 0)

      ' Fill data
      Me.roweaCondition("ConditionDescription") = dsDefault.Db.GetString(eaConditionSelect4, 1)

      Me.roweaCondition("ConditionIsActive") = dsDefault.Db.GetBoolean(eaConditionSelect4, 2)

    End If


  End Sub

  Private Sub ScanEndEacondition()

    Me.eaConditionSelect4.Close()

  End Sub

  Private Sub AfterConfirmEacondition()
    OneaConditionUpdating(New eaConditionEventArgs(roweaCondition, Gx_mode))

  End Sub

  Private Sub CreateNewRowEacondition()
    ' Create new row object for adding to the dataset
    roweaCondition = eaConditionSet.eaCondition.NeweaConditionRow()

  End Sub

  ''' <summary>
  ''' A detached row must exist before scanning, because ScanLoadEacondition writes into
  ''' roweaCondition. BeginLoadData suspends notifications, index upkeep and constraints during the
  ''' bulk add, and EndLoadData turns them back on.
  ''' </summary>
  Private Sub LoadChildEacondition(ByVal startRow As Integer, ByVal maxRows As Integer)

    CreateNewRowEacondition()
    Dim _oldEnforce As Boolean = eaConditionSet.EnforceConstraints
    eaConditionSet.eaCondition.BeginLoadData()
    ScanStartEacondition(startRow, maxRows)
    eaConditionSet.eaCondition.EndLoadData()
    eaConditionSet.EnforceConstraints = _oldEnforce

  End Sub

  ''' <summary>
  ''' Adds the current row, prepares a new detached row and advances, until the reader ends or
  ''' maxRows rows are added; with maxRows -1 the count never matches, so every row is loaded.
  ''' </summary>
  Private Sub LoadDataEacondition(ByVal maxRows As Integer)

    Dim rowsLoaded As Integer = 0
    If RcdFound30 <> 0 Then
      ' Reloads the same first record into the same row, so the values added by the first pass are
      ' unchanged.
      ScanLoadEacondition()
      While (RcdFound30 <> 0) AndAlso Not (rowsLoaded = maxRows)

        ' Increment number of rows added and load the data.
        rowsLoaded += 1
        Me.LoadRowEacondition()
        CreateNewRowEacondition()
        ScanNextEacondition()

      End While
    End If

    ' The loop ends with RcdFound30 at 0 when the reader runs out, so it is set back to 1 to
    ' report that rows were found.
    If (rowsLoaded > 0) Then
      RcdFound30 = 1
    End If
    ScanEndEacondition()
    ' The last detached row made in the loop is never added; roweaCondition is pointed at the
    ' table's last row instead, which may be one that existed before this fill.
    If (eaConditionSet.eaCondition.Count > 0) Then
      Me.roweaCondition = eaConditionSet.eaCondition(eaConditionSet.eaCondition.Count - 1)
    End If

  End Sub

  ' Load a record to the data set based on the primary key
  Private Sub LoadByConditionID(ByVal startRow As Integer, ByVal maxRows As Integer)

   
    Dim _oldEnforce As Boolean = eaConditionSet.EnforceConstraints
    eaConditionSet.eaCondition.BeginLoadData()
    ScanByConditionID(startRow, maxRows)
    eaConditionSet.eaCondition.EndLoadData()
    eaConditionSet.EnforceConstraints = _oldEnforce

    If (eaConditionSet.eaCondition.Count > 0) Then
      Me.roweaCondition = eaConditionSet.eaCondition(eaConditionSet.eaCondition.Count - 1)
    End If

  End Sub


  Private Sub AddRowEacondition()
    eaConditionSet.eaCondition.AddeaConditionRow(roweaCondition)
  End Sub

  ''' <summary>
  ''' The event is raised only when a handler is attached.
  ''' </summary>
  Private Sub OneaConditionUpdated(ByVal e As eaConditionEventArgs)
    If Not eaConditionUpdatedEvent Is Nothing Then
      RaiseEvent eaConditionUpdated(Me, e)
    End If
  End Sub

  Private Sub OneaConditionUpdating(ByVal e As eaConditionEventArgs)
    If Not eaConditionUpdatingEvent Is Nothing Then
      RaiseEvent eaConditionUpdating(Me, e)
    End If
  End Sub
  ''' <summary>
  ''' Called from every entry point's Finally or error path, so a new data store is created and
  ''' disposed on each call.
  ''' </summary>
  Protected Sub Cleanup()
    dsDefault.Dispose()
  End Sub

  Private Sub Initialize()

    resourceManager = Deklarit.Utils.ResourceManager.Instance
    resourceManagerTables = New System.Resources.ResourceManager("Tables", _
                                                                     System.Reflection.Assembly.GetExecutingAssembly())

    RcdFound30 = 0
    scmdbuf = ""
    recordCount = 0
    _Gxremove = False
    ' Placeholder objects; ReadRowEacondition replaces both before any concurrency comparison.
    m__ConditionDescriptionOriginal = New Object()
    m__ConditionIsActiveOriginal = New Object()
    IsModified = 0
    m_WhereString = ""

    ' A transaction stored in the named thread slot is used only if none was set on the instance,
    ' and once picked up it stays on the instance for later calls.
    If Transaction Is Nothing Then
      Transaction = CType(System.Threading.Thread.GetData(System.Threading.Thread.GetNamedDataSlot(DeklaritTransaction.TransactionSlotName)), IDbTransaction)
    End If

  End Sub

End Class
