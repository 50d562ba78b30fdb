Option Strict Off

Imports Deklarit.Practices.CompositeUI.WorkItems
Imports System.Windows.Forms
Imports Deklarit.Practices.CompositeUI
Imports NetAdvantage.SmartParts

Namespace WorkItems
    ''' <summary>
    ''' Browse screen for eaTransaction records. It has the same commands as the selection list, plus
    ''' the Tasks group; like the selection list it adds no relationship under Relationships.
    ''' </summary>
    Public Class eaTransactionWorkWithWorkItem
        Inherits WorkWithWorkItemBase(Of eaTransactionWorkWith)

        Public Sub New()
            MyBase.New("eaTransaction")

            ' Tasks, Export and Relationships are groups. Every other entry names one of them as
            ' its parent via Site + ".Tasks" or ".Export".
            UICommandDefinitionContainer.Add( _
              New UICommandDefinition("Tasks", Deklarit.Resources.Resources.Tasks, Site, True), _
              New UICommandDefinition("View", Deklarit.Resources.Resources.toolDisplay, Site + ".Tasks", 15, Nothing, "eaTransaction.Select;!eaTransaction.Update"), _
              New UICommandDefinition("Insert", Deklarit.Resources.Resources.toolInsert, Site + ".Tasks", 0, Keys.Insert, "eaTransaction.Insert"), _
              New UICommandDefinition("Update", Deklarit.Resources.Resources.toolUpdate, Site + ".Tasks", 1, Nothing, "eaTransaction.Update"), _
              New UICommandDefinition("Delete", Deklarit.Resources.Resources.toolDelete, Site + ".Tasks", 2, Keys.Delete, "eaTransaction.Delete"), _
              New UICommandDefinition("Copy", Deklarit.Resources.Resources.toolCopy, Site + ".Tasks", 12, Nothing, "eaTransaction.Insert"), _
              New UICommandDefinition("Refresh", Deklarit.Resources.Resources.toolRefresh, Site + ".Tasks", 3, Keys.F5, "eaTransaction.Select"), _
              New UICommandDefinition("FillAll", Deklarit.Resources.Resources.toolLoadAll, Site + ".Tasks", 9, Keys.F6, "eaTransaction.Select"), _
              New UICommandDefinition("Print", Deklarit.Resources.Resources.toolPrint, Site + ".Tasks", 5, Keys.Control Or Keys.P, "eaTransaction.Select"), _
              New UICommandDefinition("Export", Deklarit.Resources.Resources.toolExport, Site, False, True, DeklaritMode.Normal), _
              New UICommandDefinition("ExportExcel", Deklarit.Resources.Resources.toolExportExcel, Site + ".Export", 8, Nothing, "eaTransaction.Select"), _
              New UICommandDefinition("Relationships", Deklarit.Resources.Resources.toolRelations, Site, False, True, DeklaritMode.Normal))
        End Sub
    End Class
End Namespace
