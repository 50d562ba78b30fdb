Namespace Controllers
''' <summary>
''' Holds only KeysRow, typed to xContactsRow, and has no logic.
''' </summary>
Public Class sNonEmployeeController
	Inherits Microsoft.Practices.CompositeUI.Controller
    Public KeysRow As ZenlaRix.sNonEmployeeDataSet.xContactsRow
End Class
End Namespace
