' Defines three CompositeUI work items for the eaMobileNewLocations entity: a selection list, a
' single-record form and a work-with list. The selection list and work-with classes build their
' toolbar in their constructors by adding UICommandDefinition entries. Each entry has a parent
' path built from Site and a permission string prefixed with the entity name. The form work item
' supplies a new typed dataset through CreateDataSet. In OnInitialized it registers one
' FormDefinition under the key eaMobileNewLocations, which the eaMobileNewLocations and RootForm
' properties read back, so that key must stay identical in both places.
Option Strict On
Option Explicit On

Imports Deklarit.Practices
Imports Deklarit.Practices.CompositeUI
Imports Deklarit.Practices.CompositeUI.WorkItems
Imports Deklarit.Resources
Imports System.ComponentModel
Imports System.Windows.Forms

Namespace WorkItems


#Region "eaMobileNewLocationsSelectionListWorkItem"
''' <summary>
''' Selection list whose commands are optional: CRUD, refresh, print, export and relationships are
''' registered only when the constructor's flag is True, so a caller passing False gets no commands
''' from this class.
''' </summary>
Public Class eaMobileNewLocationsSelectionListWorkItem
Inherits SelectionListWorkItemBase

    ''' <summary>
    ''' Default path: creates a new work-with control as the filtered view and turns command
    ''' registration on.
    ''' </summary>
    Public Sub New()
        Me.New(New NetAdvantage.SmartParts.eaMobileNewLocationsWorkWith(), True)
    End Sub

    ''' <summary>
    ''' Chains on with Nothing as the unfiltered view and keeps the caller's command flag.
    ''' </summary>
    Public Sub New(ByVal filteredView As Control, ByVal addCRUDCommands As Boolean)
        Me.New(filteredView, Nothing, addCRUDCommands)
    End Sub

    Public Sub New(ByVal filteredView As Control, ByVal unfilteredView As Control, ByVal addCrudCommands As Boolean)
        ' Site, used in every parent path below, is inherited from the base class, which receives
        ' both views before any command is added.
        MyBase.New(filteredView, unfilteredView)

        'Add the code for Add,Delete,Edit,Update functionality
        If addCrudCommands Then
            With UICommandDefinitionContainer
                ' View carries a two-part permission string: the Select permission, then the
                ' Update permission marked by a leading "!". Like the other task commands, it is
                ' nested under Site + "." + Constants.Tasks.
                .Add(New UICommandDefinition( _
                Constants.StandardCommandDefinitions.View.Name, _
                 Resources.toolDisplay, _
                 Site + "." + Constants.Tasks, _
                 Constants.StandardCommandDefinitions.View.BitmapIndex, _
                 Nothing, "eaMobileNewLocations.Select;!eaMobileNewLocations.Update"))

                ' Insert, Delete, Refresh, FillAll and Print pass their standard shortcut keys;
                ' View, Update, Copy and the Excel export pass Nothing in that position.
                .Add(New UICommandDefinition( _
                 Constants.StandardCommandDefinitions.Insert.Name, _
                 Resources.toolInsert, _
                 Site + "." + Constants.Tasks, _
                 Constants.StandardCommandDefinitions.Insert.BitmapIndex, _
                 Constants.StandardCommandDefinitions.Insert.ShortcutKeys, _
                  "eaMobileNewLocations.Insert"))

                .Add(New UICommandDefinition( _
                Constants.StandardCommandDefinitions.Update.Name, _
                 Resources.toolUpdate, _
                 Site + "." + Constants.Tasks, _
                 Constants.StandardCommandDefinitions.Update.BitmapIndex, _
                 Nothing, "eaMobileNewLocations.Update"))

                .Add(New UICommandDefinition( _
                 Constants.StandardCommandDefinitions.Delete.Name, _
                 Resources.toolDelete, _
                 Site + "." + Constants.Tasks, _
                 Constants.StandardCommandDefinitions.Delete.BitmapIndex, _
                 Constants.StandardCommandDefinitions.Delete.ShortcutKeys, _
                 "eaMobileNewLocations.Delete"))

                ' Copy is gated by the Insert permission rather than a permission of its own, so
                ' any user allowed to insert can also copy.
                .Add(New UICommandDefinition( _
                Constants.StandardCommandDefinitions.Copy.Name, _
                 Resources.toolCopy, _
                 Site + "." + Constants.Tasks, _
                 Constants.StandardCommandDefinitions.Copy.BitmapIndex, _
                 Nothing, "eaMobileNewLocations.Insert"))

                ' Refresh, FillAll, Print and the Excel export all depend on the same Select
                ' permission.
                .Add(New UICommandDefinition( _
                Constants.StandardCommandDefinitions.Refresh.Name, _
                 Resources.toolRefresh, _
                 Site + "." + Constants.Tasks, _
                 Constants.StandardCommandDefinitions.Refresh.BitmapIndex, _
                  Constants.StandardCommandDefinitions.Refresh.ShortcutKeys, _
                  "eaMobileNewLocations.Select"))

                .Add(New UICommandDefinition( _
                 Constants.StandardCommandDefinitions.FillAll.Name, _
                  Resources.toolLoadAll, _
                 Site + "." + Constants.Tasks, _
                  Constants.StandardCommandDefinitions.FillAll.BitmapIndex, _
                 Constants.StandardCommandDefinitions.FillAll.ShortcutKeys, _
                  "eaMobileNewLocations.Select"))

                .Add(New UICommandDefinition( _
                Constants.StandardCommandDefinitions.Print.Name, _
                 Resources.toolPrint, _
                 Site + "." + Constants.Tasks, _
                 Constants.StandardCommandDefinitions.Print.BitmapIndex, _
                 Constants.StandardCommandDefinitions.Print.ShortcutKeys, _
                 "eaMobileNewLocations.Select"))

                ' Export has no image, keys or permission and sits directly under Site. It is the
                ' parent that the Excel option below reaches through Site + "." + Export.Name, and
                ' it is added before that child.
                .Add(New UICommandDefinition( _
                Constants.StandardCommandDefinitions.Export.Name, _
                Resources.toolExport, _
                Site))

                .Add(New UICommandDefinition( _
                Constants.StandardCommandDefinitions.Export.ExcelOptions.Name, _
                 Resources.toolExportExcel, _
                Site + "." + Constants.StandardCommandDefinitions.Export.Name, _
                Constants.StandardCommandDefinitions.Export.ExcelOptions.BitmapIndex, _
                Nothing, "eaMobileNewLocations.Select"))

                ' Relationships sits directly under Site; this class adds no relationship entries
                ' beneath it.
                .Add(New UICommandDefinition( _
                 Constants.StandardCommandDefinitions.Relationships.Name, _
                 Resources.toolRelations, _
                 Site))

            End With
        End If

    End Sub

