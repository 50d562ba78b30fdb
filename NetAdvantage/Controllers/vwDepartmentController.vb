Namespace Controllers
''' <summary>
''' Holds only KeysRow, typed to xDepartmentRow, and has no logic.
''' </summary>
Public Class vwDepartmentController
	Inherits Microsoft.Practices.CompositeUI.Controller
    Public KeysRow As ZenlaRix.vwDepartmentDataSet.xDepartmentRow
End Class
End Namespace
