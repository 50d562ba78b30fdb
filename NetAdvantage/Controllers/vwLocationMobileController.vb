Namespace Controllers
''' <summary>
''' Holds only KeysRow, typed to eaMobileNewLocationsRow, and has no logic.
''' </summary>
Public Class vwLocationMobileController
	Inherits Microsoft.Practices.CompositeUI.Controller
    Public KeysRow As ZenlaRix.vwLocationMobileDataSet.eaMobileNewLocationsRow
End Class
End Namespace
