Imports NetAdvantage.SmartParts

Namespace WorkItems
''' <summary>
''' List screen of the vwCommsContacts data provider: vwCommsContactsUserControl under the data provider tool bar.
''' FillData casts the controller's work item to this type to hand over the filled data set.
''' </summary>
Public Class vwCommsContactsWorkWithWorkItem
    Inherits DataProviderWorkWithWorkItem(Of vwCommsContactsUserControl)

    Public Sub New()
        MyBase.New(StringResources.vwCommsContactsName)
    End Sub

End Class
End Namespace
