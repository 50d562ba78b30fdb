'''<summary>
'''  A strongly-typed resource class, for looking up localized strings, etc.
'''</summary>
Partial Friend Class StringResources

    Friend Shared ReadOnly Property eaMobileNewAssetDescription() As String
        Get
            Return ResourceManager.GetString("eaMobileNewAssetDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property eaMobileNewAssetMobileNewAssetIDDescription() As String
        Get
            Return ResourceManager.GetString("eaMobileNewAssetMobileNewAssetIDDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property eaMobileNewAssetName() As String
        Get
            Return ResourceManager.GetString("eaMobileNewAssetName", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property eaMobileNewAssetNewAssetDepartmentCodeDescription() As String
        Get
            Return ResourceManager.GetString("eaMobileNewAssetNewAssetDepartmentCodeDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property eaMobileNewAssetNewAssetDescriptionDescription() As String
        Get
            Return ResourceManager.GetString("eaMobileNewAssetNewAssetDescriptionDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property eaMobileNewAssetNewAssetLocationCodeDescription() As String
        Get
            Return ResourceManager.GetString("eaMobileNewAssetNewAssetLocationCodeDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property eaMobileNewAssetNewAssetNoDescription() As String
        Get
            Return ResourceManager.GetString("eaMobileNewAssetNewAssetNoDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property eaMobileNewAssetNewAssetSerialNoDescription() As String
        Get
            Return ResourceManager.GetString("eaMobileNewAssetNewAssetSerialNoDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property eaMobileNewAssetNewAssetSiteBarcodeDescription() As String
        Get
            Return ResourceManager.GetString("eaMobileNewAssetNewAssetSiteBarcodeDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property eaMobileNewAssetNewAssetTypeCodeDescription() As String
        Get
            Return ResourceManager.GetString("eaMobileNewAssetNewAssetTypeCodeDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property eaMobileNewAssetTypeAssetCategoryIDDescription() As String
        Get
            Return ResourceManager.GetString("eaMobileNewAssetTypeAssetCategoryIDDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property eaMobileNewAssetTypeDescription() As String
        Get
            Return ResourceManager.GetString("eaMobileNewAssetTypeDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property eaMobileNewAssetTypeMobileNewAssetTypeIDDescription() As String
        Get
            Return ResourceManager.GetString("eaMobileNewAssetTypeMobileNewAssetTypeIDDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property eaMobileNewAssetTypeName() As String
        Get
            Return ResourceManager.GetString("eaMobileNewAssetTypeName", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property eaMobileNewAssetTypeNewAssetTypeBarcodeDescription() As String
        Get
            Return ResourceManager.GetString("eaMobileNewAssetTypeNewAssetTypeBarcodeDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property eaMobileNewAssetTypeNewAssetTypeDescriptionDescription() As String
        Get
            Return ResourceManager.GetString("eaMobileNewAssetTypeNewAssetTypeDescriptionDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property eaMobileNewAssetTypeNewCODurationDescription() As String
        Get
            Return ResourceManager.GetString("eaMobileNewAssetTypeNewCODurationDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property eaMobileNewLocationsDescription() As String
        Get
            Return ResourceManager.GetString("eaMobileNewLocationsDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property eaMobileNewLocationsMobileNewLocationCodeDescription() As String
        Get
            Return ResourceManager.GetString("eaMobileNewLocationsMobileNewLocationCodeDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property eaMobileNewLocationsMobileNewLocationIDDescription() As String
        Get
            Return ResourceManager.GetString("eaMobileNewLocationsMobileNewLocationIDDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property eaMobileNewLocationsName() As String
        Get
            Return ResourceManager.GetString("eaMobileNewLocationsName", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property eaMobileNewLocationsSiteIDDescription() As String
        Get
            Return ResourceManager.GetString("eaMobileNewLocationsSiteIDDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property eaReasonDescription() As String
        Get
            Return ResourceManager.GetString("eaReasonDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property eaReasonName() As String
        Get
            Return ResourceManager.GetString("eaReasonName", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property eaReasonReasonDescriptionDescription() As String
        Get
            Return ResourceManager.GetString("eaReasonReasonDescriptionDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property eaReasonReasonIDDescription() As String
        Get
            Return ResourceManager.GetString("eaReasonReasonIDDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property eaReasonReasonNoDescription() As String
        Get
            Return ResourceManager.GetString("eaReasonReasonNoDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property eaSiteDescription() As String
        Get
            Return ResourceManager.GetString("eaSiteDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property eaSiteName() As String
        Get
            Return ResourceManager.GetString("eaSiteName", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property eaSiteSiteDescriptionDescription() As String
        Get
            Return ResourceManager.GetString("eaSiteSiteDescriptionDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property eaSiteSiteIDDescription() As String
        Get
            Return ResourceManager.GetString("eaSiteSiteIDDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property eaSiteSiteIsActiveDescription() As String
        Get
            Return ResourceManager.GetString("eaSiteSiteIsActiveDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property eaSiteSiteNameDescription() As String
        Get
            Return ResourceManager.GetString("eaSiteSiteNameDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property eaSiteSiteNotesDescription() As String
        Get
            Return ResourceManager.GetString("eaSiteSiteNotesDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property eaTransactionAssetIDDescription() As String
        Get
            Return ResourceManager.GetString("eaTransactionAssetIDDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property eaTransactionContactIDDescription() As String
        Get
            Return ResourceManager.GetString("eaTransactionContactIDDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property eaTransactionDescription() As String
        Get
            Return ResourceManager.GetString("eaTransactionDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property eaTransactionName() As String
        Get
            Return ResourceManager.GetString("eaTransactionName", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property eaTransactionReasonIDDescription() As String
        Get
            Return ResourceManager.GetString("eaTransactionReasonIDDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property eaTransactionTransactionAssignedToDescription() As String
        Get
            Return ResourceManager.GetString("eaTransactionTransactionAssignedToDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property eaTransactionTransactionAssignedTypeDescription() As String
        Get
            Return ResourceManager.GetString("eaTransactionTransactionAssignedTypeDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property eaTransactionTransactionCommentsDescription() As String
        Get
            Return ResourceManager.GetString("eaTransactionTransactionCommentsDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property eaTransactionTransactionCostDescription() As String
        Get
            Return ResourceManager.GetString("eaTransactionTransactionCostDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property eaTransactionTransactionDateDescription() As String
        Get
            Return ResourceManager.GetString("eaTransactionTransactionDateDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property eaTransactionTransactionIDDescription() As String
        Get
            Return ResourceManager.GetString("eaTransactionTransactionIDDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property eaTransactionTransactionInvoiceDescription() As String
        Get
            Return ResourceManager.GetString("eaTransactionTransactionInvoiceDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property eaTransactionTransactionLocationFromIDDescription() As String
        Get
            Return ResourceManager.GetString("eaTransactionTransactionLocationFromIDDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property eaTransactionTransactionLocationToIDDescription() As String
        Get
            Return ResourceManager.GetString("eaTransactionTransactionLocationToIDDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property eaTransactionTransactionPODescription() As String
        Get
            Return ResourceManager.GetString("eaTransactionTransactionPODescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property eaTransactionTransactionTypeIDDescription() As String
        Get
            Return ResourceManager.GetString("eaTransactionTransactionTypeIDDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property eaTransactionTypesDescription() As String
        Get
            Return ResourceManager.GetString("eaTransactionTypesDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property eaTransactionTypesName() As String
        Get
            Return ResourceManager.GetString("eaTransactionTypesName", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property eaTransactionTypesTransactionTypeDescriptionDescription() As String
        Get
            Return ResourceManager.GetString("eaTransactionTypesTransactionTypeDescriptionDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property eaTransactionTypesTransactionTypeIDDescription() As String
        Get
            Return ResourceManager.GetString("eaTransactionTypesTransactionTypeIDDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property eaTransactionTypesTransactionTypeNoDescription() As String
        Get
            Return ResourceManager.GetString("eaTransactionTypesTransactionTypeNoDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property eaTransactionUserIDDescription() As String
        Get
            Return ResourceManager.GetString("eaTransactionUserIDDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property MenuBusinessComponentsFolderMenu() As String
        Get
            Return ResourceManager.GetString("MenuBusinessComponentsFolderMenu", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property MenuDataProvidersFolderMenu() As String
        Get
            Return ResourceManager.GetString("MenuDataProvidersFolderMenu", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property sAssetAssetCategoryDescriptionDescription() As String
        Get
            Return ResourceManager.GetString("sAssetAssetCategoryDescriptionDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property sAssetAssetIDDescription() As String
        Get
            Return ResourceManager.GetString("sAssetAssetIDDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property sAssetAssetIsDisposedDescription() As String
        Get
            Return ResourceManager.GetString("sAssetAssetIsDisposedDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property sAssetAssetNoDescription() As String
        Get
            Return ResourceManager.GetString("sAssetAssetNoDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property sAssetAssetSerialNoDescription() As String
        Get
            Return ResourceManager.GetString("sAssetAssetSerialNoDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property sAssetboolIsDisposedParameter() As String
        Get
            Return ResourceManager.GetString("sAssetboolIsDisposedParameter", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property sAssetConditionDescriptionDescription() As String
        Get
            Return ResourceManager.GetString("sAssetConditionDescriptionDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property sAssetDepartmentNameDescription() As String
        Get
            Return ResourceManager.GetString("sAssetDepartmentNameDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property sAssetDescription() As String
        Get
            Return ResourceManager.GetString("sAssetDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property sAssetLocationNameDescription() As String
        Get
            Return ResourceManager.GetString("sAssetLocationNameDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property sAssetName() As String
        Get
            Return ResourceManager.GetString("sAssetName", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property sAssetSiteNameDescription() As String
        Get
            Return ResourceManager.GetString("sAssetSiteNameDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property sAssetstrAssetNoParameter() As String
        Get
            Return ResourceManager.GetString("sAssetstrAssetNoParameter", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property sAssetstrCategoryDescriptionParameter() As String
        Get
            Return ResourceManager.GetString("sAssetstrCategoryDescriptionParameter", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property sAssetstrConditionDescriptionParameter() As String
        Get
            Return ResourceManager.GetString("sAssetstrConditionDescriptionParameter", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property sAssetstrDepartmentNameParameter() As String
        Get
            Return ResourceManager.GetString("sAssetstrDepartmentNameParameter", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property sAssetstrLocationNameParameter() As String
        Get
            Return ResourceManager.GetString("sAssetstrLocationNameParameter", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property sAssetstrSerialNoParameter() As String
        Get
            Return ResourceManager.GetString("sAssetstrSerialNoParameter", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property sAssetstrSiteNameParameter() As String
        Get
            Return ResourceManager.GetString("sAssetstrSiteNameParameter", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property sAssetTypeAssetCategoryIDDescription() As String
        Get
            Return ResourceManager.GetString("sAssetTypeAssetCategoryIDDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property sAssetTypeAssetManufacturerIDDescription() As String
        Get
            Return ResourceManager.GetString("sAssetTypeAssetManufacturerIDDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property sAssetTypeAssetTypeCheckoutLengthDescription() As String
        Get
            Return ResourceManager.GetString("sAssetTypeAssetTypeCheckoutLengthDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property sAssetTypeAssetTypeDescriptionDescription() As String
        Get
            Return ResourceManager.GetString("sAssetTypeAssetTypeDescriptionDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property sAssetTypeAssetTypeHeightDescription() As String
        Get
            Return ResourceManager.GetString("sAssetTypeAssetTypeHeightDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property sAssetTypeAssetTypeIDDescription() As String
        Get
            Return ResourceManager.GetString("sAssetTypeAssetTypeIDDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property sAssetTypeAssetTypeLengthDescription() As String
        Get
            Return ResourceManager.GetString("sAssetTypeAssetTypeLengthDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property sAssetTypeAssetTypeModelDescription() As String
        Get
            Return ResourceManager.GetString("sAssetTypeAssetTypeModelDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property sAssetTypeAssetTypeNameDescription() As String
        Get
            Return ResourceManager.GetString("sAssetTypeAssetTypeNameDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property sAssetTypeAssetTypeWeightDescription() As String
        Get
            Return ResourceManager.GetString("sAssetTypeAssetTypeWeightDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property sAssetTypeAssetTypeWidthDescription() As String
        Get
            Return ResourceManager.GetString("sAssetTypeAssetTypeWidthDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property sAssetTypeCompanyIDDescription() As String
        Get
            Return ResourceManager.GetString("sAssetTypeCompanyIDDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property sAssetTypeDescription() As String
        Get
            Return ResourceManager.GetString("sAssetTypeDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property sAssetTypeName() As String
        Get
            Return ResourceManager.GetString("sAssetTypeName", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property sAssetTypestrCategoryDescriptionParameter() As String
        Get
            Return ResourceManager.GetString("sAssetTypestrCategoryDescriptionParameter", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property sAssetTypeStringReturnAssetCategoryDescriptionDescription() As String
        Get
            Return ResourceManager.GetString("sAssetTypeStringReturnAssetCategoryDescriptionDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property sAssetTypeStringReturnAssetManufacturerIDDescription() As String
        Get
            Return ResourceManager.GetString("sAssetTypeStringReturnAssetManufacturerIDDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property sAssetTypeStringReturnAssetTypeDescriptionDescription() As String
        Get
            Return ResourceManager.GetString("sAssetTypeStringReturnAssetTypeDescriptionDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property sAssetTypeStringReturnAssetTypeIDDescription() As String
        Get
            Return ResourceManager.GetString("sAssetTypeStringReturnAssetTypeIDDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property sAssetTypeStringReturnAssetTypeModelDescription() As String
        Get
            Return ResourceManager.GetString("sAssetTypeStringReturnAssetTypeModelDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property sAssetTypeStringReturnDescription() As String
        Get
            Return ResourceManager.GetString("sAssetTypeStringReturnDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property sAssetTypeStringReturnintAssetTypeIDParameter() As String
        Get
            Return ResourceManager.GetString("sAssetTypeStringReturnintAssetTypeIDParameter", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property sAssetTypeStringReturnName() As String
        Get
            Return ResourceManager.GetString("sAssetTypeStringReturnName", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property sAssetTypestrSupplierNameParameter() As String
        Get
            Return ResourceManager.GetString("sAssetTypestrSupplierNameParameter", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property sAssetTypestrTypeNameParameter() As String
        Get
            Return ResourceManager.GetString("sAssetTypestrTypeNameParameter", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property sAssetViewAssetCategoryDescriptionDescription() As String
        Get
            Return ResourceManager.GetString("sAssetViewAssetCategoryDescriptionDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property sAssetViewAssetIDDescription() As String
        Get
            Return ResourceManager.GetString("sAssetViewAssetIDDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property sAssetViewAssetIsCheckedOutDescription() As String
        Get
            Return ResourceManager.GetString("sAssetViewAssetIsCheckedOutDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property sAssetViewAssetIsDisposedDescription() As String
        Get
            Return ResourceManager.GetString("sAssetViewAssetIsDisposedDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property sAssetViewAssetNoDescription() As String
        Get
            Return ResourceManager.GetString("sAssetViewAssetNoDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property sAssetViewAssetSerialNoDescription() As String
        Get
            Return ResourceManager.GetString("sAssetViewAssetSerialNoDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property sAssetViewboolIsDisposedParameter() As String
        Get
            Return ResourceManager.GetString("sAssetViewboolIsDisposedParameter", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property sAssetViewConditionDescriptionDescription() As String
        Get
            Return ResourceManager.GetString("sAssetViewConditionDescriptionDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property sAssetViewDepartmentNameDescription() As String
        Get
            Return ResourceManager.GetString("sAssetViewDepartmentNameDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property sAssetViewDescription() As String
        Get
            Return ResourceManager.GetString("sAssetViewDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property sAssetViewLocationNameDescription() As String
        Get
            Return ResourceManager.GetString("sAssetViewLocationNameDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property sAssetViewName() As String
        Get
            Return ResourceManager.GetString("sAssetViewName", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property sAssetViewSiteNameDescription() As String
        Get
            Return ResourceManager.GetString("sAssetViewSiteNameDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property sAssetViewstrAssetNoParameter() As String
        Get
            Return ResourceManager.GetString("sAssetViewstrAssetNoParameter", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property sAssetViewstrCategoryDescriptionParameter() As String
        Get
            Return ResourceManager.GetString("sAssetViewstrCategoryDescriptionParameter", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property sAssetViewstrConditionDescriptionParameter() As String
        Get
            Return ResourceManager.GetString("sAssetViewstrConditionDescriptionParameter", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property sAssetViewstrDepartmentNameParameter() As String
        Get
            Return ResourceManager.GetString("sAssetViewstrDepartmentNameParameter", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property sAssetViewstrLocationNameParameter() As String
        Get
            Return ResourceManager.GetString("sAssetViewstrLocationNameParameter", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property sAssetViewstrSerialNoParameter() As String
        Get
            Return ResourceManager.GetString("sAssetViewstrSerialNoParameter", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property sAssetViewstrSiteNameParameter() As String
        Get
            Return ResourceManager.GetString("sAssetViewstrSiteNameParameter", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property sAttachmentAttachmentFileNameDescription() As String
        Get
            Return ResourceManager.GetString("sAttachmentAttachmentFileNameDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property sAttachmentAttachmentIDDescription() As String
        Get
            Return ResourceManager.GetString("sAttachmentAttachmentIDDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property sAttachmentAttachmentTypeDescriptionDescription() As String
        Get
            Return ResourceManager.GetString("sAttachmentAttachmentTypeDescriptionDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property sAttachmentDescription() As String
        Get
            Return ResourceManager.GetString("sAttachmentDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property sAttachmentName() As String
        Get
            Return ResourceManager.GetString("sAttachmentName", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property sCheckedOutAssetCategoryDescriptionDescription() As String
        Get
            Return ResourceManager.GetString("sCheckedOutAssetCategoryDescriptionDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property sCheckedOutAssetIDDescription() As String
        Get
            Return ResourceManager.GetString("sCheckedOutAssetIDDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property sCheckedOutAssetIsCheckedOutDescription() As String
        Get
            Return ResourceManager.GetString("sCheckedOutAssetIsCheckedOutDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property sCheckedOutAssetNoDescription() As String
        Get
            Return ResourceManager.GetString("sCheckedOutAssetNoDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property sCheckedOutAssetSerialNoDescription() As String
        Get
            Return ResourceManager.GetString("sCheckedOutAssetSerialNoDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property sCheckedOutAssetTypeNameDescription() As String
        Get
            Return ResourceManager.GetString("sCheckedOutAssetTypeNameDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property sCheckedOutboolIsCheckedOutParameter() As String
        Get
            Return ResourceManager.GetString("sCheckedOutboolIsCheckedOutParameter", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property sCheckedOutConditionDescriptionDescription() As String
        Get
            Return ResourceManager.GetString("sCheckedOutConditionDescriptionDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property sCheckedOutDepartmentNameDescription() As String
        Get
            Return ResourceManager.GetString("sCheckedOutDepartmentNameDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property sCheckedOutDescription() As String
        Get
            Return ResourceManager.GetString("sCheckedOutDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property sCheckedOutLocationNameDescription() As String
        Get
            Return ResourceManager.GetString("sCheckedOutLocationNameDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property sCheckedOutName() As String
        Get
            Return ResourceManager.GetString("sCheckedOutName", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property sCheckedOutSiteNameDescription() As String
        Get
            Return ResourceManager.GetString("sCheckedOutSiteNameDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property sCheckedOutstrAssetNoParameter() As String
        Get
            Return ResourceManager.GetString("sCheckedOutstrAssetNoParameter", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property sCheckedOutstrAssetTypeDescriptionParameter() As String
        Get
            Return ResourceManager.GetString("sCheckedOutstrAssetTypeDescriptionParameter", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property sCheckedOutstrCategoryDescriptionParameter() As String
        Get
            Return ResourceManager.GetString("sCheckedOutstrCategoryDescriptionParameter", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property sCheckedOutstrDepartmentNameParameter() As String
        Get
            Return ResourceManager.GetString("sCheckedOutstrDepartmentNameParameter", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property sCheckedOutstrLocationNameParameter() As String
        Get
            Return ResourceManager.GetString("sCheckedOutstrLocationNameParameter", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property sCheckedOutstrSerialNoParameter() As String
        Get
            Return ResourceManager.GetString("sCheckedOutstrSerialNoParameter", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property sCheckedOutstrSiteNameParameter() As String
        Get
            Return ResourceManager.GetString("sCheckedOutstrSiteNameParameter", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property sCompaniesCompanyIDDescription() As String
        Get
            Return ResourceManager.GetString("sCompaniesCompanyIDDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property sCompaniesDescription() As String
        Get
            Return ResourceManager.GetString("sCompaniesDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property sCompaniesName() As String
        Get
            Return ResourceManager.GetString("sCompaniesName", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property sCompaniesstrCodeParameter() As String
        Get
            Return ResourceManager.GetString("sCompaniesstrCodeParameter", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property sCompaniesstrNameParameter() As String
        Get
            Return ResourceManager.GetString("sCompaniesstrNameParameter", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property sLogonblnIsActiveParameter() As String
        Get
            Return ResourceManager.GetString("sLogonblnIsActiveParameter", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property sLogonDescription() As String
        Get
            Return ResourceManager.GetString("sLogonDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property sLogonName() As String
        Get
            Return ResourceManager.GetString("sLogonName", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property sLogonPrivilegeDescriptionDescription() As String
        Get
            Return ResourceManager.GetString("sLogonPrivilegeDescriptionDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property sLogonPrivilegeLevelDescription() As String
        Get
            Return ResourceManager.GetString("sLogonPrivilegeLevelDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property sLogonstrNameParameter() As String
        Get
            Return ResourceManager.GetString("sLogonstrNameParameter", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property sLogonstrPasswordParameter() As String
        Get
            Return ResourceManager.GetString("sLogonstrPasswordParameter", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property sLogonUserIDDescription() As String
        Get
            Return ResourceManager.GetString("sLogonUserIDDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property sLogonUserIsActiveDescription() As String
        Get
            Return ResourceManager.GetString("sLogonUserIsActiveDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property sMaintenanceDescription() As String
        Get
            Return ResourceManager.GetString("sMaintenanceDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property sMaintenanceEntryAssetCategoryDescriptionDescription() As String
        Get
            Return ResourceManager.GetString("sMaintenanceEntryAssetCategoryDescriptionDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property sMaintenanceEntryAssetIDDescription() As String
        Get
            Return ResourceManager.GetString("sMaintenanceEntryAssetIDDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property sMaintenanceEntryAssetIsCheckedOutDescription() As String
        Get
            Return ResourceManager.GetString("sMaintenanceEntryAssetIsCheckedOutDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property sMaintenanceEntryAssetIsDisposedDescription() As String
        Get
            Return ResourceManager.GetString("sMaintenanceEntryAssetIsDisposedDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property sMaintenanceEntryAssetNoDescription() As String
        Get
            Return ResourceManager.GetString("sMaintenanceEntryAssetNoDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property sMaintenanceEntryAssetSerialNoDescription() As String
        Get
            Return ResourceManager.GetString("sMaintenanceEntryAssetSerialNoDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property sMaintenanceEntryAssetTypeNameDescription() As String
        Get
            Return ResourceManager.GetString("sMaintenanceEntryAssetTypeNameDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property sMaintenanceEntryboolIsCheckedOutParameter() As String
        Get
            Return ResourceManager.GetString("sMaintenanceEntryboolIsCheckedOutParameter", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property sMaintenanceEntryConditionDescriptionDescription() As String
        Get
            Return ResourceManager.GetString("sMaintenanceEntryConditionDescriptionDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property sMaintenanceEntryDepartmentNameDescription() As String
        Get
            Return ResourceManager.GetString("sMaintenanceEntryDepartmentNameDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property sMaintenanceEntryDescription() As String
        Get
            Return ResourceManager.GetString("sMaintenanceEntryDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property sMaintenanceEntryLocationNameDescription() As String
        Get
            Return ResourceManager.GetString("sMaintenanceEntryLocationNameDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property sMaintenanceEntryMaintenanceOccursDescriptionDescription() As String
        Get
            Return ResourceManager.GetString("sMaintenanceEntryMaintenanceOccursDescriptionDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property sMaintenanceEntryName() As String
        Get
            Return ResourceManager.GetString("sMaintenanceEntryName", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property sMaintenanceEntrySiteNameDescription() As String
        Get
            Return ResourceManager.GetString("sMaintenanceEntrySiteNameDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property sMaintenanceEntrystrAssetNoParameter() As String
        Get
            Return ResourceManager.GetString("sMaintenanceEntrystrAssetNoParameter", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property sMaintenanceEntrystrAssetTypeDescriptionParameter() As String
        Get
            Return ResourceManager.GetString("sMaintenanceEntrystrAssetTypeDescriptionParameter", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property sMaintenanceEntrystrCategoryDescriptionParameter() As String
        Get
            Return ResourceManager.GetString("sMaintenanceEntrystrCategoryDescriptionParameter", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property sMaintenanceEntrystrDepartmentNameParameter() As String
        Get
            Return ResourceManager.GetString("sMaintenanceEntrystrDepartmentNameParameter", resourceCulture)
        End Get
    End Property
End Class
