Imports NetAdvantage.SmartParts

Namespace WorkItems
''' <summary>
''' List screen of the sLogon data provider: sLogonUserControl under the data provider tool bar.
''' FillData casts the controller's work item to this type to hand over the filled data set.
''' </summary>
Public Class sLogonWorkWithWorkItem
    Inherits DataProviderWorkWithWorkItem(Of sLogonUserControl)

    Public Sub New()
        MyBase.New(StringResources.sLogonName)
    End Sub

End Class
End Namespace
