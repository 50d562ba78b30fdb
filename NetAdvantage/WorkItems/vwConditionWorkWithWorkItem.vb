Imports NetAdvantage.SmartParts

Namespace WorkItems
''' <summary>
''' List screen of the vwCondition data provider: vwConditionUserControl under the data provider tool bar.
''' FillData casts the controller's work item to this type to hand over the filled data set.
''' </summary>
Public Class vwConditionWorkWithWorkItem
    Inherits DataProviderWorkWithWorkItem(Of vwConditionUserControl)

    Public Sub New()
        MyBase.New(StringResources.vwConditionName)
    End Sub

End Class
End Namespace
