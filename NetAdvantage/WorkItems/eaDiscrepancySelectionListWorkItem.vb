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
    Public Class eaDiscrepancySelectionListWorkItem
        Inherits Deklarit.Practices.CompositeUI.WorkItems.SelectionListWorkItemBase

#Region "Public Constructors"

        ''' <summary>
        ''' Construtor padrão
        ''' </summary>
        ''' <remarks></remarks>
        Public Sub New()
            ' Uses a new eaDiscrepancyWorkWith control as the filtered view and always asks for
            ' the full command set.
            Me.New(New eaDiscrepancyWorkWith, True)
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
            ' When addCrudCommands is False, no commands are registered at all, not even Export or
            ' Relationships.
            If addCrudCommands Then
                ' Each entry is identified by its first argument. The "Export" entry is the parent
                ' of "ExportExcel", whose parent path is Site & ".Export". Copy requires the
                ' Insert permission because it creates a new record. View pairs Select with
                ' "!eaDiscrepancy.Update", so keep it in step with the Update entry. An empty
                ' Nullable(Of Keys) means the command has no shortcut. The same list is repeated
                ' in eaDiscrepancyWorkWithWorkItem, so change both together.
                Me.UICommandDefinitionContainer.Add(New UICommandDefinition() _
                                                {New UICommandDefinition("View", Deklarit.Resources.Resources.toolDisplay, Site & ".Tasks", 15, New Nullable(Of Keys), "eaDiscrepancy.Select;!eaDiscrepancy.Update"), _
                                                New UICommandDefinition("Insert", Deklarit.Resources.Resources.toolInsert, Site & ".Tasks", 0, Keys.Insert, "eaDiscrepancy.Insert"), _
                                                New UICommandDefinition("Update", Deklarit.Resources.Resources.toolUpdate, Site & ".Tasks", 1, New Nullable(Of Keys), "eaDiscrepancy.Update"), _
                                                New UICommandDefinition("Delete", Deklarit.Resources.Resources.toolDelete, Site & ".Tasks", 2, Keys.Delete, "eaDiscrepancy.Delete"), _
                                                New UICommandDefinition("Copy", Deklarit.Resources.Resources.toolCopy, Site & ".Tasks", 12, New Nullable(Of Keys), "eaDiscrepancy.Insert"), _
                                                New UICommandDefinition("Refresh", Deklarit.Resources.Resources.toolRefresh, Site & ".Tasks", 3, Keys.F5, "eaDiscrepancy.Select"), _
                                                New UICommandDefinition("FillAll", Deklarit.Resources.Resources.toolLoadAll, Site & ".Tasks", 9, Keys.F6, "eaDiscrepancy.Select"), _
                                                New UICommandDefinition("Print", Deklarit.Resources.Resources.toolPrint, Site & ".Tasks", 5, Keys.Control Or Keys.P, "eaDiscrepancy.Select"), _
                                                New UICommandDefinition("Export", Deklarit.Resources.Resources.toolExport, Site, False, True, DeklaritMode.None), _
                                                New UICommandDefinition("ExportExcel", Deklarit.Resources.Resources.toolExportExcel, Site & ".Export", 8, New Nullable(Of Keys), "eaDiscrepancy.Select"), _
                                                New UICommandDefinition("Relationships", Deklarit.Resources.Resources.toolRelations, Site, False, True, DeklaritMode.None)})
            End If
        End Sub


#End Region

    End Class 'eaDiscrepancySelectionListWorkItem
End Namespace
