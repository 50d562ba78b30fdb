' Builds the selection list for asset conditions, a work item that shows a filtered view control
' and, optionally, an unfiltered one. When asked, it registers CRUD, refresh, load-all, print,
' export and relationship commands on its container. The parameterless constructor supplies the
' condition work-with control with commands enabled. Every constructor chains into the
' three-argument one, so the setup code runs once in one place.
Namespace WorkItems

    Public Class eaConditionSelectionListWorkItem
        Inherits Deklarit.Practices.CompositeUI.WorkItems.SelectionListWorkItemBase

        ''' <summary>
        ''' Trace: New() passes a new eaConditionWorkWith control and True on. The next constructor
        ''' adds Nothing as the unfiltered view and reaches the full setup.
        ''' </summary>
        Public Sub New()
            MyClass.New(New NetAdvantage.SmartParts.eaConditionWorkWith, True)
        End Sub

        Public Sub New(ByVal filteredView As System.Windows.Forms.Control, ByVal addCRUDCommands As Boolean)
            MyClass.New(filteredView, Nothing, addCRUDCommands)
        End Sub

        ''' <summary>
        ''' The base constructor runs first, so Site is ready when the command sites below are built
        ''' from it.
        ''' </summary>
        Public Sub New(ByVal filteredView As System.Windows.Forms.Control, ByVal unfilteredView As System.Windows.Forms.Control, ByVal addCrudCommands As Boolean)
            MyBase.New(filteredView, unfilteredView)

            ' When False, the list gets no commands, not even the Export and Relationships
            ' entries.
            If addCrudCommands Then
                ' Every permission string uses the eaCondition prefix except the two relationship
                ' entries. View names eaCondition.Select and '!'-prefixed eaCondition.Update, and
                ' Print's Ctrl+P comes from Or-ing the Control and P key flags. Two relationship
                ' entries, eaAsset and eaMobileMaintenance, share Site + ".Relationships", and
                ' each needs its own entity's Select permission.
                UICommandDefinitionContainer.Add(New Deklarit.Practices.CompositeUI.UICommandDefinition() _
                    {New Deklarit.Practices.CompositeUI.UICommandDefinition("View", Deklarit.Resources.Resources.toolDisplay, Site + ".Tasks", 15, Nothing, "eaCondition.Select;!eaCondition.Update"), _
                     New Deklarit.Practices.CompositeUI.UICommandDefinition("Insert", Deklarit.Resources.Resources.toolInsert, Site + ".Tasks", 0, System.Windows.Forms.Keys.Insert, "eaCondition.Insert"), _
                     New Deklarit.Practices.CompositeUI.UICommandDefinition("Update", Deklarit.Resources.Resources.toolUpdate, Site + ".Tasks", 1, Nothing, "eaCondition.Update"), _
                     New Deklarit.Practices.CompositeUI.UICommandDefinition("Delete", Deklarit.Resources.Resources.toolDelete, Site + ".Tasks", 2, System.Windows.Forms.Keys.Delete, "eaCondition.Delete"), _
                     New Deklarit.Practices.CompositeUI.UICommandDefinition("Copy", Deklarit.Resources.Resources.toolCopy, Site + ".Tasks", 12, Nothing, "eaCondition.Insert"), _
                     New Deklarit.Practices.CompositeUI.UICommandDefinition("Refresh", Deklarit.Resources.Resources.toolRefresh, Site + ".Tasks", 3, System.Windows.Forms.Keys.F5, "eaCondition.Select"), _
                     New Deklarit.Practices.CompositeUI.UICommandDefinition("FillAll", Deklarit.Resources.Resources.toolLoadAll, Site + ".Tasks", 9, System.Windows.Forms.Keys.F6, "eaCondition.Select"), _
                     New Deklarit.Practices.CompositeUI.UICommandDefinition("Print", Deklarit.Resources.Resources.toolPrint, Site + ".Tasks", 5, System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.P, "eaCondition.Select"), _
  New Deklarit.Practices.CompositeUI.UICommandDefinition("Export", Deklarit.Resources.Resources.toolExport, Site, False, True), _
                     New Deklarit.Practices.CompositeUI.UICommandDefinition("ExportExcel", Deklarit.Resources.Resources.toolExportExcel, Site + ".Export", 8, Nothing, "eaCondition.Select"), _
                     New Deklarit.Practices.CompositeUI.UICommandDefinition("eaAsset", "eaAsset", Site + ".Relationships", 11, Nothing, "eaAsset.Select"), _
                     New Deklarit.Practices.CompositeUI.UICommandDefinition("eaMobileMaintenance", "eaMobileMaintenance", Site + ".Relationships", 11, Nothing, "eaMobileMaintenance.Select") _
                    })

                ' Relationships is added after the array, with the same (site, False, True)
                ' overload that Export uses inside it. Its name matches the site suffix the two
                ' relationship entries above use.
                UICommandDefinitionContainer.Add(New Deklarit.Practices.CompositeUI.UICommandDefinition("Relationships", Deklarit.Resources.Resources.toolRelations, Site, False, True))

            End If
        End Sub
    End Class
End Namespace
