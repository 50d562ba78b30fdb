Imports NetAdvantage.SmartParts

Namespace WorkItems
''' <summary>
''' List screen of the vwCommsAsset data provider: vwCommsAssetUserControl under the data provider tool bar.
''' FillData casts the controller's work item to this type to hand over the filled data set.
''' </summary>
Public Class vwCommsAssetWorkWithWorkItem
    Inherits DataProviderWorkWithWorkItem(Of vwCommsAssetUserControl)

    Public Sub New()
        MyBase.New(StringResources.vwCommsAssetName)
    End Sub

End Class
End Namespace
