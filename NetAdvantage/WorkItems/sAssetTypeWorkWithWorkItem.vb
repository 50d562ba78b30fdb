Imports NetAdvantage.SmartParts

Namespace WorkItems
''' <summary>
''' List screen of the sAssetType data provider: sAssetTypeUserControl under the data provider tool bar.
''' FillData casts the controller's work item to this type to hand over the filled data set.
''' </summary>
Public Class sAssetTypeWorkWithWorkItem
    Inherits DataProviderWorkWithWorkItem(Of sAssetTypeUserControl)

    Public Sub New()
        MyBase.New(StringResources.sAssetTypeName)
    End Sub

End Class
End Namespace
