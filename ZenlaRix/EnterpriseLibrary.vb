Imports Microsoft.Practices.EnterpriseLibrary.Common.Configuration

''' <summary>
''' The data layer's Enterprise Library settings, one instance per process: the configuration
''' source (ConfigurationContext) that every adapter factory hands out and takes, so that a source
''' set through one factory is the one all of them see. Nothing until a source is set.
''' </summary>
Public NotInheritable Class EnterpriseLibrary

    Private Shared ReadOnly m_Instance As New EnterpriseLibrary()
    Private m_ConfigurationContext As IConfigurationSource

    Private Sub New()
    End Sub

    Public Shared ReadOnly Property Instance() As EnterpriseLibrary
        Get
            Return m_Instance
        End Get
    End Property

    Public Property ConfigurationContext() As IConfigurationSource
        Get
            Return m_ConfigurationContext
        End Get
        Set(ByVal value As IConfigurationSource)
            m_ConfigurationContext = value
        End Set
    End Property

End Class
