Imports System.Text
Imports System.Data.SqlClient
Imports System.Runtime.Serialization
Imports Deklarit.Data
Imports Deklarit.Utils
Imports Utils = Deklarit.Utils


''' <summary>
''' The class eaMobileCheckOutDataAdapter.
''' </summary>
Public Class eaMobileCheckOutDataAdapter
    Implements IDataAdapter
    Implements IeaMobileCheckOutDataAdapter

#Region "Private Declarations"

    ''' <summary>
    ''' The DataSet for update.
    ''' </summary>
    Private eaMobileCheckOutSet As eaMobileCheckOutDataSet

    ''' <summary>
    ''' Deklarit Data Access Helper Variable to hold a transaction object
    ''' </summary>
    Private daCurrentTransaction As IDbTransaction


    ''' <summary>
    ''' The data row for insert/update/delete.
    ''' </summary>
    Private roweaMobileCheckOut As eaMobileCheckOutDataSet.eaMobileCheckOutRow
    ''' <summary>
    ''' The array parameters to Fill().
    ''' </summary>
    Private fillDataParameters As Data.Common.DbParameter()

    ''' <summary>
    ''' The SQL SELECT String with format
    ''' </summary>
    Private ReadOnly m_SelectString63 As String

#Region "Event Declarations"

    ''' <summary>
    ''' The delegate for eaMobileCheckOut events.
    ''' </summary>
    Public Delegate Sub eaMobileCheckOutUpdateEventHandler( _
        ByVal sender As Object, _
        ByVal e As eaMobileCheckOutEventArgs)

    ''' <summary>
    ''' The event when the data adapter has updated the database.
    ''' </summary>
    Public Event eaMobileCheckOutUpdated As eaMobileCheckOutUpdateEventHandler

    ''' <summary>
    ''' The event when the data adapter is about to update the database.
    ''' </summary>
    Public Event eaMobileCheckOutUpdating As eaMobileCheckOutUpdateEventHandler
#End Region
#End Region


#Region "Private Variable Declarations"

    ''' <summary>
    ''' The level record found.
    ''' </summary>
    Private RcdFound63 As Short

    ''' <summary>
    ''' Is Modified level.
    ''' </summary>
    Private IsModified As Short

    ''' <summary>
    ''' Record Count For GetRecordCount
    ''' </summary>
    Private recordCount As Integer

    ''' <summary>
    ''' The dynamic SQL for Scanning
    ''' </summary>
    Private scmdbuf As String

    ''' <summary>
    ''' The where string
    ''' </summary>
    Private m_WhereString As String

    ' Whether the current row is to be deleted
    Private _Gxremove As Boolean

    ''' <summary>
    ''' The Deklarit Data Store Helper.
    ''' </summary>
    Private dsDefault As DataStore

    ''' <summary>
    ''' The Resource Manager.
    ''' </summary>
    Private resourceManager As Resources.ResourceManager

    ''' <summary>
    ''' The Table Resource Manager
    ''' </summary>
    Private resourceManagerTables As Resources.ResourceManager

    ' Declaration of variables to hold the current connection
    Private connDefault As ReadWriteConnection

    ''' <summary>
    ''' The connection to be use to retrieve eaMobileCheckOut data in eaMobileCheckOutDS.
    ''' </summary>
    Private cmeaMobileCheckOutSelect1 As ReadWriteCommand

    ''' <summary>
    ''' The Data Reader of eaMobileCheckOut data in eaMobileCheckOutDS.
    ''' </summary>
    Private eaMobileCheckOutSelect1 As IDataReader

    ''' <summary>
    ''' The connection to be use to retrieve eaMobileCheckOut data in eaMobileCheckOutDS.
    ''' </summary>
    Private cmeaMobileCheckOutSelect2 As ReadWriteCommand

    ''' <summary>
    ''' The Data Reader of eaMobileCheckOut data in eaMobileCheckOutDS.
    ''' </summary>
    Private eaMobileCheckOutSelect2 As IDataReader

    ''' <summary>
    ''' The connection to be use to retrieve eaMobileCheckOut data in eaMobileCheckOutDS.
    ''' </summary>
    Private cmeaMobileCheckOutSelect5 As ReadWriteCommand

    ''' <summary>
    ''' The Data Reader of eaMobileCheckOut data in eaMobileCheckOutDS.
    ''' </summary>
    Private eaMobileCheckOutSelect5 As IDataReader

    ''' <summary>
    ''' The current data row state.
    ''' </summary>
    Private Gx_mode As StatementType

    ''' <summary>
    ''' Statement Mode
    ''' </summary>
    Private sMode63 As StatementType

    ''' <summary>
    ''' MobileCheckOutAssetNo original value
    ''' </summary>
    Private m__MobileCheckOutAssetNoOriginal As Object

    ''' <summary>
    ''' MobileCheckOutDueDate original value
    ''' </summary>
    Private m__MobileCheckOutDueDateOriginal As Object

    ''' <summary>
    ''' MobileCheckOutScannedDate original value
    ''' </summary>
    Private m__MobileCheckOutScannedDateOriginal As Object

    ''' <summary>
    ''' ContactID original value
    ''' </summary>
    Private m__ContactIDOriginal As Object


#End Region


#Region "Public Properties"
    ''' <summary>
    ''' Constructs eaMobileCheckOutDataAdapter instance.
    ''' </summary>
    Public Sub New()
        ' Initialize the load and scan string here 
        ' since the fields can be different for partial table
        m_SelectString63 = "TM1.[MobileCheckOutID], TM1.[MobileCheckOutAssetNo], TM1.[MobileCheckOutDueDate], TM1.[MobileCheckOutScannedDate], TM1.[ContactID]"

    End Sub

    ''' <summary>
    ''' Every public entry point calls this, so each call gets a fresh DataStore and resource
    ''' managers. The new empty dataset is replaced by the caller's dataset right after.
    ''' </summary>
    Private Sub InitializeMembers()
        eaMobileCheckOutSet = New eaMobileCheckOutDataSet()
        Initialize()
        ' Initialize data store object
        dsDefault = New DataStore( _
            New SqlServer2005Handler, _
            "System.Data.SqlClient", _
            Configuration.ConnectionString, _
            DeklaritTransaction.TransactionSlotName)
    End Sub

    ''' <summary>
    ''' The transaction object
    ''' </summary>
    Public Property Transaction() As IDbTransaction
        Get
            ' When set, it is passed to GetReadWriteConnection on every call.
            Return daCurrentTransaction
        End Get
        Set(ByVal Value As IDbTransaction)
            daCurrentTransaction = Value
        End Set
    End Property
#End Region

#Region "System.Data.IDataAdapter Implementation"
    Public Property MissingMappingAction() As MissingMappingAction Implements System.Data.IDataAdapter.MissingMappingAction
        Get
            ' Fixed value; the setter ignores what it is given.
            Return System.Data.MissingMappingAction.Passthrough
        End Get
        Set(ByVal Value As MissingMappingAction)
            ' Nop
        End Set
    End Property

    Public Property MissingSchemaAction() As MissingSchemaAction Implements System.Data.IDataAdapter.MissingSchemaAction
        Get
            ' Fixed value; the setter ignores what it is given.
            Return System.Data.MissingSchemaAction.Ignore
        End Get
        Set(ByVal Value As MissingSchemaAction)
            ' nop
        End Set
    End Property

    Public ReadOnly Property TableMappings() As ITableMappingCollection Implements System.Data.IDataAdapter.TableMappings
        Get
            ' A new empty collection is returned on every call, so mappings added to it are not
            ' kept.
            Return New Data.Common.DataTableMappingCollection
        End Get
    End Property

    Public Overloads Overridable Function FillSchema(ByVal dataSet As DataSet, ByVal schemaType As System.Data.SchemaType) As DataTable() Implements System.Data.IDataAdapter.FillSchema
        ' Add a table to the schema dataset given
        Dim schemaTable(dataSet.Tables.Count - 1) As DataTable
        dataSet.Tables.CopyTo(schemaTable, 0)
        Return schemaTable
    End Function
#End Region

#Region "FillByPrimaryKey"
    ''' <summary>
    ''' Fills the eaMobileCheckOutBy the Primary Key.
    ''' </summary>
    ''' <param name="dataSet">The DataSet to be filled.</param>
    ''' <param name="dataRecord">The data row contains the Primary Key to be used to fill the DataSet.</param>
    ''' <returns>The number of row filled</returns>
    Public Overloads Overridable Function Fill( _
                ByVal dataSet As eaMobileCheckOutDataSet, _
                ByVal dataRecord As IDataRecord) As Integer
        ' The record must hold a MobileCheckOutID column that converts to Int64.
        Return Fill(dataSet, CType(dataRecord("MobileCheckOutID"), Int64))
    End Function

    Public Overloads Overridable Function Fill( _
            ByVal dataSet As eaMobileCheckOutDataSet, _
            ByVal dataRecord As DataRow) As Integer
        Return Fill(dataSet, CType(dataRecord("MobileCheckOutID"), Int64))
    End Function

    ''' <summary>
    ''' Fills the eaMobileCheckOutBy the Primary Key.
    ''' </summary>
    ''' <param name="dataSet">The DataSet to be filled.</param>
    ''' <param name="mobileCheckOutID">A valid MobileCheckOutID value.</param>
    ''' <returns>The number of row filled</returns>
    Public Overloads Overridable Function Fill( _
            ByVal dataSet As eaMobileCheckOutDataSet, _
            ByVal mobileCheckOutID As Int64) As Integer Implements IeaMobileCheckOutDataAdapter.Fill
        If Not FillByMobileCheckOutID(dataSet, mobileCheckOutID) Then
            Throw New eaMobileCheckOutNotFoundException(String.Format(Globalization.CultureInfo.InvariantCulture, resourceManager.GetString("inex"), resourceManagerTables.GetString("eaMobileCheckOut")))
        End If
        ' Returns 0 in every case. A missing key is signalled by
        ' eaMobileCheckOutNotFoundException, not by the count.
        Return 0
    End Function

#End Region

#Region "Fill"
    ''' <summary>
    ''' Fills the eaMobileCheckOutdata in eaMobileCheckOutDS.
    ''' </summary>
    ''' <param name="dataSet">The DataSet to be filled.</param>
    ''' <returns>The number of rows filled.</returns>
    Public Overloads Overridable Function Fill( _
            ByVal dataSet As eaMobileCheckOutDataSet) As Integer Implements IeaMobileCheckOutDataAdapter.Fill

        If Not (Me.fillDataParameters Is Nothing) Then
            ' This path needs Value set on the parameter from GetFillParameters. A Nothing value
            ' throws NullReferenceException, and a non-numeric value throws FormatException from
            ' Int64.Parse.
            Fill(dataSet, Int64.Parse(Me.fillDataParameters(0).Value.ToString))
        Else
            Try
                InitializeMembers()
                ' Initialize all connection 
                connDefault = dsDefault.GetReadWriteConnection(Me.daCurrentTransaction)
                Me.eaMobileCheckOutSet = dataSet

                LoadChildEamobilecheckout(0, -1)
                dataSet.AcceptChanges()
            Finally
                Cleanup()
            End Try
        End If
        Return 0
    End Function