End Class
#End Region

#Region "eaMobileNewLocationsWorkItem"
''' <summary>
''' Form work item that overrides CreateDataSet and RootForm for its base class; RootForm resolves
''' to the definition registered in OnInitialized, so it has nothing to return before that method
''' runs.
''' </summary>
Public Class eaMobileNewLocationsWorkItem
    Inherits FormWorkItemBase

    Public Sub New()
        MyBase.New()
    End Sub

    ''' <summary>
    ''' Returns a fresh typed dataset on every call; nothing is cached here.
    ''' </summary>
    Public Overrides Function CreateDataSet() As System.Data.DataSet

        Return New ZenlaRix.eaMobileNewLocationsDataSet()
    End Function


    Protected Overrides Sub OnInitialized()

        ' Registers the form control, its localized name and description, and the module name
        ' under the literal key eaMobileNewLocations, the same key the eaMobileNewLocations
        ' property reads.
        MyBase.m_FormDefinitionDictionary.Add("eaMobileNewLocations", _
             New FormDefinition( _
                Me, _
                New NetAdvantage.SmartParts.eaMobileNewLocationsFormUserControl(), _
                StringResources.eaMobileNewLocationsName, _
                StringResources.eaMobileNewLocationsDescription, _
                "NetAdvantage"))



        'This line must be included to get the standard Commands on the New Form
        eaMobileNewLocations.UICommandDefinitionContainer.Add(Constants.StandardCommandDefinitions.GetFormCommands(eaMobileNewLocations.Site))

        ' Base initialization runs last, after the form and its standard commands are already
        ' registered.
        MyBase.OnInitialized()
    End Sub

    ''' <summary>
    ''' Delegates to the eaMobileNewLocations property, so the root form is whatever was registered
    ''' under that key.
    ''' </summary>
    Public Overrides ReadOnly Property RootForm() As FormDefinition
        Get
            Return eaMobileNewLocations
        End Get
    End Property


    ''' <summary>
    ''' Looks the form up by the same literal key used in OnInitialized; renaming one without the
    ''' other breaks this lookup.
    ''' </summary>
    Public ReadOnly Property eaMobileNewLocations() As FormDefinition
        Get
            Return m_FormDefinitionDictionary.Item("eaMobileNewLocations")
        End Get
    End Property
End Class
#End Region

