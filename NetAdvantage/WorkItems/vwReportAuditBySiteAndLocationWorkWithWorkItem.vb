Imports NetAdvantage.SmartParts

Namespace WorkItems
''' <summary>
''' List screen of the vwReportAuditBySiteAndLocation data provider: vwReportAuditBySiteAndLocationUserControl under the data provider tool bar.
''' FillData casts the controller's work item to this type to hand over the filled data set.
''' </summary>
Public Class vwReportAuditBySiteAndLocationWorkWithWorkItem
    Inherits DataProviderWorkWithWorkItem(Of vwReportAuditBySiteAndLocationUserControl)

    Public Sub New()
        MyBase.New(StringResources.vwReportAuditBySiteAndLocationName)
    End Sub

End Class
End Namespace
