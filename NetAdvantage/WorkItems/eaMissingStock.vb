' Defines the form, WorkWith and selection-list work items for eaMissingStock. The form work item
' creates a new eaMissingStockDataSet on request. It registers a single form under the key
' "eaMissingStock" in OnInitialized and returns it as RootForm, so RootForm is readable only after
' initialization. Apart from the standard form commands, the form gets no extra commands. The two
' list-style work items define Tasks, Export and Relationships command trees keyed off their Site.
' Each command is guarded by an eaMissingStock permission string.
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
''' Workitem for eaMissingStock workwith and form
''' </summary>
Public Class eaMissingStockWorkItem

    Inherits FormWorkItemBase

#Region " Overridden Methods "

    ''' <summary>
    ''' Create ZenlaRix.eaMissingStockDataSet
    ''' </summary>
    Public Overrides Function CreateDataSet() As System.Data.DataSet
        ' A fresh dataset is returned on every call. Callers that must share data have to hold on
        ' to one instance themselves.
        Return New ZenlaRix.eaMissingStockDataSet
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
            ' Resolves through the eaMissingStock property, which depends on the dictionary entry
            ' added in OnInitialized.
            Return eaMissingStock()
        End Get
    End Property


    ''' <summary>
    ''' eaMissingStock form.
    ''' </summary>
    Public ReadOnly Property eaMissingStock() As FormDefinition
        Get
            ' The lookup key has to stay identical to the one used when the form is registered, or
            ' RootForm and the command setup fail to find the form.
            Return m_FormDefinitionDictionary("eaMissingStock")
        End Get
    End Property

#End Region

