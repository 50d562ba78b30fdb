' Composite UI controller that holds nothing but a public typed row, KeysRow.
Namespace Controllers
Public Class vwReportsEmployeeController
	Inherits Microsoft.Practices.CompositeUI.Controller
    Public KeysRow As ZenlaRix.vwReportsEmployeeDataSet.xContactsRow
End Class
End Namespace
