Option Explicit On
Imports System.Data
Imports Deklarit.Practices.CompositeUI.WorkItems
Imports Deklarit.Practices.CompositeUI
Imports NetAdvantage.SmartParts

Namespace WorkItems
''' <summary>
''' Form work item for one xPrivileges record. It also has commands to create or view the related
''' xUsers records.
''' </summary>
Public Class xPrivilegesWorkItem
    Inherits FormWorkItemBase

    ''' <summary>
    ''' A new, empty dataset is returned on every call.
    ''' </summary>
    Public Overrides Function CreateDataSet() As DataSet
        Return New ZenlaRix.xPrivilegesDataSet()
    End Function

    Protected Overrides Sub OnInitialized()

        ' This key must match the one the xPrivileges property reads, and it must be added before that
        ' property is used.
        m_FormDefinitionDictionary.Add("xPrivileges", New FormDefinition(Me, New xPrivilegesFormUserControl, StringResources.xPrivilegesName, StringResources.xPrivilegesDescription, "NetAdvantage"))
        Me.xPrivileges.UICommandDefinitionContainer.Add(Constants.StandardCommandDefinitions.GetFormCommands(Me.xPrivileges.Site))

        Dim relCommandDef As UICommandDefinition = Nothing
        ' New commands need Insert and View commands need Select, both checked on the related
        ' entity. The variable is reused, so each definition is added before the next New replaces
        ' it.
        relCommandDef = New UICommandDefinition("NewxUsers", "xUsers", Me.xPrivileges.Site & ".New", 3, Nothing, DeklaritMode.Update)
        relCommandDef.PermissionName = "xUsers.Insert"
        Me.xPrivileges.UICommandDefinitionContainer.Add(relCommandDef)
        relCommandDef = New UICommandDefinition("ViewxUsers", "xUsers", Me.xPrivileges.Site & ".View", 3, Nothing, DeklaritMode.Update)
        relCommandDef.PermissionName = "xUsers.Select"
        Me.xPrivileges.UICommandDefinitionContainer.Add(relCommandDef)

        ' The form and all its commands are registered before base initialization runs.
        MyBase.OnInitialized()

    End Sub

    Public Overrides ReadOnly Property RootForm() As FormDefinition
        Get
            Return Me.xPrivileges
        End Get
    End Property

#Region " WorkItem Properties "

    Public ReadOnly Property xPrivileges() As FormDefinition
        Get
            Return m_FormDefinitionDictionary("xPrivileges")
        End Get
    End Property

#End Region

End Class
End Namespace
