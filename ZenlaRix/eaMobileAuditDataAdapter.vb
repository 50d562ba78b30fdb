' Reads and writes rows of the eaMobileAudit SQL Server table into a typed eaMobileAuditDataSet
' through Deklarit's DataStore and ReadWriteConnection. Each public method that queries or writes
' the database calls InitializeMembers to build a fresh DataStore and reset the private per-call
' fields. It then opens a connection bound to the current transaction, and calls Cleanup in a
' Finally to dispose the DataStore. Loading runs a scan chain (ScanStart or ScanByMobileAuditID,
' then ScanLoad, LoadData, ScanNext, ScanEnd) that fills one working row, roweaMobileAudit, adds
' it to the table and starts a new one. Update walks changed rows inside one transaction, rechecks
' each against the database, raises Updating before and Updated after each statement, and commits
' only when every row succeeds.
Imports System
Imports System.Data
Imports System.Data.Common
Imports System.Globalization
Imports System.Resources
Imports System.Runtime.Serialization
Imports System.Threading
Imports Deklarit.Data
Imports Deklarit.Utils

' ===========================================================
' Generated DataAdapter implementation for Table eaMobileAudit
' ===========================================================
Public Class eaMobileAuditDataAdapter
    Implements IDataAdapter, IeaMobileAuditDataAdapter

#Region "Member Declarations"

    ''' <summary>
    ''' Target dataset for the current call; InitializeMembers replaces it with an empty
    ''' placeholder, and each fill or update then points it at the caller's dataset.
    ''' </summary>
    Private  eaMobileAuditSet As eaMobileAuditDataSet
    Private daCurrentTransaction As IDbTransaction
    ''' <summary>
    ''' Working row shared by the scan, read and write steps: scans load columns into it before it
    ''' is added, and Insert, Update and Delete read their parameter values from it.
    ''' </summary>
    Private  roweaMobileAudit As eaMobileAuditDataSet.eaMobileAuditRow
    ''' <summary>
    ''' Stays Nothing until GetFillParameters is called; once set, Fill(dataSet) loads only the row
    ''' whose key is in its first parameter.
    ''' </summary>
    Private fillDataParameters() As DbParameter
    ''' <summary>
    ''' Column list shared by all scan queries; ScanLoadEamobileaudit reads these columns by ordinal
    ''' 0 to 4, so the order here must match those reads.
    ''' </summary>
    Private ReadOnly m_SelectString62 As String = _
        "TM1.[MobileAuditID], " & _
        "TM1.[MobileAuditAssetNo], " & _
        "TM1.[MobileAuditTypeID], " & _
        "TM1.[MobileAuditSiteCode], " & _
        "TM1.[MobileAuditLocationCode]"

#End Region

#Region "Constructor"

    Public Sub New()
        MyBase.New
        
    End Sub 'New

    ''' <summary>
    ''' Runs at the start of each database call, so every call gets a new DataStore and reset state;
    ''' Cleanup disposes that DataStore afterwards.
    ''' </summary>
    Private Sub InitializeMembers()
        eaMobileAuditSet = New eaMobileAuditDataSet
        Initialize
        ' The DataStore's connection string comes from Configuration, and the transaction slot
        ' name links it to the same thread slot that Initialize reads.
        dsDefault = New DataStore(new SqlServer2005Handler(),"System.Data.SqlClient", Configuration.ConnectionString, DeklaritTransaction.TransactionSlotName)
    End Sub 'InitializeMembers

#End Region

#Region "Properties"

    ''' <summary>
    ''' Passed to GetReadWriteConnection on every call, so the connection takes part in this
    ''' transaction; when left Nothing, Initialize fills it from the thread's transaction slot.
    ''' </summary>
    Public Property Transaction() As IDbTransaction
        Get
            Return daCurrentTransaction
        End Get
        Set
            daCurrentTransaction = Value
        End Set
    End Property 'Transaction

#End Region

