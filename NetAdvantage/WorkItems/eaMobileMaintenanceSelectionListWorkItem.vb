' Selection-list work item for eaMobileMaintenance records, built around a filtered view with an
' optional unfiltered companion. Every constructor ends in the three-argument one. That
' constructor hands both views to the base and then, only if addCrudCommands is True, registers
' the record commands. Those commands sit under Site & ".Tasks", except Export and Relationships,
' which sit at Site.
Imports Deklarit.Practices.CompositeUI.WorkItems
Imports Deklarit.Practices.CompositeUI
Imports System.Windows.Forms.Keys
Imports Deklarit.Resources

Namespace WorkItems
	Public Class eaMobileMaintenanceSelectionListWorkItem
		Inherits SelectionListWorkItemBase

		Public Sub New()
			' The default constructor supplies a new eaMobileMaintenanceWorkWith as the filtered
			' view and asks for the commands.
			Me.New(New NetAdvantage.SmartParts.eaMobileMaintenanceWorkWith, True)
		End Sub

		Public Sub New(ByVal filteredView As System.Windows.Forms.Control, ByVal addCRUDCommands As Boolean)
			' The unfiltered view is given as Nothing here.
			Me.New(filteredView, Nothing, addCRUDCommands)
		End Sub

		Public Sub New(ByVal filteredView As System.Windows.Forms.Control, ByVal unfilteredView As System.Windows.Forms.Control, ByVal addCrudCommands As Boolean)
			MyBase.New(filteredView, unfilteredView)

			If addCrudCommands Then
				' Because Site is used only after the base constructor has run, the paths reflect
				' the base's site. ExportExcel is placed under Site & ".Export", which is the
				' Export entry's name appended to the site. Copy shares Insert's operation string,
				' and View pairs Select with a "!"-marked Update.
				UICommandDefinitionContainer.Add(New UICommandDefinition() { _
					New UICommandDefinition("View", Resources.toolDisplay, Site & ".Tasks", 15, Nothing, "eaMobileMaintenance.Select;!eaMobileMaintenance.Update"), _
					New UICommandDefinition("Insert", Resources.toolInsert, Site & ".Tasks", 0, Keys.Insert, "eaMobileMaintenance.Insert"), _
					New UICommandDefinition("Update", Resources.toolUpdate, Site & ".Tasks", 1, Nothing, "eaMobileMaintenance.Update"), _
					New UICommandDefinition("Delete", Resources.toolDelete, Site & ".Tasks", 2, Keys.Delete, "eaMobileMaintenance.Delete"), _
					New UICommandDefinition("Copy", Resources.toolCopy, Site & ".Tasks", 12, Nothing, "eaMobileMaintenance.Insert"), _
					New UICommandDefinition("Refresh", Resources.toolRefresh, Site & ".Tasks", 3, Keys.F5, "eaMobileMaintenance.Select"), _
					New UICommandDefinition("FillAll", Resources.toolLoadAll, Site & ".Tasks", 9, Keys.F6, "eaMobileMaintenance.Select"), _
					New UICommandDefinition("Print", Resources.toolPrint, Site & ".Tasks", 5, Keys.Control Or Keys.P, "eaMobileMaintenance.Select"), _
					New UICommandDefinition("Export", Resources.toolExport, Site, False, True, Nothing), _
					New UICommandDefinition("ExportExcel", Resources.toolExportExcel, Site & ".Export", 8, Nothing, "eaMobileMaintenance.Select"), _
					New UICommandDefinition("Relationships", Resources.toolRelations, Site, False, True, Nothing)})
			End If
		End Sub

	End Class
End Namespace
