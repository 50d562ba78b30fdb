Namespace Controllers
''' <summary>
''' Holds only KeysRow, typed to eaMaintenanceOccursRow, and has no logic.
''' </summary>
Public Class vwMaintenanceOccursController
	Inherits Microsoft.Practices.CompositeUI.Controller
    Public KeysRow As ZenlaRix.vwMaintenanceOccursDataSet.eaMaintenanceOccursRow
End Class
End Namespace
