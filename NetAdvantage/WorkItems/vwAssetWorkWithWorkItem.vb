Imports NetAdvantage.SmartParts

Namespace WorkItems
''' <summary>
''' List screen of the vwAsset data provider: vwAssetUserControl under the data provider tool bar.
''' FillData casts the controller's work item to this type to hand over the filled data set.
''' </summary>
Public Class vwAssetWorkWithWorkItem
    Inherits DataProviderWorkWithWorkItem(Of vwAssetUserControl)

    Public Sub New()
        MyBase.New(StringResources.vwAssetName)
    End Sub

End Class
End Namespace
