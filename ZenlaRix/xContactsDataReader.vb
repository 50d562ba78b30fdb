' Runs fixed SQL against the xContacts table through a Deklarit DataStore on SQL Server. The Open
' methods return a live IDataReader over all contacts, or over those matching one key, ordered by
' ContactID. The Delete methods remove the rows that match one foreign key and return the count.
' Each Open and Delete method first calls init_reader, which disposes the previous store,
' connection and reader, resolves the transaction and builds a fresh DataStore. The transaction,
' the connection and the last reader are shared fields, so only one open reader per instance can
' exist. The caller reads the returned reader and then calls Close or Dispose to release the
' reader, the connection and the store.
Imports System.Data
Imports System.Threading
Imports Deklarit.Data

''' <summary>
''' Lecture Ad Hoc de la table xContacts
''' </summary>
Public Class xContactsDataReader
    Implements IDisposable
    ''' <summary>
    ''' Transaction handed to GetReadWriteConnection on every call. It is either set through the
    ''' Transaction property or read from the thread's named slot by Initialize, and it may be
    ''' Nothing.
    ''' </summary>
    Private daCurrentTransaction As IDbTransaction
    ''' <summary>
    ''' True when daCurrentTransaction came from the thread slot, so Initialize replaces it on the
    ''' next call. False when the caller set it explicitly, so it is kept.
    ''' </summary>
    Private m_SlotTransaction As Boolean
    ''' <summary>
    ''' Setting a transaction pins it for later calls because the slot flag is cleared. Setting
    ''' Nothing makes the next Initialize fall back to the thread slot.
    ''' </summary>
    Public Property Transaction() As IDbTransaction
        Get
            Return daCurrentTransaction
        End Get
        Set(ByVal Value As IDbTransaction)
            daCurrentTransaction = Value
            m_SlotTransaction = False
        End Set
    End Property
    Private dsDefault As DataStore
    Private cmxContactsSelect8 As ReadWriteCommand
    ''' <summary>
    ''' Last reader returned by an Open method. Dispose closes it only while m_Closed is False.
    ''' </summary>
    Private xContactsSelect8 As IDataReader
    Private connDefault As ReadWriteConnection
    Private cmxContactsDelete2 As ReadWriteCommand
    Private cmxContactsDelete3 As ReadWriteCommand
    Private cmxContactsDelete4 As ReadWriteCommand
    Private scmdbuf As String
    ''' <summary>
    ''' Guards Dispose so a second call does nothing until init_reader resets the flag for a new
    ''' cycle.
    ''' </summary>
    Private m_Disposed As Boolean
    ''' <summary>
    ''' True means there is no open reader to close. The Open methods set it False, and the Delete
    ''' methods leave it True.
    ''' </summary>
    Private m_Closed As Boolean

    ''' <summary>
    ''' Prepares a fresh store for each operation. Any reader returned by an earlier call on this
    ''' instance is closed here and becomes unusable.
    ''' </summary>
    Private Sub init_reader()

        ' A store exists only after a previous call, so its reader, connection and store are
        ' released before being replaced.
        If Not dsDefault Is Nothing Then Dispose()

        Initialize()

        ' The store uses the SQL Server 2005 handler, the SqlClient provider, the configured
        ' connection string and the same slot name that Initialize reads.
        dsDefault = New DataStore(New Deklarit.Data.SqlServer2005Handler(), "System.Data.SqlClient", Configuration.ConnectionString, DeklaritTransaction.TransactionSlotName)

        m_Disposed = False
        ' Starts with no reader. The Open methods set this False just before executing, so Dispose
        ' knows whether a reader must be closed.
        m_Closed = True
    End Sub

    ''' <summary>
    ''' Lit l'ensemble des enregistrements de la table. 
    ''' </summary>
    Public Function Open() As IDataReader

        init_reader()

        m_Closed = False
        ' The connection is bound to the resolved transaction, so the query runs inside it when
        ' one exists.
        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)
        ' Returns 18 columns in a fixed order, from ContactID at ordinal 0 to ContactPicture at
        ' ordinal 17. Callers reading by ordinal depend on this order. WITH (NOLOCK) reads without
        ' taking shared locks.
        cmxContactsSelect8 = connDefault.GetCommand("SELECT TM1.[ContactID], TM1.[ContactCode], TM1.[ContactPosition], TM1.[ContactFirstName], TM1.[ContactLastName], TM1.[ContactInitials], TM1.[ContactPhone1], TM1.[ContactPhone2], TM1.[ContactMobile], TM1.[ContactFax], TM1.[ContactEmail], TM1.[ContactNote], TM1.[ContactIsActive], TM1.[ContactIsEmployee], TM1.[SalutationID], TM1.[CompanyID], TM1.[DepartmentID], TM1.[ContactPicture]" & _
            " FROM [xContacts] TM1 WITH (NOLOCK)" & _
            " ORDER BY TM1.[ContactID] " _
            , False)
        ' Inside a transaction CommandBehavior.Default is used. Otherwise the behavior comes from
        ' Configuration.ReaderCommandBehavior.
        xContactsSelect8 = cmxContactsSelect8.ExecuteReader(IIf(daCurrentTransaction Is Nothing, Configuration.ReaderCommandBehavior, CommandBehavior.Default))
        ' The reader stays tied to this object's connection and store. The caller must finish
        ' reading before calling Close, Dispose or another Open or Delete method.
        Open = xContactsSelect8

    End Function

    ''' <summary>
    ''' Lit l'enregistrement de la table via la clé primaire. 
    ''' <param name="contactID">identifiant unique du contact</param>
    ''' </summary>
    Public Function OpenByContactID(ByVal contactID As Long) As IDataReader

        init_reader()

        m_Closed = False
        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)
        cmxContactsSelect8 = connDefault.GetCommand("SELECT TM1.[ContactID], TM1.[ContactCode], TM1.[ContactPosition], TM1.[ContactFirstName], TM1.[ContactLastName], TM1.[ContactInitials], TM1.[ContactPhone1], TM1.[ContactPhone2], TM1.[ContactMobile], TM1.[ContactFax], TM1.[ContactEmail], TM1.[ContactNote], TM1.[ContactIsActive], TM1.[ContactIsEmployee], TM1.[SalutationID], TM1.[CompanyID], TM1.[DepartmentID], TM1.[ContactPicture]" & _
            " FROM [xContacts] TM1 WITH (NOLOCK)" & _
            " WHERE TM1.[ContactID] = @ContactID" & _
            " ORDER BY TM1.[ContactID] " _
            , False)
        ' The parameter is added only when the command carries none. This way index 0 in
        ' SetParameter always refers to @ContactID, whether the command is new or already has it.
        If cmxContactsSelect8.IDbCommand.Parameters.Count = 0 Then
            cmxContactsSelect8.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@ContactID", DbType.Int64))
        End If
        ' The Int64 key is bound as @ContactID. If no contact has this ID, the reader returns no
        ' rows.
        cmxContactsSelect8.SetParameter(0, contactID)
        xContactsSelect8 = cmxContactsSelect8.ExecuteReader(IIf(daCurrentTransaction Is Nothing, Configuration.ReaderCommandBehavior, CommandBehavior.Default))
        OpenByContactID = xContactsSelect8


    End Function

    ''' <summary>
    ''' Lit les enregistrements de la table via la clé étrangère. La colonne [SalutationID] est une clé primaire externe. 
    ''' <param name="salutationID">identifiant unique de la salution</param>
    ''' </summary>
    Public Function OpenBySalutationID(ByVal salutationID As Long) As IDataReader

        init_reader()

        m_Closed = False
        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)
        cmxContactsSelect8 = connDefault.GetCommand("SELECT TM1.[ContactID], TM1.[ContactCode], TM1.[ContactPosition], TM1.[ContactFirstName], TM1.[ContactLastName], TM1.[ContactInitials], TM1.[ContactPhone1], TM1.[ContactPhone2], TM1.[ContactMobile], TM1.[ContactFax], TM1.[ContactEmail], TM1.[ContactNote], TM1.[ContactIsActive], TM1.[ContactIsEmployee], TM1.[SalutationID], TM1.[CompanyID], TM1.[DepartmentID], TM1.[ContactPicture]" & _
            " FROM [xContacts] TM1 WITH (NOLOCK)" & _
            " WHERE TM1.[SalutationID] = @SalutationID" & _
            " ORDER BY TM1.[ContactID] " _
            , False)
        ' Same single-parameter rule as OpenByContactID. Index 0 is @SalutationID.
        If cmxContactsSelect8.IDbCommand.Parameters.Count = 0 Then
            cmxContactsSelect8.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@SalutationID", DbType.Int64))
        End If
        cmxContactsSelect8.SetParameter(0, salutationID)
        xContactsSelect8 = cmxContactsSelect8.ExecuteReader(IIf(daCurrentTransaction Is Nothing, Configuration.ReaderCommandBehavior, CommandBehavior.Default))
        OpenBySalutationID = xContactsSelect8

    End Function

    ''' <summary>
    ''' Lit les enregistrements de la table via la clé étrangère. La colonne [CompanyID] est une clé primaire externe. 
    ''' <param name="companyID">identifiant unique de la company</param>
    ''' </summary>
    Public Function OpenByCompanyID(ByVal companyID As Long) As IDataReader

        init_reader()

        m_Closed = False
        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)
        cmxContactsSelect8 = connDefault.GetCommand("SELECT TM1.[ContactID], TM1.[ContactCode], TM1.[ContactPosition], TM1.[ContactFirstName], TM1.[ContactLastName], TM1.[ContactInitials], TM1.[ContactPhone1], TM1.[ContactPhone2], TM1.[ContactMobile], TM1.[ContactFax], TM1.[ContactEmail], TM1.[ContactNote], TM1.[ContactIsActive], TM1.[ContactIsEmployee], TM1.[SalutationID], TM1.[CompanyID], TM1.[DepartmentID], TM1.[ContactPicture]" & _
            " FROM [xContacts] TM1 WITH (NOLOCK)" & _
            " WHERE TM1.[CompanyID] = @CompanyID" & _
            " ORDER BY TM1.[ContactID] " _
            , False)
        ' Same single-parameter rule. Index 0 is @CompanyID.
        If cmxContactsSelect8.IDbCommand.Parameters.Count = 0 Then
            cmxContactsSelect8.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@CompanyID", DbType.Int64))
        End If
        cmxContactsSelect8.SetParameter(0, companyID)
        xContactsSelect8 = cmxContactsSelect8.ExecuteReader(IIf(daCurrentTransaction Is Nothing, Configuration.ReaderCommandBehavior, CommandBehavior.Default))
        OpenByCompanyID = xContactsSelect8

    End Function

    ''' <summary>
    ''' Lit les enregistrements de la table via la clé étrangère. La colonne [DepartmentID] est une clé primaire externe. 
    ''' <param name="departmentID">identifiant unique du department</param>
    ''' </summary>
    Public Function OpenByDepartmentID(ByVal departmentID As Long) As IDataReader

        init_reader()

        m_Closed = False
        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)
        cmxContactsSelect8 = connDefault.GetCommand("SELECT TM1.[ContactID], TM1.[ContactCode], TM1.[ContactPosition], TM1.[ContactFirstName], TM1.[ContactLastName], TM1.[ContactInitials], TM1.[ContactPhone1], TM1.[ContactPhone2], TM1.[ContactMobile], TM1.[ContactFax], TM1.[ContactEmail], TM1.[ContactNote], TM1.[ContactIsActive], TM1.[ContactIsEmployee], TM1.[SalutationID], TM1.[CompanyID], TM1.[DepartmentID], TM1.[ContactPicture]" & _
            " FROM [xContacts] TM1 WITH (NOLOCK)" & _
            " WHERE TM1.[DepartmentID] = @DepartmentID" & _
            " ORDER BY TM1.[ContactID] " _
            , False)
        ' Same single-parameter rule. Index 0 is @DepartmentID.
        If cmxContactsSelect8.IDbCommand.Parameters.Count = 0 Then
            cmxContactsSelect8.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@DepartmentID", DbType.Int64))
        End If
        cmxContactsSelect8.SetParameter(0, departmentID)
        xContactsSelect8 = cmxContactsSelect8.ExecuteReader(IIf(daCurrentTransaction Is Nothing, Configuration.ReaderCommandBehavior, CommandBehavior.Default))
        OpenByDepartmentID = xContactsSelect8

    End Function


    ''' <summary>
    ''' Deletes every contact in the department and returns the count reported by ExecuteStmt. For
    ''' example, with three contacts in department 7 it returns 3, and with none it returns 0. No
    ''' reader is opened. The connection stays open until Dispose or the next call.
    ''' </summary>
    Public Function DeleteByDepartmentID(ByVal departmentID As Long) As Integer
        init_reader()

        Dim retval As Integer = 0

        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)
        ' When a transaction is resolved, the delete runs inside it through the bound connection.
        cmxContactsDelete2 = connDefault.GetCommand("DELETE FROM [xContacts]  WHERE [DepartmentID] = @DepartmentID", False)
        If cmxContactsDelete2.IDbCommand.Parameters.Count = 0 Then
            cmxContactsDelete2.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@DepartmentID", DbType.Int64))
        End If
        cmxContactsDelete2.SetParameter(0, departmentID)
        retval = cmxContactsDelete2.ExecuteStmt()
        DeleteByDepartmentID = retval

    End Function

    ''' <summary>
    ''' Deletes every contact of the company and returns the affected row count, which is 0 when
    ''' none match.
    ''' </summary>
    Public Function DeleteByCompanyID(ByVal companyID As Long) As Integer
        init_reader()

        Dim retval As Integer = 0

        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)
        cmxContactsDelete3 = connDefault.GetCommand("DELETE FROM [xContacts]  WHERE [CompanyID] = @CompanyID", False)
        If cmxContactsDelete3.IDbCommand.Parameters.Count = 0 Then
            cmxContactsDelete3.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@CompanyID", DbType.Int64))
        End If
        cmxContactsDelete3.SetParameter(0, companyID)
        retval = cmxContactsDelete3.ExecuteStmt()
        DeleteByCompanyID = retval

    End Function

    ''' <summary>
    ''' Deletes every contact with the salutation and returns the affected row count, which is 0
    ''' when none match.
    ''' </summary>
    Public Function DeleteBySalutationID(ByVal salutationID As Long) As Integer
        init_reader()

        Dim retval As Integer = 0

        connDefault = dsDefault.GetReadWriteConnection(daCurrentTransaction)
        cmxContactsDelete4 = connDefault.GetCommand("DELETE FROM [xContacts]  WHERE [SalutationID] = @SalutationID", False)
        If cmxContactsDelete4.IDbCommand.Parameters.Count = 0 Then
            cmxContactsDelete4.IDbCommand.Parameters.Add(dsDefault.GetDbParameter("@SalutationID", DbType.Int64))
        End If
        cmxContactsDelete4.SetParameter(0, salutationID)
        retval = cmxContactsDelete4.ExecuteStmt()
        DeleteBySalutationID = retval

    End Function


    ''' <summary>
    ''' The nested Try/Finally blocks make the connection close and the store disposal run even when
    ''' closing the reader throws. m_Disposed is set first, so a repeated call returns at once.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        If Not m_Disposed Then
            m_Disposed = True
            Try
                If Not m_Closed AndAlso Not xContactsSelect8 Is Nothing Then
                    ' The flag is set before Close so that a failing Close is not attempted again
                    ' by a later Dispose.
                    m_Closed = True
                    xContactsSelect8.Close()
                End If
            Finally
                Try
                    If Not connDefault Is Nothing Then connDefault.Close()
                Finally
                    Cleanup()
                End Try
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Close and Dispose are the same operation. The instance can still be reused, because the next
    ''' Open or Delete call resets the flags through init_reader.
    ''' </summary>
    Public Sub Close()
        Dispose()
    End Sub

    ''' <summary>
    ''' Releases the DataStore last, after the reader and connection that came from it are closed.
    ''' </summary>
    Protected Sub Cleanup()
        If Not dsDefault Is Nothing Then dsDefault.Dispose()
    End Sub

    ''' <summary>
    ''' Resets the state flags for a new cycle. daCurrentTransaction is kept as it is when the
    ''' caller set it through the property.
    ''' </summary>
    Private Sub Initialize()
        m_Disposed = False
        m_Closed = False
        scmdbuf = ""
        If Transaction Is Nothing OrElse m_SlotTransaction Then
            ' When no transaction was set through the Transaction property, the one stored in the
            ' thread's named data slot is picked up, so this reader joins the caller's shared
            ' transaction. It stays Nothing when the slot is empty. It is looked up again on each
            ' call.
            daCurrentTransaction = CType(Thread.GetData(Thread.GetNamedDataSlot(DeklaritTransaction.TransactionSlotName)), IDbTransaction)
            ' Marks the transaction as slot-sourced, so the next Initialize refreshes it instead
            ' of keeping a stale one. A later Transaction assignment clears this mark.
            m_SlotTransaction = True
        End If
    End Sub
End Class