#End Region

#Region "FillByPrimaryKey"
    ''' <summary>
    ''' Fills the eaMobileCheckOutData.
    ''' </summary>
    ''' <param name="dataSet">The DataSet to be filled.</param>
    ''' <param name="mobileCheckOutID">A valid value of MobileCheckOutID.</param>
    ''' <returns>The flag whether the DataSet is filled</returns>
    Public Overloads Overridable Function FillByMobileCheckOutID( _
            ByVal dataSet As eaMobileCheckOutDataSet, _
            ByVal mobileCheckOutID As Int64) As Boolean Implements IeaMobileCheckOutDataAdapter.FillByMobileCheckOutID

        InitializeMembers()
        ' Initialize all connection 
        connDefault = dsDefault.GetReadWriteConnection(Me.daCurrentTransaction)

        Me.eaMobileCheckOutSet = dataSet

        ' Create a blank record
        Me.roweaMobileCheckOut = Me.eaMobileCheckOutSet.eaMobileCheckOut.NeweaMobileCheckOutRow()

        ' Load the row keys
        Me.roweaMobileCheckOut.MobileCheckOutID = mobileCheckOutID

        ' The key was placed in a blank row that is not added to the table. If the key exists,
        ' that row is filled and added as the loaded row; if not, it is discarded.
        Try
            LoadByMobileCheckOutID(0, -1)
            dataSet.AcceptChanges()
        Finally
            Cleanup()
        End Try
        ' Return record found or not as boolean
        If RcdFound63 = 0 Then
            ' RcdFound63 is read after Cleanup. It is 1 when the key scan loaded a row and 0 when
            ' none matched.
            Return False
        End If
        Return True
    End Function

#End Region

#Region "FillByForeignKey"

