' A CompositeUI controller that holds only KeysRow, typed to sAssetTypeDataSet.eaAssetTypeRow, and
' has no logic.
Namespace Controllers
Public Class sAssetTypeController
	Inherits Microsoft.Practices.CompositeUI.Controller
    Public KeysRow As ZenlaRix.sAssetTypeDataSet.eaAssetTypeRow
End Class
End Namespace
