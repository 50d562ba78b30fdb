' Composite UI controller that carries one public typed row field named KeysRow.
Namespace Controllers
Public Class vwTransactionAllTypesController
	Inherits Microsoft.Practices.CompositeUI.Controller
    Public KeysRow As ZenlaRix.vwTransactionAllTypesDataSet.eaTransactionRow
End Class
End Namespace
