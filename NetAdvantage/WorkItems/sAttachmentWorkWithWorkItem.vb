Imports NetAdvantage.SmartParts

Namespace WorkItems
''' <summary>
''' List screen of the sAttachment data provider: sAttachmentUserControl under the data provider tool bar.
''' FillData casts the controller's work item to this type to hand over the filled data set.
''' </summary>
Public Class sAttachmentWorkWithWorkItem
    Inherits DataProviderWorkWithWorkItem(Of sAttachmentUserControl)

    Public Sub New()
        MyBase.New(StringResources.sAttachmentName)
    End Sub

End Class
End Namespace
