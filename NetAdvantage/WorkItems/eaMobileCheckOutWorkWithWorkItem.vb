' Builds the work item for eaMobileCheckOut on top of WorkWithWorkItemBase. Its constructor passes
' the entity name to the base and registers twelve command definitions at once. The definitions
' make a path tree rooted at Me.Site: a Tasks group holding eight task commands, an Export group
' holding Excel export, and a Relationships entry. Each leaf command names an eaMobileCheckOut
' operation in its last argument.
Option Explicit On 
Option Strict On
Imports Deklarit.Practices.CompositeUI
Imports Deklarit.Practices.CompositeUI.WorkItems
Imports Deklarit.Practices.CompositeUI.SmartParts
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinEditors
Imports Infragistics.Win.UltraWinMaskedEdit
Imports Microsoft.Practices.CompositeUI.Utility
Imports System.Windows.Forms
Imports NetAdvantage.SmartParts


Namespace WorkItems
    Public Class eaMobileCheckOutWorkWithWorkItem
        Inherits WorkWithWorkItemBase(Of eaMobileCheckOutWorkWith)
        Public Sub New()
            ' The "eaMobileCheckOut" name given here matches the prefix in every command string
            ' below, so keep them in step.
            MyBase.New("eaMobileCheckOut")
            ' Me.Site is used after MyBase.New returns, so with a site of "S", Delete lands at
            ' "S.Tasks" and ExportExcel at "S.Export". Copy repeats Insert's string. View combines
            ' Select with a negated Update, separated by a semicolon. Keys.Control Or Keys.P
            ' yields the Ctrl+P shortcut for Print.
            UICommandDefinitionContainer.Add(New UICommandDefinition() {New UICommandDefinition("Tasks", Deklarit.Resources.Resources.Tasks, Me.Site, True), New UICommandDefinition("View", Deklarit.Resources.Resources.toolDisplay, Me.Site & ".Tasks", 15, Nothing, "eaMobileCheckOut.Select;!eaMobileCheckOut.Update"), New UICommandDefinition("Insert", Deklarit.Resources.Resources.toolInsert, Me.Site & ".Tasks", 0, Keys.Insert, "eaMobileCheckOut.Insert"), New UICommandDefinition("Update", Deklarit.Resources.Resources.toolUpdate, Me.Site & ".Tasks", 1, Nothing, "eaMobileCheckOut.Update"), New UICommandDefinition("Delete", Deklarit.Resources.Resources.toolDelete, Me.Site & ".Tasks", 2, Keys.Delete, "eaMobileCheckOut.Delete"), New UICommandDefinition("Copy", Deklarit.Resources.Resources.toolCopy, Me.Site & ".Tasks", 12, Nothing, "eaMobileCheckOut.Insert"), New UICommandDefinition("Refresh", Deklarit.Resources.Resources.toolRefresh, Me.Site & ".Tasks", 3, Keys.F5, "eaMobileCheckOut.Select"), New UICommandDefinition("FillAll", Deklarit.Resources.Resources.toolLoadAll, Me.Site & ".Tasks", 9, Keys.F6, "eaMobileCheckOut.Select"), New UICommandDefinition("Print", Deklarit.Resources.Resources.toolPrint, Me.Site & ".Tasks", 5, Keys.Control Or Keys.P, "eaMobileCheckOut.Select"), New UICommandDefinition("Export", Deklarit.Resources.Resources.toolExport, Me.Site, False, True, DeklaritMode.WinForms), New UICommandDefinition("ExportExcel", Deklarit.Resources.Resources.toolExportExcel, Me.Site & ".Export", 8, Nothing, "eaMobileCheckOut.Select"), New UICommandDefinition("Relationships", Deklarit.Resources.Resources.toolRelations, Me.Site, False, True, DeklaritMode.WinForms)})
        End Sub
    End Class
End Namespace
