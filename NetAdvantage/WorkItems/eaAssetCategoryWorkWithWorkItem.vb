' Sets up the work-with work item for asset categories. The constructor passes the entity name to
' WorkWithWorkItemBase, typed on the eaAssetCategoryWorkWith view, and then unconditionally
' registers the Tasks entry and the task commands under it. It also adds export commands,
' relationship entries for eaAssetType and eaMobileNewAssetType, and the Relationships entry. All
' paths come from Me.Site as it stands when the constructor runs.
Imports Microsoft.Practices.CompositeUI
Imports Microsoft.Practices.CompositeUI.Services
Imports Microsoft.Practices.CompositeUI.SmartParts

Imports DeKlarit.Resources

Imports Deklarit.Practices.CompositeUI
Imports Deklarit.Practices.CompositeUI.WorkItems

Imports ZenlaRix

Imports NetAdvantage.SmartParts

Namespace WorkItems

    Public Class eaAssetCategoryWorkWithWorkItem
        Inherits WorkWithWorkItemBase(Of eaAssetCategoryWorkWith)


        Public Sub New()
            ' The name given here also prefixes the task permission strings below.
            MyBase.new("eaAssetCategory")

            ' This entry takes True instead of a position, shortcut and permission. Its path
            ' Me.Site + '.Tasks' is the site of the next eight entries.
            Me.UICommandDefinitionContainer.Add(New Deklarit.Practices.CompositeUI.UICommandDefinition("Tasks", Deklarit.Resources.Resources.Tasks, Me.Site, True))
            ' View is the only entry whose permission string has two parts, Select and an
            ' '!'-prefixed Update.
            Me.UICommandDefinitionContainer.Add(New Deklarit.Practices.CompositeUI.UICommandDefinition("View", Deklarit.Resources.Resources.toolDisplay, Me.Site + ".Tasks", PositionsDefaultForm.Tasks_View, Nothing, "eaAssetCategory.Select;!eaAssetCategory.Update"))
            Me.UICommandDefinitionContainer.Add(New Deklarit.Practices.CompositeUI.UICommandDefinition("Insert", Deklarit.Resources.Resources.toolInsert, Me.Site + ".Tasks", PositionsDefaultForm.Tasks_New, System.Windows.Forms.Keys.Insert, "eaAssetCategory.Insert"))
            Me.UICommandDefinitionContainer.Add(New Deklarit.Practices.CompositeUI.UICommandDefinition("Update", Deklarit.Resources.Resources.toolUpdate, Me.Site + ".Tasks", PositionsDefaultForm.Tasks_Update, Nothing, "eaAssetCategory.Update"))
            Me.UICommandDefinitionContainer.Add(New Deklarit.Practices.CompositeUI.UICommandDefinition("Delete", Deklarit.Resources.Resources.toolDelete, Me.Site + ".Tasks", PositionsDefaultForm.Tasks_Delete, System.Windows.Forms.Keys.Delete, "eaAssetCategory.Delete"))
            ' Copy reuses the Insert permission.
            Me.UICommandDefinitionContainer.Add(New Deklarit.Practices.CompositeUI.UICommandDefinition("Copy", Deklarit.Resources.Resources.toolCopy, Me.Site + ".Tasks", PositionsDefaultForm.Tasks_Copy, Nothing, "eaAssetCategory.Insert"))
            Me.UICommandDefinitionContainer.Add(New Deklarit.Practices.CompositeUI.UICommandDefinition("Refresh", Deklarit.Resources.Resources.toolRefresh, Me.Site + ".Tasks", PositionsDefaultForm.Tasks_Refresh, System.Windows.Forms.Keys.F5, "eaAssetCategory.Select"))
            Me.UICommandDefinitionContainer.Add(New Deklarit.Practices.CompositeUI.UICommandDefinition("FillAll", Deklarit.Resources.Resources.toolLoadAll, Me.Site + ".Tasks", PositionsDefaultForm.Tasks_FillAll, System.Windows.Forms.Keys.F6, "eaAssetCategory.Select"))
            ' Refresh (F5), FillAll (F6) and Print (Ctrl+P, built as Keys.Control Or Keys.P) each
            ' require only Select.
            Me.UICommandDefinitionContainer.Add(New Deklarit.Practices.CompositeUI.UICommandDefinition("Print", Deklarit.Resources.Resources.toolPrint, Me.Site + ".Tasks", PositionsDefaultForm.Tasks_Print, System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.P, "eaAssetCategory.Select"))
            Me.UICommandDefinitionContainer.Add(New Deklarit.Practices.CompositeUI.UICommandDefinition("Export", Deklarit.Resources.Resources.toolExport, Me.Site, PositionsDefaultForm.Tasks_Export))
            ' ExportExcel is placed at Me.Site + '.Export', the path formed by the Export entry
            ' above, and requires Select. Export itself has no permission.
            Me.UICommandDefinitionContainer.Add(New Deklarit.Practices.CompositeUI.UICommandDefinition("ExportExcel", Deklarit.Resources.Resources.toolExportExcel, Me.Site + ".Export", PositionsDefaultForm.Tasks_Export_Excel, Nothing, "eaAssetCategory.Select"))
            
            
                ' These relationship entries use their literal names as both key and text. They
                ' are gated by the related entity's Select permission rather than by an
                ' eaAssetCategory permission.
                Me.UICommandDefinitionContainer.Add(New Deklarit.Practices.CompositeUI.UICommandDefinition("eaAssetType", "eaAssetType", Me.Site + ".Relationships", PositionsDefaultForm.Relationships_New, Nothing, "eaAssetType.Select"))
                Me.UICommandDefinitionContainer.Add(New Deklarit.Practices.CompositeUI.UICommandDefinition("eaMobileNewAssetType", "eaMobileNewAssetType", Me.Site + ".Relationships", PositionsDefaultForm.Relationships_New, Nothing, "eaMobileNewAssetType.Select"))


            ' Relationships is registered after the two entries placed at its '.Relationships'
            ' path.
            Me.UICommandDefinitionContainer.Add(New Deklarit.Practices.CompositeUI.UICommandDefinition("Relationships", Deklarit.Resources.Resources.toolRelations, Me.Site, PositionsDefaultForm.Relationships))

        End Sub

    End Class

End Namespace