#Region "Fill"

    ''' <summary>
    ''' Fixed value; the setter discards whatever is assigned.
    ''' </summary>
    Public Property MissingMappingAction() As System.Data.MissingMappingAction Implements IDataAdapter.MissingMappingAction
        Get
            Return System.Data.MissingMappingAction.Passthrough
        End Get
        Set
        End Set
    End Property

    ''' <summary>
    ''' Fixed value; the setter discards whatever is assigned, like MissingMappingAction.
    ''' </summary>
    Public Property MissingSchemaAction() As System.Data.MissingSchemaAction Implements IDataAdapter.MissingSchemaAction
        Get
            Return System.Data.MissingSchemaAction.Ignore
        End Get
        Set
        End Set
    End Property

    Public Readonly Property TableMappings() As ITableMappingCollection Implements IDataAdapter.TableMappings
        Get
            ' A new empty collection is built on each get, so mappings added to it are not kept,
            ' and the fill methods never read it.
            Return New DataTableMappingCollection
        End Get
    End Property


    ''' <summary>
    ''' Reads no schema from the database and ignores schemaType; it only copies the tables the
    ''' dataset already holds into an array. A dataset with no tables gives Dim dataTables(-1), a
    ''' zero-length array.
    ''' </summary>
    Public Overridable Function FillSchema(ByVal dataSet As System.Data.DataSet, ByVal schemaType As System.Data.SchemaType) As System.Data.DataTable() Implements System.Data.IDataAdapter.FillSchema
        Dim dataTables(dataSet.Tables.Count - 1) As System.Data.DataTable
        dataSet.Tables.CopyTo(dataTables, 0)
        Return dataTables
    End Function

    ''' <summary>
    ''' Takes the key from the record's MobileAuditID column; CType fails if that value is DBNull or
    ''' cannot convert to Int64.
    ''' </summary>
    Overloads Public Overridable Function Fill (ByVal dataSet as eaMobileAuditDataSet, ByVal dataRecord as System.Data.IDataRecord) As Integer
        return Fill(dataSet, CType(dataRecord.Item("MobileAuditID"), System.Int64))
    End Function

    Overloads Public Overridable Function Fill (ByVal dataSet as eaMobileAuditDataSet, ByVal dataRecord as System.Data.DataRow) As Integer
        return Fill(dataSet, CType(dataRecord.Item("MobileAuditID"), System.Int64))
    End Function

    ''' <summary>
    ''' Returns 0 whether or not a row loads; a missing key is reported by throwing
    ''' eaMobileAuditNotFoundException, with text from the "inex" resource.
    ''' </summary>
    Overloads Public Overridable Function Fill (ByVal dataSet as eaMobileAuditDataSet, ByVal mobileAuditID As System.Int64) As Integer Implements IeaMobileAuditDataAdapter.Fill
        if Not FillByMobileAuditID(dataSet, mobileAuditID) then
            Throw new eaMobileAuditNotFoundException(String.Format(CultureInfo.InvariantCulture, resourceManager.GetString("inex"), resourceManagerTables.GetString("eaMobileAudit")))
        end if
        return 0
    End Function

    Overloads Public Overridable Function Fill (ByVal dataSet As eaMobileAuditDataSet) As Integer Implements IeaMobileAuditDataAdapter.Fill
        ' After GetFillParameters has run, this overload loads a single row. The caller must set
        ' the parameter's Value to something whose text Int64.Parse accepts, or the parse throws.
        If fillDataParameters IsNot Nothing Then
            Fill(dataSet, Int64.Parse(fillDataParameters(0).Value.ToString()))
        Else
            Try 
                InitializeMembers()
                connDefault   = dsDefault.GetReadWriteConnection(daCurrentTransaction)
                eaMobileAuditSet             = dataSet
                ' startRow 0 and maxRows -1 select the unpaged query, so the whole table is
                ' loaded.
                LoadChildEamobileaudit(0, -1)
                ' Loaded rows are marked Unchanged, so a later Update sends nothing for them until
                ' they are edited.
                dataSet.AcceptChanges()
            Finally
                Cleanup()
            End Try
        End If
        
        Return 0
    End Function

    ''' <summary>
    ''' Returns True only when at least one row came back, as judged by RcdFound62 after the scan.
    ''' </summary>
    Public Overridable Function FillByMobileAuditID(ByVal dataSet As eaMobileAuditDataSet, ByVal mobileAuditID As System.Int64) As Boolean Implements IeaMobileAuditDataAdapter.FillByMobileAuditID
        InitializeMembers()
        Try
        connDefault   = dsDefault.GetReadWriteConnection(daCurrentTransaction)
        eaMobileAuditSet = dataSet 
        ' The new row stays detached and only carries the key, because ScanByMobileAuditID reads
        ' @MobileAuditID from roweaMobileAudit. The same row is then filled with the loaded
        ' columns.
        roweaMobileAudit = eaMobileAuditSet.eaMobileAudit.NeweaMobileAuditRow()
        roweaMobileAudit.MobileAuditID = mobileAuditID
            LoadByMobileAuditID(0, -1)
            dataSet.AcceptChanges()
        Finally
            Cleanup()
        End Try
        ' RcdFound62 is still read after Cleanup; it is a plain field that Cleanup does not touch.
        If RcdFound62 = 0 Then
            return False
        Else
            return True
        End If
    End Function

    Overloads Public Overridable Function Fill(ByVal dataSet As System.Data.DataSet) As Integer Implements System.Data.IDataAdapter.Fill, IeaMobileAuditDataAdapter.Fill
        ' A typed dataset is filled directly. Any other DataSet is filled through a temporary
        ' typed dataset that is merged into it, and that path returns 0.
        eaMobileAuditSet = TryCast(dataSet, eaMobileAuditDataSet)
        if eaMobileAuditSet IsNot Nothing Then
            Return Fill(eaMobileAuditSet)
        Else
            eaMobileAuditSet = New eaMobileAuditDataSet
            Fill(eaMobileAuditSet)
            dataSet.Merge(eaMobileAuditSet)
            Return 0
        End If
    End Function 'Fill

#End Region

#Region "FillPage"

    ''' <summary>
    ''' Paging example: startRow 20 and maxRows 10 build a ROW_NUMBER query for rows 21 to 30.
    ''' startRow 0 uses TOP maxRows, and a negative maxRows loads everything. Returns 0, not the
    ''' number of rows loaded.
    ''' </summary>
    Public Overridable Function FillPage(ByVal dataSet As eaMobileAuditDataSet, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer Implements IeaMobileAuditDataAdapter.FillPage
        InitializeMembers()
        Try
        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)
        eaMobileAuditSet = dataSet
            LoadChildEamobileaudit(startRow, maxRows)
            dataSet.AcceptChanges()
        Finally
            Cleanup()
        End Try
        return 0
    End Function

#End Region

#Region "GetRecordCount"

    ''' <summary>
    ''' InitializeMembers runs inside the Try here, so Cleanup also runs if setup fails partway.
    ''' </summary>
    Public Overridable Function GetRecordCount() As Integer Implements IeaMobileAuditDataAdapter.GetRecordCount
        Dim count As Integer
        Try
            InitializeMembers()
            count = GetInternalRecordCount()
        Finally
            Cleanup()
        End Try
        return count
    End Function

    Private Function GetInternalRecordCount() As Integer
        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)
        ' NOLOCK reads without taking shared locks, so the count can include rows from
        ' transactions that have not committed.
        cmeaMobileAuditSelect1 = connDefault.GetCommand("SELECT COUNT(*) FROM [eaMobileAudit] WITH (NOLOCK) ", False)
        eaMobileAuditSelect1 = cmeaMobileAuditSelect1.FetchData()
        ' A DBNull in the first column is counted as 0.
        If (eaMobileAuditSelect1.IsDBNull(0)) Then
            recordCount = 0
        Else    
            recordCount = eaMobileAuditSelect1.GetInt32(0)
        End If
        eaMobileAuditSelect1.Close()
        Return recordCount
    End Function

#End Region

