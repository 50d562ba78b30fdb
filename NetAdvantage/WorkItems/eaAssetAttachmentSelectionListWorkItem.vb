' Builds the selection-list work item for asset attachments. Three chained constructors collect a
' filtered view, an optional unfiltered view and a flag. The last one hands both views to
' SelectionListWorkItemBase and, only when the flag is set, registers the task, export and
' relationship commands. Each command's path is built from Me.Site when the constructor runs, and
' each permission string names eaAssetAttachment.
Imports Microsoft.Practices.CompositeUI
Imports Microsoft.Practices.CompositeUI.SmartParts
Imports Microsoft.Practices.CompositeUI.Services

Imports Infragistics.Win.UltraWinGrid

Imports DeKlarit.Resources

Imports Deklarit.Practices.CompositeUI
Imports Deklarit.Practices.CompositeUI.WorkItems

Imports ZenlaRix
Imports NetAdvantage.SmartParts

Namespace WorkItems
        Public Class eaAssetAttachmentSelectionListWorkItem
      Inherits SelectionListWorkItemBase

       ''' <summary>
       ''' The default form uses a new eaAssetAttachmentWorkWith control as the filtered view, gives
       ''' no unfiltered view and adds the commands.
       ''' </summary>
       Public Sub New()
            Me.New(New NetAdvantage.SmartParts.eaAssetAttachmentWorkWith, True)

        End Sub

        ''' <summary>
        ''' Passes Nothing as the unfiltered view, so only the filtered view reaches the base class.
        ''' </summary>
        Public Sub New(ByVal filteredView As Control, ByVal addCRUDCommands As Boolean)
            Me.New(filteredView, Nothing, addCRUDCommands)
        End Sub

        Public Sub New(ByVal filteredView As System.Windows.Forms.Control, ByVal unfilteredView As System.Windows.Forms.Control, ByVal addCrudCommands As Boolean)
            ' VB requires MyBase.New to be the first statement, so the views reach the base before
            ' any command is registered.
            MyBase.New(filteredView, unfilteredView)

            '--Commands
            If addCrudCommands Then
                With Me.UICommandDefinitionContainer
                    ' View is the only entry with a two-part permission string: Select followed by
                    ' an '!'-prefixed Update. No 'Tasks' entry is added in this class, unlike in
                    ' the WorkWith work item.
                    .Add(New Deklarit.Practices.CompositeUI.UICommandDefinition("View", Deklarit.Resources.Resources.toolDisplay, Me.Site + ".Tasks", PositionsDefaultForm.Tasks_View, Nothing, "eaAssetAttachment.Select;!eaAssetAttachment.Update"))
                    .Add(New Deklarit.Practices.CompositeUI.UICommandDefinition("Insert", Deklarit.Resources.Resources.toolInsert, Me.Site + ".Tasks", PositionsDefaultForm.Tasks_New, System.Windows.Forms.Keys.Insert, "eaAssetAttachment.Insert"))
                    .Add(New Deklarit.Practices.CompositeUI.UICommandDefinition("Update", Deklarit.Resources.Resources.toolUpdate, Me.Site + ".Tasks", PositionsDefaultForm.Tasks_Update, Nothing, "eaAssetAttachment.Update"))
                    .Add(New Deklarit.Practices.CompositeUI.UICommandDefinition("Delete", Deklarit.Resources.Resources.toolDelete, Me.Site + ".Tasks", PositionsDefaultForm.Tasks_Delete, System.Windows.Forms.Keys.Delete, "eaAssetAttachment.Delete"))
                    ' Copy is gated by the Insert permission rather than by a permission of its
                    ' own.
                    .Add(New Deklarit.Practices.CompositeUI.UICommandDefinition("Copy", Deklarit.Resources.Resources.toolCopy, Me.Site + ".Tasks", PositionsDefaultForm.Tasks_Copy, Nothing, "eaAssetAttachment.Insert"))
                    .Add(New Deklarit.Practices.CompositeUI.UICommandDefinition("Refresh", Deklarit.Resources.Resources.toolRefresh, Me.Site + ".Tasks", PositionsDefaultForm.Tasks_Refresh, System.Windows.Forms.Keys.F5, "eaAssetAttachment.Select"))
                    .Add(New Deklarit.Practices.CompositeUI.UICommandDefinition("FillAll", Deklarit.Resources.Resources.toolLoadAll, Me.Site + ".Tasks", PositionsDefaultForm.Tasks_FillAll, System.Windows.Forms.Keys.F6, "eaAssetAttachment.Select"))
                    ' Keys.Control Or Keys.P combines the modifier flag with the key into a single
                    ' Ctrl+P shortcut.
                    .Add(New Deklarit.Practices.CompositeUI.UICommandDefinition("Print", Deklarit.Resources.Resources.toolPrint, Me.Site + ".Tasks", PositionsDefaultForm.Tasks_Print, System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.P, "eaAssetAttachment.Select"))
                    ' Export has no shortcut or permission. ExportExcel is placed at Me.Site +
                    ' '.Export', the path formed by this entry's site and name.
                    .Add(New Deklarit.Practices.CompositeUI.UICommandDefinition("Export", Deklarit.Resources.Resources.toolExport, Me.Site, PositionsDefaultForm.Tasks_Export))
                    .Add(New Deklarit.Practices.CompositeUI.UICommandDefinition("ExportExcel", Deklarit.Resources.Resources.toolExportExcel, Me.Site + ".Export", PositionsDefaultForm.Tasks_Export_Excel, Nothing, "eaAssetAttachment.Select"))
                    .Add(New Deklarit.Practices.CompositeUI.UICommandDefinition("Relationships", Deklarit.Resources.Resources.toolRelations, Me.Site, PositionsDefaultForm.Relationships))

                End With
            End If ' addCRUDCommands
        End Sub

    End Class

End Namespace
