' Defines the three work items behind the xCountries screens: a selection list, a single-record
' form, and a work-with list. Both list constructors register task, export and relationship
' commands whose permissions are built from xCountries, with one relationship to xAddresses. The
' form work item returns a new xCountriesDataSet. In OnInitialized it stores one form definition
' under the key "xCountries", then adds the standard form commands and a New/View pair for
' xAddresses to that form's Site. RootForm and xCountries both read that entry, so they depend on
' OnInitialized having run.
Imports Microsoft.VisualBasic
Imports System
Imports System.Windows.Forms
Imports System.Data
Imports Microsoft.Practices.CompositeUI
Imports Microsoft.Practices.CompositeUI.Commands
Imports Deklarit.Practices.CompositeUI
Imports Deklarit.Practices.CompositeUI.WorkItems
Imports Deklarit.Practices.CompositeUI.Events
Imports ZenlaRix
Imports ZenlaRix.DALStrongTyped
Imports ZenlaRix.DALStrongTyped.xCountriesDALSTADAPTER

Namespace WorkItems
    ''' <summary>
    ''' Selection-list variant; it adds no "Tasks" entry itself, and with addCrudCommands False it
    ''' adds no commands at all.
    ''' </summary>
    Public Class xCountriesSelectionListWorkItem
        Inherits Deklarit.Practices.CompositeUI.WorkItems.SelectionListWorkItemBase

        Public Sub New()
            ' Chains as New(xCountriesWorkWith, True), then (control, Nothing, True), so the base
            ' gets no unfiltered view and the full command list is added.
            Me.New(New SmartParts.xCountriesWorkWith, True)
        End Sub

        Public Sub New(ByVal filteredView As Control, ByVal addCRUDCommands As Boolean)
            ' Passes Nothing as the unfiltered view.
            Me.New(filteredView, Nothing, addCRUDCommands)
        End Sub

        Public Sub New(ByVal filteredView As Control, ByVal unfilteredView As Control, ByVal addCrudCommands As Boolean)
            ' Me.Site, used in every path below, is read only after base construction.
            MyBase.New(filteredView, unfilteredView)

            If addCrudCommands Then
                ' Entries under Site + ".Tasks" need xCountries permissions: View pairs Select
                ' with !xCountries.Update, and Copy reuses Insert. The single relationship entry
                ' sits under ".Relationships" and needs xAddresses.Select.
                Me.UICommandDefinitionContainer.Add(New UICommandDefinition() _
                  { _
                      New UICommandDefinition("View", Deklarit.Resources.Resources.toolDisplay, Me.Site + ".Tasks", 15, , "xCountries.Select;!xCountries.Update"), _
                      New UICommandDefinition("Insert", Deklarit.Resources.Resources.toolInsert, Me.Site + ".Tasks", 0, Windows.Forms.Keys.Insert, "xCountries.Insert"), _
                      New UICommandDefinition("Update", Deklarit.Resources.Resources.toolUpdate, Me.Site + ".Tasks", 1, , "xCountries.Update"), _
                      New UICommandDefinition("Delete", Deklarit.Resources.Resources.toolDelete, Me.Site + ".Tasks", 2, Windows.Forms.Keys.Delete, "xCountries.Delete"), _
                      New UICommandDefinition("Copy", Deklarit.Resources.Resources.toolCopy, Me.Site + ".Tasks", 12, , "xCountries.Insert"), _
                      New UICommandDefinition("Refresh", Deklarit.Resources.Resources.toolRefresh, Me.Site + ".Tasks", 3, Windows.Forms.Keys.F5, "xCountries.Select"), _
                      New UICommandDefinition("FillAll", Deklarit.Resources.Resources.toolLoadAll, Me.Site + ".Tasks", 9, Windows.Forms.Keys.F6, "xCountries.Select"), _
                      New UICommandDefinition("Print", Deklarit.Resources.Resources.toolPrint, Me.Site + ".Tasks", 5, Windows.Forms.Keys.Control Or Windows.Forms.Keys.P, "xCountries.Select"), _
                      New UICommandDefinition("Export", Deklarit.Resources.Resources.toolExport, Me.Site, False, True), _
                      New UICommandDefinition("ExportExcel", Deklarit.Resources.Resources.toolExportExcel, Me.Site + ".Export", 8, , "xCountries.Select"), _
                      New UICommandDefinition("xAddresses", "xAddresses", Me.Site & ".Relationships", 11, , "xAddresses.Select"), _
                      New UICommandDefinition("Relationships", Deklarit.Resources.Resources.toolRelations, Me.Site, False, True) _
                  })
            End If
        End Sub
    End Class

    ''' <summary>
    ''' Form work item for one xCountries record, backed by m_FormDefinitionDictionary.
    ''' </summary>
    Public Class xCountriesWorkItem
        Inherits FormWorkItemBase

        Public Sub New()
            MyBase.New()
        End Sub

        Public Overrides Function CreateDataSet() As DataSet
            ' A new, empty dataset is built on each call.
            Return New xCountriesDataSet
        End Function

        Protected Overrides Sub OnInitialized()
            ' The key "xCountries" must equal the one the xCountries property reads; the lines
            ' after this depend on the entry existing.
            m_FormDefinitionDictionary.Add("xCountries", New FormDefinition(Me, New SmartParts.xCountriesFormUserControl, StringResources.xCountriesName, StringResources.xCountriesDescription, "NetAdvantage"))

            xCountries.UICommandDefinitionContainer.Add(Deklarit.Practices.CompositeUI.Constants.StandardCommandDefinitions.GetFormCommands(xCountries.Site))

            ' Reused for both commands; each is added before the variable is reassigned.
            Dim newitem As UICommandDefinition = Nothing

		'xAddresses
		newitem = New UICommandDefinition("NewxAddresses", "xAddresses", Me.xCountries.Site & ".New", 3, , DeklaritMode.FormCall)
		' New under Site & ".New" requires xAddresses.Insert; the View command below, under
		' ".View", requires xAddresses.Select.
		newitem.PermissionName = "xAddresses.Insert"
		Me.xCountries.UICommandDefinitionContainer.Add(newitem)
		
		newitem = New UICommandDefinition("ViewxAddresses", "xAddresses", Me.xCountries.Site & ".View", 3, , DeklaritMode.FormCall)
		newitem.PermissionName = "xAddresses.Select"
		Me.xCountries.UICommandDefinitionContainer.Add(newitem)
		

            ' Runs after registration so the base sees the form and both added commands.
            MyBase.OnInitialized()
        End Sub

        Public Overrides ReadOnly Property RootForm() As FormDefinition
            Get
                ' The root form is the entry stored under "xCountries".
                Return xCountries
            End Get
        End Property

        Public ReadOnly Property xCountries() As FormDefinition
            Get
                ' Before OnInitialized has run, there is no "xCountries" entry to return.
                Return m_FormDefinitionDictionary.Item("xCountries")
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Work-with list for xCountries; its commands are fixed in the constructor.
    ''' </summary>
    Public Class xCountriesWorkWithWorkItem
        Inherits Deklarit.Practices.CompositeUI.WorkItems.WorkWithWorkItemBase(Of SmartParts.xCountriesWorkWith)

        Public Sub New()
            ' "xCountries" matches the prefix of the permission strings below.
            MyBase.New("xCountries")

            ' Adds the "Tasks" parent entry (Site, True) that the ".Tasks" paths refer to, then
            ' the same entries as the selection list, unconditionally.
            Me.UICommandDefinitionContainer.Add(New UICommandDefinition() _
              { _
                  New UICommandDefinition("Tasks", Deklarit.Resources.Resources.Tasks, Me.Site, True), _
                  New UICommandDefinition("View", Deklarit.Resources.Resources.toolDisplay, Me.Site + ".Tasks", 15, , "xCountries.Select;!xCountries.Update"), _
                  New UICommandDefinition("Insert", Deklarit.Resources.Resources.toolInsert, Me.Site + ".Tasks", 0, Windows.Forms.Keys.Insert, "xCountries.Insert"), _
                  New UICommandDefinition("Update", Deklarit.Resources.Resources.toolUpdate, Me.Site + ".Tasks", 1, , "xCountries.Update"), _
                  New UICommandDefinition("Delete", Deklarit.Resources.Resources.toolDelete, Me.Site + ".Tasks", 2, Windows.Forms.Keys.Delete, "xCountries.Delete"), _
                  New UICommandDefinition("Copy", Deklarit.Resources.Resources.toolCopy, Me.Site + ".Tasks", 12, , "xCountries.Insert"), _
                  New UICommandDefinition("Refresh", Deklarit.Resources.Resources.toolRefresh, Me.Site + ".Tasks", 3, Windows.Forms.Keys.F5, "xCountries.Select"), _
                  New UICommandDefinition("FillAll", Deklarit.Resources.Resources.toolLoadAll, Me.Site + ".Tasks", 9, Windows.Forms.Keys.F6, "xCountries.Select"), _
                  New UICommandDefinition("Print", Deklarit.Resources.Resources.toolPrint, Me.Site + ".Tasks", 5, Windows.Forms.Keys.Control Or Windows.Forms.Keys.P, "xCountries.Select"), _
                  New UICommandDefinition("Export", Deklarit.Resources.Resources.toolExport, Me.Site, False, True), _
                  New UICommandDefinition("ExportExcel", Deklarit.Resources.Resources.toolExportExcel, Me.Site + ".Export", 8, , "xCountries.Select") _
                  , _
			  			  New UICommandDefinition("xAddresses", "xAddresses", Me.Site & ".Relationships", 11, , "xAddresses.Select") _
			   _
                  , _
						 New UICommandDefinition("Relationships", Deklarit.Resources.Resources.toolRelations, Me.Site, False, True) _
                  })

        End Sub

    End Class

End Namespace
