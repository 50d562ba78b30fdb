Imports Deklarit.Practices.CompositeUI
Imports Deklarit.Practices.CompositeUI.WorkItems
Imports Deklarit.Resources

Namespace WorkItems
''' <summary>
''' List screen of a data provider (the read-only s and vw lists). The provider's user control is
''' the list, and its tool bar holds only the commands that the user control's local command
''' handlers answer: Refresh, FillAll and Print under Tasks, ExportExcel under Export. There is no
''' Insert, Update or Delete, because a data provider is never edited. Every command checks the
''' provider's Select permission, named by the provider's name as MainWorkItem's menu entry names
''' it.
''' </summary>
Public Class DataProviderWorkWithWorkItem(Of TUserControl As {Control, New})

    Inherits WorkWithWorkItemBase(Of TUserControl)


    Public Sub New(ByVal providerName As String)
        MyBase.New(providerName)

        With UICommandDefinitionContainer

            .Add(New UICommandDefinition("Tasks", Tasks, Site, True))
            .Add(New UICommandDefinition("Refresh", toolRefresh, Site & ".Tasks", DeklaritRAD.Abstract.IDictionaryService.DefaultImages.ToolRefresh, Keys.F5, providerName & ".Select"))
            ' FillAll loads every row at once, where Refresh loads the first page.
            .Add(New UICommandDefinition("FillAll", toolLoadAll, Site & ".Tasks", DeklaritRAD.Abstract.IDictionaryService.DefaultImages.ToolLoadAll, Keys.F6, providerName & ".Select"))
            .Add(New UICommandDefinition("Print", toolPrint, Site & ".Tasks", DeklaritRAD.Abstract.IDictionaryService.DefaultImages.ToolPrint, Keys.Control Or Keys.P, providerName & ".Select"))

            .Add(New UICommandDefinition("Export", toolExport, Site, False, True))
            .Add(New UICommandDefinition("ExportExcel", toolExportExcel, Site & ".Export", DeklaritRAD.Abstract.IDictionaryService.DefaultImages.ToolExportExcel, Nothing, providerName & ".Select"))

        End With

    End Sub

End Class
End Namespace
