Namespace Controllers
''' <summary>
''' Holds only KeysRow, typed to eaAssetAttachmentRow, and has no logic.
''' </summary>
Public Class vwAssetAttachmentController
	Inherits Microsoft.Practices.CompositeUI.Controller
    Public KeysRow As ZenlaRix.vwAssetAttachmentDataSet.eaAssetAttachmentRow
End Class
End Namespace
