' Builds the selection-list work item for asset categories. Three chained constructors collect a
' filtered view, an optional unfiltered view and a flag. The last one passes both views to
' SelectionListWorkItemBase and, only when the flag is set, registers task and export commands,
' two relationship entries for eaAssetType and eaMobileNewAssetType, and the Relationships entry.
' Every path is built from Me.Site when the constructor runs.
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
        Public Class eaAssetCategorySelectionListWorkItem
      Inherits SelectionListWorkItemBase

       ''' <summary>
       ''' The default form uses a new eaAssetCategoryWorkWith control as the filtered view, gives
       ''' no unfiltered view and adds the commands.
       ''' </summary>
       Public Sub New()
            Me.New(New NetAdvantage.SmartParts.eaAssetCategoryWorkWith, True)

        End Sub

        ''' <summary>
        ''' Supplies Nothing as the unfiltered view and forwards the flag unchanged.
        ''' </summary>
        Public Sub New(ByVal filteredView As Control, ByVal addCRUDCommands As Boolean)
            Me.New(filteredView, Nothing, addCRUDCommands)
        End Sub

        Public Sub New(ByVal filteredView As System.Windows.Forms.Control, ByVal unfilteredView As System.Windows.Forms.Control, ByVal addCrudCommands As Boolean)
            ' VB requires the base constructor call to be first, so the views are set before the
            ' commands are registered.
            MyBase.New(filteredView, unfilteredView)

            '--Commands
            If addCrudCommands Then
                With Me.UICommandDefinitionContainer
                    ' View combines Select with an '!'-prefixed Update in one semicolon-separated
                    ' string. Every other entry here carries a single permission.
                    .Add(New Deklarit.Practices.CompositeUI.UICommandDefinition("View", Deklarit.Resources.Resources.toolDisplay, Me.Site + ".Tasks", PositionsDefaultForm.Tasks_View, Nothing, "eaAssetCategory.Select;!eaAssetCategory.Update"))
                    .Add(New Deklarit.Practices.CompositeUI.UICommandDefinition("Insert", Deklarit.Resources.Resources.toolInsert, Me.Site + ".Tasks", PositionsDefaultForm.Tasks_New, System.Windows.Forms.Keys.Insert, "eaAssetCategory.Insert"))
                    .Add(New Deklarit.Practices.CompositeUI.UICommandDefinition("Update", Deklarit.Resources.Resources.toolUpdate, Me.Site + ".Tasks", PositionsDefaultForm.Tasks_Update, Nothing, "eaAssetCategory.Update"))
                    .Add(New Deklarit.Practices.CompositeUI.UICommandDefinition("Delete", Deklarit.Resources.Resources.toolDelete, Me.Site + ".Tasks", PositionsDefaultForm.Tasks_Delete, System.Windows.Forms.Keys.Delete, "eaAssetCategory.Delete"))
                    ' Copy is gated by Insert, the same permission as the Insert entry.
                    .Add(New Deklarit.Practices.CompositeUI.UICommandDefinition("Copy", Deklarit.Resources.Resources.toolCopy, Me.Site + ".Tasks", PositionsDefaultForm.Tasks_Copy, Nothing, "eaAssetCategory.Insert"))
                    .Add(New Deklarit.Practices.CompositeUI.UICommandDefinition("Refresh", Deklarit.Resources.Resources.toolRefresh, Me.Site + ".Tasks", PositionsDefaultForm.Tasks_Refresh, System.Windows.Forms.Keys.F5, "eaAssetCategory.Select"))
                    .Add(New Deklarit.Practices.CompositeUI.UICommandDefinition("FillAll", Deklarit.Resources.Resources.toolLoadAll, Me.Site + ".Tasks", PositionsDefaultForm.Tasks_FillAll, System.Windows.Forms.Keys.F6, "eaAssetCategory.Select"))
                    ' Keys.Control Or Keys.P yields the combined Ctrl+P shortcut.
                    .Add(New Deklarit.Practices.CompositeUI.UICommandDefinition("Print", Deklarit.Resources.Resources.toolPrint, Me.Site + ".Tasks", PositionsDefaultForm.Tasks_Print, System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.P, "eaAssetCategory.Select"))
                    .Add(New Deklarit.Practices.CompositeUI.UICommandDefinition("Export", Deklarit.Resources.Resources.toolExport, Me.Site, PositionsDefaultForm.Tasks_Export))
                    ' ExportExcel sits at Me.Site + '.Export', the path formed by the Export
                    ' entry's site and name.
                    .Add(New Deklarit.Practices.CompositeUI.UICommandDefinition("ExportExcel", Deklarit.Resources.Resources.toolExportExcel, Me.Site + ".Export", PositionsDefaultForm.Tasks_Export_Excel, Nothing, "eaAssetCategory.Select"))
                    
                        ' For these entries the name doubles as display text, given as a literal
                        ' string rather than a Resources entry. They sit at Me.Site +
                        ' '.Relationships' and are gated by the related entity's Select
                        ' permission, not by an eaAssetCategory one.
                        .Add(New Deklarit.Practices.CompositeUI.UICommandDefinition("eaAssetType", "eaAssetType", Me.Site + ".Relationships", PositionsDefaultForm.Relationships_New, Nothing, "eaAssetType.Select"))
                        .Add(New Deklarit.Practices.CompositeUI.UICommandDefinition("eaMobileNewAssetType", "eaMobileNewAssetType", Me.Site + ".Relationships", PositionsDefaultForm.Relationships_New, Nothing, "eaMobileNewAssetType.Select"))


                    ' This entry, whose site and name form the '.Relationships' path, is added
                    ' after the two entries that use that path.
                    .Add(New Deklarit.Practices.CompositeUI.UICommandDefinition("Relationships", Deklarit.Resources.Resources.toolRelations, Me.Site, PositionsDefaultForm.Relationships))

                End With
            End If ' addCRUDCommands
        End Sub

    End Class

End Namespace
