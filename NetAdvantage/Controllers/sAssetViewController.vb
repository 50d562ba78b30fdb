Namespace Controllers
''' <summary>
''' Holds only KeysRow, typed to eaAssetRow, and has no logic.
''' </summary>
Public Class sAssetViewController
	Inherits Microsoft.Practices.CompositeUI.Controller
    Public KeysRow As ZenlaRix.sAssetViewDataSet.eaAssetRow
End Class
End Namespace
