Option Explicit On
Imports System.Data
Imports Deklarit.Practices.CompositeUI.WorkItems
Imports Deklarit.Practices.CompositeUI
Imports NetAdvantage.SmartParts

Namespace WorkItems
''' <summary>
''' Form work item for one xSalutation record. It also has commands to create or view the related
''' xContacts records.
''' </summary>
Public Class xSalutationWorkItem
    Inherits FormWorkItemBase

    ''' <summary>
    ''' A new, empty dataset is returned on every call.
    ''' </summary>
    Public Overrides Function CreateDataSet() As DataSet
        Return New ZenlaRix.xSalutationDataSet()
    End Function

    Protected Overrides Sub OnInitialized()

        ' This key must match the one the xSalutation property reads, and it must be added before that
        ' property is used.
        m_FormDefinitionDictionary.Add("xSalutation", New FormDefinition(Me, New xSalutationFormUserControl, StringResources.xSalutationName, StringResources.xSalutationDescription, "NetAdvantage"))
        Me.xSalutation.UICommandDefinitionContainer.Add(Constants.StandardCommandDefinitions.GetFormCommands(Me.xSalutation.Site))

        Dim relCommandDef As UICommandDefinition = Nothing
        ' New commands need Insert and View commands need Select, both checked on the related
        ' entity. The variable is reused, so each definition is added before the next New replaces
        ' it.
        relCommandDef = New UICommandDefinition("NewxContacts", "xContacts", Me.xSalutation.Site & ".New", 3, Nothing, DeklaritMode.Update)
        relCommandDef.PermissionName = "xContacts.Insert"
        Me.xSalutation.UICommandDefinitionContainer.Add(relCommandDef)
        relCommandDef = New UICommandDefinition("ViewxContacts", "xContacts", Me.xSalutation.Site & ".View", 3, Nothing, DeklaritMode.Update)
        relCommandDef.PermissionName = "xContacts.Select"
        Me.xSalutation.UICommandDefinitionContainer.Add(relCommandDef)

        ' The form and all its commands are registered before base initialization runs.
        MyBase.OnInitialized()

    End Sub

    Public Overrides ReadOnly Property RootForm() As FormDefinition
        Get
            Return Me.xSalutation
        End Get
    End Property

#Region " WorkItem Properties "

    Public ReadOnly Property xSalutation() As FormDefinition
        Get
            Return m_FormDefinitionDictionary("xSalutation")
        End Get
    End Property

#End Region

End Class
End Namespace
