' Sets up the work-with screen for xContactAttachmentType records through the generic base,
' registering record, export and relationship commands in the constructor. Relationship entries
' lead to eaAssetAttachment and xContactAttachment, the entities that refer to a type. No handlers
' are defined in this class.
Imports Deklarit.Practices.CompositeUI
Imports Deklarit.Practices.CompositeUI.WorkItems
Imports NetAdvantage.SmartParts

Namespace WorkItems
Public Class xContactAttachmentTypeWorkWithWorkItem
    Inherits WorkWithWorkItemBase(Of xContactAttachmentTypeWorkWith)

#Region "Constructor"

    Public Sub New()
        ' The name passed to the base is the prefix of every xContactAttachmentType permission
        ' below.
        MyBase.New("xContactAttachmentType")


        ' The Tasks and Export groups hang off Site, and their children name Site & ".Tasks" or
        ' Site & ".Export" as parents. The relationship entries name Site & ".Relationships", but
        ' that parent is listed last, after them. Relationship entries use the entity names as
        ' captions and need only Select on that entity. Copy reuses the Insert permission, and
        ' Print binds Control Or P.
        Me.UICommandDefinitionContainer.Add(New UICommandDefinition() {
            New UICommandDefinition("Tasks", Deklarit.Resources.Resources.Tasks, MyBase.Site, True),
                    New UICommandDefinition("View", Deklarit.Resources.Resources.toolDisplay, MyBase.Site & ".Tasks", 15, Nothing, "xContactAttachmentType.Select;!xContactAttachmentType.Update"),
            New UICommandDefinition("Insert", Deklarit.Resources.Resources.toolInsert, MyBase.Site & ".Tasks", 0, System.Windows.Forms.Keys.Insert, "xContactAttachmentType.Insert"),
            New UICommandDefinition("Update", Deklarit.Resources.Resources.toolUpdate, MyBase.Site & ".Tasks", 1, Nothing, "xContactAttachmentType.Update"),
            New UICommandDefinition("Delete", Deklarit.Resources.Resources.toolDelete, MyBase.Site & ".Tasks", 2, System.Windows.Forms.Keys.Delete, "xContactAttachmentType.Delete"),
            New UICommandDefinition("Copy", Deklarit.Resources.Resources.toolCopy, MyBase.Site & ".Tasks", 12, Nothing, "xContactAttachmentType.Insert"),
            New UICommandDefinition("Refresh", Deklarit.Resources.Resources.toolRefresh, MyBase.Site & ".Tasks", 3, System.Windows.Forms.Keys.F5, "xContactAttachmentType.Select"),
            New UICommandDefinition("FillAll", Deklarit.Resources.Resources.toolLoadAll, MyBase.Site & ".Tasks", 9, System.Windows.Forms.Keys.F6, "xContactAttachmentType.Select"),
            New UICommandDefinition("Print", Deklarit.Resources.Resources.toolPrint, MyBase.Site & ".Tasks", 5, System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.P, "xContactAttachmentType.Select"),
            New UICommandDefinition("Export", Deklarit.Resources.Resources.toolExport, MyBase.Site),
            New UICommandDefinition("ExportExcel", Deklarit.Resources.Resources.toolExportExcel, MyBase.Site & ".Export", 8, Nothing, "xContactAttachmentType.Select"),
            New UICommandDefinition("eaAssetAttachment", "eaAssetAttachment", MyBase.Site & ".Relationships", 11, Nothing, "eaAssetAttachment.Select"),
            New UICommandDefinition("xContactAttachment", "xContactAttachment", MyBase.Site & ".Relationships", 11, Nothing, "xContactAttachment.Select"),
            New UICommandDefinition("Relationships", Deklarit.Resources.Resources.toolRelations, MyBase.Site)})


    End Sub

#End Region

#Region "Commands Handling"

#End Region

End Class
End Namespace
