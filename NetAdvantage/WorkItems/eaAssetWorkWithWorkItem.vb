Namespace WorkItems
    ''' <summary>
    ''' Work-with list for assets. It always adds its commands, including one relationship command
    ''' each for eaAssetAttachment, eaDepreciation, eaMissingStock and eaTransaction.
    ''' </summary>
    Public Class eaAssetWorkWithWorkItem
        Inherits Deklarit.Practices.CompositeUI.WorkItems.WorkWithWorkItemBase(Of NetAdvantage.SmartParts.eaAssetWorkWith)
        ''' <summary>
        ''' The constructor builds all of the asset list's commands in one
        ''' UICommandDefinitionContainer.Add call over a single array. Three entries are groups
        ''' (Tasks, Export and Relationships), created with Boolean flags rather than the number,
        ''' key and string that commands take. Every command finds its group through a path of Site
        ''' plus a suffix. So the names "Export" and "Relationships" must match the ".Export" and
        ''' ".Relationships" suffixes, in the same way as Tasks. The Relationships group entry comes
        ''' after all of its child commands, whereas Export precedes its one child.
        ''' </summary>
        Public Sub New()
            ' Paths below are built from Site after this base call has run. For example, if Site
            ' held "X", then Print sits under "X.Tasks" and ExportExcel under "X.Export". The task
            ' commands carry "eaAsset.<operation>" entries that match the name passed here. Copy
            ' reuses the Insert entry, and View combines Select with a "!"-prefixed Update entry.
            ' The relationship commands instead carry the related entity's own Select entry. They
            ' use literal captions rather than resource strings and all share the number 11.
            ' Keys.Control Or Keys.P merges the modifier flag and key code into the single Keys
            ' value for Ctrl+P. Insert, Delete, F5 and F6 are bound directly, and the remaining
            ' commands pass Nothing.
            MyBase.new("eaAsset")

            ' The Tasks group comes first, and every task command sits under its Site + ".Tasks"
            ' path. Renaming the group means changing all of those paths.
            UICommandDefinitionContainer.Add(New Deklarit.Practices.CompositeUI.UICommandDefinition() _
                    {New Deklarit.Practices.CompositeUI.UICommandDefinition("Tasks", _
                                                                            Deklarit.Resources.Resources.Tasks, _
                                                                            Site, _
                                                                            True), _
                     New Deklarit.Practices.CompositeUI.UICommandDefinition("View", _
                                                                            Deklarit.Resources.Resources.toolDisplay, _
                                                                            Site + ".Tasks", _
                                                                            15, _
                                                                            Nothing, _
                                                                            "eaAsset.Select;!eaAsset.Update"), _
                     New Deklarit.Practices.CompositeUI.UICommandDefinition("Insert", _
                                                                            Deklarit.Resources.Resources.toolInsert, _
                                                                            Site + ".Tasks", _
                                                                            0, _
                                                                            System.Windows.Forms.Keys.Insert, _
                                                                            "eaAsset.Insert"), _
                     New Deklarit.Practices.CompositeUI.UICommandDefinition("Update", _
                                                                            Deklarit.Resources.Resources.toolUpdate, _
                                                                            Site + ".Tasks", _
                                                                            1, _
                                                                            Nothing, _
                                                                            "eaAsset.Update"), _
                     New Deklarit.Practices.CompositeUI.UICommandDefinition("Delete", _
                                                                            Deklarit.Resources.Resources.toolDelete, _
                                                                            Site + ".Tasks", _
                                                                            2, _
                                                                            System.Windows.Forms.Keys.Delete, _
                                                                            "eaAsset.Delete"), _
  New Deklarit.Practices.CompositeUI.UICommandDefinition("Copy", Deklarit.Resources.Resources.toolCopy, Site + ".Tasks", 12, Nothing, "eaAsset.Insert"), _
  New Deklarit.Practices.CompositeUI.UICommandDefinition("Refresh", Deklarit.Resources.Resources.toolRefresh, Site + ".Tasks", 3, System.Windows.Forms.Keys.F5, "eaAsset.Select"), _
  New Deklarit.Practices.CompositeUI.UICommandDefinition("FillAll", Deklarit.Resources.Resources.toolLoadAll, Site + ".Tasks", 9, System.Windows.Forms.Keys.F6, "eaAsset.Select"), _
  New Deklarit.Practices.CompositeUI.UICommandDefinition("Print", Deklarit.Resources.Resources.toolPrint, Site + ".Tasks", 5, System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.P, "eaAsset.Select"), _
                     New Deklarit.Practices.CompositeUI.UICommandDefinition("Export", _
                                                                            Deklarit.Resources.Resources.toolExport, _
                                                                            Site, _
                                                                            False, _
                                                                            True), _
                     New Deklarit.Practices.CompositeUI.UICommandDefinition("ExportExcel", _
                                                                            Deklarit.Resources.Resources.toolExportExcel, _
                                                                            Site + ".Export", _
                                                                            8, _
                                                                            Nothing, _
                                                                            "eaAsset.Select"), _
                     New Deklarit.Practices.CompositeUI.UICommandDefinition("eaAssetAttachment", _
                                                                            "eaAssetAttachment", _
                                                                     Site + ".Relationships", _
                                                                       11, _
                                                                       Nothing, "eaAssetAttachment.Select"), _
                     New Deklarit.Practices.CompositeUI.UICommandDefinition("eaDepreciation", _
                                                                            "eaDepreciation", _
                                                                     Site + ".Relationships", _
                                                                       11, _
                                                                       Nothing, "eaDepreciation.Select"), _
                     New Deklarit.Practices.CompositeUI.UICommandDefinition("eaMissingStock", _
                                                                            "eaMissingStock", _
                                                                     Site + ".Relationships", _
                                                                       11, _
                                                                       Nothing, "eaMissingStock.Select"), _
                     New Deklarit.Practices.CompositeUI.UICommandDefinition("eaTransaction", _
                                                                            "eaTransaction", _
                                                                     Site + ".Relationships", _
                                                                       11, _
                                                                       Nothing, "eaTransaction.Select"), _
                     New Deklarit.Practices.CompositeUI.UICommandDefinition("Relationships", _
                                                                            Deklarit.Resources.Resources.toolRelations, _
                                                                            Site, _
                                                                            False, _
                                                                            True)})
        End Sub
    End Class
End Namespace
