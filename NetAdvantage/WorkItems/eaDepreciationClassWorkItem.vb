' Defines the single-record form work item for eaDepreciationClass. OnInitialized stores one form
' definition under the key "eaDepreciationClass", adds the standard form commands and New and View
' links to eaDepreciation, and then calls the base initializer. The eaDepreciationClass property
' and RootForm both resolve that key, so renaming it in one place alone breaks the lookups.
Imports System.Data
Imports Deklarit.EnterpriseAssets
Imports Deklarit.Practices.CompositeUI
Imports Deklarit.Practices.CompositeUI.WorkItems
Imports Deklarit.Practices.CompositeUI.DeklaritWinForms
Imports NetAdvantage.SmartParts
Imports ZenlaRix

Namespace WorkItems
	Public Class eaDepreciationClassWorkItem
		Inherits FormWorkItemBase

		#Region " FormDefinitions "

	
		''' <summary>
		''' Each call yields a new typed eaDepreciationClassDataSet.
		''' </summary>
		Public Overrides Function CreateDataSet() As DataSet
			Return New ZenlaRix.eaDepreciationClassDataSet()
		End Function
	
		Protected Overrides Sub OnInitialized()
			'must be the first statement in OnInitialized()
			MyBase.m_FormDefinitionDictionary.Add( _
				"eaDepreciationClass", _
				New FormDefinition( _
					Me, _
					New eaDepreciationClassFormUserControl, _
					StringResources.eaDepreciationClassName, _
					StringResources.eaDepreciationClassDescription, _
					"NetAdvantage"))
			
			' This goes through the eaDepreciationClass property, which looks up the key added
			' above, hence the required order.
			eaDepreciationClass.UICommandDefinitionContainer.Add(Deklarit.Practices.CompositeUI.Constants.StandardCommandDefinitions.GetFormCommands(eaDepreciationClass.Site))
			
			Dim uicd As UICommandDefinition = Nothing

			' New is gated by eaDepreciation Insert and View by eaDepreciation Select; both use
			' RowSelected mode.
			uicd = New UICommandDefinition("NeweaDepreciation", "eaDepreciation", eaDepreciationClass.Site + ".New", 3, Nothing, DeklaritMode.RowSelected)
			uicd.PermissionName = "eaDepreciation.Insert"
			eaDepreciationClass.UICommandDefinitionContainer.Add(uicd)

			uicd = New UICommandDefinition("VieweaDepreciation", "eaDepreciation", eaDepreciationClass.Site + ".View", 3, Nothing, DeklaritMode.RowSelected)
			uicd.PermissionName = "eaDepreciation.Select"
			eaDepreciationClass.UICommandDefinitionContainer.Add(uicd)

			' Called only after every definition and command is in place.
			MyBase.OnInitialized()
		End Sub

        Public Overrides ReadOnly Property RootForm() As FormDefinition
            Get
                Return Me.eaDepreciationClass
            End Get
        End Property

#End Region

        #Region " eaDepreciationClass Form "

        Public ReadOnly Property eaDepreciationClass() As FormDefinition
            Get
                Return MyBase.m_FormDefinitionDictionary.Item("eaDepreciationClass")
            End Get
        End Property

#End Region

    End Class

End Namespace
