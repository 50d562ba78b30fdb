Imports NetAdvantage.SmartParts

Namespace WorkItems
''' <summary>
''' List screen of the vwMaintenanceOverdue data provider: vwMaintenanceOverdueUserControl under the data provider tool bar.
''' FillData casts the controller's work item to this type to hand over the filled data set.
''' </summary>
Public Class vwMaintenanceOverdueWorkWithWorkItem
    Inherits DataProviderWorkWithWorkItem(Of vwMaintenanceOverdueUserControl)

    Public Sub New()
        MyBase.New(StringResources.vwMaintenanceOverdueName)
    End Sub

End Class
End Namespace
