Imports NetAdvantage.SmartParts

Namespace WorkItems
''' <summary>
''' List screen of the vwLicenses data provider: vwLicensesUserControl under the data provider tool bar.
''' FillData casts the controller's work item to this type to hand over the filled data set.
''' </summary>
Public Class vwLicensesWorkWithWorkItem
    Inherits DataProviderWorkWithWorkItem(Of vwLicensesUserControl)

    Public Sub New()
        MyBase.New(StringResources.vwLicensesName)
    End Sub

End Class
End Namespace
