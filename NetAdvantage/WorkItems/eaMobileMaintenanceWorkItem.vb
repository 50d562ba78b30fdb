' Form work item for one eaMobileMaintenance record. CreateDataSet hands out a fresh
' eaMobileMaintenanceDataSet on every call. OnInitialized stores one form definition under the key
' "eaMobileMaintenance"; RootForm and the eaMobileMaintenance property both read that entry back.
Imports Deklarit.Resources
Imports Deklarit.Practices.CompositeUI.WorkItems
Imports Deklarit.Practices.CompositeUI.Constants.StandardCommandDefinitions

Namespace WorkItems
	Public Class eaMobileMaintenanceWorkItem
		Inherits FormWorkItemBase

		Public Overrides Function CreateDataSet() As System.Data.DataSet
			Return New ZenlaRix.eaMobileMaintenanceDataSet
		End Function

		Protected Overrides Sub OnInitialized()
			MyBase.m_FormDefinitionDictionary.Add("eaMobileMaintenance", New FormDefinition(Me, New NetAdvantage.SmartParts.eaMobileMaintenanceFormUserControl, StringResources.eaMobileMaintenanceName, StringResources.eaMobileMaintenanceDescription, "NetAdvantage"))
			' This line depends on the Add above, since the property it reads fetches the
			' definition by the "eaMobileMaintenance" key. The commands are built for that form's
			' own Site.
			eaMobileMaintenance.UICommandDefinitionContainer.Add(GetFormCommands(eaMobileMaintenance.Site))
			' The base initialization is called only after the form is registered and given its
			' commands.
			MyBase.OnInitialized()
		End Sub

		Public Overrides ReadOnly Property RootForm() As FormDefinition
			Get
				Return eaMobileMaintenance
			End Get
		End Property

		Public ReadOnly Property eaMobileMaintenance() As FormDefinition
			Get
				Return m_FormDefinitionDictionary.Item("eaMobileMaintenance")
			End Get
		End Property
	End Class
End Namespace