#Region "GetFillParameters"

    ''' <summary>
    ''' Builds the parameter lazily with the SqlClient provider factory and caches it. Every later
    ''' call returns the same array, so a Value set by the caller is what Fill(dataSet) then uses.
    ''' </summary>
    Public Overridable Function GetFillParameters() As IDataParameter() Implements IDataAdapter.GetFillParameters
        If fillDataParameters is Nothing Then
            Dim databaseFactory As DbProviderFactory = DbProviderFactories.GetFactory("System.Data.SqlClient")
            Dim mobileAuditID As DbParameter = databaseFactory.CreateParameter()
            mobileAuditID.ParameterName = "MobileAuditID"
            mobileAuditID.DbType = System.Data.DbType.Int64
            fillDataParameters = New DbParameter() {mobileAuditID}
        End If
        return fillDataParameters
    End Function

#End Region

#Region "Update method"

    ''' <summary>
    ''' Returns 0 whatever number of rows is written.
    ''' </summary>
    Public Overridable Function Update(dataSet As DataSet) As Integer Implements IDataAdapter.Update, IeaMobileAuditDataAdapter.Update
        InitializeMembers()
        Try
        ' DirectCast throws InvalidCastException for a DataSet that is not an
        ' eaMobileAuditDataSet, so the Nothing check below only catches a Nothing argument.
        eaMobileAuditSet = DirectCast(dataSet, eaMobileAuditDataSet)
        connDefault      = dsDefault.GetReadWriteConnection(daCurrentTransaction)

        If eaMobileAuditSet IsNot Nothing Then

            Dim row As eaMobileAuditDataSet.eaMobileAuditRow
            Try
                ' All inserts, updates and deletes of this call share one transaction; any
                ' exception in the loop or the commit rolls it back and rethrows.
                connDefault.BeginTransaction()
	
                For Each row In eaMobileAuditSet.eaMobileAudit    
                    roweaMobileAudit = row
                    ' Rows that Helpers.IsRowChanged does not flag are skipped entirely, with no
                    ' concurrency read and no events.
                    If Helpers.IsRowChanged(roweaMobileAudit) Then
                        ' Must run before the branch below: it sets Gx_mode, the original values
                        ' used by the concurrency check, and _Gxremove.
                        ReadRowEamobileaudit() 
                        If roweaMobileAudit.RowState = DataRowState.Added Then 

                            InsertEamobileaudit()
                        Else 
                            ' Rows reaching here are not Added, so a row that ReadRow flagged as
                            ' deleted goes to Delete and all others go to UpdateEamobileaudit.
                            If _Gxremove Then

                                Delete()
                            Else

                                UpdateEamobileaudit()
                            End If
                        End If
                    End If
                Next row
                ' AcceptChanges runs after Commit. Added rows become Unchanged and keep their
                ' new identity values, and Deleted rows leave the tables.
                connDefault.Commit()
                ' AcceptChanges only runs once Commit has returned, so after a rollback the
                ' dataset keeps its pending changes and can be resubmitted.
                dataSet.AcceptChanges()
            Catch ex As Exception
                connDefault.Rollback()
                Throw ex
            End Try
        Else
            Throw New System.ArgumentException(resourceManager.GetString("nulldset"))
        End If
        Finally
            Cleanup()
        End Try
        return 0
    End Function

#End Region

#Region "LoadRow"

    ''' <summary>
    ''' Loading a row only means adding the working row to the table; no other state is set here.
    ''' </summary>
    Private Sub LoadRowEamobileaudit()
        AddRowEamobileaudit()
    End Sub 'LoadRow

#End Region

#Region "ReadRow"

    Private Sub ReadRowEamobileaudit()
        ' Gx_mode is taken from the row state here; CheckOptimisticConcurrency skips its read when
        ' this gives Insert.
        Gx_mode = Deklarit.Utils.Mode.FromRowState(roweaMobileAudit.RowState)
        If Not (roweaMobileAudit.RowState = DataRowState.Added) Then
            ' For rows that are not new, the Original version holds the values as loaded. The
            ' concurrency check compares these with the database, so edits made elsewhere since
            ' the load are detected.
            M_MobileAuditAssetNo_Original = roweaMobileAudit("MobileAuditAssetNo", DataRowVersion.Original)
            M_MobileAuditTypeID_Original = roweaMobileAudit("MobileAuditTypeID", DataRowVersion.Original)
            M_MobileAuditSiteCode_Original = roweaMobileAudit("MobileAuditSiteCode", DataRowVersion.Original)
            M_MobileAuditLocationCode_Original = roweaMobileAudit("MobileAuditLocationCode", DataRowVersion.Original)
        Else
            ' New rows have no Original version, so current values are stored instead; inserts
            ' skip the concurrency check that would use them.
            M_MobileAuditAssetNo_Original = roweaMobileAudit("MobileAuditAssetNo")
            M_MobileAuditTypeID_Original = roweaMobileAudit("MobileAuditTypeID")
            M_MobileAuditSiteCode_Original = roweaMobileAudit("MobileAuditSiteCode")
            M_MobileAuditLocationCode_Original = roweaMobileAudit("MobileAuditLocationCode")
        End If
        _Gxremove = (roweaMobileAudit.RowState = DataRowState.Deleted)
        if _Gxremove then
            ' ADO.NET gives a Deleted row no current version, so column reads by later steps such
            ' as the DELETE's key parameter go through the row returned here.
            roweaMobileAudit = CType(DataSetUtil.CloneOriginalDataRow(roweaMobileAudit), eaMobileAuditDataSet.eaMobileAuditRow)
        end if
    End Sub 'ReadRow

#End Region

