Imports NetAdvantage.SmartParts

Namespace WorkItems
''' <summary>
''' List screen of the vwContactAssignedTo data provider: vwContactAssignedToUserControl under the data provider tool bar.
''' FillData casts the controller's work item to this type to hand over the filled data set.
''' </summary>
Public Class vwContactAssignedToWorkWithWorkItem
    Inherits DataProviderWorkWithWorkItem(Of vwContactAssignedToUserControl)

    Public Sub New()
        MyBase.New(StringResources.vwContactAssignedToName)
    End Sub

End Class
End Namespace
