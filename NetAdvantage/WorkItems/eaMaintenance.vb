' Defines the UI work items for eaMaintenance: a form work item, a WorkWith work item and a
' selection-list work item. The form work item creates a new eaMaintenanceDataSet on request.
' During OnInitialized it registers one form under the key "eaMaintenance" and exposes that form
' as RootForm, so the root form can only be read after initialization. Both list-style work items
' build a tree of command definitions. Each parent path is Site with ".Tasks", ".Export" or
' ".Relationships" appended, and each command carries a permission string. The selection list
' chains its constructors down to one that can add the CRUD command set.
Imports System.Collections.Generic
Imports System.Windows.Forms
Imports System.Xml.Serialization
Imports DeKlarit.Win.Helper

Imports Deklarit.Practices.CompositeUI
Imports Deklarit.Practices.CompositeUI.WorkItems
Imports NetAdvantage.SmartParts
Imports ZenlaRix
Imports ZenlaRixBusinessFramework

Namespace WorkItems

''' <summary>
''' Workitem for eaMaintenance workwith and form
''' </summary>
Public Class eaMaintenanceWorkItem

    Inherits FormWorkItemBase

#Region " Overridden Methods "

    ''' <summary>
    ''' Create ZenlaRix.eaMaintenanceDataSet
    ''' </summary>
    Public Overrides Function CreateDataSet() As System.Data.DataSet
        ' Each call builds a new, separate dataset instance and nothing is cached here, so a
        ' caller that needs one shared dataset must keep the returned object.
        Return New ZenlaRix.eaMaintenanceDataSet
    End Function

#End Region

#Region " Current Tree Helper Shortcuts "

    ''' -----------------------------------------------------------------------------
    ''' <summary>
    ''' This must be overrided in solution to provide the default form
    ''' </summary>
    ''' <returns>FormDefinition</returns>
    ''' -----------------------------------------------------------------------------
    Public Overrides ReadOnly Property RootForm() As FormDefinition
        Get
            ' Delegates to the eaMaintenance property, so the root form is whatever OnInitialized
            ' stored under the "eaMaintenance" key; before that call there is no entry to return.
            Return eaMaintenance()
        End Get
    End Property


    ''' <summary>
    ''' eaMaintenance form.
    ''' </summary>
    Public ReadOnly Property eaMaintenance() As FormDefinition
        Get
            ' The key must match the one used in OnInitialized exactly. Renaming one without the
            ' other breaks RootForm and every command registration that reads this property.
            Return m_FormDefinitionDictionary("eaMaintenance")
        End Get
    End Property

#End Region

#Region " Initialization "

    ''' <summary>
    ''' Add all form to current workitem dictionary
    ''' </summary>
    Protected Overrides Sub OnInitialized()

        'Form definitions
        m_FormDefinitionDictionary.Add("eaMaintenance", New FormDefinition(Me, New NetAdvantage.SmartParts.eaMaintenanceFormUserControl, StringResources.eaMaintenanceName, StringResources.eaMaintenanceDescription, "NetAdvantage"))

        'Add command definitions
        eaMaintenance.UICommandDefinitionContainer.Add(Constants.StandardCommandDefinitions.GetFormCommands(eaMaintenance.Site))
        'Add report command
        Dim command As UICommandDefinition = Nothing
        'NeweaAsset
        command = New UICommandDefinition("NeweaAsset", "eaAsset", eaMaintenance.Site & ".New", 3, Nothing, DeklaritMode.Update)
        ' The permission belongs to eaAsset, the entity named in the command's name and caption,
        ' rather than to eaMaintenance.
        command.PermissionName = "eaAsset.Insert"
        ' The same local variable is reused for the next command. This definition is added before
        ' the variable is reassigned, so both commands stay registered.
        eaMaintenance.UICommandDefinitionContainer.Add(command)
        'VieweaAsset
        command = New UICommandDefinition("VieweaAsset", "eaAsset", eaMaintenance.Site & ".View", 3, Nothing, DeklaritMode.Update)
        ' Viewing needs only eaAsset.Select, although the command is built with
        ' DeklaritMode.Update just like NeweaAsset.
        command.PermissionName = "eaAsset.Select"
        eaMaintenance.UICommandDefinitionContainer.Add(command)

        ' Base initialization runs last, so the form entry and all of its commands, including the
        ' two eaAsset ones, are already in place when it executes.
        MyBase.OnInitialized()

    End Sub

