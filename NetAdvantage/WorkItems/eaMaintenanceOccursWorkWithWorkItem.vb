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
    ''' Browse screen for eaMaintenanceOccurs records. It has the selection list's commands plus the
    ''' Tasks group.
    ''' </summary>
    Public Class eaMaintenanceOccursWorkWithWorkItem
        Inherits WorkWithWorkItemBase(Of eaMaintenanceOccursWorkWith)

        ''' <summary>
        ''' Registers every command for this screen in a single Add call, which must follow the base
        ''' constructor because each definition uses the inherited Site. Children are tied to a
        ''' group only by text, joining Site with a dot and that group's first argument, as in
        ''' "Tasks" and Site + ".Tasks". A renamed group leaves its children without a matching
        ''' parent unless their suffixes change as well. Print's shortcut is Keys.Control combined
        ''' with Keys.P by a bitwise Or, which gives Ctrl+P.
        ''' </summary>
        Public Sub New()
            ' This entity name reappears as the prefix of each of its own commands' last strings,
            ' such as "eaMaintenanceOccurs.Delete", so changing it here means editing those
            ' strings too. Copy carries the same string as Insert. Refresh, FillAll, Print and
            ' ExportExcel all carry the Select string. View alone pairs the Select string with a
            ' "!"-marked Update string, separated by a semicolon. The only Relationships child,
            ' eaMaintenance, uses the Select string of eaMaintenance rather than this entity's.
            MyBase.New("eaMaintenanceOccurs")

            ' Tasks, Export and Relationships are groups. Other entries name one as their parent
            ' via Site + ".Tasks", ".Export" or ".Relationships".
            UICommandDefinitionContainer.Add( _
              New UICommandDefinition("Tasks", Deklarit.Resources.Resources.Tasks, Site, True), _
              New UICommandDefinition("View", Deklarit.Resources.Resources.toolDisplay, Site + ".Tasks", 15, Nothing, "eaMaintenanceOccurs.Select;!eaMaintenanceOccurs.Update"), _
              New UICommandDefinition("Insert", Deklarit.Resources.Resources.toolInsert, Site + ".Tasks", 0, Keys.Insert, "eaMaintenanceOccurs.Insert"), _
              New UICommandDefinition("Update", Deklarit.Resources.Resources.toolUpdate, Site + ".Tasks", 1, Nothing, "eaMaintenanceOccurs.Update"), _
              New UICommandDefinition("Delete", Deklarit.Resources.Resources.toolDelete, Site + ".Tasks", 2, Keys.Delete, "eaMaintenanceOccurs.Delete"), _
              New UICommandDefinition("Copy", Deklarit.Resources.Resources.toolCopy, Site + ".Tasks", 12, Nothing, "eaMaintenanceOccurs.Insert"), _
              New UICommandDefinition("Refresh", Deklarit.Resources.Resources.toolRefresh, Site + ".Tasks", 3, Keys.F5, "eaMaintenanceOccurs.Select"), _
              New UICommandDefinition("FillAll", Deklarit.Resources.Resources.toolLoadAll, Site + ".Tasks", 9, Keys.F6, "eaMaintenanceOccurs.Select"), _
              New UICommandDefinition("Print", Deklarit.Resources.Resources.toolPrint, Site + ".Tasks", 5, Keys.Control Or Keys.P, "eaMaintenanceOccurs.Select"), _
              New UICommandDefinition("Export", Deklarit.Resources.Resources.toolExport, Site, False, True, DeklaritMode.Normal), _
              New UICommandDefinition("ExportExcel", Deklarit.Resources.Resources.toolExportExcel, Site + ".Export", 8, Nothing, "eaMaintenanceOccurs.Select"), _
              New UICommandDefinition("eaMaintenance", "eaMaintenance", Site + ".Relationships", 11, Nothing, "eaMaintenance.Select"), _
              New UICommandDefinition("Relationships", Deklarit.Resources.Resources.toolRelations, Site, False, True, DeklaritMode.Normal))
        End Sub
    End Class
End Namespace
