Imports NetAdvantage.SmartParts

Namespace WorkItems
''' <summary>
''' List screen of the vwTransactionByType data provider: vwTransactionByTypeUserControl under the data provider tool bar.
''' FillData casts the controller's work item to this type to hand over the filled data set.
''' </summary>
Public Class vwTransactionByTypeWorkWithWorkItem
    Inherits DataProviderWorkWithWorkItem(Of vwTransactionByTypeUserControl)

    Public Sub New()
        MyBase.New(StringResources.vwTransactionByTypeName)
    End Sub

End Class
End Namespace
