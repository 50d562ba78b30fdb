' Defines the browse work item for eaTransactionTypes, whose constructor registers the full
' toolbar in the inherited command container. It adds a Tasks group of record commands, an Export
' group with Excel export, and a Relationships group holding a link to eaTransaction. Each entry
' locates its parent by appending a group suffix to Site, and permissions are built from the
' eaTransactionTypesName resource. All other behaviour comes from WorkWithWorkItemBase.
Imports Deklarit.Practices.CompositeUI
Imports Deklarit.Practices.CompositeUI.WorkItems
Imports NetAdvantage.SmartParts
Imports Deklarit.Resources

Namespace WorkItems
Public Class eaTransactionTypesWorkWithWorkItem

    Inherits WorkWithWorkItemBase(Of eaTransactionTypesWorkWith)


    Public Sub New()
        ' The name given to the base also prefixes every permission string in this constructor.
        MyBase.New(eaTransactionTypesName)

        With UICommandDefinitionContainer

            .Add(New UICommandDefinition("Tasks", Tasks, Site, True))
            ' Two permission terms are joined by a semicolon, the second marked with "!", both
            ' derived from eaTransactionTypesName.
            .Add(New UICommandDefinition("View", toolDisplay, Site & ".Tasks", DeklaritRAD.Abstract.IDictionaryService.DefaultImages.ToolDisplay, Nothing, eaTransactionTypesName & ".Select;!" & eaTransactionTypesName & ".Update"))
            .Add(New UICommandDefinition("Insert", toolInsert, Site & ".Tasks", DeklaritRAD.Abstract.IDictionaryService.DefaultImages.ToolInsert, Keys.Insert, eaTransactionTypesName & ".Insert"))
            .Add(New UICommandDefinition("Update", toolUpdate, Site & ".Tasks", DeklaritRAD.Abstract.IDictionaryService.DefaultImages.ToolUpdate, Nothing, eaTransactionTypesName & ".Update"))
            .Add(New UICommandDefinition("Delete", toolDelete, Site & ".Tasks", DeklaritRAD.Abstract.IDictionaryService.DefaultImages.ToolDelete, Keys.Delete, eaTransactionTypesName & ".Delete"))
            ' Copy shares the Insert permission with the Insert command.
            .Add(New UICommandDefinition("Copy", toolCopy, Site & ".Tasks", DeklaritRAD.Abstract.IDictionaryService.DefaultImages.ToolCopy, Nothing, eaTransactionTypesName & ".Insert"))
            .Add(New UICommandDefinition("Refresh", toolRefresh, Site & ".Tasks", DeklaritRAD.Abstract.IDictionaryService.DefaultImages.ToolRefresh, Keys.F5, eaTransactionTypesName & ".Select"))
            .Add(New UICommandDefinition("FillAll", toolLoadAll, Site & ".Tasks", DeklaritRAD.Abstract.IDictionaryService.DefaultImages.ToolLoadAll, Keys.F6, eaTransactionTypesName & ".Select"))
            ' The shortcut combines the Control modifier flag with P, giving Ctrl+P.
            .Add(New UICommandDefinition("Print", toolPrint, Site & ".Tasks", DeklaritRAD.Abstract.IDictionaryService.DefaultImages.ToolPrint, Keys.Control Or Keys.P, eaTransactionTypesName & ".Select"))

            .Add(New UICommandDefinition("Export", toolExport, Site, False, True))
            .Add(New UICommandDefinition("ExportExcel", toolExportExcel, Site & ".Export", DeklaritRAD.Abstract.IDictionaryService.DefaultImages.ToolExportExcel, Nothing, eaTransactionTypesName & ".Select"))


            ' The relationship link is gated by eaTransaction's Select permission, taken from
            ' eaTransactionName.
            .Add(New UICommandDefinition("eaTransaction", eaTransactionName, Site & ".Relationships", DeklaritRAD.Abstract.IDictionaryService.DefaultImages.ExpanderView2a, Nothing, eaTransactionName & ".Select"))
            ' The group entry comes after its child, which names it only through the Site &
            ' ".Relationships" string.
            .Add(New UICommandDefinition("Relationships", toolRelations, Site, False, True))

        End With

    End Sub

End Class
End Namespace
