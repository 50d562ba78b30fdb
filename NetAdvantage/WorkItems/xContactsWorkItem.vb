' Defines the three work items behind the xContacts screens: a selection list, a single-record
' form, and a work-with list. The two list constructors fill UICommandDefinitionContainer with
' task, export and relationship commands, whose permission strings are built from xContacts,
' eaMobileCheckOut, eaMobileMaintenance, eaTransaction and xContactAttachment. The form work item
' hands out a fresh xContactsDataSet. In OnInitialized it registers its one form definition under
' the key "xContacts", then attaches the standard form commands and New/View calls for the four
' related names to that form's Site. RootForm and xContacts both read that single dictionary
' entry, so they only return a value after OnInitialized has added it.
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
Imports ZenlaRix.DALStrongTyped.xContactsDALSTADAPTER

Namespace WorkItems
    ''' <summary>
    ''' Selection-list variant of the xContacts list; unlike xContactsWorkWithWorkItem it adds no
    ''' "Tasks" entry of its own, and it can be built with no commands at all when addCrudCommands
    ''' is False.
    ''' </summary>
    Public Class xContactsSelectionListWorkItem
        Inherits Deklarit.Practices.CompositeUI.WorkItems.SelectionListWorkItemBase

        Public Sub New()
            ' Default path: a new xContactsWorkWith control and True go to the two-argument
            ' constructor, which chains on as (control, Nothing, True), so the base gets no
            ' unfiltered view and the full command list is added.
            Me.New(New SmartParts.xContactsWorkWith, True)
        End Sub

        Public Sub New(ByVal filteredView As Control, ByVal addCRUDCommands As Boolean)
            ' Supplies Nothing as the unfiltered view, so only the filtered control reaches the
            ' base.
            Me.New(filteredView, Nothing, addCRUDCommands)
        End Sub

        Public Sub New(ByVal filteredView As Control, ByVal unfilteredView As Control, ByVal addCrudCommands As Boolean)
            ' Base construction runs first; every command path below is built from Me.Site, which
            ' is read after this call.
            MyBase.New(filteredView, unfilteredView)

            ' With False the work item keeps only what the base constructor set up, and none of
            ' the entries below are added.
            If addCrudCommands Then
                ' The third argument is a path: Site + ".Tasks", ".Export" or ".Relationships"
                ' places an entry under the parent named by that suffix, while Export and
                ' Relationships themselves sit at Site with False, True. The last string is the
                ' permission: View pairs xContacts.Select with !xContacts.Update, Copy reuses
                ' xContacts.Insert, and each relationship entry needs Select on its own name, not
                ' on xContacts. The shortcuts are Insert, Delete, F5, F6, and Keys.Control Or
                ' Keys.P for Ctrl+P.
                Me.UICommandDefinitionContainer.Add(New UICommandDefinition() _
                  { _
                      New UICommandDefinition("View", Deklarit.Resources.Resources.toolDisplay, Me.Site + ".Tasks", 15, , "xContacts.Select;!xContacts.Update"), _
                      New UICommandDefinition("Insert", Deklarit.Resources.Resources.toolInsert, Me.Site + ".Tasks", 0, Windows.Forms.Keys.Insert, "xContacts.Insert"), _
                      New UICommandDefinition("Update", Deklarit.Resources.Resources.toolUpdate, Me.Site + ".Tasks", 1, , "xContacts.Update"), _
                      New UICommandDefinition("Delete", Deklarit.Resources.Resources.toolDelete, Me.Site + ".Tasks", 2, Windows.Forms.Keys.Delete, "xContacts.Delete"), _
                      New UICommandDefinition("Copy", Deklarit.Resources.Resources.toolCopy, Me.Site + ".Tasks", 12, , "xContacts.Insert"), _
                      New UICommandDefinition("Refresh", Deklarit.Resources.Resources.toolRefresh, Me.Site + ".Tasks", 3, Windows.Forms.Keys.F5, "xContacts.Select"), _
                      New UICommandDefinition("FillAll", Deklarit.Resources.Resources.toolLoadAll, Me.Site + ".Tasks", 9, Windows.Forms.Keys.F6, "xContacts.Select"), _
                      New UICommandDefinition("Print", Deklarit.Resources.Resources.toolPrint, Me.Site + ".Tasks", 5, Windows.Forms.Keys.Control Or Windows.Forms.Keys.P, "xContacts.Select"), _
                      New UICommandDefinition("Export", Deklarit.Resources.Resources.toolExport, Me.Site, False, True), _
                      New UICommandDefinition("ExportExcel", Deklarit.Resources.Resources.toolExportExcel, Me.Site + ".Export", 8, , "xContacts.Select"), _
                      New UICommandDefinition("eaMobileCheckOut", "eaMobileCheckOut", Me.Site & ".Relationships", 11, , "eaMobileCheckOut.Select"), _
                      New UICommandDefinition("eaMobileMaintenance", "eaMobileMaintenance", Me.Site & ".Relationships", 11, , "eaMobileMaintenance.Select"), _
                      New UICommandDefinition("eaTransaction", "eaTransaction", Me.Site & ".Relationships", 11, , "eaTransaction.Select"), _
                      New UICommandDefinition("xContactAttachment", "xContactAttachment", Me.Site & ".Relationships", 11, , "xContactAttachment.Select"), _
                      New UICommandDefinition("Relationships", Deklarit.Resources.Resources.toolRelations, Me.Site, False, True) _
                  })
            End If
        End Sub
    End Class

    ''' <summary>
    ''' Form work item for a single xContacts record; its state lives in m_FormDefinitionDictionary,
    ''' which is filled once in OnInitialized.
    ''' </summary>
    Public Class xContactsWorkItem
        Inherits FormWorkItemBase

        Public Sub New()
            MyBase.New()
        End Sub

        Public Overrides Function CreateDataSet() As DataSet
            ' Each call builds a new, empty xContactsDataSet rather than returning a shared one.
            Return New xContactsDataSet
        End Function

        Protected Overrides Sub OnInitialized()
            ' Registers the form under the key "xContacts". The xContacts property reads this
            ' exact key, so the two strings must stay equal, and every later line in this method
            ' depends on the entry already existing.
            m_FormDefinitionDictionary.Add("xContacts", New FormDefinition(Me, New SmartParts.xContactsFormUserControl, StringResources.xContactsName, StringResources.xContactsDescription, "NetAdvantage"))

            ' The standard form commands are added first, under the form's own Site.
            xContacts.UICommandDefinitionContainer.Add(Deklarit.Practices.CompositeUI.Constants.StandardCommandDefinitions.GetFormCommands(xContacts.Site))

            ' One variable is reused for every command; each object is added to the container
            ' before the variable is reassigned, so no definition is lost.
            Dim newitem As UICommandDefinition = Nothing

		'eaMobileCheckOut
		newitem = New UICommandDefinition("NeweaMobileCheckOut", "eaMobileCheckOut", Me.xContacts.Site & ".New", 3, , DeklaritMode.FormCall)
		' Every related name gets the same pair: New<name> under Site & ".New" requiring
		' <name>.Insert, and View<name> under Site & ".View" requiring <name>.Select, both in
		' DeklaritMode.FormCall.
		newitem.PermissionName = "eaMobileCheckOut.Insert"
		Me.xContacts.UICommandDefinitionContainer.Add(newitem)
		
		newitem = New UICommandDefinition("VieweaMobileCheckOut", "eaMobileCheckOut", Me.xContacts.Site & ".View", 3, , DeklaritMode.FormCall)
		newitem.PermissionName = "eaMobileCheckOut.Select"
		Me.xContacts.UICommandDefinitionContainer.Add(newitem)
		
		
		'eaMobileMaintenance
		newitem = New UICommandDefinition("NeweaMobileMaintenance", "eaMobileMaintenance", Me.xContacts.Site & ".New", 3, , DeklaritMode.FormCall)
		' Same New/View pair for eaMobileMaintenance.
		newitem.PermissionName = "eaMobileMaintenance.Insert"
		Me.xContacts.UICommandDefinitionContainer.Add(newitem)
		
		newitem = New UICommandDefinition("VieweaMobileMaintenance", "eaMobileMaintenance", Me.xContacts.Site & ".View", 3, , DeklaritMode.FormCall)
		newitem.PermissionName = "eaMobileMaintenance.Select"
		Me.xContacts.UICommandDefinitionContainer.Add(newitem)
		
		
		'eaTransaction
		newitem = New UICommandDefinition("NeweaTransaction", "eaTransaction", Me.xContacts.Site & ".New", 3, , DeklaritMode.FormCall)
		' Same New/View pair for eaTransaction.
		newitem.PermissionName = "eaTransaction.Insert"
		Me.xContacts.UICommandDefinitionContainer.Add(newitem)
		
		newitem = New UICommandDefinition("VieweaTransaction", "eaTransaction", Me.xContacts.Site & ".View", 3, , DeklaritMode.FormCall)
		newitem.PermissionName = "eaTransaction.Select"
		Me.xContacts.UICommandDefinitionContainer.Add(newitem)
		
		
		'xContactAttachment
		newitem = New UICommandDefinition("NewxContactAttachment", "xContactAttachment", Me.xContacts.Site & ".New", 3, , DeklaritMode.FormCall)
		' Last pair; a new relationship would repeat this pattern here and also need a matching
		' Relationships entry in both list work items.
		newitem.PermissionName = "xContactAttachment.Insert"
		Me.xContacts.UICommandDefinitionContainer.Add(newitem)
		
		newitem = New UICommandDefinition("ViewxContactAttachment", "xContactAttachment", Me.xContacts.Site & ".View", 3, , DeklaritMode.FormCall)
		newitem.PermissionName = "xContactAttachment.Select"
		Me.xContacts.UICommandDefinitionContainer.Add(newitem)
		

            ' Called last, so the base initialization runs with the form definition and all eight
            ' New/View commands already in place.
            MyBase.OnInitialized()
        End Sub

        Public Overrides ReadOnly Property RootForm() As FormDefinition
            Get
                ' The root form is the one registered under "xContacts" in OnInitialized.
                Return xContacts
            End Get
        End Property

        Public ReadOnly Property xContacts() As FormDefinition
            Get
                ' Lookup by key; before OnInitialized has run, there is no "xContacts" entry to
                ' return.
                Return m_FormDefinitionDictionary.Item("xContacts")
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Work-with list for xContacts; the entity name goes to the base and the command list is fixed
    ''' in the constructor.
    ''' </summary>
    Public Class xContactsWorkWithWorkItem
        Inherits Deklarit.Practices.CompositeUI.WorkItems.WorkWithWorkItemBase(Of SmartParts.xContactsWorkWith)

        Public Sub New()
            ' "xContacts" here matches the prefix of every xContacts permission string added
            ' below.
            MyBase.New("xContacts")

            ' Same entries as the selection list plus a leading "Tasks" entry at Site with True,
            ' the parent that every ".Tasks" path refers to; here the list is added
            ' unconditionally.
            Me.UICommandDefinitionContainer.Add(New UICommandDefinition() _
              { _
                  New UICommandDefinition("Tasks", Deklarit.Resources.Resources.Tasks, Me.Site, True), _
                  New UICommandDefinition("View", Deklarit.Resources.Resources.toolDisplay, Me.Site + ".Tasks", 15, , "xContacts.Select;!xContacts.Update"), _
                  New UICommandDefinition("Insert", Deklarit.Resources.Resources.toolInsert, Me.Site + ".Tasks", 0, Windows.Forms.Keys.Insert, "xContacts.Insert"), _
                  New UICommandDefinition("Update", Deklarit.Resources.Resources.toolUpdate, Me.Site + ".Tasks", 1, , "xContacts.Update"), _
                  New UICommandDefinition("Delete", Deklarit.Resources.Resources.toolDelete, Me.Site + ".Tasks", 2, Windows.Forms.Keys.Delete, "xContacts.Delete"), _
                  New UICommandDefinition("Copy", Deklarit.Resources.Resources.toolCopy, Me.Site + ".Tasks", 12, , "xContacts.Insert"), _
                  New UICommandDefinition("Refresh", Deklarit.Resources.Resources.toolRefresh, Me.Site + ".Tasks", 3, Windows.Forms.Keys.F5, "xContacts.Select"), _
                  New UICommandDefinition("FillAll", Deklarit.Resources.Resources.toolLoadAll, Me.Site + ".Tasks", 9, Windows.Forms.Keys.F6, "xContacts.Select"), _
                  New UICommandDefinition("Print", Deklarit.Resources.Resources.toolPrint, Me.Site + ".Tasks", 5, Windows.Forms.Keys.Control Or Windows.Forms.Keys.P, "xContacts.Select"), _
                  New UICommandDefinition("Export", Deklarit.Resources.Resources.toolExport, Me.Site, False, True), _
                  New UICommandDefinition("ExportExcel", Deklarit.Resources.Resources.toolExportExcel, Me.Site + ".Export", 8, , "xContacts.Select") _
                  , _
			  			  New UICommandDefinition("eaMobileCheckOut", "eaMobileCheckOut", Me.Site & ".Relationships", 11, , "eaMobileCheckOut.Select"), _
						 New UICommandDefinition("eaMobileMaintenance", "eaMobileMaintenance", Me.Site & ".Relationships", 11, , "eaMobileMaintenance.Select"), _
						 New UICommandDefinition("eaTransaction", "eaTransaction", Me.Site & ".Relationships", 11, , "eaTransaction.Select"), _
			  			  New UICommandDefinition("xContactAttachment", "xContactAttachment", Me.Site & ".Relationships", 11, , "xContactAttachment.Select") _
			   _
                  , _
						 New UICommandDefinition("Relationships", Deklarit.Resources.Resources.toolRelations, Me.Site, False, True) _
                  })

        End Sub

    End Class

End Namespace
