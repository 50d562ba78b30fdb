Imports NetAdvantage.SmartParts

Namespace WorkItems
''' <summary>
''' List screen of the sAsset data provider: sAssetUserControl under the data provider tool bar.
''' FillData casts the controller's work item to this type to hand over the filled data set.
''' </summary>
Public Class sAssetWorkWithWorkItem
    Inherits DataProviderWorkWithWorkItem(Of sAssetUserControl)

    Public Sub New()
        MyBase.New(StringResources.sAssetName)
    End Sub

End Class
End Namespace
