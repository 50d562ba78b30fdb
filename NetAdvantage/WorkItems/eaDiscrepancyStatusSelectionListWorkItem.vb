Imports Microsoft.Practices.CompositeUI.Commands
Imports NetAdvantage.WorkItems
Imports Deklarit.Practices.CompositeUI
Imports Deklarit.Practices.CompositeUI.WorkItems
Imports Deklarit.Practices.CompositeUI.Constants
Imports System.Windows.Forms
Imports Deklarit.Resources
Imports NetAdvantage.SmartParts

Namespace WorkItems

    ''' <summary>
    ''' Controle para visualizar os dados e filtrá-los. A barra lateral possui diversas opções de filtros que serão ativados conforme
    ''' preenchidos
    ''' </summary>
    ''' <remarks></remarks>
    Public Class eaDiscrepancyStatusSelectionListWorkItem
        Inherits Deklarit.Practices.CompositeUI.WorkItems.SelectionListWorkItemBase

#Region "Public Constructors"

        ''' <summary>
        ''' Construtor padrão
        ''' </summary>
        ''' <remarks></remarks>
        Public Sub New()
            ' Uses a new eaDiscrepancyStatusWorkWith control as the filtered view and always asks
            ' for the full command set.
            Me.New(New eaDiscrepancyStatusWorkWith, True)
        End Sub

        ''' <summary>
        ''' Construtor que recebe um controle filtrado e uma opção para adição ou não dos comandos CRUD
        ''' </summary>
        ''' <param name="filteredView"></param>
        ''' <param name="addCRUDCommands"></param>
        ''' <remarks></remarks>
        Public Sub New(ByVal filteredView As Control, ByVal addCRUDCommands As Boolean)
            ' Passes Nothing as the unfiltered view, so the base receives only the filtered
            ' control.
            Me.New(filteredView, Nothing, addCRUDCommands)
        End Sub

        ''' <summary>
        ''' Construtor que recebe um controle filtrado, um controle não filtrado e uma opção para adição ou não dos comandos CRUD
        ''' </summary>
        ''' <param name="filteredView"></param>
        ''' <param name="unfilteredView"></param>
        ''' <param name="addCRUDCommands"></param>
        ''' <remarks></remarks>
        Public Sub New(ByVal filteredView As Control, ByVal unfilteredView As Control, ByVal addCrudCommands As Boolean)

            ' Site is read only after the base constructor has run, because every parent path
            ' below is built from it.
            MyBase.New(filteredView, unfilteredView)
            ' When addCrudCommands is False, no commands are registered, and this includes the
            ' link to related discrepancies.
            If addCrudCommands Then
                ' Copy requires Insert, and View pairs Select with a negated Update. The
                ' "eaDiscrepancy" entry sits under Site & ".Relationships" and is gated by
                ' eaDiscrepancy.Select, not by a status permission, so a user who can see statuses
                ' may still lack it. "ExportExcel" sits under the "Export" entry. The list must
                ' stay identical to eaDiscrepancyStatusWorkWithWorkItem, apart from the Tasks
                ' entry.
                Me.UICommandDefinitionContainer.Add(New UICommandDefinition() _
                                                {New UICommandDefinition("View", Deklarit.Resources.Resources.toolDisplay, Site & ".Tasks", 15, New Nullable(Of Keys), "eaDiscrepancyStatus.Select;!eaDiscrepancyStatus.Update"), _
                                                New UICommandDefinition("Insert", Deklarit.Resources.Resources.toolInsert, Site & ".Tasks", 0, Keys.Insert, "eaDiscrepancyStatus.Insert"), _
                                                New UICommandDefinition("Update", Deklarit.Resources.Resources.toolUpdate, Site & ".Tasks", 1, New Nullable(Of Keys), "eaDiscrepancyStatus.Update"), _
                                                New UICommandDefinition("Delete", Deklarit.Resources.Resources.toolDelete, Site & ".Tasks", 2, Keys.Delete, "eaDiscrepancyStatus.Delete"), _
                                                New UICommandDefinition("Copy", Deklarit.Resources.Resources.toolCopy, Site & ".Tasks", 12, New Nullable(Of Keys), "eaDiscrepancyStatus.Insert"), _
                                                New UICommandDefinition("Refresh", Deklarit.Resources.Resources.toolRefresh, Site & ".Tasks", 3, Keys.F5, "eaDiscrepancyStatus.Select"), _
                                                New UICommandDefinition("FillAll", Deklarit.Resources.Resources.toolLoadAll, Site & ".Tasks", 9, Keys.F6, "eaDiscrepancyStatus.Select"), _
                                                New UICommandDefinition("Print", Deklarit.Resources.Resources.toolPrint, Site & ".Tasks", 5, Keys.Control Or Keys.P, "eaDiscrepancyStatus.Select"), _
                                                New UICommandDefinition("Export", Deklarit.Resources.Resources.toolExport, Site, False, True, DeklaritMode.None), _
                                                New UICommandDefinition("ExportExcel", Deklarit.Resources.Resources.toolExportExcel, Site & ".Export", 8, New Nullable(Of Keys), "eaDiscrepancyStatus.Select"), _
                                                New UICommandDefinition("eaDiscrepancy", "eaDiscrepancy", Site & ".Relationships", 11, New Nullable(Of Keys), "eaDiscrepancy.Select"), _
                                                New UICommandDefinition("Relationships", Deklarit.Resources.Resources.toolRelations, Site, False, True, DeklaritMode.None)})
            End If
        End Sub


#End Region

    End Class 'eaDiscrepancyStatusSelectionListWorkItem
End Namespace
