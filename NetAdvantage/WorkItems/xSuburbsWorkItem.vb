Option Explicit On
Imports System.Data
Imports Deklarit.Practices.CompositeUI.WorkItems
Imports Deklarit.Practices.CompositeUI
Imports NetAdvantage.SmartParts

Namespace WorkItems
''' <summary>
''' Form work item for one xSuburbs record. It also has commands to create or view the related
''' xAddresses records.
''' </summary>
Public Class xSuburbsWorkItem
    Inherits FormWorkItemBase

    ''' <summary>
    ''' A new, empty dataset is returned on every call.
    ''' </summary>
    Public Overrides Function CreateDataSet() As DataSet
        Return New ZenlaRix.xSuburbsDataSet()
    End Function

    Protected Overrides Sub OnInitialized()

        ' This key must match the one the xSuburbs property reads, and it must be added before that
        ' property is used.
        m_FormDefinitionDictionary.Add("xSuburbs", New FormDefinition(Me, New xSuburbsFormUserControl, StringResources.xSuburbsName, StringResources.xSuburbsDescription, "NetAdvantage"))
        Me.xSuburbs.UICommandDefinitionContainer.Add(Constants.StandardCommandDefinitions.GetFormCommands(Me.xSuburbs.Site))

        Dim relCommandDef As UICommandDefinition = Nothing
        ' New commands need Insert and View commands need Select, both checked on the related
        ' entity. The variable is reused, so each definition is added before the next New replaces
        ' it.
        relCommandDef = New UICommandDefinition("NewxAddresses", "xAddresses", Me.xSuburbs.Site & ".New", 3, Nothing, DeklaritMode.Update)
        relCommandDef.PermissionName = "xAddresses.Insert"
        Me.xSuburbs.UICommandDefinitionContainer.Add(relCommandDef)
        relCommandDef = New UICommandDefinition("ViewxAddresses", "xAddresses", Me.xSuburbs.Site & ".View", 3, Nothing, DeklaritMode.Update)
        relCommandDef.PermissionName = "xAddresses.Select"
        Me.xSuburbs.UICommandDefinitionContainer.Add(relCommandDef)

        ' The form and all its commands are registered before base initialization runs.
        MyBase.OnInitialized()

    End Sub

    Public Overrides ReadOnly Property RootForm() As FormDefinition
        Get
            Return Me.xSuburbs
        End Get
    End Property

#Region " WorkItem Properties "

    Public ReadOnly Property xSuburbs() As FormDefinition
        Get
            Return m_FormDefinitionDictionary("xSuburbs")
        End Get
    End Property

#End Region

End Class
End Namespace
