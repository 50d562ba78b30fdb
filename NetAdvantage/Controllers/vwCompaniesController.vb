Namespace Controllers
''' <summary>
''' Holds only KeysRow, typed to xCompaniesRow, and has no logic.
''' </summary>
Public Class vwCompaniesController
	Inherits Microsoft.Practices.CompositeUI.Controller
    Public KeysRow As ZenlaRix.vwCompaniesDataSet.xCompaniesRow
End Class
End Namespace
