' Stand-in for the generator vendor's permission check (Deklarit.Practices.CompositeUI.Services).
' The program has no sign-in: the plain stand-in grants every permission name. Command definitions
' combine the answers by their permission expressions (UICommandDefinition.IsPermitted).
Namespace Deklarit.Practices.CompositeUI.Services

    Public Interface IPermissionService
        Function IsGranted(ByVal permissionName As String) As Boolean
    End Interface

    ''' <summary>Grants every permission name (there is no signed-in user to refuse).</summary>
    Public Class GrantAllPermissionService
        Implements IPermissionService

        Public Function IsGranted(ByVal permissionName As String) As Boolean Implements IPermissionService.IsGranted
            Return True
        End Function
    End Class

End Namespace
