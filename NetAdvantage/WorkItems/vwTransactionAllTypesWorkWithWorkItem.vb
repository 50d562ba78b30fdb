Imports NetAdvantage.SmartParts

Namespace WorkItems
''' <summary>
''' List screen of the vwTransactionAllTypes data provider: vwTransactionAllTypesUserControl under the data provider tool bar.
''' FillData casts the controller's work item to this type to hand over the filled data set.
''' </summary>
Public Class vwTransactionAllTypesWorkWithWorkItem
    Inherits DataProviderWorkWithWorkItem(Of vwTransactionAllTypesUserControl)

    Public Sub New()
        MyBase.New(StringResources.vwTransactionAllTypesName)
    End Sub

End Class
End Namespace
