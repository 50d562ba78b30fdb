Imports NetAdvantage.SmartParts

Namespace WorkItems
''' <summary>
''' List screen of the vwReportAuditByAsset data provider: vwReportAuditByAssetUserControl under the data provider tool bar.
''' FillData casts the controller's work item to this type to hand over the filled data set.
''' </summary>
Public Class vwReportAuditByAssetWorkWithWorkItem
    Inherits DataProviderWorkWithWorkItem(Of vwReportAuditByAssetUserControl)

    Public Sub New()
        MyBase.New(StringResources.vwReportAuditByAssetName)
    End Sub

End Class
End Namespace
