Namespace Controllers
''' <summary>
''' Holds only KeysRow, typed to xAddressTypesRow, and has no logic.
''' </summary>
Public Class vwAddressTypesController
	Inherits Microsoft.Practices.CompositeUI.Controller
    Public KeysRow As ZenlaRix.vwAddressTypesDataSet.xAddressTypesRow
End Class
End Namespace
