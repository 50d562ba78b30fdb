' Sets up the work-with screen for xConfigurations records by giving the generic base its smart
' part type and registering the commands the screen offers. All setup happens in the constructor.
' The class adds no command handlers of its own.
Imports Deklarit.Practices.CompositeUI
Imports Deklarit.Practices.CompositeUI.WorkItems
Imports NetAdvantage.SmartParts

Namespace WorkItems
Public Class xConfigurationsWorkWithWorkItem
    Inherits WorkWithWorkItemBase(Of xConfigurationsWorkWith)

#Region "Constructor"

    Public Sub New()
        ' The name handed to the base is the same prefix that every permission string below begins
        ' with.
        MyBase.New("xConfigurations")


        ' Commands form a tree through their parent path. Tasks and Export hang directly off Site,
        ' the task commands name Site & ".Tasks", and ExportExcel names Site & ".Export", so each
        ' parent sits in the array ahead of its children. Print's shortcut joins Control and P
        ' with Or because Keys is a flags enum. Copy carries the Insert permission rather than one
        ' of its own. Relationships gets no child entries here.
        Me.UICommandDefinitionContainer.Add(New UICommandDefinition() {
            New UICommandDefinition("Tasks", Deklarit.Resources.Resources.Tasks, MyBase.Site, True),
                    New UICommandDefinition("View", Deklarit.Resources.Resources.toolDisplay, MyBase.Site & ".Tasks", 15, Nothing, "xConfigurations.Select;!xConfigurations.Update"),
            New UICommandDefinition("Insert", Deklarit.Resources.Resources.toolInsert, MyBase.Site & ".Tasks", 0, System.Windows.Forms.Keys.Insert, "xConfigurations.Insert"),
            New UICommandDefinition("Update", Deklarit.Resources.Resources.toolUpdate, MyBase.Site & ".Tasks", 1, Nothing, "xConfigurations.Update"),
            New UICommandDefinition("Delete", Deklarit.Resources.Resources.toolDelete, MyBase.Site & ".Tasks", 2, System.Windows.Forms.Keys.Delete, "xConfigurations.Delete"),
            New UICommandDefinition("Copy", Deklarit.Resources.Resources.toolCopy, MyBase.Site & ".Tasks", 12, Nothing, "xConfigurations.Insert"),
            New UICommandDefinition("Refresh", Deklarit.Resources.Resources.toolRefresh, MyBase.Site & ".Tasks", 3, System.Windows.Forms.Keys.F5, "xConfigurations.Select"),
            New UICommandDefinition("FillAll", Deklarit.Resources.Resources.toolLoadAll, MyBase.Site & ".Tasks", 9, System.Windows.Forms.Keys.F6, "xConfigurations.Select"),
            New UICommandDefinition("Print", Deklarit.Resources.Resources.toolPrint, MyBase.Site & ".Tasks", 5, System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.P, "xConfigurations.Select"),
            New UICommandDefinition("Export", Deklarit.Resources.Resources.toolExport, MyBase.Site),
            New UICommandDefinition("ExportExcel", Deklarit.Resources.Resources.toolExportExcel, MyBase.Site & ".Export", 8, Nothing, "xConfigurations.Select"),
            New UICommandDefinition("Relationships", Deklarit.Resources.Resources.toolRelations, MyBase.Site)})
    End Sub

#End Region

#Region "Commands Handling"

#End Region

End Class
End Namespace
