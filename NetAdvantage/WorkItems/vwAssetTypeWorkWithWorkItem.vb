Imports NetAdvantage.SmartParts

Namespace WorkItems
''' <summary>
''' List screen of the vwAssetType data provider: vwAssetTypeUserControl under the data provider tool bar.
''' FillData casts the controller's work item to this type to hand over the filled data set.
''' </summary>
Public Class vwAssetTypeWorkWithWorkItem
    Inherits DataProviderWorkWithWorkItem(Of vwAssetTypeUserControl)

    Public Sub New()
        MyBase.New(StringResources.vwAssetTypeName)
    End Sub

End Class
End Namespace