#End Region

End Class


''' -----------------------------------------------------------------------------
''' Project	 : NetAdvantage
''' Class	 : WorkItems.eaMaintenanceWorkWithWorkItem
''' -----------------------------------------------------------------------------
''' <summary>
''' Work item for eaMaintenanceWorkWith
''' </summary>
''' -----------------------------------------------------------------------------
Public Class eaMaintenanceWorkWithWorkItem

	Inherits WorkWithWorkItemBase(Of eaMaintenanceWorkWith)

	' WorkWith work item constructor shortcut
	Public Sub New()
		' Passes the entity name to the base class; Site, used in every parent path below, is read
		' only after this call.
		MyBase.New("eaMaintenance")
		' Parent entries (Tasks, Export, Relationships) use the site-level overloads. Every leaf
		' names its parent by appending a suffix to Site: with Site "S", Refresh lands under
		' "S.Tasks" and ExportExcel under "S.Export". Each leaf permission is one entity.action
		' string, except View, which lists eaMaintenance.Select then a "!"-prefixed
		' eaMaintenance.Update, separated by a semicolon. Copy reuses the Insert permission.
		' Shortcuts are Insert, Delete, F5, F6 and Keys.Control Or Keys.P, which combines the
		' modifier flag with the P key.
		UICommandDefinitionContainer.Add(New UICommandDefinition() {New UICommandDefinition("Tasks", Global.Deklarit.Resources.Resources.Tasks, Site, True), New UICommandDefinition("View", Global.Deklarit.Resources.Resources.toolDisplay, Site & ".Tasks", 15, Nothing, "eaMaintenance.Select;!eaMaintenance.Update"), New UICommandDefinition("Insert", Global.Deklarit.Resources.Resources.toolInsert, Site & ".Tasks", 0, Keys.Insert, "eaMaintenance.Insert"), New UICommandDefinition("Update", Global.Deklarit.Resources.Resources.toolUpdate, Site & ".Tasks", 1, Nothing, "eaMaintenance.Update"), New UICommandDefinition("Delete", Global.Deklarit.Resources.Resources.toolDelete, Site & ".Tasks", 2, Keys.Delete, "eaMaintenance.Delete"), New UICommandDefinition("Copy", Global.Deklarit.Resources.Resources.toolCopy, Site & ".Tasks", 12, Nothing, "eaMaintenance.Insert"), New UICommandDefinition("Refresh", Global.Deklarit.Resources.Resources.toolRefresh, Site & ".Tasks", 3, Keys.F5, "eaMaintenance.Select"), New UICommandDefinition("FillAll", Global.Deklarit.Resources.Resources.toolLoadAll, Site & ".Tasks", 9, Keys.F6, "eaMaintenance.Select"), New UICommandDefinition("Print", Global.Deklarit.Resources.Resources.toolPrint, Site & ".Tasks", 5, Keys.Control Or Keys.P, "eaMaintenance.Select"), New UICommandDefinition("Export", Global.Deklarit.Resources.Resources.toolExport, Site, False, True), New UICommandDefinition("ExportExcel", Global.Deklarit.Resources.Resources.toolExportExcel, Site & ".Export", 8, Nothing, "eaMaintenance.Select"), New UICommandDefinition("eaAsset", "eaAsset", Site & ".Relationships", 11, Nothing, "eaAsset.Select"), New UICommandDefinition("Relationships", Global.Deklarit.Resources.Resources.toolRelations, Site, False, True)})
	End Sub

