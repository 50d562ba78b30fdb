' A CompositeUI controller that holds only KeysRow, typed to
' sAssetTypeStringReturnDataSet.eaAssetTypeRow, and has no logic.
Namespace Controllers
Public Class sAssetTypeStringReturnController
	Inherits Microsoft.Practices.CompositeUI.Controller
    Public KeysRow As ZenlaRix.sAssetTypeStringReturnDataSet.eaAssetTypeRow
End Class
End Namespace
