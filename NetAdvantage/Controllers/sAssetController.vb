Namespace Controllers
''' <summary>
''' Holds only KeysRow, typed to eaAssetRow, and has no logic.
''' </summary>
Public Class sAssetController
	Inherits Microsoft.Practices.CompositeUI.Controller
    Public KeysRow As ZenlaRix.sAssetDataSet.eaAssetRow
End Class
End Namespace
