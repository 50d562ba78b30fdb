Imports NetAdvantage.SmartParts

Namespace WorkItems
''' <summary>
''' List screen of the vwAuditReport data provider: vwAuditReportUserControl under the data provider tool bar.
''' FillData casts the controller's work item to this type to hand over the filled data set.
''' </summary>
Public Class vwAuditReportWorkWithWorkItem
    Inherits DataProviderWorkWithWorkItem(Of vwAuditReportUserControl)

    Public Sub New()
        MyBase.New(StringResources.vwAuditReportName)
    End Sub

End Class
End Namespace
