Option Strict On
Option Explicit On


Partial Friend Class StringResources

    Friend Shared ReadOnly Property vwMaintenanceCompanyName() As String
        Get
            Return ResourceManager.GetString("vwMaintenanceCompanyName", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwMaintenanceDescription() As String
        Get
            Return ResourceManager.GetString("vwMaintenanceDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwMaintenanceintMaintenanceIDParameter() As String
        Get
            Return ResourceManager.GetString("vwMaintenanceintMaintenanceIDParameter", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwMaintenanceMaintenanceAssignedToIDDescription() As String
        Get
            Return ResourceManager.GetString("vwMaintenanceMaintenanceAssignedToIDDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwMaintenanceMaintenanceIDDescription() As String
        Get
            Return ResourceManager.GetString("vwMaintenanceMaintenanceIDDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwMaintenanceMaintenanceInstructionsDescription() As String
        Get
            Return ResourceManager.GetString("vwMaintenanceMaintenanceInstructionsDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwMaintenanceMaintenanceOccursDayOfTheWeekDescription() As String
        Get
            Return ResourceManager.GetString("vwMaintenanceMaintenanceOccursDayOfTheWeekDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwMaintenanceMaintenanceOccursDescriptionDescription() As String
        Get
            Return ResourceManager.GetString("vwMaintenanceMaintenanceOccursDescriptionDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwMaintenanceMaintenanceOccursIDDescription() As String
        Get
            Return ResourceManager.GetString("vwMaintenanceMaintenanceOccursIDDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwMaintenanceMaintenanceOccursIsActiveDescription() As String
        Get
            Return ResourceManager.GetString("vwMaintenanceMaintenanceOccursIsActiveDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwMaintenanceMaintenanceOccursNoOfDaysDescription() As String
        Get
            Return ResourceManager.GetString("vwMaintenanceMaintenanceOccursNoOfDaysDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwMaintenanceMaintenanceOccursNoOfMonthsDescription() As String
        Get
            Return ResourceManager.GetString("vwMaintenanceMaintenanceOccursNoOfMonthsDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwMaintenanceMaintenanceOccursNoOfWeeksDescription() As String
        Get
            Return ResourceManager.GetString("vwMaintenanceMaintenanceOccursNoOfWeeksDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwMaintenanceMaintenanceOccursTabSelectedDescription() As String
        Get
            Return ResourceManager.GetString("vwMaintenanceMaintenanceOccursTabSelectedDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwMaintenanceMaintenanceOccursUseMonthMethod1Description() As String
        Get
            Return ResourceManager.GetString("vwMaintenanceMaintenanceOccursUseMonthMethod1Description", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwMaintenanceMaintenanceStartDateDescription() As String
        Get
            Return ResourceManager.GetString("vwMaintenanceMaintenanceStartDateDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwMaintenanceMaintenanceWarrantyBeginsDescription() As String
        Get
            Return ResourceManager.GetString("vwMaintenanceMaintenanceWarrantyBeginsDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwMaintenanceMaintenanceWarrantyEndsDescription() As String
        Get
            Return ResourceManager.GetString("vwMaintenanceMaintenanceWarrantyEndsDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwMaintenanceMaintenanceWarrantyProviderDescription() As String
        Get
            Return ResourceManager.GetString("vwMaintenanceMaintenanceWarrantyProviderDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwMaintenanceName() As String
        Get
            Return ResourceManager.GetString("vwMaintenanceName", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwMaintenanceOccursDescription() As String
        Get
            Return ResourceManager.GetString("vwMaintenanceOccursDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwMaintenanceOccursMaintenanceOccursDayOfTheWeekDescription() As String
        Get
            Return ResourceManager.GetString("vwMaintenanceOccursMaintenanceOccursDayOfTheWeekDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwMaintenanceOccursMaintenanceOccursDescriptionDescription() As String
        Get
            Return ResourceManager.GetString("vwMaintenanceOccursMaintenanceOccursDescriptionDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwMaintenanceOccursMaintenanceOccursIDDescription() As String
        Get
            Return ResourceManager.GetString("vwMaintenanceOccursMaintenanceOccursIDDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwMaintenanceOccursMaintenanceOccursNoOfDaysDescription() As String
        Get
            Return ResourceManager.GetString("vwMaintenanceOccursMaintenanceOccursNoOfDaysDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwMaintenanceOccursMaintenanceOccursNoOfMonthsDescription() As String
        Get
            Return ResourceManager.GetString("vwMaintenanceOccursMaintenanceOccursNoOfMonthsDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwMaintenanceOccursMaintenanceOccursNoOfWeeksDescription() As String
        Get
            Return ResourceManager.GetString("vwMaintenanceOccursMaintenanceOccursNoOfWeeksDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwMaintenanceOccursName() As String
        Get
            Return ResourceManager.GetString("vwMaintenanceOccursName", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwMaintenanceOccursstrDescriptionParameter() As String
        Get
            Return ResourceManager.GetString("vwMaintenanceOccursstrDescriptionParameter", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwMaintenanceOverdueAssetCategoryDescriptionDescription() As String
        Get
            Return ResourceManager.GetString("vwMaintenanceOverdueAssetCategoryDescriptionDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwMaintenanceOverdueAssetDueBackDateDescription() As String
        Get
            Return ResourceManager.GetString("vwMaintenanceOverdueAssetDueBackDateDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwMaintenanceOverdueAssetIDDescription() As String
        Get
            Return ResourceManager.GetString("vwMaintenanceOverdueAssetIDDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwMaintenanceOverdueAssetIsCheckedOutDescription() As String
        Get
            Return ResourceManager.GetString("vwMaintenanceOverdueAssetIsCheckedOutDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwMaintenanceOverdueAssetIsDisposedDescription() As String
        Get
            Return ResourceManager.GetString("vwMaintenanceOverdueAssetIsDisposedDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwMaintenanceOverdueAssetNoDescription() As String
        Get
            Return ResourceManager.GetString("vwMaintenanceOverdueAssetNoDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwMaintenanceOverdueAssetSerialNoDescription() As String
        Get
            Return ResourceManager.GetString("vwMaintenanceOverdueAssetSerialNoDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwMaintenanceOverdueAssetTypeNameDescription() As String
        Get
            Return ResourceManager.GetString("vwMaintenanceOverdueAssetTypeNameDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwMaintenanceOverdueConditionDescriptionDescription() As String
        Get
            Return ResourceManager.GetString("vwMaintenanceOverdueConditionDescriptionDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwMaintenanceOverdueDepartmentNameDescription() As String
        Get
            Return ResourceManager.GetString("vwMaintenanceOverdueDepartmentNameDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwMaintenanceOverdueDescription() As String
        Get
            Return ResourceManager.GetString("vwMaintenanceOverdueDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwMaintenanceOverdueLocationNameDescription() As String
        Get
            Return ResourceManager.GetString("vwMaintenanceOverdueLocationNameDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwMaintenanceOverdueName() As String
        Get
            Return ResourceManager.GetString("vwMaintenanceOverdueName", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwMaintenanceOverdueSiteNameDescription() As String
        Get
            Return ResourceManager.GetString("vwMaintenanceOverdueSiteNameDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwMaintenanceReportAssetIsDisposedDescription() As String
        Get
            Return ResourceManager.GetString("vwMaintenanceReportAssetIsDisposedDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwMaintenanceReportAssetIsMaintainedDescription() As String
        Get
            Return ResourceManager.GetString("vwMaintenanceReportAssetIsMaintainedDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwMaintenanceReportAssetNextMaintenanceDescription() As String
        Get
            Return ResourceManager.GetString("vwMaintenanceReportAssetNextMaintenanceDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwMaintenanceReportAssetNoDescription() As String
        Get
            Return ResourceManager.GetString("vwMaintenanceReportAssetNoDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwMaintenanceReportAssetSerialNoDescription() As String
        Get
            Return ResourceManager.GetString("vwMaintenanceReportAssetSerialNoDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwMaintenanceReportAssetTypeDescriptionDescription() As String
        Get
            Return ResourceManager.GetString("vwMaintenanceReportAssetTypeDescriptionDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwMaintenanceReportConditionDescriptionDescription() As String
        Get
            Return ResourceManager.GetString("vwMaintenanceReportConditionDescriptionDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwMaintenanceReportDescription() As String
        Get
            Return ResourceManager.GetString("vwMaintenanceReportDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwMaintenanceReportName() As String
        Get
            Return ResourceManager.GetString("vwMaintenanceReportName", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwMissingStockByLocationAssetCategoryDescriptionDescription() As String
        Get
            Return ResourceManager.GetString("vwMissingStockByLocationAssetCategoryDescriptionDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwMissingStockByLocationAssetIDDescription() As String
        Get
            Return ResourceManager.GetString("vwMissingStockByLocationAssetIDDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwMissingStockByLocationAssetNoDescription() As String
        Get
            Return ResourceManager.GetString("vwMissingStockByLocationAssetNoDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwMissingStockByLocationAssetSerialNoDescription() As String
        Get
            Return ResourceManager.GetString("vwMissingStockByLocationAssetSerialNoDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwMissingStockByLocationAssetTypeNameDescription() As String
        Get
            Return ResourceManager.GetString("vwMissingStockByLocationAssetTypeNameDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwMissingStockByLocationDepartmentNameDescription() As String
        Get
            Return ResourceManager.GetString("vwMissingStockByLocationDepartmentNameDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwMissingStockByLocationDescription() As String
        Get
            Return ResourceManager.GetString("vwMissingStockByLocationDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwMissingStockByLocationintLocationIDParameter() As String
        Get
            Return ResourceManager.GetString("vwMissingStockByLocationintLocationIDParameter", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwMissingStockByLocationLocationNameDescription() As String
        Get
            Return ResourceManager.GetString("vwMissingStockByLocationLocationNameDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwMissingStockByLocationMissingStockIDDescription() As String
        Get
            Return ResourceManager.GetString("vwMissingStockByLocationMissingStockIDDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwMissingStockByLocationMissingStockLocationIDDescription() As String
        Get
            Return ResourceManager.GetString("vwMissingStockByLocationMissingStockLocationIDDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwMissingStockByLocationName() As String
        Get
            Return ResourceManager.GetString("vwMissingStockByLocationName", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwMissingStockByLocationSiteNameDescription() As String
        Get
            Return ResourceManager.GetString("vwMissingStockByLocationSiteNameDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwMobileAssetDescription() As String
        Get
            Return ResourceManager.GetString("vwMobileAssetDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwMobileAssetMobileNewAssetIDDescription() As String
        Get
            Return ResourceManager.GetString("vwMobileAssetMobileNewAssetIDDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwMobileAssetName() As String
        Get
            Return ResourceManager.GetString("vwMobileAssetName", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwMobileAssetNewAssetDepartmentCodeDescription() As String
        Get
            Return ResourceManager.GetString("vwMobileAssetNewAssetDepartmentCodeDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwMobileAssetNewAssetDescriptionDescription() As String
        Get
            Return ResourceManager.GetString("vwMobileAssetNewAssetDescriptionDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwMobileAssetNewAssetLocationCodeDescription() As String
        Get
            Return ResourceManager.GetString("vwMobileAssetNewAssetLocationCodeDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwMobileAssetNewAssetNoDescription() As String
        Get
            Return ResourceManager.GetString("vwMobileAssetNewAssetNoDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwMobileAssetNewAssetSerialNoDescription() As String
        Get
            Return ResourceManager.GetString("vwMobileAssetNewAssetSerialNoDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwMobileAssetNewAssetSiteBarcodeDescription() As String
        Get
            Return ResourceManager.GetString("vwMobileAssetNewAssetSiteBarcodeDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwMobileAssetNewAssetTypeCodeDescription() As String
        Get
            Return ResourceManager.GetString("vwMobileAssetNewAssetTypeCodeDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwMobileAssetstrAssetNoParameter() As String
        Get
            Return ResourceManager.GetString("vwMobileAssetstrAssetNoParameter", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwMobileMoveDescription() As String
        Get
            Return ResourceManager.GetString("vwMobileMoveDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwMobileMoveeaMobileMoveAssetNoDescription() As String
        Get
            Return ResourceManager.GetString("vwMobileMoveeaMobileMoveAssetNoDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwMobileMoveeaMobileMoveIDDescription() As String
        Get
            Return ResourceManager.GetString("vwMobileMoveeaMobileMoveIDDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwMobileMoveeaMobileMoveLocationCodeDescription() As String
        Get
            Return ResourceManager.GetString("vwMobileMoveeaMobileMoveLocationCodeDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwMobileMoveeaMobileMoveSiteCodeDescription() As String
        Get
            Return ResourceManager.GetString("vwMobileMoveeaMobileMoveSiteCodeDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwMobileMoveName() As String
        Get
            Return ResourceManager.GetString("vwMobileMoveName", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwMobileMovestrAssetNoParameter() As String
        Get
            Return ResourceManager.GetString("vwMobileMovestrAssetNoParameter", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwNonEmployeeContactsCompanyIDDescription() As String
        Get
            Return ResourceManager.GetString("vwNonEmployeeContactsCompanyIDDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwNonEmployeeContactsContactCodeDescription() As String
        Get
            Return ResourceManager.GetString("vwNonEmployeeContactsContactCodeDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwNonEmployeeContactsContactEmailDescription() As String
        Get
            Return ResourceManager.GetString("vwNonEmployeeContactsContactEmailDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwNonEmployeeContactsContactFaxDescription() As String
        Get
            Return ResourceManager.GetString("vwNonEmployeeContactsContactFaxDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwNonEmployeeContactsContactFirstNameDescription() As String
        Get
            Return ResourceManager.GetString("vwNonEmployeeContactsContactFirstNameDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwNonEmployeeContactsContactIDDescription() As String
        Get
            Return ResourceManager.GetString("vwNonEmployeeContactsContactIDDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwNonEmployeeContactsContactInitialsDescription() As String
        Get
            Return ResourceManager.GetString("vwNonEmployeeContactsContactInitialsDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwNonEmployeeContactsContactIsActiveDescription() As String
        Get
            Return ResourceManager.GetString("vwNonEmployeeContactsContactIsActiveDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwNonEmployeeContactsContactLastNameDescription() As String
        Get
            Return ResourceManager.GetString("vwNonEmployeeContactsContactLastNameDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwNonEmployeeContactsContactMobileDescription() As String
        Get
            Return ResourceManager.GetString("vwNonEmployeeContactsContactMobileDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwNonEmployeeContactsContactNoteDescription() As String
        Get
            Return ResourceManager.GetString("vwNonEmployeeContactsContactNoteDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwNonEmployeeContactsContactPhone1Description() As String
        Get
            Return ResourceManager.GetString("vwNonEmployeeContactsContactPhone1Description", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwNonEmployeeContactsContactPhone2Description() As String
        Get
            Return ResourceManager.GetString("vwNonEmployeeContactsContactPhone2Description", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwNonEmployeeContactsContactPositionDescription() As String
        Get
            Return ResourceManager.GetString("vwNonEmployeeContactsContactPositionDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwNonEmployeeContactsDepartmentIDDescription() As String
        Get
            Return ResourceManager.GetString("vwNonEmployeeContactsDepartmentIDDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwNonEmployeeContactsDescription() As String
        Get
            Return ResourceManager.GetString("vwNonEmployeeContactsDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwNonEmployeeContactsintCompanyIDParameter() As String
        Get
            Return ResourceManager.GetString("vwNonEmployeeContactsintCompanyIDParameter", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwNonEmployeeContactsName() As String
        Get
            Return ResourceManager.GetString("vwNonEmployeeContactsName", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwNonEmployeeContactsSalutationNameDescription() As String
        Get
            Return ResourceManager.GetString("vwNonEmployeeContactsSalutationNameDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwPostcodesDescription() As String
        Get
            Return ResourceManager.GetString("vwPostcodesDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwPostcodesName() As String
        Get
            Return ResourceManager.GetString("vwPostcodesName", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwPostcodesPostcodeIDDescription() As String
        Get
            Return ResourceManager.GetString("vwPostcodesPostcodeIDDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwPostcodesPostcodeNumberDescription() As String
        Get
            Return ResourceManager.GetString("vwPostcodesPostcodeNumberDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwPostcodesstrPostcodeNumberParameter() As String
        Get
            Return ResourceManager.GetString("vwPostcodesstrPostcodeNumberParameter", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwReasonDescription() As String
        Get
            Return ResourceManager.GetString("vwReasonDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwReasonName() As String
        Get
            Return ResourceManager.GetString("vwReasonName", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwReasonReasonDescriptionDescription() As String
        Get
            Return ResourceManager.GetString("vwReasonReasonDescriptionDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwReasonReasonIDDescription() As String
        Get
            Return ResourceManager.GetString("vwReasonReasonIDDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwReasonReasonNoDescription() As String
        Get
            Return ResourceManager.GetString("vwReasonReasonNoDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwReasonstrReasonDescriptionParameter() As String
        Get
            Return ResourceManager.GetString("vwReasonstrReasonDescriptionParameter", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwReportAssetTypesAssetTypeDescriptionDescription() As String
        Get
            Return ResourceManager.GetString("vwReportAssetTypesAssetTypeDescriptionDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwReportAssetTypesAssetTypeIsActiveDescription() As String
        Get
            Return ResourceManager.GetString("vwReportAssetTypesAssetTypeIsActiveDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwReportAssetTypesAssetTypeNameDescription() As String
        Get
            Return ResourceManager.GetString("vwReportAssetTypesAssetTypeNameDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwReportAssetTypesCompanyNameDescription() As String
        Get
            Return ResourceManager.GetString("vwReportAssetTypesCompanyNameDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwReportAssetTypesDescription() As String
        Get
            Return ResourceManager.GetString("vwReportAssetTypesDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwReportAssetTypesName() As String
        Get
            Return ResourceManager.GetString("vwReportAssetTypesName", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwReportAssetTypesstrSupplierNameParameter() As String
        Get
            Return ResourceManager.GetString("vwReportAssetTypesstrSupplierNameParameter", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwReportAuditByAssetAssetNoDescription() As String
        Get
            Return ResourceManager.GetString("vwReportAuditByAssetAssetNoDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwReportAuditByAssetDescription() As String
        Get
            Return ResourceManager.GetString("vwReportAuditByAssetDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwReportAuditByAssetName() As String
        Get
            Return ResourceManager.GetString("vwReportAuditByAssetName", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwReportAuditByAssetstrAssetNoParameter() As String
        Get
            Return ResourceManager.GetString("vwReportAuditByAssetstrAssetNoParameter", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwReportAuditByAssetTransactionCommentsDescription() As String
        Get
            Return ResourceManager.GetString("vwReportAuditByAssetTransactionCommentsDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwReportAuditByAssetTransactionDateDescription() As String
        Get
            Return ResourceManager.GetString("vwReportAuditByAssetTransactionDateDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwReportAuditBySiteAndLocationAssetNoDescription() As String
        Get
            Return ResourceManager.GetString("vwReportAuditBySiteAndLocationAssetNoDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwReportAuditBySiteAndLocationDescription() As String
        Get
            Return ResourceManager.GetString("vwReportAuditBySiteAndLocationDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwReportAuditBySiteAndLocationName() As String
        Get
            Return ResourceManager.GetString("vwReportAuditBySiteAndLocationName", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwReportAuditBySiteAndLocationstrLocationNameParameter() As String
        Get
            Return ResourceManager.GetString("vwReportAuditBySiteAndLocationstrLocationNameParameter", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwReportAuditBySiteAndLocationstrSiteNameParameter() As String
        Get
            Return ResourceManager.GetString("vwReportAuditBySiteAndLocationstrSiteNameParameter", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwReportAuditBySiteAndLocationTransactionCommentsDescription() As String
        Get
            Return ResourceManager.GetString("vwReportAuditBySiteAndLocationTransactionCommentsDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwReportAuditBySiteAndLocationTransactionDateDescription() As String
        Get
            Return ResourceManager.GetString("vwReportAuditBySiteAndLocationTransactionDateDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwReportAuditBySiteAndLocationUserNameDescription() As String
        Get
            Return ResourceManager.GetString("vwReportAuditBySiteAndLocationUserNameDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwReportCheckOutCompanyContactIDDescription() As String
        Get
            Return ResourceManager.GetString("vwReportCheckOutCompanyContactIDDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwReportCheckOutCompanyDescription() As String
        Get
            Return ResourceManager.GetString("vwReportCheckOutCompanyDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwReportCheckOutCompanyName() As String
        Get
            Return ResourceManager.GetString("vwReportCheckOutCompanyName", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwReportCheckOutCompanystrNameParameter() As String
        Get
            Return ResourceManager.GetString("vwReportCheckOutCompanystrNameParameter", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwReportCheckOutCompanyTransactionCommentsDescription() As String
        Get
            Return ResourceManager.GetString("vwReportCheckOutCompanyTransactionCommentsDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwReportCheckOutCompanyTransactionDateDescription() As String
        Get
            Return ResourceManager.GetString("vwReportCheckOutCompanyTransactionDateDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwReportCheckOutEmployeeAssetDueBackDateDescription() As String
        Get
            Return ResourceManager.GetString("vwReportCheckOutEmployeeAssetDueBackDateDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwReportCheckOutEmployeeAssetNoDescription() As String
        Get
            Return ResourceManager.GetString("vwReportCheckOutEmployeeAssetNoDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwReportCheckOutEmployeeAssetTypeDescriptionDescription() As String
        Get
            Return ResourceManager.GetString("vwReportCheckOutEmployeeAssetTypeDescriptionDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwReportCheckOutEmployeeDescription() As String
        Get
            Return ResourceManager.GetString("vwReportCheckOutEmployeeDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwReportCheckOutEmployeeName() As String
        Get
            Return ResourceManager.GetString("vwReportCheckOutEmployeeName", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwReportCheckOutEmployeeTransactionCommentsDescription() As String
        Get
            Return ResourceManager.GetString("vwReportCheckOutEmployeeTransactionCommentsDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwReportCheckOutEmployeeTransactionDateDescription() As String
        Get
            Return ResourceManager.GetString("vwReportCheckOutEmployeeTransactionDateDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwReportCustomersAddressLine1Description() As String
        Get
            Return ResourceManager.GetString("vwReportCustomersAddressLine1Description", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwReportCustomersAddressLine2Description() As String
        Get
            Return ResourceManager.GetString("vwReportCustomersAddressLine2Description", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwReportCustomersCompanyABNDescription() As String
        Get
            Return ResourceManager.GetString("vwReportCustomersCompanyABNDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwReportCustomersCompanyCodeDescription() As String
        Get
            Return ResourceManager.GetString("vwReportCustomersCompanyCodeDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwReportCustomersCompanyDateDescription() As String
        Get
            Return ResourceManager.GetString("vwReportCustomersCompanyDateDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwReportCustomersCompanyIDDescription() As String
        Get
            Return ResourceManager.GetString("vwReportCustomersCompanyIDDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwReportCustomersCompanyIsActiveDescription() As String
        Get
            Return ResourceManager.GetString("vwReportCustomersCompanyIsActiveDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwReportCustomersCompanyNameDescription() As String
        Get
            Return ResourceManager.GetString("vwReportCustomersCompanyNameDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwReportCustomersCompanyNoteDescription() As String
        Get
            Return ResourceManager.GetString("vwReportCustomersCompanyNoteDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwReportCustomersCompanyTypeNameDescription() As String
        Get
            Return ResourceManager.GetString("vwReportCustomersCompanyTypeNameDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwReportCustomersCompanyWebsiteDescription() As String
        Get
            Return ResourceManager.GetString("vwReportCustomersCompanyWebsiteDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwReportCustomersCountryNameDescription() As String
        Get
            Return ResourceManager.GetString("vwReportCustomersCountryNameDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwReportCustomersDescription() As String
        Get
            Return ResourceManager.GetString("vwReportCustomersDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwReportCustomersName() As String
        Get
            Return ResourceManager.GetString("vwReportCustomersName", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwReportCustomersPostcodeNumberDescription() As String
        Get
            Return ResourceManager.GetString("vwReportCustomersPostcodeNumberDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwReportCustomersStateNameDescription() As String
        Get
            Return ResourceManager.GetString("vwReportCustomersStateNameDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwReportCustomersstrCompanyNameParameter() As String
        Get
            Return ResourceManager.GetString("vwReportCustomersstrCompanyNameParameter", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwReportCustomersSuburbNameDescription() As String
        Get
            Return ResourceManager.GetString("vwReportCustomersSuburbNameDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwReportLocationDescription() As String
        Get
            Return ResourceManager.GetString("vwReportLocationDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwReportLocationLocationDescriptionDescription() As String
        Get
            Return ResourceManager.GetString("vwReportLocationLocationDescriptionDescription", resourceCulture)
        End Get
    End Property

End Class
