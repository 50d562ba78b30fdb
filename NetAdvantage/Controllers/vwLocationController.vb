' Controller with no logic that holds one vwLocationDataSet eaLocationRow in KeysRow.
Namespace Controllers
Public Class vwLocationController
	Inherits Microsoft.Practices.CompositeUI.Controller
    Public KeysRow As ZenlaRix.vwLocationDataSet.eaLocationRow
End Class
End Namespace
