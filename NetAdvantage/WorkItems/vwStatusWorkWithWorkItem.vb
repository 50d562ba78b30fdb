Imports NetAdvantage.SmartParts

Namespace WorkItems
''' <summary>
''' List screen of the vwStatus data provider: vwStatusUserControl under the data provider tool bar.
''' FillData casts the controller's work item to this type to hand over the filled data set.
''' </summary>
Public Class vwStatusWorkWithWorkItem
    Inherits DataProviderWorkWithWorkItem(Of vwStatusUserControl)

    Public Sub New()
        MyBase.New(StringResources.vwStatusName)
    End Sub

End Class
End Namespace