#Region "By ContactID"
    ''' <summary>
    ''' Fills the eaMobileCheckOutdata.
    ''' </summary>
    ''' <param name="dataSet">The DataSet to be filled.</param>
    ''' <param name="contactID">The value of contactID parameter.</param>
    ''' <returns>The number of row filled.</returns>	
    Public Overloads Overridable Function FillByContactID( _
                ByVal dataSet As eaMobileCheckOutDataSet, _
                ByVal contactID As Int64) As Integer Implements IeaMobileCheckOutDataAdapter.FillByContactID
        InitializeMembers()
        ' Initialize all connection 
        connDefault = dsDefault.GetReadWriteConnection(Me.daCurrentTransaction)

        Me.eaMobileCheckOutSet = dataSet

        ' Create a blank record
        Me.roweaMobileCheckOut = Me.eaMobileCheckOutSet.eaMobileCheckOut.NeweaMobileCheckOutRow()

        ' Load the row keys
        Me.roweaMobileCheckOut.ContactID = contactID

        Try
            LoadByContactID(0, -1)
            dataSet.AcceptChanges()
        Finally
            Cleanup()
        End Try
        Return 0
    End Function
    ''' <summary>
    ''' Fills the eaMobileCheckOut data for the specified page index.
    ''' </summary>
    ''' <param name="dataSet">The DataSet to be filled.</param>
    ''' <param name="maxRows">Number of rows per page.</param>
    ''' <param name="startRow">The starting record's index.</param>
    ''' <param name="contactID">The value of contactID parameter.</param>
    ''' <returns>The number of row filled.</returns>
    Public Overloads Overridable Function FillPageByContactID( _
                    ByVal dataSet As eaMobileCheckOutDataSet, _
                    ByVal contactID As Int64, _
                    ByVal startRow As Int32, _
                    ByVal maxRows As Int32 _
                   ) As Integer Implements IeaMobileCheckOutDataAdapter.FillPageByContactID
        InitializeMembers()
        ' Initialize all connection 
        connDefault = dsDefault.GetReadWriteConnection(Me.daCurrentTransaction)

        Me.eaMobileCheckOutSet = dataSet

        ' Create a blank record
        Me.roweaMobileCheckOut = Me.eaMobileCheckOutSet.eaMobileCheckOut.NeweaMobileCheckOutRow()

        ' Load the row keys
        Me.roweaMobileCheckOut.ContactID = contactID

        Try
            ' startRow and maxRows follow the paging rules of ScanByContactID. A maxRows below 0
            ' loads every row for the contact.
            LoadByContactID(startRow, maxRows)
            dataSet.AcceptChanges()
        Finally
            Cleanup()
        End Try
        Return 0
    End Function

    ''' <summary>
    ''' Gets total record count by ContactID
    ''' </summary>
    ''' <returns>The record count in integer</returns>	
    Public Overridable Function GetRecordCountByContactID(ByVal contactID As Int64) As Integer Implements IeaMobileCheckOutDataAdapter.GetRecordCountByContactID
        Dim cnt As Integer
        Try
            InitializeMembers()
            cnt = GetInternalRecordCountByContactID(contactID)
        Finally
            Cleanup()
        End Try

        Return cnt
    End Function

    ''' <summary>
    ''' Takes its own connection. The caller wraps it in InitializeMembers and Cleanup.
    ''' </summary>
    Private Function GetInternalRecordCountByContactID(ByVal contactID As Int64) As Integer
        ' Initialize all connection 
        connDefault = dsDefault.GetReadWriteConnection(Me.daCurrentTransaction)

        Dim isDBNull As Boolean

        ' NOLOCK reads uncommitted rows, so the count can include rows that another transaction
        ' later rolls back.
        cmeaMobileCheckOutSelect1 = connDefault.GetCommand( _
            "SELECT COUNT(*) FROM [eaMobileCheckOut] WITH (NOLOCK) WHERE [ContactID] = @ContactID ", _
            False)

        ' Parameters are added only when the command has none, so a command returned with
        ' parameters already in place is reused. Their order must match the SetParameter indexes.
        isDBNull = (cmeaMobileCheckOutSelect1.IDbCommand.Parameters.Count = 0)
        If (isDBNull) Then
            cmeaMobileCheckOutSelect1.IDbCommand.Parameters.Add( _
              dsDefault.GetDbParameter("@ContactID", DbType.Int64))
        End If
        cmeaMobileCheckOutSelect1.SetParameter(0, contactID)

        eaMobileCheckOutSelect1 = cmeaMobileCheckOutSelect1.FetchData()
        isDBNull = eaMobileCheckOutSelect1.IsDBNull(0)
        If (isDBNull) Then
            Me.recordCount = 0
        Else
            Me.recordCount = eaMobileCheckOutSelect1.GetInt32(0)
        End If
        eaMobileCheckOutSelect1.Close()

        Return Me.recordCount
    End Function
#End Region

#End Region


#Region "Fill"
    ''' <summary>
    ''' Fills the eaMobileCheckOutDataset through the Data Adapter.
    ''' </summary>
    ''' <param name="dataSet">The DataSet required to be filled.</param>
    ''' <returns>The number of row filled in (-1 if not applicable).</returns>
    Public Overloads Overridable Function Fill(ByVal dataSet As DataSet) As Integer Implements IDataAdapter.Fill, IeaMobileCheckOutDataAdapter.Fill

        ' TryCast gives Nothing when dataSet is a DataSet of another type; it is then filled by a merge.
        Me.eaMobileCheckOutSet = TryCast(dataSet, eaMobileCheckOutDataSet)
        If Not (Me.eaMobileCheckOutSet Is Nothing) Then
            ' Fill from dataset to eaMobileCheckOutSet
            Return Fill(Me.eaMobileCheckOutSet)
        Else
            Me.eaMobileCheckOutSet = New eaMobileCheckOutDataSet()

            Fill(Me.eaMobileCheckOutSet)

            dataSet.Merge(Me.eaMobileCheckOutSet)

        End If

        Return 0
    End Function

    ''' <summary>
    ''' Fills the eaMobileCheckOutpage given the startRow and maxRows.
    ''' </summary>
    ''' <param name="dataSet">The DataSet to be filled.</param>
    ''' <param name="maxRows">Number of rows per page.</param>
    ''' <param name="startRow">The starting record's index.</param>
    ''' <returns>The number of row filled.</returns>
    Public Overloads Overridable Function FillPage(ByVal dataSet As eaMobileCheckOutDataSet, _
        ByVal startRow As Int32, _
        ByVal maxRows As Int32 _
       ) As Integer Implements IeaMobileCheckOutDataAdapter.FillPage


        InitializeMembers()
        ' Initialize all connection 
        connDefault = dsDefault.GetReadWriteConnection(Me.daCurrentTransaction)

        Me.eaMobileCheckOutSet = dataSet
        Try

            LoadChildEamobilecheckout(startRow, maxRows)

            dataSet.AcceptChanges()
        Finally
            ' Close the connection 

            Cleanup()
        End Try

        Return 0
    End Function

    ''' <summary>
    ''' Gets member Fill command parameter as an array of IDataParameter
    ''' </summary>
    ''' <returns>An array of IDataParameter</returns>
    Public Overridable Function GetFillParameters() As System.Data.IDataParameter() Implements System.Data.IDataAdapter.GetFillParameters
        If (Me.fillDataParameters Is Nothing) Then

            Dim factory As Data.Common.DbProviderFactory
            Dim parameter As Data.Common.DbParameter
            factory = Data.Common.DbProviderFactories.GetFactory("System.Data.SqlClient")

            ' Declare Parameter


            parameter = factory.CreateParameter
            ' Fill(dataSet) reads element 0 of this array as the MobileCheckOutID key. The array
            ' is built once and then reused.
            parameter.ParameterName = "MobileCheckOutID"
            parameter.DbType = DbType.Int64
            Me.fillDataParameters = New Data.Common.DbParameter() {parameter}

        End If
        Return Me.fillDataParameters
    End Function


#End Region

    ''' <summary>
    ''' Gets total record count
    ''' </summary>
    ''' <returns>The record count in integer</returns>	
    Public Overridable Function GetRecordCount() As Integer Implements IeaMobileCheckOutDataAdapter.GetRecordCount

        Dim cnt As Integer
        Try
            InitializeMembers()
            cnt = GetInternalRecordCount()
        Finally
            Cleanup()
        End Try


        Return cnt
    End Function

    Private Function GetInternalRecordCount() As Integer
        ' Initialize all connection 
        connDefault = dsDefault.GetReadWriteConnection(Me.daCurrentTransaction)

        Dim isDBNull As Boolean

        cmeaMobileCheckOutSelect2 = connDefault.GetCommand( _
            "SELECT COUNT(*) FROM [eaMobileCheckOut] WITH (NOLOCK) ", _
            False)

        eaMobileCheckOutSelect2 = cmeaMobileCheckOutSelect2.FetchData()
        isDBNull = eaMobileCheckOutSelect2.IsDBNull(0)
        If (isDBNull) Then
            Me.recordCount = 0
        Else
            Me.recordCount = eaMobileCheckOutSelect2.GetInt32(0)
        End If
        eaMobileCheckOutSelect2.Close()

        Return Me.recordCount
    End Function

#Region "Fill data"
#End Region


#Region "Update"

    ''' <summary>
    ''' Updates the database according to the content of the dataset given. Inserts new record in the database and updates or deletes the existing ones.
    ''' </summary>
    ''' <param name="dataSet">The DataSet required to be sent to update eaMobileCheckOutdata to the database.</param>
    ''' <returns>The number of row updated.</returns>
    Public Overridable Function Update(ByVal dataSet As DataSet) As Integer Implements IeaMobileCheckOutDataAdapter.Update, IDataAdapter.Update
        InitializeMembers()
        ' Initialize the instance variable of the dataset
        Me.eaMobileCheckOutSet = CType(dataSet, eaMobileCheckOutDataSet)

        ' Initialize connection 
        connDefault = dsDefault.GetReadWriteConnection(Me.daCurrentTransaction)

        ' A Nothing dataset is rejected with ArgumentException. A DataSet of another type fails
        ' with InvalidCastException at the cast above.
        If Not (Me.eaMobileCheckOutSet Is Nothing) Then
            Try
                connDefault.BeginTransaction()
                For Each currentRowEamobilecheckout As eaMobileCheckOutDataSet.eaMobileCheckOutRow In Me.eaMobileCheckOutSet.eaMobileCheckOut
                    Me.roweaMobileCheckOut = currentRowEamobilecheckout
                    ' Unchanged rows issue no SQL and raise no events.
                    If Helpers.IsRowChanged(Me.roweaMobileCheckOut) Then
                        ReadRowEamobilecheckout()
                        If (Me.roweaMobileCheckOut.RowState = DataRowState.Added) Then
                            InsertEamobilecheckout()
                        Else
                            If (Me._Gxremove) Then
                                Delete()
                            Else
                                UpdateEamobilecheckout()
                            End If
                        End If
                    End If
                Next
                ' Accepts changes only after every changed row has run without an exception.
                ' Commit comes first, so the row states are reset only after the database commits.
                connDefault.Commit()
                dataSet.AcceptChanges()
            Catch e As Exception
                ' Any failure on any row undoes all rows of this call and rethrows. The dataset
                ' keeps its pending changes.
                connDefault.Rollback()
                Throw e
            Finally
                Cleanup()
            End Try
        Else
            Cleanup()
            Throw New ArgumentException(Me.resourceManager.GetString("nulldset"))
        End If
        Return 0
    End Function

#End Region

