' Builds the selection list for asset types, a work item that shows a filtered view control and,
' optionally, an unfiltered one. On request it fills its command container with the CRUD, refresh,
' load-all, print, export and relationship commands for that list. The parameterless constructor
' supplies the asset-type work-with control and asks for commands. Every constructor chains into
' the three-argument one, so all paths end in the same setup code.
Namespace WorkItems

    Public Class eaAssetTypeSelectionListWorkItem
        Inherits Deklarit.Practices.CompositeUI.WorkItems.SelectionListWorkItemBase

        ''' <summary>
        ''' Trace: New() passes a new eaAssetTypeWorkWith control and True to the two-argument
        ''' constructor. That constructor passes Nothing as the unfiltered view, so the list starts
        ''' with one view and the full command set.
        ''' </summary>
        Public Sub New()
            MyClass.New(New NetAdvantage.SmartParts.eaAssetTypeWorkWith, True)
        End Sub

        Public Sub New(ByVal filteredView As System.Windows.Forms.Control, ByVal addCRUDCommands As Boolean)
            MyClass.New(filteredView, Nothing, addCRUDCommands)
        End Sub

        ''' <summary>
        ''' MyBase.New runs before the body, so Site is available by the time the command sites
        ''' below are built from it.
        ''' </summary>
        Public Sub New(ByVal filteredView As System.Windows.Forms.Control, ByVal unfilteredView As System.Windows.Forms.Control, ByVal addCrudCommands As Boolean)
            MyBase.New(filteredView, unfilteredView)

            ' When False, nothing is registered at all, including the Export and Relationships
            ' entries.
            If addCrudCommands Then
                ' Each entry takes a name, caption, parent site, a number, an optional shortcut
                ' key and a permission string. View's string names both eaAssetType.Select and
                ' eaAssetType.Update, with the Update part prefixed by '!', while the other
                ' entries name one permission each. Print's Ctrl+P shortcut is made by Or-ing the
                ' modifier and key flags. ExportExcel is placed under Site + ".Export", and
                ' eaAsset is placed under Site + ".Relationships" and needs eaAsset.Select.
                UICommandDefinitionContainer.Add(New Deklarit.Practices.CompositeUI.UICommandDefinition() _
                    {New Deklarit.Practices.CompositeUI.UICommandDefinition("View", Deklarit.Resources.Resources.toolDisplay, Site + ".Tasks", 15, Nothing, "eaAssetType.Select;!eaAssetType.Update"), _
                     New Deklarit.Practices.CompositeUI.UICommandDefinition("Insert", Deklarit.Resources.Resources.toolInsert, Site + ".Tasks", 0, System.Windows.Forms.Keys.Insert, "eaAssetType.Insert"), _
                     New Deklarit.Practices.CompositeUI.UICommandDefinition("Update", Deklarit.Resources.Resources.toolUpdate, Site + ".Tasks", 1, Nothing, "eaAssetType.Update"), _
                     New Deklarit.Practices.CompositeUI.UICommandDefinition("Delete", Deklarit.Resources.Resources.toolDelete, Site + ".Tasks", 2, System.Windows.Forms.Keys.Delete, "eaAssetType.Delete"), _
                     New Deklarit.Practices.CompositeUI.UICommandDefinition("Copy", Deklarit.Resources.Resources.toolCopy, Site + ".Tasks", 12, Nothing, "eaAssetType.Insert"), _
                     New Deklarit.Practices.CompositeUI.UICommandDefinition("Refresh", Deklarit.Resources.Resources.toolRefresh, Site + ".Tasks", 3, System.Windows.Forms.Keys.F5, "eaAssetType.Select"), _
                     New Deklarit.Practices.CompositeUI.UICommandDefinition("FillAll", Deklarit.Resources.Resources.toolLoadAll, Site + ".Tasks", 9, System.Windows.Forms.Keys.F6, "eaAssetType.Select"), _
                     New Deklarit.Practices.CompositeUI.UICommandDefinition("Print", Deklarit.Resources.Resources.toolPrint, Site + ".Tasks", 5, System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.P, "eaAssetType.Select"), _
  New Deklarit.Practices.CompositeUI.UICommandDefinition("Export", Deklarit.Resources.Resources.toolExport, Site, False, True), _
                     New Deklarit.Practices.CompositeUI.UICommandDefinition("ExportExcel", Deklarit.Resources.Resources.toolExportExcel, Site + ".Export", 8, Nothing, "eaAssetType.Select"), _
                     New Deklarit.Practices.CompositeUI.UICommandDefinition("eaAsset", "eaAsset", Site + ".Relationships", 11, Nothing, "eaAsset.Select") _
                    })

                ' Relationships is added on its own, with the same (site, False, True) overload as
                ' Export. Its name matches the ".Relationships" site suffix used by the eaAsset
                ' entry above.
                UICommandDefinitionContainer.Add(New Deklarit.Practices.CompositeUI.UICommandDefinition("Relationships", Deklarit.Resources.Resources.toolRelations, Site, False, True))

            End If
        End Sub
    End Class
End Namespace
