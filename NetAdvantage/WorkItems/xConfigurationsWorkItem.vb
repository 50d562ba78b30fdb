Option Explicit On
Imports System.Data
Imports Deklarit.Practices.CompositeUI.WorkItems
Imports Deklarit.Practices.CompositeUI
Imports NetAdvantage.SmartParts

Namespace WorkItems
''' <summary>
''' Form work item for one xConfigurations record, with the standard form commands only.
''' </summary>
Public Class xConfigurationsWorkItem
    Inherits FormWorkItemBase

    ''' <summary>
    ''' A new, empty dataset is returned on every call.
    ''' </summary>
    Public Overrides Function CreateDataSet() As DataSet
        Return New ZenlaRix.xConfigurationsDataSet()
    End Function

    Protected Overrides Sub OnInitialized()

        ' This key must match the one the xConfigurations property reads, and it must be added before that
        ' property is used.
        m_FormDefinitionDictionary.Add("xConfigurations", New FormDefinition(Me, New xConfigurationsFormUserControl, StringResources.xConfigurationsName, StringResources.xConfigurationsDescription, "NetAdvantage"))
        Me.xConfigurations.UICommandDefinitionContainer.Add(Constants.StandardCommandDefinitions.GetFormCommands(Me.xConfigurations.Site))

        ' The form and all its commands are registered before base initialization runs.
        MyBase.OnInitialized()

    End Sub

    Public Overrides ReadOnly Property RootForm() As FormDefinition
        Get
            Return Me.xConfigurations
        End Get
    End Property

#Region " WorkItem Properties "

    Public ReadOnly Property xConfigurations() As FormDefinition
        Get
            Return m_FormDefinitionDictionary("xConfigurations")
        End Get
    End Property

#End Region

End Class
End Namespace
