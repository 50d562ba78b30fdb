Imports Deklarit.Practices.CompositeUI
Imports Deklarit.Practices.CompositeUI.WorkItems
Imports NetAdvantage.SmartParts

Namespace WorkItems
''' <summary>
''' Work-with screen for xErrorLogging. Every permission string names an entity, so a rename means
''' updating each string.
''' </summary>
Public Class xErrorLoggingWorkWithWorkItem
    Inherits WorkWithWorkItemBase(Of xErrorLoggingWorkWith)

#Region "Constructor"

    ''' <summary>
    ''' Adds the full command set for the list in one call. Each child's parent path is the site
    ''' plus a suffix such as ".Tasks" or ".Export", so renaming a parent id means changing that
    ''' suffix in every child that refers to it. Shortcut keys are set only for Insert, Delete,
    ''' Refresh (F5), FillAll (F6) and Print; for Print, Control Or P merges the modifier and key
    ''' flags into one Keys value. The rest pass Nothing. The View entry joins two permission names
    ''' with ";", and the second one starts with "!".
    ''' </summary>
    Public Sub New()
        ' The entity name passed here is the prefix every permission string below repeats. VB
        ' requires this call to be first, so all later reads of MyBase.Site happen after the base
        ' has been constructed.
        MyBase.New("xErrorLogging")

        ' "Tasks" and "Export" are the parents here. Copy is gated by Insert because it creates a
        ' record. "Relationships" has no children in this list.
        Me.UICommandDefinitionContainer.Add(New UICommandDefinition() {
            New UICommandDefinition("Tasks", Deklarit.Resources.Resources.Tasks, MyBase.Site, True),
            New UICommandDefinition("View", Deklarit.Resources.Resources.toolDisplay, MyBase.Site & ".Tasks", 15, Nothing, "xErrorLogging.Select;!xErrorLogging.Update"),
            New UICommandDefinition("Insert", Deklarit.Resources.Resources.toolInsert, MyBase.Site & ".Tasks", 0, System.Windows.Forms.Keys.Insert, "xErrorLogging.Insert"),
            New UICommandDefinition("Update", Deklarit.Resources.Resources.toolUpdate, MyBase.Site & ".Tasks", 1, Nothing, "xErrorLogging.Update"),
            New UICommandDefinition("Delete", Deklarit.Resources.Resources.toolDelete, MyBase.Site & ".Tasks", 2, System.Windows.Forms.Keys.Delete, "xErrorLogging.Delete"),
            New UICommandDefinition("Copy", Deklarit.Resources.Resources.toolCopy, MyBase.Site & ".Tasks", 12, Nothing, "xErrorLogging.Insert"),
            New UICommandDefinition("Refresh", Deklarit.Resources.Resources.toolRefresh, MyBase.Site & ".Tasks", 3, System.Windows.Forms.Keys.F5, "xErrorLogging.Select"),
            New UICommandDefinition("FillAll", Deklarit.Resources.Resources.toolLoadAll, MyBase.Site & ".Tasks", 9, System.Windows.Forms.Keys.F6, "xErrorLogging.Select"),
            New UICommandDefinition("Print", Deklarit.Resources.Resources.toolPrint, MyBase.Site & ".Tasks", 5, System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.P, "xErrorLogging.Select"),
            New UICommandDefinition("Export", Deklarit.Resources.Resources.toolExport, MyBase.Site),
            New UICommandDefinition("ExportExcel", Deklarit.Resources.Resources.toolExportExcel, MyBase.Site & ".Export", 8, Nothing, "xErrorLogging.Select"),
            New UICommandDefinition("Relationships", Deklarit.Resources.Resources.toolRelations, MyBase.Site)})
    End Sub

#End Region

End Class
End Namespace
