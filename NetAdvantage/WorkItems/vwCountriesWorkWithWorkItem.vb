Imports NetAdvantage.SmartParts

Namespace WorkItems
''' <summary>
''' List screen of the vwCountries data provider: vwCountriesUserControl under the data provider tool bar.
''' FillData casts the controller's work item to this type to hand over the filled data set.
''' </summary>
Public Class vwCountriesWorkWithWorkItem
    Inherits DataProviderWorkWithWorkItem(Of vwCountriesUserControl)

    Public Sub New()
        MyBase.New(StringResources.vwCountriesName)
    End Sub

End Class
End Namespace
