Namespace Controllers
''' <summary>
''' Holds only KeysRow, typed to eaAssetRow, and has no logic.
''' </summary>
Public Class vwAssetIsCheckedOutController
	Inherits Microsoft.Practices.CompositeUI.Controller
    Public KeysRow As ZenlaRix.vwAssetIsCheckedOutDataSet.eaAssetRow
End Class
End Namespace
