Imports NetAdvantage.SmartParts

Namespace WorkItems
''' <summary>
''' List screen of the vwNonEmployeeContacts data provider: vwNonEmployeeContactsUserControl under the data provider tool bar.
''' FillData casts the controller's work item to this type to hand over the filled data set.
''' </summary>
Public Class vwNonEmployeeContactsWorkWithWorkItem
    Inherits DataProviderWorkWithWorkItem(Of vwNonEmployeeContactsUserControl)

    Public Sub New()
        MyBase.New(StringResources.vwNonEmployeeContactsName)
    End Sub

End Class
End Namespace
