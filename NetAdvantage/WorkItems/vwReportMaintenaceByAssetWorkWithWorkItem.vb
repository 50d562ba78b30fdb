Imports NetAdvantage.SmartParts

Namespace WorkItems
''' <summary>
''' List screen of the vwReportMaintenaceByAsset data provider: vwReportMaintenaceByAssetUserControl under the data provider tool bar.
''' FillData casts the controller's work item to this type to hand over the filled data set.
''' </summary>
Public Class vwReportMaintenaceByAssetWorkWithWorkItem
    Inherits DataProviderWorkWithWorkItem(Of vwReportMaintenaceByAssetUserControl)

    Public Sub New()
        MyBase.New(StringResources.vwReportMaintenaceByAssetName)
    End Sub

End Class
End Namespace
