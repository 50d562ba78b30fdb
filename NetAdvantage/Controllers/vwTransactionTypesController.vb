' Composite UI controller that holds nothing but a public typed row, KeysRow.
Namespace Controllers
Public Class vwTransactionTypesController
	Inherits Microsoft.Practices.CompositeUI.Controller
    Public KeysRow As ZenlaRix.vwTransactionTypesDataSet.eaTransactionTypesRow
End Class
End Namespace
