Namespace Controllers
''' <summary>
''' Holds only KeysRow, typed to eaAssetRow, and has no logic.
''' </summary>
Public Class sCheckedOutController
	Inherits Microsoft.Practices.CompositeUI.Controller
    Public KeysRow As ZenlaRix.sCheckedOutDataSet.eaAssetRow
End Class
End Namespace
