Option Explicit On
Imports System.Data
Imports Deklarit.Practices.CompositeUI.WorkItems
Imports Deklarit.Practices.CompositeUI
Imports NetAdvantage.SmartParts

Namespace WorkItems
''' <summary>
''' Form work item for one xStates record. It also has commands to create or view the related
''' xAddresses records.
''' </summary>
Public Class xStatesWorkItem
    Inherits FormWorkItemBase

    ''' <summary>
    ''' A new, empty dataset is returned on every call.
    ''' </summary>
    Public Overrides Function CreateDataSet() As DataSet
        Return New ZenlaRix.xStatesDataSet()
    End Function

    Protected Overrides Sub OnInitialized()

        ' This key must match the one the xStates property reads, and it must be added before that
        ' property is used.
        m_FormDefinitionDictionary.Add("xStates", New FormDefinition(Me, New xStatesFormUserControl, StringResources.xStatesName, StringResources.xStatesDescription, "NetAdvantage"))
        Me.xStates.UICommandDefinitionContainer.Add(Constants.StandardCommandDefinitions.GetFormCommands(Me.xStates.Site))

        Dim relCommandDef As UICommandDefinition = Nothing
        ' New commands need Insert and View commands need Select, both checked on the related
        ' entity. The variable is reused, so each definition is added before the next New replaces
        ' it.
        relCommandDef = New UICommandDefinition("NewxAddresses", "xAddresses", Me.xStates.Site & ".New", 3, Nothing, DeklaritMode.Update)
        relCommandDef.PermissionName = "xAddresses.Insert"
        Me.xStates.UICommandDefinitionContainer.Add(relCommandDef)
        relCommandDef = New UICommandDefinition("ViewxAddresses", "xAddresses", Me.xStates.Site & ".View", 3, Nothing, DeklaritMode.Update)
        relCommandDef.PermissionName = "xAddresses.Select"
        Me.xStates.UICommandDefinitionContainer.Add(relCommandDef)

        ' The form and all its commands are registered before base initialization runs.
        MyBase.OnInitialized()

    End Sub

    Public Overrides ReadOnly Property RootForm() As FormDefinition
        Get
            Return Me.xStates
        End Get
    End Property

#Region " WorkItem Properties "

    Public ReadOnly Property xStates() As FormDefinition
        Get
            Return m_FormDefinitionDictionary("xStates")
        End Get
    End Property

#End Region

End Class
End Namespace
