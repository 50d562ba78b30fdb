Imports NetAdvantage.SmartParts

Namespace WorkItems
''' <summary>
''' List screen of the vwMaintenanceReport data provider: vwMaintenanceReportUserControl under the data provider tool bar.
''' FillData casts the controller's work item to this type to hand over the filled data set.
''' </summary>
Public Class vwMaintenanceReportWorkWithWorkItem
    Inherits DataProviderWorkWithWorkItem(Of vwMaintenanceReportUserControl)

    Public Sub New()
        MyBase.New(StringResources.vwMaintenanceReportName)
    End Sub

End Class
End Namespace
