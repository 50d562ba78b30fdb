Namespace Controllers
''' <summary>
''' Holds only KeysRow, typed to xConfigurationsRow, and has no logic.
''' </summary>
Public Class vwConfigurationsController
	Inherits Microsoft.Practices.CompositeUI.Controller
    Public KeysRow As ZenlaRix.vwConfigurationsDataSet.xConfigurationsRow
End Class
End Namespace
