Imports NetAdvantage.SmartParts

Namespace WorkItems
''' <summary>
''' List screen of the vwMaintenanceCompany data provider: vwMaintenanceCompanyUserControl under the data provider tool bar.
''' FillData casts the controller's work item to this type to hand over the filled data set.
''' </summary>
Public Class vwMaintenanceCompanyWorkWithWorkItem
    Inherits DataProviderWorkWithWorkItem(Of vwMaintenanceCompanyUserControl)

    Public Sub New()
        MyBase.New(StringResources.vwMaintenanceCompanyName)
    End Sub

End Class
End Namespace
