' A CompositeUI controller that holds only KeysRow, typed to sLogonDataSet.xUsersRow, and has no
' logic.
Namespace Controllers
Public Class sLogonController
	Inherits Microsoft.Practices.CompositeUI.Controller
    Public KeysRow As ZenlaRix.sLogonDataSet.xUsersRow
End Class
End Namespace
