Imports NetAdvantage.SmartParts

Namespace WorkItems
''' <summary>
''' List screen of the vwAddress data provider: vwAddressUserControl under the data provider tool bar.
''' FillData casts the controller's work item to this type to hand over the filled data set.
''' </summary>
Public Class vwAddressWorkWithWorkItem
    Inherits DataProviderWorkWithWorkItem(Of vwAddressUserControl)

    Public Sub New()
        MyBase.New(StringResources.vwAddressName)
    End Sub

End Class
End Namespace
