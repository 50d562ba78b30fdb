Imports NetAdvantage.SmartParts

Namespace WorkItems
''' <summary>
''' List screen of the sCheckedOut data provider: sCheckedOutUserControl under the data provider tool bar.
''' FillData casts the controller's work item to this type to hand over the filled data set.
''' </summary>
Public Class sCheckedOutWorkWithWorkItem
    Inherits DataProviderWorkWithWorkItem(Of sCheckedOutUserControl)

    Public Sub New()
        MyBase.New(StringResources.sCheckedOutName)
    End Sub

End Class
End Namespace
