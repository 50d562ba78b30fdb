Option Strict On
Option Explicit On 

Imports Deklarit.Data
Imports Deklarit.Framework
Imports Deklarit
Imports Deklarit.Configuration
Imports Microsoft.Practices.EnterpriseLibrary

Imports Microsoft.Practices.EnterpriseLibrary.Common.Configuration
Imports Microsoft.Practices.EnterpriseLibrary.PolicyInjection
Imports System.Configuration

''' <summary>
''' Hands out one data access object per table, view or stored query, plus Deklarit transactions and
''' the two shared configuration objects. The class has no fields. Every getter builds a fresh
''' object, and the two properties read and write shared instances rather than anything this object
''' owns. So any two factory instances behave the same, and creating more of them changes nothing.
''' </summary>
Public Class SimpleDataAdapterFactory
    Implements IDataAdapterFactory
    Implements Deklarit.Configuration.IConnectedDataAdapterFactory

    ''' <summary>
    ''' The getters are Overridable so that a subclass can replace the implementation behind one
    ''' interface, such as a test double, and inherit the rest unchanged. A replacement must still
    ''' return the interface type that IDataAdapterFactory fixes for that member. It need not use
    ''' PolicyInjection, but if it does not, no configured call handler wraps the object it returns.
    ''' </summary>
    Public Overridable Function GeteaTransactionDataAdapter() As IeaTransactionDataAdapter Implements IDataAdapterFactory.GeteaTransactionDataAdapter
		' PolicyInjection.Create(Of TObject, TInterface) with no arguments builds a new
		' eaTransactionDataAdapter through its parameterless constructor. It returns the object
		' through the interface, possibly as an interception proxy. Callers should hold the result
		' only as the interface, because a cast to the concrete class can fail when a proxy comes
		' back. Each call yields a separate instance, so state set on one adapter is never seen by
		' another, and the build cost is paid on every call. A caller that uses the same adapter
		' many times should keep the reference rather than call the getter again.
		Return PolicyInjection.Create(Of eaTransactionDataAdapter, IeaTransactionDataAdapter)()
	End Function
    ''' <summary>
    ''' Every getter has the same form: the IDataAdapterFactory member it implements, then Create
    ''' naming the concrete class and its interface. This class implements IDataAdapterFactory in
    ''' full. If a new adapter is added to that interface, this file stops compiling until a
    ''' matching getter is added here.
    ''' </summary>
    Public Overridable Function GeteaTransferTempDataAdapter() As IeaTransferTempDataAdapter Implements IDataAdapterFactory.GeteaTransferTempDataAdapter
		' Overriding works one getter at a time. A subclass can declare Public Overrides Function
		' GeteaTransferTempDataAdapter() As IeaTransferTempDataAdapter and return a stub without
		' an Implements clause of its own. Calls through IDataAdapterFactory still dispatch to
		' that override through this base declaration, and every other getter keeps running this
		' class's code.
		Return PolicyInjection.Create(Of eaTransferTempDataAdapter, IeaTransferTempDataAdapter)()
	End Function
    ''' <summary>
    ''' The Implements clause binds this method to the interface member, not the method name. The
    ''' two names agree here, so a search for either lands on the same declaration. Renaming only
    ''' the method keeps the binding but breaks callers that use this class type directly.
    ''' </summary>
    Public Overridable Function GeteaMobileCheckInDataAdapter() As IeaMobileCheckInDataAdapter Implements IDataAdapterFactory.GeteaMobileCheckInDataAdapter
		' Create returns its second type argument, IeaMobileCheckInDataAdapter, which is exactly
		' this function's return type. That exact match is what lets the result be returned under
		' Option Strict On with no CType or DirectCast.
		Return PolicyInjection.Create(Of eaMobileCheckInDataAdapter, IeaMobileCheckInDataAdapter)()
	End Function
    ''' <summary>
    ''' The compiler checks that the Implements target and the return type agree. It does not check
    ''' the method name against them. A copied getter whose name still carries the old stem
    ''' compiles, yet it sits under a misleading name.
    ''' </summary>
    Public Overridable Function GeteaMobileCheckOutDataAdapter() As IeaMobileCheckOutDataAdapter Implements IDataAdapterFactory.GeteaMobileCheckOutDataAdapter
		' The concrete class named first must implement the interface named second, because the
		' object Create builds is handed back as that interface. When this pattern is copied for a
		' new adapter, the stem changes in four places: the method name, the Implements target and
		' both type arguments.
		Return PolicyInjection.Create(Of eaMobileCheckOutDataAdapter, IeaMobileCheckOutDataAdapter)()
	End Function
	''' <summary>
	''' Callers reach this body either through an IDataAdapterFactory reference or through this
	''' class directly. Because the method is Overridable, a subclass override wins on both paths.
	''' </summary>
	Public Overridable Function GetsLogonDataAdapter() As IsLogonDataAdapter Implements IDataAdapterFactory.GetsLogonDataAdapter
		' No argument reaches the adapter here. Any connection, transaction or filter the caller
		' needs must be set on the returned object afterwards, because this factory never sets
		' one.
		Return PolicyInjection.Create(Of sLogonDataAdapter, IsLogonDataAdapter)()
	End Function
	''' <summary>
	''' No argument or setting chooses between implementations. The class returned for this
	''' interface is fixed at compile time by the first type argument, and only a subclass override
	''' changes it.
	''' </summary>
	Public Overridable Function GetsAssetViewDataAdapter() As IsAssetViewDataAdapter Implements IDataAdapterFactory.GetsAssetViewDataAdapter
		' Whether interception applies is settled inside PolicyInjection by its own policy setup,
		' not by anything in this method. The same line can therefore hand back a plain object or
		' a wrapped one with no change here.
		Return PolicyInjection.Create(Of sAssetViewDataAdapter, IsAssetViewDataAdapter)()
	End Function
	''' <summary>
	''' This view adapter and the eaDepreciation adapter just below are separate types built by
	''' separate calls. Asking for one never creates, fills or refreshes the other.
	''' </summary>
	Public Overridable Function GetvwDepreciationByAssetNoDataAdapter() As IvwDepreciationByAssetNoDataAdapter Implements IDataAdapterFactory.GetvwDepreciationByAssetNoDataAdapter
		Return PolicyInjection.Create(Of vwDepreciationByAssetNoDataAdapter, IvwDepreciationByAssetNoDataAdapter)()
	End Function
	''' <summary>
	''' Ownership passes to the caller on return, because the factory keeps no reference. If the
	''' adapter type holds resources and implements IDisposable, disposing it is the caller's job.
	''' </summary>
	Public Overridable Function GeteaDepreciationDataAdapter() As IeaDepreciationDataAdapter Implements IDataAdapterFactory.GeteaDepreciationDataAdapter
		Return PolicyInjection.Create(Of eaDepreciationDataAdapter, IeaDepreciationDataAdapter)()
	End Function
	''' <summary>
	''' GetxUsersDataAdapter and GetvwUsersDataAdapter return unrelated interfaces. Code that reads
	''' through one and writes through the other must fetch both itself, because neither getter
	''' returns or refers to the other.
	''' </summary>
	Public Overridable Function GetxUsersDataAdapter() As IxUsersDataAdapter Implements IDataAdapterFactory.GetxUsersDataAdapter
		Return PolicyInjection.Create(Of xUsersDataAdapter, IxUsersDataAdapter)()
	End Function
	Public Overridable Function GetxSuburbsDataAdapter() As IxSuburbsDataAdapter Implements IDataAdapterFactory.GetxSuburbsDataAdapter
		' The test GetxSuburbsDataAdapter() Is GetxSuburbsDataAdapter() yields False, because
		' Create constructs a new object on each call. Code that needs one adapter across several
		' steps has to keep the first result.
		Return PolicyInjection.Create(Of xSuburbsDataAdapter, IxSuburbsDataAdapter)()
	End Function
	Public Overridable Function GetxStatusDataAdapter() As IxStatusDataAdapter Implements IDataAdapterFactory.GetxStatusDataAdapter
		Return PolicyInjection.Create(Of xStatusDataAdapter, IxStatusDataAdapter)()
	End Function
	''' <summary>
	''' Apart from the Create call, a getter runs no logic of its own. Any exception raised while
	''' the adapter is built is neither caught nor logged in this method.
	''' </summary>
	Public Overridable Function GetxStatesDataAdapter() As IxStatesDataAdapter Implements IDataAdapterFactory.GetxStatesDataAdapter
		Return PolicyInjection.Create(Of xStatesDataAdapter, IxStatesDataAdapter)()
	End Function
	Public Overridable Function GetxSalutationDataAdapter() As IxSalutationDataAdapter Implements IDataAdapterFactory.GetxSalutationDataAdapter
		Return PolicyInjection.Create(Of xSalutationDataAdapter, IxSalutationDataAdapter)()
	End Function
	''' <summary>
	''' A Visual Basic override cannot change the return type. An override here must still be
	''' declared as returning IxPrivilegesDataAdapter, even when it builds a subclass of
	''' xPrivilegesDataAdapter.
	''' </summary>
	Public Overridable Function GetxPrivilegesDataAdapter() As IxPrivilegesDataAdapter Implements IDataAdapterFactory.GetxPrivilegesDataAdapter
		Return PolicyInjection.Create(Of xPrivilegesDataAdapter, IxPrivilegesDataAdapter)()
	End Function
	Public Overridable Function GetxPostcodesDataAdapter() As IxPostcodesDataAdapter Implements IDataAdapterFactory.GetxPostcodesDataAdapter
		Return PolicyInjection.Create(Of xPostcodesDataAdapter, IxPostcodesDataAdapter)()
	End Function
	''' <summary>
	''' Within this class the getters need no call order. None depends on another getter having run,
	''' on a transaction having been created, or on either configuration property having been set.
	''' </summary>
	Public Overridable Function GetxLicenseServerDataAdapter() As IxLicenseServerDataAdapter Implements IDataAdapterFactory.GetxLicenseServerDataAdapter
		Return PolicyInjection.Create(Of xLicenseServerDataAdapter, IxLicenseServerDataAdapter)()
	End Function
	''' <summary>
	''' The license server adapter and the licenses adapter are fetched separately. Nothing here
	''' links them, so a caller that needs both calls both getters.
	''' </summary>
	Public Overridable Function GetxLicensesDataAdapter() As IxLicensesDataAdapter Implements IDataAdapterFactory.GetxLicensesDataAdapter
		Return PolicyInjection.Create(Of xLicensesDataAdapter, IxLicensesDataAdapter)()
	End Function
	Public Overridable Function GetxErrorLoggingDataAdapter() As IxErrorLoggingDataAdapter Implements IDataAdapterFactory.GetxErrorLoggingDataAdapter
		Return PolicyInjection.Create(Of xErrorLoggingDataAdapter, IxErrorLoggingDataAdapter)()
	End Function
	Public Overridable Function GetxDepartmentDataAdapter() As IxDepartmentDataAdapter Implements IDataAdapterFactory.GetxDepartmentDataAdapter
		' Two threads that call this getter at once receive different objects. The factory has no
		' fields, so nothing passes between them through this class.
		Return PolicyInjection.Create(Of xDepartmentDataAdapter, IxDepartmentDataAdapter)()
	End Function
	Public Overridable Function GetxDefaultsDataAdapter() As IxDefaultsDataAdapter Implements IDataAdapterFactory.GetxDefaultsDataAdapter
		Return PolicyInjection.Create(Of xDefaultsDataAdapter, IxDefaultsDataAdapter)()
	End Function
	Public Overridable Function GetxCountriesDataAdapter() As IxCountriesDataAdapter Implements IDataAdapterFactory.GetxCountriesDataAdapter
		' A test that overrides only this getter still gets real adapters from every other getter,
		' because no getter here calls another.
		Return PolicyInjection.Create(Of xCountriesDataAdapter, IxCountriesDataAdapter)()
	End Function
	Public Overridable Function GetxContactsDataAdapter() As IxContactsDataAdapter Implements IDataAdapterFactory.GetxContactsDataAdapter
		Return PolicyInjection.Create(Of xContactsDataAdapter, IxContactsDataAdapter)()
	End Function
	''' <summary>
	''' The names of this getter and GetxContactAttachmentDataAdapter differ only by Type. In a
	''' caller compiled with Option Strict On, declaring the receiving variable with the intended
	''' interface type makes a mix-up fail to compile, because conversion between the two unrelated
	''' interfaces is narrowing.
	''' </summary>
	Public Overridable Function GetxContactAttachmentTypeDataAdapter() As IxContactAttachmentTypeDataAdapter Implements IDataAdapterFactory.GetxContactAttachmentTypeDataAdapter
		Return PolicyInjection.Create(Of xContactAttachmentTypeDataAdapter, IxContactAttachmentTypeDataAdapter)()
	End Function
	Public Overridable Function GetxContactAttachmentDataAdapter() As IxContactAttachmentDataAdapter Implements IDataAdapterFactory.GetxContactAttachmentDataAdapter
		Return PolicyInjection.Create(Of xContactAttachmentDataAdapter, IxContactAttachmentDataAdapter)()
	End Function
	''' <summary>
	''' The adapter returned here is not the same thing as the two configuration properties at the
	''' end of the class. Getting it does not change the shared configuration instances those
	''' properties read and write.
	''' </summary>
	Public Overridable Function GetxConfigurationsDataAdapter() As IxConfigurationsDataAdapter Implements IDataAdapterFactory.GetxConfigurationsDataAdapter
		Return PolicyInjection.Create(Of xConfigurationsDataAdapter, IxConfigurationsDataAdapter)()
	End Function
	Public Overridable Function GetxCompanyTypesDataAdapter() As IxCompanyTypesDataAdapter Implements IDataAdapterFactory.GetxCompanyTypesDataAdapter
		Return PolicyInjection.Create(Of xCompanyTypesDataAdapter, IxCompanyTypesDataAdapter)()
	End Function
	''' <summary>
	''' The x-prefixed and vw-prefixed getters for companies, like the other paired stems, each name
	''' their own concrete class. Changing which class one of them builds leaves its partner
	''' untouched.
	''' </summary>
	Public Overridable Function GetxCompaniesDataAdapter() As IxCompaniesDataAdapter Implements IDataAdapterFactory.GetxCompaniesDataAdapter
		Return PolicyInjection.Create(Of xCompaniesDataAdapter, IxCompaniesDataAdapter)()
	End Function
	Public Overridable Function GetxAddressTypesDataAdapter() As IxAddressTypesDataAdapter Implements IDataAdapterFactory.GetxAddressTypesDataAdapter
		Return PolicyInjection.Create(Of xAddressTypesDataAdapter, IxAddressTypesDataAdapter)()
	End Function
	Public Overridable Function GetxAddressesDataAdapter() As IxAddressesDataAdapter Implements IDataAdapterFactory.GetxAddressesDataAdapter
		Return PolicyInjection.Create(Of xAddressesDataAdapter, IxAddressesDataAdapter)()
	End Function
	''' <summary>
	''' This returns an adapter object, not a transaction. In this class, transactions come only
	''' from the two GetDeklaritTransaction overloads.
	''' </summary>
	Public Overridable Function GeteaTransactionTypesDataAdapter() As IeaTransactionTypesDataAdapter Implements IDataAdapterFactory.GeteaTransactionTypesDataAdapter
		Return PolicyInjection.Create(Of eaTransactionTypesDataAdapter, IeaTransactionTypesDataAdapter)()
	End Function
	Public Overridable Function GeteaSiteDataAdapter() As IeaSiteDataAdapter Implements IDataAdapterFactory.GeteaSiteDataAdapter
		Return PolicyInjection.Create(Of eaSiteDataAdapter, IeaSiteDataAdapter)()
	End Function
	Public Overridable Function GeteaReasonDataAdapter() As IeaReasonDataAdapter Implements IDataAdapterFactory.GeteaReasonDataAdapter
		Return PolicyInjection.Create(Of eaReasonDataAdapter, IeaReasonDataAdapter)()
	End Function
	Public Overridable Function GeteaMobileNewLocationsDataAdapter() As IeaMobileNewLocationsDataAdapter Implements IDataAdapterFactory.GeteaMobileNewLocationsDataAdapter
		' Each mobile getter in this run builds its own adapter, and there is no state shared
		' among them. A caller that works with several of them, such as new asset and new asset
		' type, holds several adapters and coordinates them itself.
		Return PolicyInjection.Create(Of eaMobileNewLocationsDataAdapter, IeaMobileNewLocationsDataAdapter)()
	End Function
	Public Overridable Function GeteaMobileNewAssetTypeDataAdapter() As IeaMobileNewAssetTypeDataAdapter Implements IDataAdapterFactory.GeteaMobileNewAssetTypeDataAdapter
		Return PolicyInjection.Create(Of eaMobileNewAssetTypeDataAdapter, IeaMobileNewAssetTypeDataAdapter)()
	End Function
	Public Overridable Function GeteaMobileNewAssetDataAdapter() As IeaMobileNewAssetDataAdapter Implements IDataAdapterFactory.GeteaMobileNewAssetDataAdapter
		Return PolicyInjection.Create(Of eaMobileNewAssetDataAdapter, IeaMobileNewAssetDataAdapter)()
	End Function
	Public Overridable Function GeteaMobileMoveDataAdapter() As IeaMobileMoveDataAdapter Implements IDataAdapterFactory.GeteaMobileMoveDataAdapter
		' The move-related stems exist as eaMobileMove here, as vwMobileMove and as sMove further
		' down. Each has its own interface and concrete class, so a change to one leaves the
		' others as they are.
		Return PolicyInjection.Create(Of eaMobileMoveDataAdapter, IeaMobileMoveDataAdapter)()
	End Function
	Public Overridable Function GeteaMobileMaintenanceDataAdapter() As IeaMobileMaintenanceDataAdapter Implements IDataAdapterFactory.GeteaMobileMaintenanceDataAdapter
		Return PolicyInjection.Create(Of eaMobileMaintenanceDataAdapter, IeaMobileMaintenanceDataAdapter)()
	End Function
	Public Overridable Function GeteaMobileDisposeDataAdapter() As IeaMobileDisposeDataAdapter Implements IDataAdapterFactory.GeteaMobileDisposeDataAdapter
		Return PolicyInjection.Create(Of eaMobileDisposeDataAdapter, IeaMobileDisposeDataAdapter)()
	End Function
	Public Overridable Function GeteaMobileAuditDataAdapter() As IeaMobileAuditDataAdapter Implements IDataAdapterFactory.GeteaMobileAuditDataAdapter
		Return PolicyInjection.Create(Of eaMobileAuditDataAdapter, IeaMobileAuditDataAdapter)()
	End Function
	Public Overridable Function GeteaMissingStockDataAdapter() As IeaMissingStockDataAdapter Implements IDataAdapterFactory.GeteaMissingStockDataAdapter
		Return PolicyInjection.Create(Of eaMissingStockDataAdapter, IeaMissingStockDataAdapter)()
	End Function
	Public Overridable Function GeteaMaintenanceOccursDataAdapter() As IeaMaintenanceOccursDataAdapter Implements IDataAdapterFactory.GeteaMaintenanceOccursDataAdapter
		Return PolicyInjection.Create(Of eaMaintenanceOccursDataAdapter, IeaMaintenanceOccursDataAdapter)()
	End Function
	Public Overridable Function GeteaMaintenanceDataAdapter() As IeaMaintenanceDataAdapter Implements IDataAdapterFactory.GeteaMaintenanceDataAdapter
		' Maintenance adapters appear under the ea, vw and s prefixes. This getter builds only
		' eaMaintenanceDataAdapter, and the similarly named getters elsewhere in the class never
		' route through it.
		Return PolicyInjection.Create(Of eaMaintenanceDataAdapter, IeaMaintenanceDataAdapter)()
	End Function
	Public Overridable Function GeteaLocationDataAdapter() As IeaLocationDataAdapter Implements IDataAdapterFactory.GeteaLocationDataAdapter
		Return PolicyInjection.Create(Of eaLocationDataAdapter, IeaLocationDataAdapter)()
	End Function
	Public Overridable Function GeteaDiscrepancyStatusDataAdapter() As IeaDiscrepancyStatusDataAdapter Implements IDataAdapterFactory.GeteaDiscrepancyStatusDataAdapter
		Return PolicyInjection.Create(Of eaDiscrepancyStatusDataAdapter, IeaDiscrepancyStatusDataAdapter)()
	End Function
	Public Overridable Function GeteaDiscrepancyDataAdapter() As IeaDiscrepancyDataAdapter Implements IDataAdapterFactory.GeteaDiscrepancyDataAdapter
		Return PolicyInjection.Create(Of eaDiscrepancyDataAdapter, IeaDiscrepancyDataAdapter)()
	End Function
	Public Overridable Function GeteaDepreciationClassMethodDataAdapter() As IeaDepreciationClassMethodDataAdapter Implements IDataAdapterFactory.GeteaDepreciationClassMethodDataAdapter
		' Removing a getter while IDataAdapterFactory still declares its member stops this class
		' compiling, because the interface must be implemented in full. A getter can only go once
		' its member has left the interface.
		Return PolicyInjection.Create(Of eaDepreciationClassMethodDataAdapter, IeaDepreciationClassMethodDataAdapter)()
	End Function
	Public Overridable Function GeteaDepreciationClassDataAdapter() As IeaDepreciationClassDataAdapter Implements IDataAdapterFactory.GeteaDepreciationClassDataAdapter
		Return PolicyInjection.Create(Of eaDepreciationClassDataAdapter, IeaDepreciationClassDataAdapter)()
	End Function
	Public Overridable Function GeteaConditionDataAdapter() As IeaConditionDataAdapter Implements IDataAdapterFactory.GeteaConditionDataAdapter
		Return PolicyInjection.Create(Of eaConditionDataAdapter, IeaConditionDataAdapter)()
	End Function
	Public Overridable Function GeteaAssetTypeDataAdapter() As IeaAssetTypeDataAdapter Implements IDataAdapterFactory.GeteaAssetTypeDataAdapter
		Return PolicyInjection.Create(Of eaAssetTypeDataAdapter, IeaAssetTypeDataAdapter)()
	End Function
	Public Overridable Function GeteaAssetCategoryDataAdapter() As IeaAssetCategoryDataAdapter Implements IDataAdapterFactory.GeteaAssetCategoryDataAdapter
		Return PolicyInjection.Create(Of eaAssetCategoryDataAdapter, IeaAssetCategoryDataAdapter)()
	End Function
	Public Overridable Function GeteaAssetAttachmentDataAdapter() As IeaAssetAttachmentDataAdapter Implements IDataAdapterFactory.GeteaAssetAttachmentDataAdapter
		Return PolicyInjection.Create(Of eaAssetAttachmentDataAdapter, IeaAssetAttachmentDataAdapter)()
	End Function
	Public Overridable Function GeteaAssetDataAdapter() As IeaAssetDataAdapter Implements IDataAdapterFactory.GeteaAssetDataAdapter
		' Three getters serve the asset stems: GeteaAssetDataAdapter here, GetvwAssetDataAdapter
		' and GetsAssetDataAdapter. Each returns a different interface, and choosing among them is
		' the caller's decision, because this class never substitutes one for another.
		Return PolicyInjection.Create(Of eaAssetDataAdapter, IeaAssetDataAdapter)()
	End Function
	Public Overridable Function GetvwUsersDataAdapter() As IvwUsersDataAdapter Implements IDataAdapterFactory.GetvwUsersDataAdapter
		Return PolicyInjection.Create(Of vwUsersDataAdapter, IvwUsersDataAdapter)()
	End Function
	Public Overridable Function GetvwTransactionTypesDataAdapter() As IvwTransactionTypesDataAdapter Implements IDataAdapterFactory.GetvwTransactionTypesDataAdapter
		Return PolicyInjection.Create(Of vwTransactionTypesDataAdapter, IvwTransactionTypesDataAdapter)()
	End Function
	Public Overridable Function GetvwTransactionByTypeDataAdapter() As IvwTransactionByTypeDataAdapter Implements IDataAdapterFactory.GetvwTransactionByTypeDataAdapter
		Return PolicyInjection.Create(Of vwTransactionByTypeDataAdapter, IvwTransactionByTypeDataAdapter)()
	End Function
	Public Overridable Function GetvwTransactionAllTypesDataAdapter() As IvwTransactionAllTypesDataAdapter Implements IDataAdapterFactory.GetvwTransactionAllTypesDataAdapter
		Return PolicyInjection.Create(Of vwTransactionAllTypesDataAdapter, IvwTransactionAllTypesDataAdapter)()
	End Function
	Public Overridable Function GetvwSuburbsDataAdapter() As IvwSuburbsDataAdapter Implements IDataAdapterFactory.GetvwSuburbsDataAdapter
		Return PolicyInjection.Create(Of vwSuburbsDataAdapter, IvwSuburbsDataAdapter)()
	End Function
	Public Overridable Function GetvwStatusDataAdapter() As IvwStatusDataAdapter Implements IDataAdapterFactory.GetvwStatusDataAdapter
		Return PolicyInjection.Create(Of vwStatusDataAdapter, IvwStatusDataAdapter)()
	End Function
	Public Overridable Function GetvwStatesDataAdapter() As IvwStatesDataAdapter Implements IDataAdapterFactory.GetvwStatesDataAdapter
		Return PolicyInjection.Create(Of vwStatesDataAdapter, IvwStatesDataAdapter)()
	End Function
	Public Overridable Function GetvwSiteDataAdapter() As IvwSiteDataAdapter Implements IDataAdapterFactory.GetvwSiteDataAdapter
		Return PolicyInjection.Create(Of vwSiteDataAdapter, IvwSiteDataAdapter)()
	End Function
	''' <summary>
	''' This view getter's stem is Salute, while the x getter uses Salutation. Each name is copied
	''' exactly from the interface member it implements, so the two cannot be paired up by a name
	''' search.
	''' </summary>
	Public Overridable Function GetvwSaluteDataAdapter() As IvwSaluteDataAdapter Implements IDataAdapterFactory.GetvwSaluteDataAdapter
		Return PolicyInjection.Create(Of vwSaluteDataAdapter, IvwSaluteDataAdapter)()
	End Function
	Public Overridable Function GetvwReportsEmployeeDataAdapter() As IvwReportsEmployeeDataAdapter Implements IDataAdapterFactory.GetvwReportsEmployeeDataAdapter
		Return PolicyInjection.Create(Of vwReportsEmployeeDataAdapter, IvwReportsEmployeeDataAdapter)()
	End Function
	''' <summary>
	''' The stem here is spelled the same way in the method name, the Implements target and both
	''' type names. Changing it only in the Implements target or in a type argument stops the file
	''' compiling.
	''' </summary>
	Public Overridable Function GetvwReportMaintenaceByAssetDataAdapter() As IvwReportMaintenaceByAssetDataAdapter Implements IDataAdapterFactory.GetvwReportMaintenaceByAssetDataAdapter
		Return PolicyInjection.Create(Of vwReportMaintenaceByAssetDataAdapter, IvwReportMaintenaceByAssetDataAdapter)()
	End Function
	Public Overridable Function GetvwReportLocationDataAdapter() As IvwReportLocationDataAdapter Implements IDataAdapterFactory.GetvwReportLocationDataAdapter
		Return PolicyInjection.Create(Of vwReportLocationDataAdapter, IvwReportLocationDataAdapter)()
	End Function
	Public Overridable Function GetvwReportCustomersDataAdapter() As IvwReportCustomersDataAdapter Implements IDataAdapterFactory.GetvwReportCustomersDataAdapter
		Return PolicyInjection.Create(Of vwReportCustomersDataAdapter, IvwReportCustomersDataAdapter)()
	End Function
	Public Overridable Function GetvwReportCheckOutEmployeeDataAdapter() As IvwReportCheckOutEmployeeDataAdapter Implements IDataAdapterFactory.GetvwReportCheckOutEmployeeDataAdapter
		' Each report getter from here down to GetvwReportAssetTypesDataAdapter returns its own
		' interface. A screen that needs several reports makes one getter call per report, in any
		' order.
		Return PolicyInjection.Create(Of vwReportCheckOutEmployeeDataAdapter, IvwReportCheckOutEmployeeDataAdapter)()
	End Function
	Public Overridable Function GetvwReportCheckOutCompanyDataAdapter() As IvwReportCheckOutCompanyDataAdapter Implements IDataAdapterFactory.GetvwReportCheckOutCompanyDataAdapter
		Return PolicyInjection.Create(Of vwReportCheckOutCompanyDataAdapter, IvwReportCheckOutCompanyDataAdapter)()
	End Function
	Public Overridable Function GetvwReportAuditBySiteAndLocationDataAdapter() As IvwReportAuditBySiteAndLocationDataAdapter Implements IDataAdapterFactory.GetvwReportAuditBySiteAndLocationDataAdapter
		Return PolicyInjection.Create(Of vwReportAuditBySiteAndLocationDataAdapter, IvwReportAuditBySiteAndLocationDataAdapter)()
	End Function
	Public Overridable Function GetvwReportAuditByAssetDataAdapter() As IvwReportAuditByAssetDataAdapter Implements IDataAdapterFactory.GetvwReportAuditByAssetDataAdapter
		Return PolicyInjection.Create(Of vwReportAuditByAssetDataAdapter, IvwReportAuditByAssetDataAdapter)()
	End Function
	Public Overridable Function GetvwReportAssetTypesDataAdapter() As IvwReportAssetTypesDataAdapter Implements IDataAdapterFactory.GetvwReportAssetTypesDataAdapter
		Return PolicyInjection.Create(Of vwReportAssetTypesDataAdapter, IvwReportAssetTypesDataAdapter)()
	End Function
	Public Overridable Function GetvwReasonDataAdapter() As IvwReasonDataAdapter Implements IDataAdapterFactory.GetvwReasonDataAdapter
		Return PolicyInjection.Create(Of vwReasonDataAdapter, IvwReasonDataAdapter)()
	End Function
	Public Overridable Function GetvwPostcodesDataAdapter() As IvwPostcodesDataAdapter Implements IDataAdapterFactory.GetvwPostcodesDataAdapter
		Return PolicyInjection.Create(Of vwPostcodesDataAdapter, IvwPostcodesDataAdapter)()
	End Function
	Public Overridable Function GetvwNonEmployeeContactsDataAdapter() As IvwNonEmployeeContactsDataAdapter Implements IDataAdapterFactory.GetvwNonEmployeeContactsDataAdapter
		Return PolicyInjection.Create(Of vwNonEmployeeContactsDataAdapter, IvwNonEmployeeContactsDataAdapter)()
	End Function
	Public Overridable Function GetvwMobileMoveDataAdapter() As IvwMobileMoveDataAdapter Implements IDataAdapterFactory.GetvwMobileMoveDataAdapter
		Return PolicyInjection.Create(Of vwMobileMoveDataAdapter, IvwMobileMoveDataAdapter)()
	End Function
	Public Overridable Function GetvwMobileAssetDataAdapter() As IvwMobileAssetDataAdapter Implements IDataAdapterFactory.GetvwMobileAssetDataAdapter
		Return PolicyInjection.Create(Of vwMobileAssetDataAdapter, IvwMobileAssetDataAdapter)()
	End Function
	Public Overridable Function GetvwMissingStockByLocationDataAdapter() As IvwMissingStockByLocationDataAdapter Implements IDataAdapterFactory.GetvwMissingStockByLocationDataAdapter
		Return PolicyInjection.Create(Of vwMissingStockByLocationDataAdapter, IvwMissingStockByLocationDataAdapter)()
	End Function
	Public Overridable Function GetvwMaintenanceReportDataAdapter() As IvwMaintenanceReportDataAdapter Implements IDataAdapterFactory.GetvwMaintenanceReportDataAdapter
		' The vwMaintenance getters in this run return distinct interfaces. Code written against
		' one of them cannot be handed an object from another without a cast that fails.
		Return PolicyInjection.Create(Of vwMaintenanceReportDataAdapter, IvwMaintenanceReportDataAdapter)()
	End Function
	Public Overridable Function GetvwMaintenanceOverdueDataAdapter() As IvwMaintenanceOverdueDataAdapter Implements IDataAdapterFactory.GetvwMaintenanceOverdueDataAdapter
		Return PolicyInjection.Create(Of vwMaintenanceOverdueDataAdapter, IvwMaintenanceOverdueDataAdapter)()
	End Function
	Public Overridable Function GetvwMaintenanceOccursDataAdapter() As IvwMaintenanceOccursDataAdapter Implements IDataAdapterFactory.GetvwMaintenanceOccursDataAdapter
		Return PolicyInjection.Create(Of vwMaintenanceOccursDataAdapter, IvwMaintenanceOccursDataAdapter)()
	End Function
	Public Overridable Function GetvwMaintenanceCompanyDataAdapter() As IvwMaintenanceCompanyDataAdapter Implements IDataAdapterFactory.GetvwMaintenanceCompanyDataAdapter
		Return PolicyInjection.Create(Of vwMaintenanceCompanyDataAdapter, IvwMaintenanceCompanyDataAdapter)()
	End Function
	Public Overridable Function GetvwMaintenanceDataAdapter() As IvwMaintenanceDataAdapter Implements IDataAdapterFactory.GetvwMaintenanceDataAdapter
		Return PolicyInjection.Create(Of vwMaintenanceDataAdapter, IvwMaintenanceDataAdapter)()
	End Function
	Public Overridable Function GetvwLocationMobileDataAdapter() As IvwLocationMobileDataAdapter Implements IDataAdapterFactory.GetvwLocationMobileDataAdapter
		Return PolicyInjection.Create(Of vwLocationMobileDataAdapter, IvwLocationMobileDataAdapter)()
	End Function
	Public Overridable Function GetvwLocationAllDataAdapter() As IvwLocationAllDataAdapter Implements IDataAdapterFactory.GetvwLocationAllDataAdapter
		' The plain, All and Mobile location view getters are separate members with separate
		' classes. None of them wraps or delegates to another, so overriding one changes nothing
		' about the other two.
		Return PolicyInjection.Create(Of vwLocationAllDataAdapter, IvwLocationAllDataAdapter)()
	End Function
	Public Overridable Function GetvwLocationDataAdapter() As IvwLocationDataAdapter Implements IDataAdapterFactory.GetvwLocationDataAdapter
		Return PolicyInjection.Create(Of vwLocationDataAdapter, IvwLocationDataAdapter)()
	End Function
	Public Overridable Function GetvwLicensesDataAdapter() As IvwLicensesDataAdapter Implements IDataAdapterFactory.GetvwLicensesDataAdapter
		Return PolicyInjection.Create(Of vwLicensesDataAdapter, IvwLicensesDataAdapter)()
	End Function
	Public Overridable Function GetvwEmployeeFilterByNameDataAdapter() As IvwEmployeeFilterByNameDataAdapter Implements IDataAdapterFactory.GetvwEmployeeFilterByNameDataAdapter
		Return PolicyInjection.Create(Of vwEmployeeFilterByNameDataAdapter, IvwEmployeeFilterByNameDataAdapter)()
	End Function
	Public Overridable Function GetvwDiscrepancyDataAdapter() As IvwDiscrepancyDataAdapter Implements IDataAdapterFactory.GetvwDiscrepancyDataAdapter
		Return PolicyInjection.Create(Of vwDiscrepancyDataAdapter, IvwDiscrepancyDataAdapter)()
	End Function
	Public Overridable Function GetvwDepartmentDataAdapter() As IvwDepartmentDataAdapter Implements IDataAdapterFactory.GetvwDepartmentDataAdapter
		Return PolicyInjection.Create(Of vwDepartmentDataAdapter, IvwDepartmentDataAdapter)()
	End Function
	Public Overridable Function GetvwDefaultsDataAdapter() As IvwDefaultsDataAdapter Implements IDataAdapterFactory.GetvwDefaultsDataAdapter
		Return PolicyInjection.Create(Of vwDefaultsDataAdapter, IvwDefaultsDataAdapter)()
	End Function
	Public Overridable Function GetvwCustomerContactsDataAdapter() As IvwCustomerContactsDataAdapter Implements IDataAdapterFactory.GetvwCustomerContactsDataAdapter
		Return PolicyInjection.Create(Of vwCustomerContactsDataAdapter, IvwCustomerContactsDataAdapter)()
	End Function
	Public Overridable Function GetvwCountriesDataAdapter() As IvwCountriesDataAdapter Implements IDataAdapterFactory.GetvwCountriesDataAdapter
		Return PolicyInjection.Create(Of vwCountriesDataAdapter, IvwCountriesDataAdapter)()
	End Function
	Public Overridable Function GetvwContactsCheckCodeDataAdapter() As IvwContactsCheckCodeDataAdapter Implements IDataAdapterFactory.GetvwContactsCheckCodeDataAdapter
		Return PolicyInjection.Create(Of vwContactsCheckCodeDataAdapter, IvwContactsCheckCodeDataAdapter)()
	End Function
	Public Overridable Function GetvwContactsDataAdapter() As IvwContactsDataAdapter Implements IDataAdapterFactory.GetvwContactsDataAdapter
		' GetvwContactsDataAdapter and GetvwContactsCheckCodeDataAdapter return separate objects.
		' Reading a contact through one gives the other adapter no data.
		Return PolicyInjection.Create(Of vwContactsDataAdapter, IvwContactsDataAdapter)()
	End Function
	Public Overridable Function GetvwContactAttachmentTypeDataAdapter() As IvwContactAttachmentTypeDataAdapter Implements IDataAdapterFactory.GetvwContactAttachmentTypeDataAdapter
		Return PolicyInjection.Create(Of vwContactAttachmentTypeDataAdapter, IvwContactAttachmentTypeDataAdapter)()
	End Function
	Public Overridable Function GetvwContactAttachmentDataAdapter() As IvwContactAttachmentDataAdapter Implements IDataAdapterFactory.GetvwContactAttachmentDataAdapter
		Return PolicyInjection.Create(Of vwContactAttachmentDataAdapter, IvwContactAttachmentDataAdapter)()
	End Function
	Public Overridable Function GetvwContactAssignedToDataAdapter() As IvwContactAssignedToDataAdapter Implements IDataAdapterFactory.GetvwContactAssignedToDataAdapter
		Return PolicyInjection.Create(Of vwContactAssignedToDataAdapter, IvwContactAssignedToDataAdapter)()
	End Function
	Public Overridable Function GetvwConfigurationsDataAdapter() As IvwConfigurationsDataAdapter Implements IDataAdapterFactory.GetvwConfigurationsDataAdapter
		Return PolicyInjection.Create(Of vwConfigurationsDataAdapter, IvwConfigurationsDataAdapter)()
	End Function
	Public Overridable Function GetvwConditionDataAdapter() As IvwConditionDataAdapter Implements IDataAdapterFactory.GetvwConditionDataAdapter
		Return PolicyInjection.Create(Of vwConditionDataAdapter, IvwConditionDataAdapter)()
	End Function
	Public Overridable Function GetvwCompanyTypesDataAdapter() As IvwCompanyTypesDataAdapter Implements IDataAdapterFactory.GetvwCompanyTypesDataAdapter
		Return PolicyInjection.Create(Of vwCompanyTypesDataAdapter, IvwCompanyTypesDataAdapter)()
	End Function
	Public Overridable Function GetvwCompanyInfoContactsDataAdapter() As IvwCompanyInfoContactsDataAdapter Implements IDataAdapterFactory.GetvwCompanyInfoContactsDataAdapter
		Return PolicyInjection.Create(Of vwCompanyInfoContactsDataAdapter, IvwCompanyInfoContactsDataAdapter)()
	End Function
	Public Overridable Function GetvwCompaniesDataAdapter() As IvwCompaniesDataAdapter Implements IDataAdapterFactory.GetvwCompaniesDataAdapter
		Return PolicyInjection.Create(Of vwCompaniesDataAdapter, IvwCompaniesDataAdapter)()
	End Function
	Public Overridable Function GetvwCommsLocationDataAdapter() As IvwCommsLocationDataAdapter Implements IDataAdapterFactory.GetvwCommsLocationDataAdapter
		' The Comms getters repeat stems used elsewhere, such as Location, Contacts, AssetType and
		' Asset, but each names its own class and interface. A change to the non-Comms adapter of
		' the same stem has no effect on what these return.
		Return PolicyInjection.Create(Of vwCommsLocationDataAdapter, IvwCommsLocationDataAdapter)()
	End Function
	Public Overridable Function GetvwCommsContactsDataAdapter() As IvwCommsContactsDataAdapter Implements IDataAdapterFactory.GetvwCommsContactsDataAdapter
		Return PolicyInjection.Create(Of vwCommsContactsDataAdapter, IvwCommsContactsDataAdapter)()
	End Function
	Public Overridable Function GetvwCommsAssetTypeDataAdapter() As IvwCommsAssetTypeDataAdapter Implements IDataAdapterFactory.GetvwCommsAssetTypeDataAdapter
		Return PolicyInjection.Create(Of vwCommsAssetTypeDataAdapter, IvwCommsAssetTypeDataAdapter)()
	End Function
	Public Overridable Function GetvwCommsAssetDataAdapter() As IvwCommsAssetDataAdapter Implements IDataAdapterFactory.GetvwCommsAssetDataAdapter
		Return PolicyInjection.Create(Of vwCommsAssetDataAdapter, IvwCommsAssetDataAdapter)()
	End Function
	Public Overridable Function GetvwAuditReportDataAdapter() As IvwAuditReportDataAdapter Implements IDataAdapterFactory.GetvwAuditReportDataAdapter
		Return PolicyInjection.Create(Of vwAuditReportDataAdapter, IvwAuditReportDataAdapter)()
	End Function
	Public Overridable Function GetvwAssetTypeMobileDataAdapter() As IvwAssetTypeMobileDataAdapter Implements IDataAdapterFactory.GetvwAssetTypeMobileDataAdapter
		' GetvwAssetTypeMobileDataAdapter and GetvwAssetTypeDataAdapter are independent. The
		' Mobile one is not built from the plain one, and both return a new object on every call.
		Return PolicyInjection.Create(Of vwAssetTypeMobileDataAdapter, IvwAssetTypeMobileDataAdapter)()
	End Function
	Public Overridable Function GetvwAssetTypeDataAdapter() As IvwAssetTypeDataAdapter Implements IDataAdapterFactory.GetvwAssetTypeDataAdapter
		Return PolicyInjection.Create(Of vwAssetTypeDataAdapter, IvwAssetTypeDataAdapter)()
	End Function
	Public Overridable Function GetvwAssetIsCheckedOutDataAdapter() As IvwAssetIsCheckedOutDataAdapter Implements IDataAdapterFactory.GetvwAssetIsCheckedOutDataAdapter
		' This view adapter and the one from GetsCheckedOutDataAdapter are built separately.
		' Nothing in this factory keeps their results consistent with each other.
		Return PolicyInjection.Create(Of vwAssetIsCheckedOutDataAdapter, IvwAssetIsCheckedOutDataAdapter)()
	End Function
	Public Overridable Function GetvwAssetCategoryDataAdapter() As IvwAssetCategoryDataAdapter Implements IDataAdapterFactory.GetvwAssetCategoryDataAdapter
		Return PolicyInjection.Create(Of vwAssetCategoryDataAdapter, IvwAssetCategoryDataAdapter)()
	End Function
	Public Overridable Function GetvwAssetAttachmentDataAdapter() As IvwAssetAttachmentDataAdapter Implements IDataAdapterFactory.GetvwAssetAttachmentDataAdapter
		Return PolicyInjection.Create(Of vwAssetAttachmentDataAdapter, IvwAssetAttachmentDataAdapter)()
	End Function
	Public Overridable Function GetvwAssetDataAdapter() As IvwAssetDataAdapter Implements IDataAdapterFactory.GetvwAssetDataAdapter
		Return PolicyInjection.Create(Of vwAssetDataAdapter, IvwAssetDataAdapter)()
	End Function
	Public Overridable Function GetvwAddressTypesDataAdapter() As IvwAddressTypesDataAdapter Implements IDataAdapterFactory.GetvwAddressTypesDataAdapter
		Return PolicyInjection.Create(Of vwAddressTypesDataAdapter, IvwAddressTypesDataAdapter)()
	End Function
	Public Overridable Function GetvwAddressDataAdapter() As IvwAddressDataAdapter Implements IDataAdapterFactory.GetvwAddressDataAdapter
		Return PolicyInjection.Create(Of vwAddressDataAdapter, IvwAddressDataAdapter)()
	End Function
	Public Overridable Function GetsNonEmployeeDataAdapter() As IsNonEmployeeDataAdapter Implements IDataAdapterFactory.GetsNonEmployeeDataAdapter
		' Each s-prefixed getter follows the same two-line shape as the others. Overriding it in a
		' subclass swaps only the object returned for IsNonEmployeeDataAdapter.
		Return PolicyInjection.Create(Of sNonEmployeeDataAdapter, IsNonEmployeeDataAdapter)()
	End Function
	Public Overridable Function GetsMoveDataAdapter() As IsMoveDataAdapter Implements IDataAdapterFactory.GetsMoveDataAdapter
		Return PolicyInjection.Create(Of sMoveDataAdapter, IsMoveDataAdapter)()
	End Function
	Public Overridable Function GetsMaintenanceEntryDataAdapter() As IsMaintenanceEntryDataAdapter Implements IDataAdapterFactory.GetsMaintenanceEntryDataAdapter
		Return PolicyInjection.Create(Of sMaintenanceEntryDataAdapter, IsMaintenanceEntryDataAdapter)()
	End Function
	Public Overridable Function GetsMaintenanceDataAdapter() As IsMaintenanceDataAdapter Implements IDataAdapterFactory.GetsMaintenanceDataAdapter
		Return PolicyInjection.Create(Of sMaintenanceDataAdapter, IsMaintenanceDataAdapter)()
	End Function
	Public Overridable Function GetsDisposeDataAdapter() As IsDisposeDataAdapter Implements IDataAdapterFactory.GetsDisposeDataAdapter
		Return PolicyInjection.Create(Of sDisposeDataAdapter, IsDisposeDataAdapter)()
	End Function
	Public Overridable Function GetsCompaniesDataAdapter() As IsCompaniesDataAdapter Implements IDataAdapterFactory.GetsCompaniesDataAdapter
		Return PolicyInjection.Create(Of sCompaniesDataAdapter, IsCompaniesDataAdapter)()
	End Function
	Public Overridable Function GetsCheckedOutDataAdapter() As IsCheckedOutDataAdapter Implements IDataAdapterFactory.GetsCheckedOutDataAdapter
		Return PolicyInjection.Create(Of sCheckedOutDataAdapter, IsCheckedOutDataAdapter)()
	End Function
	Public Overridable Function GetsAttachmentDataAdapter() As IsAttachmentDataAdapter Implements IDataAdapterFactory.GetsAttachmentDataAdapter
		Return PolicyInjection.Create(Of sAttachmentDataAdapter, IsAttachmentDataAdapter)()
	End Function
	Public Overridable Function GetsAssetTypeStringReturnDataAdapter() As IsAssetTypeStringReturnDataAdapter Implements IDataAdapterFactory.GetsAssetTypeStringReturnDataAdapter
		' The two type arguments must stay in class, then interface order and belong to the same
		' stem. For example, Create(Of sAssetTypeDataAdapter, IsAssetTypeStringReturnDataAdapter)
		' would pair a class with an interface it has not been shown to implement.
		Return PolicyInjection.Create(Of sAssetTypeStringReturnDataAdapter, IsAssetTypeStringReturnDataAdapter)()
	End Function
	Public Overridable Function GetsAssetTypeDataAdapter() As IsAssetTypeDataAdapter Implements IDataAdapterFactory.GetsAssetTypeDataAdapter
		Return PolicyInjection.Create(Of sAssetTypeDataAdapter, IsAssetTypeDataAdapter)()
	End Function

	''' <summary>
	''' The adapter getters end here. The members below deal with transactions and configuration.
	''' Unlike the getters, they are not Overridable.
	''' </summary>
	Public Overridable Function GetsAssetDataAdapter() As IsAssetDataAdapter Implements IDataAdapterFactory.GetsAssetDataAdapter
		' This is the last getter in the class. Like the others, it returns a new
		' sAssetDataAdapter behind IsAssetDataAdapter on each call, with no argument passed to the
		' object it builds.
		Return PolicyInjection.Create(Of sAssetDataAdapter, IsAssetDataAdapter)()
	End Function


	''' <summary>
	''' The isolation level is handed unchanged to the new DeklaritTransaction. This method does
	''' nothing but construct it. It never passes the transaction to any adapter this factory
	''' returns, so binding adapters to the transaction is left to the caller and the adapter code.
	''' Because the method is not Overridable, a subclass cannot swap in another transaction type
	''' through this factory.
	''' </summary>
	Public Function GetDeklaritTransaction(ByVal level As System.Data.IsolationLevel) As IDeklaritTransaction Implements IConnectedDataAdapterFactory.GetDeklaritTransaction
		' Passing IsolationLevel.Serializable gives a transaction constructed with Serializable.
		' No check is made here, so an integer cast to IsolationLevel that names no member also
		' reaches the constructor as it is. Each call builds a separate DeklaritTransaction, so
		' two calls never return the same object.
		Return New DeklaritTransaction(level)
	End Function
	''' <summary>
	''' This overload leaves the isolation level to the DeklaritTransaction parameterless
	''' constructor. A caller that depends on a particular level should use the overload above
	''' rather than rely on that default.
	''' </summary>
	Public Function GetDeklaritTransaction() As IDeklaritTransaction Implements IConnectedDataAdapterFactory.GetDeklaritTransaction
		' Both overloads implement the same-named interface member, and Visual Basic tells them
		' apart by parameter list. A call through IConnectedDataAdapterFactory with no argument
		' runs this body, while a call with one IsolationLevel runs the overload above.
		Return New DeklaritTransaction
	End Function

    ''' <summary>
    ''' The Object type is fixed by IConnectedDataAdapterFactory, so the signature must stay as it
    ''' is for the Implements clause to compile. Both accessors go to EnterpriseLibrary.Instance. A
    ''' value set through any factory is therefore seen by every factory and by any other code that
    ''' reads that instance.
    ''' </summary>
    Public Property EnterpriseLibraryConfigurationContext() As Object Implements IConnectedDataAdapterFactory.EnterpriseLibraryConfigurationContext
        Get
            ' The value comes back typed as Object. A caller compiled with Option Strict On must
            ' convert it, for example with CType(factory.EnterpriseLibraryConfigurationContext,
            ' IConfigurationSource), before using it as a configuration source.
            Return EnterpriseLibrary.Instance.ConfigurationContext
        End Get
        Set(ByVal Value As Object)
            ' CType raises InvalidCastException for a value that does not implement
            ' IConfigurationSource, and nothing is stored in that case. Nothing converts to
            ' Nothing without error and is passed on as it is.
            EnterpriseLibrary.Instance.ConfigurationContext = CType(Value, IConfigurationSource)
        End Set
    End Property

    ''' <summary>
    ''' As with the property above, this reads and writes the shared Configuration.Instance.
    ''' Replacing it affects every consumer in the process, not just this factory. The name and type
    ''' are fixed by IConnectedDataAdapterFactory.
    ''' </summary>
    Public Property IDeklaritConfiguration() As IDeklaritConfiguration Implements IConnectedDataAdapterFactory.IDeklaritConfiguration
        Get
            ' The fully qualified name is needed because both imported namespaces,
            ' Deklarit.Configuration and System.Configuration, contain a type named Configuration.
            ' An unqualified Configuration here would be ambiguous.
            Return Deklarit.Configuration.Configuration.Instance
        End Get
        Set(ByVal Value As IDeklaritConfiguration)
            ' No check is made here before the value reaches the shared setter, so whatever the
            ' caller passes becomes what every later reader of Instance sees.
            Deklarit.Configuration.Configuration.Instance = Value
        End Set
    End Property
End Class
