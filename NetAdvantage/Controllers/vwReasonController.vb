' Composite UI controller whose only member is the public typed row field KeysRow.
Namespace Controllers
Public Class vwReasonController
	Inherits Microsoft.Practices.CompositeUI.Controller
    Public KeysRow As ZenlaRix.vwReasonDataSet.eaReasonRow
End Class
End Namespace
