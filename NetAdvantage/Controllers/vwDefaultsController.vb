Namespace Controllers
''' <summary>
''' Holds only KeysRow, typed to xDefaultsRow, and has no logic.
''' </summary>
Public Class vwDefaultsController
	Inherits Microsoft.Practices.CompositeUI.Controller
    Public KeysRow As ZenlaRix.vwDefaultsDataSet.xDefaultsRow
End Class
End Namespace
