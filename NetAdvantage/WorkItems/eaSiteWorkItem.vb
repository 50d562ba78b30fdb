' Builds the single-form work item for eaSite. It supplies a fresh typed dataset and registers one
' form definition that wraps an eaSiteFormUserControl. That definition gets the standard form
' commands plus four child-form commands, for eaLocation and eaMobileNewLocations. The definition
' is kept in the inherited m_FormDefinitionDictionary under the key "eaSite", and both eaSite and
' RootForm read it back from there, so neither has a value until OnInitialized has run.
' OnInitialized registers everything before it calls the base initialization.
Imports Microsoft.Practices.CompositeUI
Imports Deklarit.Practices.CompositeUI
Imports Deklarit.Practices.CompositeUI.Constants
Imports Deklarit.Practices.CompositeUI.WorkItems
Imports Deklarit.Practices.CompositeUI.UIElements
Imports Deklarit.Resources
Imports NetAdvantage.SmartParts

Namespace WorkItems
Public Class eaSiteWorkItem
    Inherits FormWorkItemBase

#Region "Implemented abstract each FormWorkItemBase"
    ''' <summary>
    ''' Returns a new, empty eaSiteDataSet on each call; no instance is kept here.
    ''' </summary>
    Public Overrides Function CreateDataSet() As System.Data.DataSet
        Return New ZenlaRix.eaSiteDataSet
    End Function

#End Region

    Protected Overrides Sub OnInitialized()
        Dim eaSiteFormDefinition As New FormDefinition(Me, _
            New eaSiteFormUserControl(), _
            eaSiteName, eaSiteDescription, "NetAdvantage")
        ' The key must match the literal that the eaSite property looks up. The next line already
        ' reads eaSite, so this Add has to come first.
        m_FormDefinitionDictionary.Add("eaSite", eaSiteFormDefinition)
        eaSite.UICommandDefinitionContainer.Add( _
            StandardCommandDefinitions.GetFormCommands(eaSite.Site))


        With eaSite
            Dim childCommandDefinition As UICommandDefinition = Nothing

             'Add the creation of a form specified in desiger
            childCommandDefinition = New UICommandDefinition("NeweaLocation", "eaLocation", eaSite.Site & ".New", DeklaritRAD.Abstract.IDictionaryService.DefaultImages.PlusBar2, Nothing, DeklaritMode.Enabled)
            childCommandDefinition.PermissionName = "eaLocation.Insert"
            eaSite.UICommandDefinitionContainer.Add(childCommandDefinition)

            'Add the edition of a form specified in desiger
            childCommandDefinition = New UICommandDefinition("VieweaLocation", "eaLocation", eaSite.Site & ".View", DeklaritRAD.Abstract.IDictionaryService.DefaultImages.PlusBar2, Nothing, DeklaritMode.Enabled)
            childCommandDefinition.PermissionName = "eaLocation.Select"
            eaSite.UICommandDefinitionContainer.Add(childCommandDefinition)

             'Add the creation of a form specified in desiger
            childCommandDefinition = New UICommandDefinition("NeweaMobileNewLocations", "eaMobileNewLocations", eaSite.Site & ".New", DeklaritRAD.Abstract.IDictionaryService.DefaultImages.PlusBar2, Nothing, DeklaritMode.Enabled)
            childCommandDefinition.PermissionName = "eaMobileNewLocations.Insert"
            eaSite.UICommandDefinitionContainer.Add(childCommandDefinition)

            'Add the edition of a form specified in desiger
            childCommandDefinition = New UICommandDefinition("VieweaMobileNewLocations", "eaMobileNewLocations", eaSite.Site & ".View", DeklaritRAD.Abstract.IDictionaryService.DefaultImages.PlusBar2, Nothing, DeklaritMode.Enabled)
            childCommandDefinition.PermissionName = "eaMobileNewLocations.Select"
            eaSite.UICommandDefinitionContainer.Add(childCommandDefinition)

        End With

        ' Runs last, so the base initialization sees the form definition and all of its commands
        ' already registered.
        MyBase.OnInitialized()

    End Sub


    Public Overrides ReadOnly Property RootForm() As FormDefinition
        Get
            Return eaSite
        End Get
    End Property

    Public ReadOnly Property eaSite() As FormDefinition
        Get
            ' The definition is looked up in the dictionary on every access rather than held in a
            ' field.
            Return m_FormDefinitionDictionary("eaSite")
        End Get
    End Property

End Class
End Namespace
