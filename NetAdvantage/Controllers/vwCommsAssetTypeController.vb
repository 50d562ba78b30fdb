' A CompositeUI controller that holds only KeysRow, typed to
' vwCommsAssetTypeDataSet.eaAssetTypeRow, and has no logic.
Namespace Controllers
Public Class vwCommsAssetTypeController
	Inherits Microsoft.Practices.CompositeUI.Controller
    Public KeysRow As ZenlaRix.vwCommsAssetTypeDataSet.eaAssetTypeRow
End Class
End Namespace
