Imports NetAdvantage.SmartParts

Namespace WorkItems
''' <summary>
''' List screen of the vwMobileMove data provider: vwMobileMoveUserControl under the data provider tool bar.
''' FillData casts the controller's work item to this type to hand over the filled data set.
''' </summary>
Public Class vwMobileMoveWorkWithWorkItem
    Inherits DataProviderWorkWithWorkItem(Of vwMobileMoveUserControl)

    Public Sub New()
        MyBase.New(StringResources.vwMobileMoveName)
    End Sub

End Class
End Namespace
