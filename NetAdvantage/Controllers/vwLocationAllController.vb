' Controller with no logic that holds one vwLocationAllDataSet eaLocationRow in KeysRow.
Namespace Controllers
Public Class vwLocationAllController
	Inherits Microsoft.Practices.CompositeUI.Controller
    Public KeysRow As ZenlaRix.vwLocationAllDataSet.eaLocationRow
End Class
End Namespace
