' Stand-in for the generator vendor's standard command names (Deklarit.Practices.CompositeUI.
' Constants): the names, images and keys of the list commands that the screens' local command
' handlers answer, and the commands of an edit form's tool bar.
Imports System.Windows.Forms

Namespace Deklarit.Practices.CompositeUI.Constants

    ''' <summary>The names of the standard groups, for building paths (Site + "." + Tasks).</summary>
    Public Module CommandGroupNames
        Public Const Tasks As String = "Tasks"
        Public Const Export As String = "Export"
        Public Const Relationships As String = "Relationships"
    End Module

    Public NotInheritable Class StandardCommandDefinitions

        Private Sub New()
        End Sub

        Public NotInheritable Class Tasks
            Public Const Name As String = "Tasks"
            Public Const ShowAsDropDown As Boolean = True
        End Class

        Public NotInheritable Class View
            Public Const Name As String = "View"
            Public Const BitmapIndex As Integer = 15
        End Class

        Public NotInheritable Class Insert
            Public Const Name As String = "Insert"
            Public Const BitmapIndex As Integer = 0
            Public Const ShortcutKeys As Keys = Keys.Insert
        End Class

        Public NotInheritable Class Update
            Public Const Name As String = "Update"
            Public Const BitmapIndex As Integer = 1
        End Class

        Public NotInheritable Class Delete
            Public Const Name As String = "Delete"
            Public Const BitmapIndex As Integer = 2
            Public Const ShortcutKeys As Keys = Keys.Delete
        End Class

        Public NotInheritable Class Copy
            Public Const Name As String = "Copy"
            Public Const BitmapIndex As Integer = 12
        End Class

        Public NotInheritable Class Refresh
            Public Const Name As String = "Refresh"
            Public Const BitmapIndex As Integer = 3
            Public Const ShortcutKeys As Keys = Keys.F5
        End Class

        Public NotInheritable Class FillAll
            Public Const Name As String = "FillAll"
            Public Const BitmapIndex As Integer = 9
            Public Const ShortcutKeys As Keys = Keys.F6
        End Class

        Public NotInheritable Class Print
            Public Const Name As String = "Print"
            Public Const BitmapIndex As Integer = 5
            Public Const ShortcutKeys As Keys = Keys.Control Or Keys.P
        End Class

        Public NotInheritable Class Export
            Public Const Name As String = "Export"

            Public NotInheritable Class ExcelOptions
                Public Const Name As String = "ExportExcel"
                Public Const BitmapIndex As Integer = 8
            End Class
        End Class

        Public NotInheritable Class Relationships
            Public Const Name As String = "Relationships"
        End Class

        ' Names of an edit form's commands, answered by the form user controls' local handlers.
        Public Const SaveCommandName As String = "Save"
        Public Const SaveAndCloseCommandName As String = "SaveAndClose"
        Public Const SaveAndNewCommandName As String = "SaveAndNew"
        Public Const DeleteInstanceCommandName As String = "DeleteInstance"
        Public Const CloseCommandName As String = "Close"
        Public Const NewGroupName As String = "New"
        Public Const ViewGroupName As String = "View"
        Public Const SelectCommandName As String = "Select"

        ''' <summary>
        ''' The tool bar of an edit form at site: Save, Save and close, Save and new (new records
        ''' only), Delete (delete mode only), Close, and the New and View groups under which a form
        ''' adds the forms and lists related to its record (site + ".New", site + ".View").
        ''' </summary>
        Public Shared Function GetFormCommands(ByVal site As String) As UICommandDefinition()
            Return New UICommandDefinition() { _
                New UICommandDefinition(SaveCommandName, Deklarit.Resources.toolSave, site, 13, Keys.Control Or Keys.S, DeklaritMode.None), _
                New UICommandDefinition(SaveAndCloseCommandName, Deklarit.Resources.toolSaveAndClose, site, 14, Nothing, DeklaritMode.None), _
                New UICommandDefinition(SaveAndNewCommandName, Deklarit.Resources.toolSaveAndNew, site, 0, Nothing, DeklaritMode.Insert), _
                New UICommandDefinition(DeleteInstanceCommandName, Deklarit.Resources.toolDeleteInstance, site, 2, Nothing, DeklaritMode.Delete), _
                New UICommandDefinition(CloseCommandName, Deklarit.Resources.toolClose, site, 4, Keys.Escape, DeklaritMode.None), _
                New UICommandDefinition(NewGroupName, Deklarit.Resources.toolNew, site, True, True), _
                New UICommandDefinition(ViewGroupName, Deklarit.Resources.toolDisplay, site, True, False)}
        End Function

    End Class

End Namespace

Namespace Deklarit.Practices.CompositeUI.DeklaritWinForms

    ''' <summary>The standard command names under the names that the work-with work items use.</summary>
    Public Module WorkWithCommandNames
        Public Const FORM_TASKS_COMMAND_NAME As String = "Tasks"
        Public Const FORM_VIEW_COMMAND_NAME As String = "View"
        Public Const FORM_INSERT_COMMAND_NAME As String = "Insert"
        Public Const FORM_UPDATE_COMMAND_NAME As String = "Update"
        Public Const FORM_DELETE_COMMAND_NAME As String = "Delete"
        Public Const FORM_COPY_COMMAND_NAME As String = "Copy"
        Public Const FORM_REFRESH_COMMAND_NAME As String = "Refresh"
        Public Const FORM_LOADALL_COMMAND_NAME As String = "FillAll"
        Public Const FORM_PRINT_COMMAND_NAME As String = "Print"
        Public Const FORM_EXPORT_COMMAND_NAME As String = "Export"
        Public Const FORM_EXPORT_EXCEL_COMMAND_NAME As String = "ExportExcel"
        Public Const FORM_RELATIONSHIPS_COMMAND_NAME As String = "Relationships"
    End Module

End Namespace

Namespace DeklaritRAD.Abstract

    ''' <summary>Stand-in for the generator's image numbers of the standard commands.</summary>
    Public Interface IDictionaryService

        Enum DefaultImages
            ToolInsert = 0
            ToolUpdate = 1
            ToolDelete = 2
            ToolRefresh = 3
            PlusBar2 = 3
            ToolPrint = 5
            ToolExportExcel = 8
            ToolLoadAll = 9
            ExpanderView2a = 11
            ToolCopy = 12
            ToolDisplay = 15
        End Enum

    End Interface

End Namespace
