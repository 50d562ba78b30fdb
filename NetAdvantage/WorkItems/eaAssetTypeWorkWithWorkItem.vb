Namespace WorkItems
    ''' <summary>
    ''' Work-with list for asset types. Unlike eaAssetTypeSelectionListWorkItem, it always adds its
    ''' commands, and it also defines the Tasks group.
    ''' </summary>
    Public Class eaAssetTypeWorkWithWorkItem
        Inherits Deklarit.Practices.CompositeUI.WorkItems.WorkWithWorkItemBase(Of NetAdvantage.SmartParts.eaAssetTypeWorkWith)
        ''' <summary>
        ''' The constructor registers the entire asset-type command set in a single
        ''' UICommandDefinitionContainer.Add call that takes one array. Three entries are groups
        ''' (Tasks, Export and Relationships). Each group is built with Boolean flags instead of the
        ''' number, key and string that commands take. Every command is placed by a path made of
        ''' Site plus a group suffix. So, as with Tasks, the group names "Export" and
        ''' "Relationships" must stay in step with the ".Export" and ".Relationships" suffixes used
        ''' by their child commands. In this array, the Relationships group is listed after its
        ''' child, while Export is listed before its child.
        ''' </summary>
        Public Sub New()
            ' Site is read only after this base call, so every path below uses whatever value Site
            ' holds at that point. For example, if Site were "X", the task commands would land
            ' under "X.Tasks" and ExportExcel under "X.Export". Each command's last string uses
            ' entries of the form "eaAssetType.<operation>", matching the name passed here, except
            ' the relationship command, which names "eaAsset.Select". Copy carries the same Insert
            ' entry as Insert. View pairs Select with a "!"-prefixed Update entry. Refresh,
            ' FillAll, Print and ExportExcel carry only the Select entry. Keys.Control Or Keys.P
            ' combines the modifier flag and key code into one Keys value.
            MyBase.new("eaAssetType")

            ' Every task command sits under Site + ".Tasks", the path of the Tasks group defined
            ' first in this array. Renaming that group means changing each of those paths.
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
                                                                            "eaAssetType.Select;!eaAssetType.Update"), _
                     New Deklarit.Practices.CompositeUI.UICommandDefinition("Insert", _
                                                                            Deklarit.Resources.Resources.toolInsert, _
                                                                            Site + ".Tasks", _
                                                                            0, _
                                                                            System.Windows.Forms.Keys.Insert, _
                                                                            "eaAssetType.Insert"), _
                     New Deklarit.Practices.CompositeUI.UICommandDefinition("Update", _
                                                                            Deklarit.Resources.Resources.toolUpdate, _
                                                                            Site + ".Tasks", _
                                                                            1, _
                                                                            Nothing, _
                                                                            "eaAssetType.Update"), _
                     New Deklarit.Practices.CompositeUI.UICommandDefinition("Delete", _
                                                                            Deklarit.Resources.Resources.toolDelete, _
                                                                            Site + ".Tasks", _
                                                                            2, _
                                                                            System.Windows.Forms.Keys.Delete, _
                                                                            "eaAssetType.Delete"), _
  New Deklarit.Practices.CompositeUI.UICommandDefinition("Copy", Deklarit.Resources.Resources.toolCopy, Site + ".Tasks", 12, Nothing, "eaAssetType.Insert"), _
  New Deklarit.Practices.CompositeUI.UICommandDefinition("Refresh", Deklarit.Resources.Resources.toolRefresh, Site + ".Tasks", 3, System.Windows.Forms.Keys.F5, "eaAssetType.Select"), _
  New Deklarit.Practices.CompositeUI.UICommandDefinition("FillAll", Deklarit.Resources.Resources.toolLoadAll, Site + ".Tasks", 9, System.Windows.Forms.Keys.F6, "eaAssetType.Select"), _
  New Deklarit.Practices.CompositeUI.UICommandDefinition("Print", Deklarit.Resources.Resources.toolPrint, Site + ".Tasks", 5, System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.P, "eaAssetType.Select"), _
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
                                                                            "eaAssetType.Select"), _
                     New Deklarit.Practices.CompositeUI.UICommandDefinition("eaAsset", _
                                                                            "eaAsset", _
                                                                     Site + ".Relationships", _
                                                                       11, _
                                                                       Nothing, "eaAsset.Select"), _
                     New Deklarit.Practices.CompositeUI.UICommandDefinition("Relationships", _
                                                                            Deklarit.Resources.Resources.toolRelations, _
                                                                            Site, _
                                                                            False, _
                                                                            True)})
        End Sub
    End Class
End Namespace
