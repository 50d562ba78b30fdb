Option Explicit On
Imports System.Data
Imports Deklarit.Practices.CompositeUI.WorkItems
Imports Deklarit.Practices.CompositeUI
Imports NetAdvantage.SmartParts

Namespace WorkItems
''' <summary>
''' Form work item for one xAddresses record, with the standard form commands only.
''' </summary>
Public Class xAddressesWorkItem
    Inherits FormWorkItemBase

    ''' <summary>
    ''' A new, empty dataset is returned on every call.
    ''' </summary>
    Public Overrides Function CreateDataSet() As DataSet
        Return New ZenlaRix.xAddressesDataSet()
    End Function

    Protected Overrides Sub OnInitialized()

        ' This key must match the one the xAddresses property reads, and it must be added before that
        ' property is used.
        m_FormDefinitionDictionary.Add("xAddresses", New FormDefinition(Me, New xAddressesFormUserControl, StringResources.xAddressesName, StringResources.xAddressesDescription, "NetAdvantage"))
        Me.xAddresses.UICommandDefinitionContainer.Add(Constants.StandardCommandDefinitions.GetFormCommands(Me.xAddresses.Site))

        ' The form and all its commands are registered before base initialization runs.
        MyBase.OnInitialized()

    End Sub

    Public Overrides ReadOnly Property RootForm() As FormDefinition
        Get
            Return Me.xAddresses
        End Get
    End Property

#Region " WorkItem Properties "

    Public ReadOnly Property xAddresses() As FormDefinition
        Get
            Return m_FormDefinitionDictionary("xAddresses")
        End Get
    End Property

#End Region

End Class
End Namespace
