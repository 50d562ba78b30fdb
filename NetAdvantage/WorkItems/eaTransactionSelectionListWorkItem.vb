' Defines a selection list work item for eaTransaction, built from a filtered view and an optional
' unfiltered view. Three constructors chain into one. The parameterless one creates a new
' eaTransactionWorkWith and asks for CRUD commands. The two-argument one passes Nothing as the
' unfiltered view, and the three-argument one hands both views to SelectionListWorkItemBase.
' Record, export and relationships commands are registered only when addCrudCommands is True, with
' permissions built from the STR_eaTransaction constant.
Imports Deklarit.Practices.CompositeUI
Imports Deklarit.Practices.CompositeUI.Constants
Imports Deklarit.Practices.CompositeUI.UIElements
Imports Deklarit.Practices.CompositeUI.WorkItems
Imports NetAdvantage.SmartParts
Imports Deklarit.Resources

Namespace WorkItems
Public Class eaTransactionSelectionListWorkItem
    Inherits SelectionListWorkItemBase
    ''' <summary>
    ''' Literal entity name used as the permission prefix; for example, Insert needs
    ''' "eaTransaction.Insert".
    ''' </summary>
    Const STR_eaTransaction As String = "eaTransaction"

    Public Sub New()

        ' Default path: a fresh browse view as the filtered view, with CRUD commands turned on.
        Me.New(New eaTransactionWorkWith(), True)

    End Sub

    Public Sub New(ByVal filteredView As Control, ByVal addCRUDCommands As Boolean)

        ' No unfiltered view is supplied through this overload.
        Me.New(filteredView, Nothing, addCRUDCommands)

    End Sub


    Public Sub New(ByVal filteredView As Control, ByVal unfilteredView As Control, ByVal addCrudCommands As Boolean)

        ' Site, which every command path below is built from, is read only after this base
        ' constructor has run.
        MyBase.New(filteredView, unfilteredView)

        ' With False, this class adds no commands at all.
        If addCrudCommands Then

            With UICommandDefinitionContainer

                ' All entries go in as one array through AddRange. Worked value: the View
                ' permission becomes "eaTransaction.Select;!eaTransaction.Update", and Copy reuses
                ' "eaTransaction.Insert".
                .AddRange(New UICommandDefinition() _
                {
                              New UICommandDefinition("View", toolDisplay, Site & ".Tasks", DeklaritRAD.Abstract.IDictionaryService.DefaultImages.ToolDisplay, Nothing, STR_eaTransaction & ".Select" & ";!" & STR_eaTransaction & ".Update"),
                              New UICommandDefinition("Insert", toolInsert, Site & ".Tasks", DeklaritRAD.Abstract.IDictionaryService.DefaultImages.ToolInsert, Keys.Insert, STR_eaTransaction & ".Insert"),
                              New UICommandDefinition("Update", toolUpdate, Site & ".Tasks", DeklaritRAD.Abstract.IDictionaryService.DefaultImages.ToolUpdate, Nothing, STR_eaTransaction & ".Update"),
                              New UICommandDefinition("Delete", toolDelete, Site & ".Tasks", DeklaritRAD.Abstract.IDictionaryService.DefaultImages.ToolDelete, Keys.Delete, STR_eaTransaction & ".Delete"),
                              New UICommandDefinition("Copy", toolCopy, Site & ".Tasks", DeklaritRAD.Abstract.IDictionaryService.DefaultImages.ToolCopy, Nothing, STR_eaTransaction & ".Insert"),
                              New UICommandDefinition("Refresh", toolRefresh, Site & ".Tasks", DeklaritRAD.Abstract.IDictionaryService.DefaultImages.ToolRefresh, Keys.F5, STR_eaTransaction & ".Select"),
                              New UICommandDefinition("FillAll", toolLoadAll, Site & ".Tasks", DeklaritRAD.Abstract.IDictionaryService.DefaultImages.ToolLoadAll, Keys.F6, STR_eaTransaction & ".Select"),
                              New UICommandDefinition("Print", toolPrint, Site & ".Tasks", DeklaritRAD.Abstract.IDictionaryService.DefaultImages.ToolPrint, Keys.Control Or Keys.P, STR_eaTransaction & ".Select"),
                              New UICommandDefinition("Export", toolExport, Site, False, True),
                              New UICommandDefinition("ExportExcel", toolExportExcel, Site & ".Export", DeklaritRAD.Abstract.IDictionaryService.DefaultImages.ToolExportExcel, Nothing, STR_eaTransaction & ".Select"),
         New UICommandDefinition("Relationships", toolRelations, Site, False, True)
                })

            End With

        End If

    End Sub

End Class
End Namespace