#Region "GetByPrimaryKey"

    ''' <summary>
    ''' Loads one row by key into roweaMobileAudit and sets RcdFound62 to 1 or 0.
    ''' </summary>
    Private Sub GetByPrimaryKey()
        Dim cmeaMobileAuditSelect2 as ReadWriteCommand
        cmeaMobileAuditSelect2 = connDefault.GetCommand("SELECT [MobileAuditID], [MobileAuditAssetNo], [MobileAuditTypeID], [MobileAuditSiteCode], [MobileAuditLocationCode] FROM [eaMobileAudit] WITH (NOLOCK) WHERE [MobileAuditID] = @MobileAuditID ", False)
        If cmeaMobileAuditSelect2.IDbCommand.Parameters.Count = 0 Then
            cmeaMobileAuditSelect2.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@MobileAuditID", DbType.Int64 ))
        End If
        ' The key is read from the working row, so roweaMobileAudit must hold MobileAuditID before
        ' this call.
        cmeaMobileAuditSelect2.SetParameter(0, roweaMobileAudit("MobileAuditID" ))
        Dim eaMobileAuditSelect2 As IDataReader = cmeaMobileAuditSelect2.FetchData()
        If cmeaMobileAuditSelect2.HasMoreRows Then
            RcdFound62 = 1
            roweaMobileAudit("MobileAuditID")=dsDefault.Db.GetInt64(eaMobileAuditSelect2, 0)
            roweaMobileAudit("MobileAuditAssetNo")=dsDefault.Db.GetString(eaMobileAuditSelect2, 1)
            roweaMobileAudit("MobileAuditTypeID")=dsDefault.Db.GetInt32(eaMobileAuditSelect2, 2)
            roweaMobileAudit("MobileAuditSiteCode")=dsDefault.Db.GetString(eaMobileAuditSelect2, 3)
            roweaMobileAudit("MobileAuditLocationCode")=dsDefault.Db.GetString(eaMobileAuditSelect2, 4)
            sMode62 = Gx_mode
            Gx_mode = StatementType.Select
            Gx_mode = sMode62
        Else
            RcdFound62 = 0
        End If
        eaMobileAuditSelect2.Close()
    End Sub

#End Region

#Region "CheckOptimisticConcurrency"

    ''' <summary>
    ''' Runs before every update and delete, and before inserts where it does nothing because
    ''' Gx_mode is Insert.
    ''' </summary>
    Private Sub CheckOptimisticConcurrencyEamobileaudit() 
        If Not Gx_mode = StatementType.Insert Then
            Dim cmeaMobileAuditSelect3 As ReadWriteCommand
            ' UPDLOCK keeps an update lock on the row within the current transaction, so no other
            ' writer can change it between this check and the UPDATE or DELETE that follows.
            cmeaMobileAuditSelect3 =  connDefault.GetCommand("SELECT [MobileAuditID], [MobileAuditAssetNo], [MobileAuditTypeID], [MobileAuditSiteCode], [MobileAuditLocationCode] FROM [eaMobileAudit] WITH (UPDLOCK) WHERE [MobileAuditID] = @MobileAuditID ", False)
            If cmeaMobileAuditSelect3.IDbCommand.Parameters.Count = 0 Then cmeaMobileAuditSelect3.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@MobileAuditID", DbType.Int64))
            cmeaMobileAuditSelect3.SetParameter(0, roweaMobileAudit("MobileAuditID"))
            Dim eaMobileAuditSelect3 As IDataReader = cmeaMobileAuditSelect3.FetchData()
            ' When the connector reports the row as locked, the reader is closed before throwing
            ' eaMobileAuditDataLockedException.
            If cmeaMobileAuditSelect3.Locked Then
                eaMobileAuditSelect3.Close()
                Throw new eaMobileAuditDataLockedException(String.Format(CultureInfo.InvariantCulture, resourceManager.GetString("lock"), resourceManagerTables.GetString("eaMobileAudit")))
            End If

            '!!! We want to throw only if the user changed some data
            If (Not cmeaMobileAuditSelect3.HasMoreRows) _
                OrElse Not(StringUtil.ObjectStringEquals(M_MobileAuditAssetNo_Original, dsDefault.Db.GetString(eaMobileAuditSelect3, 1))) _
                OrElse Not(M_MobileAuditTypeID_Original.Equals(dsDefault.Db.GetInt32(eaMobileAuditSelect3, 2))) _
                OrElse Not(StringUtil.ObjectStringEquals(M_MobileAuditSiteCode_Original, dsDefault.Db.GetString(eaMobileAuditSelect3, 3))) _
                OrElse Not(StringUtil.ObjectStringEquals(M_MobileAuditLocationCode_Original, dsDefault.Db.GetString(eaMobileAuditSelect3, 4))) Then
                ' Reached when the row is gone or any column differs from its loaded value.
                ' Example: loaded with MobileAuditSiteCode "A" and now "B" in the table, so
                ' eaMobileAuditDataChangedException is thrown and nothing is written for this row.
                eaMobileAuditSelect3.Close()
                throw new eaMobileAuditDataChangedException(String.Format(CultureInfo.InvariantCulture, resourceManager.GetString("waschg"), resourceManagerTables.GetString("eaMobileAudit")))
            End If
            
            eaMobileAuditSelect3.Close()
        End If
    End Sub 

#End Region

#Region "Insert, Update, Delete Records"

    ''' <summary>
    ''' Order: concurrency check, then the Updating event, then the INSERT, then the key write-back,
    ''' then the Updated event.
    ''' </summary>
    Private Sub InsertEamobileaudit() 
        CheckOptimisticConcurrencyEamobileaudit()
        AfterConfirmEamobileaudit()
        Dim cmeaMobileAuditInsert As ReadWriteCommand
        ' MobileAuditID is left out of the column list because the database assigns it; SELECT
        ' SCOPE_IDENTITY() returns that new value in the same batch.
        cmeaMobileAuditInsert = connDefault.GetCommand("INSERT INTO [eaMobileAudit] ([MobileAuditAssetNo], [MobileAuditTypeID], [MobileAuditSiteCode], [MobileAuditLocationCode]) VALUES (@MobileAuditAssetNo, @MobileAuditTypeID, @MobileAuditSiteCode, @MobileAuditLocationCode); SELECT SCOPE_IDENTITY()", False)                        
        If cmeaMobileAuditInsert.IDbCommand.Parameters.Count = 0 Then 
              cmeaMobileAuditInsert.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@MobileAuditAssetNo", DbType.String,50 )) 
              cmeaMobileAuditInsert.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@MobileAuditTypeID", DbType.Int32 )) 
              cmeaMobileAuditInsert.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@MobileAuditSiteCode", DbType.String,50 )) 
              cmeaMobileAuditInsert.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@MobileAuditLocationCode", DbType.String,50 )) 
            End If
        ' Adding Duplicate to the error mask lets the command report a duplicate key through
        ' DupKey, which is turned into a ConstraintException below.
        cmeaMobileAuditInsert.ErrorMask = cmeaMobileAuditInsert.ErrorMask OR ErrorMask.Duplicate
        cmeaMobileAuditInsert.SetParameter(0, roweaMobileAudit("MobileAuditAssetNo"))
        cmeaMobileAuditInsert.SetParameter(1, roweaMobileAudit("MobileAuditTypeID"))
        cmeaMobileAuditInsert.SetParameter(2, roweaMobileAudit("MobileAuditSiteCode"))
        cmeaMobileAuditInsert.SetParameter(3, roweaMobileAudit("MobileAuditLocationCode"))
        
        Dim eaMobileAuditInsert As IDataReader = cmeaMobileAuditInsert.FetchData() 
        If cmeaMobileAuditInsert.DupKey Then
            eaMobileAuditInsert.Close()
            Throw New System.Data.ConstraintException(String.Format(CultureInfo.InvariantCulture, "Duplicate key in {0}", resourceManagerTables.GetString("eaMobileAudit")))
        End If
        ' SCOPE_IDENTITY() comes back as a decimal, so it is read with GetDecimal and converted to
        ' Int64. Writing it into the row gives the dataset the database key before AcceptChanges.
        roweaMobileAudit.MobileAuditID = Convert.ToInt64(eaMobileAuditInsert.GetDecimal(0))
        eaMobileAuditInsert.Close() 
        
        
        OneaMobileAuditUpdated(New eaMobileAuditEventArgs(roweaMobileAudit,  StatementType.Insert))
        EndLevelEamobileaudit()
    End Sub 

    ''' <summary>
    ''' Writes every column, keyed on MobileAuditID, after the concurrency check has confirmed that
    ''' the stored row still matches the loaded values.
    ''' </summary>
    Private Sub UpdateEamobileaudit() 
        CheckOptimisticConcurrencyEamobileaudit()

        AfterConfirmEamobileaudit()
        Dim cmeaMobileAuditUpdate As ReadWriteCommand
        cmeaMobileAuditUpdate = connDefault.GetCommand("UPDATE [eaMobileAudit] SET [MobileAuditAssetNo]=@MobileAuditAssetNo, [MobileAuditTypeID]=@MobileAuditTypeID, [MobileAuditSiteCode]=@MobileAuditSiteCode, [MobileAuditLocationCode]=@MobileAuditLocationCode  WHERE [MobileAuditID] = @MobileAuditID", False)
        If cmeaMobileAuditUpdate.IDbCommand.Parameters.Count = 0 Then 
            cmeaMobileAuditUpdate.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@MobileAuditAssetNo", DbType.String,50 )) 
            cmeaMobileAuditUpdate.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@MobileAuditTypeID", DbType.Int32 )) 
            cmeaMobileAuditUpdate.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@MobileAuditSiteCode", DbType.String,50 )) 
            cmeaMobileAuditUpdate.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@MobileAuditLocationCode", DbType.String,50 )) 
            ' @MobileAuditID is added last because SetParameter below binds by position, with
            ' index 4 as the key.
            cmeaMobileAuditUpdate.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@MobileAuditID", DbType.Int64 )) 
           End If
        cmeaMobileAuditUpdate.SetParameter(0, roweaMobileAudit("MobileAuditAssetNo"))
        cmeaMobileAuditUpdate.SetParameter(1, roweaMobileAudit("MobileAuditTypeID"))
        cmeaMobileAuditUpdate.SetParameter(2, roweaMobileAudit("MobileAuditSiteCode"))
        cmeaMobileAuditUpdate.SetParameter(3, roweaMobileAudit("MobileAuditLocationCode"))
        cmeaMobileAuditUpdate.SetParameter(4, roweaMobileAudit("MobileAuditID"))
        cmeaMobileAuditUpdate.ExecuteStmt()
        OneaMobileAuditUpdated(New eaMobileAuditEventArgs(roweaMobileAudit,  StatementType.Update))
        EndLevelEamobileaudit()
    End Sub 

    ''' <summary>
    ''' Gx_mode is forced to Delete before the check, so handlers of the Updating event see Delete
    ''' for this row.
    ''' </summary>
    Private Sub Delete() 
        Gx_mode = StatementType.Delete                       
        CheckOptimisticConcurrencyEamobileaudit()

        AfterConfirmEamobileaudit()
        Dim cmeaMobileAuditDelete As ReadWriteCommand
        cmeaMobileAuditDelete =  connDefault.GetCommand("DELETE FROM [eaMobileAudit]  WHERE [MobileAuditID] = @MobileAuditID", False)
        If cmeaMobileAuditDelete.IDbCommand.Parameters.Count = 0 Then 
            cmeaMobileAuditDelete.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@MobileAuditID", DbType.Int64 )) 
        End If
        ' Adding Integrity to the error mask lets the command deal with integrity errors from the
        ' delete, such as rows in other tables that still refer to this key.
        cmeaMobileAuditDelete.ErrorMask = cmeaMobileAuditDelete.ErrorMask OR ErrorMask.Integrity
        cmeaMobileAuditDelete.SetParameter(0, roweaMobileAudit("MobileAuditID")) 
        cmeaMobileAuditDelete.ExecuteStmt() 
        OneaMobileAuditUpdated(New eaMobileAuditEventArgs(roweaMobileAudit,  StatementType.Delete))
        ' Marks the working row Deleted after the SQL delete has run and the Updated event has
        ' been raised.
        roweaMobileAudit.Delete()
        sMode62 = Gx_mode
        Gx_mode = StatementType.Delete
        EndLevelEamobileaudit()
        Gx_mode = sMode62
    End Sub 

#End Region

#Region "EndLevel"

    ''' <summary>
    ''' Resets IsModified once a row's statement has completed.
    ''' </summary>
    Private Sub EndLevelEamobileaudit()
        IsModified = 0 
    End Sub