#Region "eaMobileNewLocationsWorkWithWorkItem"
''' <summary>
''' Work-with list: the generic argument names the list control type, and the constructor passes the
''' entity name to the base and then registers the toolbar commands.
''' </summary>
Public Class eaMobileNewLocationsWorkWithWorkItem
    Inherits WorkWithWorkItemBase(Of NetAdvantage.SmartParts.eaMobileNewLocationsWorkWith)

    Public Sub New()
        ' The entity name given to the base matches the prefix of every permission string below.
        MyBase.New("eaMobileNewLocations")

        ' Populate the defaults for commands handled by this class
        With UICommandDefinitionContainer

            ' Tasks is added first, directly under Site and shown as a dropdown. The commands
            ' after it mirror the selection list's optional set, so a change to one set usually
            ' belongs in the other as well.
            .Add(New UICommandDefinition( _
            Constants.StandardCommandDefinitions.Tasks.Name, _
            Resources.Tasks, _
             Site, _
            Constants.StandardCommandDefinitions.Tasks.ShowAsDropDown))

            .Add(New UICommandDefinition( _
               Constants.StandardCommandDefinitions.View.Name, _
                Resources.toolDisplay, _
               Site + "." + Constants.Tasks, _
                Constants.StandardCommandDefinitions.View.BitmapIndex, _
               Nothing, "eaMobileNewLocations.Select;!eaMobileNewLocations.Update"))

            .Add(New UICommandDefinition( _
             Constants.StandardCommandDefinitions.Insert.Name, _
              Resources.toolInsert, _
               Site + "." + Constants.Tasks, _
               Constants.StandardCommandDefinitions.Insert.BitmapIndex, _
               Constants.StandardCommandDefinitions.Insert.ShortcutKeys, _
                "eaMobileNewLocations.Insert"))

            .Add(New UICommandDefinition( _
            Constants.StandardCommandDefinitions.Update.Name, _
           Resources.toolUpdate, _
              Site + "." + Constants.Tasks, _
              Constants.StandardCommandDefinitions.Update.BitmapIndex, _
             Nothing, "eaMobileNewLocations.Update"))

            ' Delete has its own permission, separate from Update, so deleting and editing can be
            ' granted independently.
            .Add(New UICommandDefinition( _
            Constants.StandardCommandDefinitions.Delete.Name, _
             Resources.toolDelete, _
              Site + "." + Constants.Tasks, _
                Constants.StandardCommandDefinitions.Delete.BitmapIndex, _
                 Constants.StandardCommandDefinitions.Delete.ShortcutKeys, _
                "eaMobileNewLocations.Delete"))

            ' Copy again uses the Insert permission, matching the selection list.
            .Add(New UICommandDefinition( _
             Constants.StandardCommandDefinitions.Copy.Name, _
               Resources.toolCopy, _
                 Site + "." + Constants.Tasks, _
                Constants.StandardCommandDefinitions.Copy.BitmapIndex, _
              Nothing, "eaMobileNewLocations.Insert"))

            .Add(New UICommandDefinition( _
           Constants.StandardCommandDefinitions.Refresh.Name, _
           Resources.toolRefresh, _
           Site + "." + Constants.Tasks, _
            Constants.StandardCommandDefinitions.Refresh.BitmapIndex, _
             Constants.StandardCommandDefinitions.Refresh.ShortcutKeys, _
                 "eaMobileNewLocations.Select"))

            .Add(New UICommandDefinition( _
             Constants.StandardCommandDefinitions.FillAll.Name, _
           Resources.toolLoadAll, _
            Site + "." + Constants.Tasks, _
            Constants.StandardCommandDefinitions.FillAll.BitmapIndex, _
            Constants.StandardCommandDefinitions.FillAll.ShortcutKeys, _
                "eaMobileNewLocations.Select"))

            .Add(New UICommandDefinition( _
             Constants.StandardCommandDefinitions.Print.Name, _
              Resources.toolPrint, _
                 Site + "." + Constants.Tasks, _
                Constants.StandardCommandDefinitions.Print.BitmapIndex, _
                 Constants.StandardCommandDefinitions.Print.ShortcutKeys, _
               "eaMobileNewLocations.Select"))

            ' Export is the parent for the Excel option that follows and carries no permission of
            ' its own.
            .Add(New UICommandDefinition( _
            Constants.StandardCommandDefinitions.Export.Name, _
             Resources.toolExport, _
                 Site))

            ' The Excel export nests under Site + "." + Export.Name and is gated by the Select
            ' permission.
            .Add(New UICommandDefinition( _
            Constants.StandardCommandDefinitions.Export.ExcelOptions.Name, _
             Resources.toolExportExcel, _
                Site + "." + Constants.StandardCommandDefinitions.Export.Name, _
                Constants.StandardCommandDefinitions.Export.ExcelOptions.BitmapIndex, _
              Nothing, "eaMobileNewLocations.Select"))

            ' Relationships is added with no children in this class.
            .Add(New UICommandDefinition( _
            Constants.StandardCommandDefinitions.Relationships.Name, _
             Resources.toolRelations, _
              Site))

        End With

    End Sub

End Class
#End Region

End Namespace
