' Composite UI controller whose only member is a public KeysRow typed row field.
Namespace Controllers
Public Class vwUsersController
	Inherits Microsoft.Practices.CompositeUI.Controller
    Public KeysRow As ZenlaRix.vwUsersDataSet.xUsersRow
End Class
End Namespace