#End Region

#Region "Scan Methods"

#Region "Scan Setup"

    ''' <summary>
    ''' Builds the same three query shapes as ScanStartEamobileaudit, with a WHERE on MobileAuditID
    ''' taken from the working row.
    ''' </summary>
    Private Sub ScanByMobileAuditID(ByVal startRow As Integer, ByVal maxRows As Integer)
        m_WhereString = " WHERE TM1.[MobileAuditID] = @MobileAuditID"
        ' A negative maxRows means no paging and no row limit; LoadData's loop never reaches a
        ' negative rowcount, so it reads until the reader ends.
        If maxRows < 0 Then

            'No Paging
            scmdbuf = "SELECT " & m_SelectString62 & " FROM [eaMobileAudit] TM1 WITH (NOLOCK)" & m_WhereString & " ORDER BY TM1.[MobileAuditID] " 
        
        ElseIf startRow = 0 Then 
            ' With startRow 0 a TOP clause is enough. Example: maxRows 5 gives SELECT TOP 5, and
            ' maxRows 0 gives TOP 0, which returns no rows.
            scmdbuf = "SELECT TOP " & maxRows.ToString() & "  "   & m_SelectString62 & "  FROM [eaMobileAudit] TM1 WITH (NOLOCK)" & m_WhereString & " ORDER BY TM1.[MobileAuditID]" 
        
        Else 
            'Paging
            scmdbuf = " SELECT * FROM ( SELECT  " & m_SelectString62 & ", " _
            & "ROW_NUMBER() OVER  (  ORDER BY TM1.[MobileAuditID] ) AS DK_PAGENUM "  & "  FROM [eaMobileAudit] TM1 WITH (NOLOCK) " & m_WhereString & " ) AS DK_PAGE WHERE " _
            & "DK_PAGENUM BETWEEN " & (startRow + 1).ToString() & " AND " & (startRow + maxRows).ToString() 
        End If

        cmeaMobileAuditSelect4 = connDefault.GetCommand(scmdbuf, False)
        If cmeaMobileAuditSelect4.IDbCommand.Parameters.Count = 0 Then 
            cmeaMobileAuditSelect4.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@MobileAuditID", DbType.Int64 )) 
        End If
        ' Parameter 0 is the @MobileAuditID added above, bound from the key already stored in
        ' roweaMobileAudit.
        cmeaMobileAuditSelect4.SetParameter(0, roweaMobileAudit("MobileAuditID"))

        eaMobileAuditSelect4 = cmeaMobileAuditSelect4.FetchData()
        ' RcdFound62 is reset before ScanLoad so it reports only whether this query returned a
        ' row.
        RcdFound62 = 0
        ScanLoadEamobileaudit()
        LoadDataEamobileaudit(maxRows)
    End Sub

    ''' <summary>
    ''' Same query shapes as ScanByMobileAuditID with an empty WHERE. Paging numbers rows from 1 in
    ''' MobileAuditID order, so startRow 20 with maxRows 10 selects DK_PAGENUM 21 to 30.
    ''' </summary>
    Private Sub ScanStartEamobileaudit(ByVal startRow As Integer, ByVal maxRows As Integer)
        m_WhereString = ""
        If maxRows < 0 Then

            'No Paging
            scmdbuf = "SELECT " & m_SelectString62 & " FROM [eaMobileAudit] TM1 WITH (NOLOCK)" & m_WhereString & " ORDER BY TM1.[MobileAuditID] " 
        
        ElseIf startRow = 0 Then 
            scmdbuf = "SELECT TOP " & maxRows.ToString() & "  "   & m_SelectString62 & "  FROM [eaMobileAudit] TM1 WITH (NOLOCK)" & m_WhereString & " ORDER BY TM1.[MobileAuditID]" 
        
        Else 
            'Paging
            scmdbuf = " SELECT * FROM ( SELECT  " & m_SelectString62 & ", " _
            & "ROW_NUMBER() OVER  (  ORDER BY TM1.[MobileAuditID] ) AS DK_PAGENUM "  & "  FROM [eaMobileAudit] TM1 WITH (NOLOCK) " & m_WhereString & " ) AS DK_PAGE WHERE " _
            & "DK_PAGENUM BETWEEN " & (startRow + 1).ToString() & " AND " & (startRow + maxRows).ToString() 
        End If

        cmeaMobileAuditSelect4 = connDefault.GetCommand(scmdbuf, False)
        ' This command takes no parameters, so none are added or bound.
        eaMobileAuditSelect4 = cmeaMobileAuditSelect4.FetchData()
        RcdFound62 = 0
        ScanLoadEamobileaudit()
        LoadDataEamobileaudit(maxRows)
    End Sub

