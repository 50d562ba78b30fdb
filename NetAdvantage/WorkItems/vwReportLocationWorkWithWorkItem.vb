Imports NetAdvantage.SmartParts

Namespace WorkItems
''' <summary>
''' List screen of the vwReportLocation data provider: vwReportLocationUserControl under the data provider tool bar.
''' FillData casts the controller's work item to this type to hand over the filled data set.
''' </summary>
Public Class vwReportLocationWorkWithWorkItem
    Inherits DataProviderWorkWithWorkItem(Of vwReportLocationUserControl)

    Public Sub New()
        MyBase.New(StringResources.vwReportLocationName)
    End Sub

End Class
End Namespace
