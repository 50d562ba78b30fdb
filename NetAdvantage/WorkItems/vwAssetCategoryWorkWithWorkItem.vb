Imports NetAdvantage.SmartParts

Namespace WorkItems
''' <summary>
''' List screen of the vwAssetCategory data provider: vwAssetCategoryUserControl under the data provider tool bar.
''' FillData casts the controller's work item to this type to hand over the filled data set.
''' </summary>
Public Class vwAssetCategoryWorkWithWorkItem
    Inherits DataProviderWorkWithWorkItem(Of vwAssetCategoryUserControl)

    Public Sub New()
        MyBase.New(StringResources.vwAssetCategoryName)
    End Sub

End Class
End Namespace
