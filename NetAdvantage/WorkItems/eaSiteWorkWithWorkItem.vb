' Defines the browse work item for eaSite, whose constructor fills the inherited command container
' with its toolbar layout. That layout has a Tasks group of record commands, an Export group with
' Excel export, and a Relationships group linking to eaLocation and eaMobileNewLocations. Each
' command names its parent by appending a group suffix to Site, and carries a permission string
' built from an entity name resource. Apart from the constructor, everything comes from
' WorkWithWorkItemBase.
Imports Deklarit.Practices.CompositeUI
Imports Deklarit.Practices.CompositeUI.WorkItems
Imports NetAdvantage.SmartParts
Imports Deklarit.Resources

Namespace WorkItems
Public Class eaSiteWorkWithWorkItem

    Inherits WorkWithWorkItemBase(Of eaSiteWorkWith)


    Public Sub New()
        ' The entity name passed to the base is also the prefix of every permission string below.
        MyBase.New(eaSiteName)

        With UICommandDefinitionContainer

            .Add(New UICommandDefinition("Tasks", Tasks, Site, True))
            ' The permission string joins two terms with a semicolon, the second prefixed by "!",
            ' and both are built from eaSiteName.
            .Add(New UICommandDefinition("View", toolDisplay, Site & ".Tasks", DeklaritRAD.Abstract.IDictionaryService.DefaultImages.ToolDisplay, Nothing, eaSiteName & ".Select;!" & eaSiteName & ".Update"))
            .Add(New UICommandDefinition("Insert", toolInsert, Site & ".Tasks", DeklaritRAD.Abstract.IDictionaryService.DefaultImages.ToolInsert, Keys.Insert, eaSiteName & ".Insert"))
            .Add(New UICommandDefinition("Update", toolUpdate, Site & ".Tasks", DeklaritRAD.Abstract.IDictionaryService.DefaultImages.ToolUpdate, Nothing, eaSiteName & ".Update"))
            .Add(New UICommandDefinition("Delete", toolDelete, Site & ".Tasks", DeklaritRAD.Abstract.IDictionaryService.DefaultImages.ToolDelete, Keys.Delete, eaSiteName & ".Delete"))
            ' Copy is gated by the Insert permission, the same one the Insert command uses.
            .Add(New UICommandDefinition("Copy", toolCopy, Site & ".Tasks", DeklaritRAD.Abstract.IDictionaryService.DefaultImages.ToolCopy, Nothing, eaSiteName & ".Insert"))
            .Add(New UICommandDefinition("Refresh", toolRefresh, Site & ".Tasks", DeklaritRAD.Abstract.IDictionaryService.DefaultImages.ToolRefresh, Keys.F5, eaSiteName & ".Select"))
            .Add(New UICommandDefinition("FillAll", toolLoadAll, Site & ".Tasks", DeklaritRAD.Abstract.IDictionaryService.DefaultImages.ToolLoadAll, Keys.F6, eaSiteName & ".Select"))
            ' Keys.Control Or Keys.P combines the modifier flag with the key, giving Ctrl+P as the
            ' shortcut.
            .Add(New UICommandDefinition("Print", toolPrint, Site & ".Tasks", DeklaritRAD.Abstract.IDictionaryService.DefaultImages.ToolPrint, Keys.Control Or Keys.P, eaSiteName & ".Select"))

            .Add(New UICommandDefinition("Export", toolExport, Site, False, True))
            .Add(New UICommandDefinition("ExportExcel", toolExportExcel, Site & ".Export", DeklaritRAD.Abstract.IDictionaryService.DefaultImages.ToolExportExcel, Nothing, eaSiteName & ".Select"))


            ' Relationship entries are gated by the related entity's own Select permission, not by
            ' eaSite's.
            .Add(New UICommandDefinition("eaLocation", eaLocationName, Site & ".Relationships", DeklaritRAD.Abstract.IDictionaryService.DefaultImages.ExpanderView2a, Nothing, eaLocationName & ".Select"))
            .Add(New UICommandDefinition("eaMobileNewLocations", eaMobileNewLocationsName, Site & ".Relationships", DeklaritRAD.Abstract.IDictionaryService.DefaultImages.ExpanderView2a, Nothing, eaMobileNewLocationsName & ".Select"))
            ' The group is added after its entries, which refer to it only through the Site &
            ' ".Relationships" path string.
            .Add(New UICommandDefinition("Relationships", toolRelations, Site, False, True))

        End With

    End Sub

End Class
End Namespace
