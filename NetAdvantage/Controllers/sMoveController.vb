Namespace Controllers
''' <summary>
''' Holds only KeysRow, typed to eaAssetRow, and has no logic.
''' </summary>
Public Class sMoveController
	Inherits Microsoft.Practices.CompositeUI.Controller
    Public KeysRow As ZenlaRix.sMoveDataSet.eaAssetRow
End Class
End Namespace
