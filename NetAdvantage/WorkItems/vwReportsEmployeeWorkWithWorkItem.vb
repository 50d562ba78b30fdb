Imports NetAdvantage.SmartParts

Namespace WorkItems
''' <summary>
''' List screen of the vwReportsEmployee data provider: vwReportsEmployeeUserControl under the data provider tool bar.
''' FillData casts the controller's work item to this type to hand over the filled data set.
''' </summary>
Public Class vwReportsEmployeeWorkWithWorkItem
    Inherits DataProviderWorkWithWorkItem(Of vwReportsEmployeeUserControl)

    Public Sub New()
        MyBase.New(StringResources.vwReportsEmployeeName)
    End Sub

End Class
End Namespace
