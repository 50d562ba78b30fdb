Namespace Controllers
''' <summary>
''' Holds only KeysRow, typed to xContactsRow, and has no logic.
''' </summary>
Public Class vwCompanyInfoContactsController
	Inherits Microsoft.Practices.CompositeUI.Controller
    Public KeysRow As ZenlaRix.vwCompanyInfoContactsDataSet.xContactsRow
End Class
End Namespace
