Imports NetAdvantage.SmartParts

Namespace WorkItems
''' <summary>
''' List screen of the vwMissingStockByLocation data provider: vwMissingStockByLocationUserControl under the data provider tool bar.
''' FillData casts the controller's work item to this type to hand over the filled data set.
''' </summary>
Public Class vwMissingStockByLocationWorkWithWorkItem
    Inherits DataProviderWorkWithWorkItem(Of vwMissingStockByLocationUserControl)

    Public Sub New()
        MyBase.New(StringResources.vwMissingStockByLocationName)
    End Sub

End Class
End Namespace
