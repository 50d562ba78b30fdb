' Composite UI controller whose only member is the public typed row field KeysRow.
Namespace Controllers
Public Class vwStatesController
	Inherits Microsoft.Practices.CompositeUI.Controller
    Public KeysRow As ZenlaRix.vwStatesDataSet.xStatesRow
End Class
End Namespace
