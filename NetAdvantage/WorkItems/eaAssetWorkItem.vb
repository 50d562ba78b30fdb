' Defines the single-form work item for editing an asset. It returns a typed asset DataSet,
' registers the asset form with its user control, and attaches the standard form commands. It also
' adds a New/View pair for each of four related entities: attachments, depreciation, missing stock
' and transactions. OnInitialized does all registration and calls the base initialization only at
' the end, once the full command set exists. The eaAsset property and RootForm both resolve to the
' one dictionary entry added there.
Imports ZenlaRix.eaAssetDataSet

Namespace WorkItems

    Public Class eaAssetWorkItem
        Inherits Deklarit.Practices.CompositeUI.WorkItems.FormWorkItemBase

        ''' <summary>
        ''' Each call returns a new typed asset DataSet; nothing here keeps a reference to it.
        ''' </summary>
        Public Overrides Function CreateDataSet() As Data.DataSet
            Return New ZenlaRix.eaAssetDataSet
        End Function

        Protected Overrides Sub OnInitialized()

            ' The key "eaAsset" must match the lookup in the eaAsset property, which every
            ' following line uses to reach Site and the command container.
            m_FormDefinitionDictionary.Add("eaAsset", New Deklarit.Practices.CompositeUI.WorkItems.FormDefinition(Me, New NetAdvantage.SmartParts.eaAssetFormUserControl(), StringResources.eaAssetName, StringResources.eaAssetDescription, "NetAdvantage"))

            ' The standard form commands, built from the form's Site, are added before the
            ' entity-specific commands below.
            eaAsset.UICommandDefinitionContainer.Add(Deklarit.Practices.CompositeUI.Constants.StandardCommandDefinitions.GetFormCommands(eaAsset.Site))

            '------ OK - PERSONALIZE CODE

            Dim tmpCommandDefinition As Deklarit.Practices.CompositeUI.UICommandDefinition = Nothing

            ' Each related entity gets two commands built the same way, both in Update mode. New
            ' sits under Site + ".New" and needs the entity's Insert permission; View sits under
            ' Site + ".View" and needs its Select permission. For example, NeweaAssetAttachment
            ' needs eaAssetAttachment.Insert, and VieweaAssetAttachment needs
            ' eaAssetAttachment.Select.
            tmpCommandDefinition = New Deklarit.Practices.CompositeUI.UICommandDefinition("NeweaAssetAttachment", "eaAssetAttachment", eaAsset.Site + ".New", 3, Nothing, Deklarit.Practices.CompositeUI.DeklaritMode.Update)
            tmpCommandDefinition.PermissionName = "eaAssetAttachment.Insert"
            ' PermissionName is set on the reused variable before Add, so each pair must keep this
            ' create, set, add order.
            eaAsset.UICommandDefinitionContainer.Add(tmpCommandDefinition)

            tmpCommandDefinition = New Deklarit.Practices.CompositeUI.UICommandDefinition("VieweaAssetAttachment", "eaAssetAttachment", eaAsset.Site + ".View", 3, Nothing, Deklarit.Practices.CompositeUI.DeklaritMode.Update)
            tmpCommandDefinition.PermissionName = "eaAssetAttachment.Select"
            eaAsset.UICommandDefinitionContainer.Add(tmpCommandDefinition)


            tmpCommandDefinition = New Deklarit.Practices.CompositeUI.UICommandDefinition("NeweaDepreciation", "eaDepreciation", eaAsset.Site + ".New", 3, Nothing, Deklarit.Practices.CompositeUI.DeklaritMode.Update)
            tmpCommandDefinition.PermissionName = "eaDepreciation.Insert"
            eaAsset.UICommandDefinitionContainer.Add(tmpCommandDefinition)

            tmpCommandDefinition = New Deklarit.Practices.CompositeUI.UICommandDefinition("VieweaDepreciation", "eaDepreciation", eaAsset.Site + ".View", 3, Nothing, Deklarit.Practices.CompositeUI.DeklaritMode.Update)
            tmpCommandDefinition.PermissionName = "eaDepreciation.Select"
            eaAsset.UICommandDefinitionContainer.Add(tmpCommandDefinition)


            ' Adding another related entity means repeating this create, set-permission, add block
            ' for both the New and View commands, with that entity's names and permissions.
            tmpCommandDefinition = New Deklarit.Practices.CompositeUI.UICommandDefinition("NeweaMissingStock", "eaMissingStock", eaAsset.Site + ".New", 3, Nothing, Deklarit.Practices.CompositeUI.DeklaritMode.Update)
            tmpCommandDefinition.PermissionName = "eaMissingStock.Insert"
            eaAsset.UICommandDefinitionContainer.Add(tmpCommandDefinition)

            tmpCommandDefinition = New Deklarit.Practices.CompositeUI.UICommandDefinition("VieweaMissingStock", "eaMissingStock", eaAsset.Site + ".View", 3, Nothing, Deklarit.Practices.CompositeUI.DeklaritMode.Update)
            tmpCommandDefinition.PermissionName = "eaMissingStock.Select"
            eaAsset.UICommandDefinitionContainer.Add(tmpCommandDefinition)


            tmpCommandDefinition = New Deklarit.Practices.CompositeUI.UICommandDefinition("NeweaTransaction", "eaTransaction", eaAsset.Site + ".New", 3, Nothing, Deklarit.Practices.CompositeUI.DeklaritMode.Update)
            tmpCommandDefinition.PermissionName = "eaTransaction.Insert"
            eaAsset.UICommandDefinitionContainer.Add(tmpCommandDefinition)

            tmpCommandDefinition = New Deklarit.Practices.CompositeUI.UICommandDefinition("VieweaTransaction", "eaTransaction", eaAsset.Site + ".View", 3, Nothing, Deklarit.Practices.CompositeUI.DeklaritMode.Update)
            tmpCommandDefinition.PermissionName = "eaTransaction.Select"
            eaAsset.UICommandDefinitionContainer.Add(tmpCommandDefinition)

            ' OK - END PERSONALIZE CODE ------



            MyBase.OnInitialized()

        End Sub

        Public Overrides ReadOnly Property RootForm() As Deklarit.Practices.CompositeUI.WorkItems.FormDefinition
            Get
                Return eaAsset
            End Get
        End Property

        Public ReadOnly Property eaAsset() As Deklarit.Practices.CompositeUI.WorkItems.FormDefinition
            Get
                ' Indexes the dictionary filled in OnInitialized; reading it before that call
                ' finds no "eaAsset" entry.
                Return m_FormDefinitionDictionary("eaAsset")
            End Get
        End Property

    End Class

End Namespace
