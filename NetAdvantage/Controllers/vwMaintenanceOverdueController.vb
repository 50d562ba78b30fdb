Namespace Controllers
''' <summary>
''' Holds only KeysRow, typed to eaAssetRow, and has no logic.
''' </summary>
Public Class vwMaintenanceOverdueController
	Inherits Microsoft.Practices.CompositeUI.Controller
    Public KeysRow As ZenlaRix.vwMaintenanceOverdueDataSet.eaAssetRow
End Class
End Namespace
