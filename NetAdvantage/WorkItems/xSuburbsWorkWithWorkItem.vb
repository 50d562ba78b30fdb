Imports Deklarit.Practices.CompositeUI
Imports Deklarit.Practices.CompositeUI.WorkItems
Imports NetAdvantage.SmartParts

Namespace WorkItems
''' <summary>
''' Work-with screen for xSuburbs. Every permission string names an entity, so a rename means
''' updating each string.
''' </summary>
Public Class xSuburbsWorkWithWorkItem
    Inherits WorkWithWorkItemBase(Of xSuburbsWorkWith)

#Region "Constructor"

    Public Sub New()
        MyBase.New("xSuburbs")

        ' "Tasks", "Export" and "Relationships" are the parents here. Copy is gated by Insert
        ' because it creates a record. Each relationship entry needs Select on the related entity
        ' and opens its list filtered by the current row (xAddresses).
        Me.UICommandDefinitionContainer.Add(New UICommandDefinition() {
            New UICommandDefinition("Tasks", Deklarit.Resources.Resources.Tasks, MyBase.Site, True),
            New UICommandDefinition("View", Deklarit.Resources.Resources.toolDisplay, MyBase.Site & ".Tasks", 15, Nothing, "xSuburbs.Select;!xSuburbs.Update"),
            New UICommandDefinition("Insert", Deklarit.Resources.Resources.toolInsert, MyBase.Site & ".Tasks", 0, System.Windows.Forms.Keys.Insert, "xSuburbs.Insert"),
            New UICommandDefinition("Update", Deklarit.Resources.Resources.toolUpdate, MyBase.Site & ".Tasks", 1, Nothing, "xSuburbs.Update"),
            New UICommandDefinition("Delete", Deklarit.Resources.Resources.toolDelete, MyBase.Site & ".Tasks", 2, System.Windows.Forms.Keys.Delete, "xSuburbs.Delete"),
            New UICommandDefinition("Copy", Deklarit.Resources.Resources.toolCopy, MyBase.Site & ".Tasks", 12, Nothing, "xSuburbs.Insert"),
            New UICommandDefinition("Refresh", Deklarit.Resources.Resources.toolRefresh, MyBase.Site & ".Tasks", 3, System.Windows.Forms.Keys.F5, "xSuburbs.Select"),
            New UICommandDefinition("FillAll", Deklarit.Resources.Resources.toolLoadAll, MyBase.Site & ".Tasks", 9, System.Windows.Forms.Keys.F6, "xSuburbs.Select"),
            New UICommandDefinition("Print", Deklarit.Resources.Resources.toolPrint, MyBase.Site & ".Tasks", 5, System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.P, "xSuburbs.Select"),
            New UICommandDefinition("Export", Deklarit.Resources.Resources.toolExport, MyBase.Site),
            New UICommandDefinition("ExportExcel", Deklarit.Resources.Resources.toolExportExcel, MyBase.Site & ".Export", 8, Nothing, "xSuburbs.Select"),
            New UICommandDefinition("xAddresses", "xAddresses", MyBase.Site & ".Relationships", 11, Nothing, "xAddresses.Select"),
            New UICommandDefinition("Relationships", Deklarit.Resources.Resources.toolRelations, MyBase.Site)})
    End Sub

#End Region

End Class
End Namespace
