' Sets up the list-and-search work item for depreciation records. It passes the entity name to the
' generic base bound to eaDepreciationWorkWith, then registers one array of UI command
' definitions. Every permission string in that array starts with the same entity name, followed by
' an operation such as Select, Insert, Update or Delete.
Imports NetAdvantage.SmartParts
Imports Deklarit.Practices.CompositeUI
Imports Deklarit.Practices.CompositeUI.Constants
Imports Deklarit.Practices.CompositeUI.WorkItems

Namespace WorkItems

    Public Class eaDepreciationWorkWithWorkItem
        Inherits WorkWithWorkItemBase(Of eaDepreciationWorkWith)

#Region "Construtors"
        ''' <summary>
        ''' Construtor padrão
        ''' </summary>
        ''' <remarks></remarks>
        Public Sub New()
            ' This entity name must agree with the prefix of each permission string below.
            MyBase.New("eaDepreciation")

            ' Children name their parent by path. Tasks sits at Me.Site and its entries sit at
            ' Me.Site & ".Tasks". ExportExcel sits under the Export group at Me.Site & ".Export".
            ' Renaming a group therefore means editing those path strings too. Insert, Delete, F5,
            ' F6 and Ctrl+P are shortcuts, and an empty Nullable(Of Keys) gives no shortcut. Copy
            ' requires the Insert permission. View lists two entries separated by a semicolon, the
            ' second prefixed with "!".
            Me.UICommandDefinitionContainer.Add(New UICommandDefinition() _
                {New UICommandDefinition("Tasks", Deklarit.Resources.Resources.Tasks, Me.Site, True), _
                New UICommandDefinition("View", Deklarit.Resources.Resources.toolDisplay, Me.Site & ".Tasks", 15, New Nullable(Of Keys), "eaDepreciation.Select;!eaDepreciation.Update"), _
                New UICommandDefinition("Insert", Deklarit.Resources.Resources.toolInsert, Me.Site & ".Tasks", 0, Keys.Insert, "eaDepreciation.Insert"), _
                New UICommandDefinition("Update", Deklarit.Resources.Resources.toolUpdate, Me.Site & ".Tasks", 1, New Nullable(Of Keys), "eaDepreciation.Update"), _
                New UICommandDefinition("Delete", Deklarit.Resources.Resources.toolDelete, Me.Site & ".Tasks", 2, Keys.Delete, "eaDepreciation.Delete"), _
                New UICommandDefinition("Copy", Deklarit.Resources.Resources.toolCopy, Me.Site & ".Tasks", 12, New Nullable(Of Keys), "eaDepreciation.Insert"), _
                New UICommandDefinition("Refresh", Deklarit.Resources.Resources.toolRefresh, Me.Site & ".Tasks", 3, Keys.F5, "eaDepreciation.Select"), _
                New UICommandDefinition("FillAll", Deklarit.Resources.Resources.toolLoadAll, Me.Site & ".Tasks", 9, Keys.F6, "eaDepreciation.Select"), _
                New UICommandDefinition("Print", Deklarit.Resources.Resources.toolPrint, Me.Site & ".Tasks", 5, Keys.Control Or Keys.P, "eaDepreciation.Select"), _
                New UICommandDefinition("Export", Deklarit.Resources.Resources.toolExport, Me.Site, False, True, DeklaritMode.None), _
                 New UICommandDefinition("ExportExcel", Deklarit.Resources.Resources.toolExportExcel, Me.Site & ".Export", 8, New Nullable(Of Keys), "eaDepreciation.Select"), _
                New UICommandDefinition("Relationships", Deklarit.Resources.Resources.toolRelations, Me.Site, False, True, DeklaritMode.None)})
        End Sub
#End Region

    End Class

End Namespace
