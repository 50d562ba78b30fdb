Namespace Controllers
''' <summary>
''' Holds only KeysRow, typed to xContactsRow, and has no logic.
''' </summary>
Public Class vwContactsCheckCodeController
	Inherits Microsoft.Practices.CompositeUI.Controller
    Public KeysRow As ZenlaRix.vwContactsCheckCodeDataSet.xContactsRow
End Class
End Namespace
