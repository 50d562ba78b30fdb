' Defines the single-record form work item for eaDepreciationClassMethod. OnInitialized registers
' one form definition under the key "eaDepreciationClassMethod", attaches the standard form
' commands plus New and View links to eaDepreciationClass, and only then calls the base
' initializer. The eaDepreciationClassMethod property looks up that same key and RootForm returns
' it, so the key string must match in both places.
Imports System.Data
Imports Deklarit.EnterpriseAssets
Imports Deklarit.Practices.CompositeUI
Imports Deklarit.Practices.CompositeUI.WorkItems
Imports Deklarit.Practices.CompositeUI.DeklaritWinForms
Imports NetAdvantage.SmartParts
Imports ZenlaRix

Namespace WorkItems
	Public Class eaDepreciationClassMethodWorkItem
		Inherits FormWorkItemBase

		#Region " FormDefinitions "

	
		''' <summary>
		''' Returns a new typed eaDepreciationClassMethodDataSet on every call.
		''' </summary>
		Public Overrides Function CreateDataSet() As DataSet
			Return New ZenlaRix.eaDepreciationClassMethodDataSet()
		End Function
	
		Protected Overrides Sub OnInitialized()
			'must be the first statement in OnInitialized()
			MyBase.m_FormDefinitionDictionary.Add( _
				"eaDepreciationClassMethod", _
				New FormDefinition( _
					Me, _
					New eaDepreciationClassMethodFormUserControl, _
					StringResources.eaDepreciationClassMethodName, _
					StringResources.eaDepreciationClassMethodDescription, _
					"NetAdvantage"))
			
			' Reading eaDepreciationClassMethod goes through the dictionary, so this line relies
			' on the Add above having run.
			eaDepreciationClassMethod.UICommandDefinitionContainer.Add(Deklarit.Practices.CompositeUI.Constants.StandardCommandDefinitions.GetFormCommands(eaDepreciationClassMethod.Site))
			
			Dim uicd As UICommandDefinition = Nothing

			' Both links sit under the form's New and View paths and use RowSelected mode; their
			' permissions come from the related entity, Insert for New and Select for View.
			uicd = New UICommandDefinition("NeweaDepreciationClass", "eaDepreciationClass", eaDepreciationClassMethod.Site + ".New", 3, Nothing, DeklaritMode.RowSelected)
			uicd.PermissionName = "eaDepreciationClass.Insert"
			eaDepreciationClassMethod.UICommandDefinitionContainer.Add(uicd)

			uicd = New UICommandDefinition("VieweaDepreciationClass", "eaDepreciationClass", eaDepreciationClassMethod.Site + ".View", 3, Nothing, DeklaritMode.RowSelected)
			uicd.PermissionName = "eaDepreciationClass.Select"
			eaDepreciationClassMethod.UICommandDefinitionContainer.Add(uicd)

			' The base initializer runs last, after the form and all its commands are registered.
			MyBase.OnInitialized()
		End Sub

        Public Overrides ReadOnly Property RootForm() As FormDefinition
            Get
                Return Me.eaDepreciationClassMethod
            End Get
        End Property

#End Region

        #Region " eaDepreciationClassMethod Form "

        Public ReadOnly Property eaDepreciationClassMethod() As FormDefinition
            Get
                Return MyBase.m_FormDefinitionDictionary.Item("eaDepreciationClassMethod")
            End Get
        End Property

#End Region

    End Class
	
End Namespace
