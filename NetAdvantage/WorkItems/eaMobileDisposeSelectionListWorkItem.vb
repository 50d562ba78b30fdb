' Sets up a selection list for eaMobileDispose records. It shows a filtered view, can also take an
' unfiltered one, and can attach a set of record commands to itself. Both shorter constructors
' pass through to the three-argument one. That way the base is always built first, and the
' commands are added afterwards only when the caller asks for them.
Imports Deklarit.Practices.CompositeUI.WorkItems
Imports Deklarit.Practices.CompositeUI
Imports System.Windows.Forms.Keys
Imports Deklarit.Resources

Namespace WorkItems
	Public Class eaMobileDisposeSelectionListWorkItem
		Inherits SelectionListWorkItemBase

		''' <summary>
		''' With no arguments, a new eaMobileDisposeWorkWith control becomes the filtered view and
		''' the commands are added.
		''' </summary>
		Public Sub New()
			Me.New(New NetAdvantage.SmartParts.eaMobileDisposeWorkWith, True)
		End Sub

		Public Sub New(ByVal filteredView As System.Windows.Forms.Control, ByVal addCRUDCommands As Boolean)
			' Passing Nothing leaves the base without an unfiltered view.
			Me.New(filteredView, Nothing, addCRUDCommands)
		End Sub

		Public Sub New(ByVal filteredView As System.Windows.Forms.Control, ByVal unfilteredView As System.Windows.Forms.Control, ByVal addCrudCommands As Boolean)
			MyBase.New(filteredView, unfilteredView)

			' When this is False, the constructor registers no commands at all.
			If addCrudCommands Then
				' Site is read only after MyBase.New has run, so every path here is built from the
				' base's value. Copy names the same Insert operation as Insert. View is the one
				' entry listing two operations, and its second one is prefixed with "!".
				UICommandDefinitionContainer.Add(New UICommandDefinition() { _
					New UICommandDefinition("View", Resources.toolDisplay, Site & ".Tasks", 15, Nothing, "eaMobileDispose.Select;!eaMobileDispose.Update"), _
					New UICommandDefinition("Insert", Resources.toolInsert, Site & ".Tasks", 0, Keys.Insert, "eaMobileDispose.Insert"), _
					New UICommandDefinition("Update", Resources.toolUpdate, Site & ".Tasks", 1, Nothing, "eaMobileDispose.Update"), _
					New UICommandDefinition("Delete", Resources.toolDelete, Site & ".Tasks", 2, Keys.Delete, "eaMobileDispose.Delete"), _
					New UICommandDefinition("Copy", Resources.toolCopy, Site & ".Tasks", 12, Nothing, "eaMobileDispose.Insert"), _
					New UICommandDefinition("Refresh", Resources.toolRefresh, Site & ".Tasks", 3, Keys.F5, "eaMobileDispose.Select"), _
					New UICommandDefinition("FillAll", Resources.toolLoadAll, Site & ".Tasks", 9, Keys.F6, "eaMobileDispose.Select"), _
					New UICommandDefinition("Print", Resources.toolPrint, Site & ".Tasks", 5, Keys.Control Or Keys.P, "eaMobileDispose.Select"), _
					New UICommandDefinition("Export", Resources.toolExport, Site, False, True, Nothing), _
					New UICommandDefinition("ExportExcel", Resources.toolExportExcel, Site & ".Export", 8, Nothing, "eaMobileDispose.Select"), _
					New UICommandDefinition("Relationships", Resources.toolRelations, Site, False, True, Nothing)})
			End If
		End Sub

	End Class
End Namespace
