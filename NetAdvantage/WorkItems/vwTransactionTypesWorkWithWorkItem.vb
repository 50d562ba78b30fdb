Imports NetAdvantage.SmartParts

Namespace WorkItems
''' <summary>
''' List screen of the vwTransactionTypes data provider: vwTransactionTypesUserControl under the data provider tool bar.
''' FillData casts the controller's work item to this type to hand over the filled data set.
''' </summary>
Public Class vwTransactionTypesWorkWithWorkItem
    Inherits DataProviderWorkWithWorkItem(Of vwTransactionTypesUserControl)

    Public Sub New()
        MyBase.New(StringResources.vwTransactionTypesName)
    End Sub

End Class
End Namespace
