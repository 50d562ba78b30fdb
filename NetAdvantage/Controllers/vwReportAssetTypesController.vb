' Composite UI controller that holds nothing but a public typed row, KeysRow.
Namespace Controllers
Public Class vwReportAssetTypesController
	Inherits Microsoft.Practices.CompositeUI.Controller
    Public KeysRow As ZenlaRix.vwReportAssetTypesDataSet.eaAssetTypeRow
End Class
End Namespace
