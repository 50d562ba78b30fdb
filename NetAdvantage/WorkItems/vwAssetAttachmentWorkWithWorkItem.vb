Imports NetAdvantage.SmartParts

Namespace WorkItems
''' <summary>
''' List screen of the vwAssetAttachment data provider: vwAssetAttachmentUserControl under the data provider tool bar.
''' FillData casts the controller's work item to this type to hand over the filled data set.
''' </summary>
Public Class vwAssetAttachmentWorkWithWorkItem
    Inherits DataProviderWorkWithWorkItem(Of vwAssetAttachmentUserControl)

    Public Sub New()
        MyBase.New(StringResources.vwAssetAttachmentName)
    End Sub

End Class
End Namespace
