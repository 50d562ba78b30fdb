Namespace Controllers
''' <summary>
''' Holds only KeysRow, typed to eaConditionRow, and has no logic.
''' </summary>
Public Class vwConditionController
	Inherits Microsoft.Practices.CompositeUI.Controller
    Public KeysRow As ZenlaRix.vwConditionDataSet.eaConditionRow
End Class
End Namespace
