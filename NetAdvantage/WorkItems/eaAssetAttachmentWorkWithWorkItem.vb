' Sets up the work-with work item for asset attachments. The constructor passes the entity name to
' WorkWithWorkItemBase, which is typed on the eaAssetAttachmentWorkWith view, and then registers a
' fixed menu of task, export and relationship commands. Unlike the selection-list work item, every
' command here is added unconditionally. A 'Tasks' entry comes first, and its path Me.Site +
' '.Tasks' is the site of the eight task entries.
Imports Microsoft.Practices.CompositeUI
Imports Microsoft.Practices.CompositeUI.Services
Imports Microsoft.Practices.CompositeUI.SmartParts

Imports DeKlarit.Resources

Imports Deklarit.Practices.CompositeUI
Imports Deklarit.Practices.CompositeUI.WorkItems

Imports ZenlaRix

Imports NetAdvantage.SmartParts

Namespace WorkItems

    Public Class eaAssetAttachmentWorkWithWorkItem
        Inherits WorkWithWorkItemBase(Of eaAssetAttachmentWorkWith)


        Public Sub New()
            ' The same name prefixes every permission string registered below.
            MyBase.new("eaAssetAttachment")

            ' This entry takes a Boolean True instead of a position, shortcut and permission. The
            ' next eight entries use the path it forms as their site.
            Me.UICommandDefinitionContainer.Add(New Deklarit.Practices.CompositeUI.UICommandDefinition("Tasks", Deklarit.Resources.Resources.Tasks, Me.Site, True))
            ' Only View has a compound permission string: Select together with an '!'-prefixed
            ' Update.
            Me.UICommandDefinitionContainer.Add(New Deklarit.Practices.CompositeUI.UICommandDefinition("View", Deklarit.Resources.Resources.toolDisplay, Me.Site + ".Tasks", PositionsDefaultForm.Tasks_View, Nothing, "eaAssetAttachment.Select;!eaAssetAttachment.Update"))
            Me.UICommandDefinitionContainer.Add(New Deklarit.Practices.CompositeUI.UICommandDefinition("Insert", Deklarit.Resources.Resources.toolInsert, Me.Site + ".Tasks", PositionsDefaultForm.Tasks_New, System.Windows.Forms.Keys.Insert, "eaAssetAttachment.Insert"))
            Me.UICommandDefinitionContainer.Add(New Deklarit.Practices.CompositeUI.UICommandDefinition("Update", Deklarit.Resources.Resources.toolUpdate, Me.Site + ".Tasks", PositionsDefaultForm.Tasks_Update, Nothing, "eaAssetAttachment.Update"))
            Me.UICommandDefinitionContainer.Add(New Deklarit.Practices.CompositeUI.UICommandDefinition("Delete", Deklarit.Resources.Resources.toolDelete, Me.Site + ".Tasks", PositionsDefaultForm.Tasks_Delete, System.Windows.Forms.Keys.Delete, "eaAssetAttachment.Delete"))
            ' Copy needs the same Insert permission as the Insert command.
            Me.UICommandDefinitionContainer.Add(New Deklarit.Practices.CompositeUI.UICommandDefinition("Copy", Deklarit.Resources.Resources.toolCopy, Me.Site + ".Tasks", PositionsDefaultForm.Tasks_Copy, Nothing, "eaAssetAttachment.Insert"))
            ' Apart from Insert and Delete, the only shortcuts are F5, F6 and Ctrl+P (Keys.Control
            ' Or Keys.P). Refresh, FillAll and Print all require only Select.
            Me.UICommandDefinitionContainer.Add(New Deklarit.Practices.CompositeUI.UICommandDefinition("Refresh", Deklarit.Resources.Resources.toolRefresh, Me.Site + ".Tasks", PositionsDefaultForm.Tasks_Refresh, System.Windows.Forms.Keys.F5, "eaAssetAttachment.Select"))
            Me.UICommandDefinitionContainer.Add(New Deklarit.Practices.CompositeUI.UICommandDefinition("FillAll", Deklarit.Resources.Resources.toolLoadAll, Me.Site + ".Tasks", PositionsDefaultForm.Tasks_FillAll, System.Windows.Forms.Keys.F6, "eaAssetAttachment.Select"))
            Me.UICommandDefinitionContainer.Add(New Deklarit.Practices.CompositeUI.UICommandDefinition("Print", Deklarit.Resources.Resources.toolPrint, Me.Site + ".Tasks", PositionsDefaultForm.Tasks_Print, System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.P, "eaAssetAttachment.Select"))
            ' Export has no permission string. ExportExcel is placed at Me.Site + '.Export' and
            ' requires Select.
            Me.UICommandDefinitionContainer.Add(New Deklarit.Practices.CompositeUI.UICommandDefinition("Export", Deklarit.Resources.Resources.toolExport, Me.Site, PositionsDefaultForm.Tasks_Export))
            Me.UICommandDefinitionContainer.Add(New Deklarit.Practices.CompositeUI.UICommandDefinition("ExportExcel", Deklarit.Resources.Resources.toolExportExcel, Me.Site + ".Export", PositionsDefaultForm.Tasks_Export_Excel, Nothing, "eaAssetAttachment.Select"))


            ' Relationships is added last, and no entry in this work item uses a '.Relationships'
            ' path.
            Me.UICommandDefinitionContainer.Add(New Deklarit.Practices.CompositeUI.UICommandDefinition("Relationships", Deklarit.Resources.Resources.toolRelations, Me.Site, PositionsDefaultForm.Relationships))

        End Sub

    End Class

End Namespace
