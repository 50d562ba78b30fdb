<Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "2.0.0.0"),  _
 Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
Partial Friend Class StringResources
    
    Private Shared resourceMan As Global.System.Resources.ResourceManager
    
    Private Shared resourceCulture As Global.System.Globalization.CultureInfo
    
    <Global.System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1811:AvoidUncalledPrivateCode")>  _
    Friend Sub New()
        MyBase.New
    End Sub
    
    '''<summary>
    '''  Returns the cached ResourceManager instance used by this class.
    '''</summary>
    <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Friend Shared ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
        Get
            If Object.ReferenceEquals(resourceMan, Nothing) Then
                Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("StringResources", GetType(StringResources).Assembly)
                resourceMan = temp
            End If
            Return resourceMan
        End Get
    End Property
    
    '''<summary>
    '''  Overrides the current thread's CurrentUICulture property for all
    '''  resource lookups using this strongly typed resource class.
    '''</summary>
    <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Friend Shared Property Culture() As Global.System.Globalization.CultureInfo
        Get
            Return resourceCulture
        End Get
        Set
            resourceCulture = value
        End Set
    End Property
    
    Friend Shared ReadOnly Property eaAssetAssetAdditionalInfoDescription() As String
        Get
            Return ResourceManager.GetString("eaAssetAssetAdditionalInfoDescription", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property eaAssetAssetDueBackDateDescription() As String
        Get
            Return ResourceManager.GetString("eaAssetAssetDueBackDateDescription", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property eaAssetAssetIDDescription() As String
        Get
            Return ResourceManager.GetString("eaAssetAssetIDDescription", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property eaAssetAssetIsCheckedOutDescription() As String
        Get
            Return ResourceManager.GetString("eaAssetAssetIsCheckedOutDescription", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property eaAssetAssetIsDisposedDescription() As String
        Get
            Return ResourceManager.GetString("eaAssetAssetIsDisposedDescription", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property eaAssetAssetIsMaintainedDescription() As String
        Get
            Return ResourceManager.GetString("eaAssetAssetIsMaintainedDescription", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property eaAssetAssetNextMaintenanceDescription() As String
        Get
            Return ResourceManager.GetString("eaAssetAssetNextMaintenanceDescription", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property eaAssetAssetNoDescription() As String
        Get
            Return ResourceManager.GetString("eaAssetAssetNoDescription", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property eaAssetAssetPictureDescription() As String
        Get
            Return ResourceManager.GetString("eaAssetAssetPictureDescription", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property eaAssetAssetSerialNoDescription() As String
        Get
            Return ResourceManager.GetString("eaAssetAssetSerialNoDescription", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property eaAssetAssetTypeIDDescription() As String
        Get
            Return ResourceManager.GetString("eaAssetAssetTypeIDDescription", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property eaAssetAssetUserDefined10Description() As String
        Get
            Return ResourceManager.GetString("eaAssetAssetUserDefined10Description", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property eaAssetAssetUserDefined11Description() As String
        Get
            Return ResourceManager.GetString("eaAssetAssetUserDefined11Description", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property eaAssetAssetUserDefined12Description() As String
        Get
            Return ResourceManager.GetString("eaAssetAssetUserDefined12Description", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property eaAssetAssetUserDefined13Description() As String
        Get
            Return ResourceManager.GetString("eaAssetAssetUserDefined13Description", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property eaAssetAssetUserDefined14Description() As String
        Get
            Return ResourceManager.GetString("eaAssetAssetUserDefined14Description", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property eaAssetAssetUserDefined15Description() As String
        Get
            Return ResourceManager.GetString("eaAssetAssetUserDefined15Description", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property eaAssetAssetUserDefined1Description() As String
        Get
            Return ResourceManager.GetString("eaAssetAssetUserDefined1Description", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property eaAssetAssetUserDefined2Description() As String
        Get
            Return ResourceManager.GetString("eaAssetAssetUserDefined2Description", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property eaAssetAssetUserDefined3Description() As String
        Get
            Return ResourceManager.GetString("eaAssetAssetUserDefined3Description", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property eaAssetAssetUserDefined4Description() As String
        Get
            Return ResourceManager.GetString("eaAssetAssetUserDefined4Description", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property eaAssetAssetUserDefined5Description() As String
        Get
            Return ResourceManager.GetString("eaAssetAssetUserDefined5Description", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property eaAssetAssetUserDefined6Description() As String
        Get
            Return ResourceManager.GetString("eaAssetAssetUserDefined6Description", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property eaAssetAssetUserDefined7Description() As String
        Get
            Return ResourceManager.GetString("eaAssetAssetUserDefined7Description", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property eaAssetAssetUserDefined8Description() As String
        Get
            Return ResourceManager.GetString("eaAssetAssetUserDefined8Description", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property eaAssetAssetUserDefined9Description() As String
        Get
            Return ResourceManager.GetString("eaAssetAssetUserDefined9Description", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property eaAssetAttachmentAssetAttachmentFileNameDescription() As String
        Get
            Return ResourceManager.GetString("eaAssetAttachmentAssetAttachmentFileNameDescription", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property eaAssetAttachmentAssetAttachmentIDDescription() As String
        Get
            Return ResourceManager.GetString("eaAssetAttachmentAssetAttachmentIDDescription", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property eaAssetAttachmentAssetIDDescription() As String
        Get
            Return ResourceManager.GetString("eaAssetAttachmentAssetIDDescription", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property eaAssetAttachmentAttachmentTypeIDDescription() As String
        Get
            Return ResourceManager.GetString("eaAssetAttachmentAttachmentTypeIDDescription", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property eaAssetAttachmentDescription() As String
        Get
            Return ResourceManager.GetString("eaAssetAttachmentDescription", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property eaAssetAttachmentName() As String
        Get
            Return ResourceManager.GetString("eaAssetAttachmentName", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property eaAssetBlock() As String
        Get
            Return ResourceManager.GetString("eaAssetBlock", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property eaAssetCategoryAssetCategoryDescriptionDescription() As String
        Get
            Return ResourceManager.GetString("eaAssetCategoryAssetCategoryDescriptionDescription", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property eaAssetCategoryAssetCategoryIDDescription() As String
        Get
            Return ResourceManager.GetString("eaAssetCategoryAssetCategoryIDDescription", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property eaAssetCategoryAssetCategoryIsActiveDescription() As String
        Get
            Return ResourceManager.GetString("eaAssetCategoryAssetCategoryIsActiveDescription", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property eaAssetCategoryDescription() As String
        Get
            Return ResourceManager.GetString("eaAssetCategoryDescription", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property eaAssetCategoryName() As String
        Get
            Return ResourceManager.GetString("eaAssetCategoryName", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property eaAssetConditionIDDescription() As String
        Get
            Return ResourceManager.GetString("eaAssetConditionIDDescription", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property eaAssetDepartmentIDDescription() As String
        Get
            Return ResourceManager.GetString("eaAssetDepartmentIDDescription", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property eaAssetDescription() As String
        Get
            Return ResourceManager.GetString("eaAssetDescription", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property eaAssetLocationIDDescription() As String
        Get
            Return ResourceManager.GetString("eaAssetLocationIDDescription", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property eaAssetMaintenanceIDDescription() As String
        Get
            Return ResourceManager.GetString("eaAssetMaintenanceIDDescription", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property eaAssetName() As String
        Get
            Return ResourceManager.GetString("eaAssetName", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property eaAssetSiteIDDescription() As String
        Get
            Return ResourceManager.GetString("eaAssetSiteIDDescription", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property eaAssetTypeAssetCategoryIDDescription() As String
        Get
            Return ResourceManager.GetString("eaAssetTypeAssetCategoryIDDescription", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property eaAssetTypeAssetManufacturerIDDescription() As String
        Get
            Return ResourceManager.GetString("eaAssetTypeAssetManufacturerIDDescription", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property eaAssetTypeAssetTypeCheckoutLengthDescription() As String
        Get
            Return ResourceManager.GetString("eaAssetTypeAssetTypeCheckoutLengthDescription", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property eaAssetTypeAssetTypeDescriptionDescription() As String
        Get
            Return ResourceManager.GetString("eaAssetTypeAssetTypeDescriptionDescription", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property eaAssetTypeAssetTypeHeightDescription() As String
        Get
            Return ResourceManager.GetString("eaAssetTypeAssetTypeHeightDescription", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property eaAssetTypeAssetTypeIDDescription() As String
        Get
            Return ResourceManager.GetString("eaAssetTypeAssetTypeIDDescription", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property eaAssetTypeAssetTypeIsActiveDescription() As String
        Get
            Return ResourceManager.GetString("eaAssetTypeAssetTypeIsActiveDescription", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property eaAssetTypeAssetTypeLengthDescription() As String
        Get
            Return ResourceManager.GetString("eaAssetTypeAssetTypeLengthDescription", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property eaAssetTypeAssetTypeModelDescription() As String
        Get
            Return ResourceManager.GetString("eaAssetTypeAssetTypeModelDescription", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property eaAssetTypeAssetTypeNameDescription() As String
        Get
            Return ResourceManager.GetString("eaAssetTypeAssetTypeNameDescription", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property eaAssetTypeAssetTypeWeightDescription() As String
        Get
            Return ResourceManager.GetString("eaAssetTypeAssetTypeWeightDescription", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property eaAssetTypeAssetTypeWidthDescription() As String
        Get
            Return ResourceManager.GetString("eaAssetTypeAssetTypeWidthDescription", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property eaAssetTypeCompanyIDDescription() As String
        Get
            Return ResourceManager.GetString("eaAssetTypeCompanyIDDescription", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property eaAssetTypeDescription() As String
        Get
            Return ResourceManager.GetString("eaAssetTypeDescription", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property eaAssetTypeName() As String
        Get
            Return ResourceManager.GetString("eaAssetTypeName", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property eaConditionConditionDescriptionDescription() As String
        Get
            Return ResourceManager.GetString("eaConditionConditionDescriptionDescription", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property eaConditionConditionIDDescription() As String
        Get
            Return ResourceManager.GetString("eaConditionConditionIDDescription", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property eaConditionConditionIsActiveDescription() As String
        Get
            Return ResourceManager.GetString("eaConditionConditionIsActiveDescription", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property eaConditionDescription() As String
        Get
            Return ResourceManager.GetString("eaConditionDescription", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property eaConditionName() As String
        Get
            Return ResourceManager.GetString("eaConditionName", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property eaDepreciationAssetIDDescription() As String
        Get
            Return ResourceManager.GetString("eaDepreciationAssetIDDescription", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property eaDepreciationClassDepreciationClassIDDescription() As String
        Get
            Return ResourceManager.GetString("eaDepreciationClassDepreciationClassIDDescription", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property eaDepreciationClassDepreciationClassMethodIDDescription() As String
        Get
            Return ResourceManager.GetString("eaDepreciationClassDepreciationClassMethodIDDescription", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property eaDepreciationClassDepreciationClassMonthsDescription() As String
        Get
            Return ResourceManager.GetString("eaDepreciationClassDepreciationClassMonthsDescription", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property eaDepreciationClassDepreciationClassNameDescription() As String
        Get
            Return ResourceManager.GetString("eaDepreciationClassDepreciationClassNameDescription", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property eaDepreciationClassDepreciationClassPercentageDescription() As String
        Get
            Return ResourceManager.GetString("eaDepreciationClassDepreciationClassPercentageDescription", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property eaDepreciationClassDepreciationClassYearsDescription() As String
        Get
            Return ResourceManager.GetString("eaDepreciationClassDepreciationClassYearsDescription", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property eaDepreciationClassDescription() As String
        Get
            Return ResourceManager.GetString("eaDepreciationClassDescription", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property eaDepreciationClassMethodDepreciationClassMethodDescriptionDescription() As String
        Get
            Return ResourceManager.GetString("eaDepreciationClassMethodDepreciationClassMethodDescriptionDescription", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property eaDepreciationClassMethodDepreciationClassMethodIDDescription() As String
        Get
            Return ResourceManager.GetString("eaDepreciationClassMethodDepreciationClassMethodIDDescription", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property eaDepreciationClassMethodDescription() As String
        Get
            Return ResourceManager.GetString("eaDepreciationClassMethodDescription", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property eaDepreciationClassMethodName() As String
        Get
            Return ResourceManager.GetString("eaDepreciationClassMethodName", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property eaDepreciationClassName() As String
        Get
            Return ResourceManager.GetString("eaDepreciationClassName", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property eaDepreciationDepreciationBeginDateDescription() As String
        Get
            Return ResourceManager.GetString("eaDepreciationDepreciationBeginDateDescription", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property eaDepreciationDepreciationClassIDDescription() As String
        Get
            Return ResourceManager.GetString("eaDepreciationDepreciationClassIDDescription", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property eaDepreciationDepreciationIDDescription() As String
        Get
            Return ResourceManager.GetString("eaDepreciationDepreciationIDDescription", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property eaDepreciationDepreciationLastDepreciationDateDescription() As String
        Get
            Return ResourceManager.GetString("eaDepreciationDepreciationLastDepreciationDateDescription", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property eaDepreciationDepreciationPurchaseCostDescription() As String
        Get
            Return ResourceManager.GetString("eaDepreciationDepreciationPurchaseCostDescription", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property eaDepreciationDepreciationPurchaseDateDescription() As String
        Get
            Return ResourceManager.GetString("eaDepreciationDepreciationPurchaseDateDescription", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property eaDepreciationDepreciationPurchaseOrderDescription() As String
        Get
            Return ResourceManager.GetString("eaDepreciationDepreciationPurchaseOrderDescription", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property eaDepreciationDepreciationSalvageValueDescription() As String
        Get
            Return ResourceManager.GetString("eaDepreciationDepreciationSalvageValueDescription", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property eaDepreciationDescription() As String
        Get
            Return ResourceManager.GetString("eaDepreciationDescription", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property eaDepreciationName() As String
        Get
            Return ResourceManager.GetString("eaDepreciationName", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property eaDiscrepancyDescription() As String
        Get
            Return ResourceManager.GetString("eaDiscrepancyDescription", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property eaDiscrepancyDiscrepancyAssetNoDescription() As String
        Get
            Return ResourceManager.GetString("eaDiscrepancyDiscrepancyAssetNoDescription", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property eaDiscrepancyDiscrepancyIDDescription() As String
        Get
            Return ResourceManager.GetString("eaDiscrepancyDiscrepancyIDDescription", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property eaDiscrepancyDiscrepancyStatusIDDescription() As String
        Get
            Return ResourceManager.GetString("eaDiscrepancyDiscrepancyStatusIDDescription", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property eaDiscrepancyLocationIDDescription() As String
        Get
            Return ResourceManager.GetString("eaDiscrepancyLocationIDDescription", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property eaDiscrepancyName() As String
        Get
            Return ResourceManager.GetString("eaDiscrepancyName", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property eaDiscrepancySiteIDDescription() As String
        Get
            Return ResourceManager.GetString("eaDiscrepancySiteIDDescription", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property eaDiscrepancyStatusDescription() As String
        Get
            Return ResourceManager.GetString("eaDiscrepancyStatusDescription", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property eaDiscrepancyStatusDiscrepancyStatusDescriptionDescription() As String
        Get
            Return ResourceManager.GetString("eaDiscrepancyStatusDiscrepancyStatusDescriptionDescription", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property eaDiscrepancyStatusDiscrepancyStatusIDDescription() As String
        Get
            Return ResourceManager.GetString("eaDiscrepancyStatusDiscrepancyStatusIDDescription", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property eaDiscrepancyStatusName() As String
        Get
            Return ResourceManager.GetString("eaDiscrepancyStatusName", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property eaLocationDescription() As String
        Get
            Return ResourceManager.GetString("eaLocationDescription", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property eaLocationLocationDescriptionDescription() As String
        Get
            Return ResourceManager.GetString("eaLocationLocationDescriptionDescription", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property eaLocationLocationIDDescription() As String
        Get
            Return ResourceManager.GetString("eaLocationLocationIDDescription", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property eaLocationLocationIsActiveDescription() As String
        Get
            Return ResourceManager.GetString("eaLocationLocationIsActiveDescription", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property eaLocationLocationNameDescription() As String
        Get
            Return ResourceManager.GetString("eaLocationLocationNameDescription", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property eaLocationLocationNotesDescription() As String
        Get
            Return ResourceManager.GetString("eaLocationLocationNotesDescription", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property eaLocationName() As String
        Get
            Return ResourceManager.GetString("eaLocationName", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property eaLocationSiteIDDescription() As String
        Get
            Return ResourceManager.GetString("eaLocationSiteIDDescription", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property eaMaintenanceDescription() As String
        Get
            Return ResourceManager.GetString("eaMaintenanceDescription", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property eaMaintenanceMaintenanceAssignedToIDDescription() As String
        Get
            Return ResourceManager.GetString("eaMaintenanceMaintenanceAssignedToIDDescription", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property eaMaintenanceMaintenanceIDDescription() As String
        Get
            Return ResourceManager.GetString("eaMaintenanceMaintenanceIDDescription", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property eaMaintenanceMaintenanceInstructionsDescription() As String
        Get
            Return ResourceManager.GetString("eaMaintenanceMaintenanceInstructionsDescription", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property eaMaintenanceMaintenanceIsActiveDescription() As String
        Get
            Return ResourceManager.GetString("eaMaintenanceMaintenanceIsActiveDescription", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property eaMaintenanceMaintenanceOccursIDDescription() As String
        Get
            Return ResourceManager.GetString("eaMaintenanceMaintenanceOccursIDDescription", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property eaMaintenanceMaintenanceStartDateDescription() As String
        Get
            Return ResourceManager.GetString("eaMaintenanceMaintenanceStartDateDescription", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property eaMaintenanceMaintenanceWarrantyBeginsDescription() As String
        Get
            Return ResourceManager.GetString("eaMaintenanceMaintenanceWarrantyBeginsDescription", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property eaMaintenanceMaintenanceWarrantyEndsDescription() As String
        Get
            Return ResourceManager.GetString("eaMaintenanceMaintenanceWarrantyEndsDescription", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property eaMaintenanceMaintenanceWarrantyProviderDescription() As String
        Get
            Return ResourceManager.GetString("eaMaintenanceMaintenanceWarrantyProviderDescription", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property eaMaintenanceName() As String
        Get
            Return ResourceManager.GetString("eaMaintenanceName", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property eaMaintenanceOccursDescription() As String
        Get
            Return ResourceManager.GetString("eaMaintenanceOccursDescription", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property eaMaintenanceOccursMaintenanceOccursDayOfTheWeekDescription() As String
        Get
            Return ResourceManager.GetString("eaMaintenanceOccursMaintenanceOccursDayOfTheWeekDescription", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property eaMaintenanceOccursMaintenanceOccursDescriptionDescription() As String
        Get
            Return ResourceManager.GetString("eaMaintenanceOccursMaintenanceOccursDescriptionDescription", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property eaMaintenanceOccursMaintenanceOccursIDDescription() As String
        Get
            Return ResourceManager.GetString("eaMaintenanceOccursMaintenanceOccursIDDescription", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property eaMaintenanceOccursMaintenanceOccursIsActiveDescription() As String
        Get
            Return ResourceManager.GetString("eaMaintenanceOccursMaintenanceOccursIsActiveDescription", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property eaMaintenanceOccursMaintenanceOccursNoOfDaysDescription() As String
        Get
            Return ResourceManager.GetString("eaMaintenanceOccursMaintenanceOccursNoOfDaysDescription", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property eaMaintenanceOccursMaintenanceOccursNoOfMonthsDescription() As String
        Get
            Return ResourceManager.GetString("eaMaintenanceOccursMaintenanceOccursNoOfMonthsDescription", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property eaMaintenanceOccursMaintenanceOccursNoOfWeeksDescription() As String
        Get
            Return ResourceManager.GetString("eaMaintenanceOccursMaintenanceOccursNoOfWeeksDescription", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property eaMaintenanceOccursMaintenanceOccursTabSelectedDescription() As String
        Get
            Return ResourceManager.GetString("eaMaintenanceOccursMaintenanceOccursTabSelectedDescription", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property eaMaintenanceOccursMaintenanceOccursUseMonthMethod1Description() As String
        Get
            Return ResourceManager.GetString("eaMaintenanceOccursMaintenanceOccursUseMonthMethod1Description", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property eaMaintenanceOccursName() As String
        Get
            Return ResourceManager.GetString("eaMaintenanceOccursName", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property eaMissingStockAssetIDDescription() As String
        Get
            Return ResourceManager.GetString("eaMissingStockAssetIDDescription", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property eaMissingStockAssetNoDescription() As String
        Get
            Return ResourceManager.GetString("eaMissingStockAssetNoDescription", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property eaMissingStockDescription() As String
        Get
            Return ResourceManager.GetString("eaMissingStockDescription", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property eaMissingStockMissingStockIDDescription() As String
        Get
            Return ResourceManager.GetString("eaMissingStockMissingStockIDDescription", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property eaMissingStockMissingStockLocationIDDescription() As String
        Get
            Return ResourceManager.GetString("eaMissingStockMissingStockLocationIDDescription", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property eaMissingStockName() As String
        Get
            Return ResourceManager.GetString("eaMissingStockName", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property eaMobileAuditDescription() As String
        Get
            Return ResourceManager.GetString("eaMobileAuditDescription", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property eaMobileAuditMobileAuditAssetNoDescription() As String
        Get
            Return ResourceManager.GetString("eaMobileAuditMobileAuditAssetNoDescription", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property eaMobileAuditMobileAuditIDDescription() As String
        Get
            Return ResourceManager.GetString("eaMobileAuditMobileAuditIDDescription", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property eaMobileAuditMobileAuditLocationCodeDescription() As String
        Get
            Return ResourceManager.GetString("eaMobileAuditMobileAuditLocationCodeDescription", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property eaMobileAuditMobileAuditSiteCodeDescription() As String
        Get
            Return ResourceManager.GetString("eaMobileAuditMobileAuditSiteCodeDescription", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property eaMobileAuditMobileAuditTypeIDDescription() As String
        Get
            Return ResourceManager.GetString("eaMobileAuditMobileAuditTypeIDDescription", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property eaMobileAuditName() As String
        Get
            Return ResourceManager.GetString("eaMobileAuditName", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property eaMobileCheckInDescription() As String
        Get
            Return ResourceManager.GetString("eaMobileCheckInDescription", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property eaMobileCheckInMobileCheckInAssetNoDescription() As String
        Get
            Return ResourceManager.GetString("eaMobileCheckInMobileCheckInAssetNoDescription", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property eaMobileCheckInMobileCheckInIDDescription() As String
        Get
            Return ResourceManager.GetString("eaMobileCheckInMobileCheckInIDDescription", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property eaMobileCheckInName() As String
        Get
            Return ResourceManager.GetString("eaMobileCheckInName", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property eaMobileCheckOutContactIDDescription() As String
        Get
            Return ResourceManager.GetString("eaMobileCheckOutContactIDDescription", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property eaMobileCheckOutDescription() As String
        Get
            Return ResourceManager.GetString("eaMobileCheckOutDescription", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property eaMobileCheckOutMobileCheckOutAssetNoDescription() As String
        Get
            Return ResourceManager.GetString("eaMobileCheckOutMobileCheckOutAssetNoDescription", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property eaMobileCheckOutMobileCheckOutDueDateDescription() As String
        Get
            Return ResourceManager.GetString("eaMobileCheckOutMobileCheckOutDueDateDescription", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property eaMobileCheckOutMobileCheckOutIDDescription() As String
        Get
            Return ResourceManager.GetString("eaMobileCheckOutMobileCheckOutIDDescription", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property eaMobileCheckOutName() As String
        Get
            Return ResourceManager.GetString("eaMobileCheckOutName", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property eaMobileDisposeDescription() As String
        Get
            Return ResourceManager.GetString("eaMobileDisposeDescription", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property eaMobileDisposeMobileDisposeAssetNoDescription() As String
        Get
            Return ResourceManager.GetString("eaMobileDisposeMobileDisposeAssetNoDescription", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property eaMobileDisposeMobileDisposeIDDescription() As String
        Get
            Return ResourceManager.GetString("eaMobileDisposeMobileDisposeIDDescription", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property eaMobileDisposeName() As String
        Get
            Return ResourceManager.GetString("eaMobileDisposeName", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property eaMobileDisposeReasonIDDescription() As String
        Get
            Return ResourceManager.GetString("eaMobileDisposeReasonIDDescription", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property eaMobileMaintenanceConditionIDDescription() As String
        Get
            Return ResourceManager.GetString("eaMobileMaintenanceConditionIDDescription", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property eaMobileMaintenanceContactIDDescription() As String
        Get
            Return ResourceManager.GetString("eaMobileMaintenanceContactIDDescription", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property eaMobileMaintenanceDescription() As String
        Get
            Return ResourceManager.GetString("eaMobileMaintenanceDescription", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property eaMobileMaintenanceMobileMaintenanceAssetNoDescription() As String
        Get
            Return ResourceManager.GetString("eaMobileMaintenanceMobileMaintenanceAssetNoDescription", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property eaMobileMaintenanceMobileMaintenanceCompletionDateDescription() As String
        Get
            Return ResourceManager.GetString("eaMobileMaintenanceMobileMaintenanceCompletionDateDescription", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property eaMobileMaintenanceMobileMaintenanceIDDescription() As String
        Get
            Return ResourceManager.GetString("eaMobileMaintenanceMobileMaintenanceIDDescription", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property eaMobileMaintenanceMobileMaintenanceNotesDescription() As String
        Get
            Return ResourceManager.GetString("eaMobileMaintenanceMobileMaintenanceNotesDescription", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property eaMobileMaintenanceName() As String
        Get
            Return ResourceManager.GetString("eaMobileMaintenanceName", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property eaMobileMoveDescription() As String
        Get
            Return ResourceManager.GetString("eaMobileMoveDescription", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property eaMobileMoveeaMobileMoveAssetNoDescription() As String
        Get
            Return ResourceManager.GetString("eaMobileMoveeaMobileMoveAssetNoDescription", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property eaMobileMoveeaMobileMoveIDDescription() As String
        Get
            Return ResourceManager.GetString("eaMobileMoveeaMobileMoveIDDescription", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property eaMobileMoveeaMobileMoveLocationCodeDescription() As String
        Get
            Return ResourceManager.GetString("eaMobileMoveeaMobileMoveLocationCodeDescription", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property eaMobileMoveeaMobileMoveSiteCodeDescription() As String
        Get
            Return ResourceManager.GetString("eaMobileMoveeaMobileMoveSiteCodeDescription", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property eaMobileMoveName() As String
        Get
            Return ResourceManager.GetString("eaMobileMoveName", resourceCulture)
        End Get
    End Property
End Class
