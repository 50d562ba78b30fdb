Namespace Controllers
''' <summary>
''' Holds only KeysRow, typed to eaAssetRow, and has no logic.
''' </summary>
Public Class sMaintenanceEntryController
	Inherits Microsoft.Practices.CompositeUI.Controller
    Public KeysRow As ZenlaRix.sMaintenanceEntryDataSet.eaAssetRow
End Class
End Namespace
