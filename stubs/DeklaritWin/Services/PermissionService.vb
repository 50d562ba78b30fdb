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

Namespace Deklarit.Practices.CompositeUI.Services

    Public NotInheritable Class PermissionServices

        Private Shared ReadOnly s_GrantAll As New GrantAllPermissionService()

        Private Sub New()
        End Sub

        ''' <summary>The IPermissionService of workItem (or a parent); the stand-in that grants every
        ''' name when none is registered.</summary>
        Public Shared Function [For](ByVal workItem As Microsoft.Practices.CompositeUI.WorkItem) As IPermissionService
            Dim service As IPermissionService = Nothing
            If workItem IsNot Nothing Then service = workItem.Services.Get(Of IPermissionService)()
            If service Is Nothing Then service = s_GrantAll
            Return service
        End Function

    End Class

End Namespace
