Namespace Controllers
''' <summary>
''' Holds only KeysRow, typed to eaDiscrepancyRow, and has no logic.
''' </summary>
Public Class vwDiscrepancyController
	Inherits Microsoft.Practices.CompositeUI.Controller
    Public KeysRow As ZenlaRix.vwDiscrepancyDataSet.eaDiscrepancyRow
End Class
End Namespace
