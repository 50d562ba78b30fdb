Option Strict On
Option Explicit On

Imports Deklarit.Practices
Imports Deklarit.Practices.CompositeUI
Imports Deklarit.Practices.CompositeUI.WorkItems
Imports Deklarit.Resources
Imports System.Windows.Forms

Namespace WorkItems


#Region "eaSiteSelectionListWorkItem"
''' <summary>
''' Selection list for sites. Its related-record links point to eaLocation and eaMobileNewLocations.
''' </summary>
Public Class eaSiteSelectionListWorkItem
Inherits SelectionListWorkItemBase

    ''' <summary>
    ''' The parameterless form always turns CRUD commands on.
    ''' </summary>
    Public Sub New()
        ' Each call creates a new eaSiteWorkWith control as the filtered view, so every work item
        ' made this way gets its own view instance.
        Me.New(New NetAdvantage.SmartParts.eaSiteWorkWith(), True)
    End Sub

    ''' <summary>
    ''' Passes Nothing as the unfiltered view, so the base class receives only the filtered view;
    ''' the addCRUDCommands flag is forwarded unchanged.
    ''' </summary>
    Public Sub New(ByVal filteredView As Control, ByVal addCRUDCommands As Boolean)
        Me.New(filteredView, Nothing, addCRUDCommands)
    End Sub

    ''' <summary>
    ''' With addCrudCommands False no commands are added, the related-record links included.
    ''' </summary>
    Public Sub New(ByVal filteredView As Control, ByVal unfilteredView As Control, ByVal addCrudCommands As Boolean)
        ' The base constructor runs before any command definitions are added, so
        ' UICommandDefinitionContainer is filled only after the base setup finishes.
        MyBase.New(filteredView, unfilteredView)

        'Add the code for Add,Delete,Edit,Update functionality
        If addCrudCommands Then
            ' Every definition goes into one container in the order written. Most are parented
            ' under the Site + "." + Tasks path. Export and Relationships sit directly under Site,
            ' and their children build their paths from those names.
            With UICommandDefinitionContainer
                ' View pairs eaSite.Select with eaSite.Update behind a "!" prefix, while Edit uses
                ' plain eaSite.Update.
                .Add(New UICommandDefinition( _
                Constants.StandardCommandDefinitions.View.Name, _
                 Resources.toolDisplay, _
                 Site + "." + Constants.Tasks, _
                 Constants.StandardCommandDefinitions.View.BitmapIndex, _
                 Nothing, "eaSite.Select;!eaSite.Update"))

                ' Insert passes its standard shortcut keys. View, Update and Copy pass Nothing, so
                ' they get no shortcut.
                .Add(New UICommandDefinition( _
                 Constants.StandardCommandDefinitions.Insert.Name, _
                 Resources.toolInsert, _
                 Site + "." + Constants.Tasks, _
                 Constants.StandardCommandDefinitions.Insert.BitmapIndex, _
                 Constants.StandardCommandDefinitions.Insert.ShortcutKeys, _
                  "eaSite.Insert"))

                ' Edit needs only the eaSite.Update key, while View lists eaSite.Select together
                ' with the prefixed eaSite.Update entry, so the two commands are keyed differently
                ' on the same entity.
                .Add(New UICommandDefinition( _
                Constants.StandardCommandDefinitions.Update.Name, _
                 Resources.toolUpdate, _
                 Site + "." + Constants.Tasks, _
                 Constants.StandardCommandDefinitions.Update.BitmapIndex, _
                 Nothing, "eaSite.Update"))

                ' Delete has its own eaSite.Delete key, so it can be granted or withheld
                ' separately from Insert and Update. It also carries the standard Delete shortcut
                ' keys.
                .Add(New UICommandDefinition( _
                 Constants.StandardCommandDefinitions.Delete.Name, _
                 Resources.toolDelete, _
                 Site + "." + Constants.Tasks, _
                 Constants.StandardCommandDefinitions.Delete.BitmapIndex, _
                 Constants.StandardCommandDefinitions.Delete.ShortcutKeys, _
                 "eaSite.Delete"))

                ' Copy shares eaSite.Insert with Add.
                .Add(New UICommandDefinition( _
                Constants.StandardCommandDefinitions.Copy.Name, _
                 Resources.toolCopy, _
                 Site + "." + Constants.Tasks, _
                 Constants.StandardCommandDefinitions.Copy.BitmapIndex, _
                 Nothing, "eaSite.Insert"))

                ' Refresh, FillAll, Print and ExcelOptions are all keyed on eaSite.Select alone,
                ' the same key View lists first.
                .Add(New UICommandDefinition( _
                Constants.StandardCommandDefinitions.Refresh.Name, _
                 Resources.toolRefresh, _
                 Site + "." + Constants.Tasks, _
                 Constants.StandardCommandDefinitions.Refresh.BitmapIndex, _
                  Constants.StandardCommandDefinitions.Refresh.ShortcutKeys, _
                  "eaSite.Select"))

                ' FillAll shows the toolLoadAll text and uses the standard FillAll shortcut keys.
                .Add(New UICommandDefinition( _
                 Constants.StandardCommandDefinitions.FillAll.Name, _
                  Resources.toolLoadAll, _
                 Site + "." + Constants.Tasks, _
                  Constants.StandardCommandDefinitions.FillAll.BitmapIndex, _
                 Constants.StandardCommandDefinitions.FillAll.ShortcutKeys, _
                  "eaSite.Select"))

                ' Print carries its own standard shortcut keys, like Insert, Delete, Refresh and
                ' FillAll.
                .Add(New UICommandDefinition( _
                Constants.StandardCommandDefinitions.Print.Name, _
                 Resources.toolPrint, _
                 Site + "." + Constants.Tasks, _
                 Constants.StandardCommandDefinitions.Print.BitmapIndex, _
                 Constants.StandardCommandDefinitions.Print.ShortcutKeys, _
                 "eaSite.Select"))

                ' Export uses the short three-argument form, so it has no bitmap, shortcut or key
                ' string. It is parented at Site rather than Site.Tasks, which makes it a separate
                ' group that holds the Excel option.
                .Add(New UICommandDefinition( _
                Constants.StandardCommandDefinitions.Export.Name, _
                Resources.toolExport, _
                Site))

                ' This nests under Export through a path built from Export.Name.
                .Add(New UICommandDefinition( _
                Constants.StandardCommandDefinitions.Export.ExcelOptions.Name, _
                 Resources.toolExportExcel, _
                Site + "." + Constants.StandardCommandDefinitions.Export.Name, _
                Constants.StandardCommandDefinitions.Export.ExcelOptions.BitmapIndex, _
                Nothing, "eaSite.Select"))

                ' Each related link requires the target entity's Select key, and 11 is passed as a
                ' literal bitmap index.
                .Add(New UICommandDefinition("eaLocation", "eaLocation", Site + "." + Constants.StandardCommandDefinitions.Relationships.Name, 11, Nothing, "eaLocation.Select"))
                ' Like the eaLocation link, the entity name is both the command name and its
                ' display text, no shortcut is set, and the parent path ends in
                ' Relationships.Name.
                .Add(New UICommandDefinition("eaMobileNewLocations", "eaMobileNewLocations", Site + "." + Constants.StandardCommandDefinitions.Relationships.Name, 11, Nothing, "eaMobileNewLocations.Select"))
                ' Parent of the two links above. Its name has to stay Relationships.Name for their
                ' paths to match.
                .Add(New UICommandDefinition( _
                 Constants.StandardCommandDefinitions.Relationships.Name, _
                 Resources.toolRelations, _
                 Site))

            End With
        End If

    End Sub

End Class
#End Region

End Namespace