#End Region

#Region "Scan Next"

    ''' <summary>
    ''' Moves the reader forward and stores whether a row exists in HasMoreRows, which ScanLoad
    ''' tests before loading columns.
    ''' </summary>
    Private Sub ScanNextEamobileaudit()
        cmeaMobileAuditSelect4.HasMoreRows = eaMobileAuditSelect4.Read() 
        RcdFound62 = 0
        ScanLoadEamobileaudit()
    End Sub 'Next

#End Region

#Region "Scan Load"

    ''' <summary>
    ''' Loads the reader's current row into the working row only when HasMoreRows is set, and sets
    ''' RcdFound62 to 1 in that case. With no row, RcdFound62 keeps the 0 its caller set.
    ''' </summary>
    Private Sub ScanLoadEamobileaudit()
        Gx_mode = StatementType.Select
        If cmeaMobileAuditSelect4.HasMoreRows Then
            RcdFound62 = 1
            roweaMobileAudit("MobileAuditID")=dsDefault.Db.GetInt64(eaMobileAuditSelect4, 0)
            roweaMobileAudit("MobileAuditAssetNo")=dsDefault.Db.GetString(eaMobileAuditSelect4, 1)
            roweaMobileAudit("MobileAuditTypeID")=dsDefault.Db.GetInt32(eaMobileAuditSelect4, 2)
            roweaMobileAudit("MobileAuditSiteCode")=dsDefault.Db.GetString(eaMobileAuditSelect4, 3)
            roweaMobileAudit("MobileAuditLocationCode")=dsDefault.Db.GetString(eaMobileAuditSelect4, 4)
        End If
    End Sub

