' Defines the form work item for editing one xContactAttachmentType record. It supplies the typed
' dataset and registers a single form definition under the key xAttachmentType. That form gets the
' standard form commands plus New and View commands for related eaAssetAttachment and
' xContactAttachment records. RootForm and the xAttachmentType property both read the form back
' from the dictionary by that key, so they work only after OnInitialized has run.
Option Explicit On
Imports System.Data
Imports Deklarit.Practices.CompositeUI.WorkItems
Imports Deklarit.Practices.CompositeUI
Imports Deklarit.Practices.CompositeUI.Services
Imports NetAdvantage.SmartParts

Namespace WorkItems
Public Class xContactAttachmentTypeWorkItem
    Inherits FormWorkItemBase

    ''' <summary>
    ''' Each call returns a new typed dataset instance.
    ''' </summary>
    Public Overrides Function CreateDataSet() As DataSet
        Return New ZenlaRix.xContactAttachmentTypeDataSet()
    End Function

    Protected Overrides Sub OnInitialized()

        ' This key must match the one read back by the xAttachmentType property.
        m_FormDefinitionDictionary.Add("xAttachmentType", New FormDefinition(Me, New xContactAttachmentTypeFormUserControl, StringResources.xContactAttachmentTypeName, StringResources.xContactAttachmentTypeDescription, "NetAdvantage"))
        Me.xAttachmentType.UICommandDefinitionContainer.Add(Constants.StandardCommandDefinitions.GetFormCommands(Me.xAttachmentType.Site))

        ' One variable is reused for four commands, and each object is added before the variable
        ' is reassigned, so every Add receives its own definition.
        Dim relCommandDef As UICommandDefinition = Nothing
        ' This overload takes a DeklaritMode as its last argument instead of a permission string,
        ' so the permission is set on the property afterwards.
        relCommandDef = New UICommandDefinition("NeweaAssetAttachment", "eaAssetAttachment", Me.xAttachmentType.Site & ".New", 3, Nothing, DeklaritMode.Update)
        relCommandDef.PermissionName = "eaAssetAttachment.Insert"
        Me.xAttachmentType.UICommandDefinitionContainer.Add(relCommandDef)
        ' The New commands sit under the form's ".New" path and require Insert on the related
        ' entity. The View commands sit under ".View" and require only Select.
        relCommandDef = New UICommandDefinition("VieweaAssetAttachment", "eaAssetAttachment", Me.xAttachmentType.Site & ".View", 3, Nothing, DeklaritMode.Update)
        relCommandDef.PermissionName = "eaAssetAttachment.Select"
        Me.xAttachmentType.UICommandDefinitionContainer.Add(relCommandDef)
        relCommandDef = New UICommandDefinition("NewxContactAttachment", "xContactAttachment", Me.xAttachmentType.Site & ".New", 3, Nothing, DeklaritMode.Update)
        relCommandDef.PermissionName = "xContactAttachment.Insert"
        Me.xAttachmentType.UICommandDefinitionContainer.Add(relCommandDef)
        relCommandDef = New UICommandDefinition("ViewxContactAttachment", "xContactAttachment", Me.xAttachmentType.Site & ".View", 3, Nothing, DeklaritMode.Update)
        relCommandDef.PermissionName = "xContactAttachment.Select"
        Me.xAttachmentType.UICommandDefinitionContainer.Add(relCommandDef)

        ' Base initialization runs last, after the form and all its commands are registered.
        MyBase.OnInitialized()

    End Sub

    Public Overrides ReadOnly Property RootForm() As FormDefinition
    Get
        Return Me.xAttachmentType
    End Get
    End Property

#Region " WorkItem Properties "

    ''' <summary>
    ''' Before OnInitialized adds the xAttachmentType key, this lookup has no entry to return.
    ''' </summary>
    Public ReadOnly Property xAttachmentType() As FormDefinition
        Get
            Return m_FormDefinitionDictionary("xAttachmentType")
        End Get
    End Property

#End Region

End Class
End Namespace
