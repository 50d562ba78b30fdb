' Defines a form work item and a selection-list work item for eaMobileAudit; this file declares no
' WorkWith work item class. The form work item creates a new eaMobileAuditDataSet, registers one
' form under "eaMobileAudit" in OnInitialized with only the standard form commands, and returns it
' as RootForm. The selection list builds an eaMobileAuditWorkWith by default and can add the CRUD
' command tree.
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
''' Workitem for eaMobileAudit workwith and form
''' </summary>
Public Class eaMobileAuditWorkItem

    Inherits FormWorkItemBase

#Region " Overridden Methods "

    ''' <summary>
    ''' Create ZenlaRix.eaMobileAuditDataSet
    ''' </summary>
    Public Overrides Function CreateDataSet() As System.Data.DataSet
        ' Returns a new instance on every call.
        Return New ZenlaRix.eaMobileAuditDataSet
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
            ' Valid only once OnInitialized has stored the "eaMobileAudit" entry.
            Return eaMobileAudit()
        End Get
    End Property


    ''' <summary>
    ''' eaMobileAudit form.
    ''' </summary>
    Public ReadOnly Property eaMobileAudit() As FormDefinition
        Get
            ' Key must stay in step with the one used in OnInitialized.
            Return m_FormDefinitionDictionary("eaMobileAudit")
        End Get
    End Property

#End Region

#Region " Initialization "

    ''' <summary>
    ''' Add all form to current workitem dictionary
    ''' </summary>
    Protected Overrides Sub OnInitialized()

        'Form definitions
        m_FormDefinitionDictionary.Add("eaMobileAudit", New FormDefinition(Me, New NetAdvantage.SmartParts.eaMobileAuditFormUserControl, StringResources.eaMobileAuditName, StringResources.eaMobileAuditDescription, "NetAdvantage"))

        'Add command definitions
        eaMobileAudit.UICommandDefinitionContainer.Add(Constants.StandardCommandDefinitions.GetFormCommands(eaMobileAudit.Site))

        ' Called after the form and its commands are registered.
        MyBase.OnInitialized()

    End Sub

#End Region

End Class


''' -----------------------------------------------------------------------------
''' Project : NetAdvantage
''' Class : SelectionListworkItem
''' -----------------------------------------------------------------------------
''' <summary>
''' workItem for the eaMobileAuditSelection
''' </summary>
''' -----------------------------------------------------------------------------
Public Class eaMobileAuditSelectionListWorkItem
    Inherits SelectionListWorkItemBase

#Region " Constructors overloads "

    ''' <summary>
    ''' Default constructor
    ''' </summary>
    Public Sub New()
        ' Default path: a new eaMobileAuditWorkWith as filtered view, CRUD commands on.
        Me.New(New eaMobileAuditWorkWith, True)
    End Sub

    ''' <summary>
    ''' Constructor with default values
    ''' </summary>
    Public Sub New(ByVal filteredView As Control, ByVal addCRUDCommands As Boolean)
        ' Passes Nothing as the unfiltered view.
        Me.New(filteredView, Nothing, addCRUDCommands)
    End Sub

    ''' <summary>
    ''' Constructor with default values
    ''' </summary>
    Public Sub New(ByVal filteredView As Control, ByVal unfilteredView As Control, ByVal addCrudCommands As Boolean)
        ' Site is used by the command paths below only after this call.
        MyBase.New(filteredView, unfilteredView)

        ' False skips adding this class's commands entirely.
        If addCrudCommands Then
            ' Leaves hang under Site & ".Tasks" or Site & ".Export". View combines
            ' eaMobileAudit.Select with a "!"-prefixed eaMobileAudit.Update, and Copy reuses the
            ' Insert permission.
            UICommandDefinitionContainer.Add(New UICommandDefinition() {New UICommandDefinition("View", Global.Deklarit.Resources.Resources.toolDisplay, Site & ".Tasks", 15, Nothing, "eaMobileAudit.Select;!eaMobileAudit.Update"), New UICommandDefinition("Insert", Global.Deklarit.Resources.Resources.toolInsert, Site & ".Tasks", 0, Keys.Insert, "eaMobileAudit.Insert"), New UICommandDefinition("Update", Global.Deklarit.Resources.Resources.toolUpdate, Site & ".Tasks", 1, Nothing, "eaMobileAudit.Update"), New UICommandDefinition("Delete", Global.Deklarit.Resources.Resources.toolDelete, Site & ".Tasks", 2, Keys.Delete, "eaMobileAudit.Delete"), New UICommandDefinition("Copy", Global.Deklarit.Resources.Resources.toolCopy, Site & ".Tasks", 12, Nothing, "eaMobileAudit.Insert"), New UICommandDefinition("Refresh", Global.Deklarit.Resources.Resources.toolRefresh, Site & ".Tasks", 3, Keys.F5, "eaMobileAudit.Select"), New UICommandDefinition("FillAll", Global.Deklarit.Resources.Resources.toolLoadAll, Site & ".Tasks", 9, Keys.F6, "eaMobileAudit.Select"), New UICommandDefinition("Print", Global.Deklarit.Resources.Resources.toolPrint, Site & ".Tasks", 5, Keys.Control Or Keys.P, "eaMobileAudit.Select"), New UICommandDefinition("Export", Global.Deklarit.Resources.Resources.toolExport, Site, False, True), New UICommandDefinition("ExportExcel", Global.Deklarit.Resources.Resources.toolExportExcel, Site & ".Export", 8, Nothing, "eaMobileAudit.Select"), New UICommandDefinition("Relationships", Global.Deklarit.Resources.Resources.toolRelations, Site, False, True)})
        End If

    End Sub

#End Region

End Class

End Namespace
