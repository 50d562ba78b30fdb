Namespace Controllers
''' <summary>
''' Holds only KeysRow, typed to xAttachmentRow, and has no logic.
''' </summary>
Public Class vwContactAttachmentController
	Inherits Microsoft.Practices.CompositeUI.Controller
    Public KeysRow As ZenlaRix.vwContactAttachmentDataSet.xAttachmentRow
End Class
End Namespace