#End Region

#Region "Scan End"

    Private Sub ScanEndEamobileaudit()
        eaMobileAuditSelect4.Close() 
    End Sub

#End Region

    ''' <summary>
    ''' Raises Updating with the row and the current Gx_mode before any INSERT, UPDATE or DELETE is
    ''' sent, so a handler that throws stops that statement and rolls back the Update transaction.
    ''' </summary>
    Private Sub AfterConfirmEamobileaudit()
        'After_Confirm
        OneaMobileAuditUpdating(New eaMobileAuditEventArgs(roweaMobileAudit,  Gx_mode))
    End Sub

#Region "CreateNewRow and LoadChild methods"

    ''' <summary>
    ''' Creates a detached row; it joins the table only when AddRowEamobileaudit is called.
    ''' </summary>
    Private Sub CreateNewRowEamobileaudit()
        roweaMobileAudit = eaMobileAuditSet.eaMobileAudit.NeweaMobileAuditRow()
    End Sub

    ''' <summary>
    ''' EnforceConstraints is saved before BeginLoadData and set back after EndLoadData, so the
    ''' dataset's setting is the same as before the load.
    ''' </summary>
    Private Sub LoadChildEamobileaudit(ByVal startRow As Integer, ByVal maxRows As Integer)
        CreateNewRowEamobileaudit() 
        Dim sv As Boolean = eaMobileAuditSet.EnforceConstraints
        eaMobileAuditSet.eaMobileAudit.BeginLoadData()
        ScanStartEamobileaudit(startRow, maxRows)
        eaMobileAuditSet.eaMobileAudit.EndLoadData()
        eaMobileAuditSet.EnforceConstraints = sv
    End Sub

    ''' <summary>
    ''' Example with three result rows and maxRows -1: each pass adds the filled row, creates a new
    ''' one and reads the next. After the third pass Read fails, rowcount is 3 and RcdFound62 is set
    ''' back to 1. With maxRows 2 the loop stops after two rows are added.
    ''' </summary>
    Private Sub LoadDataEamobileaudit(maxRows As Integer)
        Dim rowcount as Integer
        rowcount = 0 
        If RcdFound62 <> 0 Then
            ' Reloads the current reader row into the working row; the scan setup already loaded
            ' the same values.
            ScanLoadEamobileaudit() 
            While (RcdFound62 <> 0) AndAlso (rowcount <> maxRows)
                rowcount = rowcount + 1
                LoadRowEamobileaudit()
                ' The row created after the last loaded row is never added to the table.
                CreateNewRowEamobileaudit()
                ScanNextEamobileaudit()
            End While 
        End If
        If rowcount > 0 Then
            RcdFound62 = 1
        End If
        ' The reader is closed here whether or not any row was loaded.
        ScanEndEamobileaudit()
        If eaMobileAuditSet.eaMobileAudit.Count > 0 Then
            ' Leaves roweaMobileAudit on the last row in the table, which can be a row that was
            ' already there before this load when the scan found nothing.
            roweaMobileAudit = eaMobileAuditSet.eaMobileAudit(eaMobileAuditSet.eaMobileAudit.Count - 1)
        End If
    End Sub
    ''' <summary>
    ''' Same load bracket as LoadChildEamobileaudit, but it keeps the working row the caller created
    ''' with the key set instead of making a new one.
    ''' </summary>
    Private Sub LoadByMobileAuditID(ByVal startRow As Integer, ByVal maxRows As Integer)
        Dim sv As Boolean = eaMobileAuditSet.EnforceConstraints
        eaMobileAuditSet.eaMobileAudit.BeginLoadData()
        ScanByMobileAuditID(startRow, maxRows)
        eaMobileAuditSet.eaMobileAudit.EndLoadData()
        eaMobileAuditSet.EnforceConstraints = sv
        If eaMobileAuditSet.eaMobileAudit.Count > 0 Then
            roweaMobileAudit = eaMobileAuditSet.eaMobileAudit(eaMobileAuditSet.eaMobileAudit.Count - 1)
        End If
    End Sub

#End Region

#End Region

#Region "AddRow Methods"

    Private Sub AddRowEamobileaudit()
        eaMobileAuditSet.eaMobileAudit.AddeaMobileAuditRow(roweaMobileAudit)
    End Sub

#End Region

#Region "Events"

    ''' <summary>
    ''' Raised after each insert, update or delete has run; on insert the row already holds its new
    ''' MobileAuditID.
    ''' </summary>
    Public Event eaMobileAuditUpdated As eaMobileAuditUpdateEventHandler
    Private Sub OneaMobileAuditUpdated(ByVal e As eaMobileAuditEventArgs)
        RaiseEvent eaMobileAuditUpdated(Me, e)
    End Sub

    ''' <summary>
    ''' Raised from AfterConfirmEamobileaudit before each write, with the statement type taken from
    ''' Gx_mode.
    ''' </summary>
    Public Event eaMobileAuditUpdating As eaMobileAuditUpdateEventHandler
    Private Sub OneaMobileAuditUpdating(ByVal e As eaMobileAuditEventArgs)
        RaiseEvent eaMobileAuditUpdating(Me, e)
    End Sub

