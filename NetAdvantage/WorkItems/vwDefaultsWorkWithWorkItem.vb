Imports NetAdvantage.SmartParts

Namespace WorkItems
''' <summary>
''' List screen of the vwDefaults data provider: vwDefaultsUserControl under the data provider tool bar.
''' FillData casts the controller's work item to this type to hand over the filled data set.
''' </summary>
Public Class vwDefaultsWorkWithWorkItem
    Inherits DataProviderWorkWithWorkItem(Of vwDefaultsUserControl)

    Public Sub New()
        MyBase.New(StringResources.vwDefaultsName)
    End Sub

End Class
End Namespace
