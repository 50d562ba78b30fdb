' A CompositeUI controller that holds only KeysRow, typed to vwCommsLocationDataSet.eaLocationRow,
' and has no logic.
Namespace Controllers
Public Class vwCommsLocationController
	Inherits Microsoft.Practices.CompositeUI.Controller
    Public KeysRow As ZenlaRix.vwCommsLocationDataSet.eaLocationRow
End Class
End Namespace
