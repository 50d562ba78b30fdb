Imports NetAdvantage.SmartParts

Namespace WorkItems
''' <summary>
''' List screen of the vwCommsLocation data provider: vwCommsLocationUserControl under the data provider tool bar.
''' FillData casts the controller's work item to this type to hand over the filled data set.
''' </summary>
Public Class vwCommsLocationWorkWithWorkItem
    Inherits DataProviderWorkWithWorkItem(Of vwCommsLocationUserControl)

    Public Sub New()
        MyBase.New(StringResources.vwCommsLocationName)
    End Sub

End Class
End Namespace
