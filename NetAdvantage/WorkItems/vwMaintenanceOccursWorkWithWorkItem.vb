Imports NetAdvantage.SmartParts

Namespace WorkItems
''' <summary>
''' List screen of the vwMaintenanceOccurs data provider: vwMaintenanceOccursUserControl under the data provider tool bar.
''' FillData casts the controller's work item to this type to hand over the filled data set.
''' </summary>
Public Class vwMaintenanceOccursWorkWithWorkItem
    Inherits DataProviderWorkWithWorkItem(Of vwMaintenanceOccursUserControl)

    Public Sub New()
        MyBase.New(StringResources.vwMaintenanceOccursName)
    End Sub

End Class
End Namespace
