Namespace Controllers
''' <summary>
''' Holds only KeysRow, typed to xAttachmentTypeRow, and has no logic.
''' </summary>
Public Class vwContactAttachmentTypeController
	Inherits Microsoft.Practices.CompositeUI.Controller
    Public KeysRow As ZenlaRix.vwContactAttachmentTypeDataSet.xAttachmentTypeRow
End Class
End Namespace
