Imports NetAdvantage.SmartParts

Namespace WorkItems
''' <summary>
''' List screen of the vwMobileAsset data provider: vwMobileAssetUserControl under the data provider tool bar.
''' FillData casts the controller's work item to this type to hand over the filled data set.
''' </summary>
Public Class vwMobileAssetWorkWithWorkItem
    Inherits DataProviderWorkWithWorkItem(Of vwMobileAssetUserControl)

    Public Sub New()
        MyBase.New(StringResources.vwMobileAssetName)
    End Sub

End Class
End Namespace
