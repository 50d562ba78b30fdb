Namespace Controllers
''' <summary>
''' Holds only KeysRow, typed to eaMissingStockRow, and has no logic.
''' </summary>
Public Class vwMissingStockByLocationController
	Inherits Microsoft.Practices.CompositeUI.Controller
    Public KeysRow As ZenlaRix.vwMissingStockByLocationDataSet.eaMissingStockRow
End Class
End Namespace