#Region "Load Methods"

    ''' <summary>
    ''' Loads a row (a record in the eaMobileCheckOutTable).
    ''' </summary>
    Private Sub LoadRowEamobilecheckout()
        ' Add the row data in eaMobileCheckOutDS.
        AddRowEamobilecheckout()
    End Sub
    '*** Start of Level Eamobilecheckout

    ''' <summary>
    ''' Reads value of each field in the eaMobileCheckOut table 
    ''' and set the state of the fields based on the current statement.
    ''' </summary>
    Private Sub ReadRowEamobilecheckout()
        Gx_mode = Utils.Mode.FromRowState(Me.roweaMobileCheckOut.RowState)

        If Not (Me.roweaMobileCheckOut.RowState = DataRowState.Deleted) Then
            ' Trims values before the statement runs and before originals are taken for added
            ' rows. The due date loses its time, so 14:35:20 becomes 00:00:00 on the same day. The
            ' scan date loses milliseconds, so 14:35:20.789 becomes 14:35:20.000. Deleted rows are
            ' skipped because their current values cannot be read.
            Me.roweaMobileCheckOut("MobileCheckOutDueDate") = Utils.DateTimeUtil.ResetTimeObject(Me.roweaMobileCheckOut("MobileCheckOutDueDate"))
            Me.roweaMobileCheckOut("MobileCheckOutScannedDate") = Utils.DateTimeUtil.ResetMillisecondsObject(Me.roweaMobileCheckOut("MobileCheckOutScannedDate"))
        End If

        ' Set the using variable values
        If Not (Me.roweaMobileCheckOut.RowState = DataRowState.Added) Then
            ' These original values feed the concurrency check. An added row has no Original
            ' version, so its current values are used in the Else branch.
            Me.m__MobileCheckOutAssetNoOriginal = Me.roweaMobileCheckOut("MobileCheckOutAssetNo", DataRowVersion.Original)
            Me.m__MobileCheckOutDueDateOriginal = Me.roweaMobileCheckOut("MobileCheckOutDueDate", DataRowVersion.Original)
            Me.m__MobileCheckOutScannedDateOriginal = Me.roweaMobileCheckOut("MobileCheckOutScannedDate", DataRowVersion.Original)
            Me.m__ContactIDOriginal = Me.roweaMobileCheckOut("ContactID", DataRowVersion.Original)
        Else
            Me.m__MobileCheckOutAssetNoOriginal = Me.roweaMobileCheckOut("MobileCheckOutAssetNo")
            Me.m__MobileCheckOutDueDateOriginal = Me.roweaMobileCheckOut("MobileCheckOutDueDate")
            Me.m__MobileCheckOutScannedDateOriginal = Me.roweaMobileCheckOut("MobileCheckOutScannedDate")
            Me.m__ContactIDOriginal = Me.roweaMobileCheckOut("ContactID")
        End If

        ' Retrieve inforamtion whether it is deleted
        Me._Gxremove = (Me.roweaMobileCheckOut.RowState = DataRowState.Deleted)
        If (Me._Gxremove) Then
            ' A deleted row only exposes its original values. The clone gives the delete code a
            ' row whose fields, such as MobileCheckOutID, can still be read.
            Me.roweaMobileCheckOut = CType(Utils.DataSetUtil.CloneOriginalDataRow(Me.roweaMobileCheckOut), eaMobileCheckOutDataSet.eaMobileCheckOutRow)
        End If
    End Sub

    ''' <summary>
    ''' Validates the all foreign keys constraints of table eaMobileCheckOut, 
    ''' throws an exception when there is an error.
    ''' </summary>
    Private Sub CheckIntegrityErrorsEamobilecheckout()
        Dim cmdxContactsSelect As ReadWriteCommand = _
            connDefault.GetCommand( _
                "SELECT [ContactID] FROM [xContacts] WITH (NOLOCK) WHERE [ContactID] = @ContactID ", _
                False)
        Dim drxContactsSelect As IDataReader
        Dim isDBNull As Boolean

        isDBNull = (cmdxContactsSelect.IDbCommand.Parameters.Count = 0)
        If (isDBNull) Then
            cmdxContactsSelect.IDbCommand.Parameters.Add( _
                dsDefault.GetDbParameter("@ContactID", DbType.Int64))
        End If

        cmdxContactsSelect.SetParameter(0, Me.roweaMobileCheckOut("ContactID"))

        drxContactsSelect = cmdxContactsSelect.FetchData()
        If Not cmdxContactsSelect.HasMoreRows Then
            drxContactsSelect.Close()
            Throw New xContactsForeignKeyNotFoundException(String.Format(Globalization.CultureInfo.InvariantCulture, resourceManager.GetString("inex"), resourceManagerTables.GetString("xContacts")))
        End If
        drxContactsSelect.Close()

        ' This method never returns normally. It throws xContactsForeignKeyNotFoundException when
        ' no xContacts row has the row's ContactID, and ForeignKeyNotFoundException otherwise.
        Throw New ForeignKeyNotFoundException(Me.resourceManager.GetString("refinterror"))
    End Sub


    ''' <summary>
    ''' Get the record of eaMobileCheckOuttable 
    ''' to update the eaMobileCheckOutDS.
    ''' </summary>
    Private Sub GetByPrimaryKey()

        ' Declare Command Object to GetByUsingPrimaryKey
        Dim cmdUsingPrimaryKey As ReadWriteCommand = _
            connDefault.GetCommand( _
                "SELECT [MobileCheckOutID], [MobileCheckOutAssetNo], [MobileCheckOutDueDate], [MobileCheckOutScannedDate], [ContactID] FROM [eaMobileCheckOut] WITH (NOLOCK) WHERE [MobileCheckOutID] = @MobileCheckOutID ", _
                False)
        Dim drEamobilecheckoutSelectUsingPrimaryKey As IDataReader

        ' Check whether the parameter is defined, if not add it to the collection
        Dim isDBNull As Boolean
        isDBNull = (cmdUsingPrimaryKey.IDbCommand.Parameters.Count = 0)
        If (isDBNull) Then
            cmdUsingPrimaryKey.IDbCommand.Parameters.Add( _
                dsDefault.GetDbParameter("@MobileCheckOutID", DbType.Int64))
        End If
        ' Execute query to get record through the connection.
        cmdUsingPrimaryKey.SetParameter(0, roweaMobileCheckOut("MobileCheckOutID"))

        drEamobilecheckoutSelectUsingPrimaryKey = cmdUsingPrimaryKey.FetchData()
        ' Fills the connection's result to eaMobileCheckOutDS.

        isDBNull = cmdUsingPrimaryKey.HasMoreRows
        If (isDBNull) Then
            RcdFound63 = 1
            Me.roweaMobileCheckOut("MobileCheckOutID") = dsDefault.Db.GetInt64(drEamobilecheckoutSelectUsingPrimaryKey, 0)
            Me.roweaMobileCheckOut("MobileCheckOutAssetNo") = dsDefault.Db.GetString(drEamobilecheckoutSelectUsingPrimaryKey, 1)
            Me.roweaMobileCheckOut("MobileCheckOutDueDate") = dsDefault.Db.GetDateTime(drEamobilecheckoutSelectUsingPrimaryKey, 2)
            Me.roweaMobileCheckOut("MobileCheckOutScannedDate") = dsDefault.Db.GetDateTime(drEamobilecheckoutSelectUsingPrimaryKey, 3)
            Me.roweaMobileCheckOut("ContactID") = dsDefault.Db.GetInt64(drEamobilecheckoutSelectUsingPrimaryKey, 4)
            Me.sMode63 = Me.Gx_mode
            Me.Gx_mode = StatementType.Select
            Me.Gx_mode = Me.sMode63
        Else
            RcdFound63 = 0
        End If

        drEamobilecheckoutSelectUsingPrimaryKey.Close()

    End Sub

    ''' <summary>
    ''' Validates the record before get updated. Throws an exception when the record is changed or not found. 
    ''' </summary>
    ''' <remarks>Called before the update event occured.</remarks>
    Private Sub CheckOptimisticConcurrencyEamobilecheckout()
        ' Inserts have no stored row to compare against. Update and delete re-read the row inside
        ' the open transaction first.
        If (Me.Gx_mode <> StatementType.Insert) Then
            ' Declare Command Object to use GetOptimisticConcurrencyCheck
            Dim cmdGetOptimisticConcurrencyCheck As ReadWriteCommand = _
                    connDefault.GetCommand( _
                        "SELECT [MobileCheckOutID], [MobileCheckOutAssetNo], [MobileCheckOutDueDate], [MobileCheckOutScannedDate], [ContactID] FROM [eaMobileCheckOut] WITH (UPDLOCK) WHERE [MobileCheckOutID] = @MobileCheckOutID ", _
                        False)
            Dim drEamobilecheckoutGetOptimisticConcurrencyCheck As IDataReader

            ' Validates whether parameter is defined, if not add it to the collection
            Dim isDBNull As Boolean
            isDBNull = (cmdGetOptimisticConcurrencyCheck.IDbCommand.Parameters.Count = 0)
            If (isDBNull) Then
                cmdGetOptimisticConcurrencyCheck.IDbCommand.Parameters.Add( _
                    dsDefault.GetDbParameter("@MobileCheckOutID", DbType.Int64))
            End If
            ' Execute query.
            cmdGetOptimisticConcurrencyCheck.SetParameter(0, Me.roweaMobileCheckOut("MobileCheckOutID"))

            ' UPDLOCK keeps an update lock on the read row until the transaction ends. This stops
            ' another writer from changing it between this check and the statement that follows.
            drEamobilecheckoutGetOptimisticConcurrencyCheck = cmdGetOptimisticConcurrencyCheck.FetchData()

            ' Validates if the record is locked then throw an exception
            isDBNull = cmdGetOptimisticConcurrencyCheck.Locked
            ' A locked row ends the whole Update with DataLockedException, before any comparison.
            If (isDBNull) Then
                drEamobilecheckoutGetOptimisticConcurrencyCheck.Close()
                Throw New eaMobileCheckOutDataLockedException(String.Format(Globalization.CultureInfo.InvariantCulture, resourceManager.GetString("lock"), resourceManagerTables.GetString("eaMobileCheckOut")))
            End If
            ' Validates if the record is changed then throw an exception
            If (Not cmdGetOptimisticConcurrencyCheck.HasMoreRows) OrElse _
                (Not Utils.StringUtil.ObjectStringEquals(m__MobileCheckOutAssetNoOriginal, dsDefault.Db.GetString(drEamobilecheckoutGetOptimisticConcurrencyCheck, 1))) OrElse _
                (Not Utils.DateTimeUtil.ObjectDateEquals(m__MobileCheckOutDueDateOriginal, dsDefault.Db.GetDateTime(drEamobilecheckoutGetOptimisticConcurrencyCheck, 2))) OrElse _
                (Not Utils.DateTimeUtil.ObjectDateTimeEquals(m__MobileCheckOutScannedDateOriginal, dsDefault.Db.GetDateTime(drEamobilecheckoutGetOptimisticConcurrencyCheck, 3))) OrElse _
                (Not m__ContactIDOriginal.Equals(dsDefault.Db.GetInt64(drEamobilecheckoutGetOptimisticConcurrencyCheck, 4))) _
                 Then
                ' Reached when the row is gone or any of the four columns differs from its
                ' original value. The due date is compared as a date only; the scan date is
                ' compared as a full date and time.
                drEamobilecheckoutGetOptimisticConcurrencyCheck.Close()
                Throw New eaMobileCheckOutDataChangedException(String.Format(Globalization.CultureInfo.InvariantCulture, resourceManager.GetString("waschg"), resourceManagerTables.GetString("eaMobileCheckOut")))
            End If
            drEamobilecheckoutGetOptimisticConcurrencyCheck.Close()
        End If


    End Sub

#End Region

#Region "Insert Methods"


    ''' <summary>
    ''' Inserts a record into eaMobileCheckOut table.
    ''' </summary>
    Private Sub InsertEamobilecheckout()

        CheckOptimisticConcurrencyEamobilecheckout()
        ' After Confirm Events
        AfterConfirmEamobilecheckout()

        ' Prepare SQL String to insert to the database.
        Dim cmdInsert As ReadWriteCommand = _
            connDefault.GetCommand("INSERT INTO [eaMobileCheckOut] ([MobileCheckOutAssetNo], [MobileCheckOutDueDate], [MobileCheckOutScannedDate], [ContactID]) VALUES (@MobileCheckOutAssetNo, @MobileCheckOutDueDate, @MobileCheckOutScannedDate, @ContactID); SELECT SCOPE_IDENTITY()", False)
        ' Set Insert Parameters
        Dim drEamobilecheckoutInsert As IDataReader
        Dim isDBNull As Boolean

        ' Initialize parameter for insert
        isDBNull = cmdInsert.IDbCommand.Parameters.Count = 0
        If (isDBNull) Then
            cmdInsert.IDbCommand.Parameters.Add( _
                dsDefault.GetDbParameter("@MobileCheckOutAssetNo", DbType.String, 50))
            cmdInsert.IDbCommand.Parameters.Add( _
                dsDefault.GetDbParameter("@MobileCheckOutDueDate", DbType.Date))
            cmdInsert.IDbCommand.Parameters.Add( _
                dsDefault.GetDbParameter("@MobileCheckOutScannedDate", DbType.DateTime))
            cmdInsert.IDbCommand.Parameters.Add( _
                dsDefault.GetDbParameter("@ContactID", DbType.Int64))
        End If

        ' Execute Insert
        cmdInsert.ErrorMask = cmdInsert.ErrorMask Or ErrorMask.IgnoreMissingConstraint 'force to accept missing constraint

        ' With these bits set, a missing reference or duplicate key is reported through
        ' ForeignKeyError and DupKey, which the code reads after execution.
        cmdInsert.ErrorMask = cmdInsert.ErrorMask Or ErrorMask.IgnoreDupKey 'force to accept duplicate key

        ' Indexes match the order the parameters were added above. The date setters write the
        ' already trimmed values.
        cmdInsert.SetParameter(0, Me.roweaMobileCheckOut("MobileCheckOutAssetNo"))
        cmdInsert.SetParameterDateObject(1, Me.roweaMobileCheckOut("MobileCheckOutDueDate"))
        cmdInsert.SetParameterDateTimeObject(2, Me.roweaMobileCheckOut("MobileCheckOutScannedDate"))
        cmdInsert.SetParameter(3, Me.roweaMobileCheckOut("ContactID"))

        drEamobilecheckoutInsert = cmdInsert.FetchData()
        ' Dklcheck: An error when missing and record will be insert or update to dataset

        isDBNull = cmdInsert.ForeignKeyError OrElse cmdInsert.DupKey
        ' SCOPE_IDENTITY() returns a numeric value, hence GetDecimal and the conversion to Int64.
        ' It reports only the identity made in this scope, so identities from triggers are not
        ' picked up. The new key is written back into the row.
        If Not isDBNull Then
            'Start: Get MobileCheckOutID value
            Me.roweaMobileCheckOut.MobileCheckOutID = Convert.ToInt64(drEamobilecheckoutInsert.GetDecimal(0))
            'End: Get MobileCheckOutID value
        End If
        drEamobilecheckoutInsert.Close()

        ' A failed reference on insert always ends in an exception from
        ' CheckIntegrityErrorsEamobilecheckout.
        If (cmdInsert.ForeignKeyError) Then CheckIntegrityErrorsEamobilecheckout()
        ' Raised inside the open transaction. A later row that fails still rolls this insert back
        ' after listeners were told it happened.
        OneaMobileCheckOutUpdated(New eaMobileCheckOutEventArgs(Me.roweaMobileCheckOut, StatementType.Insert))


        'Level: Eamobilecheckout End of Level
        EndLevelEamobilecheckout()
    End Sub
