' Defines the single-form work item for editing an asset condition. It returns a typed condition
' DataSet, registers the condition form and its user control, and attaches the standard form
' commands. It also adds New/View pairs for assets and mobile maintenance, and all of it happens
' in OnInitialized before the base initialization is called.
Imports ZenlaRix.eaConditionDataSet

Namespace WorkItems

    Public Class eaConditionWorkItem
        Inherits Deklarit.Practices.CompositeUI.WorkItems.FormWorkItemBase

        Public Overrides Function CreateDataSet() As Data.DataSet
            Return New ZenlaRix.eaConditionDataSet
        End Function

        Protected Overrides Sub OnInitialized()

            ' Registers under "eaCondition", the key that the eaCondition property reads. Every
            ' following line reaches Site and the command container through that property, so this
            ' Add must come first.
            m_FormDefinitionDictionary.Add("eaCondition", New Deklarit.Practices.CompositeUI.WorkItems.FormDefinition(Me, New NetAdvantage.SmartParts.eaConditionFormUserControl(), StringResources.eaConditionName, StringResources.eaConditionDescription, "NetAdvantage"))

            eaCondition.UICommandDefinitionContainer.Add(Deklarit.Practices.CompositeUI.Constants.StandardCommandDefinitions.GetFormCommands(eaCondition.Site))

            '------ OK - PERSONALIZE CODE

            Dim tmpCommandDefinition As Deklarit.Practices.CompositeUI.UICommandDefinition = Nothing

            ' Each related entity gets a New command under Site + ".New" needing Insert and a View
            ' command under Site + ".View" needing Select, both in Update mode. Here the entity is
            ' eaAsset.
            tmpCommandDefinition = New Deklarit.Practices.CompositeUI.UICommandDefinition("NeweaAsset", "eaAsset", eaCondition.Site + ".New", 3, Nothing, Deklarit.Practices.CompositeUI.DeklaritMode.Update)
            tmpCommandDefinition.PermissionName = "eaAsset.Insert"
            eaCondition.UICommandDefinitionContainer.Add(tmpCommandDefinition)

            tmpCommandDefinition = New Deklarit.Practices.CompositeUI.UICommandDefinition("VieweaAsset", "eaAsset", eaCondition.Site + ".View", 3, Nothing, Deklarit.Practices.CompositeUI.DeklaritMode.Update)
            tmpCommandDefinition.PermissionName = "eaAsset.Select"
            eaCondition.UICommandDefinitionContainer.Add(tmpCommandDefinition)


            ' The mobile-maintenance pair follows the same pattern. Its entity matches one of the
            ' two relationship entries in the condition selection list.
            tmpCommandDefinition = New Deklarit.Practices.CompositeUI.UICommandDefinition("NeweaMobileMaintenance", "eaMobileMaintenance", eaCondition.Site + ".New", 3, Nothing, Deklarit.Practices.CompositeUI.DeklaritMode.Update)
            tmpCommandDefinition.PermissionName = "eaMobileMaintenance.Insert"
            eaCondition.UICommandDefinitionContainer.Add(tmpCommandDefinition)

            tmpCommandDefinition = New Deklarit.Practices.CompositeUI.UICommandDefinition("VieweaMobileMaintenance", "eaMobileMaintenance", eaCondition.Site + ".View", 3, Nothing, Deklarit.Practices.CompositeUI.DeklaritMode.Update)
            tmpCommandDefinition.PermissionName = "eaMobileMaintenance.Select"
            eaCondition.UICommandDefinitionContainer.Add(tmpCommandDefinition)

            ' OK - END PERSONALIZE CODE ------


            MyBase.OnInitialized()

        End Sub

        Public Overrides ReadOnly Property RootForm() As Deklarit.Practices.CompositeUI.WorkItems.FormDefinition
            Get
                Return eaCondition
            End Get
        End Property

        Public ReadOnly Property eaCondition() As Deklarit.Practices.CompositeUI.WorkItems.FormDefinition
            Get
                ' Reads the entry added in OnInitialized, which RootForm also returns; before that
                ' call the key is absent.
                Return m_FormDefinitionDictionary("eaCondition")
            End Get
        End Property

    End Class

End Namespace
