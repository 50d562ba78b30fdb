Imports NetAdvantage.SmartParts

Namespace WorkItems
''' <summary>
''' List screen of the sMaintenance data provider: sMaintenanceUserControl under the data provider tool bar.
''' FillData casts the controller's work item to this type to hand over the filled data set.
''' </summary>
Public Class sMaintenanceWorkWithWorkItem
    Inherits DataProviderWorkWithWorkItem(Of sMaintenanceUserControl)

    Public Sub New()
        MyBase.New(StringResources.sMaintenanceName)
    End Sub

End Class
End Namespace
