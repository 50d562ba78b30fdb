Namespace Controllers
''' <summary>
''' Holds only KeysRow, typed to xCompanyTypesRow, and has no logic.
''' </summary>
Public Class vwCompanyTypesController
	Inherits Microsoft.Practices.CompositeUI.Controller
    Public KeysRow As ZenlaRix.vwCompanyTypesDataSet.xCompanyTypesRow
End Class
End Namespace
