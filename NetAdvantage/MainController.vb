Imports System
Imports Microsoft.Practices.CompositeUI
Imports Microsoft.Practices.CompositeUI.Commands
Imports Microsoft.Practices.CompositeUI.Services
Imports Microsoft.Practices.CompositeUI.EventBroker
Imports Deklarit.Practices.CompositeUI

Imports NetAdvantage.Controllers
Imports NetAdvantage.WorkItems

''' <summary>
''' Opens every list-and-edit screen of the module. Menu commands go through one handler per
''' command, and each handler keeps a single screen per command. OpenComponent answers open-record
''' requests for the ea and x components by adding a new controller each time. The two paths use
''' different types, WorkWithWorkItem against WorkWithController. A screen opened one way is
''' therefore never reused by the other, and both can be open for the same component at once.
''' </summary>
Public Class MainController
    Inherits Controller

    ''' <summary>
    ''' The event broker links publisher and subscriber by this topic string alone. It must match
    ''' the publisher's topic character for character, or this handler is never called and nothing
    ''' reports it. The attribute only takes effect once this controller has been built into a work
    ''' item, which is also what gives it a WorkItem. No thread option is given, so the handler runs
    ''' on the publisher's thread. Because it builds screens, requests should be published from the
    ''' UI thread.
    ''' </summary>
    <EventSubscription("topic://NetAdvantage/OpenBusinessComponent")> _
    Public Sub OpenComponent(ByVal sender As Object, ByVal args As OpenComponentEventArgs)
        ' The match is on the exact text of ComponentName. A name with no Case here, including any
        ' of the vw or s names handled by the menu commands below, falls through with no screen,
        ' no error and no log entry. Adding a component to this module therefore means adding its
        ' Case here as well as its menu handler below. If a name were listed twice, only the first
        ' matching Case would run.
        Select Case args.ComponentName
            ' Unlike the menu handlers, each request adds a new controller with no ID and never
            ' looks for an existing one. Opening the same record twice gives two controllers, and
            ' each stays in this work item's Items for as long as the work item holds it. AddNew
            ' has already added the controller when Show runs, so a failure inside Show still
            ' leaves it in Items. Mode and PrimaryKey are passed through unchanged; what an empty
            ' or missing key does is decided by Show.
            Case "eaAsset" : WorkItem.Items.AddNew(Of eaAssetWorkWithController).Show(args.Mode, args.PrimaryKey)
            ' Only this label catches "eaAssetAttachment". The "eaAsset" label just above does
            ' not, even though its text is the start of this one, because Select Case tests whole
            ' strings for equality. If the project keeps Visual Basic's default Option Compare
            ' Binary, the test is also case-sensitive. A name such as "EaAssetAttachment" then
            ' reaches no label and is dropped like any unknown name.
            Case "eaAssetAttachment" : WorkItem.Items.AddNew(Of eaAssetAttachmentWorkWithController).Show(args.Mode, args.PrimaryKey)
            ' Each line pairs a label with the controller type of the same stem, and nothing
            ' checks that pairing. A label copied from a neighbour with its generic type left
            ' unchanged would still compile and would open the neighbour's controller for the new
            ' name. When a Case is added, its label text and its controller type have to be edited
            ' together.
            Case "eaAssetCategory" : WorkItem.Items.AddNew(Of eaAssetCategoryWorkWithController).Show(args.Mode, args.PrimaryKey)
            ' Only the ea form of this stem has a label. "sAssetType", "sAssetTypeStringReturn",
            ' "vwAssetType" and "vwAssetTypeMobile" each have a menu handler below but no Case
            ' here. A record request carrying any of those names opens nothing.
            Case "eaAssetType" : WorkItem.Items.AddNew(Of eaAssetTypeWorkWithController).Show(args.Mode, args.PrimaryKey)
            ' ComponentName is read from args before any label is tried, so args itself has to be
            ' an object. A ComponentName of Nothing equals none of the labels. Such a request
            ' falls through, and nothing is added to Items.
            Case "eaCondition" : WorkItem.Items.AddNew(Of eaConditionWorkWithController).Show(args.Mode, args.PrimaryKey)
            ' Visual Basic evaluates the object a call is made on before that call's arguments. On
            ' each of these lines, AddNew therefore completes and the controller is stored before
            ' args.Mode and args.PrimaryKey are read and handed to Show.
            Case "eaDepreciation" : WorkItem.Items.AddNew(Of eaDepreciationWorkWithController).Show(args.Mode, args.PrimaryKey)
            ' Worked case: two requests for "eaDepreciationClass" run this line twice and leave
            ' two separate eaDepreciationClassWorkWithController objects in Items, each shown
            ' once. By contrast, three clicks on the eaDepreciationClass menu command leave one
            ' eaDepreciationClassWorkWithWorkItem that has been shown three times.
            Case "eaDepreciationClass" : WorkItem.Items.AddNew(Of eaDepreciationClassWorkWithController).Show(args.Mode, args.PrimaryKey)
            ' This label and "eaDepreciationClass" above differ only by a suffix. Select Case
            ' compares whole strings, so neither one catches the other.
            Case "eaDepreciationClassMethod" : WorkItem.Items.AddNew(Of eaDepreciationClassMethodWorkWithController).Show(args.Mode, args.PrimaryKey)
            ' The controllers added here go into the same Items collection that the menu handlers
            ' search. The menu handlers, however, ask for their own work item types under fixed
            ' IDs, so a controller added by a record request is not what a menu Get asks for.
            Case "eaDiscrepancy" : WorkItem.Items.AddNew(Of eaDiscrepancyWorkWithController).Show(args.Mode, args.PrimaryKey)
            ' Like the eaDepreciationClass pair above, this label begins with the text of another
            ' label, "eaDiscrepancy". Each comparison is made on the whole string, so swapping the
            ' order of these two Cases would not change which controller either name opens.
            Case "eaDiscrepancyStatus" : WorkItem.Items.AddNew(Of eaDiscrepancyStatusWorkWithController).Show(args.Mode, args.PrimaryKey)
            ' The forms "vwLocation", "vwLocationAll" and "vwLocationMobile" have menu handlers
            ' below but no label in this Select Case. Among the Location names, only "eaLocation"
            ' can be opened as a record request.
            Case "eaLocation" : WorkItem.Items.AddNew(Of eaLocationWorkWithController).Show(args.Mode, args.PrimaryKey)
            Case "eaMaintenance" : WorkItem.Items.AddNew(Of eaMaintenanceWorkWithController).Show(args.Mode, args.PrimaryKey)
            ' "eaMaintenanceOccurs" begins with "eaMaintenance" and has its own label.
            ' "vwMaintenanceOccurs" is opened by a menu command below but has no label here, so a
            ' request naming it is dropped.
            Case "eaMaintenanceOccurs" : WorkItem.Items.AddNew(Of eaMaintenanceOccursWorkWithController).Show(args.Mode, args.PrimaryKey)
            ' A name added only to the menu handlers still opens its screen from the menu, but
            ' record requests for it fall through. A name added only here opens records, but no
            ' menu handler in this class opens a screen for it.
            Case "eaMissingStock" : WorkItem.Items.AddNew(Of eaMissingStockWorkWithController).Show(args.Mode, args.PrimaryKey)
            ' The eaMobile labels sit together, but Select Case does not treat them as a group.
            ' Each is matched on its full text, so a ComponentName of just "eaMobile", or one of
            ' these names with extra characters, matches none of them.
            Case "eaMobileAudit" : WorkItem.Items.AddNew(Of eaMobileAuditWorkWithController).Show(args.Mode, args.PrimaryKey)
            Case "eaMobileCheckIn" : WorkItem.Items.AddNew(Of eaMobileCheckInWorkWithController).Show(args.Mode, args.PrimaryKey)
            Case "eaMobileCheckOut" : WorkItem.Items.AddNew(Of eaMobileCheckOutWorkWithController).Show(args.Mode, args.PrimaryKey)
            Case "eaMobileDispose" : WorkItem.Items.AddNew(Of eaMobileDisposeWorkWithController).Show(args.Mode, args.PrimaryKey)
            Case "eaMobileMaintenance" : WorkItem.Items.AddNew(Of eaMobileMaintenanceWorkWithController).Show(args.Mode, args.PrimaryKey)
            ' "vwMobileMove" and "sMove" have menu handlers below but no labels here, so requests
            ' with those names are dropped. Only this exact ea name builds an
            ' eaMobileMoveWorkWithController.
            Case "eaMobileMove" : WorkItem.Items.AddNew(Of eaMobileMoveWorkWithController).Show(args.Mode, args.PrimaryKey)
            Case "eaMobileNewAsset" : WorkItem.Items.AddNew(Of eaMobileNewAssetWorkWithController).Show(args.Mode, args.PrimaryKey)
            ' This label extends "eaMobileNewAsset" by a suffix. The two are separate labels with
            ' separate controller types, and a request for one never builds the other's
            ' controller.
            Case "eaMobileNewAssetType" : WorkItem.Items.AddNew(Of eaMobileNewAssetTypeWorkWithController).Show(args.Mode, args.PrimaryKey)
            Case "eaMobileNewLocations" : WorkItem.Items.AddNew(Of eaMobileNewLocationsWorkWithController).Show(args.Mode, args.PrimaryKey)
            Case "eaReason" : WorkItem.Items.AddNew(Of eaReasonWorkWithController).Show(args.Mode, args.PrimaryKey)
            Case "eaSite" : WorkItem.Items.AddNew(Of eaSiteWorkWithController).Show(args.Mode, args.PrimaryKey)
            ' "eaTransaction" is the start of "eaTransactionTypes" on the next line, and
            ' whole-string matching sends each to its own controller. The vw transaction names
            ' "vwTransactionAllTypes", "vwTransactionByType" and "vwTransactionTypes" have no
            ' labels here.
            Case "eaTransaction" : WorkItem.Items.AddNew(Of eaTransactionWorkWithController).Show(args.Mode, args.PrimaryKey)
            Case "eaTransactionTypes" : WorkItem.Items.AddNew(Of eaTransactionTypesWorkWithController).Show(args.Mode, args.PrimaryKey)
            ' The x cases pair with the x menu handlers in the same way the ea cases pair with the
            ' ea handlers. The order of the Cases carries no meaning, because each name equals
            ' exactly one label.
            Case "xAddresses" : WorkItem.Items.AddNew(Of xAddressesWorkWithController).Show(args.Mode, args.PrimaryKey)
            ' The record-request label for this stem uses the x form. "vwAddressTypes" has a menu
            ' handler below but no label, so among the AddressTypes names only "xAddressTypes"
            ' builds a controller through this method.
            Case "xAddressTypes" : WorkItem.Items.AddNew(Of xAddressTypesWorkWithController).Show(args.Mode, args.PrimaryKey)
            ' Three menu commands below use the Companies stem, with the x, s and vw prefixes, but
            ' only "xCompanies" has a label. A record request for this stem therefore always
            ' builds an xCompaniesWorkWithController.
            Case "xCompanies" : WorkItem.Items.AddNew(Of xCompaniesWorkWithController).Show(args.Mode, args.PrimaryKey)
            Case "xCompanyTypes" : WorkItem.Items.AddNew(Of xCompanyTypesWorkWithController).Show(args.Mode, args.PrimaryKey)
            Case "xConfigurations" : WorkItem.Items.AddNew(Of xConfigurationsWorkWithController).Show(args.Mode, args.PrimaryKey)
            Case "xContactAttachment" : WorkItem.Items.AddNew(Of xContactAttachmentWorkWithController).Show(args.Mode, args.PrimaryKey)
            ' "xContactAttachmentType" begins with "xContactAttachment" on the line above, and
            ' whole-string matching sends each to its own controller type. Neither of the vw forms
            ' of these two names has a label.
            Case "xContactAttachmentType" : WorkItem.Items.AddNew(Of xContactAttachmentTypeWorkWithController).Show(args.Mode, args.PrimaryKey)
            ' "xContacts" is the only Contacts name with a label. "vwContacts",
            ' "vwContactsCheckCode", "vwCommsContacts", "vwCustomerContacts",
            ' "vwCompanyInfoContacts" and "vwNonEmployeeContacts" have menu handlers but no Case
            ' here.
            Case "xContacts" : WorkItem.Items.AddNew(Of xContactsWorkWithController).Show(args.Mode, args.PrimaryKey)
            Case "xCountries" : WorkItem.Items.AddNew(Of xCountriesWorkWithController).Show(args.Mode, args.PrimaryKey)
            Case "xDefaults" : WorkItem.Items.AddNew(Of xDefaultsWorkWithController).Show(args.Mode, args.PrimaryKey)
            Case "xDepartment" : WorkItem.Items.AddNew(Of xDepartmentWorkWithController).Show(args.Mode, args.PrimaryKey)
            Case "xErrorLogging" : WorkItem.Items.AddNew(Of xErrorLoggingWorkWithController).Show(args.Mode, args.PrimaryKey)
            Case "xLicenses" : WorkItem.Items.AddNew(Of xLicensesWorkWithController).Show(args.Mode, args.PrimaryKey)
            ' "xLicenseServer" and "xLicenses" share the text "xLicense" and then differ, so
            ' neither is a prefix of the other. Each name reaches only its own label.
            Case "xLicenseServer" : WorkItem.Items.AddNew(Of xLicenseServerWorkWithController).Show(args.Mode, args.PrimaryKey)
            Case "xPostcodes" : WorkItem.Items.AddNew(Of xPostcodesWorkWithController).Show(args.Mode, args.PrimaryKey)
            Case "xPrivileges" : WorkItem.Items.AddNew(Of xPrivilegesWorkWithController).Show(args.Mode, args.PrimaryKey)
            ' The menu handler "vwSalute" uses a different stem from this label, so a request for
            ' "vwSalute" does not reach the xSalutation controller. It reaches no label at all.
            Case "xSalutation" : WorkItem.Items.AddNew(Of xSalutationWorkWithController).Show(args.Mode, args.PrimaryKey)
            Case "xStates" : WorkItem.Items.AddNew(Of xStatesWorkWithController).Show(args.Mode, args.PrimaryKey)
            Case "xStatus" : WorkItem.Items.AddNew(Of xStatusWorkWithController).Show(args.Mode, args.PrimaryKey)
            Case "xSuburbs" : WorkItem.Items.AddNew(Of xSuburbsWorkWithController).Show(args.Mode, args.PrimaryKey)
            ' This is the last label, and the Select Case has no Case Else. A label added after
            ' this line behaves like any other, because a label's position has no effect on which
            ' name reaches it.
            Case "xUsers" : WorkItem.Items.AddNew(Of xUsersWorkWithController).Show(args.Mode, args.PrimaryKey)
        End Select
    End Sub

    ''' <summary>
    ''' Every command handler below repeats this get-or-add pattern. The command name in the
    ''' attribute must match the name the menu uses, or the click is never routed here. The item ID
    ''' is a separate string from the command name: "ZenlaRix.eaAssetCommand" opens the item
    ''' "ZenlaRix.eaAsset". The (Object, EventArgs) signature is what the command framework
    ''' expects. Neither argument is read, so every invoker of the command gets the same behaviour.
    ''' </summary>
    <CommandHandler("ZenlaRix.eaAssetCommand")> _
    Public Sub eaAssetCommand(ByVal sender As Object, ByVal e As EventArgs)
        ' Get looks for an item with exactly this ID and returns Nothing when none is held, as on
        ' the first click. The match is on the whole ID, so "ZenlaRix.eaAsset" does not pick
        ' up "ZenlaRix.eaAssetAttachment" or any other ID that merely starts the same way.
        Dim workWithItem As eaAssetWorkWithWorkItem = Me.WorkItem.Items.Get(Of eaAssetWorkWithWorkItem)("ZenlaRix.eaAsset")
        ' Worked case: on the first click Get returned Nothing, so this branch runs and stores the
        ' work item. On the second and every later click, Get returns that stored work item and
        ' the branch is skipped. After five clicks, Items holds one eaAssetWorkWithWorkItem under
        ' this ID, and Show has run five times.
        If workWithItem Is Nothing Then
            ' The ID passed here must be the same string as the one passed to Get above. If the
            ' two drift apart, Get never finds what AddNew stored, and every click tries to add
            ' another work item. Once added, the work item belongs to this controller's work item,
            ' and later clicks reach this same instance by ID. If Show fails on the first click,
            ' the work item is already stored, so the next click finds it and calls Show again
            ' without building another.
            workWithItem = Me.WorkItem.Items.AddNew(Of eaAssetWorkWithWorkItem)("ZenlaRix.eaAsset")
        End If
        ' Show runs on every click, for a newly added work item and for one found by Get alike, so
        ' a repeat click shows the existing screen again. The workspace is looked up by the name
        ' "main", which must match the name of the workspace the screen is meant to appear in.
        workWithItem.Show(workWithItem.Workspaces("main"))
    End Sub
    ''' <summary>
    ''' The command name is the item ID followed by the word Command. That suffix is only a habit
    ''' shared by the attribute and the ID strings. The framework ties this attribute to the menu by
    ''' the command name alone, and the ID is never derived from it.
    ''' </summary>
    <CommandHandler("ZenlaRix.eaAssetAttachmentCommand")> _
    Public Sub eaAssetAttachmentCommand(ByVal sender As Object, ByVal e As EventArgs)
        ' Get is called with a generic type and an ID together. The declared type of workWithItem,
        ' the Get type and the AddNew type must all name the same class, so a change to one of the
        ' three has to be made to all of them in this handler.
        Dim workWithItem As eaAssetAttachmentWorkWithWorkItem = Me.WorkItem.Items.Get(Of eaAssetAttachmentWorkWithWorkItem)("ZenlaRix.eaAssetAttachment")
        If workWithItem Is Nothing Then
            workWithItem = Me.WorkItem.Items.AddNew(Of eaAssetAttachmentWorkWithWorkItem)("ZenlaRix.eaAssetAttachment")
        End If
        ' Workspaces("main") is read from workWithItem, the child work item, not from this
        ' controller's WorkItem. The lookup is repeated on every click, so the workspace has to be
        ' reachable through the child each time, not only on the first click.
        workWithItem.Show(workWithItem.Workspaces("main"))
    End Sub
    ''' <summary>
    ''' Routing uses only the string in the attribute. The method name plays no part, so a handler
    ''' could be renamed without changing which command reaches it, while changing the attribute
    ''' string cuts it off from the menu.
    ''' </summary>
    <CommandHandler("ZenlaRix.eaAssetCategoryCommand")> _
    Public Sub eaAssetCategoryCommand(ByVal sender As Object, ByVal e As EventArgs)
        Dim workWithItem As eaAssetCategoryWorkWithWorkItem = Me.WorkItem.Items.Get(Of eaAssetCategoryWorkWithWorkItem)("ZenlaRix.eaAssetCategory")
        If workWithItem Is Nothing Then
            workWithItem = Me.WorkItem.Items.AddNew(Of eaAssetCategoryWorkWithWorkItem)("ZenlaRix.eaAssetCategory")
        End If
        ' Show is called whether the work item was just built or found by Get. What a second Show
        ' on an already shown work item does, such as bringing its screen forward, is decided by
        ' the work item's own Show and not by this handler.
        workWithItem.Show(workWithItem.Workspaces("main"))
    End Sub
    <CommandHandler("ZenlaRix.eaAssetTypeCommand")> _
    Public Sub eaAssetTypeCommand(ByVal sender As Object, ByVal e As EventArgs)
        ' Nothing in this class ever removes a work item from Items. Once the first click has
        ' added this one, it stays reachable under this ID for as long as the collection holds it,
        ' and every later click finds it.
        Dim workWithItem As eaAssetTypeWorkWithWorkItem = Me.WorkItem.Items.Get(Of eaAssetTypeWorkWithWorkItem)("ZenlaRix.eaAssetType")
        If workWithItem Is Nothing Then
            ' AddNew returns the work item it stored, and that value is assigned to workWithItem.
            ' On the first click, the Show line below therefore runs on the same object that Get
            ' will return on later clicks.
            workWithItem = Me.WorkItem.Items.AddNew(Of eaAssetTypeWorkWithWorkItem)("ZenlaRix.eaAssetType")
        End If
        workWithItem.Show(workWithItem.Workspaces("main"))
    End Sub
    <CommandHandler("ZenlaRix.eaConditionCommand")> _
    Public Sub eaConditionCommand(ByVal sender As Object, ByVal e As EventArgs)
        ' workWithItem is a local variable, and this controller keeps no field for any work item.
        ' Between clicks the only reference is the one held in Items, which is why each click has
        ' to begin with Get.
        Dim workWithItem As eaConditionWorkWithWorkItem = Me.WorkItem.Items.Get(Of eaConditionWorkWithWorkItem)("ZenlaRix.eaCondition")
        If workWithItem Is Nothing Then
            workWithItem = Me.WorkItem.Items.AddNew(Of eaConditionWorkWithWorkItem)("ZenlaRix.eaCondition")
        End If
        ' The workspace name "main" is a literal repeated in every handler. Renaming that
        ' workspace means changing the literal in each handler, because a handler left with the
        ' old name would look up a name that no longer exists.
        workWithItem.Show(workWithItem.Workspaces("main"))
    End Sub
    <CommandHandler("ZenlaRix.eaDepreciationCommand")> _
    Public Sub eaDepreciationCommand(ByVal sender As Object, ByVal e As EventArgs)
        ' Opening this screen leaves every other screen's work item in place. Worked case:
        ' clicking eaDepreciation, then eaDepreciationClass, then eaDepreciation again leaves two
        ' work items in Items, one per ID, and the third click shows the first one again.
        Dim workWithItem As eaDepreciationWorkWithWorkItem = Me.WorkItem.Items.Get(Of eaDepreciationWorkWithWorkItem)("ZenlaRix.eaDepreciation")
        If workWithItem Is Nothing Then
            workWithItem = Me.WorkItem.Items.AddNew(Of eaDepreciationWorkWithWorkItem)("ZenlaRix.eaDepreciation")
        End If
        workWithItem.Show(workWithItem.Workspaces("main"))
    End Sub
    <CommandHandler("ZenlaRix.eaDepreciationClassCommand")> _
    Public Sub eaDepreciationClassCommand(ByVal sender As Object, ByVal e As EventArgs)
        ' The ID is the common prefix and a dot, followed by the same text as the OpenComponent
        ' label for this stem. Nothing converts one into the other. The two agree only because
        ' both are written out that way, so a renamed stem has to be changed in both places.
        Dim workWithItem As eaDepreciationClassWorkWithWorkItem = Me.WorkItem.Items.Get(Of eaDepreciationClassWorkWithWorkItem)("ZenlaRix.eaDepreciationClass")
        If workWithItem Is Nothing Then
            workWithItem = Me.WorkItem.Items.AddNew(Of eaDepreciationClassWorkWithWorkItem)("ZenlaRix.eaDepreciationClass")
        End If
        workWithItem.Show(workWithItem.Workspaces("main"))
    End Sub
    <CommandHandler("ZenlaRix.eaDepreciationClassMethodCommand")> _
    Public Sub eaDepreciationClassMethodCommand(ByVal sender As Object, ByVal e As EventArgs)
        Dim workWithItem As eaDepreciationClassMethodWorkWithWorkItem = Me.WorkItem.Items.Get(Of eaDepreciationClassMethodWorkWithWorkItem)("ZenlaRix.eaDepreciationClassMethod")
        If workWithItem Is Nothing Then
            ' This ID extends "ZenlaRix.eaDepreciationClass". Get matches it exactly, so the
            ' eaDepreciationClass screen is never picked up here.
            workWithItem = Me.WorkItem.Items.AddNew(Of eaDepreciationClassMethodWorkWithWorkItem)("ZenlaRix.eaDepreciationClassMethod")
        End If
        workWithItem.Show(workWithItem.Workspaces("main"))
    End Sub
    <CommandHandler("ZenlaRix.eaDiscrepancyCommand")> _
    Public Sub eaDiscrepancyCommand(ByVal sender As Object, ByVal e As EventArgs)
        ' Every ID in this class carries the same prefix before the dot. An item stored under the
        ' short form "eaDiscrepancy" alone would therefore not be found by this Get, and this
        ' handler would add its own work item beside it.
        Dim workWithItem As eaDiscrepancyWorkWithWorkItem = Me.WorkItem.Items.Get(Of eaDiscrepancyWorkWithWorkItem)("ZenlaRix.eaDiscrepancy")
        If workWithItem Is Nothing Then
            ' Worked case: three record requests for "eaDiscrepancy" and two menu clicks add four
            ' objects to Items. Three are eaDiscrepancyWorkWithController objects from
            ' OpenComponent, and one is the eaDiscrepancyWorkWithWorkItem from this line, which
            ' runs only on the first click.
            workWithItem = Me.WorkItem.Items.AddNew(Of eaDiscrepancyWorkWithWorkItem)("ZenlaRix.eaDiscrepancy")
        End If
        workWithItem.Show(workWithItem.Workspaces("main"))
    End Sub
    <CommandHandler("ZenlaRix.eaDiscrepancyStatusCommand")> _
    Public Sub eaDiscrepancyStatusCommand(ByVal sender As Object, ByVal e As EventArgs)
        Dim workWithItem As eaDiscrepancyStatusWorkWithWorkItem = Me.WorkItem.Items.Get(Of eaDiscrepancyStatusWorkWithWorkItem)("ZenlaRix.eaDiscrepancyStatus")
        If workWithItem Is Nothing Then
            ' This ID extends "ZenlaRix.eaDiscrepancy", and exact matching keeps the two
            ' screens separate.
            workWithItem = Me.WorkItem.Items.AddNew(Of eaDiscrepancyStatusWorkWithWorkItem)("ZenlaRix.eaDiscrepancyStatus")
        End If
        workWithItem.Show(workWithItem.Workspaces("main"))
    End Sub
    <CommandHandler("ZenlaRix.eaLocationCommand")> _
    Public Sub eaLocationCommand(ByVal sender As Object, ByVal e As EventArgs)
        ' The Location stem appears in several IDs in this class, with ea and vw prefixes and with
        ' added words. Each handler passes its own full ID, so each command keeps a separate work
        ' item and none reaches another's.
        Dim workWithItem As eaLocationWorkWithWorkItem = Me.WorkItem.Items.Get(Of eaLocationWorkWithWorkItem)("ZenlaRix.eaLocation")
        If workWithItem Is Nothing Then
            workWithItem = Me.WorkItem.Items.AddNew(Of eaLocationWorkWithWorkItem)("ZenlaRix.eaLocation")
        End If
        workWithItem.Show(workWithItem.Workspaces("main"))
    End Sub
    <CommandHandler("ZenlaRix.eaMaintenanceCommand")> _
    Public Sub eaMaintenanceCommand(ByVal sender As Object, ByVal e As EventArgs)
        ' Within this class, only the AddNew branch ever adds to Items. When Get finds the work
        ' item, the click adds nothing, so repeated clicks do not make the collection grow.
        Dim workWithItem As eaMaintenanceWorkWithWorkItem = Me.WorkItem.Items.Get(Of eaMaintenanceWorkWithWorkItem)("ZenlaRix.eaMaintenance")
        If workWithItem Is Nothing Then
            workWithItem = Me.WorkItem.Items.AddNew(Of eaMaintenanceWorkWithWorkItem)("ZenlaRix.eaMaintenance")
        End If
        workWithItem.Show(workWithItem.Workspaces("main"))
    End Sub
    <CommandHandler("ZenlaRix.eaMaintenanceOccursCommand")> _
    Public Sub eaMaintenanceOccursCommand(ByVal sender As Object, ByVal e As EventArgs)
        ' This handler and the "eaMaintenanceOccurs" Case in OpenComponent are the two ways into
        ' this stem. The menu reaches the work item kept under this ID, while a record request
        ' gets a new controller, so a change to one path leaves the other as it was.
        Dim workWithItem As eaMaintenanceOccursWorkWithWorkItem = Me.WorkItem.Items.Get(Of eaMaintenanceOccursWorkWithWorkItem)("ZenlaRix.eaMaintenanceOccurs")
        If workWithItem Is Nothing Then
            workWithItem = Me.WorkItem.Items.AddNew(Of eaMaintenanceOccursWorkWithWorkItem)("ZenlaRix.eaMaintenanceOccurs")
        End If
        workWithItem.Show(workWithItem.Workspaces("main"))
    End Sub
    <CommandHandler("ZenlaRix.eaMissingStockCommand")> _
    Public Sub eaMissingStockCommand(ByVal sender As Object, ByVal e As EventArgs)
        Dim workWithItem As eaMissingStockWorkWithWorkItem = Me.WorkItem.Items.Get(Of eaMissingStockWorkWithWorkItem)("ZenlaRix.eaMissingStock")
        If workWithItem Is Nothing Then
            workWithItem = Me.WorkItem.Items.AddNew(Of eaMissingStockWorkWithWorkItem)("ZenlaRix.eaMissingStock")
        End If
        workWithItem.Show(workWithItem.Workspaces("main"))
    End Sub
    <CommandHandler("ZenlaRix.eaMobileAuditCommand")> _
    Public Sub eaMobileAuditCommand(ByVal sender As Object, ByVal e As EventArgs)
        ' The Audit stem recurs in "vwAuditReport", "vwReportAuditByAsset" and
        ' "vwReportAuditBySiteAndLocation". None of them begins with this ID, so each keeps its
        ' own work item.
        Dim workWithItem As eaMobileAuditWorkWithWorkItem = Me.WorkItem.Items.Get(Of eaMobileAuditWorkWithWorkItem)("ZenlaRix.eaMobileAudit")
        If workWithItem Is Nothing Then
            workWithItem = Me.WorkItem.Items.AddNew(Of eaMobileAuditWorkWithWorkItem)("ZenlaRix.eaMobileAudit")
        End If
        workWithItem.Show(workWithItem.Workspaces("main"))
    End Sub
    <CommandHandler("ZenlaRix.eaMobileCheckInCommand")> _
    Public Sub eaMobileCheckInCommand(ByVal sender As Object, ByVal e As EventArgs)
        ' eaMobileCheckIn and eaMobileCheckOut share the text "eaMobileCheck" and then differ, so
        ' neither ID is a prefix of the other and each command finds only its own work item.
        Dim workWithItem As eaMobileCheckInWorkWithWorkItem = Me.WorkItem.Items.Get(Of eaMobileCheckInWorkWithWorkItem)("ZenlaRix.eaMobileCheckIn")
        If workWithItem Is Nothing Then
            workWithItem = Me.WorkItem.Items.AddNew(Of eaMobileCheckInWorkWithWorkItem)("ZenlaRix.eaMobileCheckIn")
        End If
        workWithItem.Show(workWithItem.Workspaces("main"))
    End Sub
    <CommandHandler("ZenlaRix.eaMobileCheckOutCommand")> _
    Public Sub eaMobileCheckOutCommand(ByVal sender As Object, ByVal e As EventArgs)
        ' "sCheckedOut", "vwAssetIsCheckedOut", "vwReportCheckOutCompany" and
        ' "vwReportCheckOutEmployee" all carry a form of check-out in their IDs. None of them
        ' equals this ID, so their screens stay apart from this one.
        Dim workWithItem As eaMobileCheckOutWorkWithWorkItem = Me.WorkItem.Items.Get(Of eaMobileCheckOutWorkWithWorkItem)("ZenlaRix.eaMobileCheckOut")
        If workWithItem Is Nothing Then
            workWithItem = Me.WorkItem.Items.AddNew(Of eaMobileCheckOutWorkWithWorkItem)("ZenlaRix.eaMobileCheckOut")
        End If
        workWithItem.Show(workWithItem.Workspaces("main"))
    End Sub
    <CommandHandler("ZenlaRix.eaMobileDisposeCommand")> _
    Public Sub eaMobileDisposeCommand(ByVal sender As Object, ByVal e As EventArgs)
        ' Me.WorkItem here and the bare WorkItem in OpenComponent are the same property of this
        ' controller. Menu work items and record-request controllers therefore land in one shared
        ' Items collection.
        Dim workWithItem As eaMobileDisposeWorkWithWorkItem = Me.WorkItem.Items.Get(Of eaMobileDisposeWorkWithWorkItem)("ZenlaRix.eaMobileDispose")
        If workWithItem Is Nothing Then
            workWithItem = Me.WorkItem.Items.AddNew(Of eaMobileDisposeWorkWithWorkItem)("ZenlaRix.eaMobileDispose")
        End If
        workWithItem.Show(workWithItem.Workspaces("main"))
    End Sub
    <CommandHandler("ZenlaRix.eaMobileMaintenanceCommand")> _
    Public Sub eaMobileMaintenanceCommand(ByVal sender As Object, ByVal e As EventArgs)
        ' The menu path passes only a workspace to Show, with no mode and no key. Opening a
        ' particular record goes through OpenComponent, which is the only method here that passes
        ' Mode and PrimaryKey.
        Dim workWithItem As eaMobileMaintenanceWorkWithWorkItem = Me.WorkItem.Items.Get(Of eaMobileMaintenanceWorkWithWorkItem)("ZenlaRix.eaMobileMaintenance")
        If workWithItem Is Nothing Then
            workWithItem = Me.WorkItem.Items.AddNew(Of eaMobileMaintenanceWorkWithWorkItem)("ZenlaRix.eaMobileMaintenance")
        End If
        workWithItem.Show(workWithItem.Workspaces("main"))
    End Sub
    <CommandHandler("ZenlaRix.eaMobileMoveCommand")> _
    Public Sub eaMobileMoveCommand(ByVal sender As Object, ByVal e As EventArgs)
        ' The Move stem also appears in "sMove" and "vwMobileMove". Each of the three commands
        ' checks for its own ID only, so opening one of them never shows another.
        Dim workWithItem As eaMobileMoveWorkWithWorkItem = Me.WorkItem.Items.Get(Of eaMobileMoveWorkWithWorkItem)("ZenlaRix.eaMobileMove")
        If workWithItem Is Nothing Then
            workWithItem = Me.WorkItem.Items.AddNew(Of eaMobileMoveWorkWithWorkItem)("ZenlaRix.eaMobileMove")
        End If
        workWithItem.Show(workWithItem.Workspaces("main"))
    End Sub
    <CommandHandler("ZenlaRix.eaMobileNewAssetCommand")> _
    Public Sub eaMobileNewAssetCommand(ByVal sender As Object, ByVal e As EventArgs)
        Dim workWithItem As eaMobileNewAssetWorkWithWorkItem = Me.WorkItem.Items.Get(Of eaMobileNewAssetWorkWithWorkItem)("ZenlaRix.eaMobileNewAsset")
        If workWithItem Is Nothing Then
            workWithItem = Me.WorkItem.Items.AddNew(Of eaMobileNewAssetWorkWithWorkItem)("ZenlaRix.eaMobileNewAsset")
        End If
        workWithItem.Show(workWithItem.Workspaces("main"))
    End Sub
    <CommandHandler("ZenlaRix.eaMobileNewAssetTypeCommand")> _
    Public Sub eaMobileNewAssetTypeCommand(ByVal sender As Object, ByVal e As EventArgs)
        Dim workWithItem As eaMobileNewAssetTypeWorkWithWorkItem = Me.WorkItem.Items.Get(Of eaMobileNewAssetTypeWorkWithWorkItem)("ZenlaRix.eaMobileNewAssetType")
        If workWithItem Is Nothing Then
            ' This ID extends "ZenlaRix.eaMobileNewAsset", and exact matching keeps the two
            ' screens separate.
            workWithItem = Me.WorkItem.Items.AddNew(Of eaMobileNewAssetTypeWorkWithWorkItem)("ZenlaRix.eaMobileNewAssetType")
        End If
        workWithItem.Show(workWithItem.Workspaces("main"))
    End Sub
    <CommandHandler("ZenlaRix.eaMobileNewLocationsCommand")> _
    Public Sub eaMobileNewLocationsCommand(ByVal sender As Object, ByVal e As EventArgs)
        ' This ID has "Locations" in the plural. The match is character by character, so the
        ' singular form would be a different ID and would not find this work item.
        Dim workWithItem As eaMobileNewLocationsWorkWithWorkItem = Me.WorkItem.Items.Get(Of eaMobileNewLocationsWorkWithWorkItem)("ZenlaRix.eaMobileNewLocations")
        If workWithItem Is Nothing Then
            workWithItem = Me.WorkItem.Items.AddNew(Of eaMobileNewLocationsWorkWithWorkItem)("ZenlaRix.eaMobileNewLocations")
        End If
        workWithItem.Show(workWithItem.Workspaces("main"))
    End Sub
    <CommandHandler("ZenlaRix.eaReasonCommand")> _
    Public Sub eaReasonCommand(ByVal sender As Object, ByVal e As EventArgs)
        Dim workWithItem As eaReasonWorkWithWorkItem = Me.WorkItem.Items.Get(Of eaReasonWorkWithWorkItem)("ZenlaRix.eaReason")
        If workWithItem Is Nothing Then
            workWithItem = Me.WorkItem.Items.AddNew(Of eaReasonWorkWithWorkItem)("ZenlaRix.eaReason")
        End If
        ' No method in this class catches exceptions. An exception raised by Get, AddNew or Show
        ' goes back to whatever executed the command, and nothing in the handler undoes a step
        ' that has already completed.
        workWithItem.Show(workWithItem.Workspaces("main"))
    End Sub
    <CommandHandler("ZenlaRix.eaSiteCommand")> _
    Public Sub eaSiteCommand(ByVal sender As Object, ByVal e As EventArgs)
        Dim workWithItem As eaSiteWorkWithWorkItem = Me.WorkItem.Items.Get(Of eaSiteWorkWithWorkItem)("ZenlaRix.eaSite")
        If workWithItem Is Nothing Then
            workWithItem = Me.WorkItem.Items.AddNew(Of eaSiteWorkWithWorkItem)("ZenlaRix.eaSite")
        End If
        workWithItem.Show(workWithItem.Workspaces("main"))
    End Sub
    <CommandHandler("ZenlaRix.eaTransactionCommand")> _
    Public Sub eaTransactionCommand(ByVal sender As Object, ByVal e As EventArgs)
        ' This ID is the start of the eaTransactionTypes ID in the next handler. Exact matching
        ' keeps the two screens separate, as it does for the vw transaction IDs further down.
        Dim workWithItem As eaTransactionWorkWithWorkItem = Me.WorkItem.Items.Get(Of eaTransactionWorkWithWorkItem)("ZenlaRix.eaTransaction")
        If workWithItem Is Nothing Then
            workWithItem = Me.WorkItem.Items.AddNew(Of eaTransactionWorkWithWorkItem)("ZenlaRix.eaTransaction")
        End If
        workWithItem.Show(workWithItem.Workspaces("main"))
    End Sub
    <CommandHandler("ZenlaRix.eaTransactionTypesCommand")> _
    Public Sub eaTransactionTypesCommand(ByVal sender As Object, ByVal e As EventArgs)
        Dim workWithItem As eaTransactionTypesWorkWithWorkItem = Me.WorkItem.Items.Get(Of eaTransactionTypesWorkWithWorkItem)("ZenlaRix.eaTransactionTypes")
        If workWithItem Is Nothing Then
            workWithItem = Me.WorkItem.Items.AddNew(Of eaTransactionTypesWorkWithWorkItem)("ZenlaRix.eaTransactionTypes")
        End If
        workWithItem.Show(workWithItem.Workspaces("main"))
    End Sub
    ''' <summary>
    ''' The s handlers, and the vw handlers after them, have no Case in OpenComponent. Within this
    ''' class, a menu command is the only way to open these screens.
    ''' </summary>
    <CommandHandler("ZenlaRix.sAssetCommand")> _
    Public Sub sAssetCommand(ByVal sender As Object, ByVal e As EventArgs)
        ' "ZenlaRix.sAsset" shares its stem with the eaAsset and vwAsset IDs, and only the
        ' prefix separates them. Each of the three commands therefore keeps its own screen, and
        ' all three can be open together.
        Dim workWithItem As sAssetWorkWithWorkItem = Me.WorkItem.Items.Get(Of sAssetWorkWithWorkItem)("ZenlaRix.sAsset")
        If workWithItem Is Nothing Then
            workWithItem = Me.WorkItem.Items.AddNew(Of sAssetWorkWithWorkItem)("ZenlaRix.sAsset")
        End If
        ' The s work items are shown in the same "main" workspace as the ea and vw ones. How
        ' several screens sharing that workspace are laid out is decided by the workspace, not
        ' here.
        workWithItem.Show(workWithItem.Workspaces("main"))
    End Sub
    <CommandHandler("ZenlaRix.sAssetTypeCommand")> _
    Public Sub sAssetTypeCommand(ByVal sender As Object, ByVal e As EventArgs)
        ' This ID differs from the eaAssetType and vwAssetType IDs by prefix only, so each command
        ' keeps its own screen.
        Dim workWithItem As sAssetTypeWorkWithWorkItem = Me.WorkItem.Items.Get(Of sAssetTypeWorkWithWorkItem)("ZenlaRix.sAssetType")
        If workWithItem Is Nothing Then
            workWithItem = Me.WorkItem.Items.AddNew(Of sAssetTypeWorkWithWorkItem)("ZenlaRix.sAssetType")
        End If
        workWithItem.Show(workWithItem.Workspaces("main"))
    End Sub
    <CommandHandler("ZenlaRix.sAssetTypeStringReturnCommand")> _
    Public Sub sAssetTypeStringReturnCommand(ByVal sender As Object, ByVal e As EventArgs)
        ' This ID begins with the text of "ZenlaRix.sAssetType". Get matches whole IDs, so
        ' this handler and sAssetTypeCommand never see each other's work item.
        Dim workWithItem As sAssetTypeStringReturnWorkWithWorkItem = Me.WorkItem.Items.Get(Of sAssetTypeStringReturnWorkWithWorkItem)("ZenlaRix.sAssetTypeStringReturn")
        If workWithItem Is Nothing Then
            workWithItem = Me.WorkItem.Items.AddNew(Of sAssetTypeStringReturnWorkWithWorkItem)("ZenlaRix.sAssetTypeStringReturn")
        End If
        workWithItem.Show(workWithItem.Workspaces("main"))
    End Sub
    <CommandHandler("ZenlaRix.sAssetViewCommand")> _
    Public Sub sAssetViewCommand(ByVal sender As Object, ByVal e As EventArgs)
        ' This ID also begins with the sAsset ID. Because matching is exact, sAsset, sAssetType,
        ' sAssetTypeStringReturn and sAssetView stay four separate work items.
        Dim workWithItem As sAssetViewWorkWithWorkItem = Me.WorkItem.Items.Get(Of sAssetViewWorkWithWorkItem)("ZenlaRix.sAssetView")
        If workWithItem Is Nothing Then
            workWithItem = Me.WorkItem.Items.AddNew(Of sAssetViewWorkWithWorkItem)("ZenlaRix.sAssetView")
        End If
        workWithItem.Show(workWithItem.Workspaces("main"))
    End Sub
    <CommandHandler("ZenlaRix.sAttachmentCommand")> _
    Public Sub sAttachmentCommand(ByVal sender As Object, ByVal e As EventArgs)
        ' sAttachment shares no prefix with the eaAssetAttachment, vwAssetAttachment or
        ' ContactAttachment IDs, because the Attachment word comes later in those. Each of these
        ' commands keeps its own work item.
        Dim workWithItem As sAttachmentWorkWithWorkItem = Me.WorkItem.Items.Get(Of sAttachmentWorkWithWorkItem)("ZenlaRix.sAttachment")
        If workWithItem Is Nothing Then
            workWithItem = Me.WorkItem.Items.AddNew(Of sAttachmentWorkWithWorkItem)("ZenlaRix.sAttachment")
        End If
        workWithItem.Show(workWithItem.Workspaces("main"))
    End Sub
    <CommandHandler("ZenlaRix.sCheckedOutCommand")> _
    Public Sub sCheckedOutCommand(ByVal sender As Object, ByVal e As EventArgs)
        Dim workWithItem As sCheckedOutWorkWithWorkItem = Me.WorkItem.Items.Get(Of sCheckedOutWorkWithWorkItem)("ZenlaRix.sCheckedOut")
        If workWithItem Is Nothing Then
            workWithItem = Me.WorkItem.Items.AddNew(Of sCheckedOutWorkWithWorkItem)("ZenlaRix.sCheckedOut")
        End If
        workWithItem.Show(workWithItem.Workspaces("main"))
    End Sub
    <CommandHandler("ZenlaRix.sCompaniesCommand")> _
    Public Sub sCompaniesCommand(ByVal sender As Object, ByVal e As EventArgs)
        ' This ID shares its stem with xCompanies and vwCompanies. Each of the three commands gets
        ' a separate screen.
        Dim workWithItem As sCompaniesWorkWithWorkItem = Me.WorkItem.Items.Get(Of sCompaniesWorkWithWorkItem)("ZenlaRix.sCompanies")
        If workWithItem Is Nothing Then
            workWithItem = Me.WorkItem.Items.AddNew(Of sCompaniesWorkWithWorkItem)("ZenlaRix.sCompanies")
        End If
        workWithItem.Show(workWithItem.Workspaces("main"))
    End Sub
    <CommandHandler("ZenlaRix.sLogonCommand")> _
    Public Sub sLogonCommand(ByVal sender As Object, ByVal e As EventArgs)
        ' The handler checks nothing before opening the screen except the lookup by ID: no flag
        ' and no other state. It therefore behaves the same on every execution of the command.
        Dim workWithItem As sLogonWorkWithWorkItem = Me.WorkItem.Items.Get(Of sLogonWorkWithWorkItem)("ZenlaRix.sLogon")
        If workWithItem Is Nothing Then
            workWithItem = Me.WorkItem.Items.AddNew(Of sLogonWorkWithWorkItem)("ZenlaRix.sLogon")
        End If
        workWithItem.Show(workWithItem.Workspaces("main"))
    End Sub
    <CommandHandler("ZenlaRix.sMaintenanceCommand")> _
    Public Sub sMaintenanceCommand(ByVal sender As Object, ByVal e As EventArgs)
        ' This ID is separate from sMaintenanceEntry, eaMaintenance and vwMaintenance. Get matches
        ' whole IDs, so none of these commands reuses another's screen.
        Dim workWithItem As sMaintenanceWorkWithWorkItem = Me.WorkItem.Items.Get(Of sMaintenanceWorkWithWorkItem)("ZenlaRix.sMaintenance")
        If workWithItem Is Nothing Then
            workWithItem = Me.WorkItem.Items.AddNew(Of sMaintenanceWorkWithWorkItem)("ZenlaRix.sMaintenance")
        End If
        workWithItem.Show(workWithItem.Workspaces("main"))
    End Sub
    <CommandHandler("ZenlaRix.sMaintenanceEntryCommand")> _
    Public Sub sMaintenanceEntryCommand(ByVal sender As Object, ByVal e As EventArgs)
        ' This ID extends "ZenlaRix.sMaintenance". Because the match is exact, the
        ' sMaintenance screen is never returned here.
        Dim workWithItem As sMaintenanceEntryWorkWithWorkItem = Me.WorkItem.Items.Get(Of sMaintenanceEntryWorkWithWorkItem)("ZenlaRix.sMaintenanceEntry")
        If workWithItem Is Nothing Then
            workWithItem = Me.WorkItem.Items.AddNew(Of sMaintenanceEntryWorkWithWorkItem)("ZenlaRix.sMaintenanceEntry")
        End If
        workWithItem.Show(workWithItem.Workspaces("main"))
    End Sub
    <CommandHandler("ZenlaRix.sMoveCommand")> _
    Public Sub sMoveCommand(ByVal sender As Object, ByVal e As EventArgs)
        Dim workWithItem As sMoveWorkWithWorkItem = Me.WorkItem.Items.Get(Of sMoveWorkWithWorkItem)("ZenlaRix.sMove")
        If workWithItem Is Nothing Then
            workWithItem = Me.WorkItem.Items.AddNew(Of sMoveWorkWithWorkItem)("ZenlaRix.sMove")
        End If
        workWithItem.Show(workWithItem.Workspaces("main"))
    End Sub
    <CommandHandler("ZenlaRix.sNonEmployeeCommand")> _
    Public Sub sNonEmployeeCommand(ByVal sender As Object, ByVal e As EventArgs)
        ' sNonEmployee and vwNonEmployeeContacts share a stem but differ in both prefix and
        ' ending. Each handler finds only its own ID, and neither name has a label in
        ' OpenComponent.
        Dim workWithItem As sNonEmployeeWorkWithWorkItem = Me.WorkItem.Items.Get(Of sNonEmployeeWorkWithWorkItem)("ZenlaRix.sNonEmployee")
        If workWithItem Is Nothing Then
            workWithItem = Me.WorkItem.Items.AddNew(Of sNonEmployeeWorkWithWorkItem)("ZenlaRix.sNonEmployee")
        End If
        workWithItem.Show(workWithItem.Workspaces("main"))
    End Sub
    ''' <summary>
    ''' Many vw IDs share their stem with an ea or x ID and differ only in the prefix. The prefix
    ''' alone keeps each command's screen separate, so every ID must stay unique to its own command.
    ''' </summary>
    <CommandHandler("ZenlaRix.vwAddressCommand")> _
    Public Sub vwAddressCommand(ByVal sender As Object, ByVal e As EventArgs)
        ' "ZenlaRix.vwAddress" is singular and xAddresses is plural. The two are distinct IDs
        ' and open distinct screens.
        Dim workWithItem As vwAddressWorkWithWorkItem = Me.WorkItem.Items.Get(Of vwAddressWorkWithWorkItem)("ZenlaRix.vwAddress")
        If workWithItem Is Nothing Then
            workWithItem = Me.WorkItem.Items.AddNew(Of vwAddressWorkWithWorkItem)("ZenlaRix.vwAddress")
        End If
        workWithItem.Show(workWithItem.Workspaces("main"))
    End Sub
    <CommandHandler("ZenlaRix.vwAddressTypesCommand")> _
    Public Sub vwAddressTypesCommand(ByVal sender As Object, ByVal e As EventArgs)
        ' This ID differs from xAddressTypes by prefix only, so the two commands keep separate
        ' screens.
        Dim workWithItem As vwAddressTypesWorkWithWorkItem = Me.WorkItem.Items.Get(Of vwAddressTypesWorkWithWorkItem)("ZenlaRix.vwAddressTypes")
        If workWithItem Is Nothing Then
            workWithItem = Me.WorkItem.Items.AddNew(Of vwAddressTypesWorkWithWorkItem)("ZenlaRix.vwAddressTypes")
        End If
        workWithItem.Show(workWithItem.Workspaces("main"))
    End Sub
    <CommandHandler("ZenlaRix.vwAssetCommand")> _
    Public Sub vwAssetCommand(ByVal sender As Object, ByVal e As EventArgs)
        ' This is the third Asset ID, alongside eaAsset and sAsset, and the prefix is all that
        ' separates them.
        Dim workWithItem As vwAssetWorkWithWorkItem = Me.WorkItem.Items.Get(Of vwAssetWorkWithWorkItem)("ZenlaRix.vwAsset")
        If workWithItem Is Nothing Then
            workWithItem = Me.WorkItem.Items.AddNew(Of vwAssetWorkWithWorkItem)("ZenlaRix.vwAsset")
        End If
        workWithItem.Show(workWithItem.Workspaces("main"))
    End Sub
    <CommandHandler("ZenlaRix.vwAssetAttachmentCommand")> _
    Public Sub vwAssetAttachmentCommand(ByVal sender As Object, ByVal e As EventArgs)
        ' This ID is kept apart from eaAssetAttachment by its prefix.
        Dim workWithItem As vwAssetAttachmentWorkWithWorkItem = Me.WorkItem.Items.Get(Of vwAssetAttachmentWorkWithWorkItem)("ZenlaRix.vwAssetAttachment")
        If workWithItem Is Nothing Then
            workWithItem = Me.WorkItem.Items.AddNew(Of vwAssetAttachmentWorkWithWorkItem)("ZenlaRix.vwAssetAttachment")
        End If
        workWithItem.Show(workWithItem.Workspaces("main"))
    End Sub
    <CommandHandler("ZenlaRix.vwAssetCategoryCommand")> _
    Public Sub vwAssetCategoryCommand(ByVal sender As Object, ByVal e As EventArgs)
        ' This ID is kept apart from eaAssetCategory by its prefix.
        Dim workWithItem As vwAssetCategoryWorkWithWorkItem = Me.WorkItem.Items.Get(Of vwAssetCategoryWorkWithWorkItem)("ZenlaRix.vwAssetCategory")
        If workWithItem Is Nothing Then
            workWithItem = Me.WorkItem.Items.AddNew(Of vwAssetCategoryWorkWithWorkItem)("ZenlaRix.vwAssetCategory")
        End If
        workWithItem.Show(workWithItem.Workspaces("main"))
    End Sub
    <CommandHandler("ZenlaRix.vwAssetIsCheckedOutCommand")> _
    Public Sub vwAssetIsCheckedOutCommand(ByVal sender As Object, ByVal e As EventArgs)
        ' This ID begins with the vwAsset ID, and so do vwAssetAttachment, vwAssetCategory,
        ' vwAssetType and vwAssetTypeMobile. Get compares whole IDs, so vwAssetCommand never picks
        ' up any of these five work items.
        Dim workWithItem As vwAssetIsCheckedOutWorkWithWorkItem = Me.WorkItem.Items.Get(Of vwAssetIsCheckedOutWorkWithWorkItem)("ZenlaRix.vwAssetIsCheckedOut")
        If workWithItem Is Nothing Then
            workWithItem = Me.WorkItem.Items.AddNew(Of vwAssetIsCheckedOutWorkWithWorkItem)("ZenlaRix.vwAssetIsCheckedOut")
        End If
        workWithItem.Show(workWithItem.Workspaces("main"))
    End Sub
    <CommandHandler("ZenlaRix.vwAssetTypeCommand")> _
    Public Sub vwAssetTypeCommand(ByVal sender As Object, ByVal e As EventArgs)
        ' This ID shares its stem with eaAssetType and sAssetType, and vwAssetTypeMobile below
        ' begins with it. Only the exact ID selects this screen.
        Dim workWithItem As vwAssetTypeWorkWithWorkItem = Me.WorkItem.Items.Get(Of vwAssetTypeWorkWithWorkItem)("ZenlaRix.vwAssetType")
        If workWithItem Is Nothing Then
            workWithItem = Me.WorkItem.Items.AddNew(Of vwAssetTypeWorkWithWorkItem)("ZenlaRix.vwAssetType")
        End If
        workWithItem.Show(workWithItem.Workspaces("main"))
    End Sub
    <CommandHandler("ZenlaRix.vwAssetTypeMobileCommand")> _
    Public Sub vwAssetTypeMobileCommand(ByVal sender As Object, ByVal e As EventArgs)
        ' This ID starts with the vwAssetType ID. An exact match keeps the two screens apart.
        Dim workWithItem As vwAssetTypeMobileWorkWithWorkItem = Me.WorkItem.Items.Get(Of vwAssetTypeMobileWorkWithWorkItem)("ZenlaRix.vwAssetTypeMobile")
        If workWithItem Is Nothing Then
            workWithItem = Me.WorkItem.Items.AddNew(Of vwAssetTypeMobileWorkWithWorkItem)("ZenlaRix.vwAssetTypeMobile")
        End If
        workWithItem.Show(workWithItem.Workspaces("main"))
    End Sub
    <CommandHandler("ZenlaRix.vwAuditReportCommand")> _
    Public Sub vwAuditReportCommand(ByVal sender As Object, ByVal e As EventArgs)
        ' vwAuditReport and vwReportAuditByAsset use the same two words in opposite order. To Get
        ' they are simply different strings, each reached by its own handler.
        Dim workWithItem As vwAuditReportWorkWithWorkItem = Me.WorkItem.Items.Get(Of vwAuditReportWorkWithWorkItem)("ZenlaRix.vwAuditReport")
        If workWithItem Is Nothing Then
            workWithItem = Me.WorkItem.Items.AddNew(Of vwAuditReportWorkWithWorkItem)("ZenlaRix.vwAuditReport")
        End If
        workWithItem.Show(workWithItem.Workspaces("main"))
    End Sub
    <CommandHandler("ZenlaRix.vwCommsAssetCommand")> _
    Public Sub vwCommsAssetCommand(ByVal sender As Object, ByVal e As EventArgs)
        ' Each of the vwComms IDs, vwCommsAsset, vwCommsAssetType, vwCommsContacts and
        ' vwCommsLocation, gets a work item of its own. vwCommsAsset is the start of
        ' vwCommsAssetType, but it is matched only as a whole.
        Dim workWithItem As vwCommsAssetWorkWithWorkItem = Me.WorkItem.Items.Get(Of vwCommsAssetWorkWithWorkItem)("ZenlaRix.vwCommsAsset")
        If workWithItem Is Nothing Then
            workWithItem = Me.WorkItem.Items.AddNew(Of vwCommsAssetWorkWithWorkItem)("ZenlaRix.vwCommsAsset")
        End If
        workWithItem.Show(workWithItem.Workspaces("main"))
    End Sub
    <CommandHandler("ZenlaRix.vwCommsAssetTypeCommand")> _
    Public Sub vwCommsAssetTypeCommand(ByVal sender As Object, ByVal e As EventArgs)
        Dim workWithItem As vwCommsAssetTypeWorkWithWorkItem = Me.WorkItem.Items.Get(Of vwCommsAssetTypeWorkWithWorkItem)("ZenlaRix.vwCommsAssetType")
        If workWithItem Is Nothing Then
            workWithItem = Me.WorkItem.Items.AddNew(Of vwCommsAssetTypeWorkWithWorkItem)("ZenlaRix.vwCommsAssetType")
        End If
        workWithItem.Show(workWithItem.Workspaces("main"))
    End Sub
    <CommandHandler("ZenlaRix.vwCommsContactsCommand")> _
    Public Sub vwCommsContactsCommand(ByVal sender As Object, ByVal e As EventArgs)
        Dim workWithItem As vwCommsContactsWorkWithWorkItem = Me.WorkItem.Items.Get(Of vwCommsContactsWorkWithWorkItem)("ZenlaRix.vwCommsContacts")
        If workWithItem Is Nothing Then
            workWithItem = Me.WorkItem.Items.AddNew(Of vwCommsContactsWorkWithWorkItem)("ZenlaRix.vwCommsContacts")
        End If
        workWithItem.Show(workWithItem.Workspaces("main"))
    End Sub
    <CommandHandler("ZenlaRix.vwCommsLocationCommand")> _
    Public Sub vwCommsLocationCommand(ByVal sender As Object, ByVal e As EventArgs)
        Dim workWithItem As vwCommsLocationWorkWithWorkItem = Me.WorkItem.Items.Get(Of vwCommsLocationWorkWithWorkItem)("ZenlaRix.vwCommsLocation")
        If workWithItem Is Nothing Then
            workWithItem = Me.WorkItem.Items.AddNew(Of vwCommsLocationWorkWithWorkItem)("ZenlaRix.vwCommsLocation")
        End If
        workWithItem.Show(workWithItem.Workspaces("main"))
    End Sub
    <CommandHandler("ZenlaRix.vwCompaniesCommand")> _
    Public Sub vwCompaniesCommand(ByVal sender As Object, ByVal e As EventArgs)
        ' This ID pairs by stem with xCompanies and sCompanies, and each keeps its own screen.
        Dim workWithItem As vwCompaniesWorkWithWorkItem = Me.WorkItem.Items.Get(Of vwCompaniesWorkWithWorkItem)("ZenlaRix.vwCompanies")
        If workWithItem Is Nothing Then
            workWithItem = Me.WorkItem.Items.AddNew(Of vwCompaniesWorkWithWorkItem)("ZenlaRix.vwCompanies")
        End If
        workWithItem.Show(workWithItem.Workspaces("main"))
    End Sub
    <CommandHandler("ZenlaRix.vwCompanyInfoContactsCommand")> _
    Public Sub vwCompanyInfoContactsCommand(ByVal sender As Object, ByVal e As EventArgs)
        ' This ID begins with "vwCompany", as vwCompanyTypes does, but neither is a prefix of the
        ' other. The two work items would stay apart even if matching were not exact.
        Dim workWithItem As vwCompanyInfoContactsWorkWithWorkItem = Me.WorkItem.Items.Get(Of vwCompanyInfoContactsWorkWithWorkItem)("ZenlaRix.vwCompanyInfoContacts")
        If workWithItem Is Nothing Then
            workWithItem = Me.WorkItem.Items.AddNew(Of vwCompanyInfoContactsWorkWithWorkItem)("ZenlaRix.vwCompanyInfoContacts")
        End If
        workWithItem.Show(workWithItem.Workspaces("main"))
    End Sub
    <CommandHandler("ZenlaRix.vwCompanyTypesCommand")> _
    Public Sub vwCompanyTypesCommand(ByVal sender As Object, ByVal e As EventArgs)
        ' This ID is kept apart from xCompanyTypes by its prefix.
        Dim workWithItem As vwCompanyTypesWorkWithWorkItem = Me.WorkItem.Items.Get(Of vwCompanyTypesWorkWithWorkItem)("ZenlaRix.vwCompanyTypes")
        If workWithItem Is Nothing Then
            workWithItem = Me.WorkItem.Items.AddNew(Of vwCompanyTypesWorkWithWorkItem)("ZenlaRix.vwCompanyTypes")
        End If
        workWithItem.Show(workWithItem.Workspaces("main"))
    End Sub
    <CommandHandler("ZenlaRix.vwConditionCommand")> _
    Public Sub vwConditionCommand(ByVal sender As Object, ByVal e As EventArgs)
        ' This ID is kept apart from eaCondition by its prefix.
        Dim workWithItem As vwConditionWorkWithWorkItem = Me.WorkItem.Items.Get(Of vwConditionWorkWithWorkItem)("ZenlaRix.vwCondition")
        If workWithItem Is Nothing Then
            workWithItem = Me.WorkItem.Items.AddNew(Of vwConditionWorkWithWorkItem)("ZenlaRix.vwCondition")
        End If
        workWithItem.Show(workWithItem.Workspaces("main"))
    End Sub
    <CommandHandler("ZenlaRix.vwConfigurationsCommand")> _
    Public Sub vwConfigurationsCommand(ByVal sender As Object, ByVal e As EventArgs)
        ' This ID is kept apart from xConfigurations by its prefix.
        Dim workWithItem As vwConfigurationsWorkWithWorkItem = Me.WorkItem.Items.Get(Of vwConfigurationsWorkWithWorkItem)("ZenlaRix.vwConfigurations")
        If workWithItem Is Nothing Then
            workWithItem = Me.WorkItem.Items.AddNew(Of vwConfigurationsWorkWithWorkItem)("ZenlaRix.vwConfigurations")
        End If
        workWithItem.Show(workWithItem.Workspaces("main"))
    End Sub
    <CommandHandler("ZenlaRix.vwContactAssignedToCommand")> _
    Public Sub vwContactAssignedToCommand(ByVal sender As Object, ByVal e As EventArgs)
        ' The vwContact IDs, vwContactAssignedTo, vwContactAttachment, vwContactAttachmentType,
        ' vwContacts and vwContactsCheckCode, share their first word. Each handler passes its full
        ' ID, so adding another handler of this kind needs no change to these.
        Dim workWithItem As vwContactAssignedToWorkWithWorkItem = Me.WorkItem.Items.Get(Of vwContactAssignedToWorkWithWorkItem)("ZenlaRix.vwContactAssignedTo")
        If workWithItem Is Nothing Then
            workWithItem = Me.WorkItem.Items.AddNew(Of vwContactAssignedToWorkWithWorkItem)("ZenlaRix.vwContactAssignedTo")
        End If
        workWithItem.Show(workWithItem.Workspaces("main"))
    End Sub
    <CommandHandler("ZenlaRix.vwContactAttachmentCommand")> _
    Public Sub vwContactAttachmentCommand(ByVal sender As Object, ByVal e As EventArgs)
        ' This ID is kept apart from xContactAttachment by its prefix. vwContactAttachmentType
        ' below starts with this ID but is matched separately.
        Dim workWithItem As vwContactAttachmentWorkWithWorkItem = Me.WorkItem.Items.Get(Of vwContactAttachmentWorkWithWorkItem)("ZenlaRix.vwContactAttachment")
        If workWithItem Is Nothing Then
            workWithItem = Me.WorkItem.Items.AddNew(Of vwContactAttachmentWorkWithWorkItem)("ZenlaRix.vwContactAttachment")
        End If
        workWithItem.Show(workWithItem.Workspaces("main"))
    End Sub
    <CommandHandler("ZenlaRix.vwContactAttachmentTypeCommand")> _
    Public Sub vwContactAttachmentTypeCommand(ByVal sender As Object, ByVal e As EventArgs)
        ' This ID is kept apart from xContactAttachmentType by its prefix.
        Dim workWithItem As vwContactAttachmentTypeWorkWithWorkItem = Me.WorkItem.Items.Get(Of vwContactAttachmentTypeWorkWithWorkItem)("ZenlaRix.vwContactAttachmentType")
        If workWithItem Is Nothing Then
            workWithItem = Me.WorkItem.Items.AddNew(Of vwContactAttachmentTypeWorkWithWorkItem)("ZenlaRix.vwContactAttachmentType")
        End If
        workWithItem.Show(workWithItem.Workspaces("main"))
    End Sub
    <CommandHandler("ZenlaRix.vwContactsCommand")> _
    Public Sub vwContactsCommand(ByVal sender As Object, ByVal e As EventArgs)
        ' vwContactsCheckCode below starts with this ID, and xContacts shares its stem. Exact
        ' matching keeps all three screens separate.
        Dim workWithItem As vwContactsWorkWithWorkItem = Me.WorkItem.Items.Get(Of vwContactsWorkWithWorkItem)("ZenlaRix.vwContacts")
        If workWithItem Is Nothing Then
            workWithItem = Me.WorkItem.Items.AddNew(Of vwContactsWorkWithWorkItem)("ZenlaRix.vwContacts")
        End If
        workWithItem.Show(workWithItem.Workspaces("main"))
    End Sub
    <CommandHandler("ZenlaRix.vwContactsCheckCodeCommand")> _
    Public Sub vwContactsCheckCodeCommand(ByVal sender As Object, ByVal e As EventArgs)
        Dim workWithItem As vwContactsCheckCodeWorkWithWorkItem = Me.WorkItem.Items.Get(Of vwContactsCheckCodeWorkWithWorkItem)("ZenlaRix.vwContactsCheckCode")
        If workWithItem Is Nothing Then
            workWithItem = Me.WorkItem.Items.AddNew(Of vwContactsCheckCodeWorkWithWorkItem)("ZenlaRix.vwContactsCheckCode")
        End If
        workWithItem.Show(workWithItem.Workspaces("main"))
    End Sub
    <CommandHandler("ZenlaRix.vwCountriesCommand")> _
    Public Sub vwCountriesCommand(ByVal sender As Object, ByVal e As EventArgs)
        ' This ID is kept apart from xCountries by its prefix.
        Dim workWithItem As vwCountriesWorkWithWorkItem = Me.WorkItem.Items.Get(Of vwCountriesWorkWithWorkItem)("ZenlaRix.vwCountries")
        If workWithItem Is Nothing Then
            workWithItem = Me.WorkItem.Items.AddNew(Of vwCountriesWorkWithWorkItem)("ZenlaRix.vwCountries")
        End If
        workWithItem.Show(workWithItem.Workspaces("main"))
    End Sub
    <CommandHandler("ZenlaRix.vwCustomerContactsCommand")> _
    Public Sub vwCustomerContactsCommand(ByVal sender As Object, ByVal e As EventArgs)
        ' vwCustomerContacts and vwReportCustomers both contain the word Customer but share no
        ' prefix. Each command has its own work item, and neither name has a label in
        ' OpenComponent.
        Dim workWithItem As vwCustomerContactsWorkWithWorkItem = Me.WorkItem.Items.Get(Of vwCustomerContactsWorkWithWorkItem)("ZenlaRix.vwCustomerContacts")
        If workWithItem Is Nothing Then
            workWithItem = Me.WorkItem.Items.AddNew(Of vwCustomerContactsWorkWithWorkItem)("ZenlaRix.vwCustomerContacts")
        End If
        workWithItem.Show(workWithItem.Workspaces("main"))
    End Sub
    <CommandHandler("ZenlaRix.vwDefaultsCommand")> _
    Public Sub vwDefaultsCommand(ByVal sender As Object, ByVal e As EventArgs)
        ' This ID is kept apart from xDefaults by its prefix.
        Dim workWithItem As vwDefaultsWorkWithWorkItem = Me.WorkItem.Items.Get(Of vwDefaultsWorkWithWorkItem)("ZenlaRix.vwDefaults")
        If workWithItem Is Nothing Then
            workWithItem = Me.WorkItem.Items.AddNew(Of vwDefaultsWorkWithWorkItem)("ZenlaRix.vwDefaults")
        End If
        workWithItem.Show(workWithItem.Workspaces("main"))
    End Sub
    <CommandHandler("ZenlaRix.vwDepartmentCommand")> _
    Public Sub vwDepartmentCommand(ByVal sender As Object, ByVal e As EventArgs)
        ' This ID is kept apart from xDepartment by its prefix.
        Dim workWithItem As vwDepartmentWorkWithWorkItem = Me.WorkItem.Items.Get(Of vwDepartmentWorkWithWorkItem)("ZenlaRix.vwDepartment")
        If workWithItem Is Nothing Then
            workWithItem = Me.WorkItem.Items.AddNew(Of vwDepartmentWorkWithWorkItem)("ZenlaRix.vwDepartment")
        End If
        workWithItem.Show(workWithItem.Workspaces("main"))
    End Sub
    <CommandHandler("ZenlaRix.vwDiscrepancyCommand")> _
    Public Sub vwDiscrepancyCommand(ByVal sender As Object, ByVal e As EventArgs)
        ' This ID is kept apart from eaDiscrepancy by its prefix.
        Dim workWithItem As vwDiscrepancyWorkWithWorkItem = Me.WorkItem.Items.Get(Of vwDiscrepancyWorkWithWorkItem)("ZenlaRix.vwDiscrepancy")
        If workWithItem Is Nothing Then
            workWithItem = Me.WorkItem.Items.AddNew(Of vwDiscrepancyWorkWithWorkItem)("ZenlaRix.vwDiscrepancy")
        End If
        workWithItem.Show(workWithItem.Workspaces("main"))
    End Sub
    <CommandHandler("ZenlaRix.vwEmployeeFilterByNameCommand")> _
    Public Sub vwEmployeeFilterByNameCommand(ByVal sender As Object, ByVal e As EventArgs)
        ' vwEmployeeFilterByName, vwReportCheckOutEmployee and vwReportsEmployee all contain
        ' Employee, yet their IDs differ from the first word after the prefix. Each is found only
        ' by its own handler.
        Dim workWithItem As vwEmployeeFilterByNameWorkWithWorkItem = Me.WorkItem.Items.Get(Of vwEmployeeFilterByNameWorkWithWorkItem)("ZenlaRix.vwEmployeeFilterByName")
        If workWithItem Is Nothing Then
            workWithItem = Me.WorkItem.Items.AddNew(Of vwEmployeeFilterByNameWorkWithWorkItem)("ZenlaRix.vwEmployeeFilterByName")
        End If
        workWithItem.Show(workWithItem.Workspaces("main"))
    End Sub
    <CommandHandler("ZenlaRix.vwLicensesCommand")> _
    Public Sub vwLicensesCommand(ByVal sender As Object, ByVal e As EventArgs)
        ' This ID is kept apart from xLicenses by its prefix.
        Dim workWithItem As vwLicensesWorkWithWorkItem = Me.WorkItem.Items.Get(Of vwLicensesWorkWithWorkItem)("ZenlaRix.vwLicenses")
        If workWithItem Is Nothing Then
            workWithItem = Me.WorkItem.Items.AddNew(Of vwLicensesWorkWithWorkItem)("ZenlaRix.vwLicenses")
        End If
        workWithItem.Show(workWithItem.Workspaces("main"))
    End Sub
    <CommandHandler("ZenlaRix.vwLocationCommand")> _
    Public Sub vwLocationCommand(ByVal sender As Object, ByVal e As EventArgs)
        ' vwLocationAll and vwLocationMobile begin with this ID, and eaLocation shares its stem.
        ' Each of them has its own screen.
        Dim workWithItem As vwLocationWorkWithWorkItem = Me.WorkItem.Items.Get(Of vwLocationWorkWithWorkItem)("ZenlaRix.vwLocation")
        If workWithItem Is Nothing Then
            workWithItem = Me.WorkItem.Items.AddNew(Of vwLocationWorkWithWorkItem)("ZenlaRix.vwLocation")
        End If
        workWithItem.Show(workWithItem.Workspaces("main"))
    End Sub
    <CommandHandler("ZenlaRix.vwLocationAllCommand")> _
    Public Sub vwLocationAllCommand(ByVal sender As Object, ByVal e As EventArgs)
        Dim workWithItem As vwLocationAllWorkWithWorkItem = Me.WorkItem.Items.Get(Of vwLocationAllWorkWithWorkItem)("ZenlaRix.vwLocationAll")
        If workWithItem Is Nothing Then
            workWithItem = Me.WorkItem.Items.AddNew(Of vwLocationAllWorkWithWorkItem)("ZenlaRix.vwLocationAll")
        End If
        workWithItem.Show(workWithItem.Workspaces("main"))
    End Sub
    <CommandHandler("ZenlaRix.vwLocationMobileCommand")> _
    Public Sub vwLocationMobileCommand(ByVal sender As Object, ByVal e As EventArgs)
        Dim workWithItem As vwLocationMobileWorkWithWorkItem = Me.WorkItem.Items.Get(Of vwLocationMobileWorkWithWorkItem)("ZenlaRix.vwLocationMobile")
        If workWithItem Is Nothing Then
            workWithItem = Me.WorkItem.Items.AddNew(Of vwLocationMobileWorkWithWorkItem)("ZenlaRix.vwLocationMobile")
        End If
        workWithItem.Show(workWithItem.Workspaces("main"))
    End Sub
    <CommandHandler("ZenlaRix.vwMaintenanceCommand")> _
    Public Sub vwMaintenanceCommand(ByVal sender As Object, ByVal e As EventArgs)
        ' vwMaintenanceCompany, vwMaintenanceOccurs, vwMaintenanceOverdue and vwMaintenanceReport
        ' all begin with this ID. Only the exact string reaches this work item.
        Dim workWithItem As vwMaintenanceWorkWithWorkItem = Me.WorkItem.Items.Get(Of vwMaintenanceWorkWithWorkItem)("ZenlaRix.vwMaintenance")
        If workWithItem Is Nothing Then
            workWithItem = Me.WorkItem.Items.AddNew(Of vwMaintenanceWorkWithWorkItem)("ZenlaRix.vwMaintenance")
        End If
        workWithItem.Show(workWithItem.Workspaces("main"))
    End Sub
    <CommandHandler("ZenlaRix.vwMaintenanceCompanyCommand")> _
    Public Sub vwMaintenanceCompanyCommand(ByVal sender As Object, ByVal e As EventArgs)
        Dim workWithItem As vwMaintenanceCompanyWorkWithWorkItem = Me.WorkItem.Items.Get(Of vwMaintenanceCompanyWorkWithWorkItem)("ZenlaRix.vwMaintenanceCompany")
        If workWithItem Is Nothing Then
            workWithItem = Me.WorkItem.Items.AddNew(Of vwMaintenanceCompanyWorkWithWorkItem)("ZenlaRix.vwMaintenanceCompany")
        End If
        workWithItem.Show(workWithItem.Workspaces("main"))
    End Sub
    <CommandHandler("ZenlaRix.vwMaintenanceOccursCommand")> _
    Public Sub vwMaintenanceOccursCommand(ByVal sender As Object, ByVal e As EventArgs)
        ' This ID is kept apart from eaMaintenanceOccurs by its prefix.
        Dim workWithItem As vwMaintenanceOccursWorkWithWorkItem = Me.WorkItem.Items.Get(Of vwMaintenanceOccursWorkWithWorkItem)("ZenlaRix.vwMaintenanceOccurs")
        If workWithItem Is Nothing Then
            workWithItem = Me.WorkItem.Items.AddNew(Of vwMaintenanceOccursWorkWithWorkItem)("ZenlaRix.vwMaintenanceOccurs")
        End If
        workWithItem.Show(workWithItem.Workspaces("main"))
    End Sub
    <CommandHandler("ZenlaRix.vwMaintenanceOverdueCommand")> _
    Public Sub vwMaintenanceOverdueCommand(ByVal sender As Object, ByVal e As EventArgs)
        Dim workWithItem As vwMaintenanceOverdueWorkWithWorkItem = Me.WorkItem.Items.Get(Of vwMaintenanceOverdueWorkWithWorkItem)("ZenlaRix.vwMaintenanceOverdue")
        If workWithItem Is Nothing Then
            workWithItem = Me.WorkItem.Items.AddNew(Of vwMaintenanceOverdueWorkWithWorkItem)("ZenlaRix.vwMaintenanceOverdue")
        End If
        workWithItem.Show(workWithItem.Workspaces("main"))
    End Sub
    <CommandHandler("ZenlaRix.vwMaintenanceReportCommand")> _
    Public Sub vwMaintenanceReportCommand(ByVal sender As Object, ByVal e As EventArgs)
        Dim workWithItem As vwMaintenanceReportWorkWithWorkItem = Me.WorkItem.Items.Get(Of vwMaintenanceReportWorkWithWorkItem)("ZenlaRix.vwMaintenanceReport")
        If workWithItem Is Nothing Then
            workWithItem = Me.WorkItem.Items.AddNew(Of vwMaintenanceReportWorkWithWorkItem)("ZenlaRix.vwMaintenanceReport")
        End If
        workWithItem.Show(workWithItem.Workspaces("main"))
    End Sub
    <CommandHandler("ZenlaRix.vwMissingStockByLocationCommand")> _
    Public Sub vwMissingStockByLocationCommand(ByVal sender As Object, ByVal e As EventArgs)
        ' This ID differs from "eaMissingStock" in its prefix and adds a suffix. OpenComponent has
        ' no label for it, so it opens only from this command.
        Dim workWithItem As vwMissingStockByLocationWorkWithWorkItem = Me.WorkItem.Items.Get(Of vwMissingStockByLocationWorkWithWorkItem)("ZenlaRix.vwMissingStockByLocation")
        If workWithItem Is Nothing Then
            workWithItem = Me.WorkItem.Items.AddNew(Of vwMissingStockByLocationWorkWithWorkItem)("ZenlaRix.vwMissingStockByLocation")
        End If
        workWithItem.Show(workWithItem.Workspaces("main"))
    End Sub
    <CommandHandler("ZenlaRix.vwMobileAssetCommand")> _
    Public Sub vwMobileAssetCommand(ByVal sender As Object, ByVal e As EventArgs)
        ' No ea ID has the same text as this one after the prefix. The ea IDs that begin with
        ' "eaMobile" go on with other words, so this work item is reached only through this
        ' command.
        Dim workWithItem As vwMobileAssetWorkWithWorkItem = Me.WorkItem.Items.Get(Of vwMobileAssetWorkWithWorkItem)("ZenlaRix.vwMobileAsset")
        If workWithItem Is Nothing Then
            workWithItem = Me.WorkItem.Items.AddNew(Of vwMobileAssetWorkWithWorkItem)("ZenlaRix.vwMobileAsset")
        End If
        workWithItem.Show(workWithItem.Workspaces("main"))
    End Sub
    <CommandHandler("ZenlaRix.vwMobileMoveCommand")> _
    Public Sub vwMobileMoveCommand(ByVal sender As Object, ByVal e As EventArgs)
        ' This ID is kept apart from eaMobileMove by its prefix.
        Dim workWithItem As vwMobileMoveWorkWithWorkItem = Me.WorkItem.Items.Get(Of vwMobileMoveWorkWithWorkItem)("ZenlaRix.vwMobileMove")
        If workWithItem Is Nothing Then
            workWithItem = Me.WorkItem.Items.AddNew(Of vwMobileMoveWorkWithWorkItem)("ZenlaRix.vwMobileMove")
        End If
        workWithItem.Show(workWithItem.Workspaces("main"))
    End Sub
    <CommandHandler("ZenlaRix.vwNonEmployeeContactsCommand")> _
    Public Sub vwNonEmployeeContactsCommand(ByVal sender As Object, ByVal e As EventArgs)
        Dim workWithItem As vwNonEmployeeContactsWorkWithWorkItem = Me.WorkItem.Items.Get(Of vwNonEmployeeContactsWorkWithWorkItem)("ZenlaRix.vwNonEmployeeContacts")
        If workWithItem Is Nothing Then
            workWithItem = Me.WorkItem.Items.AddNew(Of vwNonEmployeeContactsWorkWithWorkItem)("ZenlaRix.vwNonEmployeeContacts")
        End If
        workWithItem.Show(workWithItem.Workspaces("main"))
    End Sub
    <CommandHandler("ZenlaRix.vwPostcodesCommand")> _
    Public Sub vwPostcodesCommand(ByVal sender As Object, ByVal e As EventArgs)
        ' This ID is kept apart from xPostcodes by its prefix.
        Dim workWithItem As vwPostcodesWorkWithWorkItem = Me.WorkItem.Items.Get(Of vwPostcodesWorkWithWorkItem)("ZenlaRix.vwPostcodes")
        If workWithItem Is Nothing Then
            workWithItem = Me.WorkItem.Items.AddNew(Of vwPostcodesWorkWithWorkItem)("ZenlaRix.vwPostcodes")
        End If
        workWithItem.Show(workWithItem.Workspaces("main"))
    End Sub
    <CommandHandler("ZenlaRix.vwReasonCommand")> _
    Public Sub vwReasonCommand(ByVal sender As Object, ByVal e As EventArgs)
        ' This ID is kept apart from eaReason by its prefix.
        Dim workWithItem As vwReasonWorkWithWorkItem = Me.WorkItem.Items.Get(Of vwReasonWorkWithWorkItem)("ZenlaRix.vwReason")
        If workWithItem Is Nothing Then
            workWithItem = Me.WorkItem.Items.AddNew(Of vwReasonWorkWithWorkItem)("ZenlaRix.vwReason")
        End If
        workWithItem.Show(workWithItem.Workspaces("main"))
    End Sub
    <CommandHandler("ZenlaRix.vwReportAssetTypesCommand")> _
    Public Sub vwReportAssetTypesCommand(ByVal sender As Object, ByVal e As EventArgs)
        ' The vwReport IDs share a first word and then continue differently. Each handler stores
        ' its work item under its own full ID, so opening one report screen leaves the others as
        ' they were.
        Dim workWithItem As vwReportAssetTypesWorkWithWorkItem = Me.WorkItem.Items.Get(Of vwReportAssetTypesWorkWithWorkItem)("ZenlaRix.vwReportAssetTypes")
        If workWithItem Is Nothing Then
            workWithItem = Me.WorkItem.Items.AddNew(Of vwReportAssetTypesWorkWithWorkItem)("ZenlaRix.vwReportAssetTypes")
        End If
        workWithItem.Show(workWithItem.Workspaces("main"))
    End Sub
    <CommandHandler("ZenlaRix.vwReportAuditByAssetCommand")> _
    Public Sub vwReportAuditByAssetCommand(ByVal sender As Object, ByVal e As EventArgs)
        Dim workWithItem As vwReportAuditByAssetWorkWithWorkItem = Me.WorkItem.Items.Get(Of vwReportAuditByAssetWorkWithWorkItem)("ZenlaRix.vwReportAuditByAsset")
        If workWithItem Is Nothing Then
            workWithItem = Me.WorkItem.Items.AddNew(Of vwReportAuditByAssetWorkWithWorkItem)("ZenlaRix.vwReportAuditByAsset")
        End If
        workWithItem.Show(workWithItem.Workspaces("main"))
    End Sub
    <CommandHandler("ZenlaRix.vwReportAuditBySiteAndLocationCommand")> _
    Public Sub vwReportAuditBySiteAndLocationCommand(ByVal sender As Object, ByVal e As EventArgs)
        Dim workWithItem As vwReportAuditBySiteAndLocationWorkWithWorkItem = Me.WorkItem.Items.Get(Of vwReportAuditBySiteAndLocationWorkWithWorkItem)("ZenlaRix.vwReportAuditBySiteAndLocation")
        If workWithItem Is Nothing Then
            workWithItem = Me.WorkItem.Items.AddNew(Of vwReportAuditBySiteAndLocationWorkWithWorkItem)("ZenlaRix.vwReportAuditBySiteAndLocation")
        End If
        workWithItem.Show(workWithItem.Workspaces("main"))
    End Sub
    <CommandHandler("ZenlaRix.vwReportCheckOutCompanyCommand")> _
    Public Sub vwReportCheckOutCompanyCommand(ByVal sender As Object, ByVal e As EventArgs)
        Dim workWithItem As vwReportCheckOutCompanyWorkWithWorkItem = Me.WorkItem.Items.Get(Of vwReportCheckOutCompanyWorkWithWorkItem)("ZenlaRix.vwReportCheckOutCompany")
        If workWithItem Is Nothing Then
            workWithItem = Me.WorkItem.Items.AddNew(Of vwReportCheckOutCompanyWorkWithWorkItem)("ZenlaRix.vwReportCheckOutCompany")
        End If
        workWithItem.Show(workWithItem.Workspaces("main"))
    End Sub
    <CommandHandler("ZenlaRix.vwReportCheckOutEmployeeCommand")> _
    Public Sub vwReportCheckOutEmployeeCommand(ByVal sender As Object, ByVal e As EventArgs)
        Dim workWithItem As vwReportCheckOutEmployeeWorkWithWorkItem = Me.WorkItem.Items.Get(Of vwReportCheckOutEmployeeWorkWithWorkItem)("ZenlaRix.vwReportCheckOutEmployee")
        If workWithItem Is Nothing Then
            workWithItem = Me.WorkItem.Items.AddNew(Of vwReportCheckOutEmployeeWorkWithWorkItem)("ZenlaRix.vwReportCheckOutEmployee")
        End If
        workWithItem.Show(workWithItem.Workspaces("main"))
    End Sub
    <CommandHandler("ZenlaRix.vwReportCustomersCommand")> _
    Public Sub vwReportCustomersCommand(ByVal sender As Object, ByVal e As EventArgs)
        Dim workWithItem As vwReportCustomersWorkWithWorkItem = Me.WorkItem.Items.Get(Of vwReportCustomersWorkWithWorkItem)("ZenlaRix.vwReportCustomers")
        If workWithItem Is Nothing Then
            workWithItem = Me.WorkItem.Items.AddNew(Of vwReportCustomersWorkWithWorkItem)("ZenlaRix.vwReportCustomers")
        End If
        workWithItem.Show(workWithItem.Workspaces("main"))
    End Sub
    <CommandHandler("ZenlaRix.vwReportLocationCommand")> _
    Public Sub vwReportLocationCommand(ByVal sender As Object, ByVal e As EventArgs)
        Dim workWithItem As vwReportLocationWorkWithWorkItem = Me.WorkItem.Items.Get(Of vwReportLocationWorkWithWorkItem)("ZenlaRix.vwReportLocation")
        If workWithItem Is Nothing Then
            workWithItem = Me.WorkItem.Items.AddNew(Of vwReportLocationWorkWithWorkItem)("ZenlaRix.vwReportLocation")
        End If
        workWithItem.Show(workWithItem.Workspaces("main"))
    End Sub
    <CommandHandler("ZenlaRix.vwReportMaintenaceByAssetCommand")> _
    Public Sub vwReportMaintenaceByAssetCommand(ByVal sender As Object, ByVal e As EventArgs)
        Dim workWithItem As vwReportMaintenaceByAssetWorkWithWorkItem = Me.WorkItem.Items.Get(Of vwReportMaintenaceByAssetWorkWithWorkItem)("ZenlaRix.vwReportMaintenaceByAsset")
        If workWithItem Is Nothing Then
            workWithItem = Me.WorkItem.Items.AddNew(Of vwReportMaintenaceByAssetWorkWithWorkItem)("ZenlaRix.vwReportMaintenaceByAsset")
        End If
        workWithItem.Show(workWithItem.Workspaces("main"))
    End Sub
    <CommandHandler("ZenlaRix.vwReportsEmployeeCommand")> _
    Public Sub vwReportsEmployeeCommand(ByVal sender As Object, ByVal e As EventArgs)
        ' This ID begins "vwReports", with an s, unlike the other vwReport IDs. The difference is
        ' one character, and Get treats it as a different ID like any other.
        Dim workWithItem As vwReportsEmployeeWorkWithWorkItem = Me.WorkItem.Items.Get(Of vwReportsEmployeeWorkWithWorkItem)("ZenlaRix.vwReportsEmployee")
        If workWithItem Is Nothing Then
            workWithItem = Me.WorkItem.Items.AddNew(Of vwReportsEmployeeWorkWithWorkItem)("ZenlaRix.vwReportsEmployee")
        End If
        workWithItem.Show(workWithItem.Workspaces("main"))
    End Sub
    <CommandHandler("ZenlaRix.vwSaluteCommand")> _
    Public Sub vwSaluteCommand(ByVal sender As Object, ByVal e As EventArgs)
        Dim workWithItem As vwSaluteWorkWithWorkItem = Me.WorkItem.Items.Get(Of vwSaluteWorkWithWorkItem)("ZenlaRix.vwSalute")
        If workWithItem Is Nothing Then
            workWithItem = Me.WorkItem.Items.AddNew(Of vwSaluteWorkWithWorkItem)("ZenlaRix.vwSalute")
        End If
        workWithItem.Show(workWithItem.Workspaces("main"))
    End Sub
    <CommandHandler("ZenlaRix.vwSiteCommand")> _
    Public Sub vwSiteCommand(ByVal sender As Object, ByVal e As EventArgs)
        ' This ID is kept apart from eaSite by its prefix.
        Dim workWithItem As vwSiteWorkWithWorkItem = Me.WorkItem.Items.Get(Of vwSiteWorkWithWorkItem)("ZenlaRix.vwSite")
        If workWithItem Is Nothing Then
            workWithItem = Me.WorkItem.Items.AddNew(Of vwSiteWorkWithWorkItem)("ZenlaRix.vwSite")
        End If
        workWithItem.Show(workWithItem.Workspaces("main"))
    End Sub
    <CommandHandler("ZenlaRix.vwStatesCommand")> _
    Public Sub vwStatesCommand(ByVal sender As Object, ByVal e As EventArgs)
        ' This ID is kept apart from xStates by its prefix.
        Dim workWithItem As vwStatesWorkWithWorkItem = Me.WorkItem.Items.Get(Of vwStatesWorkWithWorkItem)("ZenlaRix.vwStates")
        If workWithItem Is Nothing Then
            workWithItem = Me.WorkItem.Items.AddNew(Of vwStatesWorkWithWorkItem)("ZenlaRix.vwStates")
        End If
        workWithItem.Show(workWithItem.Workspaces("main"))
    End Sub
    <CommandHandler("ZenlaRix.vwStatusCommand")> _
    Public Sub vwStatusCommand(ByVal sender As Object, ByVal e As EventArgs)
        ' This ID is kept apart from xStatus by its prefix.
        Dim workWithItem As vwStatusWorkWithWorkItem = Me.WorkItem.Items.Get(Of vwStatusWorkWithWorkItem)("ZenlaRix.vwStatus")
        If workWithItem Is Nothing Then
            workWithItem = Me.WorkItem.Items.AddNew(Of vwStatusWorkWithWorkItem)("ZenlaRix.vwStatus")
        End If
        workWithItem.Show(workWithItem.Workspaces("main"))
    End Sub
    <CommandHandler("ZenlaRix.vwSuburbsCommand")> _
    Public Sub vwSuburbsCommand(ByVal sender As Object, ByVal e As EventArgs)
        ' This ID is kept apart from xSuburbs by its prefix.
        Dim workWithItem As vwSuburbsWorkWithWorkItem = Me.WorkItem.Items.Get(Of vwSuburbsWorkWithWorkItem)("ZenlaRix.vwSuburbs")
        If workWithItem Is Nothing Then
            workWithItem = Me.WorkItem.Items.AddNew(Of vwSuburbsWorkWithWorkItem)("ZenlaRix.vwSuburbs")
        End If
        workWithItem.Show(workWithItem.Workspaces("main"))
    End Sub
    <CommandHandler("ZenlaRix.vwTransactionAllTypesCommand")> _
    Public Sub vwTransactionAllTypesCommand(ByVal sender As Object, ByVal e As EventArgs)
        ' vwTransactionAllTypes, vwTransactionByType and vwTransactionTypes all begin
        ' "vwTransaction", and no handler here uses that shorter text on its own. Each of the
        ' three is reached only by its full ID.
        Dim workWithItem As vwTransactionAllTypesWorkWithWorkItem = Me.WorkItem.Items.Get(Of vwTransactionAllTypesWorkWithWorkItem)("ZenlaRix.vwTransactionAllTypes")
        If workWithItem Is Nothing Then
            workWithItem = Me.WorkItem.Items.AddNew(Of vwTransactionAllTypesWorkWithWorkItem)("ZenlaRix.vwTransactionAllTypes")
        End If
        workWithItem.Show(workWithItem.Workspaces("main"))
    End Sub
    <CommandHandler("ZenlaRix.vwTransactionByTypeCommand")> _
    Public Sub vwTransactionByTypeCommand(ByVal sender As Object, ByVal e As EventArgs)
        Dim workWithItem As vwTransactionByTypeWorkWithWorkItem = Me.WorkItem.Items.Get(Of vwTransactionByTypeWorkWithWorkItem)("ZenlaRix.vwTransactionByType")
        If workWithItem Is Nothing Then
            workWithItem = Me.WorkItem.Items.AddNew(Of vwTransactionByTypeWorkWithWorkItem)("ZenlaRix.vwTransactionByType")
        End If
        workWithItem.Show(workWithItem.Workspaces("main"))
    End Sub
    <CommandHandler("ZenlaRix.vwTransactionTypesCommand")> _
    Public Sub vwTransactionTypesCommand(ByVal sender As Object, ByVal e As EventArgs)
        ' This ID is kept apart from eaTransactionTypes by its prefix.
        Dim workWithItem As vwTransactionTypesWorkWithWorkItem = Me.WorkItem.Items.Get(Of vwTransactionTypesWorkWithWorkItem)("ZenlaRix.vwTransactionTypes")
        If workWithItem Is Nothing Then
            workWithItem = Me.WorkItem.Items.AddNew(Of vwTransactionTypesWorkWithWorkItem)("ZenlaRix.vwTransactionTypes")
        End If
        workWithItem.Show(workWithItem.Workspaces("main"))
    End Sub
    <CommandHandler("ZenlaRix.vwUsersCommand")> _
    Public Sub vwUsersCommand(ByVal sender As Object, ByVal e As EventArgs)
        ' This ID is kept apart from xUsers by its prefix.
        Dim workWithItem As vwUsersWorkWithWorkItem = Me.WorkItem.Items.Get(Of vwUsersWorkWithWorkItem)("ZenlaRix.vwUsers")
        If workWithItem Is Nothing Then
            workWithItem = Me.WorkItem.Items.AddNew(Of vwUsersWorkWithWorkItem)("ZenlaRix.vwUsers")
        End If
        workWithItem.Show(workWithItem.Workspaces("main"))
    End Sub
    ''' <summary>
    ''' The x handlers from here on match the x cases in OpenComponent by name. The menu keeps one
    ''' xWorkWithWorkItem per command, while OpenComponent adds a new WorkWithController per
    ''' request. A screen opened from the menu is never the one a record request opens.
    ''' </summary>
    <CommandHandler("ZenlaRix.xAddressesCommand")> _
    Public Sub xAddressesCommand(ByVal sender As Object, ByVal e As EventArgs)
        Dim workWithItem As xAddressesWorkWithWorkItem = Me.WorkItem.Items.Get(Of xAddressesWorkWithWorkItem)("ZenlaRix.xAddresses")
        If workWithItem Is Nothing Then
            workWithItem = Me.WorkItem.Items.AddNew(Of xAddressesWorkWithWorkItem)("ZenlaRix.xAddresses")
        End If
        workWithItem.Show(workWithItem.Workspaces("main"))
    End Sub
    <CommandHandler("ZenlaRix.xAddressTypesCommand")> _
    Public Sub xAddressTypesCommand(ByVal sender As Object, ByVal e As EventArgs)
        ' This is one of two AddressTypes IDs, the other being vwAddressTypes. The x form is also
        ' the one OpenComponent opens, though it does so through a controller rather than through
        ' this work item.
        Dim workWithItem As xAddressTypesWorkWithWorkItem = Me.WorkItem.Items.Get(Of xAddressTypesWorkWithWorkItem)("ZenlaRix.xAddressTypes")
        If workWithItem Is Nothing Then
            workWithItem = Me.WorkItem.Items.AddNew(Of xAddressTypesWorkWithWorkItem)("ZenlaRix.xAddressTypes")
        End If
        workWithItem.Show(workWithItem.Workspaces("main"))
    End Sub
    <CommandHandler("ZenlaRix.xCompaniesCommand")> _
    Public Sub xCompaniesCommand(ByVal sender As Object, ByVal e As EventArgs)
        ' Companies is the one stem with x, s and vw menu handlers as well as an OpenComponent
        ' label. Of those four ways in, only OpenComponent adds a new object on every use.
        Dim workWithItem As xCompaniesWorkWithWorkItem = Me.WorkItem.Items.Get(Of xCompaniesWorkWithWorkItem)("ZenlaRix.xCompanies")
        If workWithItem Is Nothing Then
            workWithItem = Me.WorkItem.Items.AddNew(Of xCompaniesWorkWithWorkItem)("ZenlaRix.xCompanies")
        End If
        workWithItem.Show(workWithItem.Workspaces("main"))
    End Sub
    <CommandHandler("ZenlaRix.xCompanyTypesCommand")> _
    Public Sub xCompanyTypesCommand(ByVal sender As Object, ByVal e As EventArgs)
        Dim workWithItem As xCompanyTypesWorkWithWorkItem = Me.WorkItem.Items.Get(Of xCompanyTypesWorkWithWorkItem)("ZenlaRix.xCompanyTypes")
        If workWithItem Is Nothing Then
            workWithItem = Me.WorkItem.Items.AddNew(Of xCompanyTypesWorkWithWorkItem)("ZenlaRix.xCompanyTypes")
        End If
        workWithItem.Show(workWithItem.Workspaces("main"))
    End Sub
    <CommandHandler("ZenlaRix.xConfigurationsCommand")> _
    Public Sub xConfigurationsCommand(ByVal sender As Object, ByVal e As EventArgs)
        Dim workWithItem As xConfigurationsWorkWithWorkItem = Me.WorkItem.Items.Get(Of xConfigurationsWorkWithWorkItem)("ZenlaRix.xConfigurations")
        If workWithItem Is Nothing Then
            workWithItem = Me.WorkItem.Items.AddNew(Of xConfigurationsWorkWithWorkItem)("ZenlaRix.xConfigurations")
        End If
        workWithItem.Show(workWithItem.Workspaces("main"))
    End Sub
    <CommandHandler("ZenlaRix.xContactAttachmentCommand")> _
    Public Sub xContactAttachmentCommand(ByVal sender As Object, ByVal e As EventArgs)
        ' The x attachment ID here, its Type extension below and the two vw attachment IDs are
        ' four distinct strings. Each menu command keeps exactly one work item among them.
        Dim workWithItem As xContactAttachmentWorkWithWorkItem = Me.WorkItem.Items.Get(Of xContactAttachmentWorkWithWorkItem)("ZenlaRix.xContactAttachment")
        If workWithItem Is Nothing Then
            workWithItem = Me.WorkItem.Items.AddNew(Of xContactAttachmentWorkWithWorkItem)("ZenlaRix.xContactAttachment")
        End If
        workWithItem.Show(workWithItem.Workspaces("main"))
    End Sub
    <CommandHandler("ZenlaRix.xContactAttachmentTypeCommand")> _
    Public Sub xContactAttachmentTypeCommand(ByVal sender As Object, ByVal e As EventArgs)
        Dim workWithItem As xContactAttachmentTypeWorkWithWorkItem = Me.WorkItem.Items.Get(Of xContactAttachmentTypeWorkWithWorkItem)("ZenlaRix.xContactAttachmentType")
        If workWithItem Is Nothing Then
            ' This ID extends "ZenlaRix.xContactAttachment", and exact matching keeps the two
            ' screens separate.
            workWithItem = Me.WorkItem.Items.AddNew(Of xContactAttachmentTypeWorkWithWorkItem)("ZenlaRix.xContactAttachmentType")
        End If
        workWithItem.Show(workWithItem.Workspaces("main"))
    End Sub
    <CommandHandler("ZenlaRix.xContactsCommand")> _
    Public Sub xContactsCommand(ByVal sender As Object, ByVal e As EventArgs)
        Dim workWithItem As xContactsWorkWithWorkItem = Me.WorkItem.Items.Get(Of xContactsWorkWithWorkItem)("ZenlaRix.xContacts")
        If workWithItem Is Nothing Then
            workWithItem = Me.WorkItem.Items.AddNew(Of xContactsWorkWithWorkItem)("ZenlaRix.xContacts")
        End If
        workWithItem.Show(workWithItem.Workspaces("main"))
    End Sub
    <CommandHandler("ZenlaRix.xCountriesCommand")> _
    Public Sub xCountriesCommand(ByVal sender As Object, ByVal e As EventArgs)
        Dim workWithItem As xCountriesWorkWithWorkItem = Me.WorkItem.Items.Get(Of xCountriesWorkWithWorkItem)("ZenlaRix.xCountries")
        If workWithItem Is Nothing Then
            workWithItem = Me.WorkItem.Items.AddNew(Of xCountriesWorkWithWorkItem)("ZenlaRix.xCountries")
        End If
        workWithItem.Show(workWithItem.Workspaces("main"))
    End Sub
    <CommandHandler("ZenlaRix.xDefaultsCommand")> _
    Public Sub xDefaultsCommand(ByVal sender As Object, ByVal e As EventArgs)
        ' The menu work item for xDefaults is created on first use and then kept. A record request
        ' for "xDefaults" adds an xDefaultsWorkWithController instead, and the two objects hold no
        ' reference to each other in this class.
        Dim workWithItem As xDefaultsWorkWithWorkItem = Me.WorkItem.Items.Get(Of xDefaultsWorkWithWorkItem)("ZenlaRix.xDefaults")
        If workWithItem Is Nothing Then
            workWithItem = Me.WorkItem.Items.AddNew(Of xDefaultsWorkWithWorkItem)("ZenlaRix.xDefaults")
        End If
        workWithItem.Show(workWithItem.Workspaces("main"))
    End Sub
    <CommandHandler("ZenlaRix.xDepartmentCommand")> _
    Public Sub xDepartmentCommand(ByVal sender As Object, ByVal e As EventArgs)
        Dim workWithItem As xDepartmentWorkWithWorkItem = Me.WorkItem.Items.Get(Of xDepartmentWorkWithWorkItem)("ZenlaRix.xDepartment")
        If workWithItem Is Nothing Then
            workWithItem = Me.WorkItem.Items.AddNew(Of xDepartmentWorkWithWorkItem)("ZenlaRix.xDepartment")
        End If
        workWithItem.Show(workWithItem.Workspaces("main"))
    End Sub
    <CommandHandler("ZenlaRix.xErrorLoggingCommand")> _
    Public Sub xErrorLoggingCommand(ByVal sender As Object, ByVal e As EventArgs)
        ' Only the x form of this stem exists in this class, and "xErrorLogging" also has an
        ' OpenComponent label. No vw or s handler shares it.
        Dim workWithItem As xErrorLoggingWorkWithWorkItem = Me.WorkItem.Items.Get(Of xErrorLoggingWorkWithWorkItem)("ZenlaRix.xErrorLogging")
        If workWithItem Is Nothing Then
            workWithItem = Me.WorkItem.Items.AddNew(Of xErrorLoggingWorkWithWorkItem)("ZenlaRix.xErrorLogging")
        End If
        workWithItem.Show(workWithItem.Workspaces("main"))
    End Sub
    <CommandHandler("ZenlaRix.xLicensesCommand")> _
    Public Sub xLicensesCommand(ByVal sender As Object, ByVal e As EventArgs)
        Dim workWithItem As xLicensesWorkWithWorkItem = Me.WorkItem.Items.Get(Of xLicensesWorkWithWorkItem)("ZenlaRix.xLicenses")
        If workWithItem Is Nothing Then
            workWithItem = Me.WorkItem.Items.AddNew(Of xLicensesWorkWithWorkItem)("ZenlaRix.xLicenses")
        End If
        workWithItem.Show(workWithItem.Workspaces("main"))
    End Sub
    <CommandHandler("ZenlaRix.xLicenseServerCommand")> _
    Public Sub xLicenseServerCommand(ByVal sender As Object, ByVal e As EventArgs)
        ' xLicenseServer shares "xLicense" with xLicenses, and vwLicenses is a third ID on the
        ' stem. None of the three is a prefix of another.
        Dim workWithItem As xLicenseServerWorkWithWorkItem = Me.WorkItem.Items.Get(Of xLicenseServerWorkWithWorkItem)("ZenlaRix.xLicenseServer")
        If workWithItem Is Nothing Then
            workWithItem = Me.WorkItem.Items.AddNew(Of xLicenseServerWorkWithWorkItem)("ZenlaRix.xLicenseServer")
        End If
        workWithItem.Show(workWithItem.Workspaces("main"))
    End Sub
    <CommandHandler("ZenlaRix.xPostcodesCommand")> _
    Public Sub xPostcodesCommand(ByVal sender As Object, ByVal e As EventArgs)
        ' xPostcodes, xSuburbs, xStates and xCountries each also have a vw handler. Clicking the x
        ' and vw commands for one stem leaves two work items, one under each ID.
        Dim workWithItem As xPostcodesWorkWithWorkItem = Me.WorkItem.Items.Get(Of xPostcodesWorkWithWorkItem)("ZenlaRix.xPostcodes")
        If workWithItem Is Nothing Then
            workWithItem = Me.WorkItem.Items.AddNew(Of xPostcodesWorkWithWorkItem)("ZenlaRix.xPostcodes")
        End If
        workWithItem.Show(workWithItem.Workspaces("main"))
    End Sub
    <CommandHandler("ZenlaRix.xPrivilegesCommand")> _
    Public Sub xPrivilegesCommand(ByVal sender As Object, ByVal e As EventArgs)
        ' xPrivileges has no vw or s handler. It appears only in this handler and in its
        ' OpenComponent label.
        Dim workWithItem As xPrivilegesWorkWithWorkItem = Me.WorkItem.Items.Get(Of xPrivilegesWorkWithWorkItem)("ZenlaRix.xPrivileges")
        If workWithItem Is Nothing Then
            workWithItem = Me.WorkItem.Items.AddNew(Of xPrivilegesWorkWithWorkItem)("ZenlaRix.xPrivileges")
        End If
        workWithItem.Show(workWithItem.Workspaces("main"))
    End Sub
    <CommandHandler("ZenlaRix.xSalutationCommand")> _
    Public Sub xSalutationCommand(ByVal sender As Object, ByVal e As EventArgs)
        Dim workWithItem As xSalutationWorkWithWorkItem = Me.WorkItem.Items.Get(Of xSalutationWorkWithWorkItem)("ZenlaRix.xSalutation")
        If workWithItem Is Nothing Then
            workWithItem = Me.WorkItem.Items.AddNew(Of xSalutationWorkWithWorkItem)("ZenlaRix.xSalutation")
        End If
        workWithItem.Show(workWithItem.Workspaces("main"))
    End Sub
    <CommandHandler("ZenlaRix.xStatesCommand")> _
    Public Sub xStatesCommand(ByVal sender As Object, ByVal e As EventArgs)
        ' xStates and xStatus differ only in their last characters, "es" against "us". Get
        ' compares the whole ID, so each finds only its own work item.
        Dim workWithItem As xStatesWorkWithWorkItem = Me.WorkItem.Items.Get(Of xStatesWorkWithWorkItem)("ZenlaRix.xStates")
        If workWithItem Is Nothing Then
            workWithItem = Me.WorkItem.Items.AddNew(Of xStatesWorkWithWorkItem)("ZenlaRix.xStates")
        End If
        workWithItem.Show(workWithItem.Workspaces("main"))
    End Sub
    <CommandHandler("ZenlaRix.xStatusCommand")> _
    Public Sub xStatusCommand(ByVal sender As Object, ByVal e As EventArgs)
        Dim workWithItem As xStatusWorkWithWorkItem = Me.WorkItem.Items.Get(Of xStatusWorkWithWorkItem)("ZenlaRix.xStatus")
        If workWithItem Is Nothing Then
            workWithItem = Me.WorkItem.Items.AddNew(Of xStatusWorkWithWorkItem)("ZenlaRix.xStatus")
        End If
        workWithItem.Show(workWithItem.Workspaces("main"))
    End Sub
    <CommandHandler("ZenlaRix.xSuburbsCommand")> _
    Public Sub xSuburbsCommand(ByVal sender As Object, ByVal e As EventArgs)
        Dim workWithItem As xSuburbsWorkWithWorkItem = Me.WorkItem.Items.Get(Of xSuburbsWorkWithWorkItem)("ZenlaRix.xSuburbs")
        If workWithItem Is Nothing Then
            workWithItem = Me.WorkItem.Items.AddNew(Of xSuburbsWorkWithWorkItem)("ZenlaRix.xSuburbs")
        End If
        workWithItem.Show(workWithItem.Workspaces("main"))
    End Sub
    <CommandHandler("ZenlaRix.xUsersCommand")> _
    Public Sub xUsersCommand(ByVal sender As Object, ByVal e As EventArgs)
        ' This is the last handler. Every x label in OpenComponent has an x handler of the same
        ' name, and every x handler has a label, so both paths cover the same x names.
        Dim workWithItem As xUsersWorkWithWorkItem = Me.WorkItem.Items.Get(Of xUsersWorkWithWorkItem)("ZenlaRix.xUsers")
        If workWithItem Is Nothing Then
            workWithItem = Me.WorkItem.Items.AddNew(Of xUsersWorkWithWorkItem)("ZenlaRix.xUsers")
        End If
        ' Show is the last call in every handler. Any work the work item does to display itself
        ' happens only after the lookup and any AddNew have completed.
        workWithItem.Show(workWithItem.Workspaces("main"))
    End Sub
End Class
