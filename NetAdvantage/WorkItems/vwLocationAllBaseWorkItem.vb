Imports NetAdvantage.SmartParts

Namespace WorkItems
''' <summary>
''' List screen of the vwLocationAll data provider: vwLocationAllUserControl under the data
''' provider tool bar. vwLocationAllWorkWithWorkItem adds nothing to it.
''' </summary>
Public Class vwLocationAllBaseWorkItem
    Inherits DataProviderWorkWithWorkItem(Of vwLocationAllUserControl)

    Public Sub New()
        MyBase.New(StringResources.vwLocationAllName)
    End Sub

End Class
End Namespace
