' Composite UI controller that holds nothing but a public typed row, KeysRow.
Namespace Controllers
Public Class vwStatusController
	Inherits Microsoft.Practices.CompositeUI.Controller
    Public KeysRow As ZenlaRix.vwStatusDataSet.xStatusRow
End Class
End Namespace
