Imports NetAdvantage.SmartParts

Namespace WorkItems
''' <summary>
''' List screen of the vwReason data provider: vwReasonUserControl under the data provider tool bar.
''' FillData casts the controller's work item to this type to hand over the filled data set.
''' </summary>
Public Class vwReasonWorkWithWorkItem
    Inherits DataProviderWorkWithWorkItem(Of vwReasonUserControl)

    Public Sub New()
        MyBase.New(StringResources.vwReasonName)
    End Sub

End Class
End Namespace
