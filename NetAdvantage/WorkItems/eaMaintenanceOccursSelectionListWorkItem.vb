' Builds the selection-list work item for eaMaintenanceOccurs records on top of the base
' selection-list behaviour, using a filtered view and an optional unfiltered one. If asked to, the
' final constructor registers the task, print, export and relationship command definitions. Their
' permission strings name eaMaintenanceOccurs operations, except for a single relationship command
' to eaMaintenance. The parameterless and two-argument constructors only fill in defaults and
' delegate.
Option Strict Off

Imports Deklarit.Practices.CompositeUI.WorkItems
Imports System.Windows.Forms
Imports Deklarit.Practices.CompositeUI.SmartParts
Imports Microsoft.Practices.CompositeUI.Commands
Imports Deklarit.Practices.CompositeUI
Imports Microsoft.Practices.CompositeUI.WinForms
Imports NetAdvantage.SmartParts

Namespace WorkItems
    Public Class eaMaintenanceOccursSelectionListWorkItem
        Inherits SelectionListWorkItemBase

#Region "Constructors"
        ''' <summary>
        ''' Uses a new eaMaintenanceOccursWorkWith control as the filtered view and enables the
        ''' commands.
        ''' </summary>
        Public Sub New()
            Me.New(New eaMaintenanceOccursWorkWith, True)
        End Sub

        Public Sub New(ByVal filteredView As Control, _
                       ByVal addCRUDCommands As Boolean)
            ' Supplies Nothing for the unfiltered view before delegating.
            Me.New(filteredView, Nothing, addCRUDCommands)
        End Sub

        Public Sub New(ByVal filteredView As Control, _
                       ByVal unfilteredView As Control, _
                       ByVal addCrudCommands As Boolean)
            ' Site is used in each command path, so it is read only after the base constructor has
            ' run.
            MyBase.New(filteredView, unfilteredView)

            ' Passing False leaves the command container exactly as the base constructor left it.
            If addCrudCommands Then
                ' The View permission string lists eaMaintenanceOccurs.Select plus a "!"-prefixed
                ' eaMaintenanceOccurs.Update; the other permission strings hold one name each.
                ' Shortcuts are Insert, Delete, F5, F6 and Ctrl+P, the last built by Or-ing the
                ' Control flag with P. Export and Relationships use a different overload placed at
                ' Site with no permission string. ExportExcel and eaMaintenance sit under the
                ' ".Export" and ".Relationships" sub-sites.
                UICommandDefinitionContainer.Add( _
                    New UICommandDefinition("View", Deklarit.Resources.Resources.toolDisplay, Site + ".Tasks", 15, Nothing, "eaMaintenanceOccurs.Select;!eaMaintenanceOccurs.Update"), _
                    New UICommandDefinition("Insert", Deklarit.Resources.Resources.toolInsert, Site + ".Tasks", 0, Keys.Insert, "eaMaintenanceOccurs.Insert"), _
                    New UICommandDefinition("Update", Deklarit.Resources.Resources.toolUpdate, Site + ".Tasks", 1, Nothing, "eaMaintenanceOccurs.Update"), _
                    New UICommandDefinition("Delete", Deklarit.Resources.Resources.toolDelete, Site + ".Tasks", 2, Keys.Delete, "eaMaintenanceOccurs.Delete"), _
                    New UICommandDefinition("Copy", Deklarit.Resources.Resources.toolCopy, Site + ".Tasks", 12, Nothing, "eaMaintenanceOccurs.Insert"), _
                    New UICommandDefinition("Refresh", Deklarit.Resources.Resources.toolRefresh, Site + ".Tasks", 3, Keys.F5, "eaMaintenanceOccurs.Select"), _
                    New UICommandDefinition("FillAll", Deklarit.Resources.Resources.toolLoadAll, Site + ".Tasks", 9, Keys.F6, "eaMaintenanceOccurs.Select"), _
                    New UICommandDefinition("Print", Deklarit.Resources.Resources.toolPrint, Site + ".Tasks", 5, Keys.Control Or Keys.P, "eaMaintenanceOccurs.Select"), _
                    New UICommandDefinition("Export", Deklarit.Resources.Resources.toolExport, Site, False, True, DeklaritMode.Normal), _
                    New UICommandDefinition("ExportExcel", Deklarit.Resources.Resources.toolExportExcel, Site + ".Export", 8, Nothing, "eaMaintenanceOccurs.Select"), _
                    New UICommandDefinition("eaMaintenance", "eaMaintenance", Site + ".Relationships", 11, Nothing, "eaMaintenance.Select"), _
                    New UICommandDefinition("Relationships", Deklarit.Resources.Resources.toolRelations, Site, False, True, DeklaritMode.Normal) _
                )
            End If
        End Sub
#End Region

    End Class
End Namespace
