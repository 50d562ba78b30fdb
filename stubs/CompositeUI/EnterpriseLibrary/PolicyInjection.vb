' Stand-in for Microsoft.Practices.EnterpriseLibrary (policy injection and the configuration source
' contract). This program configures no policy, so PolicyInjection.Create builds the object and hands
' it back through the asked interface, with no call handler around it. Written from the callers.

Namespace Microsoft.Practices.EnterpriseLibrary.PolicyInjection

    Public NotInheritable Class PolicyInjection

        Private Sub New()
        End Sub

        ''' <summary>A new TObject (built with args for its constructor), returned as TInterface.</summary>
        Public Shared Function Create(Of TObject, TInterface)(ByVal ParamArray args As Object()) As TInterface
            Return DirectCast(Microsoft.Practices.ObjectBuilder.Construction.CreateInstance(GetType(TObject), args), TInterface)
        End Function

        Public Shared Function Create(Of TObject)(ByVal ParamArray args As Object()) As TObject
            Return DirectCast(Microsoft.Practices.ObjectBuilder.Construction.CreateInstance(GetType(TObject), args), TObject)
        End Function
    End Class

End Namespace

Namespace Microsoft.Practices.EnterpriseLibrary.Common.Configuration

    ''' <summary>Where the library's configuration sections are read from.</summary>
    Public Interface IConfigurationSource
        Function GetSection(ByVal sectionName As String) As System.Configuration.ConfigurationSection
    End Interface

End Namespace
