Imports NetAdvantage.SmartParts

Namespace WorkItems
''' <summary>
''' List screen of the vwConfigurations data provider: vwConfigurationsUserControl under the data provider tool bar.
''' FillData casts the controller's work item to this type to hand over the filled data set.
''' </summary>
Public Class vwConfigurationsWorkWithWorkItem
    Inherits DataProviderWorkWithWorkItem(Of vwConfigurationsUserControl)

    Public Sub New()
        MyBase.New(StringResources.vwConfigurationsName)
    End Sub

End Class
End Namespace
