' A CompositeUI controller that holds only KeysRow, typed to vwAssetTypeDataSet.eaAssetTypeRow,
' and has no logic.
Namespace Controllers
Public Class vwAssetTypeController
	Inherits Microsoft.Practices.CompositeUI.Controller
    Public KeysRow As ZenlaRix.vwAssetTypeDataSet.eaAssetTypeRow
End Class
End Namespace
