' Sets up the list-and-search work item for discrepancy statuses. The generic base is bound to
' eaDiscrepancyStatusWorkWith and given the entity name, then one array of command definitions is
' added. Besides the tasks and export groups, the array adds a link to related eaDiscrepancy
' records under the Relationships group.
Imports NetAdvantage.SmartParts
Imports Deklarit.Practices.CompositeUI
Imports Deklarit.Practices.CompositeUI.Constants
Imports Deklarit.Practices.CompositeUI.WorkItems

Namespace WorkItems

    Public Class eaDiscrepancyStatusWorkWithWorkItem
        Inherits WorkWithWorkItemBase(Of eaDiscrepancyStatusWorkWith)

#Region "Construtors"
        ''' <summary>
        ''' Construtor padrão
        ''' </summary>
        ''' <remarks></remarks>
        Public Sub New()
            ' This entity name must agree with the prefix of each eaDiscrepancyStatus permission
            ' string below.
            MyBase.New("eaDiscrepancyStatus")

            ' Paths tie each child to its group. Task entries use Me.Site & ".Tasks", ExportExcel
            ' uses ".Export" and the eaDiscrepancy link uses ".Relationships". These match the
            ' Tasks, Export and Relationships entries registered at Me.Site. The eaDiscrepancy
            ' entry takes a literal caption instead of a resource string, and it requires
            ' eaDiscrepancy.Select, the related entity's permission rather than this one's.
            Me.UICommandDefinitionContainer.Add(New UICommandDefinition() _
                {New UICommandDefinition("Tasks", Deklarit.Resources.Resources.Tasks, Me.Site, True), _
                New UICommandDefinition("View", Deklarit.Resources.Resources.toolDisplay, Me.Site & ".Tasks", 15, New Nullable(Of Keys), "eaDiscrepancyStatus.Select;!eaDiscrepancyStatus.Update"), _
                New UICommandDefinition("Insert", Deklarit.Resources.Resources.toolInsert, Me.Site & ".Tasks", 0, Keys.Insert, "eaDiscrepancyStatus.Insert"), _
                New UICommandDefinition("Update", Deklarit.Resources.Resources.toolUpdate, Me.Site & ".Tasks", 1, New Nullable(Of Keys), "eaDiscrepancyStatus.Update"), _
                New UICommandDefinition("Delete", Deklarit.Resources.Resources.toolDelete, Me.Site & ".Tasks", 2, Keys.Delete, "eaDiscrepancyStatus.Delete"), _
                New UICommandDefinition("Copy", Deklarit.Resources.Resources.toolCopy, Me.Site & ".Tasks", 12, New Nullable(Of Keys), "eaDiscrepancyStatus.Insert"), _
                New UICommandDefinition("Refresh", Deklarit.Resources.Resources.toolRefresh, Me.Site & ".Tasks", 3, Keys.F5, "eaDiscrepancyStatus.Select"), _
                New UICommandDefinition("FillAll", Deklarit.Resources.Resources.toolLoadAll, Me.Site & ".Tasks", 9, Keys.F6, "eaDiscrepancyStatus.Select"), _
                New UICommandDefinition("Print", Deklarit.Resources.Resources.toolPrint, Me.Site & ".Tasks", 5, Keys.Control Or Keys.P, "eaDiscrepancyStatus.Select"), _
                New UICommandDefinition("Export", Deklarit.Resources.Resources.toolExport, Me.Site, False, True, DeklaritMode.None), _
                 New UICommandDefinition("ExportExcel", Deklarit.Resources.Resources.toolExportExcel, Me.Site & ".Export", 8, New Nullable(Of Keys), "eaDiscrepancyStatus.Select"), _
                New UICommandDefinition("eaDiscrepancy", "eaDiscrepancy", Me.Site & ".Relationships", 11, New Nullable(Of Keys), "eaDiscrepancy.Select"), _
                New UICommandDefinition("Relationships", Deklarit.Resources.Resources.toolRelations, Me.Site, False, True, DeklaritMode.None)})
        End Sub
#End Region


    End Class

End Namespace
