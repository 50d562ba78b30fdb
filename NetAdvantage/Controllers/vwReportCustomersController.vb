' Composite UI controller whose only member is a public KeysRow typed row field.
Namespace Controllers
Public Class vwReportCustomersController
	Inherits Microsoft.Practices.CompositeUI.Controller
    Public KeysRow As ZenlaRix.vwReportCustomersDataSet.xAddressesRow
End Class
End Namespace
