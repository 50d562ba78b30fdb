Imports NetAdvantage.SmartParts

Namespace WorkItems
''' <summary>
''' List screen of the vwCustomerContacts data provider: vwCustomerContactsUserControl under the data provider tool bar.
''' FillData casts the controller's work item to this type to hand over the filled data set.
''' </summary>
Public Class vwCustomerContactsWorkWithWorkItem
    Inherits DataProviderWorkWithWorkItem(Of vwCustomerContactsUserControl)

    Public Sub New()
        MyBase.New(StringResources.vwCustomerContactsName)
    End Sub

End Class
End Namespace