#End Region

#Region "Update Methods"

    ''' <summary>
    ''' Updates a record in eaMobileCheckOut table.
    ''' </summary>
    Private Sub UpdateEamobilecheckout()

        CheckOptimisticConcurrencyEamobilecheckout()
        ' After Confirm Events
        AfterConfirmEamobilecheckout()

        ' Prepare SQL String to update to the database. 
        Dim cmdUpdate As ReadWriteCommand = _
            connDefault.GetCommand( _
                "UPDATE [eaMobileCheckOut] SET [MobileCheckOutAssetNo]=@MobileCheckOutAssetNo, [MobileCheckOutDueDate]=@MobileCheckOutDueDate, [MobileCheckOutScannedDate]=@MobileCheckOutScannedDate, [ContactID]=@ContactID  WHERE [MobileCheckOutID] = @MobileCheckOutID", _
                False)

        ' Initialize the parameters for Data Command
        Dim isDBNull As Boolean
        isDBNull = (cmdUpdate.IDbCommand.Parameters.Count = 0)
        If (isDBNull) Then
            cmdUpdate.IDbCommand.Parameters.Add( _
                dsDefault.GetDbParameter("@MobileCheckOutAssetNo", DbType.String, 50))
            cmdUpdate.IDbCommand.Parameters.Add( _
                dsDefault.GetDbParameter("@MobileCheckOutDueDate", DbType.Date))
            cmdUpdate.IDbCommand.Parameters.Add( _
                dsDefault.GetDbParameter("@MobileCheckOutScannedDate", DbType.DateTime))
            cmdUpdate.IDbCommand.Parameters.Add( _
                dsDefault.GetDbParameter("@ContactID", DbType.Int64))
            cmdUpdate.IDbCommand.Parameters.Add( _
                dsDefault.GetDbParameter("@MobileCheckOutID", DbType.Int64))
        End If

        ' Execute Update
        cmdUpdate.ErrorMask = cmdUpdate.ErrorMask Or ErrorMask.IgnoreMissingConstraint 'force to accept missing constraint

        ' Index 4 is the WHERE key and must stay last, matching the order the parameters were
        ' added.
        cmdUpdate.SetParameter(0, Me.roweaMobileCheckOut("MobileCheckOutAssetNo"))
        cmdUpdate.SetParameterDateObject(1, Me.roweaMobileCheckOut("MobileCheckOutDueDate"))
        cmdUpdate.SetParameterDateTimeObject(2, Me.roweaMobileCheckOut("MobileCheckOutScannedDate"))
        cmdUpdate.SetParameter(3, Me.roweaMobileCheckOut("ContactID"))
        cmdUpdate.SetParameter(4, Me.roweaMobileCheckOut("MobileCheckOutID"))
        cmdUpdate.ExecuteStmt()
        If (cmdUpdate.ForeignKeyError) Then CheckIntegrityErrorsEamobilecheckout()
        OneaMobileCheckOutUpdated(New eaMobileCheckOutEventArgs(Me.roweaMobileCheckOut, StatementType.Update))


        'Level: Eamobilecheckout End of Level
        EndLevelEamobilecheckout()
    End Sub
#End Region

#Region "Delete Methods"

    Private Sub Delete()
        ' Set before the check so it is not taken for an insert, and so the Updating event reports
        ' Delete.
        Me.Gx_mode = StatementType.Delete

        CheckOptimisticConcurrencyEamobilecheckout()
        ' After Confirm Events
        AfterConfirmEamobilecheckout()
        ' Initialize the Database handler 
        Dim cmdEamobilecheckoutDelete As ReadWriteCommand = connDefault.GetCommand("DELETE FROM [eaMobileCheckOut]  WHERE [MobileCheckOutID] = @MobileCheckOutID", False)

        ' Initialize the parameters for Data Command

        Dim isDBNull As Boolean
        isDBNull = (cmdEamobilecheckoutDelete.IDbCommand.Parameters.Count = 0)
        If (isDBNull) Then
            cmdEamobilecheckoutDelete.IDbCommand.Parameters.Add( _
                dsDefault.GetDbParameter("@MobileCheckOutID", DbType.Int64))
        End If

        ' Execute Delete
        cmdEamobilecheckoutDelete.ErrorMask = cmdEamobilecheckoutDelete.ErrorMask Or ErrorMask.IgnoreMissingConstraint 'force to accept missing constraint

        cmdEamobilecheckoutDelete.SetParameter(0, Me.roweaMobileCheckOut("MobileCheckOutID"))
        cmdEamobilecheckoutDelete.ExecuteStmt()

        OneaMobileCheckOutUpdated(New eaMobileCheckOutEventArgs(Me.roweaMobileCheckOut, StatementType.Delete))

        ' The row is marked deleted only after the DELETE and the Updated event have run.
        Me.roweaMobileCheckOut.Delete()

        ' The mode is saved and restored around the end-of-level step, so Gx_mode is unchanged
        ' when this returns.
        sMode63 = Me.Gx_mode
        Gx_mode = StatementType.Delete
        EndLevelEamobilecheckout()
        Gx_mode = sMode63

    End Sub
#End Region

#Region "End of Level Methods"

    Private Sub EndLevelEamobilecheckout()
        ' Resets the modified flag after each insert, update or delete.
        IsModified = 0
    End Sub
#End Region

#Region "Scan Methods"


#Region "By MobileCheckOutID"

    Private Sub ScanByMobileCheckOutID(ByVal startRow As Int32, ByVal maxRows As Int32)
        ' The key is read from roweaMobileCheckOut, so callers set MobileCheckOutID on a blank row
        ' first.
        m_WhereString = " WHERE TM1.[MobileCheckOutID] = @MobileCheckOutID"

        ' A negative maxRows means no limit: all matching rows are selected, ordered by key. A
        ' maxRows of 0 with startRow 0 becomes TOP 0, which returns no rows.
        If maxRows >= 0 Then
            If startRow = 0 Then
                scmdbuf = "SELECT TOP " + maxRows.ToString() + "  " + Me.m_SelectString63 + _
                                          "  FROM [eaMobileCheckOut] TM1 WITH (NOLOCK)" + m_WhereString + " ORDER BY" + _
                                           " TM1.[MobileCheckOutID]"
            Else
                ' Paging by row number: DK_PAGENUM starts at 1, so startRow is zero-based and the
                ' page covers startRow+1 to startRow+maxRows. For example, startRow 20 and maxRows
                ' 10 gives rows 21 to 30, ordered by MobileCheckOutID so pages do not overlap.
                ' Only Int32 values are concatenated into the text; the key stays a parameter.
                scmdbuf = " SELECT * FROM ( SELECT  " + Me.m_SelectString63 + ", ROW_NUMBER" + _
                        "() OVER " + " (  " + "ORDER BY TM1.[MobileCheckOutID] ) AS DK_PAGENUM " + _
                        "  FROM [eaMobileCheckOut] TM1 WITH (NOLOCK) " + m_WhereString + " ) AS DK_PAGE" + _
                          " WHERE DK_PAGENUM BETWEEN " + (startRow + 1).ToString() + " AND " + (startRow + maxRows).ToString()
            End If
        Else
            scmdbuf = "SELECT " + Me.m_SelectString63 + " FROM [eaMobileCheckOut] TM1 WITH (NOLOCK)" + _
                                                      m_WhereString + " ORDER BY TM1.[MobileCheckOutID] "
        End If

        cmeaMobileCheckOutSelect5 = connDefault.GetCommand(scmdbuf, False)
        Dim isDBNull As Boolean = _
            cmeaMobileCheckOutSelect5.IDbCommand.Parameters.Count = 0
        If (isDBNull) Then
            cmeaMobileCheckOutSelect5.IDbCommand.Parameters.Add( _
                dsDefault.GetDbParameter("@MobileCheckOutID", DbType.Int64))
        End If

        ' Set Scan SQL Statement Parameters
        cmeaMobileCheckOutSelect5.SetParameter( _
            0, _
            roweaMobileCheckOut("MobileCheckOutID"))
        eaMobileCheckOutSelect5 = cmeaMobileCheckOutSelect5.FetchData()

        ' Execute Scan SQL Statement and read record by record.

        RcdFound63 = 0
        ScanLoadEamobilecheckout()
        LoadDataEamobilecheckout(maxRows)
    End Sub
#End Region


#Region "By ContactID"

    Private Sub ScanByContactID(ByVal startRow As Int32, ByVal maxRows As Int32)
        ' The contact key is read from roweaMobileCheckOut, so callers set ContactID on a blank
        ' row first.
        m_WhereString = " WHERE TM1.[ContactID] = @ContactID"

        If maxRows >= 0 Then
            If startRow = 0 Then
                scmdbuf = "SELECT TOP " + maxRows.ToString() + "  " + Me.m_SelectString63 + _
                                          "  FROM [eaMobileCheckOut] TM1 WITH (NOLOCK)" + m_WhereString + " ORDER BY" + _
                                           " TM1.[MobileCheckOutID]"
            Else
                ' Same row-number paging as the key scan. For example, startRow 40 and maxRows 20
                ' gives contact rows 41 to 60, ordered by MobileCheckOutID.
                scmdbuf = " SELECT * FROM ( SELECT  " + Me.m_SelectString63 + ", ROW_NUMBER" + _
                        "() OVER " + " (  " + "ORDER BY TM1.[MobileCheckOutID] ) AS DK_PAGENUM " + _
                        "  FROM [eaMobileCheckOut] TM1 WITH (NOLOCK) " + m_WhereString + " ) AS DK_PAGE" + _
                          " WHERE DK_PAGENUM BETWEEN " + (startRow + 1).ToString() + " AND " + (startRow + maxRows).ToString()
            End If
        Else
            scmdbuf = "SELECT " + Me.m_SelectString63 + " FROM [eaMobileCheckOut] TM1 WITH (NOLOCK)" + _
                                                      m_WhereString + " ORDER BY TM1.[MobileCheckOutID] "
        End If

        cmeaMobileCheckOutSelect5 = connDefault.GetCommand(scmdbuf, False)
        Dim isDBNull As Boolean = _
            cmeaMobileCheckOutSelect5.IDbCommand.Parameters.Count = 0
        If (isDBNull) Then
            cmeaMobileCheckOutSelect5.IDbCommand.Parameters.Add( _
                dsDefault.GetDbParameter("@ContactID", DbType.Int64))
        End If

        ' Set Scan SQL Statement Parameters
        cmeaMobileCheckOutSelect5.SetParameter( _
            0, _
            roweaMobileCheckOut("ContactID"))
        eaMobileCheckOutSelect5 = cmeaMobileCheckOutSelect5.FetchData()

        ' Execute Scan SQL Statement and read record by record.

        RcdFound63 = 0
        ScanLoadEamobilecheckout()
        LoadDataEamobilecheckout(maxRows)
    End Sub
#End Region

#Region "No Key"


    Private Sub ScanStartEamobilecheckout(ByVal startRow As Int32, ByVal maxRows As Int32)
        ' No filter: the whole table is scanned. The command therefore takes no parameters.
        m_WhereString = ""
        If maxRows >= 0 Then
            If startRow = 0 Then
                Me.scmdbuf = "SELECT TOP " + maxRows.ToString + "  " + Me.m_SelectString63 + _
                                          "  FROM [eaMobileCheckOut] TM1 WITH (NOLOCK)" + m_WhereString + " ORDER BY" + _
                                           " TM1.[MobileCheckOutID]"
            Else
                ' Same paging without a filter. For example, startRow 5 and maxRows 5 gives table
                ' rows 6 to 10. VB integer addition is checked, so a startRow+maxRows above
                ' Int32.MaxValue throws OverflowException before any SQL runs.
                Me.scmdbuf = " SELECT * FROM ( SELECT  " + Me.m_SelectString63 + ", ROW_NUMBER" + _
                        "() OVER " + " (  " + "ORDER BY TM1.[MobileCheckOutID] ) AS DK_PAGENUM " + _
                        "  FROM [eaMobileCheckOut] TM1 WITH (NOLOCK) " + m_WhereString + " ) AS DK_PAGE" + _
                          " WHERE DK_PAGENUM BETWEEN " + (startRow + 1).ToString + " AND " + (startRow + maxRows).ToString
            End If
        Else
            Me.scmdbuf = "SELECT " + Me.m_SelectString63 + " FROM [eaMobileCheckOut] TM1 WITH (NOLOCK)" + _
                                                      m_WhereString + " ORDER BY TM1.[MobileCheckOutID] "
        End If

        cmeaMobileCheckOutSelect5 = connDefault.GetCommand(scmdbuf, False)
        eaMobileCheckOutSelect5 = cmeaMobileCheckOutSelect5.FetchData()
        ' Execute Scan SQL Statement and read record by record.

        RcdFound63 = 0
        ScanLoadEamobilecheckout()
        LoadDataEamobilecheckout(maxRows)
    End Sub

    ''' <summary>
    ''' Read returns False after the last record, which leaves RcdFound63 at 0 and ends the load
    ''' loop.
    ''' </summary>
    Private Sub ScanNextEamobilecheckout()
        ' Scan Next SQL Statement 
        ' Read record by record.
        cmeaMobileCheckOutSelect5.HasMoreRows = eaMobileCheckOutSelect5.Read
        RcdFound63 = 0
        ScanLoadEamobilecheckout()
    End Sub

    ''' <summary>
    ''' Reads record from the result produced by scan and assigns each value of it to its corresponding column in the Scan table.
    ''' </summary>
    Private Sub ScanLoadEamobilecheckout()
        ' Marks scanned rows as read-only loads.
        Me.Gx_mode = StatementType.Select

        If cmeaMobileCheckOutSelect5.HasMoreRows Then
            ' Indexes 0 to 4 follow the column order of m_SelectString63, set in the constructor.
            ' Reordering that string requires changing these reads as well.
            RcdFound63 = 1
            ' Read record to its corresponding column from eaMobileCheckOutSelect5 to eaMobileCheckOut
            Me.roweaMobileCheckOut("MobileCheckOutID") = dsDefault.Db.GetInt64(eaMobileCheckOutSelect5, 0)
            Me.roweaMobileCheckOut("MobileCheckOutAssetNo") = dsDefault.Db.GetString(eaMobileCheckOutSelect5, 1)
            Me.roweaMobileCheckOut("MobileCheckOutDueDate") = dsDefault.Db.GetDateTime(eaMobileCheckOutSelect5, 2)
            Me.roweaMobileCheckOut("MobileCheckOutScannedDate") = dsDefault.Db.GetDateTime(eaMobileCheckOutSelect5, 3)
            Me.roweaMobileCheckOut("ContactID") = dsDefault.Db.GetInt64(eaMobileCheckOutSelect5, 4)
        End If
    End Sub

    ''' <summary>
    ''' Closes the data reader and release all network resources encapsulated in the data reader object.
    ''' </summary>
    Private Sub ScanEndEamobilecheckout()
        eaMobileCheckOutSelect5.Close()
    End Sub

#End Region

#End Region
#Region "After Confirm Methods"
    ''' <summary>
    ''' Personalize here before Insert or Update the record.
    ''' </summary>
    Private Sub AfterConfirmEamobilecheckout()
        ' Raised after the concurrency check and before the parameters are read. Changes a handler
        ' makes to e.Row fields are therefore written by the statement that follows.
        OneaMobileCheckOutUpdating(New eaMobileCheckOutEventArgs(Me.roweaMobileCheckOut, Me.Gx_mode))
    End Sub
