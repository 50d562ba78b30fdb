Partial Friend Class StringResources

    Friend Shared ReadOnly Property vwReportLocationLocationIsActiveDescription() As String
        Get
            Return ResourceManager.GetString("vwReportLocationLocationIsActiveDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwReportLocationName() As String
        Get
            Return ResourceManager.GetString("vwReportLocationName", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwReportLocationSiteDescriptionDescription() As String
        Get
            Return ResourceManager.GetString("vwReportLocationSiteDescriptionDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwReportLocationSiteIsActiveDescription() As String
        Get
            Return ResourceManager.GetString("vwReportLocationSiteIsActiveDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwReportLocationstrSiteDescriptionParameter() As String
        Get
            Return ResourceManager.GetString("vwReportLocationstrSiteDescriptionParameter", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwReportMaintenaceByAssetAssetNoDescription() As String
        Get
            Return ResourceManager.GetString("vwReportMaintenaceByAssetAssetNoDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwReportMaintenaceByAssetDescription() As String
        Get
            Return ResourceManager.GetString("vwReportMaintenaceByAssetDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwReportMaintenaceByAssetName() As String
        Get
            Return ResourceManager.GetString("vwReportMaintenaceByAssetName", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwReportMaintenaceByAssetstrAssetNoParameter() As String
        Get
            Return ResourceManager.GetString("vwReportMaintenaceByAssetstrAssetNoParameter", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwReportMaintenaceByAssetTransactionCommentsDescription() As String
        Get
            Return ResourceManager.GetString("vwReportMaintenaceByAssetTransactionCommentsDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwReportMaintenaceByAssetTransactionDateDescription() As String
        Get
            Return ResourceManager.GetString("vwReportMaintenaceByAssetTransactionDateDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwReportsEmployeeCompanyIDDescription() As String
        Get
            Return ResourceManager.GetString("vwReportsEmployeeCompanyIDDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwReportsEmployeeContactCodeDescription() As String
        Get
            Return ResourceManager.GetString("vwReportsEmployeeContactCodeDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwReportsEmployeeContactEmailDescription() As String
        Get
            Return ResourceManager.GetString("vwReportsEmployeeContactEmailDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwReportsEmployeeContactFaxDescription() As String
        Get
            Return ResourceManager.GetString("vwReportsEmployeeContactFaxDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwReportsEmployeeContactFirstNameDescription() As String
        Get
            Return ResourceManager.GetString("vwReportsEmployeeContactFirstNameDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwReportsEmployeeContactInitialsDescription() As String
        Get
            Return ResourceManager.GetString("vwReportsEmployeeContactInitialsDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwReportsEmployeeContactIsActiveDescription() As String
        Get
            Return ResourceManager.GetString("vwReportsEmployeeContactIsActiveDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwReportsEmployeeContactLastNameDescription() As String
        Get
            Return ResourceManager.GetString("vwReportsEmployeeContactLastNameDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwReportsEmployeeContactMobileDescription() As String
        Get
            Return ResourceManager.GetString("vwReportsEmployeeContactMobileDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwReportsEmployeeContactNoteDescription() As String
        Get
            Return ResourceManager.GetString("vwReportsEmployeeContactNoteDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwReportsEmployeeContactPhone1Description() As String
        Get
            Return ResourceManager.GetString("vwReportsEmployeeContactPhone1Description", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwReportsEmployeeContactPhone2Description() As String
        Get
            Return ResourceManager.GetString("vwReportsEmployeeContactPhone2Description", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwReportsEmployeeContactPositionDescription() As String
        Get
            Return ResourceManager.GetString("vwReportsEmployeeContactPositionDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwReportsEmployeeDescription() As String
        Get
            Return ResourceManager.GetString("vwReportsEmployeeDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwReportsEmployeeName() As String
        Get
            Return ResourceManager.GetString("vwReportsEmployeeName", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwReportsEmployeestrDepartmentCodeParameter() As String
        Get
            Return ResourceManager.GetString("vwReportsEmployeestrDepartmentCodeParameter", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwSaluteDescription() As String
        Get
            Return ResourceManager.GetString("vwSaluteDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwSaluteName() As String
        Get
            Return ResourceManager.GetString("vwSaluteName", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwSaluteSalutationIDDescription() As String
        Get
            Return ResourceManager.GetString("vwSaluteSalutationIDDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwSaluteSalutationNameDescription() As String
        Get
            Return ResourceManager.GetString("vwSaluteSalutationNameDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwSalutestrSaluteParameter() As String
        Get
            Return ResourceManager.GetString("vwSalutestrSaluteParameter", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwSiteDescription() As String
        Get
            Return ResourceManager.GetString("vwSiteDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwSiteName() As String
        Get
            Return ResourceManager.GetString("vwSiteName", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwSiteSiteDescriptionDescription() As String
        Get
            Return ResourceManager.GetString("vwSiteSiteDescriptionDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwSiteSiteIDDescription() As String
        Get
            Return ResourceManager.GetString("vwSiteSiteIDDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwSiteSiteNameDescription() As String
        Get
            Return ResourceManager.GetString("vwSiteSiteNameDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwSiteSiteNotesDescription() As String
        Get
            Return ResourceManager.GetString("vwSiteSiteNotesDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwSitestrSiteNameParameter() As String
        Get
            Return ResourceManager.GetString("vwSitestrSiteNameParameter", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwStatesDescription() As String
        Get
            Return ResourceManager.GetString("vwStatesDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwStatesName() As String
        Get
            Return ResourceManager.GetString("vwStatesName", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwStatesStateIDDescription() As String
        Get
            Return ResourceManager.GetString("vwStatesStateIDDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwStatesStateNameDescription() As String
        Get
            Return ResourceManager.GetString("vwStatesStateNameDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwStatesstrNameParameter() As String
        Get
            Return ResourceManager.GetString("vwStatesstrNameParameter", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwStatusDescription() As String
        Get
            Return ResourceManager.GetString("vwStatusDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwStatusName() As String
        Get
            Return ResourceManager.GetString("vwStatusName", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwStatusStatusIDDescription() As String
        Get
            Return ResourceManager.GetString("vwStatusStatusIDDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwStatusStatusNameDescription() As String
        Get
            Return ResourceManager.GetString("vwStatusStatusNameDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwStatusstrStatusParameter() As String
        Get
            Return ResourceManager.GetString("vwStatusstrStatusParameter", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwSuburbsDescription() As String
        Get
            Return ResourceManager.GetString("vwSuburbsDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwSuburbsName() As String
        Get
            Return ResourceManager.GetString("vwSuburbsName", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwSuburbsstrSuburbParameter() As String
        Get
            Return ResourceManager.GetString("vwSuburbsstrSuburbParameter", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwSuburbsSuburbIDDescription() As String
        Get
            Return ResourceManager.GetString("vwSuburbsSuburbIDDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwSuburbsSuburbNameDescription() As String
        Get
            Return ResourceManager.GetString("vwSuburbsSuburbNameDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwTransactionAllTypesAssetIDDescription() As String
        Get
            Return ResourceManager.GetString("vwTransactionAllTypesAssetIDDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwTransactionAllTypesDescription() As String
        Get
            Return ResourceManager.GetString("vwTransactionAllTypesDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwTransactionAllTypesintAssetIDParameter() As String
        Get
            Return ResourceManager.GetString("vwTransactionAllTypesintAssetIDParameter", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwTransactionAllTypesName() As String
        Get
            Return ResourceManager.GetString("vwTransactionAllTypesName", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwTransactionAllTypesReasonDescriptionDescription() As String
        Get
            Return ResourceManager.GetString("vwTransactionAllTypesReasonDescriptionDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwTransactionAllTypesTransactionCommentsDescription() As String
        Get
            Return ResourceManager.GetString("vwTransactionAllTypesTransactionCommentsDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwTransactionAllTypesTransactionDateDescription() As String
        Get
            Return ResourceManager.GetString("vwTransactionAllTypesTransactionDateDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwTransactionAllTypesTransactionLocationFromIDDescription() As String
        Get
            Return ResourceManager.GetString("vwTransactionAllTypesTransactionLocationFromIDDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwTransactionAllTypesTransactionLocationToIDDescription() As String
        Get
            Return ResourceManager.GetString("vwTransactionAllTypesTransactionLocationToIDDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwTransactionAllTypesTransactionTypeDescriptionDescription() As String
        Get
            Return ResourceManager.GetString("vwTransactionAllTypesTransactionTypeDescriptionDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwTransactionAllTypesUserNameDescription() As String
        Get
            Return ResourceManager.GetString("vwTransactionAllTypesUserNameDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwTransactionByTypeAssetIDDescription() As String
        Get
            Return ResourceManager.GetString("vwTransactionByTypeAssetIDDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwTransactionByTypeDescription() As String
        Get
            Return ResourceManager.GetString("vwTransactionByTypeDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwTransactionByTypeintAssetIDParameter() As String
        Get
            Return ResourceManager.GetString("vwTransactionByTypeintAssetIDParameter", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwTransactionByTypeintTransactionTypeIDParameter() As String
        Get
            Return ResourceManager.GetString("vwTransactionByTypeintTransactionTypeIDParameter", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwTransactionByTypeName() As String
        Get
            Return ResourceManager.GetString("vwTransactionByTypeName", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwTransactionByTypeReasonIDDescription() As String
        Get
            Return ResourceManager.GetString("vwTransactionByTypeReasonIDDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwTransactionByTypeTransactionCommentsDescription() As String
        Get
            Return ResourceManager.GetString("vwTransactionByTypeTransactionCommentsDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwTransactionByTypeTransactionDateDescription() As String
        Get
            Return ResourceManager.GetString("vwTransactionByTypeTransactionDateDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwTransactionByTypeTransactionIDDescription() As String
        Get
            Return ResourceManager.GetString("vwTransactionByTypeTransactionIDDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwTransactionByTypeTransactionLocationFromIDDescription() As String
        Get
            Return ResourceManager.GetString("vwTransactionByTypeTransactionLocationFromIDDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwTransactionByTypeTransactionLocationToIDDescription() As String
        Get
            Return ResourceManager.GetString("vwTransactionByTypeTransactionLocationToIDDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwTransactionByTypeTransactionTypeIDDescription() As String
        Get
            Return ResourceManager.GetString("vwTransactionByTypeTransactionTypeIDDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwTransactionByTypeUserNameDescription() As String
        Get
            Return ResourceManager.GetString("vwTransactionByTypeUserNameDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwTransactionTypesDescription() As String
        Get
            Return ResourceManager.GetString("vwTransactionTypesDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwTransactionTypesName() As String
        Get
            Return ResourceManager.GetString("vwTransactionTypesName", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwTransactionTypesstrTypeDescriptionParameter() As String
        Get
            Return ResourceManager.GetString("vwTransactionTypesstrTypeDescriptionParameter", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwTransactionTypesTransactionTypeDescriptionDescription() As String
        Get
            Return ResourceManager.GetString("vwTransactionTypesTransactionTypeDescriptionDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwTransactionTypesTransactionTypeIDDescription() As String
        Get
            Return ResourceManager.GetString("vwTransactionTypesTransactionTypeIDDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwTransactionTypesTransactionTypeNoDescription() As String
        Get
            Return ResourceManager.GetString("vwTransactionTypesTransactionTypeNoDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwUsersblnIsActiveParameter() As String
        Get
            Return ResourceManager.GetString("vwUsersblnIsActiveParameter", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwUsersDescription() As String
        Get
            Return ResourceManager.GetString("vwUsersDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwUsersName() As String
        Get
            Return ResourceManager.GetString("vwUsersName", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwUsersPrivilegeDescriptionDescription() As String
        Get
            Return ResourceManager.GetString("vwUsersPrivilegeDescriptionDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwUsersPrivilegeIDDescription() As String
        Get
            Return ResourceManager.GetString("vwUsersPrivilegeIDDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwUsersstrDescriptionParameter() As String
        Get
            Return ResourceManager.GetString("vwUsersstrDescriptionParameter", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwUsersstrNameParameter() As String
        Get
            Return ResourceManager.GetString("vwUsersstrNameParameter", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwUsersUserIDDescription() As String
        Get
            Return ResourceManager.GetString("vwUsersUserIDDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwUsersUserIsActiveDescription() As String
        Get
            Return ResourceManager.GetString("vwUsersUserIsActiveDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwUsersUserNameDescription() As String
        Get
            Return ResourceManager.GetString("vwUsersUserNameDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property vwUsersUserPasswordDescription() As String
        Get
            Return ResourceManager.GetString("vwUsersUserPasswordDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property xAddressesAddressIDDescription() As String
        Get
            Return ResourceManager.GetString("xAddressesAddressIDDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property xAddressesAddressLine1Description() As String
        Get
            Return ResourceManager.GetString("xAddressesAddressLine1Description", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property xAddressesAddressLine2Description() As String
        Get
            Return ResourceManager.GetString("xAddressesAddressLine2Description", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property xAddressesAddressTypeIDDescription() As String
        Get
            Return ResourceManager.GetString("xAddressesAddressTypeIDDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property xAddressesCompanyIDDescription() As String
        Get
            Return ResourceManager.GetString("xAddressesCompanyIDDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property xAddressesCountryIDDescription() As String
        Get
            Return ResourceManager.GetString("xAddressesCountryIDDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property xAddressesDescription() As String
        Get
            Return ResourceManager.GetString("xAddressesDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property xAddressesName() As String
        Get
            Return ResourceManager.GetString("xAddressesName", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property xAddressesPostcodeIDDescription() As String
        Get
            Return ResourceManager.GetString("xAddressesPostcodeIDDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property xAddressesStateIDDescription() As String
        Get
            Return ResourceManager.GetString("xAddressesStateIDDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property xAddressesSuburbIDDescription() As String
        Get
            Return ResourceManager.GetString("xAddressesSuburbIDDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property xAddressTypesAddressTypeIDDescription() As String
        Get
            Return ResourceManager.GetString("xAddressTypesAddressTypeIDDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property xAddressTypesAddressTypeNameDescription() As String
        Get
            Return ResourceManager.GetString("xAddressTypesAddressTypeNameDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property xAddressTypesAddressTypeShowDescription() As String
        Get
            Return ResourceManager.GetString("xAddressTypesAddressTypeShowDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property xAddressTypesDescription() As String
        Get
            Return ResourceManager.GetString("xAddressTypesDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property xAddressTypesName() As String
        Get
            Return ResourceManager.GetString("xAddressTypesName", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property xCompaniesCompanyABNDescription() As String
        Get
            Return ResourceManager.GetString("xCompaniesCompanyABNDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property xCompaniesCompanyCodeDescription() As String
        Get
            Return ResourceManager.GetString("xCompaniesCompanyCodeDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property xCompaniesCompanyDateDescription() As String
        Get
            Return ResourceManager.GetString("xCompaniesCompanyDateDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property xCompaniesCompanyIDDescription() As String
        Get
            Return ResourceManager.GetString("xCompaniesCompanyIDDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property xCompaniesCompanyIsActiveDescription() As String
        Get
            Return ResourceManager.GetString("xCompaniesCompanyIsActiveDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property xCompaniesCompanyNameDescription() As String
        Get
            Return ResourceManager.GetString("xCompaniesCompanyNameDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property xCompaniesCompanyNoteDescription() As String
        Get
            Return ResourceManager.GetString("xCompaniesCompanyNoteDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property xCompaniesCompanyTypeIDDescription() As String
        Get
            Return ResourceManager.GetString("xCompaniesCompanyTypeIDDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property xCompaniesCompanyWebsiteDescription() As String
        Get
            Return ResourceManager.GetString("xCompaniesCompanyWebsiteDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property xCompaniesDescription() As String
        Get
            Return ResourceManager.GetString("xCompaniesDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property xCompaniesName() As String
        Get
            Return ResourceManager.GetString("xCompaniesName", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property xCompanyTypesCompanyTypeIDDescription() As String
        Get
            Return ResourceManager.GetString("xCompanyTypesCompanyTypeIDDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property xCompanyTypesCompanyTypeNameDescription() As String
        Get
            Return ResourceManager.GetString("xCompanyTypesCompanyTypeNameDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property xCompanyTypesCompanyTypeShowDescription() As String
        Get
            Return ResourceManager.GetString("xCompanyTypesCompanyTypeShowDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property xCompanyTypesDescription() As String
        Get
            Return ResourceManager.GetString("xCompanyTypesDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property xCompanyTypesName() As String
        Get
            Return ResourceManager.GetString("xCompanyTypesName", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property xConfigurationsConfigurationKeyDescription() As String
        Get
            Return ResourceManager.GetString("xConfigurationsConfigurationKeyDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property xConfigurationsConfigurationPCDescription() As String
        Get
            Return ResourceManager.GetString("xConfigurationsConfigurationPCDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property xConfigurationsConfigurationValueDescription() As String
        Get
            Return ResourceManager.GetString("xConfigurationsConfigurationValueDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property xConfigurationsDescription() As String
        Get
            Return ResourceManager.GetString("xConfigurationsDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property xConfigurationsName() As String
        Get
            Return ResourceManager.GetString("xConfigurationsName", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property xContactAttachmentAttachmentFileNameDescription() As String
        Get
            Return ResourceManager.GetString("xContactAttachmentAttachmentFileNameDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property xContactAttachmentAttachmentIDDescription() As String
        Get
            Return ResourceManager.GetString("xContactAttachmentAttachmentIDDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property xContactAttachmentAttachmentTypeIDDescription() As String
        Get
            Return ResourceManager.GetString("xContactAttachmentAttachmentTypeIDDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property xContactAttachmentContactIDDescription() As String
        Get
            Return ResourceManager.GetString("xContactAttachmentContactIDDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property xContactAttachmentDescription() As String
        Get
            Return ResourceManager.GetString("xContactAttachmentDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property xContactAttachmentName() As String
        Get
            Return ResourceManager.GetString("xContactAttachmentName", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property xContactAttachmentTypeAttachmentTypeDescriptionDescription() As String
        Get
            Return ResourceManager.GetString("xContactAttachmentTypeAttachmentTypeDescriptionDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property xContactAttachmentTypeAttachmentTypeIDDescription() As String
        Get
            Return ResourceManager.GetString("xContactAttachmentTypeAttachmentTypeIDDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property xContactAttachmentTypeDescription() As String
        Get
            Return ResourceManager.GetString("xContactAttachmentTypeDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property xContactAttachmentTypeName() As String
        Get
            Return ResourceManager.GetString("xContactAttachmentTypeName", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property xContactsCompanyIDDescription() As String
        Get
            Return ResourceManager.GetString("xContactsCompanyIDDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property xContactsContactCodeDescription() As String
        Get
            Return ResourceManager.GetString("xContactsContactCodeDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property xContactsContactEmailDescription() As String
        Get
            Return ResourceManager.GetString("xContactsContactEmailDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property xContactsContactFaxDescription() As String
        Get
            Return ResourceManager.GetString("xContactsContactFaxDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property xContactsContactFirstNameDescription() As String
        Get
            Return ResourceManager.GetString("xContactsContactFirstNameDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property xContactsContactIDDescription() As String
        Get
            Return ResourceManager.GetString("xContactsContactIDDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property xContactsContactInitialsDescription() As String
        Get
            Return ResourceManager.GetString("xContactsContactInitialsDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property xContactsContactIsActiveDescription() As String
        Get
            Return ResourceManager.GetString("xContactsContactIsActiveDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property xContactsContactLastNameDescription() As String
        Get
            Return ResourceManager.GetString("xContactsContactLastNameDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property xContactsContactMobileDescription() As String
        Get
            Return ResourceManager.GetString("xContactsContactMobileDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property xContactsContactNoteDescription() As String
        Get
            Return ResourceManager.GetString("xContactsContactNoteDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property xContactsContactPhone1Description() As String
        Get
            Return ResourceManager.GetString("xContactsContactPhone1Description", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property xContactsContactPhone2Description() As String
        Get
            Return ResourceManager.GetString("xContactsContactPhone2Description", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property xContactsContactPictureDescription() As String
        Get
            Return ResourceManager.GetString("xContactsContactPictureDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property xContactsContactPositionDescription() As String
        Get
            Return ResourceManager.GetString("xContactsContactPositionDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property xContactsDepartmentIDDescription() As String
        Get
            Return ResourceManager.GetString("xContactsDepartmentIDDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property xContactsDescription() As String
        Get
            Return ResourceManager.GetString("xContactsDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property xContactsName() As String
        Get
            Return ResourceManager.GetString("xContactsName", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property xContactsSalutationIDDescription() As String
        Get
            Return ResourceManager.GetString("xContactsSalutationIDDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property xCountriesCountryCodeDescription() As String
        Get
            Return ResourceManager.GetString("xCountriesCountryCodeDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property xCountriesCountryIDDescription() As String
        Get
            Return ResourceManager.GetString("xCountriesCountryIDDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property xCountriesCountryNameDescription() As String
        Get
            Return ResourceManager.GetString("xCountriesCountryNameDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property xCountriesDescription() As String
        Get
            Return ResourceManager.GetString("xCountriesDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property xCountriesName() As String
        Get
            Return ResourceManager.GetString("xCountriesName", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property xDefaultsDefaultIDDescription() As String
        Get
            Return ResourceManager.GetString("xDefaultsDefaultIDDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property xDefaultsDefaultKeyDescription() As String
        Get
            Return ResourceManager.GetString("xDefaultsDefaultKeyDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property xDefaultsDefaultValueDescription() As String
        Get
            Return ResourceManager.GetString("xDefaultsDefaultValueDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property xDefaultsDescription() As String
        Get
            Return ResourceManager.GetString("xDefaultsDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property xDefaultsName() As String
        Get
            Return ResourceManager.GetString("xDefaultsName", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property xDepartmentDepartmentCodeDescription() As String
        Get
            Return ResourceManager.GetString("xDepartmentDepartmentCodeDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property xDepartmentDepartmentIDDescription() As String
        Get
            Return ResourceManager.GetString("xDepartmentDepartmentIDDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property xDepartmentDepartmentNameDescription() As String
        Get
            Return ResourceManager.GetString("xDepartmentDepartmentNameDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property xDepartmentDescription() As String
        Get
            Return ResourceManager.GetString("xDepartmentDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property xDepartmentName() As String
        Get
            Return ResourceManager.GetString("xDepartmentName", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property xErrorLoggingDescription() As String
        Get
            Return ResourceManager.GetString("xErrorLoggingDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property xErrorLoggingLogDateDescription() As String
        Get
            Return ResourceManager.GetString("xErrorLoggingLogDateDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property xErrorLoggingLogDescriptionDescription() As String
        Get
            Return ResourceManager.GetString("xErrorLoggingLogDescriptionDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property xErrorLoggingLogIdDescription() As String
        Get
            Return ResourceManager.GetString("xErrorLoggingLogIdDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property xErrorLoggingName() As String
        Get
            Return ResourceManager.GetString("xErrorLoggingName", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property xErrorLoggingUserIDDescription() As String
        Get
            Return ResourceManager.GetString("xErrorLoggingUserIDDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property xLicensesDescription() As String
        Get
            Return ResourceManager.GetString("xLicensesDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property xLicenseServerDescription() As String
        Get
            Return ResourceManager.GetString("xLicenseServerDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property xLicenseServerLicenseServerDateDescription() As String
        Get
            Return ResourceManager.GetString("xLicenseServerLicenseServerDateDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property xLicenseServerLicenseServerKeyDescription() As String
        Get
            Return ResourceManager.GetString("xLicenseServerLicenseServerKeyDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property xLicenseServerLicenseServerValueDescription() As String
        Get
            Return ResourceManager.GetString("xLicenseServerLicenseServerValueDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property xLicenseServerName() As String
        Get
            Return ResourceManager.GetString("xLicenseServerName", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property xLicensesLicenseDateDescription() As String
        Get
            Return ResourceManager.GetString("xLicensesLicenseDateDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property xLicensesLicenseKeyDescription() As String
        Get
            Return ResourceManager.GetString("xLicensesLicenseKeyDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property xLicensesLicenseValueDescription() As String
        Get
            Return ResourceManager.GetString("xLicensesLicenseValueDescription", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property xLicensesName() As String
        Get
            Return ResourceManager.GetString("xLicensesName", resourceCulture)
        End Get
    End Property
End Class
