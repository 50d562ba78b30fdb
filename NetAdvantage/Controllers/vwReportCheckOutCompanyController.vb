' Composite UI controller whose only member is the public typed row field KeysRow.
Namespace Controllers
Public Class vwReportCheckOutCompanyController
	Inherits Microsoft.Practices.CompositeUI.Controller
    Public KeysRow As ZenlaRix.vwReportCheckOutCompanyDataSet.eaTransactionRow
End Class
End Namespace
