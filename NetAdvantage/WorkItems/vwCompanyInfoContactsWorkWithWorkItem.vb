Imports NetAdvantage.SmartParts

Namespace WorkItems
''' <summary>
''' List screen of the vwCompanyInfoContacts data provider: vwCompanyInfoContactsUserControl under the data provider tool bar.
''' FillData casts the controller's work item to this type to hand over the filled data set.
''' </summary>
Public Class vwCompanyInfoContactsWorkWithWorkItem
    Inherits DataProviderWorkWithWorkItem(Of vwCompanyInfoContactsUserControl)

    Public Sub New()
        MyBase.New(StringResources.vwCompanyInfoContactsName)
    End Sub

End Class
End Namespace
