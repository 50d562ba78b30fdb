' Defines a selection list work item for eaTransactionTypes, built from a filtered view and an
' optional unfiltered view. The parameterless constructor creates a new eaTransactionTypesWorkWith
' with CRUD commands on. The two-argument constructor supplies Nothing for the unfiltered view,
' and the three-argument constructor passes both views to SelectionListWorkItemBase. When
' addCrudCommands is True, it registers the record, export and relationships commands, including a
' link to eaTransaction. Their permissions are built from the STR_eaTransactionTypes constant.
Imports Deklarit.Practices.CompositeUI
Imports Deklarit.Practices.CompositeUI.Constants
Imports Deklarit.Practices.CompositeUI.UIElements
Imports Deklarit.Practices.CompositeUI.WorkItems
Imports NetAdvantage.SmartParts
Imports Deklarit.Resources

Namespace WorkItems
Public Class eaTransactionTypesSelectionListWorkItem
    Inherits SelectionListWorkItemBase
    ''' <summary>
    ''' Literal prefix for every permission below except the eaTransaction relationship entry.
    ''' </summary>
    Const STR_eaTransactionTypes As String = "eaTransactionTypes"

    Public Sub New()

        ' A fresh browse view serves as the filtered view, and CRUD commands are requested.
        Me.New(New eaTransactionTypesWorkWith(), True)

    End Sub

    Public Sub New(ByVal filteredView As Control, ByVal addCRUDCommands As Boolean)

        ' Delegates with no unfiltered view.
        Me.New(filteredView, Nothing, addCRUDCommands)

    End Sub


    Public Sub New(ByVal filteredView As Control, ByVal unfilteredView As Control, ByVal addCrudCommands As Boolean)

        ' Both views go to the base first; Site, used in the command paths, is read afterwards.
        MyBase.New(filteredView, unfilteredView)

        ' When False, the list carries no commands from this class.
        If addCrudCommands Then

            With UICommandDefinitionContainer

                ' Worked value: the View permission becomes
                ' "eaTransactionTypes.Select;!eaTransactionTypes.Update". The eaTransaction entry
                ' instead takes its text and its Select permission from the eaTransactionName
                ' resource, and it sits under Site & ".Relationships".
                .AddRange(New UICommandDefinition() _
                {
                              New UICommandDefinition("View", toolDisplay, Site & ".Tasks", DeklaritRAD.Abstract.IDictionaryService.DefaultImages.ToolDisplay, Nothing, STR_eaTransactionTypes & ".Select" & ";!" & STR_eaTransactionTypes & ".Update"),
                              New UICommandDefinition("Insert", toolInsert, Site & ".Tasks", DeklaritRAD.Abstract.IDictionaryService.DefaultImages.ToolInsert, Keys.Insert, STR_eaTransactionTypes & ".Insert"),
                              New UICommandDefinition("Update", toolUpdate, Site & ".Tasks", DeklaritRAD.Abstract.IDictionaryService.DefaultImages.ToolUpdate, Nothing, STR_eaTransactionTypes & ".Update"),
                              New UICommandDefinition("Delete", toolDelete, Site & ".Tasks", DeklaritRAD.Abstract.IDictionaryService.DefaultImages.ToolDelete, Keys.Delete, STR_eaTransactionTypes & ".Delete"),
                              New UICommandDefinition("Copy", toolCopy, Site & ".Tasks", DeklaritRAD.Abstract.IDictionaryService.DefaultImages.ToolCopy, Nothing, STR_eaTransactionTypes & ".Insert"),
                              New UICommandDefinition("Refresh", toolRefresh, Site & ".Tasks", DeklaritRAD.Abstract.IDictionaryService.DefaultImages.ToolRefresh, Keys.F5, STR_eaTransactionTypes & ".Select"),
                              New UICommandDefinition("FillAll", toolLoadAll, Site & ".Tasks", DeklaritRAD.Abstract.IDictionaryService.DefaultImages.ToolLoadAll, Keys.F6, STR_eaTransactionTypes & ".Select"),
                              New UICommandDefinition("Print", toolPrint, Site & ".Tasks", DeklaritRAD.Abstract.IDictionaryService.DefaultImages.ToolPrint, Keys.Control Or Keys.P, STR_eaTransactionTypes & ".Select"),
                              New UICommandDefinition("Export", toolExport, Site, False, True),
                              New UICommandDefinition("ExportExcel", toolExportExcel, Site & ".Export", DeklaritRAD.Abstract.IDictionaryService.DefaultImages.ToolExportExcel, Nothing, STR_eaTransactionTypes & ".Select"),
                              New UICommandDefinition("eaTransaction", eaTransactionName, Site & ".Relationships", DeklaritRAD.Abstract.IDictionaryService.DefaultImages.ExpanderView2a, Nothing, eaTransactionName & ".Select"),
         New UICommandDefinition("Relationships", toolRelations, Site, False, True)
                })

            End With

        End If

    End Sub

End Class
End Namespace
