Imports NetAdvantage.SmartParts

Namespace WorkItems
''' <summary>
''' List screen of the vwReportCheckOutCompany data provider: vwReportCheckOutCompanyUserControl under the data provider tool bar.
''' FillData casts the controller's work item to this type to hand over the filled data set.
''' </summary>
Public Class vwReportCheckOutCompanyWorkWithWorkItem
    Inherits DataProviderWorkWithWorkItem(Of vwReportCheckOutCompanyUserControl)

    Public Sub New()
        MyBase.New(StringResources.vwReportCheckOutCompanyName)
    End Sub

End Class
End Namespace
