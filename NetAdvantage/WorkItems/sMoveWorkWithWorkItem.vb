Imports NetAdvantage.SmartParts

Namespace WorkItems
''' <summary>
''' List screen of the sMove data provider: sMoveUserControl under the data provider tool bar.
''' FillData casts the controller's work item to this type to hand over the filled data set.
''' </summary>
Public Class sMoveWorkWithWorkItem
    Inherits DataProviderWorkWithWorkItem(Of sMoveUserControl)

    Public Sub New()
        MyBase.New(StringResources.sMoveName)
    End Sub

End Class
End Namespace
