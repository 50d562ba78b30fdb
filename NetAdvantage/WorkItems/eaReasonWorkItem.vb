' Defines three CompositeUI work items for the eaReason entity: a selection list, a single-record
' form and a work-with list. They follow the same pattern as the other entity work items, with
' links to two related entities, eaMobileDispose and eaTransaction. Both list classes add a
' Relationships entry for each related entity, gated by that entity's Select permission. The form
' adds New and View commands for each related entity, gated by its Insert and Select permissions.
' OnInitialized must register the form under the key eaReason before it adds those commands,
' because it reaches the form's Site and command container through the eaReason property.
Option Strict On
Option Explicit On

Imports Deklarit.Practices
Imports Deklarit.Practices.CompositeUI
Imports Deklarit.Practices.CompositeUI.WorkItems
Imports Deklarit.Resources
Imports System.ComponentModel
Imports System.Windows.Forms

Namespace WorkItems


#Region "eaReasonSelectionListWorkItem"
''' <summary>
''' Selection list whose commands, including the two relationship links, are registered only when
''' the constructor's flag is True.
''' </summary>
Public Class eaReasonSelectionListWorkItem
Inherits SelectionListWorkItemBase

    ''' <summary>
    ''' Default path: creates a new eaReasonWorkWith control as the filtered view and turns command
    ''' registration on.
    ''' </summary>
    Public Sub New()
        Me.New(New NetAdvantage.SmartParts.eaReasonWorkWith(), True)
    End Sub

    ''' <summary>
    ''' Chains on with Nothing as the unfiltered view and keeps the caller's command flag.
    ''' </summary>
    Public Sub New(ByVal filteredView As Control, ByVal addCRUDCommands As Boolean)
        Me.New(filteredView, Nothing, addCRUDCommands)
    End Sub

    Public Sub New(ByVal filteredView As Control, ByVal unfilteredView As Control, ByVal addCrudCommands As Boolean)
        ' Site, used in every parent path below, is inherited from the base class.
        MyBase.New(filteredView, unfilteredView)

        'Add the code for Add,Delete,Edit,Update functionality
        If addCrudCommands Then
            With UICommandDefinitionContainer
                ' View combines the Select permission with the Update permission, the latter
                ' marked by a leading "!".
                .Add(New UICommandDefinition( _
                Constants.StandardCommandDefinitions.View.Name, _
                 Resources.toolDisplay, _
                 Site + "." + Constants.Tasks, _
                 Constants.StandardCommandDefinitions.View.BitmapIndex, _
                 Nothing, "eaReason.Select;!eaReason.Update"))

                .Add(New UICommandDefinition( _
                 Constants.StandardCommandDefinitions.Insert.Name, _
                 Resources.toolInsert, _
                 Site + "." + Constants.Tasks, _
                 Constants.StandardCommandDefinitions.Insert.BitmapIndex, _
                 Constants.StandardCommandDefinitions.Insert.ShortcutKeys, _
                  "eaReason.Insert"))

                .Add(New UICommandDefinition( _
                Constants.StandardCommandDefinitions.Update.Name, _
                 Resources.toolUpdate, _
                 Site + "." + Constants.Tasks, _
                 Constants.StandardCommandDefinitions.Update.BitmapIndex, _
                 Nothing, "eaReason.Update"))

                .Add(New UICommandDefinition( _
                 Constants.StandardCommandDefinitions.Delete.Name, _
                 Resources.toolDelete, _
                 Site + "." + Constants.Tasks, _
                 Constants.StandardCommandDefinitions.Delete.BitmapIndex, _
                 Constants.StandardCommandDefinitions.Delete.ShortcutKeys, _
                 "eaReason.Delete"))

                ' Copy is gated by the Insert permission, so any user allowed to insert can also
                ' copy.
                .Add(New UICommandDefinition( _
                Constants.StandardCommandDefinitions.Copy.Name, _
                 Resources.toolCopy, _
                 Site + "." + Constants.Tasks, _
                 Constants.StandardCommandDefinitions.Copy.BitmapIndex, _
                 Nothing, "eaReason.Insert"))

                ' Refresh, FillAll, Print and the Excel export all depend on the Select
                ' permission.
                .Add(New UICommandDefinition( _
                Constants.StandardCommandDefinitions.Refresh.Name, _
                 Resources.toolRefresh, _
                 Site + "." + Constants.Tasks, _
                 Constants.StandardCommandDefinitions.Refresh.BitmapIndex, _
                  Constants.StandardCommandDefinitions.Refresh.ShortcutKeys, _
                  "eaReason.Select"))

                .Add(New UICommandDefinition( _
                 Constants.StandardCommandDefinitions.FillAll.Name, _
                  Resources.toolLoadAll, _
                 Site + "." + Constants.Tasks, _
                  Constants.StandardCommandDefinitions.FillAll.BitmapIndex, _
                 Constants.StandardCommandDefinitions.FillAll.ShortcutKeys, _
                  "eaReason.Select"))

                .Add(New UICommandDefinition( _
                Constants.StandardCommandDefinitions.Print.Name, _
                 Resources.toolPrint, _
                 Site + "." + Constants.Tasks, _
                 Constants.StandardCommandDefinitions.Print.BitmapIndex, _
                 Constants.StandardCommandDefinitions.Print.ShortcutKeys, _
                 "eaReason.Select"))

                ' Export sits directly under Site and is added before the Excel option that nests
                ' beneath it.
                .Add(New UICommandDefinition( _
                Constants.StandardCommandDefinitions.Export.Name, _
                Resources.toolExport, _
                Site))

                .Add(New UICommandDefinition( _
                Constants.StandardCommandDefinitions.Export.ExcelOptions.Name, _
                 Resources.toolExportExcel, _
                Site + "." + Constants.StandardCommandDefinitions.Export.Name, _
                Constants.StandardCommandDefinitions.Export.ExcelOptions.BitmapIndex, _
                Nothing, "eaReason.Select"))

                ' Relationship entries use the related entity's name as both command name and
                ' caption, with image index 11. Each is gated by the related entity's own Select
                ' permission, not by an eaReason permission. Their parent path is Site + "." +
                ' Relationships.Name, the command added right after them.
                .Add(New UICommandDefinition("eaMobileDispose", "eaMobileDispose", Site + "." + Constants.StandardCommandDefinitions.Relationships.Name, 11, Nothing, "eaMobileDispose.Select"))
                .Add(New UICommandDefinition("eaTransaction", "eaTransaction", Site + "." + Constants.StandardCommandDefinitions.Relationships.Name, 11, Nothing, "eaTransaction.Select"))
                ' Relationships sits directly under Site and is the parent of the two entries
                ' above.
                .Add(New UICommandDefinition( _
                 Constants.StandardCommandDefinitions.Relationships.Name, _
                 Resources.toolRelations, _
                 Site))

            End With
        End If

    End Sub

End Class
#End Region

#Region "eaReasonWorkItem"
''' <summary>
''' Form work item for eaReason; RootForm and the eaReason property resolve to the definition
''' registered in OnInitialized.
''' </summary>
Public Class eaReasonWorkItem
    Inherits FormWorkItemBase

    Public Sub New()
        MyBase.New()
    End Sub

    ''' <summary>
    ''' Returns a fresh typed dataset on every call.
    ''' </summary>
    Public Overrides Function CreateDataSet() As System.Data.DataSet

        Return New ZenlaRix.eaReasonDataSet()
    End Function


    Protected Overrides Sub OnInitialized()

        ' The key eaReason must match the lookup in the eaReason property, which every line below
        ' uses to reach the form's Site and command container.
        MyBase.m_FormDefinitionDictionary.Add("eaReason", _
             New FormDefinition( _
                Me, _
                New NetAdvantage.SmartParts.eaReasonFormUserControl(), _
                StringResources.eaReasonName, _
                StringResources.eaReasonDescription, _
                "NetAdvantage"))



        'This line must be included to get the standard Commands on the New Form
        eaReason.UICommandDefinitionContainer.Add(Constants.StandardCommandDefinitions.GetFormCommands(eaReason.Site))

        ' Reused holder: each assignment creates a new definition, so the instances already added
        ' are not changed by later assignments.
        Dim commandDefinition As UICommandDefinition = Nothing

        ' Each related entity gets a New command under the form's ".New" path and a View command
        ' under its ".View" path. All four use image index 3 and DeklaritMode.Details.
        commandDefinition = New UICommandDefinition("NeweaMobileDispose", "eaMobileDispose", eaReason.Site + ".New", 3, Nothing, Deklarit.Practices.CompositeUI.DeklaritMode.Details)
        ' This constructor overload takes a mode where the list commands take a permission string,
        ' so PermissionName is set separately. New needs the related entity's Insert permission.
        commandDefinition.PermissionName = "eaMobileDispose.Insert"
        eaReason.UICommandDefinitionContainer.Add(commandDefinition)
        ' View needs the related entity's Select permission.
        commandDefinition = New UICommandDefinition("VieweaMobileDispose", "eaMobileDispose", eaReason.Site + ".View", 3, Nothing, Deklarit.Practices.CompositeUI.DeklaritMode.Details)
        commandDefinition.PermissionName = "eaMobileDispose.Select"
        eaReason.UICommandDefinitionContainer.Add(commandDefinition)
        ' The same New and View pair is repeated for eaTransaction with its own Insert and Select
        ' permissions.
        commandDefinition = New UICommandDefinition("NeweaTransaction", "eaTransaction", eaReason.Site + ".New", 3, Nothing, Deklarit.Practices.CompositeUI.DeklaritMode.Details)
        commandDefinition.PermissionName = "eaTransaction.Insert"
        eaReason.UICommandDefinitionContainer.Add(commandDefinition)
        commandDefinition = New UICommandDefinition("VieweaTransaction", "eaTransaction", eaReason.Site + ".View", 3, Nothing, Deklarit.Practices.CompositeUI.DeklaritMode.Details)
        commandDefinition.PermissionName = "eaTransaction.Select"
        eaReason.UICommandDefinitionContainer.Add(commandDefinition)



        ' Base initialization runs last, after the form, its standard commands and the four
        ' relationship commands are all registered.
        MyBase.OnInitialized()
    End Sub

    ''' <summary>
    ''' Delegates to the eaReason property.
    ''' </summary>
    Public Overrides ReadOnly Property RootForm() As FormDefinition
        Get
            Return eaReason
        End Get
    End Property


    ''' <summary>
    ''' Looks the form up by the literal key used in OnInitialized; renaming one without the other
    ''' breaks this lookup and the command setup that depends on it.
    ''' </summary>
    Public ReadOnly Property eaReason() As FormDefinition
        Get
            Return m_FormDefinitionDictionary.Item("eaReason")
        End Get
    End Property
End Class
#End Region

#Region "eaReasonWorkWithWorkItem"
''' <summary>
''' Work-with list for eaReason: the generic argument names the list control type, and the
''' constructor registers the same command set as the selection list plus a leading Tasks dropdown.
''' </summary>
Public Class eaReasonWorkWithWorkItem
    Inherits WorkWithWorkItemBase(Of NetAdvantage.SmartParts.eaReasonWorkWith)

    Public Sub New()
        ' The entity name given to the base matches the prefix of every eaReason permission string
        ' below.
        MyBase.New("eaReason")

        ' Populate the defaults for commands handled by this class
        With UICommandDefinitionContainer

            ' Tasks is added first, directly under Site and shown as a dropdown.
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
               Nothing, "eaReason.Select;!eaReason.Update"))

            .Add(New UICommandDefinition( _
             Constants.StandardCommandDefinitions.Insert.Name, _
              Resources.toolInsert, _
               Site + "." + Constants.Tasks, _
               Constants.StandardCommandDefinitions.Insert.BitmapIndex, _
               Constants.StandardCommandDefinitions.Insert.ShortcutKeys, _
                "eaReason.Insert"))

            .Add(New UICommandDefinition( _
            Constants.StandardCommandDefinitions.Update.Name, _
           Resources.toolUpdate, _
              Site + "." + Constants.Tasks, _
              Constants.StandardCommandDefinitions.Update.BitmapIndex, _
             Nothing, "eaReason.Update"))

            .Add(New UICommandDefinition( _
            Constants.StandardCommandDefinitions.Delete.Name, _
             Resources.toolDelete, _
              Site + "." + Constants.Tasks, _
                Constants.StandardCommandDefinitions.Delete.BitmapIndex, _
                 Constants.StandardCommandDefinitions.Delete.ShortcutKeys, _
                "eaReason.Delete"))

            ' Copy is gated by the Insert permission.
            .Add(New UICommandDefinition( _
             Constants.StandardCommandDefinitions.Copy.Name, _
               Resources.toolCopy, _
                 Site + "." + Constants.Tasks, _
                Constants.StandardCommandDefinitions.Copy.BitmapIndex, _
              Nothing, "eaReason.Insert"))

            .Add(New UICommandDefinition( _
           Constants.StandardCommandDefinitions.Refresh.Name, _
           Resources.toolRefresh, _
           Site + "." + Constants.Tasks, _
            Constants.StandardCommandDefinitions.Refresh.BitmapIndex, _
             Constants.StandardCommandDefinitions.Refresh.ShortcutKeys, _
                 "eaReason.Select"))

            .Add(New UICommandDefinition( _
             Constants.StandardCommandDefinitions.FillAll.Name, _
           Resources.toolLoadAll, _
            Site + "." + Constants.Tasks, _
            Constants.StandardCommandDefinitions.FillAll.BitmapIndex, _
            Constants.StandardCommandDefinitions.FillAll.ShortcutKeys, _
                "eaReason.Select"))

            .Add(New UICommandDefinition( _
             Constants.StandardCommandDefinitions.Print.Name, _
              Resources.toolPrint, _
                 Site + "." + Constants.Tasks, _
                Constants.StandardCommandDefinitions.Print.BitmapIndex, _
                 Constants.StandardCommandDefinitions.Print.ShortcutKeys, _
               "eaReason.Select"))

            ' Export is the parent of the Excel option that follows.
            .Add(New UICommandDefinition( _
            Constants.StandardCommandDefinitions.Export.Name, _
             Resources.toolExport, _
                 Site))

            .Add(New UICommandDefinition( _
            Constants.StandardCommandDefinitions.Export.ExcelOptions.Name, _
             Resources.toolExportExcel, _
                Site + "." + Constants.StandardCommandDefinitions.Export.Name, _
                Constants.StandardCommandDefinitions.Export.ExcelOptions.BitmapIndex, _
              Nothing, "eaReason.Select"))

            ' These mirror the selection list's relationship entries: each uses the related
            ' entity's Select permission and nests under Site + "." + Relationships.Name.
            .Add(New UICommandDefinition("eaMobileDispose", "eaMobileDispose", Site + "." + Constants.StandardCommandDefinitions.Relationships.Name, 11, Nothing, "eaMobileDispose.Select"))
            .Add(New UICommandDefinition("eaTransaction", "eaTransaction", Site + "." + Constants.StandardCommandDefinitions.Relationships.Name, 11, Nothing, "eaTransaction.Select"))
            ' Relationships sits directly under Site and is the parent of the two entries above.
            .Add(New UICommandDefinition( _
            Constants.StandardCommandDefinitions.Relationships.Name, _
             Resources.toolRelations, _
              Site))

        End With

    End Sub

End Class
#End Region

End Namespace
