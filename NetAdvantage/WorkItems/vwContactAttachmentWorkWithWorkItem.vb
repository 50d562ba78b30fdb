Imports NetAdvantage.SmartParts

Namespace WorkItems
''' <summary>
''' List screen of the vwContactAttachment data provider: vwContactAttachmentUserControl under the data provider tool bar.
''' FillData casts the controller's work item to this type to hand over the filled data set.
''' </summary>
Public Class vwContactAttachmentWorkWithWorkItem
    Inherits DataProviderWorkWithWorkItem(Of vwContactAttachmentUserControl)

    Public Sub New()
        MyBase.New(StringResources.vwContactAttachmentName)
    End Sub

End Class
End Namespace
