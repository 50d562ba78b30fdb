Imports NetAdvantage.SmartParts

Namespace WorkItems
''' <summary>
''' List screen of the sAssetTypeStringReturn data provider: sAssetTypeStringReturnUserControl under the data provider tool bar.
''' FillData casts the controller's work item to this type to hand over the filled data set.
''' </summary>
Public Class sAssetTypeStringReturnWorkWithWorkItem
    Inherits DataProviderWorkWithWorkItem(Of sAssetTypeStringReturnUserControl)

    Public Sub New()
        MyBase.New(StringResources.sAssetTypeStringReturnName)
    End Sub

End Class
End Namespace
