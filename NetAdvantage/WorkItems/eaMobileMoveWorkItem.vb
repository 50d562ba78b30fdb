' Form work item for one eaMobileMove record. Each CreateDataSet call returns a new
' eaMobileMoveDataSet. Initialization registers a single form definition under "eaMobileMove", and
' RootForm and the eaMobileMove property both return it.
Imports Deklarit.Resources
Imports Deklarit.Practices.CompositeUI.WorkItems
Imports Deklarit.Practices.CompositeUI.Constants.StandardCommandDefinitions

Namespace WorkItems
	Public Class eaMobileMoveWorkItem
		Inherits FormWorkItemBase

		Public Overrides Function CreateDataSet() As System.Data.DataSet
			Return New ZenlaRix.eaMobileMoveDataSet
		End Function

		Protected Overrides Sub OnInitialized()
			MyBase.m_FormDefinitionDictionary.Add("eaMobileMove", New FormDefinition(Me, New NetAdvantage.SmartParts.eaMobileMoveFormUserControl, StringResources.eaMobileMoveName, StringResources.eaMobileMoveDescription, "NetAdvantage"))
			' This follows the Add above, because the eaMobileMove property looks the definition
			' up by that key.
			eaMobileMove.UICommandDefinitionContainer.Add(GetFormCommands(eaMobileMove.Site))
			' The base initialization runs only once the form is in place.
			MyBase.OnInitialized()
		End Sub

		Public Overrides ReadOnly Property RootForm() As FormDefinition
			Get
				Return eaMobileMove
			End Get
		End Property

		Public ReadOnly Property eaMobileMove() As FormDefinition
			Get
				Return m_FormDefinitionDictionary.Item("eaMobileMove")
			End Get
		End Property
	End Class
End Namespace
