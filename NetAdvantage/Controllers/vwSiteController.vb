' Composite UI controller that carries one public typed row field named KeysRow.
Namespace Controllers
Public Class vwSiteController
	Inherits Microsoft.Practices.CompositeUI.Controller
    Public KeysRow As ZenlaRix.vwSiteDataSet.eaSiteRow
End Class
End Namespace
