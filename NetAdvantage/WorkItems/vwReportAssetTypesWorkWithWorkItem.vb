Imports NetAdvantage.SmartParts

Namespace WorkItems
''' <summary>
''' List screen of the vwReportAssetTypes data provider: vwReportAssetTypesUserControl under the data provider tool bar.
''' FillData casts the controller's work item to this type to hand over the filled data set.
''' </summary>
Public Class vwReportAssetTypesWorkWithWorkItem
    Inherits DataProviderWorkWithWorkItem(Of vwReportAssetTypesUserControl)

    Public Sub New()
        MyBase.New(StringResources.vwReportAssetTypesName)
    End Sub

End Class
End Namespace
