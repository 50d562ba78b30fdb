' Defines the form work item for a single eaMaintenanceOccurs form. On initialization it registers
' that form under the key "eaMaintenanceOccurs" and adds the standard form commands. It also adds
' New and View commands that open eaMaintenance as a related form, before calling the base
' initialization. RootForm and the eaMaintenanceOccurs property both resolve that same dictionary
' entry.
Imports System.Windows.Forms
Imports Deklarit.Practices.CompositeUI.WorkItems
Imports ZenlaRix
Imports NetAdvantage.SmartParts

Namespace WorkItems
    Public Class eaMaintenanceOccursWorkItem
        Inherits FormWorkItemBase

#Region " Initialization "
        Public Overrides Function CreateDataSet() As System.Data.DataSet
            ' Returns a new eaMaintenanceOccursDataSet on every call.
            Return New eaMaintenanceOccursDataSet
        End Function

        Protected Overrides Sub OnInitialized()
            ' This key must match the literal used in the eaMaintenanceOccurs property lookup.
            m_FormDefinitionDictionary.Add("eaMaintenanceOccurs", New FormDefinition(Me, New eaMaintenanceOccursFormUserControl(), StringResources.eaMaintenanceOccursName, StringResources.eaMaintenanceOccursDescription, "NetAdvantage"))

            ' This depends on the previous line, because the property reads the entry just added.
            eaMaintenanceOccurs.UICommandDefinitionContainer.Add(Deklarit.Practices.CompositeUI.Constants.StandardCommandDefinitions.GetFormCommands(eaMaintenanceOccurs.Site))

            Dim c As Deklarit.Practices.CompositeUI.UICommandDefinition = Nothing
            ' The New command requires eaMaintenance.Insert, while the View command requires
            ' eaMaintenance.Select. Both open in AsRelatedForm mode.
            c = New Deklarit.Practices.CompositeUI.UICommandDefinition("NeweaMaintenance", "eaMaintenance", eaMaintenanceOccurs.Site + ".New", 3, Nothing, Deklarit.Practices.CompositeUI.DeklaritMode.AsRelatedForm)
            c.PermissionName = "eaMaintenance.Insert"
            eaMaintenanceOccurs.UICommandDefinitionContainer.Add(c)
            c = New Deklarit.Practices.CompositeUI.UICommandDefinition("VieweaMaintenance", "eaMaintenance", eaMaintenanceOccurs.Site + ".View", 3, Nothing, Deklarit.Practices.CompositeUI.DeklaritMode.AsRelatedForm)
            c.PermissionName = "eaMaintenance.Select"
            eaMaintenanceOccurs.UICommandDefinitionContainer.Add(c)

            ' Runs only after the form definition and its commands are in place.
            MyBase.OnInitialized()
        End Sub
#End Region

#Region " Properties of Forms in the WorkItem "
        ''' <summary>
        ''' Return the form defined as root toward the Mdi parent form of the application.
        ''' </summary>
        Public Overrides ReadOnly Property RootForm() As Deklarit.Practices.CompositeUI.WorkItems.FormDefinition
            Get
                Return eaMaintenanceOccurs
            End Get
        End Property
        Public ReadOnly Property eaMaintenanceOccurs() As Deklarit.Practices.CompositeUI.WorkItems.FormDefinition
            Get
                ' Looked up on every access, with no caching.
                Return m_FormDefinitionDictionary("eaMaintenanceOccurs")
            End Get
        End Property
#End Region
    End Class
End Namespace
