' Work-with work item built on the eaMobileDisposeWorkWith control and created under the name
' "eaMobileDispose". Its constructor registers a Tasks entry at the site root and places the
' record commands under Site & ".Tasks". It also adds Export and Relationships entries at the
' root, with ExportExcel nested beneath Site & ".Export".
Imports Deklarit.Practices.CompositeUI.WorkItems
Imports System.Windows.Forms.Keys
Imports Deklarit.Resources

Namespace WorkItems
	Public Class eaMobileDisposeWorkWithWorkItem
		Inherits WorkWithWorkItemBase(Of NetAdvantage.SmartParts.eaMobileDisposeWorkWith)

		Public Sub New()
			' The base constructor runs first, so MyBase.Site already holds its value when the
			' command paths below are built from it.
			MyBase.New("eaMobileDispose")
			' Each record command carries an operation string on eaMobileDispose. Insert and Copy
			' both name Insert. Refresh, FillAll, Print and ExportExcel name Select. View names
			' Select together with a "!"-prefixed Update. The shortcuts are Insert, Delete, F5, F6
			' and Control Or P; the last combines two Keys flags into one value.
			MyBase.UICommandDefinitionContainer.Add(New Deklarit.Practices.CompositeUI.UICommandDefinition() { _
				New Deklarit.Practices.CompositeUI.UICommandDefinition("Tasks", Resources.Tasks, MyBase.Site, True), _
				New Deklarit.Practices.CompositeUI.UICommandDefinition("View", Resources.toolDisplay, MyBase.Site & ".Tasks", 15, Nothing, "eaMobileDispose.Select;!eaMobileDispose.Update"), _
				New Deklarit.Practices.CompositeUI.UICommandDefinition("Insert", Resources.toolInsert, MyBase.Site & ".Tasks", 0, Keys.Insert, "eaMobileDispose.Insert"), _
				New Deklarit.Practices.CompositeUI.UICommandDefinition("Update", Resources.toolUpdate, MyBase.Site & ".Tasks", 1, Nothing, "eaMobileDispose.Update"), _
				New Deklarit.Practices.CompositeUI.UICommandDefinition("Delete", Resources.toolDelete, MyBase.Site & ".Tasks", 2, Keys.Delete, "eaMobileDispose.Delete"), _
				New Deklarit.Practices.CompositeUI.UICommandDefinition("Copy", Resources.toolCopy, MyBase.Site & ".Tasks", 12, Nothing, "eaMobileDispose.Insert"), _
				New Deklarit.Practices.CompositeUI.UICommandDefinition("Refresh", Resources.toolRefresh, MyBase.Site & ".Tasks", 3, Keys.F5, "eaMobileDispose.Select"), _
				New Deklarit.Practices.CompositeUI.UICommandDefinition("FillAll", Resources.toolLoadAll, MyBase.Site & ".Tasks", 9, Keys.F6, "eaMobileDispose.Select"), _
				New Deklarit.Practices.CompositeUI.UICommandDefinition("Print", Resources.toolPrint, MyBase.Site & ".Tasks", 5, Keys.Control Or Keys.P, "eaMobileDispose.Select"), _
				New Deklarit.Practices.CompositeUI.UICommandDefinition("Export", Resources.toolExport, MyBase.Site, False, True, Nothing), _
				New Deklarit.Practices.CompositeUI.UICommandDefinition("ExportExcel", Resources.toolExportExcel, MyBase.Site & ".Export", 8, Nothing, "eaMobileDispose.Select"), _
				New Deklarit.Practices.CompositeUI.UICommandDefinition("Relationships", Resources.toolRelations, MyBase.Site, False, True, Nothing)})
		End Sub
	End Class
End Namespace
