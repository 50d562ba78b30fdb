Namespace Controllers
''' <summary>
''' Holds only KeysRow, typed to eaMaintenanceRow, and has no logic.
''' </summary>
Public Class vwMaintenanceController
	Inherits Microsoft.Practices.CompositeUI.Controller
    Public KeysRow As ZenlaRix.vwMaintenanceDataSet.eaMaintenanceRow
End Class
End Namespace
