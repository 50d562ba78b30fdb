' Sets up the work-with work item for eaCondition records by registering a fixed tree of UI
' command definitions when the object is constructed. The base class is bound to the eaCondition
' site name, and every parent path below is built from Me.Site, so all entries hang beneath this
' work item's own site. The entries form three groups: Tasks for record operations, Export for the
' Excel export, and Relationships for moving to eaAsset and eaMobileMaintenance.
Imports System.Data
Imports System.Windows.Forms
Imports Deklarit.EnterpriseAssets
Imports ZenlaRix
Imports Deklarit.Practices.CompositeUI
Imports Deklarit.Practices.CompositeUI.DeklaritWinForms
Imports Deklarit.Practices.CompositeUI.WorkItems
Imports NetAdvantage.SmartParts

Namespace WorkItems
    ''' <summary>
    ''' The generic argument hands the eaConditionWorkWith type to the base class; this class itself
    ''' only contributes commands.
    ''' </summary>
    Public Class eaConditionWorkWithWorkItem
        Inherits WorkWithWorkItemBase(Of eaConditionWorkWith)

        Public Sub New()
            ' VB requires the base call to be the first statement, so the site name reaches the
            ' base before Me.Site is read in the paths below.
            MyBase.New(eaCondition.SiteName)
            ' Parent paths are dotted strings: Me.Site plus "." plus a group's command name nests
            ' an entry under that group, which is how Export Excel lands under Export and the two
            ' related sites land under Relationships. Each leaf carries a permission string made
            ' of a site name and an operation. Copy is gated by Insert, while Refresh, Load All,
            ' Print and Export Excel are gated by Select. View pairs Select with a "!"-prefixed
            ' Update after a semicolon. Ctrl+P is formed by OR-ing the Keys flags.
            Me.UICommandDefinitionContainer.Add(New UICommandDefinition() {New UICommandDefinition(FORM_TASKS_COMMAND_NAME, Deklarit.Resources.Resources.Tasks, Me.Site, True), _
                New UICommandDefinition(FORM_VIEW_COMMAND_NAME, Deklarit.Resources.Resources.toolDisplay, Me.Site + "." + FORM_TASKS_COMMAND_NAME, 15, Nothing, eaCondition.SiteName + ".Select" + ";!" + eaCondition.SiteName + ".Update"), _
                New UICommandDefinition(FORM_INSERT_COMMAND_NAME, Deklarit.Resources.Resources.toolInsert, Me.Site + "." + FORM_TASKS_COMMAND_NAME, 0, Keys.Insert, eaCondition.SiteName + ".Insert"), _
                New UICommandDefinition(FORM_UPDATE_COMMAND_NAME, Deklarit.Resources.Resources.toolUpdate, Me.Site + "." + FORM_TASKS_COMMAND_NAME, 1, Nothing, eaCondition.SiteName + ".Update"), _
                New UICommandDefinition(FORM_DELETE_COMMAND_NAME, Deklarit.Resources.Resources.toolDelete, Me.Site + "." + FORM_TASKS_COMMAND_NAME, 2, Keys.Delete, eaCondition.SiteName + ".Delete"), _
                New UICommandDefinition(FORM_COPY_COMMAND_NAME, Deklarit.Resources.Resources.toolCopy, Me.Site + "." + FORM_TASKS_COMMAND_NAME, 12, Nothing, eaCondition.SiteName + ".Insert"), _
                New UICommandDefinition(FORM_REFRESH_COMMAND_NAME, Deklarit.Resources.Resources.toolRefresh, Me.Site + "." + FORM_TASKS_COMMAND_NAME, 3, Keys.F5, eaCondition.SiteName + ".Select"), _
                New UICommandDefinition(FORM_LOADALL_COMMAND_NAME, Deklarit.Resources.Resources.toolLoadAll, Me.Site + "." + FORM_TASKS_COMMAND_NAME, 9, Keys.F6, eaCondition.SiteName + ".Select"), _
                New UICommandDefinition(FORM_PRINT_COMMAND_NAME, Deklarit.Resources.Resources.toolPrint, Me.Site + "." + FORM_TASKS_COMMAND_NAME, 5, Keys.P Or Keys.Control, eaCondition.SiteName + ".Select"), _
                New UICommandDefinition(FORM_EXPORT_COMMAND_NAME, Deklarit.Resources.Resources.toolExport, Me.Site, False, True, DeklaritMode.None), _
                New UICommandDefinition(FORM_EXPORT_EXCEL_COMMAND_NAME, Deklarit.Resources.Resources.toolExportExcel, Me.Site + "." + FORM_EXPORT_COMMAND_NAME, 8, Nothing, eaCondition.SiteName + ".Select"), _
                New UICommandDefinition(eaAsset.SiteName, eaAsset.SiteName, Me.Site + "." + FORM_RELATIONSHIPS_COMMAND_NAME, 11, Nothing, eaAsset.SiteName + ".Select"), _
                New UICommandDefinition(eaMobileMaintenance.SiteName, eaMobileMaintenance.SiteName, Me.Site + "." + FORM_RELATIONSHIPS_COMMAND_NAME, 11, Nothing, eaMobileMaintenance.SiteName + ".Select"), _
                New UICommandDefinition(FORM_RELATIONSHIPS_COMMAND_NAME, Deklarit.Resources.Resources.toolRelations, Me.Site, False, True, DeklaritMode.None)})
        End Sub


    End Class

End Namespace
