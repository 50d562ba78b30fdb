Namespace Controllers
''' <summary>
''' Holds only KeysRow, typed to xCountriesRow, and has no logic.
''' </summary>
Public Class vwCountriesController
	Inherits Microsoft.Practices.CompositeUI.Controller
    Public KeysRow As ZenlaRix.vwCountriesDataSet.xCountriesRow
End Class
End Namespace
