Imports NetAdvantage.SmartParts

Namespace WorkItems
''' <summary>
''' List screen of the vwCommsAssetType data provider: vwCommsAssetTypeUserControl under the data provider tool bar.
''' FillData casts the controller's work item to this type to hand over the filled data set.
''' </summary>
Public Class vwCommsAssetTypeWorkWithWorkItem
    Inherits DataProviderWorkWithWorkItem(Of vwCommsAssetTypeUserControl)

    Public Sub New()
        MyBase.New(StringResources.vwCommsAssetTypeName)
    End Sub

End Class
End Namespace
