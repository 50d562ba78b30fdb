Namespace Controllers
''' <summary>
''' Holds only KeysRow, typed to eaMaintenanceRow, and has no logic.
''' </summary>
Public Class sMaintenanceController
	Inherits Microsoft.Practices.CompositeUI.Controller
    Public KeysRow As ZenlaRix.sMaintenanceDataSet.eaMaintenanceRow
End Class
End Namespace
