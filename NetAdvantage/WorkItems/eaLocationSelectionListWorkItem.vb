' Builds the selection-list work item for eaLocation records. It wraps a filtered view, and
' optionally an unfiltered one, in the base selection-list behaviour. When asked to, it registers
' a fixed set of command definitions whose permission strings all name eaLocation operations, plus
' two commands for related eaAsset and eaDiscrepancy records. The three constructors chain down to
' the last one, which is the only place commands are added.
Option Strict Off

Imports Deklarit.Practices.CompositeUI.WorkItems
Imports System.Windows.Forms
Imports Deklarit.Practices.CompositeUI.SmartParts
Imports Microsoft.Practices.CompositeUI.Commands
Imports Deklarit.Practices.CompositeUI
Imports Microsoft.Practices.CompositeUI.WinForms
Imports NetAdvantage.SmartParts

Namespace WorkItems
    Public Class eaLocationSelectionListWorkItem
        Inherits SelectionListWorkItemBase

#Region "Constructors"
        ''' <summary>
        ''' The default path creates a new eaLocationWorkWith control as the filtered view and turns
        ''' the commands on.
        ''' </summary>
        Public Sub New()
            Me.New(New eaLocationWorkWith, True)
        End Sub

        Public Sub New(ByVal filteredView As Control, _
                       ByVal addCRUDCommands As Boolean)
            ' Passes Nothing as the unfiltered view, so only the filtered view is supplied to the
            ' base.
            Me.New(filteredView, Nothing, addCRUDCommands)
        End Sub

        Public Sub New(ByVal filteredView As Control, _
                       ByVal unfilteredView As Control, _
                       ByVal addCrudCommands As Boolean)
            ' The base constructor must run first, and Site is read only after it, when building
            ' every command path below.
            MyBase.New(filteredView, unfilteredView)

            ' When this is False, nothing is added here, and the command container keeps whatever
            ' the base set up.
            If addCrudCommands Then
                ' View carries two entries, eaLocation.Select and a "!"-prefixed
                ' eaLocation.Update; each other permission string names one operation.
                ' Keys.Control Or Keys.P combines the modifier flag with P to give Ctrl+P. Export
                ' and Relationships use another overload and are placed at Site itself with no
                ' permission string. ExportExcel sits under Site + ".Export", and the eaAsset and
                ' eaDiscrepancy commands sit under Site + ".Relationships".
                UICommandDefinitionContainer.Add( _
                    New UICommandDefinition("View", Deklarit.Resources.Resources.toolDisplay, Site + ".Tasks", 15, Nothing, "eaLocation.Select;!eaLocation.Update"), _
                    New UICommandDefinition("Insert", Deklarit.Resources.Resources.toolInsert, Site + ".Tasks", 0, Keys.Insert, "eaLocation.Insert"), _
                    New UICommandDefinition("Update", Deklarit.Resources.Resources.toolUpdate, Site + ".Tasks", 1, Nothing, "eaLocation.Update"), _
                    New UICommandDefinition("Delete", Deklarit.Resources.Resources.toolDelete, Site + ".Tasks", 2, Keys.Delete, "eaLocation.Delete"), _
                    New UICommandDefinition("Copy", Deklarit.Resources.Resources.toolCopy, Site + ".Tasks", 12, Nothing, "eaLocation.Insert"), _
                    New UICommandDefinition("Refresh", Deklarit.Resources.Resources.toolRefresh, Site + ".Tasks", 3, Keys.F5, "eaLocation.Select"), _
                    New UICommandDefinition("FillAll", Deklarit.Resources.Resources.toolLoadAll, Site + ".Tasks", 9, Keys.F6, "eaLocation.Select"), _
                    New UICommandDefinition("Print", Deklarit.Resources.Resources.toolPrint, Site + ".Tasks", 5, Keys.Control Or Keys.P, "eaLocation.Select"), _
                    New UICommandDefinition("Export", Deklarit.Resources.Resources.toolExport, Site, False, True, DeklaritMode.Normal), _
                    New UICommandDefinition("ExportExcel", Deklarit.Resources.Resources.toolExportExcel, Site + ".Export", 8, Nothing, "eaLocation.Select"), _
                    New UICommandDefinition("eaAsset", "eaAsset", Site + ".Relationships", 11, Nothing, "eaAsset.Select"), _
                    New UICommandDefinition("eaDiscrepancy", "eaDiscrepancy", Site + ".Relationships", 11, Nothing, "eaDiscrepancy.Select"), _
                    New UICommandDefinition("Relationships", Deklarit.Resources.Resources.toolRelations, Site, False, True, DeklaritMode.Normal) _
                )
            End If
        End Sub
#End Region

    End Class
End Namespace
