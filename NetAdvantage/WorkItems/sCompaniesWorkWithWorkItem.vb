Imports NetAdvantage.SmartParts

Namespace WorkItems
''' <summary>
''' List screen of the sCompanies data provider: sCompaniesUserControl under the data provider tool bar.
''' FillData casts the controller's work item to this type to hand over the filled data set.
''' </summary>
Public Class sCompaniesWorkWithWorkItem
    Inherits DataProviderWorkWithWorkItem(Of sCompaniesUserControl)

    Public Sub New()
        MyBase.New(StringResources.sCompaniesName)
    End Sub

End Class
End Namespace
