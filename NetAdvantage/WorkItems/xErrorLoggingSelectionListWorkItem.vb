' Builds the selection-list work item for xErrorLogging. The three constructors chain from fewest
' arguments to most. The parameterless one supplies a new xErrorLoggingWorkWith control, and the
' two-argument one fills in Nothing for the unfiltered view. The three-argument one hands both
' views to SelectionListWorkItemBase and then, on request, registers eleven command definitions.
' Each one except Export and Relationships carries a permission string naming xErrorLogging and
' one operation.
Option Explicit On
Imports Deklarit.Practices.CompositeUI.WorkItems
Imports Deklarit.Practices.CompositeUI
Imports NetAdvantage.SmartParts

Namespace WorkItems
''' <summary>
''' Selection list for xErrorLogging: the xErrorLogging work-with list shown in a dialog, returning the chosen row.
''' </summary>
Public Class xErrorLoggingSelectionListWorkItem
    Inherits SelectionListWorkItemBase

    ''' <summary>
    ''' The default path builds a new work-with control and always adds the CRUD commands.
    ''' </summary>
    Public Sub New()
        ' The new control becomes the filtered view, and the two-argument overload then passes
        ' Nothing as the unfiltered view.
        Me.New(New NetAdvantage.SmartParts.xErrorLoggingWorkWith, True)
    End Sub

    ''' <summary>
    ''' Lets a caller supply its own filtered control and decide about commands without having an
    ''' unfiltered view.
    ''' </summary>
    Public Sub New(ByVal filteredView As System.Windows.Forms.Control, ByVal addCRUDCommands As Boolean)
        Me.New(filteredView, Nothing, addCRUDCommands)
    End Sub

    ''' <summary>
    ''' MyBase.Site and the command container below are read only after the base constructor has
    ''' taken both views.
    ''' </summary>
    Public Sub New(ByVal filteredView As System.Windows.Forms.Control, ByVal unfilteredView As System.Windows.Forms.Control, ByVal addCrudCommands As Boolean)
        MyBase.New(filteredView, unfilteredView)

        ' With a Site of "S", View through Print go under "S.Tasks", ExportExcel goes under
        ' "S.Export", and Export and Relationships sit at "S" itself. No "Tasks" entry is added,
        ' and nothing is added under "S.Relationships". Copy is gated by Insert, View pairs Select
        ' with a "!"-prefixed Update, and Keys.Control Or Keys.P combines the modifier flag with
        ' P.
        If addCrudCommands Then
            ' With False, none of these are added and the list only offers Select.
            MyBase.UICommandDefinitionContainer.Add(New UICommandDefinition() {
                    New UICommandDefinition("View", Deklarit.Resources.Resources.toolDisplay, MyBase.Site & ".Tasks", 15, Nothing, "xErrorLogging.Select;!xErrorLogging.Update"),
                    New UICommandDefinition("Insert", Deklarit.Resources.Resources.toolInsert, MyBase.Site & ".Tasks", 0, System.Windows.Forms.Keys.Insert, "xErrorLogging.Insert"),
                    New UICommandDefinition("Update", Deklarit.Resources.Resources.toolUpdate, MyBase.Site & ".Tasks", 1, Nothing, "xErrorLogging.Update"),
                    New UICommandDefinition("Delete", Deklarit.Resources.Resources.toolDelete, MyBase.Site & ".Tasks", 2, System.Windows.Forms.Keys.Delete, "xErrorLogging.Delete"),
                    New UICommandDefinition("Copy", Deklarit.Resources.Resources.toolCopy, MyBase.Site & ".Tasks", 12, Nothing, "xErrorLogging.Insert"),
                    New UICommandDefinition("Refresh", Deklarit.Resources.Resources.toolRefresh, MyBase.Site & ".Tasks", 3, System.Windows.Forms.Keys.F5, "xErrorLogging.Select"),
                    New UICommandDefinition("FillAll", Deklarit.Resources.Resources.toolLoadAll, MyBase.Site & ".Tasks", 9, System.Windows.Forms.Keys.F6, "xErrorLogging.Select"),
                    New UICommandDefinition("Print", Deklarit.Resources.Resources.toolPrint, MyBase.Site & ".Tasks", 5, System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.P, "xErrorLogging.Select"),
                    New UICommandDefinition("Export", Deklarit.Resources.Resources.toolExport, MyBase.Site),
                    New UICommandDefinition("ExportExcel", Deklarit.Resources.Resources.toolExportExcel, MyBase.Site & ".Export", 8, Nothing, "xErrorLogging.Select"),
                    New UICommandDefinition("Relationships", Deklarit.Resources.Resources.toolRelations, MyBase.Site)})
        End If
    End Sub

End Class
End Namespace
