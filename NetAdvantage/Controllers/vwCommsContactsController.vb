Namespace Controllers
''' <summary>
''' Holds only KeysRow, typed to xContactsRow, and has no logic.
''' </summary>
Public Class vwCommsContactsController
	Inherits Microsoft.Practices.CompositeUI.Controller
    Public KeysRow As ZenlaRix.vwCommsContactsDataSet.xContactsRow
End Class
End Namespace