#End Region

#Region "Cleanup"

    ''' <summary>
    ''' Disposes the DataStore created by InitializeMembers; a later database call builds a new one.
    ''' </summary>
    Protected Sub Cleanup()
        dsDefault.Dispose()
    End Sub

#End Region

#Region "Initialize"

    Private Sub Initialize()
        ' Message templates such as "inex", "lock", "waschg" and "nulldset" come from this shared
        ' manager; table display names come from the "Tables" resources.
        resourceManager = Deklarit.Utils.ResourceManager.Instance
        resourceManagerTables = new System.Resources.ResourceManager("Tables", System.Reflection.Assembly.GetExecutingAssembly())
        RcdFound62 = 0
        scmdbuf = ""
        recordCount = 0
        _Gxremove = false
        ' Each original-value field starts as a new plain Object until ReadRowEamobileaudit sets
        ' it.
        M_MobileAuditAssetNo_Original = new object()
        M_MobileAuditTypeID_Original = new object()
        M_MobileAuditSiteCode_Original = new object()
        M_MobileAuditLocationCode_Original = new object()
        IsModified = 0 
        m_WhereString = ""
        ' An explicitly set Transaction takes priority; otherwise the one stored in the thread's
        ' named data slot is used, so code on the same thread can share a transaction.
        If Me.Transaction Is Nothing Then
            Me.Transaction = CType(Thread.GetData(Thread.GetNamedDataSlot(DeklaritTransaction.TransactionSlotName)), IDbTransaction)
        End If

    End Sub

#End Region

#Region "Declarations"

    ''' <summary>
    ''' Set to 1 when the last scan or key read found a row, and 0 otherwise; FillByMobileAuditID
    ''' reads it for its result.
    ''' </summary>
    Private RcdFound62 As Int16
    Private IsModified As Int16
    Private recordCount As Integer
    Private scmdbuf As String
    Private m_WhereString As String
    Private _Gxremove As Boolean
    ''' <summary>
    ''' Loaded values of the row being written, kept for the concurrency check; they are filled by
    ''' ReadRowEamobileaudit.
    ''' </summary>
    Private M_MobileAuditAssetNo_Original As Object
    Private M_MobileAuditTypeID_Original As Object
    Private M_MobileAuditSiteCode_Original As Object
    Private M_MobileAuditLocationCode_Original As Object
    Private dsDefault as Deklarit.Data.DataStore
    Private resourceManager As System.Resources.ResourceManager
    Private resourceManagerTables As System.Resources.ResourceManager
    Private connDefault as Deklarit.Data.ReadWriteConnection
    Private cmeaMobileAuditSelect1 As ReadWriteCommand
    Private eaMobileAuditSelect1 As IDataReader
    ''' <summary>
    ''' Command and reader shared by the scan steps: opened by a scan setup method, advanced by
    ''' ScanNext, read by ScanLoad and closed by ScanEnd.
    ''' </summary>
    Private cmeaMobileAuditSelect4 as ReadWriteCommand
    Private eaMobileAuditSelect4 as IDataReader
    ''' <summary>
    ''' Statement type of the row being processed; it controls whether the concurrency read runs and
    ''' is passed to the Updating event.
    ''' </summary>
    Private Gx_mode As StatementType
    Private sMode62 as StatementType
#End Region

#Region "EventDelegates"

    ''' <summary>
    ''' Signature shared by the eaMobileAuditUpdating and eaMobileAuditUpdated events.
    ''' </summary>
    Public Delegate Sub eaMobileAuditUpdateEventHandler(ByVal sender As Object, ByVal e As eaMobileAuditEventArgs)

    ''' <summary>
    ''' Carries the affected row and its statement type to event handlers; Row can be replaced by a
    ''' handler.
    ''' </summary>
    Public Class eaMobileAuditEventArgs
        Inherits EventArgs
        
        Private m_statementType As StatementType
        Private m_dataRow As eaMobileAuditDataSet.eaMobileAuditRow

        Public Sub New(row As eaMobileAuditDataSet.eaMobileAuditRow, statementType As StatementType)
            m_dataRow = row
            m_statementType = statementType
        End Sub 'New

        Public ReadOnly Property StatementType As StatementType
            Get
                return m_statementType
            End Get
        End Property

         Public Property Row As eaMobileAuditDataSet.eaMobileAuditRow
            Get
                return m_dataRow
            End Get
            Set
                m_dataRow = Value
            End Set
        End Property

    End Class

#End Region

#Region "Exceptions"

    ''' <summary> Exception thrown when the the data is not found on a 
    ''' Fill or FillBy method (we are expecting it should be already there)
    ''' </summary>
    <Serializable()> _
    Public class eaMobileAuditNotFoundException 
        Inherits Deklarit.DataNotFoundException

        Public Sub New()
            MyBase.New
        End Sub

        Public Sub New(ByVal message As String)
            MyBase.New(message)
        End Sub

        Public Sub New(ByVal message As String, ByVal inner As Exception)
            MyBase.New(message, inner)
        End Sub

        ''' <summary>
        ''' Serialization constructor, needed so the exception can be rebuilt when it is
        ''' deserialized.
        ''' </summary>
        Protected Sub New(ByVal info As SerializationInfo, ByVal context As StreamingContext)
            MyBase.New(info, context)
        End Sub

    End Class

    ''' <summary>
    ''' Thrown by the concurrency check when the connector reports the row as locked by another
    ''' transaction.
    ''' </summary>
    <Serializable()> _
     public class eaMobileAuditDataLockedException 
        Inherits Deklarit.DataLockedException

        Public Sub New()
            MyBase.New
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
  ''' Thrown by the concurrency check when the stored row is missing or any column differs from the
  ''' values the row was loaded with.
  ''' </summary>
  <Serializable()> _
  Public Class eaMobileAuditDataChangedException 
     Inherits Deklarit.DataChangedException

     Public Sub New()
        MyBase.New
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

#End Region

End Class 'eaMobileAuditDataAdapter
