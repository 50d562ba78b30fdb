' Registers one form definition for an xCompanies record under the dictionary key "xCompanies". It
' then attaches the standard form commands and six related-record commands, and only then lets the
' base class finish initialization. RootForm and the xCompanies property both read that same
' dictionary entry, so neither can be used until OnInitialized has added it.
Option Explicit On
Imports System.Data
Imports Deklarit.Practices.CompositeUI.WorkItems
Imports Deklarit.Practices.CompositeUI
Imports NetAdvantage.SmartParts

Namespace WorkItems
''' <summary>
''' Form work item for one xCompanies record. It also has commands to create or view the related
''' eaAssetType, xAddresses and xContacts records.
''' </summary>
Public Class xCompaniesWorkItem
    Inherits FormWorkItemBase

    Public Overrides Function CreateDataSet() As DataSet
        ' A new, empty typed data set is returned on each call.
        Return New ZenlaRix.xCompaniesDataSet()
    End Function

    Protected Overrides Sub OnInitialized()

        ' This key must match the one the xCompanies property reads, and it must be added before that
        ' property is used.
        m_FormDefinitionDictionary.Add("xCompanies", New FormDefinition(Me, New xCompaniesFormUserControl, StringResources.xCompaniesName, StringResources.xCompaniesDescription, "NetAdvantage"))
        ' The standard commands are generated from this form's Site, so they can be added only
        ' once the definition exists and can be read.
        Me.xCompanies.UICommandDefinitionContainer.Add(Constants.StandardCommandDefinitions.GetFormCommands(Me.xCompanies.Site))

        ' One variable is reused for all six commands. Each related entity gets a New entry under
        ' Site & ".New" gated by Insert and a View entry under Site & ".View" gated by Select. All
        ' six use the number 3 and DeklaritMode.Update, and PermissionName is set after
        ' construction, before the Add.
        Dim relCommandDef As UICommandDefinition = Nothing
        relCommandDef = New UICommandDefinition("NeweaAssetType", "eaAssetType", Me.xCompanies.Site & ".New", 3, Nothing, DeklaritMode.Update)
        relCommandDef.PermissionName = "eaAssetType.Insert"
        Me.xCompanies.UICommandDefinitionContainer.Add(relCommandDef)
        relCommandDef = New UICommandDefinition("VieweaAssetType", "eaAssetType", Me.xCompanies.Site & ".View", 3, Nothing, DeklaritMode.Update)
        relCommandDef.PermissionName = "eaAssetType.Select"
        Me.xCompanies.UICommandDefinitionContainer.Add(relCommandDef)
        relCommandDef = New UICommandDefinition("NewxAddresses", "xAddresses", Me.xCompanies.Site & ".New", 3, Nothing, DeklaritMode.Update)
        relCommandDef.PermissionName = "xAddresses.Insert"
        Me.xCompanies.UICommandDefinitionContainer.Add(relCommandDef)
        relCommandDef = New UICommandDefinition("ViewxAddresses", "xAddresses", Me.xCompanies.Site & ".View", 3, Nothing, DeklaritMode.Update)
        relCommandDef.PermissionName = "xAddresses.Select"
        Me.xCompanies.UICommandDefinitionContainer.Add(relCommandDef)
        relCommandDef = New UICommandDefinition("NewxContacts", "xContacts", Me.xCompanies.Site & ".New", 3, Nothing, DeklaritMode.Update)
        relCommandDef.PermissionName = "xContacts.Insert"
        Me.xCompanies.UICommandDefinitionContainer.Add(relCommandDef)
        relCommandDef = New UICommandDefinition("ViewxContacts", "xContacts", Me.xCompanies.Site & ".View", 3, Nothing, DeklaritMode.Update)
        relCommandDef.PermissionName = "xContacts.Select"
        Me.xCompanies.UICommandDefinitionContainer.Add(relCommandDef)

        ' The base runs last, after the dictionary entry and every command above are in place.
        MyBase.OnInitialized()

    End Sub

    Public Overrides ReadOnly Property RootForm() As FormDefinition
        Get
            Return Me.xCompanies
        End Get
    End Property

#Region " WorkItem Properties "

    Public ReadOnly Property xCompanies() As FormDefinition
        Get
            Return m_FormDefinitionDictionary("xCompanies")
        End Get
    End Property

#End Region

End Class
End Namespace
