' Defines the form work item for a single xDepartment record. OnInitialized registers one form
' definition under the key "xDepartment" and attaches the standard form commands for its Site. It
' then adds four commands for creating and viewing related eaAsset and xContacts records, and only
' then calls the base initialization. RootForm and the xDepartment property both return that same
' registered definition.
Option Explicit On
Imports System.Data
Imports Deklarit.Practices.CompositeUI.WorkItems
Imports Deklarit.Practices.CompositeUI
Imports NetAdvantage.SmartParts

Namespace WorkItems
''' <summary>
''' Form work item for one xDepartment record. It also has commands to create or view the related
''' eaAsset and xContacts records.
''' </summary>
Public Class xDepartmentWorkItem
    Inherits FormWorkItemBase

    ''' <summary>
    ''' Returns a new ZenlaRix.xDepartmentDataSet on each call; nothing is cached here.
    ''' </summary>
    Public Overrides Function CreateDataSet() As DataSet
        Return New ZenlaRix.xDepartmentDataSet()
    End Function

    Protected Overrides Sub OnInitialized()

        ' This key must match the one the xDepartment property reads, and it must be added before that
        ' property is used.
        m_FormDefinitionDictionary.Add("xDepartment", New FormDefinition(Me, New xDepartmentFormUserControl, StringResources.xDepartmentName, StringResources.xDepartmentDescription, "NetAdvantage"))
        ' The standard form commands go in before the relationship commands, and both go into the
        ' same container on the form definition.
        Me.xDepartment.UICommandDefinitionContainer.Add(Constants.StandardCommandDefinitions.GetFormCommands(Me.xDepartment.Site))

        ' One variable is reused, but each assignment creates a new definition that is added
        ' before the next one is built, so the four entries stay separate objects.
        Dim relCommandDef As UICommandDefinition = Nothing
        ' With a Site of "D", NeweaAsset goes under "D.New" and the later VieweaAsset goes under
        ' "D.View". The caption is the bare entity name.
        relCommandDef = New UICommandDefinition("NeweaAsset", "eaAsset", Me.xDepartment.Site & ".New", 3, Nothing, DeklaritMode.Update)
        ' The permission is set through the property, not passed to the constructor. Creating a
        ' related record needs Insert on that entity, and viewing needs Select.
        relCommandDef.PermissionName = "eaAsset.Insert"
        Me.xDepartment.UICommandDefinitionContainer.Add(relCommandDef)
        relCommandDef = New UICommandDefinition("VieweaAsset", "eaAsset", Me.xDepartment.Site & ".View", 3, Nothing, DeklaritMode.Update)
        relCommandDef.PermissionName = "eaAsset.Select"
        Me.xDepartment.UICommandDefinitionContainer.Add(relCommandDef)
        relCommandDef = New UICommandDefinition("NewxContacts", "xContacts", Me.xDepartment.Site & ".New", 3, Nothing, DeklaritMode.Update)
        relCommandDef.PermissionName = "xContacts.Insert"
        Me.xDepartment.UICommandDefinitionContainer.Add(relCommandDef)
        relCommandDef = New UICommandDefinition("ViewxContacts", "xContacts", Me.xDepartment.Site & ".View", 3, Nothing, DeklaritMode.Update)
        relCommandDef.PermissionName = "xContacts.Select"
        Me.xDepartment.UICommandDefinitionContainer.Add(relCommandDef)

        ' Base initialization runs only after the form definition and all of its commands are
        ' registered.
        MyBase.OnInitialized()

    End Sub

    ''' <summary>
    ''' Returns the same definition as the xDepartment property, which looks it up again in the
    ''' dictionary on every read.
    ''' </summary>
    Public Overrides ReadOnly Property RootForm() As FormDefinition
        Get
            Return Me.xDepartment
        End Get
    End Property

#Region " WorkItem Properties "

    Public ReadOnly Property xDepartment() As FormDefinition
        Get
            Return m_FormDefinitionDictionary("xDepartment")
        End Get
    End Property

#End Region

End Class
End Namespace
