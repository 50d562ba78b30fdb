Option Strict Off

Imports Deklarit.Practices.CompositeUI.WorkItems
Imports System.Windows.Forms
Imports Deklarit.Practices.CompositeUI.SmartParts
Imports Microsoft.Practices.CompositeUI.Commands
Imports Deklarit.Practices.CompositeUI
Imports Microsoft.Practices.CompositeUI.WinForms
Imports NetAdvantage.SmartParts

Namespace WorkItems
    ''' <summary>
    ''' Browse screen for eaDiscrepancy records. Every command is registered with a permission name
    ''' made from the entity name and an action.
    ''' </summary>
    Public Class eaDiscrepancyWorkWithWorkItem
        Inherits WorkWithWorkItemBase(Of eaDiscrepancyWorkWith)

        Public Sub New()
            MyBase.New("eaDiscrepancy")

            ' Tasks, Export and Relationships are groups. The other entries name their parent by
            ' path: Site + ".Tasks" or Site + ".Export". Group ids must match those suffixes.
            UICommandDefinitionContainer.Add( _
              New UICommandDefinition("Tasks", Deklarit.Resources.Resources.Tasks, Site, True), _
              New UICommandDefinition("View", Deklarit.Resources.Resources.toolDisplay, Site + ".Tasks", 15, Nothing, "eaDiscrepancy.Select;!eaDiscrepancy.Update"), _
              New UICommandDefinition("Insert", Deklarit.Resources.Resources.toolInsert, Site + ".Tasks", 0, Keys.Insert, "eaDiscrepancy.Insert"), _
              New UICommandDefinition("Update", Deklarit.Resources.Resources.toolUpdate, Site + ".Tasks", 1, Nothing, "eaDiscrepancy.Update"), _
              New UICommandDefinition("Delete", Deklarit.Resources.Resources.toolDelete, Site + ".Tasks", 2, Keys.Delete, "eaDiscrepancy.Delete"), _
              New UICommandDefinition("Copy", Deklarit.Resources.Resources.toolCopy, Site + ".Tasks", 12, Nothing, "eaDiscrepancy.Insert"), _
              New UICommandDefinition("Refresh", Deklarit.Resources.Resources.toolRefresh, Site + ".Tasks", 3, Keys.F5, "eaDiscrepancy.Select"), _
              New UICommandDefinition("FillAll", Deklarit.Resources.Resources.toolLoadAll, Site + ".Tasks", 9, Keys.F6, "eaDiscrepancy.Select"), _
              New UICommandDefinition("Print", Deklarit.Resources.Resources.toolPrint, Site + ".Tasks", 5, Keys.Control Or Keys.P, "eaDiscrepancy.Select"), _
              New UICommandDefinition("Export", Deklarit.Resources.Resources.toolExport, Site, False, True, DeklaritMode.Normal), _
              New UICommandDefinition("ExportExcel", Deklarit.Resources.Resources.toolExportExcel, Site + ".Export", 8, Nothing, "eaDiscrepancy.Select"), _
              New UICommandDefinition("Relationships", Deklarit.Resources.Resources.toolRelations, Site, False, True, DeklaritMode.Normal))
        End Sub
    End Class
End Namespace
