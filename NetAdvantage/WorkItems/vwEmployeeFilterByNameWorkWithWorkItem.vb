Imports NetAdvantage.SmartParts

Namespace WorkItems
''' <summary>
''' List screen of the vwEmployeeFilterByName data provider: vwEmployeeFilterByNameUserControl under the data provider tool bar.
''' FillData casts the controller's work item to this type to hand over the filled data set.
''' </summary>
Public Class vwEmployeeFilterByNameWorkWithWorkItem
    Inherits DataProviderWorkWithWorkItem(Of vwEmployeeFilterByNameUserControl)

    Public Sub New()
        MyBase.New(StringResources.vwEmployeeFilterByNameName)
    End Sub

End Class
End Namespace
