Namespace Controllers
''' <summary>
''' Holds only KeysRow, typed to eaTransactionRow, and has no logic.
''' </summary>
Public Class vwAuditReportController
	Inherits Microsoft.Practices.CompositeUI.Controller
    Public KeysRow As ZenlaRix.vwAuditReportDataSet.eaTransactionRow
End Class
End Namespace