#Region " Initialization "

    ''' <summary>
    ''' Add all form to current workitem dictionary
    ''' </summary>
    Protected Overrides Sub OnInitialized()

        'Form definitions
        m_FormDefinitionDictionary.Add("eaMissingStock", New FormDefinition(Me, New NetAdvantage.SmartParts.eaMissingStockFormUserControl, StringResources.eaMissingStockName, StringResources.eaMissingStockDescription, "NetAdvantage"))

        'Add command definitions
        eaMissingStock.UICommandDefinitionContainer.Add(Constants.StandardCommandDefinitions.GetFormCommands(eaMissingStock.Site))

        ' Runs after the form and its standard commands have been registered, so both exist before
        ' base initialization executes.
        MyBase.OnInitialized()

    End Sub

#End Region

End Class


''' -----------------------------------------------------------------------------
''' Project	 : NetAdvantage
''' Class	 : WorkItems.eaMissingStockWorkWithWorkItem
''' -----------------------------------------------------------------------------
''' <summary>
''' Work item for eaMissingStockWorkWith
''' </summary>
''' -----------------------------------------------------------------------------
Public Class eaMissingStockWorkWithWorkItem

	Inherits WorkWithWorkItemBase(Of eaMissingStockWorkWith)

	' WorkWith work item constructor shortcut
	Public Sub New()
		' The entity name given here is the one every permission string below is built around.
		MyBase.New("eaMissingStock")
		' Leaves find their parents by suffixing Site, for example Site & ".Tasks" for Insert and
		' Site & ".Export" for ExportExcel. View's permission lists eaMissingStock.Select then a
		' "!"-prefixed eaMissingStock.Update, separated by a semicolon. Copy shares Insert's
		' permission. A Relationships parent is defined, but no leaf in this array targets Site &
		' ".Relationships". Ctrl+P is formed by Or-ing Keys.Control with Keys.P.
		UICommandDefinitionContainer.Add(New UICommandDefinition() {New UICommandDefinition("Tasks", Global.Deklarit.Resources.Resources.Tasks, Site, True), New UICommandDefinition("View", Global.Deklarit.Resources.Resources.toolDisplay, Site & ".Tasks", 15, Nothing, "eaMissingStock.Select;!eaMissingStock.Update"), New UICommandDefinition("Insert", Global.Deklarit.Resources.Resources.toolInsert, Site & ".Tasks", 0, Keys.Insert, "eaMissingStock.Insert"), New UICommandDefinition("Update", Global.Deklarit.Resources.Resources.toolUpdate, Site & ".Tasks", 1, Nothing, "eaMissingStock.Update"), New UICommandDefinition("Delete", Global.Deklarit.Resources.Resources.toolDelete, Site & ".Tasks", 2, Keys.Delete, "eaMissingStock.Delete"), New UICommandDefinition("Copy", Global.Deklarit.Resources.Resources.toolCopy, Site & ".Tasks", 12, Nothing, "eaMissingStock.Insert"), New UICommandDefinition("Refresh", Global.Deklarit.Resources.Resources.toolRefresh, Site & ".Tasks", 3, Keys.F5, "eaMissingStock.Select"), New UICommandDefinition("FillAll", Global.Deklarit.Resources.Resources.toolLoadAll, Site & ".Tasks", 9, Keys.F6, "eaMissingStock.Select"), New UICommandDefinition("Print", Global.Deklarit.Resources.Resources.toolPrint, Site & ".Tasks", 5, Keys.Control Or Keys.P, "eaMissingStock.Select"), New UICommandDefinition("Export", Global.Deklarit.Resources.Resources.toolExport, Site, False, True), New UICommandDefinition("ExportExcel", Global.Deklarit.Resources.Resources.toolExportExcel, Site & ".Export", 8, Nothing, "eaMissingStock.Select"), New UICommandDefinition("Relationships", Global.Deklarit.Resources.Resources.toolRelations, Site, False, True)})
	End Sub

End Class

''' -----------------------------------------------------------------------------
''' Project : NetAdvantage
''' Class : SelectionListworkItem
''' -----------------------------------------------------------------------------
''' <summary>
''' workItem for the eaMissingStockSelection
''' </summary>
''' -----------------------------------------------------------------------------
Public Class eaMissingStockSelectionListWorkItem
    Inherits SelectionListWorkItemBase

#Region " Constructors overloads "

    ''' <summary>
    ''' Default constructor
    ''' </summary>
    Public Sub New()
        ' Builds a new eaMissingStockWorkWith as the filtered view and requests the CRUD commands.
        Me.New(New eaMissingStockWorkWith, True)
    End Sub

    ''' <summary>
    ''' Constructor with default values
    ''' </summary>
    Public Sub New(ByVal filteredView As Control, ByVal addCRUDCommands As Boolean)
        ' Forwards with Nothing as the unfiltered view.
        Me.New(filteredView, Nothing, addCRUDCommands)
    End Sub

    ''' <summary>
    ''' Constructor with default values
    ''' </summary>
    Public Sub New(ByVal filteredView As Control, ByVal unfilteredView As Control, ByVal addCrudCommands As Boolean)
        ' Site becomes usable for the command paths only after this call.
        MyBase.New(filteredView, unfilteredView)

        ' With False, this class adds no commands of its own.
        If addCrudCommands Then
            ' Matches the WorkWith set minus the "Tasks" parent entry. The leaves still reference
            ' Site & ".Tasks", and the Relationships parent is again defined with no leaf under
            ' it.
            UICommandDefinitionContainer.Add(New UICommandDefinition() {New UICommandDefinition("View", Global.Deklarit.Resources.Resources.toolDisplay, Site & ".Tasks", 15, Nothing, "eaMissingStock.Select;!eaMissingStock.Update"), New UICommandDefinition("Insert", Global.Deklarit.Resources.Resources.toolInsert, Site & ".Tasks", 0, Keys.Insert, "eaMissingStock.Insert"), New UICommandDefinition("Update", Global.Deklarit.Resources.Resources.toolUpdate, Site & ".Tasks", 1, Nothing, "eaMissingStock.Update"), New UICommandDefinition("Delete", Global.Deklarit.Resources.Resources.toolDelete, Site & ".Tasks", 2, Keys.Delete, "eaMissingStock.Delete"), New UICommandDefinition("Copy", Global.Deklarit.Resources.Resources.toolCopy, Site & ".Tasks", 12, Nothing, "eaMissingStock.Insert"), New UICommandDefinition("Refresh", Global.Deklarit.Resources.Resources.toolRefresh, Site & ".Tasks", 3, Keys.F5, "eaMissingStock.Select"), New UICommandDefinition("FillAll", Global.Deklarit.Resources.Resources.toolLoadAll, Site & ".Tasks", 9, Keys.F6, "eaMissingStock.Select"), New UICommandDefinition("Print", Global.Deklarit.Resources.Resources.toolPrint, Site & ".Tasks", 5, Keys.Control Or Keys.P, "eaMissingStock.Select"), New UICommandDefinition("Export", Global.Deklarit.Resources.Resources.toolExport, Site, False, True), New UICommandDefinition("ExportExcel", Global.Deklarit.Resources.Resources.toolExportExcel, Site & ".Export", 8, Nothing, "eaMissingStock.Select"), New UICommandDefinition("Relationships", Global.Deklarit.Resources.Resources.toolRelations, Site, False, True)})
        End If

    End Sub

#End Region

End Class

End Namespace
