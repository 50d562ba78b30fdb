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
    ''' Browse screen for eaLocation records. It has the same commands as the selection list, plus
    ''' the Tasks group.
    ''' </summary>
    Public Class eaLocationWorkWithWorkItem
        Inherits WorkWithWorkItemBase(Of eaLocationWorkWith)

        ''' <summary>
        ''' Builds this screen's whole command set in one Add call, after the base constructor has
        ''' run, because every definition reads the inherited Site. A child's parent text is Site, a
        ''' dot and a group's first argument, for example "Export" and Site + ".Export". Renaming a
        ''' group therefore means changing that suffix in each of its children too. Shortcut keys
        ''' are Windows Forms Keys values, and Print joins the Control modifier with P through a
        ''' bitwise Or, giving Ctrl+P.
        ''' </summary>
        Public Sub New()
            ' The entity name passed here also starts the last string of each of this entity's own
            ' commands, such as "eaLocation.Insert", so the two must change together. Copy reuses
            ' the Insert string. Refresh, FillAll, Print and ExportExcel all share the Select
            ' string. View is the only entry whose string has two parts split by a semicolon, with
            ' the second part marked by "!". The eaAsset and eaDiscrepancy entries use their own
            ' entity's Select string instead, and both pass 11.
            MyBase.New("eaLocation")

            ' Tasks, Export and Relationships are groups. Every other entry names one of them as
            ' its parent via Site + ".Tasks", ".Export" or ".Relationships".
            UICommandDefinitionContainer.Add( _
              New UICommandDefinition("Tasks", Deklarit.Resources.Resources.Tasks, Site, True), _
              New UICommandDefinition("View", Deklarit.Resources.Resources.toolDisplay, Site + ".Tasks", 15, Nothing, "eaLocation.Select;!eaLocation.Update"), _
              New UICommandDefinition("Insert", Deklarit.Resources.Resources.toolInsert, Site + ".Tasks", 0, Keys.Insert, "eaLocation.Insert"), _
              New UICommandDefinition("Update", Deklarit.Resources.Resources.toolUpdate, Site + ".Tasks", 1, Nothing, "eaLocation.Update"), _
              New UICommandDefinition("Delete", Deklarit.Resources.Resources.toolDelete, Site + ".Tasks", 2, Keys.Delete, "eaLocation.Delete"), _
              New UICommandDefinition("Copy", Deklarit.Resources.Resources.toolCopy, Site + ".Tasks", 12, Nothing, "eaLocation.Insert"), _
              New UICommandDefinition("Refresh", Deklarit.Resources.Resources.toolRefresh, Site + ".Tasks", 3, Keys.F5, "eaLocation.Select"), _
              New UICommandDefinition("FillAll", Deklarit.Resources.Resources.toolLoadAll, Site + ".Tasks", 9, Keys.F6, "eaLocation.Select"), _
              New UICommandDefinition("Print", Deklarit.Resources.Resources.toolPrint, Site + ".Tasks", 5, Keys.Control Or Keys.P, "eaLocation.Select"), _
              New UICommandDefinition("Export", Deklarit.Resources.Resources.toolExport, Site, False, True, DeklaritMode.Normal), _
              New UICommandDefinition("ExportExcel", Deklarit.Resources.Resources.toolExportExcel, Site + ".Export", 8, Nothing, "eaLocation.Select"), _
              New UICommandDefinition("eaAsset", "eaAsset", Site + ".Relationships", 11, Nothing, "eaAsset.Select"), _
              New UICommandDefinition("eaDiscrepancy", "eaDiscrepancy", Site + ".Relationships", 11, Nothing, "eaDiscrepancy.Select"), _
              New UICommandDefinition("Relationships", Deklarit.Resources.Resources.toolRelations, Site, False, True, DeklaritMode.Normal))
        End Sub
    End Class
End Namespace
