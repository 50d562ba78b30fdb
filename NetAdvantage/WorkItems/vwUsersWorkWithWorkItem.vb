Imports NetAdvantage.SmartParts

Namespace WorkItems
''' <summary>
''' List screen of the vwUsers data provider: vwUsersUserControl under the data provider tool bar.
''' FillData casts the controller's work item to this type to hand over the filled data set.
''' </summary>
Public Class vwUsersWorkWithWorkItem
    Inherits DataProviderWorkWithWorkItem(Of vwUsersUserControl)

    Public Sub New()
        MyBase.New(StringResources.vwUsersName)
    End Sub

End Class
End Namespace
