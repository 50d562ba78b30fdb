' Builds a selection list of xContactAttachmentType records from a filtered view and an optional
' unfiltered view. It can add record commands plus links to the eaAssetAttachment and
' xContactAttachment records that relate to a type. The constructors chain to the three-argument
' one, which passes the views to the base before looking at the flag.
Option Explicit On
Imports Deklarit.Practices.CompositeUI.WorkItems
Imports Deklarit.Practices.CompositeUI
Imports NetAdvantage.SmartParts

Namespace WorkItems
Public Class xContactAttachmentTypeSelectionListWorkItem
    Inherits SelectionListWorkItemBase

    Public Sub New()
        ' The parameterless form shows a new xContactAttachmentTypeWorkWith control and always
        ' requests the commands.
        Me.New(New NetAdvantage.SmartParts.xContactAttachmentTypeWorkWith, True)
    End Sub

    Public Sub New(ByVal filteredView As System.Windows.Forms.Control, ByVal addCRUDCommands As Boolean)
        ' A single-view caller gets Nothing as the unfiltered view.
        Me.New(filteredView, Nothing, addCRUDCommands)
    End Sub

    Public Sub New(ByVal filteredView As System.Windows.Forms.Control, ByVal unfilteredView As System.Windows.Forms.Control, ByVal addCrudCommands As Boolean)
        MyBase.New(filteredView, unfilteredView)

        ' With the flag False, neither the record commands nor the relationship entries are added.
        If addCrudCommands Then
            ' The task and export entries follow the same parent paths as the other lists, and
            ' Copy reuses the Insert permission. The two relationship entries use the related
            ' entity names as captions instead of resource strings, sit under Site &
            ' ".Relationships", and need only Select on the related entity. In this array the
            ' Relationships parent itself comes after those two children.
            MyBase.UICommandDefinitionContainer.Add(New UICommandDefinition() {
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
        End If
    End Sub


End Class
End Namespace
