Imports NetAdvantage.SmartParts

Namespace WorkItems
''' <summary>
''' List screen of the vwAssetIsCheckedOut data provider: vwAssetIsCheckedOutUserControl under the data provider tool bar.
''' FillData casts the controller's work item to this type to hand over the filled data set.
''' </summary>
Public Class vwAssetIsCheckedOutWorkWithWorkItem
    Inherits DataProviderWorkWithWorkItem(Of vwAssetIsCheckedOutUserControl)

    Public Sub New()
        MyBase.New(StringResources.vwAssetIsCheckedOutName)
    End Sub

End Class
End Namespace
