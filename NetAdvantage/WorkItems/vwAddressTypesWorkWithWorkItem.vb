Imports NetAdvantage.SmartParts

Namespace WorkItems
''' <summary>
''' List screen of the vwAddressTypes data provider: vwAddressTypesUserControl under the data provider tool bar.
''' FillData casts the controller's work item to this type to hand over the filled data set.
''' </summary>
Public Class vwAddressTypesWorkWithWorkItem
    Inherits DataProviderWorkWithWorkItem(Of vwAddressTypesUserControl)

    Public Sub New()
        MyBase.New(StringResources.vwAddressTypesName)
    End Sub

End Class
End Namespace
