Namespace Controllers
''' <summary>
''' Holds only KeysRow, typed to xLicensesRow, and has no logic.
''' </summary>
Public Class vwLicensesController
	Inherits Microsoft.Practices.CompositeUI.Controller
    Public KeysRow As ZenlaRix.vwLicensesDataSet.xLicensesRow
End Class
End Namespace
