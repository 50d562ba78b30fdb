Imports NetAdvantage.SmartParts

Namespace WorkItems
''' <summary>
''' List screen of the vwDiscrepancy data provider: vwDiscrepancyUserControl under the data provider tool bar.
''' FillData casts the controller's work item to this type to hand over the filled data set.
''' </summary>
Public Class vwDiscrepancyWorkWithWorkItem
    Inherits DataProviderWorkWithWorkItem(Of vwDiscrepancyUserControl)

    Public Sub New()
        MyBase.New(StringResources.vwDiscrepancyName)
    End Sub

End Class
End Namespace
