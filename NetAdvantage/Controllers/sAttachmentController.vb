Namespace Controllers
''' <summary>
''' Holds only KeysRow, typed to xAttachmentRow, and has no logic.
''' </summary>
Public Class sAttachmentController
	Inherits Microsoft.Practices.CompositeUI.Controller
    Public KeysRow As ZenlaRix.sAttachmentDataSet.xAttachmentRow
End Class
End Namespace
