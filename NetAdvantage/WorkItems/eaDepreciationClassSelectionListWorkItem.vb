' Provides a selection list over eaDepreciationClass records with an optional command set. The
' parameterless constructor builds a new eaDepreciationClassWorkWith as the filtered view and
' turns commands on. The two-argument constructor leaves the unfiltered view as Nothing.
' Everything ends in the three-argument constructor, which gives both views to
' SelectionListWorkItemBase and adds commands only when asked.
Imports System.Windows.Forms
Imports Deklarit.EnterpriseAssets
Imports Deklarit.Practices.CompositeUI
Imports Deklarit.Practices.CompositeUI.WorkItems
Imports Deklarit.Practices.CompositeUI.DeklaritWinForms
Imports NetAdvantage.SmartParts

Namespace WorkItems
	Public Class eaDepreciationClassSelectionListWorkItem
		Inherits SelectionListWorkItemBase

		#Region "  Construction  "

		''' <summary>
		''' Default: a new work-with control, no unfiltered view, commands included.
		''' </summary>
		Public Sub New()
			Me.New(New eaDepreciationClassWorkWith, True)
		End Sub
	
		''' <summary>
		''' Forwards to the full constructor with Nothing in place of an unfiltered view.
		''' </summary>
		Public Sub New(ByVal filteredView As Control, ByVal addCRUDCommands As Boolean)
			Me.New(filteredView, Nothing, addCRUDCommands)
		End Sub

		Public Sub New(ByVal filteredView As Control, ByVal unfilteredView As Control, ByVal addCrudCommands As Boolean)
			' The views go to the base before the flag is looked at, so they are set whether or
			' not commands follow.
			MyBase.New(filteredView, unfilteredView)
			' With False, the list carries no task, export or relationship entries at all.
			If (addCrudCommands) Then
				' Leaves nest by dotted path under Me.Site: record operations go under Tasks,
				' Export Excel under Export, and the eaDepreciation link under Relationships. Only
				' the Export and Relationships groups are declared in this array. Copy is gated by
				' eaDepreciationClass Insert. View pairs Select with a "!"-prefixed Update. The
				' eaDepreciation link is checked against eaDepreciation's own Select permission.
				Me.UICommandDefinitionContainer.Add(New UICommandDefinition() {New UICommandDefinition(FORM_VIEW_COMMAND_NAME, Deklarit.Resources.Resources.toolDisplay, Me.Site + "." + FORM_TASKS_COMMAND_NAME, 15, Nothing, eaDepreciationClass.SiteName + ".Select" + ";!" + eaDepreciationClass.SiteName + ".Update"), _
				   New UICommandDefinition(FORM_INSERT_COMMAND_NAME, Deklarit.Resources.Resources.toolInsert, Me.Site + "." + FORM_TASKS_COMMAND_NAME, 0, Keys.Insert, eaDepreciationClass.SiteName + ".Insert"), _
				   New UICommandDefinition(FORM_UPDATE_COMMAND_NAME, Deklarit.Resources.Resources.toolUpdate, Me.Site + "." + FORM_TASKS_COMMAND_NAME, 1, Nothing, eaDepreciationClass.SiteName + ".Update"), _
				   New UICommandDefinition(FORM_DELETE_COMMAND_NAME, Deklarit.Resources.Resources.toolDelete, Me.Site + "." + FORM_TASKS_COMMAND_NAME, 2, Keys.Delete, eaDepreciationClass.SiteName + ".Delete"), _
				   New UICommandDefinition(FORM_COPY_COMMAND_NAME, Deklarit.Resources.Resources.toolCopy, Me.Site + "." + FORM_TASKS_COMMAND_NAME, 12, Nothing, eaDepreciationClass.SiteName + ".Insert"), _
				   New UICommandDefinition(FORM_REFRESH_COMMAND_NAME, Deklarit.Resources.Resources.toolRefresh, Me.Site + "." + FORM_TASKS_COMMAND_NAME, 3, Keys.F5, eaDepreciationClass.SiteName + ".Select"), _
				   New UICommandDefinition(FORM_LOADALL_COMMAND_NAME, Deklarit.Resources.Resources.toolLoadAll, Me.Site + "." + FORM_TASKS_COMMAND_NAME, 9, Keys.F6, eaDepreciationClass.SiteName + ".Select"), _
				   New UICommandDefinition(FORM_PRINT_COMMAND_NAME, Deklarit.Resources.Resources.toolPrint, Me.Site + "." + FORM_TASKS_COMMAND_NAME, 5, Keys.P Or Keys.Control, eaDepreciationClass.SiteName + ".Select"), _
				   New UICommandDefinition(FORM_EXPORT_COMMAND_NAME, Deklarit.Resources.Resources.toolExport, MyBase.Site, False, True, DeklaritMode.None), _
				   New UICommandDefinition(FORM_EXPORT_EXCEL_COMMAND_NAME, Deklarit.Resources.Resources.toolExportExcel, Me.Site + "." + FORM_EXPORT_COMMAND_NAME, 8, Nothing, eaDepreciationClass.SiteName + ".Select"), _
				   New UICommandDefinition(eaDepreciation.SiteName, eaDepreciation.SiteName, Me.Site + "." + FORM_RELATIONSHIPS_COMMAND_NAME, 11, Nothing, eaDepreciation.SiteName + ".Select"), _
				   New UICommandDefinition(FORM_RELATIONSHIPS_COMMAND_NAME, Deklarit.Resources.Resources.toolRelations, MyBase.Site, False, True, DeklaritMode.None)})
			End If
		End Sub

		#End Region
	
	End Class
End Namespace
