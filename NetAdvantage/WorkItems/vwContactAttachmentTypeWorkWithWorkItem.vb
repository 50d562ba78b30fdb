Imports NetAdvantage.SmartParts

Namespace WorkItems
''' <summary>
''' List screen of the vwContactAttachmentType data provider: vwContactAttachmentTypeUserControl under the data provider tool bar.
''' FillData casts the controller's work item to this type to hand over the filled data set.
''' </summary>
Public Class vwContactAttachmentTypeWorkWithWorkItem
    Inherits DataProviderWorkWithWorkItem(Of vwContactAttachmentTypeUserControl)

    Public Sub New()
        MyBase.New(StringResources.vwContactAttachmentTypeName)
    End Sub

End Class
End Namespace
