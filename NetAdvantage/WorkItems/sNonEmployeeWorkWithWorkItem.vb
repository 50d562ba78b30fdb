Imports NetAdvantage.SmartParts

Namespace WorkItems
''' <summary>
''' List screen of the sNonEmployee data provider: sNonEmployeeUserControl under the data provider tool bar.
''' FillData casts the controller's work item to this type to hand over the filled data set.
''' </summary>
Public Class sNonEmployeeWorkWithWorkItem
    Inherits DataProviderWorkWithWorkItem(Of sNonEmployeeUserControl)

    Public Sub New()
        MyBase.New(StringResources.sNonEmployeeName)
    End Sub

End Class
End Namespace