#End Region
#Region "Create New Row Methods"
    Private Sub CreateNewRowEamobilecheckout()
        Me.roweaMobileCheckOut = Me.eaMobileCheckOutSet.eaMobileCheckOut.NeweaMobileCheckOutRow()
    End Sub
#End Region

#Region "Load Child Tables Methods"

    Private Sub LoadChildEamobilecheckout(ByVal startRow As Int32, ByVal maxRows As Int32)
        ' ScanLoad writes into roweaMobileCheckOut, so a blank row must exist before the scan
        ' starts.
        CreateNewRowEamobilecheckout()
        Dim enforceConstraint As Boolean = Me.eaMobileCheckOutSet.EnforceConstraints
        ' BeginLoadData suspends notifications, index maintenance and constraints while rows are
        ' added. EndLoadData turns them back on and can throw if the loaded rows break a
        ' constraint.
        Me.eaMobileCheckOutSet.eaMobileCheckOut.BeginLoadData()

        ScanStartEamobilecheckout(startRow, maxRows)

        Me.eaMobileCheckOutSet.eaMobileCheckOut.EndLoadData()
        ' Restores the caller's EnforceConstraints setting after loading.
        Me.eaMobileCheckOutSet.EnforceConstraints = enforceConstraint

    End Sub


#End Region

