' Composite UI controller whose only member is a public KeysRow typed row field.
Namespace Controllers
Public Class vwNonEmployeeContactsController
	Inherits Microsoft.Practices.CompositeUI.Controller
    Public KeysRow As ZenlaRix.vwNonEmployeeContactsDataSet.xContactsRow
End Class
End Namespace
