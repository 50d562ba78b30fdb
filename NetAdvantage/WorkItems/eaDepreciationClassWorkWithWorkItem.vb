' Sets up the work-with work item for eaDepreciationClass records. After binding the base to
' eaDepreciationClass.SiteName, the constructor registers a command tree with three groups: Tasks
' for record operations, Export for the Excel export, and Relationships for the link to
' eaDepreciation. All paths start from Me.Site, and each leaf names the permission it is checked
' against.
Imports System.Data
Imports System.Windows.Forms
Imports Deklarit.EnterpriseAssets
Imports Deklarit.Practices.CompositeUI
Imports Deklarit.Practices.CompositeUI.DeklaritWinForms
Imports Deklarit.Practices.CompositeUI.WorkItems
Imports NetAdvantage.SmartParts
Imports ZenlaRix

Namespace WorkItems
	Public Class eaDepreciationClassWorkWithWorkItem
		Inherits WorkWithWorkItemBase(Of eaDepreciationClassWorkWith)

		Public Sub New()
			' The base call comes first, as VB requires, and only then does the code below read
			' Me.Site.
			MyBase.New(eaDepreciationClass.SiteName)
			' An entry's parent is chosen by its path string: Me.Site for the three groups, and
			' Me.Site plus "." plus a group name for the leaves. Copy uses the Insert permission,
			' and the read-only operations (Refresh, Load All, Print, Export Excel) use Select.
			' View joins Select and a "!"-prefixed Update with a semicolon. The shortcuts are
			' Insert, Delete, F5, F6 and Ctrl+P, the last built by OR-ing two Keys values.
			Me.UICommandDefinitionContainer.Add(New UICommandDefinition() {New UICommandDefinition(FORM_TASKS_COMMAND_NAME, Deklarit.Resources.Resources.Tasks, Me.Site, True), _
				New UICommandDefinition(FORM_VIEW_COMMAND_NAME, Deklarit.Resources.Resources.toolDisplay, Me.Site + "." + FORM_TASKS_COMMAND_NAME, 15, Nothing, eaDepreciationClass.SiteName + ".Select" + ";!" + eaDepreciationClass.SiteName + ".Update"), _
				New UICommandDefinition(FORM_INSERT_COMMAND_NAME, Deklarit.Resources.Resources.toolInsert, Me.Site + "." + FORM_TASKS_COMMAND_NAME, 0, Keys.Insert, eaDepreciationClass.SiteName + ".Insert"), _
				New UICommandDefinition(FORM_UPDATE_COMMAND_NAME, Deklarit.Resources.Resources.toolUpdate, Me.Site + "." + FORM_TASKS_COMMAND_NAME, 1, Nothing, eaDepreciationClass.SiteName + ".Update"), _
				New UICommandDefinition(FORM_DELETE_COMMAND_NAME, Deklarit.Resources.Resources.toolDelete, Me.Site + "." + FORM_TASKS_COMMAND_NAME, 2, Keys.Delete, eaDepreciationClass.SiteName + ".Delete"), _
				New UICommandDefinition(FORM_COPY_COMMAND_NAME, Deklarit.Resources.Resources.toolCopy, Me.Site + "." + FORM_TASKS_COMMAND_NAME, 12, Nothing, eaDepreciationClass.SiteName + ".Insert"), _
				New UICommandDefinition(FORM_REFRESH_COMMAND_NAME, Deklarit.Resources.Resources.toolRefresh, Me.Site + "." + FORM_TASKS_COMMAND_NAME, 3, Keys.F5, eaDepreciationClass.SiteName + ".Select"), _
				New UICommandDefinition(FORM_LOADALL_COMMAND_NAME, Deklarit.Resources.Resources.toolLoadAll, Me.Site + "." + FORM_TASKS_COMMAND_NAME, 9, Keys.F6, eaDepreciationClass.SiteName + ".Select"), _
				New UICommandDefinition(FORM_PRINT_COMMAND_NAME, Deklarit.Resources.Resources.toolPrint, Me.Site + "." + FORM_TASKS_COMMAND_NAME, 5, Keys.P Or Keys.Control, eaDepreciationClass.SiteName + ".Select"), _
				New UICommandDefinition(FORM_EXPORT_COMMAND_NAME, Deklarit.Resources.Resources.toolExport, Me.Site, False, True, DeklaritMode.None), _
				New UICommandDefinition(FORM_EXPORT_EXCEL_COMMAND_NAME, Deklarit.Resources.Resources.toolExportExcel, Me.Site + "." + FORM_EXPORT_COMMAND_NAME, 8, Nothing, eaDepreciationClass.SiteName + ".Select"), _
				New UICommandDefinition(eaDepreciation.SiteName, eaDepreciation.SiteName, Me.Site + "." + FORM_RELATIONSHIPS_COMMAND_NAME, 11, Nothing, eaDepreciation.SiteName + ".Select"), _
				New UICommandDefinition(FORM_RELATIONSHIPS_COMMAND_NAME, Deklarit.Resources.Resources.toolRelations, Me.Site, False, True, DeklaritMode.None)})
		End Sub

	End Class

End Namespace
