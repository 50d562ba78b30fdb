Namespace Controllers
''' <summary>
''' Holds only KeysRow, typed to eaMobileNewAssetTypeRow, and has no logic.
''' </summary>
Public Class vwAssetTypeMobileController
	Inherits Microsoft.Practices.CompositeUI.Controller
    Public KeysRow As ZenlaRix.vwAssetTypeMobileDataSet.eaMobileNewAssetTypeRow
End Class
End Namespace
