' Work-with work item over the eaMobileMaintenanceWorkWith control, constructed with the name
' "eaMobileMaintenance". The constructor adds a Tasks entry at the site root, then the record
' commands beneath Site & ".Tasks". It finishes with Export and Relationships entries at the root
' and an ExportExcel entry below Site & ".Export".
Imports Deklarit.Practices.CompositeUI.WorkItems
Imports System.Windows.Forms.Keys
Imports Deklarit.Resources

Namespace WorkItems
	Public Class eaMobileMaintenanceWorkWithWorkItem
		Inherits WorkWithWorkItemBase(Of NetAdvantage.SmartParts.eaMobileMaintenanceWorkWith)

		Public Sub New()
			' Calling the base first ensures MyBase.Site is available for the paths composed in
			' the next statement.
			MyBase.New("eaMobileMaintenance")
			' The operation strings all target eaMobileMaintenance. Insert and Copy use Insert,
			' Update uses Update, Delete uses Delete, and the four read-style commands use Select.
			' View combines Select with a "!"-prefixed Update. Keys.Control Or Keys.P merges the
			' modifier and the letter into a single shortcut value.
			MyBase.UICommandDefinitionContainer.Add(New Deklarit.Practices.CompositeUI.UICommandDefinition() { _
				New Deklarit.Practices.CompositeUI.UICommandDefinition("Tasks", Resources.Tasks, MyBase.Site, True), _
				New Deklarit.Practices.CompositeUI.UICommandDefinition("View", Resources.toolDisplay, MyBase.Site & ".Tasks", 15, Nothing, "eaMobileMaintenance.Select;!eaMobileMaintenance.Update"), _
				New Deklarit.Practices.CompositeUI.UICommandDefinition("Insert", Resources.toolInsert, MyBase.Site & ".Tasks", 0, Keys.Insert, "eaMobileMaintenance.Insert"), _
				New Deklarit.Practices.CompositeUI.UICommandDefinition("Update", Resources.toolUpdate, MyBase.Site & ".Tasks", 1, Nothing, "eaMobileMaintenance.Update"), _
				New Deklarit.Practices.CompositeUI.UICommandDefinition("Delete", Resources.toolDelete, MyBase.Site & ".Tasks", 2, Keys.Delete, "eaMobileMaintenance.Delete"), _
				New Deklarit.Practices.CompositeUI.UICommandDefinition("Copy", Resources.toolCopy, MyBase.Site & ".Tasks", 12, Nothing, "eaMobileMaintenance.Insert"), _
				New Deklarit.Practices.CompositeUI.UICommandDefinition("Refresh", Resources.toolRefresh, MyBase.Site & ".Tasks", 3, Keys.F5, "eaMobileMaintenance.Select"), _
				New Deklarit.Practices.CompositeUI.UICommandDefinition("FillAll", Resources.toolLoadAll, MyBase.Site & ".Tasks", 9, Keys.F6, "eaMobileMaintenance.Select"), _
				New Deklarit.Practices.CompositeUI.UICommandDefinition("Print", Resources.toolPrint, MyBase.Site & ".Tasks", 5, Keys.Control Or Keys.P, "eaMobileMaintenance.Select"), _
				New Deklarit.Practices.CompositeUI.UICommandDefinition("Export", Resources.toolExport, MyBase.Site, False, True, Nothing), _
				New Deklarit.Practices.CompositeUI.UICommandDefinition("ExportExcel", Resources.toolExportExcel, MyBase.Site & ".Export", 8, Nothing, "eaMobileMaintenance.Select"), _
				New Deklarit.Practices.CompositeUI.UICommandDefinition("Relationships", Resources.toolRelations, MyBase.Site, False, True, Nothing)})
		End Sub
	End Class
End Namespace
