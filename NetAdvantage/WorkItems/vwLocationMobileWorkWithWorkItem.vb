Imports NetAdvantage.SmartParts

Namespace WorkItems
''' <summary>
''' List screen of the vwLocationMobile data provider: vwLocationMobileUserControl under the data provider tool bar.
''' FillData casts the controller's work item to this type to hand over the filled data set.
''' </summary>
Public Class vwLocationMobileWorkWithWorkItem
    Inherits DataProviderWorkWithWorkItem(Of vwLocationMobileUserControl)

    Public Sub New()
        MyBase.New(StringResources.vwLocationMobileName)
    End Sub

End Class
End Namespace
