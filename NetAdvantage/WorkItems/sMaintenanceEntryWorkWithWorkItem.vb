Imports NetAdvantage.SmartParts

Namespace WorkItems
''' <summary>
''' List screen of the sMaintenanceEntry data provider: sMaintenanceEntryUserControl under the data provider tool bar.
''' FillData casts the controller's work item to this type to hand over the filled data set.
''' </summary>
Public Class sMaintenanceEntryWorkWithWorkItem
    Inherits DataProviderWorkWithWorkItem(Of sMaintenanceEntryUserControl)

    Public Sub New()
        MyBase.New(StringResources.sMaintenanceEntryName)
    End Sub

End Class
End Namespace
