' Composite UI controller whose only member is the public typed row field KeysRow.
Namespace Controllers
Public Class vwMobileAssetController
	Inherits Microsoft.Practices.CompositeUI.Controller
    Public KeysRow As ZenlaRix.vwMobileAssetDataSet.eaMobileNewAssetRow
End Class
End Namespace
