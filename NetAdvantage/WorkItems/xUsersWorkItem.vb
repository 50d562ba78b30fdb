' Builds the single-record form for xUsers. CreateDataSet supplies the typed dataset the form
' edits. OnInitialized registers the form definition, then the standard form commands, then four
' related-record commands, and calls the base last. RootForm and the xUsers property both read the
' definition back from the dictionary, so they depend on OnInitialized having run.
Option Explicit On
Imports System.Data
Imports Deklarit.Practices.CompositeUI.WorkItems
Imports Deklarit.Practices.CompositeUI
Imports NetAdvantage.SmartParts

Namespace WorkItems
''' <summary>
''' Form work item for one xUsers record. It also has commands to create or view the related
''' eaTransaction and xErrorLogging records.
''' </summary>
Public Class xUsersWorkItem
    Inherits FormWorkItemBase

    Public Overrides Function CreateDataSet() As DataSet
        Return New ZenlaRix.xUsersDataSet()
    End Function

    Protected Overrides Sub OnInitialized()

        ' This key must match the one the xUsers property reads, and it must be added before that
        ' property is used.
        m_FormDefinitionDictionary.Add("xUsers", New FormDefinition(Me, New xUsersFormUserControl, StringResources.xUsersName, StringResources.xUsersDescription, "NetAdvantage"))
        Me.xUsers.UICommandDefinitionContainer.Add(Constants.StandardCommandDefinitions.GetFormCommands(Me.xUsers.Site))

        ' One variable is reused for all four definitions. Each one is added to the container
        ' before the variable is reassigned. New entries sit under ".New" and need Insert on the
        ' related entity, while View entries sit under ".View" and need Select.
        Dim relCommandDef As UICommandDefinition = Nothing
        relCommandDef = New UICommandDefinition("NeweaTransaction", "eaTransaction", Me.xUsers.Site & ".New", 3, Nothing, DeklaritMode.Update)
        relCommandDef.PermissionName = "eaTransaction.Insert"
        Me.xUsers.UICommandDefinitionContainer.Add(relCommandDef)
        relCommandDef = New UICommandDefinition("VieweaTransaction", "eaTransaction", Me.xUsers.Site & ".View", 3, Nothing, DeklaritMode.Update)
        relCommandDef.PermissionName = "eaTransaction.Select"
        Me.xUsers.UICommandDefinitionContainer.Add(relCommandDef)
        relCommandDef = New UICommandDefinition("NewxErrorLogging", "xErrorLogging", Me.xUsers.Site & ".New", 3, Nothing, DeklaritMode.Update)
        relCommandDef.PermissionName = "xErrorLogging.Insert"
        Me.xUsers.UICommandDefinitionContainer.Add(relCommandDef)
        relCommandDef = New UICommandDefinition("ViewxErrorLogging", "xErrorLogging", Me.xUsers.Site & ".View", 3, Nothing, DeklaritMode.Update)
        relCommandDef.PermissionName = "xErrorLogging.Select"
        Me.xUsers.UICommandDefinitionContainer.Add(relCommandDef)

        ' The base initialization runs only after the form definition and all of its commands are
        ' registered.
        MyBase.OnInitialized()

    End Sub

    ''' <summary>
    ''' The base class gets its root form through this override, which returns the single definition
    ''' stored under "xUsers".
    ''' </summary>
    Public Overrides ReadOnly Property RootForm() As FormDefinition
        Get
            Return Me.xUsers
        End Get
    End Property

#Region " WorkItem Properties "

    Public ReadOnly Property xUsers() As FormDefinition
        Get
            Return m_FormDefinitionDictionary("xUsers")
        End Get
    End Property

#End Region

End Class
End Namespace
