Imports NetAdvantage.SmartParts

Namespace WorkItems
''' <summary>
''' List screen of the vwSuburbs data provider: vwSuburbsUserControl under the data provider tool bar.
''' FillData casts the controller's work item to this type to hand over the filled data set.
''' </summary>
Public Class vwSuburbsWorkWithWorkItem
    Inherits DataProviderWorkWithWorkItem(Of vwSuburbsUserControl)

    Public Sub New()
        MyBase.New(StringResources.vwSuburbsName)
    End Sub

End Class
End Namespace
