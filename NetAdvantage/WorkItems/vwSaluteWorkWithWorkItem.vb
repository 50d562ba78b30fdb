Imports NetAdvantage.SmartParts

Namespace WorkItems
''' <summary>
''' List screen of the vwSalute data provider: vwSaluteUserControl under the data provider tool bar.
''' FillData casts the controller's work item to this type to hand over the filled data set.
''' </summary>
Public Class vwSaluteWorkWithWorkItem
    Inherits DataProviderWorkWithWorkItem(Of vwSaluteUserControl)

    Public Sub New()
        MyBase.New(StringResources.vwSaluteName)
    End Sub

End Class
End Namespace
