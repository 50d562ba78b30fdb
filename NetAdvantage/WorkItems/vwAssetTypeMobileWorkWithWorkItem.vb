Imports NetAdvantage.SmartParts

Namespace WorkItems
''' <summary>
''' List screen of the vwAssetTypeMobile data provider: vwAssetTypeMobileUserControl under the data provider tool bar.
''' FillData casts the controller's work item to this type to hand over the filled data set.
''' </summary>
Public Class vwAssetTypeMobileWorkWithWorkItem
    Inherits DataProviderWorkWithWorkItem(Of vwAssetTypeMobileUserControl)

    Public Sub New()
        MyBase.New(StringResources.vwAssetTypeMobileName)
    End Sub

End Class
End Namespace
