Imports NetAdvantage.SmartParts

Namespace WorkItems
''' <summary>
''' List screen of the sAssetView data provider: sAssetViewUserControl under the data provider tool bar.
''' FillData casts the controller's work item to this type to hand over the filled data set.
''' </summary>
Public Class sAssetViewWorkWithWorkItem
    Inherits DataProviderWorkWithWorkItem(Of sAssetViewUserControl)

    Public Sub New()
        MyBase.New(StringResources.sAssetViewName)
    End Sub

End Class
End Namespace
