Imports NetAdvantage.SmartParts

Namespace WorkItems
''' <summary>
''' List screen of the vwReportCustomers data provider: vwReportCustomersUserControl under the data provider tool bar.
''' FillData casts the controller's work item to this type to hand over the filled data set.
''' </summary>
Public Class vwReportCustomersWorkWithWorkItem
    Inherits DataProviderWorkWithWorkItem(Of vwReportCustomersUserControl)

    Public Sub New()
        MyBase.New(StringResources.vwReportCustomersName)
    End Sub

End Class
End Namespace
