' Sets out a factory contract with one parameterless getter per data adapter type, so calling code
' can get any adapter from a single object instead of constructing concrete adapter classes.
' Callers then work through the returned adapter's own members; the ea-prefixed adapter interfaces
' in this document all offer Fill, FillPage, GetRecordCount and Update. The getters share no
' arguments or state in their signatures, and nothing here requires them to be called in any
' order.
Option Strict On

''' <summary>
''' Every class that implements this interface must supply every getter through an Implements
''' clause, so adding, renaming or retyping a getter here breaks each implementation until it is
''' updated to match. These signatures do not fix whether repeated calls hand back the same adapter
''' or a new one, so callers should not rely on either behaviour.
''' </summary>
Public Interface IDataAdapterFactory

    ' table adapter factory methods.
    Function GeteaTransactionDataAdapter() As IeaTransactionDataAdapter

    ''' <summary>
    ''' The transfer-temp adapter has no foreign-key filters; its keyed lookup is
    ''' FillByeaTranferTempID, which takes the same arguments as its two-parameter Fill overload.
    ''' </summary>
    Function GeteaTransferTempDataAdapter() As IeaTransferTempDataAdapter

    Function GeteaMobileCheckInDataAdapter() As IeaMobileCheckInDataAdapter

    ''' <summary>
    ''' Check-out differs from the check-in adapter above by adding a contact filter, while both
    ''' keep the same unfiltered members and a lookup by their own Int64 ID.
    ''' </summary>
    Function GeteaMobileCheckOutDataAdapter() As IeaMobileCheckOutDataAdapter

    Function GetsLogonDataAdapter() As IsLogonDataAdapter

    Function GetsAssetViewDataAdapter() As IsAssetViewDataAdapter

    Function GetvwDepreciationByAssetNoDataAdapter() As IvwDepreciationByAssetNoDataAdapter

    ''' <summary>
    ''' The depreciation adapter filters by asset and by depreciation class; its
    ''' FillByDepreciationClassID returns Integer, whereas the member of that name on the
    ''' depreciation class adapter returns Boolean.
    ''' </summary>
    Function GeteaDepreciationDataAdapter() As IeaDepreciationDataAdapter

    ''' <summary>
    ''' The x-prefixed getters through GetxAddressesDataAdapter return another family of types;
    ''' GetxUsersDataAdapter here and GetvwUsersDataAdapter further down, for instance, return
    ''' distinct types.
    ''' </summary>
    Function GetxUsersDataAdapter() As IxUsersDataAdapter

    Function GetxSuburbsDataAdapter() As IxSuburbsDataAdapter

    Function GetxStatusDataAdapter() As IxStatusDataAdapter

    Function GetxStatesDataAdapter() As IxStatesDataAdapter

    Function GetxSalutationDataAdapter() As IxSalutationDataAdapter

    Function GetxPrivilegesDataAdapter() As IxPrivilegesDataAdapter

    Function GetxPostcodesDataAdapter() As IxPostcodesDataAdapter

    Function GetxLicenseServerDataAdapter() As IxLicenseServerDataAdapter

    Function GetxLicensesDataAdapter() As IxLicensesDataAdapter

    Function GetxErrorLoggingDataAdapter() As IxErrorLoggingDataAdapter

    Function GetxDepartmentDataAdapter() As IxDepartmentDataAdapter

    Function GetxDefaultsDataAdapter() As IxDefaultsDataAdapter

    Function GetxCountriesDataAdapter() As IxCountriesDataAdapter

    Function GetxContactsDataAdapter() As IxContactsDataAdapter

    Function GetxContactAttachmentTypeDataAdapter() As IxContactAttachmentTypeDataAdapter

    Function GetxContactAttachmentDataAdapter() As IxContactAttachmentDataAdapter

    Function GetxConfigurationsDataAdapter() As IxConfigurationsDataAdapter

    Function GetxCompanyTypesDataAdapter() As IxCompanyTypesDataAdapter

    Function GetxCompaniesDataAdapter() As IxCompaniesDataAdapter

    Function GetxAddressTypesDataAdapter() As IxAddressTypesDataAdapter

    Function GetxAddressesDataAdapter() As IxAddressesDataAdapter

    ''' <summary>
    ''' This getter and the next two return adapters with no foreign-key filters: an unfiltered
    ''' count, a paged fill, two Fill overloads and one lookup by their own Int64 ID.
    ''' </summary>
    Function GeteaTransactionTypesDataAdapter() As IeaTransactionTypesDataAdapter

    Function GeteaSiteDataAdapter() As IeaSiteDataAdapter

    Function GeteaReasonDataAdapter() As IeaReasonDataAdapter

    ''' <summary>
    ''' This getter and the mobile ones through GeteaMobileAuditDataAdapter differ in their filters:
    ''' new-locations filters by site, new-asset-type by asset category, maintenance by contact and
    ''' condition, and dispose by reason, while new-asset, move and audit have none.
    ''' </summary>
    Function GeteaMobileNewLocationsDataAdapter() As IeaMobileNewLocationsDataAdapter

    Function GeteaMobileNewAssetTypeDataAdapter() As IeaMobileNewAssetTypeDataAdapter

    Function GeteaMobileNewAssetDataAdapter() As IeaMobileNewAssetDataAdapter

    Function GeteaMobileMoveDataAdapter() As IeaMobileMoveDataAdapter

    Function GeteaMobileMaintenanceDataAdapter() As IeaMobileMaintenanceDataAdapter

    Function GeteaMobileDisposeDataAdapter() As IeaMobileDisposeDataAdapter

    Function GeteaMobileAuditDataAdapter() As IeaMobileAuditDataAdapter

    Function GeteaMissingStockDataAdapter() As IeaMissingStockDataAdapter

    Function GeteaMaintenanceOccursDataAdapter() As IeaMaintenanceOccursDataAdapter

    Function GeteaMaintenanceDataAdapter() As IeaMaintenanceDataAdapter

    ''' <summary>
    ''' The location adapter filters by site, and the asset adapter below filters by location. The
    ''' same Int64 location ID can therefore be passed to FillByLocationID on the asset adapter,
    ''' where it is an Integer-returning filter, and on this adapter, where it is a Boolean lookup.
    ''' </summary>
    Function GeteaLocationDataAdapter() As IeaLocationDataAdapter

    Function GeteaDiscrepancyStatusDataAdapter() As IeaDiscrepancyStatusDataAdapter

    Function GeteaDiscrepancyDataAdapter() As IeaDiscrepancyDataAdapter

    Function GeteaDepreciationClassMethodDataAdapter() As IeaDepreciationClassMethodDataAdapter

    Function GeteaDepreciationClassDataAdapter() As IeaDepreciationClassDataAdapter

    Function GeteaConditionDataAdapter() As IeaConditionDataAdapter

    Function GeteaAssetTypeDataAdapter() As IeaAssetTypeDataAdapter

    Function GeteaAssetCategoryDataAdapter() As IeaAssetCategoryDataAdapter

    Function GeteaAssetAttachmentDataAdapter() As IeaAssetAttachmentDataAdapter

    ''' <summary>
    ''' The asset adapter filters by location, department, condition, maintenance and asset type;
    ''' the transaction adapter also has five filters.
    ''' </summary>
    Function GeteaAssetDataAdapter() As IeaAssetDataAdapter

    ''' <summary>
    ''' The vw-prefixed getters from here on return their own types, separate from the ea-prefixed
    ''' ones even where the stems match, such as IvwAssetDataAdapter and IeaAssetDataAdapter.
    ''' Switching a call between them therefore changes the declared return type at every use.
    ''' </summary>
    Function GetvwUsersDataAdapter() As IvwUsersDataAdapter

    Function GetvwTransactionTypesDataAdapter() As IvwTransactionTypesDataAdapter

    Function GetvwTransactionByTypeDataAdapter() As IvwTransactionByTypeDataAdapter

    Function GetvwTransactionAllTypesDataAdapter() As IvwTransactionAllTypesDataAdapter

    Function GetvwSuburbsDataAdapter() As IvwSuburbsDataAdapter

    Function GetvwStatusDataAdapter() As IvwStatusDataAdapter

    Function GetvwStatesDataAdapter() As IvwStatesDataAdapter

    Function GetvwSiteDataAdapter() As IvwSiteDataAdapter

    Function GetvwSaluteDataAdapter() As IvwSaluteDataAdapter

    Function GetvwReportsEmployeeDataAdapter() As IvwReportsEmployeeDataAdapter

    Function GetvwReportMaintenaceByAssetDataAdapter() As IvwReportMaintenaceByAssetDataAdapter

    Function GetvwReportLocationDataAdapter() As IvwReportLocationDataAdapter

    Function GetvwReportCustomersDataAdapter() As IvwReportCustomersDataAdapter

    Function GetvwReportCheckOutEmployeeDataAdapter() As IvwReportCheckOutEmployeeDataAdapter

    Function GetvwReportCheckOutCompanyDataAdapter() As IvwReportCheckOutCompanyDataAdapter

    Function GetvwReportAuditBySiteAndLocationDataAdapter() As IvwReportAuditBySiteAndLocationDataAdapter

    Function GetvwReportAuditByAssetDataAdapter() As IvwReportAuditByAssetDataAdapter

    Function GetvwReportAssetTypesDataAdapter() As IvwReportAssetTypesDataAdapter

    Function GetvwReasonDataAdapter() As IvwReasonDataAdapter

    Function GetvwPostcodesDataAdapter() As IvwPostcodesDataAdapter

    Function GetvwNonEmployeeContactsDataAdapter() As IvwNonEmployeeContactsDataAdapter

    Function GetvwMobileMoveDataAdapter() As IvwMobileMoveDataAdapter

    Function GetvwMobileAssetDataAdapter() As IvwMobileAssetDataAdapter

    Function GetvwMissingStockByLocationDataAdapter() As IvwMissingStockByLocationDataAdapter

    Function GetvwMaintenanceReportDataAdapter() As IvwMaintenanceReportDataAdapter

    Function GetvwMaintenanceOverdueDataAdapter() As IvwMaintenanceOverdueDataAdapter

    Function GetvwMaintenanceOccursDataAdapter() As IvwMaintenanceOccursDataAdapter

    Function GetvwMaintenanceCompanyDataAdapter() As IvwMaintenanceCompanyDataAdapter

    Function GetvwMaintenanceDataAdapter() As IvwMaintenanceDataAdapter

    Function GetvwLocationMobileDataAdapter() As IvwLocationMobileDataAdapter

    Function GetvwLocationAllDataAdapter() As IvwLocationAllDataAdapter

    Function GetvwLocationDataAdapter() As IvwLocationDataAdapter

    Function GetvwLicensesDataAdapter() As IvwLicensesDataAdapter

    Function GetvwEmployeeFilterByNameDataAdapter() As IvwEmployeeFilterByNameDataAdapter

    Function GetvwDiscrepancyDataAdapter() As IvwDiscrepancyDataAdapter

    Function GetvwDepartmentDataAdapter() As IvwDepartmentDataAdapter

    Function GetvwDefaultsDataAdapter() As IvwDefaultsDataAdapter

    Function GetvwCustomerContactsDataAdapter() As IvwCustomerContactsDataAdapter

    Function GetvwCountriesDataAdapter() As IvwCountriesDataAdapter

    Function GetvwContactsCheckCodeDataAdapter() As IvwContactsCheckCodeDataAdapter

    Function GetvwContactsDataAdapter() As IvwContactsDataAdapter

    Function GetvwContactAttachmentTypeDataAdapter() As IvwContactAttachmentTypeDataAdapter

    Function GetvwContactAttachmentDataAdapter() As IvwContactAttachmentDataAdapter

    Function GetvwContactAssignedToDataAdapter() As IvwContactAssignedToDataAdapter

    Function GetvwConfigurationsDataAdapter() As IvwConfigurationsDataAdapter

    Function GetvwConditionDataAdapter() As IvwConditionDataAdapter

    Function GetvwCompanyTypesDataAdapter() As IvwCompanyTypesDataAdapter

    Function GetvwCompanyInfoContactsDataAdapter() As IvwCompanyInfoContactsDataAdapter

    Function GetvwCompaniesDataAdapter() As IvwCompaniesDataAdapter

    Function GetvwCommsLocationDataAdapter() As IvwCommsLocationDataAdapter

    Function GetvwCommsContactsDataAdapter() As IvwCommsContactsDataAdapter

    Function GetvwCommsAssetTypeDataAdapter() As IvwCommsAssetTypeDataAdapter

    Function GetvwCommsAssetDataAdapter() As IvwCommsAssetDataAdapter

    Function GetvwAuditReportDataAdapter() As IvwAuditReportDataAdapter

    Function GetvwAssetTypeMobileDataAdapter() As IvwAssetTypeMobileDataAdapter

    Function GetvwAssetTypeDataAdapter() As IvwAssetTypeDataAdapter

    Function GetvwAssetIsCheckedOutDataAdapter() As IvwAssetIsCheckedOutDataAdapter

    Function GetvwAssetCategoryDataAdapter() As IvwAssetCategoryDataAdapter

    Function GetvwAssetAttachmentDataAdapter() As IvwAssetAttachmentDataAdapter

    Function GetvwAssetDataAdapter() As IvwAssetDataAdapter

    Function GetvwAddressTypesDataAdapter() As IvwAddressTypesDataAdapter

    Function GetvwAddressDataAdapter() As IvwAddressDataAdapter

    ''' <summary>
    ''' The s-prefixed getters to the end of the interface are likewise separate types;
    ''' GetsAssetDataAdapter, GetsAssetTypeDataAdapter and GetsAssetTypeStringReturnDataAdapter each
    ''' return a distinct type despite sharing a stem.
    ''' </summary>
    Function GetsNonEmployeeDataAdapter() As IsNonEmployeeDataAdapter

    Function GetsMoveDataAdapter() As IsMoveDataAdapter

    Function GetsMaintenanceEntryDataAdapter() As IsMaintenanceEntryDataAdapter

    Function GetsMaintenanceDataAdapter() As IsMaintenanceDataAdapter

    Function GetsDisposeDataAdapter() As IsDisposeDataAdapter

    Function GetsCompaniesDataAdapter() As IsCompaniesDataAdapter

    Function GetsCheckedOutDataAdapter() As IsCheckedOutDataAdapter

    Function GetsAttachmentDataAdapter() As IsAttachmentDataAdapter

    Function GetsAssetTypeStringReturnDataAdapter() As IsAssetTypeStringReturnDataAdapter

    Function GetsAssetTypeDataAdapter() As IsAssetTypeDataAdapter

    Function GetsAssetDataAdapter() As IsAssetDataAdapter

End Interface
