Imports NetAdvantage.SmartParts

Namespace WorkItems
''' <summary>
''' List screen of the vwPostcodes data provider: vwPostcodesUserControl under the data provider tool bar.
''' FillData casts the controller's work item to this type to hand over the filled data set.
''' </summary>
Public Class vwPostcodesWorkWithWorkItem
    Inherits DataProviderWorkWithWorkItem(Of vwPostcodesUserControl)

    Public Sub New()
        MyBase.New(StringResources.vwPostcodesName)
    End Sub

End Class
End Namespace