#Region "Load Data Child Tables Methods"

    Private Sub LoadDataEamobilecheckout(ByVal maxRows As Int32)
        ' Load Rows (Child Table)
        Dim rowCount As Integer = 0
        If RcdFound63 <> 0 Then
            ' Reloads the current reader row into the pending blank row. The scan method already
            ' loaded it, so this rewrites the same values.
            ScanLoadEamobilecheckout()
            ' rowCount is compared with maxRows using <>, so with maxRows -1 the count never
            ' matches and every fetched row is loaded. With maxRows 10 the loop stops after ten
            ' rows, even if the reader holds more.
            While (RcdFound63 <> 0) AndAlso (rowCount <> maxRows)
                rowCount = rowCount + 1
                ' The row is added to the table here and stays referenced. A new blank row must be
                ' created before the next ScanLoad, otherwise the next record would overwrite the
                ' row just added.
                LoadRowEamobilecheckout()
                CreateNewRowEamobilecheckout()
                ScanNextEamobilecheckout()
            End While
        End If
        ' A page that loaded at least one row always reports found, whatever the last ScanNext
        ' left in RcdFound63.
        If rowCount > 0 Then
            RcdFound63 = 1
        End If

        ' Closes the reader on every path through the scan, including when no row matched.
        ScanEndEamobilecheckout()
        ' Leaves roweaMobileCheckOut on the last added row, not on the unused blank row made after
        ' it. When nothing was loaded, the blank row stays current.
        If Me.eaMobileCheckOutSet.eaMobileCheckOut.Count > 0 Then  ' Set Last Row Instance
            Me.roweaMobileCheckOut = Me.eaMobileCheckOutSet.eaMobileCheckOut(Me.eaMobileCheckOutSet.eaMobileCheckOut.Count - 1)
        End If
    End Sub
#End Region

#Region "Filling Methods"


    ''' <summary>
    ''' Filling method of eaMobileCheckOutTable By Key.
    ''' </summary>
    ''' <param name="startRow">The starting record's index.</param>
    ''' <param name="maxRows">Number of rows per page.</param>
    Private Sub LoadByMobileCheckOutID( _
            ByVal startRow As Int32, _
            ByVal maxRows As Int32 _
           )
        ' Same load bracket as LoadChildEamobilecheckout. The key row was created by the caller,
        ' so no blank row is made here.
        Dim enforceConstraint As Boolean = eaMobileCheckOutSet.EnforceConstraints
        eaMobileCheckOutSet.eaMobileCheckOut.BeginLoadData()

        ScanByMobileCheckOutID(startRow, maxRows)

        eaMobileCheckOutSet.eaMobileCheckOut.EndLoadData()
        eaMobileCheckOutSet.EnforceConstraints = enforceConstraint

        ' Set the variable pointing to the last row filled
        If eaMobileCheckOutSet.eaMobileCheckOut.Count > 0 Then
            roweaMobileCheckOut = eaMobileCheckOutSet.eaMobileCheckOut(eaMobileCheckOutSet.eaMobileCheckOut.Count - 1)
        End If
    End Sub


    ''' <summary>
    ''' Filling method by foreign keys 
    ''' </summary>
    ''' <param name="startRow">The starting record index.</param>
    ''' <param name="maxRows">The total records to be retrieved.</param>

    Private Sub LoadByContactID(ByVal startRow As Int32, ByVal maxRows As Int32)
        Dim enforceConstraint As Boolean = eaMobileCheckOutSet.EnforceConstraints
        eaMobileCheckOutSet.eaMobileCheckOut.BeginLoadData()

        ScanByContactID(startRow, maxRows)

        eaMobileCheckOutSet.eaMobileCheckOut.EndLoadData()
        eaMobileCheckOutSet.EnforceConstraints = enforceConstraint

        ' Set the variable pointing to the last row filled
        If eaMobileCheckOutSet.eaMobileCheckOut.Count > 0 Then
            roweaMobileCheckOut = eaMobileCheckOutSet.eaMobileCheckOut(eaMobileCheckOutSet.eaMobileCheckOut.Count - 1)
        End If
    End Sub
#End Region

#Region "Add Methods"

    ''' <summary>
    ''' Adds a row of eaMobileCheckOutTable to eaMobileCheckOutDS .
    ''' </summary>
    Private Sub AddRowEamobilecheckout()
        ' Adds the current row to the table. It is called once per scanned record.
        eaMobileCheckOutSet.eaMobileCheckOut.AddeaMobileCheckOutRow(roweaMobileCheckOut)
    End Sub
#End Region


#Region "Event Subroutines"

    Private Sub OneaMobileCheckOutUpdated(ByVal e As eaMobileCheckOutEventArgs)
        RaiseEvent eaMobileCheckOutUpdated(Me, e)
    End Sub

    Private Sub OneaMobileCheckOutUpdating(ByVal e As eaMobileCheckOutEventArgs)
        RaiseEvent eaMobileCheckOutUpdating(Me, e)
    End Sub

#End Region

#Region "Clean Up Subroutines"
    ''' <summary>
    ''' Personalize here before closing the data adapter.
    ''' </summary>
    Protected Sub Cleanup()
        ' The DataStore is disposed after every call. The next call must go through
        ' InitializeMembers again before using dsDefault.
        dsDefault.Dispose()
    End Sub

