Option Strict On
Option Explicit On

Imports System

'''<summary>
'''  A strongly-typed resource class, for looking up localized strings, etc.
'''</summary>
Partial Friend Class StringResources

    Friend Shared ReadOnly Property sMaintenanceEntrystrLocationNameParameter() As String
        Get
            Return ResourceManager.GetString("sMaintenanceEntrystrLocationNameParameter", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property sMaintenanceEntrystrSerialNoParameter() As String
        Get
            Return ResourceManager.GetString("sMaintenanceEntrystrSerialNoParameter", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property sMaintenanceEntrystrSiteNameParameter() As String
        Get
            Return ResourceManager.GetString("sMaintenanceEntrystrSiteNameParameter", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property sMaintenanceintOccursIDParameter() As String
        Get
            Return ResourceManager.GetString("sMaintenanceintOccursIDParameter", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property sMaintenanceMaintenanceIDDescription() As String
        Get
            Return ResourceManager.GetString("sMaintenanceMaintenanceIDDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property sMaintenanceMaintenanceOccursIDDescription() As String
        Get
            Return ResourceManager.GetString("sMaintenanceMaintenanceOccursIDDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property sMaintenanceName() As String
        Get
            Return ResourceManager.GetString("sMaintenanceName", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property sMoveAssetCategoryDescriptionDescription() As String
        Get
            Return ResourceManager.GetString("sMoveAssetCategoryDescriptionDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property sMoveAssetIDDescription() As String
        Get
            Return ResourceManager.GetString("sMoveAssetIDDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property sMoveAssetNoDescription() As String
        Get
            Return ResourceManager.GetString("sMoveAssetNoDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property sMoveAssetSerialNoDescription() As String
        Get
            Return ResourceManager.GetString("sMoveAssetSerialNoDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property sMoveAssetTypeNameDescription() As String
        Get
            Return ResourceManager.GetString("sMoveAssetTypeNameDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property sMoveDepartmentNameDescription() As String
        Get
            Return ResourceManager.GetString("sMoveDepartmentNameDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property sMoveDescription() As String
        Get
            Return ResourceManager.GetString("sMoveDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property sMoveLocationNameDescription() As String
        Get
            Return ResourceManager.GetString("sMoveLocationNameDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property sMoveName() As String
        Get
            Return ResourceManager.GetString("sMoveName", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property sMoveSiteNameDescription() As String
        Get
            Return ResourceManager.GetString("sMoveSiteNameDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property sMovestrAssetNoParameter() As String
        Get
            Return ResourceManager.GetString("sMovestrAssetNoParameter", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property sMovestrAssetTypeDescriptionParameter() As String
        Get
            Return ResourceManager.GetString("sMovestrAssetTypeDescriptionParameter", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property sMovestrCategoryDescriptionParameter() As String
        Get
            Return ResourceManager.GetString("sMovestrCategoryDescriptionParameter", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property sMovestrDepartmentNameParameter() As String
        Get
            Return ResourceManager.GetString("sMovestrDepartmentNameParameter", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property sMovestrLocationNameParameter() As String
        Get
            Return ResourceManager.GetString("sMovestrLocationNameParameter", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property sMovestrSerialNoParameter() As String
        Get
            Return ResourceManager.GetString("sMovestrSerialNoParameter", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property sMovestrSiteNameParameter() As String
        Get
            Return ResourceManager.GetString("sMovestrSiteNameParameter", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property sNonEmployeeCompanyIDDescription() As String
        Get
            Return ResourceManager.GetString("sNonEmployeeCompanyIDDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property sNonEmployeeContactFirstNameDescription() As String
        Get
            Return ResourceManager.GetString("sNonEmployeeContactFirstNameDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property sNonEmployeeContactIDDescription() As String
        Get
            Return ResourceManager.GetString("sNonEmployeeContactIDDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property sNonEmployeeContactLastNameDescription() As String
        Get
            Return ResourceManager.GetString("sNonEmployeeContactLastNameDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property sNonEmployeeDescription() As String
        Get
            Return ResourceManager.GetString("sNonEmployeeDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property sNonEmployeeintCompanyIdParameter() As String
        Get
            Return ResourceManager.GetString("sNonEmployeeintCompanyIdParameter", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property sNonEmployeeName() As String
        Get
            Return ResourceManager.GetString("sNonEmployeeName", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwAddressAddressIDDescription() As String
        Get
            Return ResourceManager.GetString("vwAddressAddressIDDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwAddressAddressLine1Description() As String
        Get
            Return ResourceManager.GetString("vwAddressAddressLine1Description", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwAddressAddressLine2Description() As String
        Get
            Return ResourceManager.GetString("vwAddressAddressLine2Description", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwAddressAddressTypeIDDescription() As String
        Get
            Return ResourceManager.GetString("vwAddressAddressTypeIDDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwAddressAddressTypeNameDescription() As String
        Get
            Return ResourceManager.GetString("vwAddressAddressTypeNameDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwAddressCountryNameDescription() As String
        Get
            Return ResourceManager.GetString("vwAddressCountryNameDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwAddressDescription() As String
        Get
            Return ResourceManager.GetString("vwAddressDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwAddressintCompanyIDParameter() As String
        Get
            Return ResourceManager.GetString("vwAddressintCompanyIDParameter", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwAddressName() As String
        Get
            Return ResourceManager.GetString("vwAddressName", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwAddressPostcodeNumberDescription() As String
        Get
            Return ResourceManager.GetString("vwAddressPostcodeNumberDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwAddressStateNameDescription() As String
        Get
            Return ResourceManager.GetString("vwAddressStateNameDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwAddressSuburbNameDescription() As String
        Get
            Return ResourceManager.GetString("vwAddressSuburbNameDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwAddressTypesAddressTypeIDDescription() As String
        Get
            Return ResourceManager.GetString("vwAddressTypesAddressTypeIDDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwAddressTypesAddressTypeNameDescription() As String
        Get
            Return ResourceManager.GetString("vwAddressTypesAddressTypeNameDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwAddressTypesDescription() As String
        Get
            Return ResourceManager.GetString("vwAddressTypesDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwAddressTypesName() As String
        Get
            Return ResourceManager.GetString("vwAddressTypesName", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwAddressTypesstrAddressTypeParameter() As String
        Get
            Return ResourceManager.GetString("vwAddressTypesstrAddressTypeParameter", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwAssetAssetAdditionalInfoDescription() As String
        Get
            Return ResourceManager.GetString("vwAssetAssetAdditionalInfoDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwAssetAssetDueBackDateDescription() As String
        Get
            Return ResourceManager.GetString("vwAssetAssetDueBackDateDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwAssetAssetIDDescription() As String
        Get
            Return ResourceManager.GetString("vwAssetAssetIDDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwAssetAssetIsCheckedOutDescription() As String
        Get
            Return ResourceManager.GetString("vwAssetAssetIsCheckedOutDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwAssetAssetIsDisposedDescription() As String
        Get
            Return ResourceManager.GetString("vwAssetAssetIsDisposedDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwAssetAssetIsMaintainedDescription() As String
        Get
            Return ResourceManager.GetString("vwAssetAssetIsMaintainedDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwAssetAssetNoDescription() As String
        Get
            Return ResourceManager.GetString("vwAssetAssetNoDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwAssetAssetPictureDescription() As String
        Get
            Return ResourceManager.GetString("vwAssetAssetPictureDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwAssetAssetSerialNoDescription() As String
        Get
            Return ResourceManager.GetString("vwAssetAssetSerialNoDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwAssetAssetTypeIDDescription() As String
        Get
            Return ResourceManager.GetString("vwAssetAssetTypeIDDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwAssetAssetUserDefined10Description() As String
        Get
            Return ResourceManager.GetString("vwAssetAssetUserDefined10Description", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwAssetAssetUserDefined11Description() As String
        Get
            Return ResourceManager.GetString("vwAssetAssetUserDefined11Description", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwAssetAssetUserDefined12Description() As String
        Get
            Return ResourceManager.GetString("vwAssetAssetUserDefined12Description", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwAssetAssetUserDefined13Description() As String
        Get
            Return ResourceManager.GetString("vwAssetAssetUserDefined13Description", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwAssetAssetUserDefined14Description() As String
        Get
            Return ResourceManager.GetString("vwAssetAssetUserDefined14Description", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwAssetAssetUserDefined15Description() As String
        Get
            Return ResourceManager.GetString("vwAssetAssetUserDefined15Description", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwAssetAssetUserDefined1Description() As String
        Get
            Return ResourceManager.GetString("vwAssetAssetUserDefined1Description", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwAssetAssetUserDefined2Description() As String
        Get
            Return ResourceManager.GetString("vwAssetAssetUserDefined2Description", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwAssetAssetUserDefined3Description() As String
        Get
            Return ResourceManager.GetString("vwAssetAssetUserDefined3Description", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwAssetAssetUserDefined4Description() As String
        Get
            Return ResourceManager.GetString("vwAssetAssetUserDefined4Description", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwAssetAssetUserDefined5Description() As String
        Get
            Return ResourceManager.GetString("vwAssetAssetUserDefined5Description", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwAssetAssetUserDefined6Description() As String
        Get
            Return ResourceManager.GetString("vwAssetAssetUserDefined6Description", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwAssetAssetUserDefined7Description() As String
        Get
            Return ResourceManager.GetString("vwAssetAssetUserDefined7Description", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwAssetAssetUserDefined8Description() As String
        Get
            Return ResourceManager.GetString("vwAssetAssetUserDefined8Description", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwAssetAssetUserDefined9Description() As String
        Get
            Return ResourceManager.GetString("vwAssetAssetUserDefined9Description", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwAssetAttachmentAssetAttachmentFileNameDescription() As String
        Get
            Return ResourceManager.GetString("vwAssetAttachmentAssetAttachmentFileNameDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwAssetAttachmentAssetAttachmentIDDescription() As String
        Get
            Return ResourceManager.GetString("vwAssetAttachmentAssetAttachmentIDDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwAssetAttachmentAssetIDDescription() As String
        Get
            Return ResourceManager.GetString("vwAssetAttachmentAssetIDDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwAssetAttachmentAttachmentTypeDescriptionDescription() As String
        Get
            Return ResourceManager.GetString("vwAssetAttachmentAttachmentTypeDescriptionDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwAssetAttachmentDescription() As String
        Get
            Return ResourceManager.GetString("vwAssetAttachmentDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwAssetAttachmentintAssetIDParameter() As String
        Get
            Return ResourceManager.GetString("vwAssetAttachmentintAssetIDParameter", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwAssetAttachmentName() As String
        Get
            Return ResourceManager.GetString("vwAssetAttachmentName", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwAssetboolIsDisposedParameter() As String
        Get
            Return ResourceManager.GetString("vwAssetboolIsDisposedParameter", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwAssetCategoryAssetCategoryDescriptionDescription() As String
        Get
            Return ResourceManager.GetString("vwAssetCategoryAssetCategoryDescriptionDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwAssetCategoryAssetCategoryIDDescription() As String
        Get
            Return ResourceManager.GetString("vwAssetCategoryAssetCategoryIDDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwAssetCategoryAssetCategoryIsActiveDescription() As String
        Get
            Return ResourceManager.GetString("vwAssetCategoryAssetCategoryIsActiveDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwAssetCategoryboolIsActiveParameter() As String
        Get
            Return ResourceManager.GetString("vwAssetCategoryboolIsActiveParameter", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwAssetCategoryDescription() As String
        Get
            Return ResourceManager.GetString("vwAssetCategoryDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwAssetCategoryName() As String
        Get
            Return ResourceManager.GetString("vwAssetCategoryName", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwAssetCategorystrAssetCategoryDescriptionParameter() As String
        Get
            Return ResourceManager.GetString("vwAssetCategorystrAssetCategoryDescriptionParameter", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwAssetConditionIDDescription() As String
        Get
            Return ResourceManager.GetString("vwAssetConditionIDDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwAssetDepartmentIDDescription() As String
        Get
            Return ResourceManager.GetString("vwAssetDepartmentIDDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwAssetDescription() As String
        Get
            Return ResourceManager.GetString("vwAssetDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwAssetIsCheckedOutAssetCategoryDescriptionDescription() As String
        Get
            Return ResourceManager.GetString("vwAssetIsCheckedOutAssetCategoryDescriptionDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwAssetIsCheckedOutAssetIDDescription() As String
        Get
            Return ResourceManager.GetString("vwAssetIsCheckedOutAssetIDDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwAssetIsCheckedOutAssetIsCheckedOutDescription() As String
        Get
            Return ResourceManager.GetString("vwAssetIsCheckedOutAssetIsCheckedOutDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwAssetIsCheckedOutAssetIsDisposedDescription() As String
        Get
            Return ResourceManager.GetString("vwAssetIsCheckedOutAssetIsDisposedDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwAssetIsCheckedOutAssetNoDescription() As String
        Get
            Return ResourceManager.GetString("vwAssetIsCheckedOutAssetNoDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwAssetIsCheckedOutAssetSerialNoDescription() As String
        Get
            Return ResourceManager.GetString("vwAssetIsCheckedOutAssetSerialNoDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwAssetIsCheckedOutboolIsCheckedOutParameter() As String
        Get
            Return ResourceManager.GetString("vwAssetIsCheckedOutboolIsCheckedOutParameter", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwAssetIsCheckedOutboolIsDisposedParameter() As String
        Get
            Return ResourceManager.GetString("vwAssetIsCheckedOutboolIsDisposedParameter", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwAssetIsCheckedOutConditionDescriptionDescription() As String
        Get
            Return ResourceManager.GetString("vwAssetIsCheckedOutConditionDescriptionDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwAssetIsCheckedOutDepartmentNameDescription() As String
        Get
            Return ResourceManager.GetString("vwAssetIsCheckedOutDepartmentNameDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwAssetIsCheckedOutDescription() As String
        Get
            Return ResourceManager.GetString("vwAssetIsCheckedOutDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwAssetIsCheckedOutLocationNameDescription() As String
        Get
            Return ResourceManager.GetString("vwAssetIsCheckedOutLocationNameDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwAssetIsCheckedOutName() As String
        Get
            Return ResourceManager.GetString("vwAssetIsCheckedOutName", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwAssetIsCheckedOutSiteNameDescription() As String
        Get
            Return ResourceManager.GetString("vwAssetIsCheckedOutSiteNameDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwAssetIsCheckedOutstrAssetNoParameter() As String
        Get
            Return ResourceManager.GetString("vwAssetIsCheckedOutstrAssetNoParameter", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwAssetIsCheckedOutstrCategoryDescriptionParameter() As String
        Get
            Return ResourceManager.GetString("vwAssetIsCheckedOutstrCategoryDescriptionParameter", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwAssetIsCheckedOutstrConditionDescriptionParameter() As String
        Get
            Return ResourceManager.GetString("vwAssetIsCheckedOutstrConditionDescriptionParameter", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwAssetIsCheckedOutstrDepartmentNameParameter() As String
        Get
            Return ResourceManager.GetString("vwAssetIsCheckedOutstrDepartmentNameParameter", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwAssetIsCheckedOutstrLocationNameParameter() As String
        Get
            Return ResourceManager.GetString("vwAssetIsCheckedOutstrLocationNameParameter", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwAssetIsCheckedOutstrSerialNoParameter() As String
        Get
            Return ResourceManager.GetString("vwAssetIsCheckedOutstrSerialNoParameter", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwAssetIsCheckedOutstrSiteNameParameter() As String
        Get
            Return ResourceManager.GetString("vwAssetIsCheckedOutstrSiteNameParameter", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwAssetLocationIDDescription() As String
        Get
            Return ResourceManager.GetString("vwAssetLocationIDDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwAssetMaintenanceIDDescription() As String
        Get
            Return ResourceManager.GetString("vwAssetMaintenanceIDDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwAssetName() As String
        Get
            Return ResourceManager.GetString("vwAssetName", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwAssetSiteIDDescription() As String
        Get
            Return ResourceManager.GetString("vwAssetSiteIDDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwAssetstrAssetNoParameter() As String
        Get
            Return ResourceManager.GetString("vwAssetstrAssetNoParameter", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwAssetTypeAssetCategoryIDDescription() As String
        Get
            Return ResourceManager.GetString("vwAssetTypeAssetCategoryIDDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwAssetTypeAssetManufacturerIDDescription() As String
        Get
            Return ResourceManager.GetString("vwAssetTypeAssetManufacturerIDDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwAssetTypeAssetTypeCheckoutLengthDescription() As String
        Get
            Return ResourceManager.GetString("vwAssetTypeAssetTypeCheckoutLengthDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwAssetTypeAssetTypeDescriptionDescription() As String
        Get
            Return ResourceManager.GetString("vwAssetTypeAssetTypeDescriptionDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwAssetTypeAssetTypeHeightDescription() As String
        Get
            Return ResourceManager.GetString("vwAssetTypeAssetTypeHeightDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwAssetTypeAssetTypeIDDescription() As String
        Get
            Return ResourceManager.GetString("vwAssetTypeAssetTypeIDDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwAssetTypeAssetTypeLengthDescription() As String
        Get
            Return ResourceManager.GetString("vwAssetTypeAssetTypeLengthDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwAssetTypeAssetTypeModelDescription() As String
        Get
            Return ResourceManager.GetString("vwAssetTypeAssetTypeModelDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwAssetTypeAssetTypeNameDescription() As String
        Get
            Return ResourceManager.GetString("vwAssetTypeAssetTypeNameDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwAssetTypeAssetTypeWeightDescription() As String
        Get
            Return ResourceManager.GetString("vwAssetTypeAssetTypeWeightDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwAssetTypeAssetTypeWidthDescription() As String
        Get
            Return ResourceManager.GetString("vwAssetTypeAssetTypeWidthDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwAssetTypeCompanyIDDescription() As String
        Get
            Return ResourceManager.GetString("vwAssetTypeCompanyIDDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwAssetTypeDescription() As String
        Get
            Return ResourceManager.GetString("vwAssetTypeDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwAssetTypeMobileAssetCategoryDescriptionDescription() As String
        Get
            Return ResourceManager.GetString("vwAssetTypeMobileAssetCategoryDescriptionDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwAssetTypeMobileDescription() As String
        Get
            Return ResourceManager.GetString("vwAssetTypeMobileDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwAssetTypeMobileMobileNewAssetTypeIDDescription() As String
        Get
            Return ResourceManager.GetString("vwAssetTypeMobileMobileNewAssetTypeIDDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwAssetTypeMobileName() As String
        Get
            Return ResourceManager.GetString("vwAssetTypeMobileName", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwAssetTypeMobileNewAssetTypeBarcodeDescription() As String
        Get
            Return ResourceManager.GetString("vwAssetTypeMobileNewAssetTypeBarcodeDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwAssetTypeMobileNewAssetTypeDescriptionDescription() As String
        Get
            Return ResourceManager.GetString("vwAssetTypeMobileNewAssetTypeDescriptionDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwAssetTypeMobileNewCODurationDescription() As String
        Get
            Return ResourceManager.GetString("vwAssetTypeMobileNewCODurationDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwAssetTypeMobilestrAssetTypeDescriptionParameter() As String
        Get
            Return ResourceManager.GetString("vwAssetTypeMobilestrAssetTypeDescriptionParameter", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwAssetTypeMobilestrAssetTypeNameParameter() As String
        Get
            Return ResourceManager.GetString("vwAssetTypeMobilestrAssetTypeNameParameter", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwAssetTypeName() As String
        Get
            Return ResourceManager.GetString("vwAssetTypeName", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwAssetTypestrAssetTypeDescriptionParameter() As String
        Get
            Return ResourceManager.GetString("vwAssetTypestrAssetTypeDescriptionParameter", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwAssetTypestrAssetTypeNameParameter() As String
        Get
            Return ResourceManager.GetString("vwAssetTypestrAssetTypeNameParameter", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwAuditReportAssetNoDescription() As String
        Get
            Return ResourceManager.GetString("vwAuditReportAssetNoDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwAuditReportAssetSerialNoDescription() As String
        Get
            Return ResourceManager.GetString("vwAuditReportAssetSerialNoDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwAuditReportAssetTypeDescriptionDescription() As String
        Get
            Return ResourceManager.GetString("vwAuditReportAssetTypeDescriptionDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwAuditReportDescription() As String
        Get
            Return ResourceManager.GetString("vwAuditReportDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwAuditReportName() As String
        Get
            Return ResourceManager.GetString("vwAuditReportName", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwAuditReportTransactionDateDescription() As String
        Get
            Return ResourceManager.GetString("vwAuditReportTransactionDateDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwAuditReportTransactionTypeIDDescription() As String
        Get
            Return ResourceManager.GetString("vwAuditReportTransactionTypeIDDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwCommsAssetAssetNoDescription() As String
        Get
            Return ResourceManager.GetString("vwCommsAssetAssetNoDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwCommsAssetAssetSerialNoDescription() As String
        Get
            Return ResourceManager.GetString("vwCommsAssetAssetSerialNoDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwCommsAssetAssetTypeDescriptionDescription() As String
        Get
            Return ResourceManager.GetString("vwCommsAssetAssetTypeDescriptionDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwCommsAssetAssetTypeNameDescription() As String
        Get
            Return ResourceManager.GetString("vwCommsAssetAssetTypeNameDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwCommsAssetDepartmentCodeDescription() As String
        Get
            Return ResourceManager.GetString("vwCommsAssetDepartmentCodeDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwCommsAssetDescription() As String
        Get
            Return ResourceManager.GetString("vwCommsAssetDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwCommsAssetLocationNameDescription() As String
        Get
            Return ResourceManager.GetString("vwCommsAssetLocationNameDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwCommsAssetName() As String
        Get
            Return ResourceManager.GetString("vwCommsAssetName", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwCommsAssetSiteNameDescription() As String
        Get
            Return ResourceManager.GetString("vwCommsAssetSiteNameDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwCommsAssetstrAssetTypeCodeParameter() As String
        Get
            Return ResourceManager.GetString("vwCommsAssetstrAssetTypeCodeParameter", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwCommsAssetstrDepartmentCodeParameter() As String
        Get
            Return ResourceManager.GetString("vwCommsAssetstrDepartmentCodeParameter", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwCommsAssetstrLocationCodeParameter() As String
        Get
            Return ResourceManager.GetString("vwCommsAssetstrLocationCodeParameter", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwCommsAssetstrSiteCodeParameter() As String
        Get
            Return ResourceManager.GetString("vwCommsAssetstrSiteCodeParameter", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwCommsAssetTypeAssetCategoryIDDescription() As String
        Get
            Return ResourceManager.GetString("vwCommsAssetTypeAssetCategoryIDDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwCommsAssetTypeAssetTypeCheckoutLengthDescription() As String
        Get
            Return ResourceManager.GetString("vwCommsAssetTypeAssetTypeCheckoutLengthDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwCommsAssetTypeAssetTypeDescriptionDescription() As String
        Get
            Return ResourceManager.GetString("vwCommsAssetTypeAssetTypeDescriptionDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwCommsAssetTypeAssetTypeNameDescription() As String
        Get
            Return ResourceManager.GetString("vwCommsAssetTypeAssetTypeNameDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwCommsAssetTypeDescription() As String
        Get
            Return ResourceManager.GetString("vwCommsAssetTypeDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwCommsAssetTypeName() As String
        Get
            Return ResourceManager.GetString("vwCommsAssetTypeName", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwCommsContactsCompanyIDDescription() As String
        Get
            Return ResourceManager.GetString("vwCommsContactsCompanyIDDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwCommsContactsContactCodeDescription() As String
        Get
            Return ResourceManager.GetString("vwCommsContactsContactCodeDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwCommsContactsContactEmailDescription() As String
        Get
            Return ResourceManager.GetString("vwCommsContactsContactEmailDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwCommsContactsContactFaxDescription() As String
        Get
            Return ResourceManager.GetString("vwCommsContactsContactFaxDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwCommsContactsContactFirstNameDescription() As String
        Get
            Return ResourceManager.GetString("vwCommsContactsContactFirstNameDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwCommsContactsContactIDDescription() As String
        Get
            Return ResourceManager.GetString("vwCommsContactsContactIDDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwCommsContactsContactInitialsDescription() As String
        Get
            Return ResourceManager.GetString("vwCommsContactsContactInitialsDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwCommsContactsContactIsActiveDescription() As String
        Get
            Return ResourceManager.GetString("vwCommsContactsContactIsActiveDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwCommsContactsContactLastNameDescription() As String
        Get
            Return ResourceManager.GetString("vwCommsContactsContactLastNameDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwCommsContactsContactMobileDescription() As String
        Get
            Return ResourceManager.GetString("vwCommsContactsContactMobileDescription", resourceCulture)
        End Get
    End Property
End Class
