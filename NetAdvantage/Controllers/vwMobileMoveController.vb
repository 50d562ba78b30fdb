' Composite UI controller that holds nothing but a public typed row, KeysRow.
Namespace Controllers
Public Class vwMobileMoveController
	Inherits Microsoft.Practices.CompositeUI.Controller
    Public KeysRow As ZenlaRix.vwMobileMoveDataSet.eaMobileMoveRow
End Class
End Namespace
