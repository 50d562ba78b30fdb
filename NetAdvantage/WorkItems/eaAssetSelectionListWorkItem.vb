' Builds the selection-list work item for assets. Three chained constructors collect a filtered
' view, an optional unfiltered view and a flag. The last one passes both views to
' SelectionListWorkItemBase and, only when the flag is set, registers the task and export
' commands. It also registers four relationship entries (eaAssetAttachment, eaDepreciation,
' eaMissingStock, eaTransaction) and the Relationships entry. Every command path is built from
' Me.Site when the constructor runs.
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
        Public Class eaAssetSelectionListWorkItem
      Inherits SelectionListWorkItemBase

       ''' <summary>
       ''' The default form uses a new eaAssetWorkWith control as the filtered view, gives no
       ''' unfiltered view and adds the commands.
       ''' </summary>
       Public Sub New()
            Me.New(New NetAdvantage.SmartParts.eaAssetWorkWith, True)

        End Sub

        ''' <summary>
        ''' Passes Nothing for the unfiltered view, so this overload never supplies one.
        ''' </summary>
        Public Sub New(ByVal filteredView As Control, ByVal addCRUDCommands As Boolean)
            Me.New(filteredView, Nothing, addCRUDCommands)
        End Sub

        Public Sub New(ByVal filteredView As System.Windows.Forms.Control, ByVal unfilteredView As System.Windows.Forms.Control, ByVal addCrudCommands As Boolean)
            ' The base constructor call must come first in VB, so the views are set before any
            ' command is registered.
            MyBase.New(filteredView, unfilteredView)

            '--Commands
            If addCrudCommands Then
                With Me.UICommandDefinitionContainer
                    ' View is the one entry with a two-part permission string, eaAsset.Select plus
                    ' an '!'-prefixed eaAsset.Update. No 'Tasks' entry is added in this class.
                    .Add(New Deklarit.Practices.CompositeUI.UICommandDefinition("View", Deklarit.Resources.Resources.toolDisplay, Me.Site + ".Tasks", PositionsDefaultForm.Tasks_View, Nothing, "eaAsset.Select;!eaAsset.Update"))
                    .Add(New Deklarit.Practices.CompositeUI.UICommandDefinition("Insert", Deklarit.Resources.Resources.toolInsert, Me.Site + ".Tasks", PositionsDefaultForm.Tasks_New, System.Windows.Forms.Keys.Insert, "eaAsset.Insert"))
                    .Add(New Deklarit.Practices.CompositeUI.UICommandDefinition("Update", Deklarit.Resources.Resources.toolUpdate, Me.Site + ".Tasks", PositionsDefaultForm.Tasks_Update, Nothing, "eaAsset.Update"))
                    .Add(New Deklarit.Practices.CompositeUI.UICommandDefinition("Delete", Deklarit.Resources.Resources.toolDelete, Me.Site + ".Tasks", PositionsDefaultForm.Tasks_Delete, System.Windows.Forms.Keys.Delete, "eaAsset.Delete"))
                    ' Copy needs eaAsset.Insert, the same permission as Insert.
                    .Add(New Deklarit.Practices.CompositeUI.UICommandDefinition("Copy", Deklarit.Resources.Resources.toolCopy, Me.Site + ".Tasks", PositionsDefaultForm.Tasks_Copy, Nothing, "eaAsset.Insert"))
                    .Add(New Deklarit.Practices.CompositeUI.UICommandDefinition("Refresh", Deklarit.Resources.Resources.toolRefresh, Me.Site + ".Tasks", PositionsDefaultForm.Tasks_Refresh, System.Windows.Forms.Keys.F5, "eaAsset.Select"))
                    .Add(New Deklarit.Practices.CompositeUI.UICommandDefinition("FillAll", Deklarit.Resources.Resources.toolLoadAll, Me.Site + ".Tasks", PositionsDefaultForm.Tasks_FillAll, System.Windows.Forms.Keys.F6, "eaAsset.Select"))
                    ' Keys.Control Or Keys.P combines the modifier and the key into one Ctrl+P
                    ' shortcut.
                    .Add(New Deklarit.Practices.CompositeUI.UICommandDefinition("Print", Deklarit.Resources.Resources.toolPrint, Me.Site + ".Tasks", PositionsDefaultForm.Tasks_Print, System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.P, "eaAsset.Select"))
                    .Add(New Deklarit.Practices.CompositeUI.UICommandDefinition("Export", Deklarit.Resources.Resources.toolExport, Me.Site, PositionsDefaultForm.Tasks_Export))
                    ' ExportExcel's site, Me.Site + '.Export', is the path formed by the Export
                    ' entry's site and name. Only ExportExcel carries a permission.
                    .Add(New Deklarit.Practices.CompositeUI.UICommandDefinition("ExportExcel", Deklarit.Resources.Resources.toolExportExcel, Me.Site + ".Export", PositionsDefaultForm.Tasks_Export_Excel, Nothing, "eaAsset.Select"))
                    
                        ' All four relationship entries share the site Me.Site + '.Relationships'
                        ' and the position Relationships_New. Each one uses its literal entity
                        ' name as key and text and requires that entity's Select permission, not
                        ' an eaAsset permission.
                        .Add(New Deklarit.Practices.CompositeUI.UICommandDefinition("eaAssetAttachment", "eaAssetAttachment", Me.Site + ".Relationships", PositionsDefaultForm.Relationships_New, Nothing, "eaAssetAttachment.Select"))
                        .Add(New Deklarit.Practices.CompositeUI.UICommandDefinition("eaDepreciation", "eaDepreciation", Me.Site + ".Relationships", PositionsDefaultForm.Relationships_New, Nothing, "eaDepreciation.Select"))
                        ' Adding or removing a related entity means adding or removing one entry
                        ' of this form with a matching name and permission.
                        .Add(New Deklarit.Practices.CompositeUI.UICommandDefinition("eaMissingStock", "eaMissingStock", Me.Site + ".Relationships", PositionsDefaultForm.Relationships_New, Nothing, "eaMissingStock.Select"))
                        .Add(New Deklarit.Practices.CompositeUI.UICommandDefinition("eaTransaction", "eaTransaction", Me.Site + ".Relationships", PositionsDefaultForm.Relationships_New, Nothing, "eaTransaction.Select"))


                    ' The Relationships entry, whose site and name form the path used above, is
                    ' added after its four relationship entries.
                    .Add(New Deklarit.Practices.CompositeUI.UICommandDefinition("Relationships", Deklarit.Resources.Resources.toolRelations, Me.Site, PositionsDefaultForm.Relationships))

                End With
            End If ' addCRUDCommands
        End Sub

    End Class

End Namespace
