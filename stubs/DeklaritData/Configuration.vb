' Stand-in for the generator vendor's data runtime: its configuration contracts
' (Deklarit.Configuration: the factory of connected adapters, the shared configuration object)
' and the transaction that such a factory hands out (Deklarit.Data.IDeklaritTransaction).

Namespace Deklarit.Data

    ''' <summary>
    ''' A transaction that the adapters of the thread that opened it join; it ends with Commit
    ''' or Rollback (Dispose rolls back one still open).
    ''' </summary>
    Public Interface IDeklaritTransaction
        Inherits IDisposable

        Sub Commit()
        Sub Rollback()
    End Interface

End Namespace

Namespace Deklarit.Configuration

    ''' <summary>The configuration that the runtime shares in the process.</summary>
    Public Interface IDeklaritConfiguration
    End Interface

    Public Class Configuration
        Implements IDeklaritConfiguration

        Private Shared m_Instance As IDeklaritConfiguration = New Configuration()

        ''' <summary>The shared configuration; whatever is set here every later reader sees.</summary>
        Public Shared Property Instance() As IDeklaritConfiguration
            Get
                Return m_Instance
            End Get
            Set(ByVal value As IDeklaritConfiguration)
                m_Instance = value
            End Set
        End Property
    End Class

    ''' <summary>A factory of adapters that also hands out transactions and the shared configuration.</summary>
    Public Interface IConnectedDataAdapterFactory
        Function GetDeklaritTransaction(ByVal level As System.Data.IsolationLevel) As Deklarit.Data.IDeklaritTransaction
        Function GetDeklaritTransaction() As Deklarit.Data.IDeklaritTransaction
        Property EnterpriseLibraryConfigurationContext() As Object
        Property IDeklaritConfiguration() As IDeklaritConfiguration
    End Interface

End Namespace
