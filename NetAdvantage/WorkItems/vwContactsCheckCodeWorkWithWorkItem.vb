Imports NetAdvantage.SmartParts

Namespace WorkItems
''' <summary>
''' List screen of the vwContactsCheckCode data provider: vwContactsCheckCodeUserControl under the data provider tool bar.
''' FillData casts the controller's work item to this type to hand over the filled data set.
''' </summary>
Public Class vwContactsCheckCodeWorkWithWorkItem
    Inherits DataProviderWorkWithWorkItem(Of vwContactsCheckCodeUserControl)

    Public Sub New()
        MyBase.New(StringResources.vwContactsCheckCodeName)
    End Sub

End Class
End Namespace
