' Composite UI controller that carries one public typed row field named KeysRow.
Namespace Controllers
Public Class vwPostcodesController
	Inherits Microsoft.Practices.CompositeUI.Controller
    Public KeysRow As ZenlaRix.vwPostcodesDataSet.xPostcodesRow
End Class
End Namespace
