Imports NetAdvantage.SmartParts

Namespace WorkItems
''' <summary>
''' List screen of the vwCompanies data provider: vwCompaniesUserControl under the data provider tool bar.
''' FillData casts the controller's work item to this type to hand over the filled data set.
''' </summary>
Public Class vwCompaniesWorkWithWorkItem
    Inherits DataProviderWorkWithWorkItem(Of vwCompaniesUserControl)

    Public Sub New()
        MyBase.New(StringResources.vwCompaniesName)
    End Sub

End Class
End Namespace
