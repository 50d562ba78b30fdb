' Composite UI controller that carries one public typed row field named KeysRow.
Namespace Controllers
Public Class vwReportLocationController
	Inherits Microsoft.Practices.CompositeUI.Controller
    Public KeysRow As ZenlaRix.vwReportLocationDataSet.eaLocationRow
End Class
End Namespace
