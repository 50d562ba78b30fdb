Imports NetAdvantage.SmartParts

Namespace WorkItems
''' <summary>
''' List screen of the vwCompanyTypes data provider: vwCompanyTypesUserControl under the data provider tool bar.
''' FillData casts the controller's work item to this type to hand over the filled data set.
''' </summary>
Public Class vwCompanyTypesWorkWithWorkItem
    Inherits DataProviderWorkWithWorkItem(Of vwCompanyTypesUserControl)

    Public Sub New()
        MyBase.New(StringResources.vwCompanyTypesName)
    End Sub

End Class
End Namespace
