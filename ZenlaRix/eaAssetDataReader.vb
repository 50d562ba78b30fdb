' Reads rows of the eaAsset table, with SiteID taken from eaLocation, as a forward-only
' IDataReader that is unfiltered or filtered by one Long key, and deletes eaAsset rows matching
' one foreign-key column. Every public call first runs init_reader, which disposes what the
' previous call left open, resolves the transaction and builds a fresh DataStore. The call then
' gets a ReadWriteConnection from that store, builds a parameterised command and executes it. The
' reader and connection stay open after the call returns and are released only by Dispose, Close
' or the next call on the same instance, so a caller must finish with one reader before starting
' another operation.
Imports System
Imports System.Data
Imports System.Threading
Imports Deklarit.Data

''' <summary>
''' One instance holds at most one live DataStore, connection and reader at a time, and each
''' operation overwrites the fields below.
''' </summary>
Public Class eaAssetDataReader
    Implements IDisposable

    ''' <summary>
    ''' Transaction the next connection is requested for; when it is Nothing, ExecuteReader uses the
    ''' configured reader behavior instead of the default.
    ''' </summary>
    Private daCurrentTransaction As IDbTransaction
    ''' <summary>
    ''' Separates a transaction the caller assigned from one taken from the thread slot, so
    ''' Initialize knows whether it may overwrite daCurrentTransaction.
    ''' </summary>
    Private m_SlotTransaction As Boolean
    Private scmdbuf As String
    Private m_Disposed As Boolean       'Has Dispose been called?
    Private m_Closed As Boolean         'Has Close been called
    ''' <summary>
    ''' Recreated by every init_reader call and disposed by Cleanup; connections and parameters are
    ''' both obtained through it, so it must exist before any command is built.
    ''' </summary>
    Private dsDefault As DataStore
    Private connDefault As ReadWriteConnection
    ''' <summary>
    ''' Shared by every Open method, so each Open call replaces the previous select command.
    ''' </summary>
    Private cmeaAssetSelect10 As ReadWriteCommand
    ''' <summary>
    ''' The reader handed to callers of the Open methods; Dispose closes it, but only while m_Closed
    ''' is False.
    ''' </summary>
    Private eaAssetSelect10 As IDataReader
    ''' <summary>
    ''' Each Delete method keeps its own command field, numbered 2 through 6.
    ''' </summary>
    Private cmeaAssetDelete2 As ReadWriteCommand
    Private cmeaAssetDelete3 As ReadWriteCommand
    Private cmeaAssetDelete4 As ReadWriteCommand
    Private cmeaAssetDelete5 As ReadWriteCommand
    Private cmeaAssetDelete6 As ReadWriteCommand

    ''' <summary>
    ''' Prepares the instance for a new operation; every public Open and Delete method calls it
    ''' first.
    ''' </summary>
    Private Sub init_reader()
        ' connDefault is set only after an earlier operation, so this releases that operation's
        ' reader, connection and DataStore. If Close was already called, m_Disposed is still True
        ' and this Dispose returns at once, so nothing is disposed twice.
        If Not connDefault Is Nothing Then Dispose()
        Initialize()
        ' A new store for each operation, for SQL Server through System.Data.SqlClient, using the
        ' configured connection string and the transaction slot name.
        dsDefault = New DataStore(New SqlServer2005Handler, "System.Data.SqlClient", Configuration.ConnectionString, DeklaritTransaction.TransactionSlotName)

        ' These overwrite what Initialize set: m_Disposed False re-arms Dispose for the resources
        ' about to be opened, and m_Closed True records that no reader is open yet, so after a
        ' Delete call Dispose never tries to close a reader.
        m_Disposed = False
        m_Closed = True
    End Sub

    Public Property Transaction() As IDbTransaction
        Get
            Return daCurrentTransaction
        End Get
        Set(ByVal Value As IDbTransaction)
            daCurrentTransaction = Value
            ' Assigning any value, even Nothing, clears the slot flag. A non-Nothing transaction
            ' then survives Initialize, while Nothing makes the next call fall back to the thread
            ' slot.
            m_SlotTransaction = False
        End Set
    End Property

    ''' <summary>
    ''' Returns every asset in AssetID order. The reader stays tied to this instance: the next Open
    ''' or Delete call, Close or Dispose closes it together with its connection.
    ''' </summary>
    Public Function Open() As IDataReader
        init_reader()
        m_Closed = False
        ' Kept in connDefault so that Dispose, or the next init_reader, can close it.
        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)
        ' Readers that read by index depend on this order: 31 columns, AssetID at 0,
        ' AssetUserDefined3 at 4 before AssetUserDefined2 at 5, SiteID at 25 and AssetPicture last
        ' at 30. The LEFT JOIN keeps assets whose LocationID has no eaLocation row, with SiteID
        ' NULL. NOLOCK lets the read see uncommitted rows without taking shared locks.
        cmeaAssetSelect10 = connDefault.GetCommand("SELECT TM1.[AssetID], TM1.[AssetSerialNo], TM1.[AssetAdditionalInfo], TM1.[AssetUserDefined1], TM1.[AssetUserDefined3], TM1.[AssetUserDefined2], TM1.[AssetUserDefined4], TM1.[AssetUserDefined5], TM1.[AssetUserDefined6], TM1.[AssetUserDefined7], TM1.[AssetUserDefined8], TM1.[AssetUserDefined9], TM1.[AssetUserDefined10], TM1.[AssetUserDefined11], TM1.[AssetUserDefined12], TM1.[AssetUserDefined13], TM1.[AssetUserDefined14], TM1.[AssetUserDefined15], TM1.[AssetNo], TM1.[AssetIsDisposed], TM1.[AssetIsMaintained], TM1.[AssetDueBackDate], TM1.[AssetIsCheckedOut], TM1.[AssetNextMaintenance], TM1.[LocationID], T2.[SiteID], TM1.[DepartmentID], TM1.[ConditionID], TM1.[MaintenanceID], TM1.[AssetTypeID], TM1.[AssetPicture] FROM ([eaAsset] TM1 WITH (NOLOCK) LEFT JOIN [eaLocation] T2 WITH (NOLOCK) ON T2.[LocationID] = TM1.[LocationID]) ORDER BY TM1.[AssetID] ", False)
        ' Outside a transaction Configuration.ReaderCommandBehavior applies; inside one,
        ' CommandBehavior.Default is used. IIf returns Object, which is converted to
        ' CommandBehavior, and both of its branches are always evaluated.
        eaAssetSelect10 = cmeaAssetSelect10.ExecuteReader(IIf(daCurrentTransaction Is Nothing, Configuration.ReaderCommandBehavior, CommandBehavior.Default))
        Return eaAssetSelect10
    End Function

    ''' <summary>
    ''' Same columns and order as Open, limited to one AssetID. An ID with no row yields a reader
    ''' with no rows rather than an error.
    ''' </summary>
    Public Function OpenByAssetID(ByVal assetID As Long) As IDataReader
        init_reader()
        m_Closed = False
        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)
        cmeaAssetSelect10 = connDefault.GetCommand("SELECT TM1.[AssetID], TM1.[AssetSerialNo], TM1.[AssetAdditionalInfo], TM1.[AssetUserDefined1], TM1.[AssetUserDefined3], TM1.[AssetUserDefined2], TM1.[AssetUserDefined4], TM1.[AssetUserDefined5], TM1.[AssetUserDefined6], TM1.[AssetUserDefined7], TM1.[AssetUserDefined8], TM1.[AssetUserDefined9], TM1.[AssetUserDefined10], TM1.[AssetUserDefined11], TM1.[AssetUserDefined12], TM1.[AssetUserDefined13], TM1.[AssetUserDefined14], TM1.[AssetUserDefined15], TM1.[AssetNo], TM1.[AssetIsDisposed], TM1.[AssetIsMaintained], TM1.[AssetDueBackDate], TM1.[AssetIsCheckedOut], TM1.[AssetNextMaintenance], TM1.[LocationID], T2.[SiteID], TM1.[DepartmentID], TM1.[ConditionID], TM1.[MaintenanceID], TM1.[AssetTypeID], TM1.[AssetPicture] FROM ([eaAsset] TM1 WITH (NOLOCK) LEFT JOIN [eaLocation] T2 WITH (NOLOCK) ON T2.[LocationID] = TM1.[LocationID]) WHERE TM1.[AssetID] = @AssetID ORDER BY TM1.[AssetID] ", False)
        ' The parameter is added only when the command has none, so a command that already carries
        ' it is not given a duplicate. SetParameter then addresses it by index 0, which holds
        ' because it is the only parameter.
        If cmeaAssetSelect10.IDbCommand.Parameters.Count = 0 Then
            cmeaAssetSelect10.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@AssetID", DbType.Int64))
        End If
        cmeaAssetSelect10.SetParameter(0, assetID)
        eaAssetSelect10 = cmeaAssetSelect10.ExecuteReader(IIf(daCurrentTransaction Is Nothing, Configuration.ReaderCommandBehavior, CommandBehavior.Default))
        Return eaAssetSelect10
    End Function

    ''' <summary>
    ''' Filters on eaAsset's own LocationID rather than on the joined eaLocation row; the steps are
    ''' the same as OpenByAssetID.
    ''' </summary>
    Public Function OpenByLocationID(ByVal locationID As Long) As IDataReader
        init_reader()
        m_Closed = False
        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)
        cmeaAssetSelect10 = connDefault.GetCommand("SELECT TM1.[AssetID], TM1.[AssetSerialNo], TM1.[AssetAdditionalInfo], TM1.[AssetUserDefined1], TM1.[AssetUserDefined3], TM1.[AssetUserDefined2], TM1.[AssetUserDefined4], TM1.[AssetUserDefined5], TM1.[AssetUserDefined6], TM1.[AssetUserDefined7], TM1.[AssetUserDefined8], TM1.[AssetUserDefined9], TM1.[AssetUserDefined10], TM1.[AssetUserDefined11], TM1.[AssetUserDefined12], TM1.[AssetUserDefined13], TM1.[AssetUserDefined14], TM1.[AssetUserDefined15], TM1.[AssetNo], TM1.[AssetIsDisposed], TM1.[AssetIsMaintained], TM1.[AssetDueBackDate], TM1.[AssetIsCheckedOut], TM1.[AssetNextMaintenance], TM1.[LocationID], T2.[SiteID], TM1.[DepartmentID], TM1.[ConditionID], TM1.[MaintenanceID], TM1.[AssetTypeID], TM1.[AssetPicture] FROM ([eaAsset] TM1 WITH (NOLOCK) LEFT JOIN [eaLocation] T2 WITH (NOLOCK) ON T2.[LocationID] = TM1.[LocationID]) WHERE TM1.[LocationID] = @LocationID ORDER BY TM1.[AssetID] ", False)
        If cmeaAssetSelect10.IDbCommand.Parameters.Count = 0 Then
            cmeaAssetSelect10.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@LocationID", DbType.Int64))
        End If
        cmeaAssetSelect10.SetParameter(0, locationID)
        eaAssetSelect10 = cmeaAssetSelect10.ExecuteReader(IIf(daCurrentTransaction Is Nothing, Configuration.ReaderCommandBehavior, CommandBehavior.Default))
        Return eaAssetSelect10
    End Function

    ''' <summary>
    ''' Same steps as OpenByAssetID with DepartmentID as the filter. A NULL DepartmentID never
    ''' equals the parameter, so such assets never appear here.
    ''' </summary>
    Public Function OpenByDepartmentID(ByVal departmentID As Long) As IDataReader
        init_reader()
        m_Closed = False
        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)
        cmeaAssetSelect10 = connDefault.GetCommand("SELECT TM1.[AssetID], TM1.[AssetSerialNo], TM1.[AssetAdditionalInfo], TM1.[AssetUserDefined1], TM1.[AssetUserDefined3], TM1.[AssetUserDefined2], TM1.[AssetUserDefined4], TM1.[AssetUserDefined5], TM1.[AssetUserDefined6], TM1.[AssetUserDefined7], TM1.[AssetUserDefined8], TM1.[AssetUserDefined9], TM1.[AssetUserDefined10], TM1.[AssetUserDefined11], TM1.[AssetUserDefined12], TM1.[AssetUserDefined13], TM1.[AssetUserDefined14], TM1.[AssetUserDefined15], TM1.[AssetNo], TM1.[AssetIsDisposed], TM1.[AssetIsMaintained], TM1.[AssetDueBackDate], TM1.[AssetIsCheckedOut], TM1.[AssetNextMaintenance], TM1.[LocationID], T2.[SiteID], TM1.[DepartmentID], TM1.[ConditionID], TM1.[MaintenanceID], TM1.[AssetTypeID], TM1.[AssetPicture] FROM ([eaAsset] TM1 WITH (NOLOCK) LEFT JOIN [eaLocation] T2 WITH (NOLOCK) ON T2.[LocationID] = TM1.[LocationID]) WHERE TM1.[DepartmentID] = @DepartmentID ORDER BY TM1.[AssetID] ", False)
        If cmeaAssetSelect10.IDbCommand.Parameters.Count = 0 Then
            cmeaAssetSelect10.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@DepartmentID", DbType.Int64))
        End If
        cmeaAssetSelect10.SetParameter(0, departmentID)
        eaAssetSelect10 = cmeaAssetSelect10.ExecuteReader(IIf(daCurrentTransaction Is Nothing, Configuration.ReaderCommandBehavior, CommandBehavior.Default))
        Return eaAssetSelect10
    End Function

    ''' <summary>
    ''' Same pattern on ConditionID; assets with a NULL ConditionID are never returned.
    ''' </summary>
    Public Function OpenByConditionID(ByVal conditionID As Long) As IDataReader
        init_reader()
        m_Closed = False
        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)
        cmeaAssetSelect10 = connDefault.GetCommand("SELECT TM1.[AssetID], TM1.[AssetSerialNo], TM1.[AssetAdditionalInfo], TM1.[AssetUserDefined1], TM1.[AssetUserDefined3], TM1.[AssetUserDefined2], TM1.[AssetUserDefined4], TM1.[AssetUserDefined5], TM1.[AssetUserDefined6], TM1.[AssetUserDefined7], TM1.[AssetUserDefined8], TM1.[AssetUserDefined9], TM1.[AssetUserDefined10], TM1.[AssetUserDefined11], TM1.[AssetUserDefined12], TM1.[AssetUserDefined13], TM1.[AssetUserDefined14], TM1.[AssetUserDefined15], TM1.[AssetNo], TM1.[AssetIsDisposed], TM1.[AssetIsMaintained], TM1.[AssetDueBackDate], TM1.[AssetIsCheckedOut], TM1.[AssetNextMaintenance], TM1.[LocationID], T2.[SiteID], TM1.[DepartmentID], TM1.[ConditionID], TM1.[MaintenanceID], TM1.[AssetTypeID], TM1.[AssetPicture] FROM ([eaAsset] TM1 WITH (NOLOCK) LEFT JOIN [eaLocation] T2 WITH (NOLOCK) ON T2.[LocationID] = TM1.[LocationID]) WHERE TM1.[ConditionID] = @ConditionID ORDER BY TM1.[AssetID] ", False)
        If cmeaAssetSelect10.IDbCommand.Parameters.Count = 0 Then
            cmeaAssetSelect10.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@ConditionID", DbType.Int64))
        End If
        cmeaAssetSelect10.SetParameter(0, conditionID)
        eaAssetSelect10 = cmeaAssetSelect10.ExecuteReader(IIf(daCurrentTransaction Is Nothing, Configuration.ReaderCommandBehavior, CommandBehavior.Default))
        Return eaAssetSelect10
    End Function

    ''' <summary>
    ''' Same pattern on MaintenanceID, again ordered by AssetID.
    ''' </summary>
    Public Function OpenByMaintenanceID(ByVal maintenanceID As Long) As IDataReader
        init_reader()
        m_Closed = False
        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)
        cmeaAssetSelect10 = connDefault.GetCommand("SELECT TM1.[AssetID], TM1.[AssetSerialNo], TM1.[AssetAdditionalInfo], TM1.[AssetUserDefined1], TM1.[AssetUserDefined3], TM1.[AssetUserDefined2], TM1.[AssetUserDefined4], TM1.[AssetUserDefined5], TM1.[AssetUserDefined6], TM1.[AssetUserDefined7], TM1.[AssetUserDefined8], TM1.[AssetUserDefined9], TM1.[AssetUserDefined10], TM1.[AssetUserDefined11], TM1.[AssetUserDefined12], TM1.[AssetUserDefined13], TM1.[AssetUserDefined14], TM1.[AssetUserDefined15], TM1.[AssetNo], TM1.[AssetIsDisposed], TM1.[AssetIsMaintained], TM1.[AssetDueBackDate], TM1.[AssetIsCheckedOut], TM1.[AssetNextMaintenance], TM1.[LocationID], T2.[SiteID], TM1.[DepartmentID], TM1.[ConditionID], TM1.[MaintenanceID], TM1.[AssetTypeID], TM1.[AssetPicture] FROM ([eaAsset] TM1 WITH (NOLOCK) LEFT JOIN [eaLocation] T2 WITH (NOLOCK) ON T2.[LocationID] = TM1.[LocationID]) WHERE TM1.[MaintenanceID] = @MaintenanceID ORDER BY TM1.[AssetID] ", False)
        If cmeaAssetSelect10.IDbCommand.Parameters.Count = 0 Then
            cmeaAssetSelect10.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@MaintenanceID", DbType.Int64))
        End If
        cmeaAssetSelect10.SetParameter(0, maintenanceID)
        eaAssetSelect10 = cmeaAssetSelect10.ExecuteReader(IIf(daCurrentTransaction Is Nothing, Configuration.ReaderCommandBehavior, CommandBehavior.Default))
        Return eaAssetSelect10
    End Function

    ''' <summary>
    ''' Same pattern on AssetTypeID; the parameter is declared Int64 to match the Long argument.
    ''' </summary>
    Public Function OpenByAssetTypeID(ByVal assetTypeID As Long) As IDataReader
        init_reader()
        m_Closed = False
        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)
        cmeaAssetSelect10 = connDefault.GetCommand("SELECT TM1.[AssetID], TM1.[AssetSerialNo], TM1.[AssetAdditionalInfo], TM1.[AssetUserDefined1], TM1.[AssetUserDefined3], TM1.[AssetUserDefined2], TM1.[AssetUserDefined4], TM1.[AssetUserDefined5], TM1.[AssetUserDefined6], TM1.[AssetUserDefined7], TM1.[AssetUserDefined8], TM1.[AssetUserDefined9], TM1.[AssetUserDefined10], TM1.[AssetUserDefined11], TM1.[AssetUserDefined12], TM1.[AssetUserDefined13], TM1.[AssetUserDefined14], TM1.[AssetUserDefined15], TM1.[AssetNo], TM1.[AssetIsDisposed], TM1.[AssetIsMaintained], TM1.[AssetDueBackDate], TM1.[AssetIsCheckedOut], TM1.[AssetNextMaintenance], TM1.[LocationID], T2.[SiteID], TM1.[DepartmentID], TM1.[ConditionID], TM1.[MaintenanceID], TM1.[AssetTypeID], TM1.[AssetPicture] FROM ([eaAsset] TM1 WITH (NOLOCK) LEFT JOIN [eaLocation] T2 WITH (NOLOCK) ON T2.[LocationID] = TM1.[LocationID]) WHERE TM1.[AssetTypeID] = @AssetTypeID ORDER BY TM1.[AssetID] ", False)
        If cmeaAssetSelect10.IDbCommand.Parameters.Count = 0 Then
            cmeaAssetSelect10.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@AssetTypeID", DbType.Int64))
        End If
        cmeaAssetSelect10.SetParameter(0, assetTypeID)
        eaAssetSelect10 = cmeaAssetSelect10.ExecuteReader(IIf(daCurrentTransaction Is Nothing, Configuration.ReaderCommandBehavior, CommandBehavior.Default))
        Return eaAssetSelect10
    End Function

    ''' <summary>
    ''' Deletes every eaAsset row with this AssetTypeID and returns the Integer that ExecuteStmt
    ''' gives for the statement. init_reader leaves m_Closed True, so a later Dispose closes only
    ''' the connection and the DataStore.
    ''' </summary>
    Public Function DeleteByAssetTypeID(ByVal assetTypeID As Long) As Integer
        init_reader()
        Dim intReturnValue As Integer = 0
        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)
        cmeaAssetDelete2 = connDefault.GetCommand("DELETE FROM [eaAsset]  WHERE [AssetTypeID] = @AssetTypeID", False)
        If cmeaAssetDelete2.IDbCommand.Parameters.Count = 0 Then
            cmeaAssetDelete2.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@AssetTypeID", DbType.Int64))
        End If
        cmeaAssetDelete2.SetParameter(0, assetTypeID)
        ' The connection stays open after the statement and is closed by Dispose, Close or the
        ' next call.
        intReturnValue = cmeaAssetDelete2.ExecuteStmt
        Return intReturnValue
    End Function

    ''' <summary>
    ''' Same steps as DeleteByAssetTypeID, matching on MaintenanceID with its own command field.
    ''' </summary>
    Public Function DeleteByMaintenanceID(ByVal maintenanceID As Long) As Integer
        init_reader()
        Dim intReturnValue As Integer = 0
        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)
        cmeaAssetDelete3 = connDefault.GetCommand("DELETE FROM [eaAsset]  WHERE [MaintenanceID] = @MaintenanceID", False)
        If cmeaAssetDelete3.IDbCommand.Parameters.Count = 0 Then
            cmeaAssetDelete3.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@MaintenanceID", DbType.Int64))
        End If
        cmeaAssetDelete3.SetParameter(0, maintenanceID)
        intReturnValue = cmeaAssetDelete3.ExecuteStmt
        Return intReturnValue
    End Function

    ''' <summary>
    ''' Same steps, matching on ConditionID; rows whose ConditionID is NULL are never deleted.
    ''' </summary>
    Public Function DeleteByConditionID(ByVal conditionID As Long) As Integer
        init_reader()
        Dim intReturnValue As Integer = 0
        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)
        cmeaAssetDelete4 = connDefault.GetCommand("DELETE FROM [eaAsset]  WHERE [ConditionID] = @ConditionID", False)
        If cmeaAssetDelete4.IDbCommand.Parameters.Count = 0 Then
            cmeaAssetDelete4.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@ConditionID", DbType.Int64))
        End If
        cmeaAssetDelete4.SetParameter(0, conditionID)
        intReturnValue = cmeaAssetDelete4.ExecuteStmt
        Return intReturnValue
    End Function

    ''' <summary>
    ''' Same steps, matching on DepartmentID.
    ''' </summary>
    Public Function DeleteByDepartmentID(ByVal departmentID As Long) As Integer
        init_reader()
        Dim intReturnValue As Integer = 0
        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)
        cmeaAssetDelete5 = connDefault.GetCommand("DELETE FROM [eaAsset]  WHERE [DepartmentID] = @DepartmentID", False)
        If cmeaAssetDelete5.IDbCommand.Parameters.Count = 0 Then
            cmeaAssetDelete5.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@DepartmentID", DbType.Int64))
        End If
        cmeaAssetDelete5.SetParameter(0, departmentID)
        intReturnValue = cmeaAssetDelete5.ExecuteStmt
        Return intReturnValue
    End Function

    ''' <summary>
    ''' Same steps, matching on eaAsset's LocationID column; rows with a NULL LocationID are never
    ''' deleted.
    ''' </summary>
    Public Function DeleteByLocationID(ByVal locationID As Long) As Integer
        init_reader()
        Dim intReturnValue As Integer = 0
        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)
        cmeaAssetDelete6 = connDefault.GetCommand("DELETE FROM [eaAsset]  WHERE [LocationID] = @LocationID", False)
        If cmeaAssetDelete6.IDbCommand.Parameters.Count = 0 Then
            cmeaAssetDelete6.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@LocationID", DbType.Int64))
        End If
        cmeaAssetDelete6.SetParameter(0, locationID)
        intReturnValue = cmeaAssetDelete6.ExecuteStmt
        Return intReturnValue
    End Function

    ''' <summary>
    ''' Releases resources in a fixed order: the open reader, then the connection, then the
    ''' DataStore. The nested Finally blocks make each later step run even if an earlier Close
    ''' throws, and that exception still propagates after Cleanup.
    ''' </summary>
    Public Overloads Sub Dispose() Implements IDisposable.Dispose
        If Not m_Disposed Then
            ' Set before anything is released, so a second call, including the one from
            ' init_reader after Close, returns at once.
            m_Disposed = True
            Try
                ' Only an Open method sets m_Closed False, so after a Delete call this step is
                ' skipped.
                If Not m_Closed AndAlso Not eaAssetSelect10 Is Nothing Then
                    m_Closed = True
                    eaAssetSelect10.Close()
                End If
            Finally
                Try
                    ' connDefault is not set to Nothing here, so the next init_reader still sees
                    ' it and relies on m_Disposed to decide whether to dispose again.
                    If Not connDefault Is Nothing Then connDefault.Close()
                Finally
                    Cleanup()
                End Try
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Close and Dispose do the same thing; every call after the first does nothing because of
    ''' m_Disposed.
    ''' </summary>
    Public Overloads Sub Close()
        Dispose()
    End Sub

    ''' <summary>
    ''' Disposes only the DataStore; Dispose has already dealt with the reader and the connection
    ''' before this runs.
    ''' </summary>
    Protected Sub Cleanup()
        If Not dsDefault Is Nothing Then dsDefault.Dispose()
    End Sub

    ''' <summary>
    ''' Runs from init_reader after the previous resources were released, and settles
    ''' daCurrentTransaction before the new DataStore and connection are created.
    ''' </summary>
    Private Sub Initialize()
        m_Disposed = False
        m_Closed = False
        scmdbuf = ""

        ' If the slot holds nothing, daCurrentTransaction becomes Nothing and the operation runs
        ' without a transaction.
        If Transaction Is Nothing OrElse m_SlotTransaction Then
            ' This joins a transaction already stored in the thread's named slot. It runs only
            ' while no transaction was set through the property, and looks the slot up again on
            ' each call.
            daCurrentTransaction = CType(Thread.GetData(Thread.GetNamedDataSlot(DeklaritTransaction.TransactionSlotName)), IDbTransaction)
            m_SlotTransaction = True
        End If
    End Sub

End Class
