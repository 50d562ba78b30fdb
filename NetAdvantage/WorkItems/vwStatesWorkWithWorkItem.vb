Imports NetAdvantage.SmartParts

Namespace WorkItems
''' <summary>
''' List screen of the vwStates data provider: vwStatesUserControl under the data provider tool bar.
''' FillData casts the controller's work item to this type to hand over the filled data set.
''' </summary>
Public Class vwStatesWorkWithWorkItem
    Inherits DataProviderWorkWithWorkItem(Of vwStatesUserControl)

    Public Sub New()
        MyBase.New(StringResources.vwStatesName)
    End Sub

End Class
End Namespace
