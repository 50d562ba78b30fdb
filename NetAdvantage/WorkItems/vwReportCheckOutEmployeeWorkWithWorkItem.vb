Imports NetAdvantage.SmartParts

Namespace WorkItems
''' <summary>
''' List screen of the vwReportCheckOutEmployee data provider: vwReportCheckOutEmployeeUserControl under the data provider tool bar.
''' FillData casts the controller's work item to this type to hand over the filled data set.
''' </summary>
Public Class vwReportCheckOutEmployeeWorkWithWorkItem
    Inherits DataProviderWorkWithWorkItem(Of vwReportCheckOutEmployeeUserControl)

    Public Sub New()
        MyBase.New(StringResources.vwReportCheckOutEmployeeName)
    End Sub

End Class
End Namespace
