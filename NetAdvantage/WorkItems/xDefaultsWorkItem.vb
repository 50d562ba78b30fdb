Option Explicit On
Imports System.Data
Imports Deklarit.Practices.CompositeUI.WorkItems
Imports Deklarit.Practices.CompositeUI
Imports NetAdvantage.SmartParts

Namespace WorkItems
''' <summary>
''' Form work item for one xDefaults record, with the standard form commands only.
''' </summary>
Public Class xDefaultsWorkItem
    Inherits FormWorkItemBase

    ''' <summary>
    ''' A new, empty dataset is returned on every call.
    ''' </summary>
    Public Overrides Function CreateDataSet() As DataSet
        Return New ZenlaRix.xDefaultsDataSet()
    End Function

    Protected Overrides Sub OnInitialized()

        ' This key must match the one the xDefaults property reads, and it must be added before that
        ' property is used.
        m_FormDefinitionDictionary.Add("xDefaults", New FormDefinition(Me, New xDefaultsFormUserControl, StringResources.xDefaultsName, StringResources.xDefaultsDescription, "NetAdvantage"))
        Me.xDefaults.UICommandDefinitionContainer.Add(Constants.StandardCommandDefinitions.GetFormCommands(Me.xDefaults.Site))

        ' The form and all its commands are registered before base initialization runs.
        MyBase.OnInitialized()

    End Sub

    Public Overrides ReadOnly Property RootForm() As FormDefinition
        Get
            Return Me.xDefaults
        End Get
    End Property

#Region " WorkItem Properties "

    Public ReadOnly Property xDefaults() As FormDefinition
        Get
            Return m_FormDefinitionDictionary("xDefaults")
        End Get
    End Property

#End Region

End Class
End Namespace
