' Reads and writes rows of the eaAssetAttachment table on SQL Server through the Deklarit data
' layer, filling a typed eaAssetAttachmentDataSet and pushing its changes back. Every public fill,
' count and update call first rebuilds the adapter's working fields and DataStore through
' InitializeMembers, then takes a connection bound to the current transaction, and disposes the
' DataStore in Cleanup when done. Loads go through a Scan method that builds the SELECT,
' optionally paged, and keeps its reader in fields; LoadDataEaassetattachment then copies each
' result into a new typed row and appends it. Update walks the changed rows inside one database
' transaction. Before each update or delete it compares the stored row with the values first read,
' raises Updating and Updated events around each statement, and rolls back on any error. Nested
' types supply the event arguments, the event delegate and the typed exceptions these paths throw.
Imports System.Data.SqlClient
Imports System.Runtime.Serialization

Imports Deklarit
Imports Deklarit.Data
Imports Deklarit.Utils


Imports System.Threading
Public Class eaAssetAttachmentDataAdapter
    
    
    Implements System.Data.IDataAdapter
    
    Implements ZenlaRix.IeaAssetAttachmentDataAdapter
    
    ''' <summary>
    ''' The typed dataset every load and save step reads from and writes into; InitializeMembers
    ''' replaces it with a fresh one, and each public method then points it at the caller's dataset.
    ''' </summary>
    Private eaAssetAttachmentSet As eaAssetAttachmentDataSet
    
    ''' <summary>
    ''' Transaction the connection is obtained under; when it is Nothing, Initialize fills it from
    ''' the thread's named data slot.
    ''' </summary>
    Private daCurrentTransaction As System.Data.IDbTransaction
    
    ''' <summary>
    ''' The current row shared between steps: fills prepare it as the search key and as the target
    ''' for each result, and Update points it at each changed row in turn.
    ''' </summary>
    Private roweaAssetAttachment As eaAssetAttachmentDataSet.eaAssetAttachmentRow
    
    ''' <summary>
    ''' Created by GetFillParameters; once set, Fill(dataSet) loads by the first parameter's value
    ''' instead of loading the whole table.
    ''' </summary>
    Private fillDataParameters() As System.Data.Common.DbParameter
    
    ''' <summary>
    ''' Column list shared by all scan queries; ScanLoadEaassetattachment reads the columns by
    ''' position 0 to 3 in this order, so the two must change together.
    ''' </summary>
    Private ReadOnly m_SelectString34 As String = "TM1.[AssetAttachmentID], TM1.[AssetAttachmentFileName], TM1.[AssetID], TM1.[AttachmentTypeID]"
    
    ''' <summary>
    ''' 1 while the scan sits on a row, or after at least one row was loaded; 0 otherwise.
    ''' FillByAssetAttachmentID reads it to decide between found and not found.
    ''' </summary>
    Private RcdFound34 As Short
    
    Private IsModified As Short
    
    ''' <summary>
    ''' Holds the last count read by the GetInternalRecordCount methods.
    ''' </summary>
    Private recordCount As Integer
    
    ''' <summary>
    ''' SQL text the Scan methods build before asking the connection for a command.
    ''' </summary>
    Private scmdbuf As String
    
    Private m_WhereString As String
    
    ''' <summary>
    ''' True when the row being saved was deleted in the dataset; set by ReadRowEaassetattachment,
    ''' it sends Update to Delete.
    ''' </summary>
    Private _Gxremove As Boolean
    
    ''' <summary>
    ''' Created anew by every InitializeMembers and disposed by every Cleanup, so it only lives for
    ''' one public call.
    ''' </summary>
    Private dsDefault As DataStore
    
    Private resourceManager As System.Resources.ResourceManager
    
    Private resourceManagerTables As System.Resources.ResourceManager
    
    Private connDefault As Deklarit.Data.ReadWriteConnection
    
    ''' <summary>
    ''' Four command and reader pairs follow, numbered 1, 2, 3 and 6; the pair numbered 6 belongs to
    ''' the scan and its reader stays open across ScanLoad and ScanNext until
    ''' ScanEndEaassetattachment closes it.
    ''' </summary>
    Private cmeaAssetAttachmentSelect1 As Deklarit.Data.ReadWriteCommand
    
    Private eaAssetAttachmentSelect1 As System.Data.IDataReader
    
    Private cmeaAssetAttachmentSelect2 As Deklarit.Data.ReadWriteCommand
    
    Private eaAssetAttachmentSelect2 As System.Data.IDataReader
    
    Private cmeaAssetAttachmentSelect3 As Deklarit.Data.ReadWriteCommand
    
    Private eaAssetAttachmentSelect3 As System.Data.IDataReader
    
    Private cmeaAssetAttachmentSelect6 As Deklarit.Data.ReadWriteCommand
    
    Private eaAssetAttachmentSelect6 As System.Data.IDataReader
    
    ''' <summary>
    ''' Statement kind for the row being processed; it is passed to the Updating event and decides
    ''' whether the concurrency check runs.
    ''' </summary>
    Private Gx_mode As System.Data.StatementType
    
    ''' <summary>
    ''' Holds Gx_mode while it is temporarily overwritten, so it can be restored afterwards.
    ''' </summary>
    Private sMode34 As System.Data.StatementType
    
    ''' <summary>
    ''' These three hold the values a changed row had when it was read;
    ''' CheckOptimisticConcurrencyEaassetattachment compares them with the database.
    ''' </summary>
    Private m__AssetAttachmentFileNameOriginal As Object
    
    Private m__AssetIDOriginal As Object
    
    Private m__AttachmentTypeIDOriginal As Object
    
    ''' <summary>
    ''' Order matters here. The dataset is replaced first, Initialize then resets the working fields
    ''' and resolves the transaction, and only then is a new DataStore made from the configured
    ''' connection string, since Cleanup disposed the previous one at the end of the last public
    ''' call.
    ''' </summary>
    Private Sub InitializeMembers()
        eaAssetAttachmentSet = New eaAssetAttachmentDataSet
        Initialize()
        dsDefault = New DataStore(New Deklarit.Data.SqlServer2005Handler, "System.Data.SqlClient", Configuration.ConnectionString, DeklaritTransaction.TransactionSlotName)
    End Sub
    
    
    ''' <summary>
    ''' Not part of IDataAdapter. Callers set it to run fills and updates inside their own
    ''' transaction, and Initialize keeps any value already set.
    ''' </summary>
    Public Property Transaction() As System.Data.IDbTransaction
        Get
            
            Return daCurrentTransaction
        End Get
        Set
            daCurrentTransaction = Value
        End Set
    End Property
    
    ''' <summary>
    ''' Always reports Passthrough and discards any value assigned; the fills write into typed
    ''' columns directly and never consult it.
    ''' </summary>
    Public Property MissingMappingAction() As System.Data.MissingMappingAction Implements System.Data.IDataAdapter.MissingMappingAction
        Get
            Return System.Data.MissingMappingAction.Passthrough
        End Get
        Set(ByVal Value As System.Data.MissingMappingAction)
        End Set
    End Property
    
    ''' <summary>
    ''' Fixed at Ignore; any value assigned is discarded in the same way.
    ''' </summary>
    Public Property MissingSchemaAction() As System.Data.MissingSchemaAction Implements System.Data.IDataAdapter.MissingSchemaAction
        Get
            Return System.Data.MissingSchemaAction.Ignore
        End Get
        Set(ByVal Value As System.Data.MissingSchemaAction)
        End Set
    End Property
    
    ''' <summary>
    ''' Returns a new empty collection on each call, so mappings added to it are not kept.
    ''' </summary>
    Public ReadOnly Property TableMappings() As System.Data.ITableMappingCollection Implements System.Data.IDataAdapter.TableMappings
        Get
            Return New System.Data.Common.DataTableMappingCollection
        End Get
    End Property
    
    ''' <summary>
    ''' Adds no schema: it returns the tables the dataset already has, in collection order, and
    ''' ignores schemaType.
    ''' </summary>
    Public Overridable Function FillSchema(ByVal dataSet As System.Data.DataSet, ByVal schemaType As System.Data.SchemaType) As System.Data.DataTable() Implements System.Data.IDataAdapter.FillSchema
        Dim tables((dataSet.Tables.Count - 1)) As System.Data.DataTable
        dataSet.Tables.CopyTo(tables, 0)
        Return tables
    End Function
    
    ' Strongly Typed Fill Statement 
    Public Overridable Overloads Function Fill(ByVal dataSet As eaAssetAttachmentDataSet, ByVal dataRecord As System.Data.IDataRecord) As Integer
        ' Both record overloads read only the AssetAttachmentID column and convert it to Long, so
        ' the record must have that column; the key overload they call throws when no row matches.
        Return Fill(dataSet, CType(dataRecord("AssetAttachmentID"), Long))
    End Function
    
    ' Strongly Typed Fill Statement 
    Public Overridable Overloads Function Fill(ByVal dataSet As eaAssetAttachmentDataSet, ByVal dataRecord As System.Data.DataRow) As Integer
        Return Fill(dataSet, CType(dataRecord("AssetAttachmentID"), Long))
    End Function
    
    ' Strongly Typed Fill Statement 
    Public Overridable Overloads Function Fill(ByVal dataSet As eaAssetAttachmentDataSet, ByVal assetAttachmentID As Long) As Integer Implements ZenlaRix.IeaAssetAttachmentDataAdapter.Fill
        ' A missing row becomes an eaAssetAttachmentNotFoundException whose message is the "inex"
        ' resource formatted with the table's display name from the Tables resources.
        If Not FillByAssetAttachmentID(dataSet, assetAttachmentID) Then
            Throw New eaAssetAttachmentNotFoundException(String.Format(System.Globalization.CultureInfo.InvariantCulture, resourceManager.GetString("inex"), New Object() {resourceManagerTables.GetString("eaAssetAttachment")}))
        End If
        Return 0
    End Function
    
    ' Strongly Typed Fill Statement 
    Public Overridable Overloads Function Fill(ByVal dataSet As eaAssetAttachmentDataSet) As Integer Implements ZenlaRix.IeaAssetAttachmentDataAdapter.Fill
        ' With fill parameters present, only the first parameter is used: its Value is turned into
        ' text and parsed as Long. Otherwise every row of the table is loaded.
        If Not (fillDataParameters Is Nothing) Then
            Fill(dataSet, Long.Parse(fillDataParameters(0).Value.ToString))
        Else
            ' Cleanup runs in Finally, so the DataStore is disposed even when the load throws.
            Try 
                InitializeMembers()
                
                
                connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)
                
                ' Rows are appended to the caller's dataset, not to the fresh one
                ' InitializeMembers made.
                eaAssetAttachmentSet = dataSet
                
                ' startRow 0 with maxRows -1 means no paging: all rows, ordered by
                ' AssetAttachmentID.
                LoadChildEaassetattachment(0, -1)
                ' AcceptChanges marks the loaded rows Unchanged, so a later Update with this
                ' dataset doesn't insert them again.
                dataSet.AcceptChanges()
                
            Finally
                Cleanup()
            End Try
        End If
        Return 0
    End Function
    
    ' Get statement by PrimaryKey  
    Public Overridable Function FillByAssetAttachmentID(ByVal dataSet As eaAssetAttachmentDataSet, ByVal assetAttachmentID As Long) As Boolean Implements IeaAssetAttachmentDataAdapter.FillByAssetAttachmentID
        InitializeMembers()
        
        
        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)
        
        eaAssetAttachmentSet = dataSet
        ' The detached new row only carries the key: the scan binds @AssetAttachmentID from it and
        ' then overwrites its columns with the result.
        roweaAssetAttachment = eaAssetAttachmentSet.eaAssetAttachment.NeweaAssetAttachmentRow
        
        roweaAssetAttachment.AssetAttachmentID = assetAttachmentID
        
        Try 
            LoadByAssetAttachmentID(0, -1)
            
            dataSet.AcceptChanges()
            
        Finally
            Cleanup()
        End Try
        ' RcdFound34 outlives Cleanup, so it still tells whether the scan loaded at least one row.
        If (RcdFound34 = 0) Then
            Return False
        End If
        
        Return True
    End Function
    
    ' Strongly Typed Fill Statement - 
    Public Overridable Overloads Function FillByAttachmentTypeID(ByVal dataSet As eaAssetAttachmentDataSet, ByVal attachmentTypeID As Long) As Integer Implements IeaAssetAttachmentDataAdapter.FillByAttachmentTypeID
        ' Loads every attachment with the given AttachmentTypeID; the return value is always 0,
        ' not the number of rows.
        InitializeMembers()
        
        
        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)
        
        eaAssetAttachmentSet = dataSet
        roweaAssetAttachment = eaAssetAttachmentSet.eaAssetAttachment.NeweaAssetAttachmentRow
        
        roweaAssetAttachment.AttachmentTypeID = attachmentTypeID
        
        Try 
            LoadByAttachmentTypeID(0, -1)
            
            dataSet.AcceptChanges()
            
        Finally
            Cleanup()
        End Try
        Return 0
    End Function
    
    ' Paging Fill Statement -  
    Public Overridable Overloads Function FillPageByAttachmentTypeID(ByVal dataSet As eaAssetAttachmentDataSet, ByVal attachmentTypeID As Long, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer Implements IeaAssetAttachmentDataAdapter.FillPageByAttachmentTypeID
        InitializeMembers()
        
        
        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)
        
        eaAssetAttachmentSet = dataSet
        roweaAssetAttachment = eaAssetAttachmentSet.eaAssetAttachment.NeweaAssetAttachmentRow
        
        roweaAssetAttachment.AttachmentTypeID = attachmentTypeID
        
        Try 
            ' Paged form. For example, startRow 20 and maxRows 10 loads the 21st to 30th matching
            ' rows, ordered by AssetAttachmentID.
            LoadByAttachmentTypeID(startRow, maxRows)
            
            dataSet.AcceptChanges()
            
        Finally
            Cleanup()
        End Try
        Return 0
    End Function
    
    ' Get Record Count -  
    Public Overridable Function GetRecordCountByAttachmentTypeID(ByVal attachmentTypeID As Long) As Integer Implements IeaAssetAttachmentDataAdapter.GetRecordCountByAttachmentTypeID
        ' Counts are taken without touching any dataset, and Cleanup runs even when the query
        ' fails.
        Dim count As Integer
        try
            InitializeMembers()
            count = GetInternalRecordCountByAttachmentTypeID(attachmentTypeID)
        finally
            Cleanup()
        end try
        return count
    End Function

    ''' <summary>
    ''' Counts the rows with this AttachmentTypeID straight in SQL, so rows already in a dataset
    ''' play no part.
    ''' </summary>
    private Function GetInternalRecordCountByAttachmentTypeID(ByVal attachmentTypeID As Long) As Integer
        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)
        cmeaAssetAttachmentSelect1 = connDefault.GetCommand("SELECT COUNT(*) FROM [eaAssetAttachment] WITH (NOLOCK) WHERE [AttachmentTypeID] = @AttachmentTypeID ", false)
        
        ' Parameters are added only when the command has none, so a command that already carries
        ' them just gets the new value.
        If (cmeaAssetAttachmentSelect1.IDbCommand.Parameters.Count = 0) Then
            cmeaAssetAttachmentSelect1.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@AttachmentTypeID", System.Data.DbType.Int64))
        End If
        cmeaAssetAttachmentSelect1.SetParameter(0, attachmentTypeID)
        
        eaAssetAttachmentSelect1 = cmeaAssetAttachmentSelect1.FetchData()
        
        ' COUNT(*) yields one row, read at column 0 without calling Read, so the code relies on
        ' FetchData leaving the reader on that row; a NULL there counts as 0.
        If (eaAssetAttachmentSelect1.IsDBNull(0)) Then
            recordCount = 0
        Else
            recordCount = eaAssetAttachmentSelect1.GetInt32(0)
        End If
        
        eaAssetAttachmentSelect1.Close()
        
        Return recordCount
    End Function
    
    ' Strongly Typed Fill Statement - 
    Public Overridable Overloads Function FillByAssetID(ByVal dataSet As eaAssetAttachmentDataSet, ByVal assetID As Long) As Integer Implements IeaAssetAttachmentDataAdapter.FillByAssetID
        InitializeMembers()
        
        
        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)
        
        eaAssetAttachmentSet = dataSet
        roweaAssetAttachment = eaAssetAttachmentSet.eaAssetAttachment.NeweaAssetAttachmentRow
        
        ' The AssetID set here is the value ScanByAssetID binds to @AssetID.
        roweaAssetAttachment.AssetID = assetID
        
        Try 
            LoadByAssetID(0, -1)
            
            dataSet.AcceptChanges()
            
        Finally
            Cleanup()
        End Try
        Return 0
    End Function
    
    ' Paging Fill Statement -  
    Public Overridable Overloads Function FillPageByAssetID(ByVal dataSet As eaAssetAttachmentDataSet, ByVal assetID As Long, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer Implements IeaAssetAttachmentDataAdapter.FillPageByAssetID
        InitializeMembers()
        
        
        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)
        
        eaAssetAttachmentSet = dataSet
        roweaAssetAttachment = eaAssetAttachmentSet.eaAssetAttachment.NeweaAssetAttachmentRow
        
        roweaAssetAttachment.AssetID = assetID
        
        Try 
            ' Same paging rule as the attachment-type version: startRow 0 issues SELECT TOP
            ' maxRows, and other starts use a numbered window.
            LoadByAssetID(startRow, maxRows)
            
            dataSet.AcceptChanges()
            
        Finally
            Cleanup()
        End Try
        Return 0
    End Function
    
    ' Get Record Count -  
    Public Overridable Function GetRecordCountByAssetID(ByVal assetID As Long) As Integer Implements IeaAssetAttachmentDataAdapter.GetRecordCountByAssetID
        Dim count As Integer
        try
            InitializeMembers()
            count = GetInternalRecordCountByAssetID(assetID)
        finally
            Cleanup()
        end try
        return count
    End Function

    ''' <summary>
    ''' Same pattern as the count by attachment type, filtered on AssetID and using command slot 2.
    ''' </summary>
    private Function GetInternalRecordCountByAssetID(ByVal assetID As Long) As Integer
        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)
        cmeaAssetAttachmentSelect2 = connDefault.GetCommand("SELECT COUNT(*) FROM [eaAssetAttachment] WITH (NOLOCK) WHERE [AssetID] = @AssetID ", false)
        
        If (cmeaAssetAttachmentSelect2.IDbCommand.Parameters.Count = 0) Then
            cmeaAssetAttachmentSelect2.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@AssetID", System.Data.DbType.Int64))
        End If
        cmeaAssetAttachmentSelect2.SetParameter(0, assetID)
        
        eaAssetAttachmentSelect2 = cmeaAssetAttachmentSelect2.FetchData()
        
        If (eaAssetAttachmentSelect2.IsDBNull(0)) Then
            recordCount = 0
        Else
            recordCount = eaAssetAttachmentSelect2.GetInt32(0)
        End If
        
        eaAssetAttachmentSelect2.Close()
        
        Return recordCount
    End Function
    
    ' Strongly Typed Fill Statement 
    Public Overridable Overloads Function Fill(ByVal dataSet As System.Data.DataSet) As Integer Implements System.Data.IDataAdapter.Fill, IeaAssetAttachmentDataAdapter.Fill
        ' A dataset of another type is filled through a temporary typed dataset, and Merge then
        ' copies the rows into the tables of the same name.
        eaAssetAttachmentSet = TryCast(dataSet, eaAssetAttachmentDataSet)
        If (Not (eaAssetAttachmentSet) Is Nothing) Then
            Return Fill(eaAssetAttachmentSet)
        Else
            eaAssetAttachmentSet = New eaAssetAttachmentDataSet
            Fill(eaAssetAttachmentSet)
            
            dataSet.Merge(eaAssetAttachmentSet)
            Return 0
        End If
    End Function
    
    ' Paging Fill Statement -  
    Public Overridable Overloads Function FillPage(ByVal dataSet As eaAssetAttachmentDataSet, ByVal startRow As Integer, ByVal maxRows As Integer) As Integer Implements IeaAssetAttachmentDataAdapter.FillPage
        ' Same as the parameterless Fill but paged. For example, startRow 0 and maxRows 50 issues
        ' SELECT TOP 50 over the whole table.
        InitializeMembers()
        
        
        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)
        
        eaAssetAttachmentSet = dataSet
        
        Try 
            LoadChildEaassetattachment(startRow, maxRows)
            dataSet.AcceptChanges()
            
        Finally
            Cleanup()
        End Try
        Return 0
    End Function
    
    ' Get Record Count 
    Public Overridable Function GetRecordCount() As Integer Implements IeaAssetAttachmentDataAdapter.GetRecordCount
        Dim count As Integer
        try
            InitializeMembers()
            count = GetInternalRecordCount()
        finally
            Cleanup()
        end try
        return count
    End Function

    ''' <summary>
    ''' Counts the whole table with no filter, so no parameter is bound.
    ''' </summary>
    private Function GetInternalRecordCount() As Integer
        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)
        cmeaAssetAttachmentSelect3 = connDefault.GetCommand("SELECT COUNT(*) FROM [eaAssetAttachment] WITH (NOLOCK) ", false)
        
        eaAssetAttachmentSelect3 = cmeaAssetAttachmentSelect3.FetchData()
        
        If (eaAssetAttachmentSelect3.IsDBNull(0)) Then
            recordCount = 0
        Else
            recordCount = eaAssetAttachmentSelect3.GetInt32(0)
        End If
        
        eaAssetAttachmentSelect3.Close()
        
        Return recordCount
    End Function
    
    ''' <summary>
    ''' On the first call, builds one Int64 parameter named AssetAttachmentID through the SqlClient
    ''' provider factory; later calls return the same array, and setting its Value switches
    ''' Fill(dataSet) to a key lookup.
    ''' </summary>
    Public Overridable Function GetFillParameters() As System.Data.IDataParameter() Implements System.Data.IDataAdapter.GetFillParameters
        If (fillDataParameters Is Nothing) Then
            Dim prmassetAttachmentID As System.Data.Common.DbParameter
            Dim dbFactory As System.Data.Common.DbProviderFactory
            dbFactory = System.Data.Common.DbProviderFactories.GetFactory("System.Data.SqlClient")
            prmassetAttachmentID = dbFactory.CreateParameter
            prmassetAttachmentID.ParameterName = "AssetAttachmentID"
            prmassetAttachmentID.DbType = System.Data.DbType.Int64
            Me.fillDataParameters = New System.Data.Common.DbParameter() {prmassetAttachmentID}
        End If
        Return fillDataParameters
    End Function
    
    ''' <summary>
    ''' Writes every added, modified or deleted row back in one transaction; the return value is 0,
    ''' not the number of rows saved.
    ''' </summary>
    Public Overridable Overloads Function Update(ByVal dataSet As System.Data.DataSet) As Integer Implements System.Data.IDataAdapter.Update, IeaAssetAttachmentDataAdapter.Update

        Dim tempEnumerator As System.Collections.IEnumerator
        InitializeMembers()
        
        ' CType throws InvalidCastException for a DataSet of another type, so only Nothing reaches
        ' the ArgumentException branch below.
        eaAssetAttachmentSet = CType(dataSet, eaAssetAttachmentDataSet)
        
        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)
        If (Not (eaAssetAttachmentSet) Is Nothing) Then
            Try 
                connDefault.BeginTransaction()
                
                tempEnumerator = eaAssetAttachmentSet.eaAssetAttachment.GetEnumerator
                Do While tempEnumerator.MoveNext
                    roweaAssetAttachment = CType(tempEnumerator.Current, eaAssetAttachmentDataSet.eaAssetAttachmentRow)
                    
                    ' Rows that Deklarit's IsRowChanged reports as unchanged are skipped and no
                    ' statement runs for them.
                    If (Deklarit.Data.Helpers.IsRowChanged(roweaAssetAttachment)) Then
                        ReadRowEaassetattachment()
                        ' Added rows are inserted. For the others, ReadRowEaassetattachment has
                        ' set _Gxremove for deleted rows, which are deleted; the rest are updated.
                        If (roweaAssetAttachment.RowState = System.Data.DataRowState.Added) Then
                            ' Insert  
                            InsertEaassetattachment()
                        Else
                            If (_Gxremove) Then
                                ' Delete  
                                Delete()
                            Else
                                ' Update  
                                UpdateEaassetattachment()
                            End If
                        End If
                    End If
                Loop
                ' Commit comes before AcceptChanges, so if the commit fails the rows keep their
                ' pending state and can be saved again.
                connDefault.Commit()
                dataSet.AcceptChanges()
            Catch ex As Exception
                ' Any failure, including the concurrency and key exceptions raised by the steps
                ' below, rolls back every statement already run in this call before the exception
                ' is thrown on.
                connDefault.Rollback()
                Throw ex
            Finally
                Cleanup()
            End Try
            
        Else
            ' With a Nothing dataset, the DataStore is still disposed before the ArgumentException
            ' is raised.
            Cleanup()
            Throw New System.ArgumentException(resourceManager.GetString("nulldset"))
        End If
        Return 0
    End Function
    
    Private Sub LoadRowEaassetattachment()
        Me.AddRowEaassetattachment()
    End Sub

    ''' <summary>
    ''' Prepares the current row for saving: it sets Gx_mode from the row state and records the
    ''' original column values for the concurrency check.
    ''' </summary>
    Private Sub ReadRowEaassetattachment()
        Gx_mode = Deklarit.Utils.Mode.FromRowState(roweaAssetAttachment.RowState)
        ' Modified and deleted rows keep their loaded values in the Original version; an added row
        ' has none, so its current values are used instead.
        If (roweaAssetAttachment.RowState <> System.Data.DataRowState.Added) Then
            m__AssetAttachmentFileNameOriginal = roweaAssetAttachment("AssetAttachmentFileName", System.Data.DataRowVersion.Original)
            m__AssetIDOriginal = roweaAssetAttachment("AssetID", System.Data.DataRowVersion.Original)
            m__AttachmentTypeIDOriginal = roweaAssetAttachment("AttachmentTypeID", System.Data.DataRowVersion.Original)
        Else
            m__AssetAttachmentFileNameOriginal = roweaAssetAttachment("AssetAttachmentFileName")
            m__AssetIDOriginal = roweaAssetAttachment("AssetID")
            m__AttachmentTypeIDOriginal = roweaAssetAttachment("AttachmentTypeID")
        End If
        _Gxremove = (roweaAssetAttachment.RowState = System.Data.DataRowState.Deleted)
        If _Gxremove Then
            ' Reading the current version of a deleted DataRow throws, so the later steps work on
            ' the copy CloneOriginalDataRow returns, whose columns they read through the default
            ' version.
            roweaAssetAttachment = CType(Deklarit.Utils.DataSetUtil.CloneOriginalDataRow(roweaAssetAttachment), eaAssetAttachmentDataSet.eaAssetAttachmentRow)
        End If
    End Sub

    ''' <summary>
    ''' Runs after an insert or update reports a foreign key error and finds which parent is
    ''' missing. Every path ends in an exception: first a missing eaAsset row, then a missing
    ''' xAttachmentType row, and if both parents exist, the general ForeignKeyNotFoundException with
    ''' the "refinterror" message.
    ''' </summary>
    Private Sub CheckIntegrityErrorsEaassetattachment()
        Dim eaAssetcommand As Deklarit.Data.ReadWriteCommand = connDefault.GetCommand("SELECT [AssetID] FROM [eaAsset] WITH (NOLOCK) WHERE [AssetID] = @AssetID ", false)
        
        
        If (eaAssetcommand.IDbCommand.Parameters.Count = 0) Then
            eaAssetcommand.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@AssetID", System.Data.DbType.Int64))
        End If
        eaAssetcommand.SetParameter(0, roweaAssetAttachment("AssetID"))
        
        Dim eaAssetReader As System.Data.IDataReader = eaAssetcommand.FetchData
        ' When HasMoreRows is false, no eaAsset row has this AssetID; the reader is closed before
        ' the throw, as on the path where the row is found.
        If (Not eaAssetcommand.HasMoreRows) Then
            eaAssetReader.Close
            Throw New eaAssetForeignKeyNotFoundException(String.Format(System.Globalization.CultureInfo.InvariantCulture, resourceManager.GetString("inex"), New Object() {resourceManagerTables.GetString("eaAsset")}))
        End If
        eaAssetReader.Close
        
        ' Checked only after the asset check passes, so when both parents are missing the asset
        ' exception is the one raised.
        Dim xAttachmentTypecommand As Deklarit.Data.ReadWriteCommand = connDefault.GetCommand("SELECT [AttachmentTypeID] FROM [xAttachmentType] WITH (NOLOCK) WHERE [AttachmentTypeID] = @AttachmentTypeID ", false)
        
        
        If (xAttachmentTypecommand.IDbCommand.Parameters.Count = 0) Then
            xAttachmentTypecommand.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@AttachmentTypeID", System.Data.DbType.Int64))
        End If
        xAttachmentTypecommand.SetParameter(0, roweaAssetAttachment("AttachmentTypeID"))
        
        Dim xAttachmentTypeReader As System.Data.IDataReader = xAttachmentTypecommand.FetchData
        If (Not xAttachmentTypecommand.HasMoreRows) Then
            xAttachmentTypeReader.Close
            Throw New xAttachmentTypeForeignKeyNotFoundException(String.Format(System.Globalization.CultureInfo.InvariantCulture, resourceManager.GetString("inex"), New Object() {resourceManagerTables.GetString("xAttachmentType")}))
        End If
        xAttachmentTypeReader.Close
        
        ' Inside this class the unqualified name resolves to the nested
        ' ForeignKeyNotFoundException, not to the Deklarit base class of the same name.
        Throw New ForeignKeyNotFoundException(resourceManager.GetString("refinterror"))
    End Sub

    Private Sub GetByPrimaryKey()
        Dim cmeaAssetAttachmentSelect4 As Deklarit.Data.ReadWriteCommand = connDefault.GetCommand("SELECT [AssetAttachmentID], [AssetAttachmentFileName], [AssetID], [AttachmentTypeID] FROM [eaAssetAttachment] WITH (NOLOCK) WHERE [AssetAttachmentID] = @AssetAttachmentID ", false)
        
        Dim eaAssetAttachmentSelect4 As System.Data.IDataReader
        If (cmeaAssetAttachmentSelect4.IDbCommand.Parameters.Count = 0) Then
            cmeaAssetAttachmentSelect4.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@AssetAttachmentID", System.Data.DbType.Int64))
        End If
        cmeaAssetAttachmentSelect4.SetParameter(0, roweaAssetAttachment("AssetAttachmentID"))
        
        eaAssetAttachmentSelect4 = cmeaAssetAttachmentSelect4.FetchData()
        
        If (cmeaAssetAttachmentSelect4.HasMoreRows) Then
            RcdFound34 = 1
            roweaAssetAttachment("AssetAttachmentID") = dsDefault.Db.GetInt64(eaAssetAttachmentSelect4, 0)
            roweaAssetAttachment("AssetAttachmentFileName") = dsDefault.Db.GetString(eaAssetAttachmentSelect4, 1)
            roweaAssetAttachment("AssetID") = dsDefault.Db.GetInt64(eaAssetAttachmentSelect4, 2)
            roweaAssetAttachment("AttachmentTypeID") = dsDefault.Db.GetInt64(eaAssetAttachmentSelect4, 3)
            sMode34 = Gx_mode
            Gx_mode = System.Data.StatementType.Select
            
            Gx_mode = sMode34
        Else
            RcdFound34 = 0
        End If
        eaAssetAttachmentSelect4.Close()
    End Sub

    ' Optimistic Concurrency Control -  
    Private Sub CheckOptimisticConcurrencyEaassetattachment()
        ' Runs for updates and deletes; while Gx_mode is Insert there is no stored row to compare.
        If (Gx_mode <> System.Data.StatementType.Insert) Then
            ' UPDLOCK keeps an update lock on the row read until the transaction ends, so another
            ' writer can't change it between this check and the statement that follows.
            Dim cmeaAssetAttachmentSelect5 As Deklarit.Data.ReadWriteCommand = connDefault.GetCommand("SELECT [AssetAttachmentID], [AssetAttachmentFileName], [AssetID], [AttachmentTypeID] FROM [eaAssetAttachment] WITH (UPDLOCK) WHERE [AssetAttachmentID] = @AssetAttachmentID ", false)
            
            Dim eaAssetAttachmentSelect5 As System.Data.IDataReader
            If (cmeaAssetAttachmentSelect5.IDbCommand.Parameters.Count = 0) Then
                cmeaAssetAttachmentSelect5.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@AssetAttachmentID", System.Data.DbType.Int64))
            End If
            cmeaAssetAttachmentSelect5.SetParameter(0, roweaAssetAttachment("AssetAttachmentID"))
            
            eaAssetAttachmentSelect5 = cmeaAssetAttachmentSelect5.FetchData()
            ' When the command reports Locked, the row is treated as held elsewhere and a
            ' DataLockedException with the "lock" message is raised.
            If (cmeaAssetAttachmentSelect5.Locked) Then
                eaAssetAttachmentSelect5.Close()
                Throw New eaAssetAttachmentDataLockedException(String.Format(System.Globalization.CultureInfo.InvariantCulture, resourceManager.GetString("lock"), New Object() {resourceManagerTables.GetString("eaAssetAttachment")}))
            End If
            ' The row must still exist and match all three recorded values: the file name through
            ' Deklarit's string comparison, and both IDs through Equals on the boxed Long. For
            ' example, a row read with AssetID 7 that now holds 9 fails here with a
            ' DataChangedException. The key needs no check because it is the lookup value.
            If ((Not (cmeaAssetAttachmentSelect5.HasMoreRows)) OrElse (Not (Deklarit.Utils.StringUtil.ObjectStringEquals(m__AssetAttachmentFileNameOriginal, dsDefault.Db.GetString(eaAssetAttachmentSelect5, 1)))) OrElse (Not (m__AssetIDOriginal.Equals(dsDefault.Db.GetInt64(eaAssetAttachmentSelect5, 2)))) OrElse (Not (m__AttachmentTypeIDOriginal.Equals(dsDefault.Db.GetInt64(eaAssetAttachmentSelect5, 3))))) Then
                eaAssetAttachmentSelect5.Close()
                Throw New eaAssetAttachmentDataChangedException(String.Format(System.Globalization.CultureInfo.InvariantCulture, resourceManager.GetString("waschg"), New Object() {resourceManagerTables.GetString("eaAssetAttachment")}))
            End If
            eaAssetAttachmentSelect5.Close()
        End If
    End Sub

    ''' <summary>
    ''' Steps run in this order: the concurrency check, the Updating event, the INSERT, reading the
    ''' new key, the error checks, then the Updated event.
    ''' </summary>
    Private Sub InsertEaassetattachment()
        CheckOptimisticConcurrencyEaassetattachment()
        AfterConfirmEaassetattachment()
        
        ' SCOPE_IDENTITY returns the identity value this INSERT created in the same scope. SQL
        ' Server types it as numeric, which is why it is read with GetDecimal and converted with
        ' Convert.ToInt64 below.
        Dim eaAssetAttachmentInsert1 As Deklarit.Data.ReadWriteCommand = connDefault.GetCommand("INSERT INTO [eaAssetAttachment] ([AssetAttachmentFileName], [AssetID], [AttachmentTypeID]) VALUES (@AssetAttachmentFileName, @AssetID, @AttachmentTypeID); SELECT SCOPE_IDENTITY()", false)
        If (eaAssetAttachmentInsert1.IDbCommand.Parameters.Count = 0) Then
            eaAssetAttachmentInsert1.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@AssetAttachmentFileName", System.Data.DbType.String, 250))
            eaAssetAttachmentInsert1.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@AssetID", System.Data.DbType.Int64))
            eaAssetAttachmentInsert1.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@AttachmentTypeID", System.Data.DbType.Int64))
        End If
        ' Setting ERR_FK and ERR_DUP_KEY in the mask lets these failures be examined through the
        ' ForeignKeyError and DupKey flags checked below.
        eaAssetAttachmentInsert1.ErrorMask = (eaAssetAttachmentInsert1.ErrorMask Or Deklarit.Data.ErrorMask.ERR_FK)
        eaAssetAttachmentInsert1.ErrorMask = (eaAssetAttachmentInsert1.ErrorMask Or Deklarit.Data.ErrorMask.ERR_DUP_KEY)
        eaAssetAttachmentInsert1.SetParameter(0, roweaAssetAttachment("AssetAttachmentFileName"))
        eaAssetAttachmentInsert1.SetParameter(1, roweaAssetAttachment("AssetID"))
        eaAssetAttachmentInsert1.SetParameter(2, roweaAssetAttachment("AttachmentTypeID"))
        Dim insertReader As System.Data.IDataReader = eaAssetAttachmentInsert1.FetchData
        ' The new key is read only when the insert succeeded. After an error
        ' there is no identity value to read.
        If (Not (eaAssetAttachmentInsert1.ForeignKeyError OrElse eaAssetAttachmentInsert1.DupKey)) Then
            ' The generated key is written back into the row, so after AcceptChanges the caller's
            ' dataset holds the database value.
            roweaAssetAttachment.AssetAttachmentID = System.Convert.ToInt64(insertReader.GetDecimal(0))
        End If
        insertReader.Close
        
        ' A foreign key failure never returns from this call, because
        ' CheckIntegrityErrorsEaassetattachment throws on every path.
        If (eaAssetAttachmentInsert1.ForeignKeyError) Then
            CheckIntegrityErrorsEaassetattachment()
        End If
        ' A duplicate key raises a ConstraintException naming the table, which makes Update roll
        ' back the whole batch.
        If (eaAssetAttachmentInsert1.DupKey) Then
            Throw New System.Data.ConstraintException(String.Format(System.Globalization.CultureInfo.InvariantCulture, "Duplicate key in {0}", resourceManagerTables.GetString("eaAssetAttachment")))
        End If
        ' Updated fires only after the statement and all error checks pass, and by then the row
        ' carries its new key.
        OneaAssetAttachmentUpdated(New eaAssetAttachmentEventArgs(roweaAssetAttachment, System.Data.StatementType.Insert))
        
        EndLevelEaassetattachment()
    End Sub
    
    ''' <summary>
    ''' Same steps as the insert, except that the WHERE clause targets the row's key and only
    ''' foreign key errors are flagged.
    ''' </summary>
    Private Sub UpdateEaassetattachment()
        CheckOptimisticConcurrencyEaassetattachment()
        AfterConfirmEaassetattachment()
        
        Dim eaAssetAttachmentUpdate1 As Deklarit.Data.ReadWriteCommand = connDefault.GetCommand("UPDATE [eaAssetAttachment] SET [AssetAttachmentFileName]=@AssetAttachmentFileName, [AssetID]=@AssetID, [AttachmentTypeID]=@AttachmentTypeID  WHERE [AssetAttachmentID] = @AssetAttachmentID", false)
        If (eaAssetAttachmentUpdate1.IDbCommand.Parameters.Count = 0) Then
            eaAssetAttachmentUpdate1.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@AssetAttachmentFileName", System.Data.DbType.String, 250))
            eaAssetAttachmentUpdate1.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@AssetID", System.Data.DbType.Int64))
            eaAssetAttachmentUpdate1.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@AttachmentTypeID", System.Data.DbType.Int64))
            eaAssetAttachmentUpdate1.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@AssetAttachmentID", System.Data.DbType.Int64))
        End If
        eaAssetAttachmentUpdate1.ErrorMask = (eaAssetAttachmentUpdate1.ErrorMask Or Deklarit.Data.ErrorMask.ERR_FK)
        eaAssetAttachmentUpdate1.SetParameter(0, roweaAssetAttachment("AssetAttachmentFileName"))
        eaAssetAttachmentUpdate1.SetParameter(1, roweaAssetAttachment("AssetID"))
        eaAssetAttachmentUpdate1.SetParameter(2, roweaAssetAttachment("AttachmentTypeID"))
        eaAssetAttachmentUpdate1.SetParameter(3, roweaAssetAttachment("AssetAttachmentID"))
        ' ExecuteStmt runs the UPDATE without opening a reader, since nothing is returned.
        eaAssetAttachmentUpdate1.ExecuteStmt()
        
        ' Changing AssetID or AttachmentTypeID to a value with no parent row ends here with the
        ' matching typed exception.
        If (eaAssetAttachmentUpdate1.ForeignKeyError) Then
            CheckIntegrityErrorsEaassetattachment()
        End If
        OneaAssetAttachmentUpdated(New eaAssetAttachmentEventArgs(roweaAssetAttachment, System.Data.StatementType.Update))
        
        EndLevelEaassetattachment()
    End Sub
    
    Private Sub Delete()
        ' Gx_mode is set to Delete first, so the concurrency check runs and the Updating event
        ' reports a delete.
        Gx_mode = System.Data.StatementType.Delete
        
        CheckOptimisticConcurrencyEaassetattachment()
        AfterConfirmEaassetattachment()
        
        Dim eaAssetAttachmentDelete1 As Deklarit.Data.ReadWriteCommand = connDefault.GetCommand("DELETE FROM [eaAssetAttachment]  WHERE [AssetAttachmentID] = @AssetAttachmentID", false)
        If (eaAssetAttachmentDelete1.IDbCommand.Parameters.Count = 0) Then
            eaAssetAttachmentDelete1.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@AssetAttachmentID", System.Data.DbType.Int64))
        End If
        eaAssetAttachmentDelete1.ErrorMask = (eaAssetAttachmentDelete1.ErrorMask Or Deklarit.Data.ErrorMask.ERR_FK)
        eaAssetAttachmentDelete1.SetParameter(0, roweaAssetAttachment("AssetAttachmentID"))
        eaAssetAttachmentDelete1.ExecuteStmt()
        
        ' Updated fires before the in-memory row is marked deleted, so handlers still see its
        ' values.
        OneaAssetAttachmentUpdated(New eaAssetAttachmentEventArgs(roweaAssetAttachment, System.Data.StatementType.Delete))
        roweaAssetAttachment.Delete()
        sMode34 = Gx_mode
        Gx_mode = System.Data.StatementType.Delete
        
        EndLevelEaassetattachment()
        Gx_mode = sMode34
    End Sub
    
    Private Sub EndLevelEaassetattachment()
        IsModified = 0
    End Sub
    
    ''' <summary>
    ''' The three key scans and ScanStartEaassetattachment share one pattern and differ only in the
    ''' WHERE clause and the bound parameter. A negative maxRows returns all matches, startRow 0
    ''' uses TOP, and any other start uses a ROW_NUMBER window, always ordered by AssetAttachmentID.
    ''' </summary>
    Private Sub ScanByAssetAttachmentID(ByVal startRow As Integer, ByVal maxRows As Integer)
        m_WhereString = " WHERE TM1.[AssetAttachmentID] = @AssetAttachmentID"
        ' startRow and maxRows are Integers turned into text, so only digits enter the SQL; the
        ' filter value itself is always a parameter.
        If (Not (maxRows < 0)) Then
            If (startRow = 0) Then
                scmdbuf = "SELECT TOP " + maxRows.ToString + "  " + m_SelectString34 + "  FROM [eaAssetAttachment] TM1 WITH (NOLOCK)" + m_WhereString + " ORDER BY TM1.[AssetAttachmentID]"
            Else
                ' The window is 1-based: startRow 30 and maxRows 10 gives DK_PAGENUM BETWEEN 31
                ' AND 40, that is the 31st to 40th matches.
                scmdbuf = " SELECT * FROM ( SELECT  " + m_SelectString34 + ", ROW_NUMBER() OVER  (  ORDER BY TM1.[AssetAttachmentID] ) AS DK_PAGENUM   FROM [eaAssetAttachment] TM1 WITH (NOLOCK) " + m_WhereString + " ) AS DK_PAGE WHERE DK_PAGENUM BETWEEN " + (startRow + 1).ToString + " AND " + (startRow + maxRows).ToString
            End If
        Else
            scmdbuf = "SELECT " + m_SelectString34 + " FROM [eaAssetAttachment] TM1 WITH (NOLOCK)" + m_WhereString + " ORDER BY TM1.[AssetAttachmentID] "
        End If
        cmeaAssetAttachmentSelect6 = connDefault.GetCommand(scmdbuf, false)
        
        If (cmeaAssetAttachmentSelect6.IDbCommand.Parameters.Count = 0) Then
            cmeaAssetAttachmentSelect6.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@AssetAttachmentID", System.Data.DbType.Int64))
        End If
        ' The key comes from the carrier row that FillByAssetAttachmentID prepared.
        cmeaAssetAttachmentSelect6.SetParameter(0, roweaAssetAttachment("AssetAttachmentID"))
        
        eaAssetAttachmentSelect6 = cmeaAssetAttachmentSelect6.FetchData()
        
        ' RcdFound34 is cleared so that only ScanLoadEaassetattachment, on finding a first row,
        ' sets it back to 1.
        RcdFound34 = 0
        ScanLoadEaassetattachment()
        ' The reader stays open in a field; LoadDataEaassetattachment walks it and closes it
        ' through ScanEndEaassetattachment.
        LoadDataEaassetattachment(maxRows)
        
    End Sub
    
    ''' <summary>
    ''' Same query shapes as ScanByAssetAttachmentID, filtered on AssetID.
    ''' </summary>
    Private Sub ScanByAssetID(ByVal startRow As Integer, ByVal maxRows As Integer)
        m_WhereString = " WHERE TM1.[AssetID] = @AssetID"
        If (Not (maxRows < 0)) Then
            If (startRow = 0) Then
                scmdbuf = "SELECT TOP " + maxRows.ToString + "  " + m_SelectString34 + "  FROM [eaAssetAttachment] TM1 WITH (NOLOCK)" + m_WhereString + " ORDER BY TM1.[AssetAttachmentID]"
            Else
                scmdbuf = " SELECT * FROM ( SELECT  " + m_SelectString34 + ", ROW_NUMBER() OVER  (  ORDER BY TM1.[AssetAttachmentID] ) AS DK_PAGENUM   FROM [eaAssetAttachment] TM1 WITH (NOLOCK) " + m_WhereString + " ) AS DK_PAGE WHERE DK_PAGENUM BETWEEN " + (startRow + 1).ToString + " AND " + (startRow + maxRows).ToString
            End If
        Else
            scmdbuf = "SELECT " + m_SelectString34 + " FROM [eaAssetAttachment] TM1 WITH (NOLOCK)" + m_WhereString + " ORDER BY TM1.[AssetAttachmentID] "
        End If
        cmeaAssetAttachmentSelect6 = connDefault.GetCommand(scmdbuf, false)
        
        If (cmeaAssetAttachmentSelect6.IDbCommand.Parameters.Count = 0) Then
            cmeaAssetAttachmentSelect6.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@AssetID", System.Data.DbType.Int64))
        End If
        cmeaAssetAttachmentSelect6.SetParameter(0, roweaAssetAttachment("AssetID"))
        
        eaAssetAttachmentSelect6 = cmeaAssetAttachmentSelect6.FetchData()
        
        RcdFound34 = 0
        ScanLoadEaassetattachment()
        LoadDataEaassetattachment(maxRows)
        
    End Sub
    
    ''' <summary>
    ''' Same query shapes again, filtered on AttachmentTypeID.
    ''' </summary>
    Private Sub ScanByAttachmentTypeID(ByVal startRow As Integer, ByVal maxRows As Integer)
        m_WhereString = " WHERE TM1.[AttachmentTypeID] = @AttachmentTypeID"
        If (Not (maxRows < 0)) Then
            If (startRow = 0) Then
                scmdbuf = "SELECT TOP " + maxRows.ToString + "  " + m_SelectString34 + "  FROM [eaAssetAttachment] TM1 WITH (NOLOCK)" + m_WhereString + " ORDER BY TM1.[AssetAttachmentID]"
            Else
                scmdbuf = " SELECT * FROM ( SELECT  " + m_SelectString34 + ", ROW_NUMBER() OVER  (  ORDER BY TM1.[AssetAttachmentID] ) AS DK_PAGENUM   FROM [eaAssetAttachment] TM1 WITH (NOLOCK) " + m_WhereString + " ) AS DK_PAGE WHERE DK_PAGENUM BETWEEN " + (startRow + 1).ToString + " AND " + (startRow + maxRows).ToString
            End If
        Else
            scmdbuf = "SELECT " + m_SelectString34 + " FROM [eaAssetAttachment] TM1 WITH (NOLOCK)" + m_WhereString + " ORDER BY TM1.[AssetAttachmentID] "
        End If
        cmeaAssetAttachmentSelect6 = connDefault.GetCommand(scmdbuf, false)
        
        If (cmeaAssetAttachmentSelect6.IDbCommand.Parameters.Count = 0) Then
            cmeaAssetAttachmentSelect6.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@AttachmentTypeID", System.Data.DbType.Int64))
        End If
        cmeaAssetAttachmentSelect6.SetParameter(0, roweaAssetAttachment("AttachmentTypeID"))
        
        eaAssetAttachmentSelect6 = cmeaAssetAttachmentSelect6.FetchData()
        
        RcdFound34 = 0
        ScanLoadEaassetattachment()
        LoadDataEaassetattachment(maxRows)
        
    End Sub
    
    ''' <summary>
    ''' Unfiltered scan used by the whole-table fills; m_WhereString is empty, so no parameter is
    ''' bound.
    ''' </summary>
    Private Sub ScanStartEaassetattachment(ByVal startRow As Integer, ByVal maxRows As Integer)
        m_WhereString = ""
        If (Not (maxRows < 0)) Then
            If (startRow = 0) Then
                scmdbuf = "SELECT TOP " + maxRows.ToString + "  " + m_SelectString34 + "  FROM [eaAssetAttachment] TM1 WITH (NOLOCK)" + m_WhereString + " ORDER BY TM1.[AssetAttachmentID]"
            Else
                scmdbuf = " SELECT * FROM ( SELECT  " + m_SelectString34 + ", ROW_NUMBER() OVER  (  ORDER BY TM1.[AssetAttachmentID] ) AS DK_PAGENUM   FROM [eaAssetAttachment] TM1 WITH (NOLOCK) " + m_WhereString + " ) AS DK_PAGE WHERE DK_PAGENUM BETWEEN " + (startRow + 1).ToString + " AND " + (startRow + maxRows).ToString
            End If
        Else
            scmdbuf = "SELECT " + m_SelectString34 + " FROM [eaAssetAttachment] TM1 WITH (NOLOCK)" + m_WhereString + " ORDER BY TM1.[AssetAttachmentID] "
        End If
        cmeaAssetAttachmentSelect6 = connDefault.GetCommand(scmdbuf, false)
        
        eaAssetAttachmentSelect6 = cmeaAssetAttachmentSelect6.FetchData()
        RcdFound34 = 0
        ScanLoadEaassetattachment()
        LoadDataEaassetattachment(maxRows)
    End Sub

    ''' <summary>
    ''' Advances the shared reader by one row, records whether it landed on one, and loads that row
    ''' into the current row.
    ''' </summary>
    Private Sub ScanNextEaassetattachment()
        cmeaAssetAttachmentSelect6.HasMoreRows = eaAssetAttachmentSelect6.Read()
        RcdFound34 = 0
        ScanLoadEaassetattachment()
    End Sub

    ''' <summary>
    ''' Copies the reader's current row into roweaAssetAttachment by column position 0 to 3. When
    ''' there is no row, the current row is left as it was and RcdFound34 stays 0.
    ''' </summary>
    Private Sub ScanLoadEaassetattachment()
        Gx_mode = System.Data.StatementType.Select
        
        If (cmeaAssetAttachmentSelect6.HasMoreRows) Then
            RcdFound34 = 1
            roweaAssetAttachment("AssetAttachmentID") = dsDefault.Db.GetInt64(eaAssetAttachmentSelect6, 0)
            roweaAssetAttachment("AssetAttachmentFileName") = dsDefault.Db.GetString(eaAssetAttachmentSelect6, 1)
            roweaAssetAttachment("AssetID") = dsDefault.Db.GetInt64(eaAssetAttachmentSelect6, 2)
            roweaAssetAttachment("AttachmentTypeID") = dsDefault.Db.GetInt64(eaAssetAttachmentSelect6, 3)
        End If
    End Sub

    Private Sub ScanEndEaassetattachment()
        eaAssetAttachmentSelect6.Close()
    End Sub

    ' After Confirm Method  
    Private Sub AfterConfirmEaassetattachment()
        ' Before validate Method  
        OneaAssetAttachmentUpdating(New eaAssetAttachmentEventArgs(roweaAssetAttachment, Gx_mode))
    End Sub

    ''' <summary>
    ''' The new row stays detached until AddRowEaassetattachment appends it to the table.
    ''' </summary>
    Private Sub CreateNewRowEaassetattachment()
        roweaAssetAttachment = eaAssetAttachmentSet.eaAssetAttachment.NeweaAssetAttachmentRow
    End Sub
    
    Private Sub LoadChildEaassetattachment(ByVal startRow As Integer, ByVal maxRows As Integer)
        CreateNewRowEaassetattachment()
        ' EnforceConstraints is saved before loading and written back after EndLoadData, whatever
        ' the load did to it.
        Dim enforceConstraints As Boolean = eaAssetAttachmentSet.EnforceConstraints
        eaAssetAttachmentSet.eaAssetAttachment.BeginLoadData()
        ScanStartEaassetattachment(startRow, maxRows)
        eaAssetAttachmentSet.eaAssetAttachment.EndLoadData()
        eaAssetAttachmentSet.EnforceConstraints = enforceConstraints
    End Sub
    
    ''' <summary>
    ''' Appends the scanned rows, at most maxRows of them. With maxRows -1, loadedRows never equals
    ''' it, so the loop runs until the reader is exhausted. With maxRows 2, it stops right after the
    ''' second row is added, whatever the reader still holds.
    ''' </summary>
    Private Sub LoadDataEaassetattachment(ByVal maxRows As Integer)
        Dim loadedRows As Integer = 0
        If (RcdFound34 <> 0) Then
            ScanLoadEaassetattachment()
            ' Each pass adds the filled row, starts a fresh detached row for the next result and
            ' reads ahead; the last fresh row is never added.
            Do While ((RcdFound34 <> 0) AndAlso (loadedRows <> maxRows))
                loadedRows = (loadedRows + 1)
                LoadRowEaassetattachment()
                CreateNewRowEaassetattachment()
                ScanNextEaassetattachment()
            Loop
        End If
        ' If any row was loaded, RcdFound34 is set back to 1 even though the final read cleared
        ' it; FillByAssetAttachmentID tests this value.
        If (loadedRows > 0) Then
            RcdFound34 = 1
        End If
        ScanEndEaassetattachment()
        ' Afterwards the current row points at the table's last row, not at the leftover detached
        ' one.
        If (eaAssetAttachmentSet.eaAssetAttachment.Count > 0) Then
            roweaAssetAttachment = eaAssetAttachmentSet.eaAssetAttachment.Item((eaAssetAttachmentSet.eaAssetAttachment.Count - 1))
        End If
    End Sub
    
    ''' <summary>
    ''' Wraps the key scan in BeginLoadData and EndLoadData and restores EnforceConstraints, as the
    ''' two loaders below do for their own filters.
    ''' </summary>
    Private Sub LoadByAssetAttachmentID(ByVal startRow As Integer, ByVal maxRows As Integer)
        ' Optimized load 
        Dim enforceConstraints As Boolean = eaAssetAttachmentSet.EnforceConstraints
        eaAssetAttachmentSet.eaAssetAttachment.BeginLoadData()
        ScanByAssetAttachmentID(startRow, maxRows)
        eaAssetAttachmentSet.eaAssetAttachment.EndLoadData()
        eaAssetAttachmentSet.EnforceConstraints = enforceConstraints
        If (eaAssetAttachmentSet.eaAssetAttachment.Count > 0) Then
            roweaAssetAttachment = eaAssetAttachmentSet.eaAssetAttachment.Item((eaAssetAttachmentSet.eaAssetAttachment.Count - 1))
        End If
    End Sub
    
    Private Sub LoadByAttachmentTypeID(ByVal startRow As Integer, ByVal maxRows As Integer)
        ' Optimized load 
        Dim enforceConstraints As Boolean = eaAssetAttachmentSet.EnforceConstraints
        eaAssetAttachmentSet.eaAssetAttachment.BeginLoadData()
        ScanByAttachmentTypeID(startRow, maxRows)
        eaAssetAttachmentSet.eaAssetAttachment.EndLoadData()
        eaAssetAttachmentSet.EnforceConstraints = enforceConstraints
        If (eaAssetAttachmentSet.eaAssetAttachment.Count > 0) Then
            roweaAssetAttachment = eaAssetAttachmentSet.eaAssetAttachment.Item((eaAssetAttachmentSet.eaAssetAttachment.Count - 1))
        End If
    End Sub
    
    Private Sub LoadByAssetID(ByVal startRow As Integer, ByVal maxRows As Integer)
        ' Optimized load 
        Dim enforceConstraints As Boolean = eaAssetAttachmentSet.EnforceConstraints
        eaAssetAttachmentSet.eaAssetAttachment.BeginLoadData()
        ScanByAssetID(startRow, maxRows)
        eaAssetAttachmentSet.eaAssetAttachment.EndLoadData()
        eaAssetAttachmentSet.EnforceConstraints = enforceConstraints
        If (eaAssetAttachmentSet.eaAssetAttachment.Count > 0) Then
            roweaAssetAttachment = eaAssetAttachmentSet.eaAssetAttachment.Item((eaAssetAttachmentSet.eaAssetAttachment.Count - 1))
        End If
    End Sub
    
    ''' <summary>
    ''' Appended rows stay in the Added state until the fill's AcceptChanges.
    ''' </summary>
    Private Sub AddRowEaassetattachment()
        eaAssetAttachmentSet.eaAssetAttachment.AddeaAssetAttachmentRow(roweaAssetAttachment)
    End Sub
    
    ''' <summary>
    ''' Raised after each insert, update or delete statement succeeds, with the row and the
    ''' statement kind.
    ''' </summary>
    Public Event eaAssetAttachmentUpdated As eaAssetAttachmentUpdateEventHandler
    
    Private Sub OneaAssetAttachmentUpdated(ByVal e As eaAssetAttachmentEventArgs)
        If (Not (eaAssetAttachmentUpdatedEvent) Is Nothing) Then
            RaiseEvent eaAssetAttachmentUpdated(Me, e)
        End If
    End Sub
    
    ''' <summary>
    ''' Raised before each statement runs, with that row's Gx_mode; an exception thrown by a handler
    ''' propagates and rolls back Update.
    ''' </summary>
    Public Event eaAssetAttachmentUpdating As eaAssetAttachmentUpdateEventHandler
    
    Private Sub OneaAssetAttachmentUpdating(ByVal e As eaAssetAttachmentEventArgs)
        If (Not (eaAssetAttachmentUpdatingEvent) Is Nothing) Then
            RaiseEvent eaAssetAttachmentUpdating(Me, e)
        End If
    End Sub
    
    ' Clean up -  
    Protected Sub Cleanup()
        ' Disposes the DataStore that InitializeMembers created. Every public operation ends here,
        ' so the next call has to run InitializeMembers again.
        dsDefault.Dispose()
        
    End Sub
    
    ''' <summary>
    ''' Resets per-call state; the three original-value fields get plain objects until
    ''' ReadRowEaassetattachment fills them.
    ''' </summary>
    Private Sub Initialize()
        resourceManager = Deklarit.Utils.ResourceManager.Instance
        ' Table display names used in the exception messages come from the assembly's "Tables"
        ' resources.
        resourceManagerTables = New System.Resources.ResourceManager("Tables", System.Reflection.Assembly.GetExecutingAssembly)
        RcdFound34 = 0
        scmdbuf = ""
        recordCount = 0
        _Gxremove = False
        m__AssetAttachmentFileNameOriginal = New Object
        m__AssetIDOriginal = New Object
        m__AttachmentTypeIDOriginal = New Object
        IsModified = 0
        m_WhereString = ""
        ' A transaction that is already set is kept; only an unset one is taken from the thread's
        ' named data slot, which may also hold Nothing.
        If (Transaction Is Nothing) Then
            Transaction = CType(Thread.GetData(Thread.GetNamedDataSlot(DeklaritTransaction.TransactionSlotName)), System.Data.IDbTransaction)
        End If
    End Sub
    
    ''' <summary>
    ''' Carries the affected row and statement kind to the Updating and Updated handlers.
    ''' </summary>
    Public Class eaAssetAttachmentEventArgs
        Inherits System.EventArgs
        
        
        Private m_statementType As System.Data.StatementType
        
        Private m_dataRow As eaAssetAttachmentDataSet.eaAssetAttachmentRow
        
        Public Sub New(ByVal row As eaAssetAttachmentDataSet.eaAssetAttachmentRow, ByVal statementType As System.Data.StatementType)
            m_dataRow = row
            m_statementType = statementType
        End Sub
        
        Public ReadOnly Property StatementType As System.Data.StatementType
            Get
                Return m_statementType
            End Get
        End Property
        
        Public Property Row As eaAssetAttachmentDataSet.eaAssetAttachmentRow
            Get
                Return m_dataRow
            End Get
            Set
                m_dataRow = Value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Thrown by the key Fill when no row has the given AssetAttachmentID. Each exception class
    ''' here has the three usual constructors plus the protected one used for deserialization.
    ''' </summary>
    <System.Serializable> _
    Public Class eaAssetAttachmentNotFoundException
        Inherits Deklarit.DataNotFoundException
        
        Public Sub New()
            MyBase.New
        End Sub

        Public Sub New(ByVal message As String)
            MyBase.New(message)
        End Sub

        Public Sub New(ByVal message As String, ByVal inner As System.Exception)
            MyBase.New(message, inner)
        End Sub

        Protected Sub New(ByVal info As System.Runtime.Serialization.SerializationInfo, ByVal context As System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
        End Sub

    End Class
    
    ''' <summary>
    ''' Thrown when an insert or update names an AssetID with no eaAsset row.
    ''' </summary>
    <System.Serializable> _
    Public Class eaAssetForeignKeyNotFoundException
        Inherits Deklarit.ForeignKeyNotFoundException
        
        Public Sub New()
            MyBase.New
        End Sub

        Public Sub New(ByVal message As String)
            MyBase.New(message)
        End Sub

        Public Sub New(ByVal message As String, ByVal inner As System.Exception)
            MyBase.New(message, inner)
        End Sub

        Protected Sub New(ByVal info As System.Runtime.Serialization.SerializationInfo, ByVal context As System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
        End Sub

    End Class
    
    ''' <summary>
    ''' Thrown when the AttachmentTypeID has no xAttachmentType row and the asset check has passed.
    ''' </summary>
    <System.Serializable> _
    Public Class xAttachmentTypeForeignKeyNotFoundException
        Inherits Deklarit.ForeignKeyNotFoundException
        
        Public Sub New()
            MyBase.New
        End Sub

        Public Sub New(ByVal message As String)
            MyBase.New(message)
        End Sub

        Public Sub New(ByVal message As String, ByVal inner As System.Exception)
            MyBase.New(message, inner)
        End Sub

        Protected Sub New(ByVal info As System.Runtime.Serialization.SerializationInfo, ByVal context As System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
        End Sub

    End Class
    
    ''' <summary>
    ''' Thrown when a foreign key error occurred but both parent rows exist.
    ''' </summary>
    <System.Serializable> _
    Public Class ForeignKeyNotFoundException
        Inherits Deklarit.ForeignKeyNotFoundException
        
        Public Sub New()
            MyBase.New
        End Sub

        Public Sub New(ByVal message As String)
            MyBase.New(message)
        End Sub

        Public Sub New(ByVal message As String, ByVal inner As System.Exception)
            MyBase.New(message, inner)
        End Sub

        Protected Sub New(ByVal info As System.Runtime.Serialization.SerializationInfo, ByVal context As System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
        End Sub

    End Class
    
    ''' <summary>
    ''' Thrown when the concurrency check finds the row locked.
    ''' </summary>
    <System.Serializable> _
    Public Class eaAssetAttachmentDataLockedException
        Inherits Deklarit.DataLockedException
        
        Public Sub New()
            MyBase.New
        End Sub

        Public Sub New(ByVal message As String)
            MyBase.New(message)
        End Sub

        Public Sub New(ByVal message As String, ByVal inner As System.Exception)
            MyBase.New(message, inner)
        End Sub

        Protected Sub New(ByVal info As System.Runtime.Serialization.SerializationInfo, ByVal context As System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
        End Sub

    End Class
    
    ''' <summary>
    ''' Thrown when the stored row no longer matches the values originally read, or no longer
    ''' exists.
    ''' </summary>
    <System.Serializable> _
    Public Class eaAssetAttachmentDataChangedException
        Inherits Deklarit.DataChangedException
        
        Public Sub New()
            MyBase.New
        End Sub

        Public Sub New(ByVal message As String)
            MyBase.New(message)
        End Sub

        Public Sub New(ByVal message As String, ByVal inner As System.Exception)
            MyBase.New(message, inner)
        End Sub

        Protected Sub New(ByVal info As System.Runtime.Serialization.SerializationInfo, ByVal context As System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
        End Sub

    End Class
    
    ''' <summary>
    ''' Handler signature shared by the Updating and Updated events.
    ''' </summary>
    Public Delegate Sub eaAssetAttachmentUpdateEventHandler(ByVal sender As Object, ByVal e As eaAssetAttachmentEventArgs)
End Class
