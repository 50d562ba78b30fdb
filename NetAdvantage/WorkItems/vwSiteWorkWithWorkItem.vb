Imports NetAdvantage.SmartParts

Namespace WorkItems
''' <summary>
''' List screen of the vwSite data provider: vwSiteUserControl under the data provider tool bar.
''' FillData casts the controller's work item to this type to hand over the filled data set.
''' </summary>
Public Class vwSiteWorkWithWorkItem
    Inherits DataProviderWorkWithWorkItem(Of vwSiteUserControl)

    Public Sub New()
        MyBase.New(StringResources.vwSiteName)
    End Sub

End Class
End Namespace
