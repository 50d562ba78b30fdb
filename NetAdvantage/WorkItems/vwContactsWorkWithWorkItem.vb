Imports NetAdvantage.SmartParts

Namespace WorkItems
''' <summary>
''' List screen of the vwContacts data provider: vwContactsUserControl under the data provider tool bar.
''' FillData casts the controller's work item to this type to hand over the filled data set.
''' </summary>
Public Class vwContactsWorkWithWorkItem
    Inherits DataProviderWorkWithWorkItem(Of vwContactsUserControl)

    Public Sub New()
        MyBase.New(StringResources.vwContactsName)
    End Sub

End Class
End Namespace
