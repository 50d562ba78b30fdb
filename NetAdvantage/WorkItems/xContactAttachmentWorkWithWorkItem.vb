' Sets up the work-with screen for xContactAttachment records by passing the smart part type to
' the generic base and registering its commands in the constructor. The Relationships group is
' added but gets no child entries in this class.
Imports Deklarit.Practices.CompositeUI
Imports Deklarit.Practices.CompositeUI.WorkItems
Imports NetAdvantage.SmartParts

Namespace WorkItems
Public Class xContactAttachmentWorkWithWorkItem
    Inherits WorkWithWorkItemBase(Of xContactAttachmentWorkWith)

#Region "Constructor"

    Public Sub New()
        ' The name given to the base matches the prefix of each permission string below.
        MyBase.New("xContactAttachment")


        ' Parents come before their children in this array. Tasks precedes the commands that name
        ' Site & ".Tasks", and Export precedes ExportExcel under Site & ".Export". View's
        ' permission string pairs xContactAttachment.Select with a "!"-prefixed Update entry,
        ' separated by a semicolon. Copy requires Insert, and Print's Ctrl+P shortcut is built by
        ' combining flags with Or.
        Me.UICommandDefinitionContainer.Add(New UICommandDefinition() {
            New UICommandDefinition("Tasks", Deklarit.Resources.Resources.Tasks, MyBase.Site, True),
                    New UICommandDefinition("View", Deklarit.Resources.Resources.toolDisplay, MyBase.Site & ".Tasks", 15, Nothing, "xContactAttachment.Select;!xContactAttachment.Update"),
            New UICommandDefinition("Insert", Deklarit.Resources.Resources.toolInsert, MyBase.Site & ".Tasks", 0, System.Windows.Forms.Keys.Insert, "xContactAttachment.Insert"),
            New UICommandDefinition("Update", Deklarit.Resources.Resources.toolUpdate, MyBase.Site & ".Tasks", 1, Nothing, "xContactAttachment.Update"),
            New UICommandDefinition("Delete", Deklarit.Resources.Resources.toolDelete, MyBase.Site & ".Tasks", 2, System.Windows.Forms.Keys.Delete, "xContactAttachment.Delete"),
            New UICommandDefinition("Copy", Deklarit.Resources.Resources.toolCopy, MyBase.Site & ".Tasks", 12, Nothing, "xContactAttachment.Insert"),
            New UICommandDefinition("Refresh", Deklarit.Resources.Resources.toolRefresh, MyBase.Site & ".Tasks", 3, System.Windows.Forms.Keys.F5, "xContactAttachment.Select"),
            New UICommandDefinition("FillAll", Deklarit.Resources.Resources.toolLoadAll, MyBase.Site & ".Tasks", 9, System.Windows.Forms.Keys.F6, "xContactAttachment.Select"),
            New UICommandDefinition("Print", Deklarit.Resources.Resources.toolPrint, MyBase.Site & ".Tasks", 5, System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.P, "xContactAttachment.Select"),
            New UICommandDefinition("Export", Deklarit.Resources.Resources.toolExport, MyBase.Site),
            New UICommandDefinition("ExportExcel", Deklarit.Resources.Resources.toolExportExcel, MyBase.Site & ".Export", 8, Nothing, "xContactAttachment.Select"),
            New UICommandDefinition("Relationships", Deklarit.Resources.Resources.toolRelations, MyBase.Site)})


    End Sub

#End Region

#Region "Commands Handling"

#End Region

End Class
End Namespace
