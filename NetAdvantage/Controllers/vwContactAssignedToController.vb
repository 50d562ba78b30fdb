Namespace Controllers
''' <summary>
''' Holds only KeysRow, typed to xContactsRow, and has no logic.
''' </summary>
Public Class vwContactAssignedToController
	Inherits Microsoft.Practices.CompositeUI.Controller
    Public KeysRow As ZenlaRix.vwContactAssignedToDataSet.xContactsRow
End Class
End Namespace
