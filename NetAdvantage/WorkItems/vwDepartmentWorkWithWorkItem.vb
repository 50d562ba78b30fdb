Imports NetAdvantage.SmartParts

Namespace WorkItems
''' <summary>
''' List screen of the vwDepartment data provider: vwDepartmentUserControl under the data provider tool bar.
''' FillData casts the controller's work item to this type to hand over the filled data set.
''' </summary>
Public Class vwDepartmentWorkWithWorkItem
    Inherits DataProviderWorkWithWorkItem(Of vwDepartmentUserControl)

    Public Sub New()
        MyBase.New(StringResources.vwDepartmentName)
    End Sub

End Class
End Namespace
