Imports NetAdvantage.SmartParts

Namespace WorkItems
''' <summary>
''' List screen of the vwLocation data provider: vwLocationUserControl under the data provider tool bar.
''' FillData casts the controller's work item to this type to hand over the filled data set.
''' </summary>
Public Class vwLocationWorkWithWorkItem
    Inherits DataProviderWorkWithWorkItem(Of vwLocationUserControl)

    Public Sub New()
        MyBase.New(StringResources.vwLocationName)
    End Sub

End Class
End Namespace
