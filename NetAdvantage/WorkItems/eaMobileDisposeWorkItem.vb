' Form work item for a single eaMobileDispose record. Each call to CreateDataSet returns a new
' eaMobileDisposeDataSet. Initialization registers one form definition under the key
' "eaMobileDispose", and both RootForm and the eaMobileDispose property return that definition.
Imports Deklarit.Resources
Imports Deklarit.Practices.CompositeUI.WorkItems
Imports Deklarit.Practices.CompositeUI.Constants.StandardCommandDefinitions

Namespace WorkItems
	Public Class eaMobileDisposeWorkItem
		Inherits FormWorkItemBase

		Public Overrides Function CreateDataSet() As System.Data.DataSet
			Return New ZenlaRix.eaMobileDisposeDataSet
		End Function

		Protected Overrides Sub OnInitialized()
			MyBase.m_FormDefinitionDictionary.Add("eaMobileDispose", New FormDefinition(Me, New NetAdvantage.SmartParts.eaMobileDisposeFormUserControl, StringResources.eaMobileDisposeName, StringResources.eaMobileDisposeDescription, "NetAdvantage"))
			' This must come after the Add above, because the eaMobileDispose property looks the
			' form up by that same key.
			eaMobileDispose.UICommandDefinitionContainer.Add(GetFormCommands(eaMobileDispose.Site))
			' Base initialization runs last, so the form and its commands are already registered
			' when it runs.
			MyBase.OnInitialized()
		End Sub

		Public Overrides ReadOnly Property RootForm() As FormDefinition
			Get
				Return eaMobileDispose
			End Get
		End Property

		Public ReadOnly Property eaMobileDispose() As FormDefinition
			Get
				Return m_FormDefinitionDictionary.Item("eaMobileDispose")
			End Get
		End Property
	End Class
End Namespace