#End Region

#Region "Initialize"
    ''' <summary>
    ''' Initializes required variables.
    ''' </summary>
    Private Sub Initialize()
        ' Initialize the Resource Manager.
        resourceManager = Utils.ResourceManager.Instance
        resourceManagerTables = _
            New Resources.ResourceManager("Tables", Reflection.Assembly.GetExecutingAssembly)
        'Initialize GeneXus Variables
        RcdFound63 = 0
        scmdbuf = ""

        recordCount = 0
        _Gxremove = False

        ' Placeholders only. ReadRowEamobilecheckout replaces all four before any concurrency
        ' comparison.
        m__MobileCheckOutAssetNoOriginal = New Object()
        m__MobileCheckOutDueDateOriginal = New Object()
        m__MobileCheckOutScannedDateOriginal = New Object()
        m__ContactIDOriginal = New Object()

        IsModified = 0

        m_WhereString = ""
        ' Only fills an empty transaction. A transaction stored in the thread's named slot is
        ' picked up, and once set it stays on this instance for later calls.
        If Me.Transaction Is Nothing Then
            Me.Transaction = CType(System.Threading.Thread.GetData(System.Threading.Thread.GetNamedDataSlot(DeklaritTransaction.TransactionSlotName)), System.Data.IDbTransaction)
        End If
    End Sub
#End Region

#Region "The eaMobileCheckOutEventArgs Class"

    ''' <summary>
    ''' Carries the row and statement type to Updating and Updated handlers.
    ''' </summary>
    Public Class eaMobileCheckOutEventArgs
        Inherits EventArgs

#Region "eaMobileCheckOutEventArgs Private Variables"

        Private m_statementType As StatementType
        Private m_dataRow As eaMobileCheckOutDataSet.eaMobileCheckOutRow

#End Region

#Region "eaMobileCheckOutEventArgs Constructor"
        Public Sub New( _
            ByVal row As eaMobileCheckOutDataSet.eaMobileCheckOutRow, _
                statementType As StatementType)
            m_dataRow = row
            m_statementType = statementType
        End Sub
#End Region

#Region "eaMobileCheckOutEventArgs Public Properties"


        Public ReadOnly Property StatementType() As StatementType
            Get
                Return Me.m_statementType
            End Get
        End Property

        ''' <summary>
        ''' Replacing Row in a handler does not change the row the adapter writes. Only changes to
        ''' the row's fields take effect.
        ''' </summary>
        Public Property Row() As eaMobileCheckOutDataSet.eaMobileCheckOutRow
            Get
                Return Me.m_dataRow
            End Get
            Set(ByVal Value As eaMobileCheckOutDataSet.eaMobileCheckOutRow)
                Me.m_dataRow = Value
            End Set
        End Property
#End Region
    End Class

#End Region

#Region "eaMobileCheckOut Custom Exception Declaration"

    ''' <summary>
    ''' The eaMobileCheckOutNotFound Exception Class when the primary key not found.
    ''' </summary>
    <Serializable()> _
         Public Class eaMobileCheckOutNotFoundException
        Inherits Deklarit.DataNotFoundException

        ''' <summary>
        ''' Constructs eaMobileCheckOutNotFoundException instance.
        ''' </summary>
        Public Sub New()
            MyBase.New()
        End Sub

        ''' <summary>
        ''' Constructs eaMobileCheckOutNotFoundException instance with custom message.
        ''' </summary>
        Public Sub New(ByVal message As String)
            MyBase.New(message)
        End Sub

        ''' <summary>
        ''' Constructs eaMobileCheckOutNotFoundException instance with custom message and inner exception.
        ''' </summary>
        Public Sub New(ByVal message As String, ByVal inner As Exception)
            MyBase.New(message, inner)
        End Sub

        ''' <summary>
        ''' Preparation for serializing the eaMobileCheckOutNotFoundException object.
        ''' </summary>
        Protected Sub New(ByVal info As SerializationInfo, ByVal context As StreamingContext)
            ' Lets the exception be rebuilt from serialized data, such as when it crosses an
            ' application domain.
            MyBase.New(info, context)
        End Sub

    End Class
#End Region

#Region "xContacts Custom Exception Declaration"
    ''' <summary>
    ''' The xContactsNotFound Exception Class when the primary key not found.
    ''' </summary>
    <Serializable()> _
        Public Class xContactsForeignKeyNotFoundException
        Inherits Deklarit.ForeignKeyNotFoundException

        ''' <summary>
        ''' Constructs ForeignKeyNotFound instance.
        ''' </summary>
        Public Sub New()
            MyBase.New()
        End Sub

        ''' <summary>
        ''' Constructs ForeignKeyNotFoundException instance with custom message.
        ''' </summary>
        Public Sub New(ByVal message As String)
            MyBase.New(message)
        End Sub

        ''' <summary>
        ''' Constructs ForeignKeyNotFoundException instance with custom message and inner exception.
        ''' </summary>
        Public Sub New(ByVal message As String, ByVal inner As Exception)
            MyBase.New(message, inner)
        End Sub

        ''' <summary>
        ''' Preparation for serializing the ForeignKeyNotFoundException object.
        ''' </summary>
        Protected Sub New(ByVal info As SerializationInfo, ByVal context As StreamingContext)
            MyBase.New(info, context)
        End Sub

    End Class

    ''' <summary>
    ''' The ForeignKeyNotFound Exception Class when the foreign key not found.
    ''' </summary>
    <Serializable()> _
        Public Class ForeignKeyNotFoundException
        Inherits Deklarit.ForeignKeyNotFoundException

        ''' <summary>
        ''' Constructs ForeignKeyNotFound instance.
        ''' </summary>
        Public Sub New()
            MyBase.New()
        End Sub

        ''' <summary>
        ''' Constructs ForeignKeyNotFoundException instance with custom message.
        ''' </summary>
        Public Sub New(ByVal message As String)
            MyBase.New(message)
        End Sub

        ''' <summary>
        ''' Constructs ForeignKeyNotFoundException instance with custom message and inner exception.
        ''' </summary>
        Public Sub New(ByVal message As String, ByVal inner As Exception)
            MyBase.New(message, inner)
        End Sub

        ''' <summary>
        ''' Preparation for serializing the ForeignKeyNotFoundException object.
        ''' </summary>
        Protected Sub New(ByVal info As SerializationInfo, ByVal context As StreamingContext)
            MyBase.New(info, context)
        End Sub

    End Class
#End Region

#Region "eaMobileCheckOut Custom Data Locked Exception Declaration"

    ''' <summary>
    ''' The eaMobileCheckOutDataLocked Exception Class when the record is locked.
    ''' </summary>
    <Serializable()> _
         Public Class eaMobileCheckOutDataLockedException
        Inherits Deklarit.DataLockedException

        ''' <summary>
        ''' Constructs eaMobileCheckOutDataLockedException instance.
        ''' </summary>
        Public Sub New()
            MyBase.New()
        End Sub

        ''' <summary>
        ''' Constructs eaMobileCheckOutDataLockedException instance with custom message.
        ''' </summary>
        Public Sub New(ByVal message As String)
            MyBase.New(message)
        End Sub

        ''' <summary>
        ''' Constructs eaMobileCheckOutDataLockedException instance with custom message and inner exception.
        ''' </summary>
        Public Sub New(ByVal message As String, ByVal inner As Exception)
            MyBase.New(message, inner)
        End Sub

        ''' <summary>
        ''' Preparation for serializing the eaMobileCheckOutDataLockedException object.
        ''' </summary>
        Protected Sub New(ByVal info As SerializationInfo, ByVal context As StreamingContext)
            MyBase.New(info, context)
        End Sub

    End Class
#End Region

#Region "eaMobileCheckOut Custom Data Changed Exception Declaration"

    ''' <summary>
    ''' The eaMobileCheckOutDataChanged Exception Class when the record was changed.
    ''' </summary>
    <Serializable()> _
         Public Class eaMobileCheckOutDataChangedException
        Inherits Deklarit.DataChangedException

        ''' <summary>
        ''' Constructs eaMobileCheckOutDataChangedException instance.
        ''' </summary>
        Public Sub New()
            MyBase.New()
        End Sub

        ''' <summary>
        ''' Constructs eaMobileCheckOutDataChangedException instance with custom message.
        ''' </summary>
        Public Sub New(ByVal message As String)
            MyBase.New(message)
        End Sub

        ''' <summary>
        ''' Constructs eaMobileCheckOutDataChangedException instance with custom message and inner exception.
        ''' </summary>
        Public Sub New(ByVal message As String, ByVal inner As Exception)
            MyBase.New(message, inner)
        End Sub

        ''' <summary>
        ''' Preparation for serializing the eaMobileCheckOutDataChangedException object.
        ''' </summary>
        Protected Sub New(ByVal info As SerializationInfo, ByVal context As StreamingContext)
            MyBase.New(info, context)
        End Sub

    End Class
#End Region

End Class
