Namespace Controllers
''' <summary>
''' Holds only KeysRow, typed to xCompaniesRow, and has no logic.
''' </summary>
Public Class vwMaintenanceCompanyController
	Inherits Microsoft.Practices.CompositeUI.Controller
    Public KeysRow As ZenlaRix.vwMaintenanceCompanyDataSet.xCompaniesRow
End Class
End Namespace
