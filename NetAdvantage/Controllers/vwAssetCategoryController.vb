Namespace Controllers
''' <summary>
''' Holds only KeysRow, typed to eaAssetCategoryRow, and has no logic.
''' </summary>
Public Class vwAssetCategoryController
	Inherits Microsoft.Practices.CompositeUI.Controller
    Public KeysRow As ZenlaRix.vwAssetCategoryDataSet.eaAssetCategoryRow
End Class
End Namespace
