' Composite UI controller whose only member is a public KeysRow typed row field.
Namespace Controllers
Public Class vwSuburbsController
	Inherits Microsoft.Practices.CompositeUI.Controller
    Public KeysRow As ZenlaRix.vwSuburbsDataSet.xSuburbsRow
End Class
End Namespace
