' Defines the single-form work item for editing an asset type. It supplies a typed asset-type
' DataSet, registers one form definition with its user control, and attaches the standard form
' commands plus a New/View pair for related assets. All of this happens in OnInitialized, which
' registers everything before calling the base initialization.
Imports ZenlaRix.eaAssetTypeDataSet

Namespace WorkItems

    Public Class eaAssetTypeWorkItem
        Inherits Deklarit.Practices.CompositeUI.WorkItems.FormWorkItemBase


        Public Overrides Function CreateDataSet() As Data.DataSet
            Return New ZenlaRix.eaAssetTypeDataSet
        End Function

        Protected Overrides Sub OnInitialized()

            ' Registers the form under the key "eaAssetType". The eaAssetType property reads that
            ' key, so each later line here depends on this Add running first.
            m_FormDefinitionDictionary.Add("eaAssetType", New Deklarit.Practices.CompositeUI.WorkItems.FormDefinition(Me, New NetAdvantage.SmartParts.eaAssetTypeFormUserControl(), StringResources.eaAssetTypeName, StringResources.eaAssetTypeDescription, "NetAdvantage"))

            eaAssetType.UICommandDefinitionContainer.Add(Deklarit.Practices.CompositeUI.Constants.StandardCommandDefinitions.GetFormCommands(eaAssetType.Site))

            '------ OK - PERSONALIZE CODE

            Dim tmpCommandDefinition As Deklarit.Practices.CompositeUI.UICommandDefinition = Nothing

            ' Both extra commands run in Update mode. New sits under Site + ".New" and needs
            ' eaAsset.Insert, while View sits under Site + ".View" and needs eaAsset.Select.
            tmpCommandDefinition = New Deklarit.Practices.CompositeUI.UICommandDefinition("NeweaAsset", "eaAsset", eaAssetType.Site + ".New", 3, Nothing, Deklarit.Practices.CompositeUI.DeklaritMode.Update)
            tmpCommandDefinition.PermissionName = "eaAsset.Insert"
            ' One variable is reused for each definition, and PermissionName is set before Add, so
            ' the container receives the configured object.
            eaAssetType.UICommandDefinitionContainer.Add(tmpCommandDefinition)

            tmpCommandDefinition = New Deklarit.Practices.CompositeUI.UICommandDefinition("VieweaAsset", "eaAsset", eaAssetType.Site + ".View", 3, Nothing, Deklarit.Practices.CompositeUI.DeklaritMode.Update)
            tmpCommandDefinition.PermissionName = "eaAsset.Select"
            eaAssetType.UICommandDefinitionContainer.Add(tmpCommandDefinition)

            ' OK - END PERSONALIZE CODE ------



            MyBase.OnInitialized()

        End Sub

        Public Overrides ReadOnly Property RootForm() As Deklarit.Practices.CompositeUI.WorkItems.FormDefinition
            Get
                Return eaAssetType
            End Get
        End Property

        Public ReadOnly Property eaAssetType() As Deklarit.Practices.CompositeUI.WorkItems.FormDefinition
            Get
                ' Looks up the entry added in OnInitialized, and RootForm returns this same entry.
                ' Before initialization, neither property has an entry to find.
                Return m_FormDefinitionDictionary("eaAssetType")
            End Get
        End Property

    End Class

End Namespace
