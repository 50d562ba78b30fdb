#Region " Imports "
Imports DeKlarit.Windows
Imports DeKlarit.Library.Framework.Common
Imports DeKlarit.Resources
Imports Microsoft.Practices.CompositeUI
Imports Deklarit.Practices.CompositeUI
Imports Deklarit.Practices.CompositeUI.Services
#End Region

''' <summary>
''' Work item that builds the main navigation: two folders, one entry per entity or
''' data-provider view, all defined in the constructor and handed to the panel adapter when the
''' work item runs.
''' </summary>
Public Class MainWorkItem
    Inherits WorkItem

#Region " Declarations "

    ''' <summary>
    ''' Holds every folder and entry definition. It is filled once in the constructor and handed
    ''' to the adapter in OnRunStarted.
    ''' </summary>
    Private m_UICommandDefinitionContainer As UICommandDefinitionContainer

    ''' <summary>
    ''' Holds the MenuEntryAdapter value, the vertical tool panel adapter, despite its general
    ''' name.
    ''' </summary>
    Private m_UICommandDefinitionAdapterService As Global.Deklarit.Practices.CompositeUI.Services.IUICommandDefinitionAdapterService

#End Region

#Region " Constructors "

    ''' <summary>
    ''' Only builds the command definitions. Injected services are not set yet during
    ''' construction, so nothing here may use MenuEntryAdapter or MainMenuEntryAdapter.
    ''' </summary>
    Public Sub New()
        ' MyBase.New() must stay the first statement, because Visual Basic accepts an explicit
        ' base-constructor call only as the opening line of a constructor. The WorkItem base is
        ' therefore already set up when Me is passed as the container's owner below. Site can be
        ' read from here on because it depends on no field.
        MyBase.New()

        ' The container is created with this work item as its owner, and it must exist before
        ' the Add calls below. The same instance is later passed to AddElements.
        m_UICommandDefinitionContainer = New UICommandDefinitionContainer(Me)

        ' The parent path is Site & "", which is "MainMenu", so this folder sits at the top of
        ' the site. Its ID "BusinessComponents" is what every child below adds to Site to form
        ' "MainMenu.BusinessComponents". Renaming this ID means changing all those child paths
        ' too.
        m_UICommandDefinitionContainer.Add(New UICommandDefinition("BusinessComponents", StringResources.MenuBusinessComponentsFolderMenu, Site & "", 0, False, True, DeklaritMode.Active))

#Region " Menu entries to valtatia.Asset "
        ' Each entry repeats one pattern for an entity X: the ID is "ZenlaRix.XCommand",
        ' the label is StringResources.XDescription, the parent is the BusinessComponents
        ' folder, and the last argument is the command "X.Select". A new entity needs all four
        ' names to match, and its resource property must exist or this will not compile.
        ' Entries are listed alphabetically by entity name.
        m_UICommandDefinitionContainer.Add(New UICommandDefinition("ZenlaRix.eaAssetCommand", StringResources.eaAssetDescription, Site & ".BusinessComponents", 11, Nothing, "eaAsset.Select"))
        ' Traced through the pattern: Site gives "MainMenu", so the parent becomes
        ' "MainMenu.BusinessComponents", the ID is "ZenlaRix.eaAssetAttachmentCommand" and the
        ' command is "eaAssetAttachment.Select". It sorts after eaAsset because eaAsset is a
        ' prefix of it. It sorts before eaAssetCategory because "At" precedes "Ca".
        m_UICommandDefinitionContainer.Add(New UICommandDefinition("ZenlaRix.eaAssetAttachmentCommand", StringResources.eaAssetAttachmentDescription, Site & ".BusinessComponents", 11, Nothing, "eaAssetAttachment.Select"))
        m_UICommandDefinitionContainer.Add(New UICommandDefinition("ZenlaRix.eaAssetCategoryCommand", StringResources.eaAssetCategoryDescription, Site & ".BusinessComponents", 11, Nothing, "eaAssetCategory.Select"))
        ' eaAssetType, sAssetType and vwAssetType all share the root "AssetType". Only the ea, s
        ' and vw prefixes keep their IDs, commands and resource names apart, so a prefix cannot be
        ' dropped or shared when one of them is added or renamed. This entry sits under
        ' BusinessComponents, and the other two sit under DataProviders.
        m_UICommandDefinitionContainer.Add(New UICommandDefinition("ZenlaRix.eaAssetTypeCommand", StringResources.eaAssetTypeDescription, Site & ".BusinessComponents", 11, Nothing, "eaAssetType.Select"))
        m_UICommandDefinitionContainer.Add(New UICommandDefinition("ZenlaRix.eaConditionCommand", StringResources.eaConditionDescription, Site & ".BusinessComponents", 11, Nothing, "eaCondition.Select"))
        m_UICommandDefinitionContainer.Add(New UICommandDefinition("ZenlaRix.eaDepreciationCommand", StringResources.eaDepreciationDescription, Site & ".BusinessComponents", 11, Nothing, "eaDepreciation.Select"))
        ' eaDepreciationClass and eaDepreciationClassMethod on the next line each extend the
        ' shorter name above, and a name that is a prefix of another sorts first. Each still needs
        ' its own Select command and Description resource; the longer entry does not reuse the
        ' shorter one's.
        m_UICommandDefinitionContainer.Add(New UICommandDefinition("ZenlaRix.eaDepreciationClassCommand", StringResources.eaDepreciationClassDescription, Site & ".BusinessComponents", 11, Nothing, "eaDepreciationClass.Select"))
        m_UICommandDefinitionContainer.Add(New UICommandDefinition("ZenlaRix.eaDepreciationClassMethodCommand", StringResources.eaDepreciationClassMethodDescription, Site & ".BusinessComponents", 11, Nothing, "eaDepreciationClassMethod.Select"))
        m_UICommandDefinitionContainer.Add(New UICommandDefinition("ZenlaRix.eaDiscrepancyCommand", StringResources.eaDiscrepancyDescription, Site & ".BusinessComponents", 11, Nothing, "eaDiscrepancy.Select"))
        m_UICommandDefinitionContainer.Add(New UICommandDefinition("ZenlaRix.eaDiscrepancyStatusCommand", StringResources.eaDiscrepancyStatusDescription, Site & ".BusinessComponents", 11, Nothing, "eaDiscrepancyStatus.Select"))
        m_UICommandDefinitionContainer.Add(New UICommandDefinition("ZenlaRix.eaLocationCommand", StringResources.eaLocationDescription, Site & ".BusinessComponents", 11, Nothing, "eaLocation.Select"))
        m_UICommandDefinitionContainer.Add(New UICommandDefinition("ZenlaRix.eaMaintenanceCommand", StringResources.eaMaintenanceDescription, Site & ".BusinessComponents", 11, Nothing, "eaMaintenance.Select"))
        m_UICommandDefinitionContainer.Add(New UICommandDefinition("ZenlaRix.eaMaintenanceOccursCommand", StringResources.eaMaintenanceOccursDescription, Site & ".BusinessComponents", 11, Nothing, "eaMaintenanceOccurs.Select"))
        ' eaMissingStock comes before the eaMobile entries because, after "eaM", the letter i
        ' precedes o.
        m_UICommandDefinitionContainer.Add(New UICommandDefinition("ZenlaRix.eaMissingStockCommand", StringResources.eaMissingStockDescription, Site & ".BusinessComponents", 11, Nothing, "eaMissingStock.Select"))
        m_UICommandDefinitionContainer.Add(New UICommandDefinition("ZenlaRix.eaMobileAuditCommand", StringResources.eaMobileAuditDescription, Site & ".BusinessComponents", 11, Nothing, "eaMobileAudit.Select"))
        m_UICommandDefinitionContainer.Add(New UICommandDefinition("ZenlaRix.eaMobileCheckInCommand", StringResources.eaMobileCheckInDescription, Site & ".BusinessComponents", 11, Nothing, "eaMobileCheckIn.Select"))
        m_UICommandDefinitionContainer.Add(New UICommandDefinition("ZenlaRix.eaMobileCheckOutCommand", StringResources.eaMobileCheckOutDescription, Site & ".BusinessComponents", 11, Nothing, "eaMobileCheckOut.Select"))
        m_UICommandDefinitionContainer.Add(New UICommandDefinition("ZenlaRix.eaMobileDisposeCommand", StringResources.eaMobileDisposeDescription, Site & ".BusinessComponents", 11, Nothing, "eaMobileDispose.Select"))
        m_UICommandDefinitionContainer.Add(New UICommandDefinition("ZenlaRix.eaMobileMaintenanceCommand", StringResources.eaMobileMaintenanceDescription, Site & ".BusinessComponents", 11, Nothing, "eaMobileMaintenance.Select"))
        m_UICommandDefinitionContainer.Add(New UICommandDefinition("ZenlaRix.eaMobileMoveCommand", StringResources.eaMobileMoveDescription, Site & ".BusinessComponents", 11, Nothing, "eaMobileMove.Select"))
        m_UICommandDefinitionContainer.Add(New UICommandDefinition("ZenlaRix.eaMobileNewAssetCommand", StringResources.eaMobileNewAssetDescription, Site & ".BusinessComponents", 11, Nothing, "eaMobileNewAsset.Select"))
        m_UICommandDefinitionContainer.Add(New UICommandDefinition("ZenlaRix.eaMobileNewAssetTypeCommand", StringResources.eaMobileNewAssetTypeDescription, Site & ".BusinessComponents", 11, Nothing, "eaMobileNewAssetType.Select"))
        ' The plural in eaMobileNewLocations must appear the same way in the ID, in
        ' StringResources.eaMobileNewLocationsDescription and in "eaMobileNewLocations.Select".
        ' The compiler checks the resource name but not the two strings, so a mismatch in either
        ' string is not caught at compile time.
        m_UICommandDefinitionContainer.Add(New UICommandDefinition("ZenlaRix.eaMobileNewLocationsCommand", StringResources.eaMobileNewLocationsDescription, Site & ".BusinessComponents", 11, Nothing, "eaMobileNewLocations.Select"))
        m_UICommandDefinitionContainer.Add(New UICommandDefinition("ZenlaRix.eaReasonCommand", StringResources.eaReasonDescription, Site & ".BusinessComponents", 11, Nothing, "eaReason.Select"))
        m_UICommandDefinitionContainer.Add(New UICommandDefinition("ZenlaRix.eaSiteCommand", StringResources.eaSiteDescription, Site & ".BusinessComponents", 11, Nothing, "eaSite.Select"))
        m_UICommandDefinitionContainer.Add(New UICommandDefinition("ZenlaRix.eaTransactionCommand", StringResources.eaTransactionDescription, Site & ".BusinessComponents", 11, Nothing, "eaTransaction.Select"))
        m_UICommandDefinitionContainer.Add(New UICommandDefinition("ZenlaRix.eaTransactionTypesCommand", StringResources.eaTransactionTypesDescription, Site & ".BusinessComponents", 11, Nothing, "eaTransactionTypes.Select"))
        ' vwLocationAll is the only entry in this folder that passes 13 instead of 11; 13 is the
        ' value every DataProviders entry passes. It is also the only vw entry outside
        ' DataProviders, and its prefix sorts it between the ea and x entries. Its relatives
        ' vwLocation and vwLocationMobile sit in the other folder. Moving it there would mean
        ' changing only the parent to Site & ".DataProviders" and placing it alphabetically; the
        ' ID and command stay as they are.
        m_UICommandDefinitionContainer.Add(New UICommandDefinition("ZenlaRix.vwLocationAllCommand", StringResources.vwLocationAllDescription, Site & ".BusinessComponents", 13, Nothing, "vwLocationAll.Select"))
        m_UICommandDefinitionContainer.Add(New UICommandDefinition("ZenlaRix.xAddressesCommand", StringResources.xAddressesDescription, Site & ".BusinessComponents", 11, Nothing, "xAddresses.Select"))
        ' xAddressTypes follows xAddresses, which shows that the order ignores letter case:
        ' comparing "addresses" with "addresstypes", e comes before t. A case-sensitive ordinal
        ' sort would put the uppercase T first instead. xLicenses before xLicenseServer further
        ' down follows the same rule.
        m_UICommandDefinitionContainer.Add(New UICommandDefinition("ZenlaRix.xAddressTypesCommand", StringResources.xAddressTypesDescription, Site & ".BusinessComponents", 11, Nothing, "xAddressTypes.Select"))
        m_UICommandDefinitionContainer.Add(New UICommandDefinition("ZenlaRix.xCompaniesCommand", StringResources.xCompaniesDescription, Site & ".BusinessComponents", 11, Nothing, "xCompanies.Select"))
        m_UICommandDefinitionContainer.Add(New UICommandDefinition("ZenlaRix.xCompanyTypesCommand", StringResources.xCompanyTypesDescription, Site & ".BusinessComponents", 11, Nothing, "xCompanyTypes.Select"))
        m_UICommandDefinitionContainer.Add(New UICommandDefinition("ZenlaRix.xConfigurationsCommand", StringResources.xConfigurationsDescription, Site & ".BusinessComponents", 11, Nothing, "xConfigurations.Select"))
        ' xContactAttachment and xContactAttachmentType sort before xContacts because, after
        ' "xContact", A precedes s. The similarly named vwContactAttachment,
        ' vwContactAttachmentType and vwContacts in the other folder have their own IDs, resources
        ' and commands. Renaming an x entry here leaves them untouched.
        m_UICommandDefinitionContainer.Add(New UICommandDefinition("ZenlaRix.xContactAttachmentCommand", StringResources.xContactAttachmentDescription, Site & ".BusinessComponents", 11, Nothing, "xContactAttachment.Select"))
        m_UICommandDefinitionContainer.Add(New UICommandDefinition("ZenlaRix.xContactAttachmentTypeCommand", StringResources.xContactAttachmentTypeDescription, Site & ".BusinessComponents", 11, Nothing, "xContactAttachmentType.Select"))
        m_UICommandDefinitionContainer.Add(New UICommandDefinition("ZenlaRix.xContactsCommand", StringResources.xContactsDescription, Site & ".BusinessComponents", 11, Nothing, "xContacts.Select"))
        m_UICommandDefinitionContainer.Add(New UICommandDefinition("ZenlaRix.xCountriesCommand", StringResources.xCountriesDescription, Site & ".BusinessComponents", 11, Nothing, "xCountries.Select"))
        m_UICommandDefinitionContainer.Add(New UICommandDefinition("ZenlaRix.xDefaultsCommand", StringResources.xDefaultsDescription, Site & ".BusinessComponents", 11, Nothing, "xDefaults.Select"))
        m_UICommandDefinitionContainer.Add(New UICommandDefinition("ZenlaRix.xDepartmentCommand", StringResources.xDepartmentDescription, Site & ".BusinessComponents", 11, Nothing, "xDepartment.Select"))
        m_UICommandDefinitionContainer.Add(New UICommandDefinition("ZenlaRix.xErrorLoggingCommand", StringResources.xErrorLoggingDescription, Site & ".BusinessComponents", 11, Nothing, "xErrorLogging.Select"))
        m_UICommandDefinitionContainer.Add(New UICommandDefinition("ZenlaRix.xLicensesCommand", StringResources.xLicensesDescription, Site & ".BusinessComponents", 11, Nothing, "xLicenses.Select"))
        m_UICommandDefinitionContainer.Add(New UICommandDefinition("ZenlaRix.xLicenseServerCommand", StringResources.xLicenseServerDescription, Site & ".BusinessComponents", 11, Nothing, "xLicenseServer.Select"))
        m_UICommandDefinitionContainer.Add(New UICommandDefinition("ZenlaRix.xPostcodesCommand", StringResources.xPostcodesDescription, Site & ".BusinessComponents", 11, Nothing, "xPostcodes.Select"))
        m_UICommandDefinitionContainer.Add(New UICommandDefinition("ZenlaRix.xPrivilegesCommand", StringResources.xPrivilegesDescription, Site & ".BusinessComponents", 11, Nothing, "xPrivileges.Select"))
        m_UICommandDefinitionContainer.Add(New UICommandDefinition("ZenlaRix.xSalutationCommand", StringResources.xSalutationDescription, Site & ".BusinessComponents", 11, Nothing, "xSalutation.Select"))
        m_UICommandDefinitionContainer.Add(New UICommandDefinition("ZenlaRix.xStatesCommand", StringResources.xStatesDescription, Site & ".BusinessComponents", 11, Nothing, "xStates.Select"))
        m_UICommandDefinitionContainer.Add(New UICommandDefinition("ZenlaRix.xStatusCommand", StringResources.xStatusDescription, Site & ".BusinessComponents", 11, Nothing, "xStatus.Select"))
        m_UICommandDefinitionContainer.Add(New UICommandDefinition("ZenlaRix.xSuburbsCommand", StringResources.xSuburbsDescription, Site & ".BusinessComponents", 11, Nothing, "xSuburbs.Select"))
        ' This is the last of the 49 BusinessComponents entries. The DataProviders folder is added
        ' only after all of them, so in the container's order the second folder and its children
        ' follow every entry of the first. A new business entry therefore belongs above this
        ' point, not after the next folder.
        m_UICommandDefinitionContainer.Add(New UICommandDefinition("ZenlaRix.xUsersCommand", StringResources.xUsersDescription, Site & ".BusinessComponents", 11, Nothing, "xUsers.Select"))
#End Region

        ' Second top-level folder with the same "MainMenu" parent. Its ID becomes the
        ' "MainMenu.DataProviders" path used by the entries below, so the ID and those paths
        ' must change together.
        m_UICommandDefinitionContainer.Add(New UICommandDefinition("DataProviders", StringResources.MenuDataProvidersFolderMenu, Site & "", 0, False, True, DeklaritMode.Active))

#Region " Menu entries to valtatia.Asset "
        ' Data-provider entries follow the entity pattern but take "MainMenu.DataProviders" as
        ' their parent and 13 in place of 11. Their last argument is also "X.Select", so each
        ' name X here needs its own matching Select command.
        m_UICommandDefinitionContainer.Add(New UICommandDefinition("ZenlaRix.sAssetCommand", StringResources.sAssetDescription, Site & ".DataProviders", 13, Nothing, "sAsset.Select"))
        ' sAssetType follows sAsset because it extends that name. sAssetTypeStringReturn on the
        ' next line extends it again and still sorts before sAssetView. All the s entries come
        ' before the vw entries because s precedes v.
        m_UICommandDefinitionContainer.Add(New UICommandDefinition("ZenlaRix.sAssetTypeCommand", StringResources.sAssetTypeDescription, Site & ".DataProviders", 13, Nothing, "sAssetType.Select"))
        m_UICommandDefinitionContainer.Add(New UICommandDefinition("ZenlaRix.sAssetTypeStringReturnCommand", StringResources.sAssetTypeStringReturnDescription, Site & ".DataProviders", 13, Nothing, "sAssetTypeStringReturn.Select"))
        m_UICommandDefinitionContainer.Add(New UICommandDefinition("ZenlaRix.sAssetViewCommand", StringResources.sAssetViewDescription, Site & ".DataProviders", 13, Nothing, "sAssetView.Select"))
        m_UICommandDefinitionContainer.Add(New UICommandDefinition("ZenlaRix.sAttachmentCommand", StringResources.sAttachmentDescription, Site & ".DataProviders", 13, Nothing, "sAttachment.Select"))
        m_UICommandDefinitionContainer.Add(New UICommandDefinition("ZenlaRix.sCheckedOutCommand", StringResources.sCheckedOutDescription, Site & ".DataProviders", 13, Nothing, "sCheckedOut.Select"))
        m_UICommandDefinitionContainer.Add(New UICommandDefinition("ZenlaRix.sCompaniesCommand", StringResources.sCompaniesDescription, Site & ".DataProviders", 13, Nothing, "sCompanies.Select"))
        m_UICommandDefinitionContainer.Add(New UICommandDefinition("ZenlaRix.sLogonCommand", StringResources.sLogonDescription, Site & ".DataProviders", 13, Nothing, "sLogon.Select"))
        m_UICommandDefinitionContainer.Add(New UICommandDefinition("ZenlaRix.sMaintenanceCommand", StringResources.sMaintenanceDescription, Site & ".DataProviders", 13, Nothing, "sMaintenance.Select"))
        m_UICommandDefinitionContainer.Add(New UICommandDefinition("ZenlaRix.sMaintenanceEntryCommand", StringResources.sMaintenanceEntryDescription, Site & ".DataProviders", 13, Nothing, "sMaintenanceEntry.Select"))
        m_UICommandDefinitionContainer.Add(New UICommandDefinition("ZenlaRix.sMoveCommand", StringResources.sMoveDescription, Site & ".DataProviders", 13, Nothing, "sMove.Select"))
        m_UICommandDefinitionContainer.Add(New UICommandDefinition("ZenlaRix.sNonEmployeeCommand", StringResources.sNonEmployeeDescription, Site & ".DataProviders", 13, Nothing, "sNonEmployee.Select"))
        ' This is the first vw entry in this folder, and the vw run continues to the end of the
        ' constructor. vwAddress and vwAddressTypes here are separate from xAddresses and
        ' xAddressTypes in BusinessComponents, with different IDs, resources and commands, even
        ' though the names overlap.
        m_UICommandDefinitionContainer.Add(New UICommandDefinition("ZenlaRix.vwAddressCommand", StringResources.vwAddressDescription, Site & ".DataProviders", 13, Nothing, "vwAddress.Select"))
        m_UICommandDefinitionContainer.Add(New UICommandDefinition("ZenlaRix.vwAddressTypesCommand", StringResources.vwAddressTypesDescription, Site & ".DataProviders", 13, Nothing, "vwAddressTypes.Select"))
        m_UICommandDefinitionContainer.Add(New UICommandDefinition("ZenlaRix.vwAssetCommand", StringResources.vwAssetDescription, Site & ".DataProviders", 13, Nothing, "vwAsset.Select"))
        m_UICommandDefinitionContainer.Add(New UICommandDefinition("ZenlaRix.vwAssetAttachmentCommand", StringResources.vwAssetAttachmentDescription, Site & ".DataProviders", 13, Nothing, "vwAssetAttachment.Select"))
        m_UICommandDefinitionContainer.Add(New UICommandDefinition("ZenlaRix.vwAssetCategoryCommand", StringResources.vwAssetCategoryDescription, Site & ".DataProviders", 13, Nothing, "vwAssetCategory.Select"))
        ' vwAssetIsCheckedOut here and sCheckedOut above share no ID, resource or command. Each
        ' resolves on its own through its own "X.Select" string.
        m_UICommandDefinitionContainer.Add(New UICommandDefinition("ZenlaRix.vwAssetIsCheckedOutCommand", StringResources.vwAssetIsCheckedOutDescription, Site & ".DataProviders", 13, Nothing, "vwAssetIsCheckedOut.Select"))
        m_UICommandDefinitionContainer.Add(New UICommandDefinition("ZenlaRix.vwAssetTypeCommand", StringResources.vwAssetTypeDescription, Site & ".DataProviders", 13, Nothing, "vwAssetType.Select"))
        m_UICommandDefinitionContainer.Add(New UICommandDefinition("ZenlaRix.vwAssetTypeMobileCommand", StringResources.vwAssetTypeMobileDescription, Site & ".DataProviders", 13, Nothing, "vwAssetTypeMobile.Select"))
        m_UICommandDefinitionContainer.Add(New UICommandDefinition("ZenlaRix.vwAuditReportCommand", StringResources.vwAuditReportDescription, Site & ".DataProviders", 13, Nothing, "vwAuditReport.Select"))
        m_UICommandDefinitionContainer.Add(New UICommandDefinition("ZenlaRix.vwCommsAssetCommand", StringResources.vwCommsAssetDescription, Site & ".DataProviders", 13, Nothing, "vwCommsAsset.Select"))
        m_UICommandDefinitionContainer.Add(New UICommandDefinition("ZenlaRix.vwCommsAssetTypeCommand", StringResources.vwCommsAssetTypeDescription, Site & ".DataProviders", 13, Nothing, "vwCommsAssetType.Select"))
        m_UICommandDefinitionContainer.Add(New UICommandDefinition("ZenlaRix.vwCommsContactsCommand", StringResources.vwCommsContactsDescription, Site & ".DataProviders", 13, Nothing, "vwCommsContacts.Select"))
        m_UICommandDefinitionContainer.Add(New UICommandDefinition("ZenlaRix.vwCommsLocationCommand", StringResources.vwCommsLocationDescription, Site & ".DataProviders", 13, Nothing, "vwCommsLocation.Select"))
        m_UICommandDefinitionContainer.Add(New UICommandDefinition("ZenlaRix.vwCompaniesCommand", StringResources.vwCompaniesDescription, Site & ".DataProviders", 13, Nothing, "vwCompanies.Select"))
        m_UICommandDefinitionContainer.Add(New UICommandDefinition("ZenlaRix.vwCompanyInfoContactsCommand", StringResources.vwCompanyInfoContactsDescription, Site & ".DataProviders", 13, Nothing, "vwCompanyInfoContacts.Select"))
        m_UICommandDefinitionContainer.Add(New UICommandDefinition("ZenlaRix.vwCompanyTypesCommand", StringResources.vwCompanyTypesDescription, Site & ".DataProviders", 13, Nothing, "vwCompanyTypes.Select"))
        m_UICommandDefinitionContainer.Add(New UICommandDefinition("ZenlaRix.vwConditionCommand", StringResources.vwConditionDescription, Site & ".DataProviders", 13, Nothing, "vwCondition.Select"))
        m_UICommandDefinitionContainer.Add(New UICommandDefinition("ZenlaRix.vwConfigurationsCommand", StringResources.vwConfigurationsDescription, Site & ".DataProviders", 13, Nothing, "vwConfigurations.Select"))
        m_UICommandDefinitionContainer.Add(New UICommandDefinition("ZenlaRix.vwContactAssignedToCommand", StringResources.vwContactAssignedToDescription, Site & ".DataProviders", 13, Nothing, "vwContactAssignedTo.Select"))
        m_UICommandDefinitionContainer.Add(New UICommandDefinition("ZenlaRix.vwContactAttachmentCommand", StringResources.vwContactAttachmentDescription, Site & ".DataProviders", 13, Nothing, "vwContactAttachment.Select"))
        m_UICommandDefinitionContainer.Add(New UICommandDefinition("ZenlaRix.vwContactAttachmentTypeCommand", StringResources.vwContactAttachmentTypeDescription, Site & ".DataProviders", 13, Nothing, "vwContactAttachmentType.Select"))
        m_UICommandDefinitionContainer.Add(New UICommandDefinition("ZenlaRix.vwContactsCommand", StringResources.vwContactsDescription, Site & ".DataProviders", 13, Nothing, "vwContacts.Select"))
        ' vwContactsCheckCode extends vwContacts and so follows it directly. The three
        ' vwContactAttachment and vwContactAssignedTo names come earlier because, after
        ' "vwContact", A precedes s.
        m_UICommandDefinitionContainer.Add(New UICommandDefinition("ZenlaRix.vwContactsCheckCodeCommand", StringResources.vwContactsCheckCodeDescription, Site & ".DataProviders", 13, Nothing, "vwContactsCheckCode.Select"))
        m_UICommandDefinitionContainer.Add(New UICommandDefinition("ZenlaRix.vwCountriesCommand", StringResources.vwCountriesDescription, Site & ".DataProviders", 13, Nothing, "vwCountries.Select"))
        m_UICommandDefinitionContainer.Add(New UICommandDefinition("ZenlaRix.vwCustomerContactsCommand", StringResources.vwCustomerContactsDescription, Site & ".DataProviders", 13, Nothing, "vwCustomerContacts.Select"))
        m_UICommandDefinitionContainer.Add(New UICommandDefinition("ZenlaRix.vwDefaultsCommand", StringResources.vwDefaultsDescription, Site & ".DataProviders", 13, Nothing, "vwDefaults.Select"))
        m_UICommandDefinitionContainer.Add(New UICommandDefinition("ZenlaRix.vwDepartmentCommand", StringResources.vwDepartmentDescription, Site & ".DataProviders", 13, Nothing, "vwDepartment.Select"))
        m_UICommandDefinitionContainer.Add(New UICommandDefinition("ZenlaRix.vwDiscrepancyCommand", StringResources.vwDiscrepancyDescription, Site & ".DataProviders", 13, Nothing, "vwDiscrepancy.Select"))
        m_UICommandDefinitionContainer.Add(New UICommandDefinition("ZenlaRix.vwEmployeeFilterByNameCommand", StringResources.vwEmployeeFilterByNameDescription, Site & ".DataProviders", 13, Nothing, "vwEmployeeFilterByName.Select"))
        m_UICommandDefinitionContainer.Add(New UICommandDefinition("ZenlaRix.vwLicensesCommand", StringResources.vwLicensesDescription, Site & ".DataProviders", 13, Nothing, "vwLicenses.Select"))
        ' vwLocation and vwLocationMobile are defined here, while vwLocationAll is in
        ' BusinessComponents. The three only share a name root, and each has its own ID, resource
        ' and Select command. Which folder an entry appears in comes solely from its parent
        ' string.
        m_UICommandDefinitionContainer.Add(New UICommandDefinition("ZenlaRix.vwLocationCommand", StringResources.vwLocationDescription, Site & ".DataProviders", 13, Nothing, "vwLocation.Select"))
        m_UICommandDefinitionContainer.Add(New UICommandDefinition("ZenlaRix.vwLocationMobileCommand", StringResources.vwLocationMobileDescription, Site & ".DataProviders", 13, Nothing, "vwLocationMobile.Select"))
        m_UICommandDefinitionContainer.Add(New UICommandDefinition("ZenlaRix.vwMaintenanceCommand", StringResources.vwMaintenanceDescription, Site & ".DataProviders", 13, Nothing, "vwMaintenance.Select"))
        m_UICommandDefinitionContainer.Add(New UICommandDefinition("ZenlaRix.vwMaintenanceCompanyCommand", StringResources.vwMaintenanceCompanyDescription, Site & ".DataProviders", 13, Nothing, "vwMaintenanceCompany.Select"))
        ' The five vwMaintenance entries run from vwMaintenance to vwMaintenanceReport. Occurs
        ' precedes Overdue because c precedes v, and Company precedes both because C precedes O.
        m_UICommandDefinitionContainer.Add(New UICommandDefinition("ZenlaRix.vwMaintenanceOccursCommand", StringResources.vwMaintenanceOccursDescription, Site & ".DataProviders", 13, Nothing, "vwMaintenanceOccurs.Select"))
        m_UICommandDefinitionContainer.Add(New UICommandDefinition("ZenlaRix.vwMaintenanceOverdueCommand", StringResources.vwMaintenanceOverdueDescription, Site & ".DataProviders", 13, Nothing, "vwMaintenanceOverdue.Select"))
        m_UICommandDefinitionContainer.Add(New UICommandDefinition("ZenlaRix.vwMaintenanceReportCommand", StringResources.vwMaintenanceReportDescription, Site & ".DataProviders", 13, Nothing, "vwMaintenanceReport.Select"))
        m_UICommandDefinitionContainer.Add(New UICommandDefinition("ZenlaRix.vwMissingStockByLocationCommand", StringResources.vwMissingStockByLocationDescription, Site & ".DataProviders", 13, Nothing, "vwMissingStockByLocation.Select"))
        m_UICommandDefinitionContainer.Add(New UICommandDefinition("ZenlaRix.vwMobileAssetCommand", StringResources.vwMobileAssetDescription, Site & ".DataProviders", 13, Nothing, "vwMobileAsset.Select"))
        m_UICommandDefinitionContainer.Add(New UICommandDefinition("ZenlaRix.vwMobileMoveCommand", StringResources.vwMobileMoveDescription, Site & ".DataProviders", 13, Nothing, "vwMobileMove.Select"))
        m_UICommandDefinitionContainer.Add(New UICommandDefinition("ZenlaRix.vwNonEmployeeContactsCommand", StringResources.vwNonEmployeeContactsDescription, Site & ".DataProviders", 13, Nothing, "vwNonEmployeeContacts.Select"))
        m_UICommandDefinitionContainer.Add(New UICommandDefinition("ZenlaRix.vwPostcodesCommand", StringResources.vwPostcodesDescription, Site & ".DataProviders", 13, Nothing, "vwPostcodes.Select"))
        m_UICommandDefinitionContainer.Add(New UICommandDefinition("ZenlaRix.vwReasonCommand", StringResources.vwReasonDescription, Site & ".DataProviders", 13, Nothing, "vwReason.Select"))
        ' This starts nine report views, running through vwReportsEmployee. Within the run,
        ' AssetTypes precedes AuditByAsset because s precedes u. The two AuditBy names are ordered
        ' by what follows "AuditBy".
        m_UICommandDefinitionContainer.Add(New UICommandDefinition("ZenlaRix.vwReportAssetTypesCommand", StringResources.vwReportAssetTypesDescription, Site & ".DataProviders", 13, Nothing, "vwReportAssetTypes.Select"))
        m_UICommandDefinitionContainer.Add(New UICommandDefinition("ZenlaRix.vwReportAuditByAssetCommand", StringResources.vwReportAuditByAssetDescription, Site & ".DataProviders", 13, Nothing, "vwReportAuditByAsset.Select"))
        m_UICommandDefinitionContainer.Add(New UICommandDefinition("ZenlaRix.vwReportAuditBySiteAndLocationCommand", StringResources.vwReportAuditBySiteAndLocationDescription, Site & ".DataProviders", 13, Nothing, "vwReportAuditBySiteAndLocation.Select"))
        m_UICommandDefinitionContainer.Add(New UICommandDefinition("ZenlaRix.vwReportCheckOutCompanyCommand", StringResources.vwReportCheckOutCompanyDescription, Site & ".DataProviders", 13, Nothing, "vwReportCheckOutCompany.Select"))
        m_UICommandDefinitionContainer.Add(New UICommandDefinition("ZenlaRix.vwReportCheckOutEmployeeCommand", StringResources.vwReportCheckOutEmployeeDescription, Site & ".DataProviders", 13, Nothing, "vwReportCheckOutEmployee.Select"))
        m_UICommandDefinitionContainer.Add(New UICommandDefinition("ZenlaRix.vwReportCustomersCommand", StringResources.vwReportCustomersDescription, Site & ".DataProviders", 13, Nothing, "vwReportCustomers.Select"))
        m_UICommandDefinitionContainer.Add(New UICommandDefinition("ZenlaRix.vwReportLocationCommand", StringResources.vwReportLocationDescription, Site & ".DataProviders", 13, Nothing, "vwReportLocation.Select"))
        ' The name is spelled vwReportMaintenaceByAsset in the ID, the resource property and the
        ' command string alike. Changing the spelling in only one place would break the match. A
        ' changed resource name would fail to compile, while a changed ID or command string would
        ' not be caught at compile time.
        m_UICommandDefinitionContainer.Add(New UICommandDefinition("ZenlaRix.vwReportMaintenaceByAssetCommand", StringResources.vwReportMaintenaceByAssetDescription, Site & ".DataProviders", 13, Nothing, "vwReportMaintenaceByAsset.Select"))
        ' vwReportsEmployee sorts after vwReportMaintenaceByAsset because, after "vwReport", s
        ' follows m. It is a different name from vwReportCheckOutEmployee, with its own resource
        ' and command.
        m_UICommandDefinitionContainer.Add(New UICommandDefinition("ZenlaRix.vwReportsEmployeeCommand", StringResources.vwReportsEmployeeDescription, Site & ".DataProviders", 13, Nothing, "vwReportsEmployee.Select"))
        m_UICommandDefinitionContainer.Add(New UICommandDefinition("ZenlaRix.vwSaluteCommand", StringResources.vwSaluteDescription, Site & ".DataProviders", 13, Nothing, "vwSalute.Select"))
        m_UICommandDefinitionContainer.Add(New UICommandDefinition("ZenlaRix.vwSiteCommand", StringResources.vwSiteDescription, Site & ".DataProviders", 13, Nothing, "vwSite.Select"))
        m_UICommandDefinitionContainer.Add(New UICommandDefinition("ZenlaRix.vwStatesCommand", StringResources.vwStatesDescription, Site & ".DataProviders", 13, Nothing, "vwStates.Select"))
        m_UICommandDefinitionContainer.Add(New UICommandDefinition("ZenlaRix.vwStatusCommand", StringResources.vwStatusDescription, Site & ".DataProviders", 13, Nothing, "vwStatus.Select"))
        m_UICommandDefinitionContainer.Add(New UICommandDefinition("ZenlaRix.vwSuburbsCommand", StringResources.vwSuburbsDescription, Site & ".DataProviders", 13, Nothing, "vwSuburbs.Select"))
        m_UICommandDefinitionContainer.Add(New UICommandDefinition("ZenlaRix.vwTransactionAllTypesCommand", StringResources.vwTransactionAllTypesDescription, Site & ".DataProviders", 13, Nothing, "vwTransactionAllTypes.Select"))
        m_UICommandDefinitionContainer.Add(New UICommandDefinition("ZenlaRix.vwTransactionByTypeCommand", StringResources.vwTransactionByTypeDescription, Site & ".DataProviders", 13, Nothing, "vwTransactionByType.Select"))
        m_UICommandDefinitionContainer.Add(New UICommandDefinition("ZenlaRix.vwTransactionTypesCommand", StringResources.vwTransactionTypesDescription, Site & ".DataProviders", 13, Nothing, "vwTransactionTypes.Select"))
        ' This is the last of the 73 DataProviders entries. Nothing in this class adds definitions
        ' after the constructor, so the container holds the two folders and their 122 entries when
        ' OnRunStarted passes it to AddElements.
        m_UICommandDefinitionContainer.Add(New UICommandDefinition("ZenlaRix.vwUsersCommand", StringResources.vwUsersDescription, Site & ".DataProviders", 13, Nothing, "vwUsers.Select"))
#End Region

    End Sub

#End Region

#Region " Properties "

    ''' <summary>
    ''' Returns the constant root path "MainMenu" for every parent path in the constructor, for
    ''' example Site &amp; ".DataProviders" gives "MainMenu.DataProviders". It reads no instance
    ''' state, so calling it inside the constructor is fine. Changing the value moves both
    ''' folders and all their entries together.
    ''' </summary>
    Public ReadOnly Property Site() As String
        Get
            ' This is a literal rather than a field, so it has its value even while the base
            ' constructor and the field setup run. Folder definitions use Site & "", which equals
            ' this value unchanged. Entries append "." and a folder ID, so the folder ID and the
            ' text after the dot must be the same string.
            Return "MainMenu"
        End Get
    End Property

    ''' <summary>
    ''' The dependency is resolved by the vertical tool panel adapter service type, while the
    ''' property is typed as the wider IUICommandDefinitionAdapterService. That way OnRunStarted
    ''' calls AddElements through the common interface, and the panel is the target.
    ''' </summary>
    <ServiceDependency([Type]:=GetType(Global.Deklarit.Practices.CompositeUI.Services.IUICommandDefinitionVerticalToolPanelAdapterService))> _
    Public Overridable Property MenuEntryAdapter() As Global.Deklarit.Practices.CompositeUI.Services.IUICommandDefinitionAdapterService
        Get
            ' Returns the stored field with no fallback or lazy creation, so a caller that reads
            ' it before injection gets Nothing.
            Return Me.m_UICommandDefinitionAdapterService
        End Get
        Set(ByVal Value As Global.Deklarit.Practices.CompositeUI.Services.IUICommandDefinitionAdapterService)
            ' Stores the value without checks. Nothing is accepted here and would make the
            ' AddElements call in OnRunStarted throw. Because the property is Overridable, a
            ' subclass can change how the service is stored or returned.
            Me.m_UICommandDefinitionAdapterService = Value
        End Set
    End Property

    ''' <summary>
    ''' Holds the MainMenuEntryAdapter value, the menu adapter; it is declared here, next to its
    ''' property, not in the Declarations region.
    ''' </summary>
    Private m_MenuAdapterService As Global.Deklarit.Practices.CompositeUI.Services.IUICommandDefinitionAdapterService

    ''' <summary>
    ''' Resolved by the menu adapter service type, so it can hold a different service instance
    ''' from MenuEntryAdapter even though both share one property type.
    ''' </summary>
    <ServiceDependency([Type]:=GetType(Global.Deklarit.Practices.CompositeUI.Services.IUICommandDefinitionMenuAdapterService))> _
    Public Overridable Property MainMenuEntryAdapter() As Global.Deklarit.Practices.CompositeUI.Services.IUICommandDefinitionAdapterService
        Get
            ' Returns the menu adapter exactly as injected, or Nothing before injection. Neither
            ' adapter property reads the other's field, so neither falls back on the other.
            Return Me.m_MenuAdapterService
        End Get
        Set(ByVal value As Global.Deklarit.Practices.CompositeUI.Services.IUICommandDefinitionAdapterService)
            ' Stores without checks, like the MenuEntryAdapter setter, but into
            ' m_MenuAdapterService. Setting one adapter property never changes the other.
            Me.m_MenuAdapterService = value
        End Set
    End Property

    ''' <summary>
    ''' Exposes the same container that the constructor fills and OnRunStarted passes to the
    ''' panel adapter.
    ''' </summary>
    Public ReadOnly Property UICommandDefinitionContainer() As UICommandDefinitionContainer
        Get
            ' This property has no setter, so the container object cannot be replaced from
            ' outside. It is not Nothing once construction finishes, because the constructor
            ' assigns it before any Add call.
            Return m_UICommandDefinitionContainer
        End Get
    End Property

#End Region

#Region " Methods "

    ''' <summary>
    ''' Runs after dependency injection has filled MenuEntryAdapter, so this is the first point
    ''' where the panel adapter can be used; the constructor cannot do this work.
    ''' </summary>
    Protected Overrides Sub OnRunStarted()
        ' MenuEntryAdapter is injected, not created here; if no service was injected it is
        ' Nothing and this call throws. The entries go to RootWorkItem rather than this work
        ' item, so they join the shell-wide panel.
        Me.MenuEntryAdapter.AddElements(Me.RootWorkItem, m_UICommandDefinitionContainer, Nothing)

        ' AddNew builds MainController through the Composite UI Application Block, so it gets
        ' its dependencies injected, and this work item's Items owns it. It is created after
        ' the panel entries have been handed to the adapter.
        Items.AddNew(Of MainController)()

        ' The base run logic comes last, after the panel entries and the controller are in
        ' place.
        MyBase.OnRunStarted()

    End Sub

#End Region

End Class
