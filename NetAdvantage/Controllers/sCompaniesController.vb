Namespace Controllers
''' <summary>
''' Holds only KeysRow, typed to xCompaniesRow, and has no logic.
''' </summary>
Public Class sCompaniesController
	Inherits Microsoft.Practices.CompositeUI.Controller
    Public KeysRow As ZenlaRix.sCompaniesDataSet.xCompaniesRow
End Class
End Namespace
