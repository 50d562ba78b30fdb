Imports NetAdvantage.SmartParts

Namespace WorkItems
''' <summary>
''' List screen of the vwMaintenance data provider: vwMaintenanceUserControl under the data provider tool bar.
''' FillData casts the controller's work item to this type to hand over the filled data set.
''' </summary>
Public Class vwMaintenanceWorkWithWorkItem
    Inherits DataProviderWorkWithWorkItem(Of vwMaintenanceUserControl)

    Public Sub New()
        MyBase.New(StringResources.vwMaintenanceName)
    End Sub

End Class
End Namespace
