Namespace Controllers
''' <summary>
''' Holds only KeysRow, typed to xAddressesRow, and has no logic.
''' </summary>
Public Class vwAddressController
	Inherits Microsoft.Practices.CompositeUI.Controller
    Public KeysRow As ZenlaRix.vwAddressDataSet.xAddressesRow
End Class
End Namespace