End Class

''' -----------------------------------------------------------------------------
''' Project : NetAdvantage
''' Class : SelectionListworkItem
''' -----------------------------------------------------------------------------
''' <summary>
''' workItem for the eaMaintenanceSelection
''' </summary>
''' -----------------------------------------------------------------------------
Public Class eaMaintenanceSelectionListWorkItem
    Inherits SelectionListWorkItemBase

#Region " Constructors overloads "

    ''' <summary>
    ''' Default constructor
    ''' </summary>
    Public Sub New()
        ' Uses a new eaMaintenanceWorkWith as the filtered view and requests the CRUD commands,
        ' passing through both other constructors.
        Me.New(New eaMaintenanceWorkWith, True)
    End Sub

    ''' <summary>
    ''' Constructor with default values
    ''' </summary>
    Public Sub New(ByVal filteredView As Control, ByVal addCRUDCommands As Boolean)
        ' No unfiltered view is given here, so Nothing reaches the base constructor.
        Me.New(filteredView, Nothing, addCRUDCommands)
    End Sub

    ''' <summary>
    ''' Constructor with default values
    ''' </summary>
    Public Sub New(ByVal filteredView As Control, ByVal unfilteredView As Control, ByVal addCrudCommands As Boolean)
        ' Site is read only after this call, so the command paths below depend on it having
        ' completed.
        MyBase.New(filteredView, unfilteredView)

        ' When False, this class adds no commands of its own, leaving whatever the base class
        ' defines.
        If addCrudCommands Then
            ' Same leaves, permissions and shortcuts as the WorkWith work item. This array
            ' contains no "Tasks" parent entry of its own, yet the leaves still point at Site &
            ' ".Tasks", and eaAsset still sits under Site & ".Relationships".
            UICommandDefinitionContainer.Add(New UICommandDefinition() {New UICommandDefinition("View", Global.Deklarit.Resources.Resources.toolDisplay, Site & ".Tasks", 15, Nothing, "eaMaintenance.Select;!eaMaintenance.Update"), New UICommandDefinition("Insert", Global.Deklarit.Resources.Resources.toolInsert, Site & ".Tasks", 0, Keys.Insert, "eaMaintenance.Insert"), New UICommandDefinition("Update", Global.Deklarit.Resources.Resources.toolUpdate, Site & ".Tasks", 1, Nothing, "eaMaintenance.Update"), New UICommandDefinition("Delete", Global.Deklarit.Resources.Resources.toolDelete, Site & ".Tasks", 2, Keys.Delete, "eaMaintenance.Delete"), New UICommandDefinition("Copy", Global.Deklarit.Resources.Resources.toolCopy, Site & ".Tasks", 12, Nothing, "eaMaintenance.Insert"), New UICommandDefinition("Refresh", Global.Deklarit.Resources.Resources.toolRefresh, Site & ".Tasks", 3, Keys.F5, "eaMaintenance.Select"), New UICommandDefinition("FillAll", Global.Deklarit.Resources.Resources.toolLoadAll, Site & ".Tasks", 9, Keys.F6, "eaMaintenance.Select"), New UICommandDefinition("Print", Global.Deklarit.Resources.Resources.toolPrint, Site & ".Tasks", 5, Keys.Control Or Keys.P, "eaMaintenance.Select"), New UICommandDefinition("Export", Global.Deklarit.Resources.Resources.toolExport, Site, False, True), New UICommandDefinition("ExportExcel", Global.Deklarit.Resources.Resources.toolExportExcel, Site & ".Export", 8, Nothing, "eaMaintenance.Select"), New UICommandDefinition("eaAsset", "eaAsset", Site & ".Relationships", 11, Nothing, "eaAsset.Select"), New UICommandDefinition("Relationships", Global.Deklarit.Resources.Resources.toolRelations, Site, False, True)})
        End If

    End Sub

#End Region

End Class

End Namespace
