Option Explicit On 
Option Strict On
Imports Deklarit.Practices.CompositeUI
Imports Deklarit.Practices.CompositeUI.WorkItems
Imports System.Windows.Forms
Imports NetAdvantage.SmartParts

Namespace WorkItems
    ''' <summary>
    ''' Selection list for eaMobileCheckOut records. Its task commands are optional.
    ''' </summary>
    Public Class eaMobileCheckOutSelectionListWorkItem
        Inherits SelectionListWorkItemBase
        ''' <summary>Creates a new Task Form.</summary>
        Public Sub New()
            ' Uses a new eaMobileCheckOutWorkWith as the filtered view and turns the commands on.
            Me.New(New eaMobileCheckOutWorkWith, True)
        End Sub
        ''' <summary>Creates a new Task From.</summary>
        ''' <param name="filteredView">The view which initializes a Smart Part loaded with filtered data. Must implement the ISelectionListView interface.</param>
        ''' <param name="addCRUDCommands">If AddCommands should be done for CRUD Commands.</param>
        ''' <remarks>This SelectionListWorkItem constructor uses a workItem as view as the filtered view.</remarks>
        Public Sub New(ByVal filteredView As Control, ByVal addCRUDCommands As Boolean)
            ' Passes Nothing for the unfiltered view, so the base gets only the filtered view.
            Me.New(filteredView, Nothing, addCRUDCommands)
        End Sub
        ''' <summary>Creates a new Task Form.</summary>
        ''' <param name="filteredView">The view which initializes a Smart Part loaded with filtered data. Must implement the ISelectionListView interface.</param>
        ''' <param name="unfilteredView">The view which contains a UltraWinToolBar to allow users to AddNew or Clear the filter. Must implement the ISelectionListView interface.</param>
        ''' <param name="addCrudCommands">If AddCommands should be done for CRUD Commands.</param>
        ''' <remarks>This SelectionListWorkItem constructor uses a workItem as view as the filtered view.</remarks>
        Public Sub New(ByVal filteredView As Control, ByVal unfilteredView As Control, ByVal addCrudCommands As Boolean)
            ' Visual Basic requires the base constructor to run first. Anything it does with the
            ' views therefore happens before any command is registered.
            MyBase.New(filteredView, unfilteredView)
            ' ----------------------------------------------------------------
            ' Commmands
            ' ----------------------------------------------------------------
            If addCrudCommands Then
                ' If addCrudCommands is False, none of these entries are added. That includes
                ' Export, ExportExcel and Relationships, not only the CRUD commands. No "Tasks"
                ' entry is defined in this array, but the entries still use the path Me.Site &
                ' ".Tasks". Copy requires the Insert permission, not a permission of its own. The
                ' eaMobileCheckOut prefix in each permission string must change with the entity
                ' name.
                UICommandDefinitionContainer.Add(New UICommandDefinition() {New UICommandDefinition("View", Deklarit.Resources.Resources.toolDisplay, Me.Site & ".Tasks", 15, Nothing, "eaMobileCheckOut.Select;!eaMobileCheckOut.Update"), New UICommandDefinition("Insert", Deklarit.Resources.Resources.toolInsert, Me.Site & ".Tasks", 0, Keys.Insert, "eaMobileCheckOut.Insert"), New UICommandDefinition("Update", Deklarit.Resources.Resources.toolUpdate, Me.Site & ".Tasks", 1, Nothing, "eaMobileCheckOut.Update"), New UICommandDefinition("Delete", Deklarit.Resources.Resources.toolDelete, Me.Site & ".Tasks", 2, Keys.Delete, "eaMobileCheckOut.Delete"), New UICommandDefinition("Copy", Deklarit.Resources.Resources.toolCopy, Me.Site & ".Tasks", 12, Nothing, "eaMobileCheckOut.Insert"), New UICommandDefinition("Refresh", Deklarit.Resources.Resources.toolRefresh, Me.Site & ".Tasks", 3, Keys.F5, "eaMobileCheckOut.Select"), New UICommandDefinition("FillAll", Deklarit.Resources.Resources.toolLoadAll, Me.Site & ".Tasks", 9, Keys.F6, "eaMobileCheckOut.Select"), New UICommandDefinition("Print", Deklarit.Resources.Resources.toolPrint, Me.Site & ".Tasks", 5, Keys.Control Or Keys.P, "eaMobileCheckOut.Select"), New UICommandDefinition("Export", Deklarit.Resources.Resources.toolExport, Me.Site, False, True, DeklaritMode.WinForms), New UICommandDefinition("ExportExcel", Deklarit.Resources.Resources.toolExportExcel, Me.Site & ".Export", 8, Nothing, "eaMobileCheckOut.Select"), New UICommandDefinition("Relationships", Deklarit.Resources.Resources.toolRelations, Me.Site, False, True, DeklaritMode.WinForms)})
            End If
        End Sub

    End Class
End Namespace
