' Defines the form work item for a single eaLocation form. CreateDataSet supplies its typed data
' set. OnInitialized registers the form definition under the key "eaLocation" and attaches the
' standard form commands. It then adds New/View commands that open eaAsset and eaDiscrepancy as
' related forms, and only then lets the base initialization run. RootForm and the eaLocation
' property both read that dictionary entry, so they depend on OnInitialized having added it.
Imports System.Windows.Forms
Imports Deklarit.Practices.CompositeUI.WorkItems
Imports ZenlaRix
Imports NetAdvantage.SmartParts

Namespace WorkItems
    Public Class eaLocationWorkItem
        Inherits FormWorkItemBase

#Region " Initialization "
        ''' <summary>
        ''' Each call returns a fresh, empty eaLocationDataSet rather than a shared instance.
        ''' </summary>
        Public Overrides Function CreateDataSet() As System.Data.DataSet
            Return New eaLocationDataSet
        End Function

        Protected Overrides Sub OnInitialized()
            ' The key "eaLocation" must stay identical to the literal looked up in the eaLocation
            ' property, since every later access goes through that lookup.
            m_FormDefinitionDictionary.Add("eaLocation", New FormDefinition(Me, New eaLocationFormUserControl(), StringResources.eaLocationName, StringResources.eaLocationDescription, "NetAdvantage"))

            ' Reading eaLocation here works only because the definition was added on the line
            ' above.
            eaLocation.UICommandDefinitionContainer.Add(Deklarit.Practices.CompositeUI.Constants.StandardCommandDefinitions.GetFormCommands(eaLocation.Site))

            ' One variable is reused for all four commands, and each is fully configured before
            ' being added. "New" commands go under the ".New" sub-site with an Insert permission.
            ' "View" commands go under ".View" with a Select permission.
            Dim c As Deklarit.Practices.CompositeUI.UICommandDefinition = Nothing
            c = New Deklarit.Practices.CompositeUI.UICommandDefinition("NeweaAsset", "eaAsset", eaLocation.Site + ".New", 3, Nothing, Deklarit.Practices.CompositeUI.DeklaritMode.AsRelatedForm)
            c.PermissionName = "eaAsset.Insert"
            eaLocation.UICommandDefinitionContainer.Add(c)
            c = New Deklarit.Practices.CompositeUI.UICommandDefinition("VieweaAsset", "eaAsset", eaLocation.Site + ".View", 3, Nothing, Deklarit.Practices.CompositeUI.DeklaritMode.AsRelatedForm)
            c.PermissionName = "eaAsset.Select"
            eaLocation.UICommandDefinitionContainer.Add(c)
            c = New Deklarit.Practices.CompositeUI.UICommandDefinition("NeweaDiscrepancy", "eaDiscrepancy", eaLocation.Site + ".New", 3, Nothing, Deklarit.Practices.CompositeUI.DeklaritMode.AsRelatedForm)
            c.PermissionName = "eaDiscrepancy.Insert"
            eaLocation.UICommandDefinitionContainer.Add(c)
            c = New Deklarit.Practices.CompositeUI.UICommandDefinition("VieweaDiscrepancy", "eaDiscrepancy", eaLocation.Site + ".View", 3, Nothing, Deklarit.Practices.CompositeUI.DeklaritMode.AsRelatedForm)
            c.PermissionName = "eaDiscrepancy.Select"
            eaLocation.UICommandDefinitionContainer.Add(c)

            ' Called last, so the base initialization runs with the form and all its commands
            ' already registered.
            MyBase.OnInitialized()
        End Sub
#End Region

#Region " Properties of Forms in the WorkItem "
        ''' <summary>
        ''' Return the form defined as root toward the Mdi parent form of the application.
        ''' </summary>
        Public Overrides ReadOnly Property RootForm() As Deklarit.Practices.CompositeUI.WorkItems.FormDefinition
            Get
                ' The root form is the single eaLocation definition, so this returns the same
                ' object as the eaLocation property.
                Return eaLocation
            End Get
        End Property
        ''' <summary>
        ''' There is no cached field. Each read looks the definition up in the dictionary by key.
        ''' </summary>
        Public ReadOnly Property eaLocation() As Deklarit.Practices.CompositeUI.WorkItems.FormDefinition
            Get
                Return m_FormDefinitionDictionary("eaLocation")
            End Get
        End Property
#End Region
    End Class
End Namespace
