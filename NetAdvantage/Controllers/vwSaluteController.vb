' Composite UI controller whose only member is a public KeysRow typed row field.
Namespace Controllers
Public Class vwSaluteController
	Inherits Microsoft.Practices.CompositeUI.Controller
    Public KeysRow As ZenlaRix.vwSaluteDataSet.xSalutationRow
End Class
End Namespace
