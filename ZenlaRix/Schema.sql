-- Schema of the asset register's database, for SQLite (the data runtime stand-in runs the
-- adapters' SQL on SQLite). One table per table that the adapters of this folder read or write,
-- named and typed as their SQL uses them: identity keys as INTEGER PRIMARY KEY AUTOINCREMENT,
-- text as TEXT, bit as INTEGER 0/1, dates as DATETIME, money as NUMERIC, binary as BLOB; foreign
-- keys as the adapters' integrity checks, delete checks and joins show them. The data providers
-- (s*, vw*) are queries over these tables.

CREATE TABLE [eaSite] (
    [SiteID] INTEGER PRIMARY KEY AUTOINCREMENT,
    [SiteName] TEXT,
    [SiteDescription] TEXT,
    [SiteNotes] TEXT,
    [SiteIsActive] INTEGER
);

CREATE TABLE [eaLocation] (
    [LocationID] INTEGER PRIMARY KEY AUTOINCREMENT,
    [LocationName] TEXT,
    [LocationDescription] TEXT,
    [LocationNotes] TEXT,
    [LocationIsActive] INTEGER,
    [SiteID] INTEGER,
    FOREIGN KEY ([SiteID]) REFERENCES [eaSite] ([SiteID])
);

CREATE TABLE [xCompanyTypes] (
    [CompanyTypeID] INTEGER PRIMARY KEY AUTOINCREMENT,
    [CompanyTypeName] TEXT,
    [CompanyTypeShow] INTEGER
);

CREATE TABLE [xCompanies] (
    [CompanyID] INTEGER PRIMARY KEY AUTOINCREMENT,
    [CompanyName] TEXT,
    [CompanyCode] TEXT,
    [CompanyABN] TEXT,
    [CompanyDate] DATETIME,
    [CompanyIsActive] INTEGER,
    [CompanyNote] TEXT,
    [CompanyWebsite] TEXT,
    [CompanyTypeID] INTEGER,
    FOREIGN KEY ([CompanyTypeID]) REFERENCES [xCompanyTypes] ([CompanyTypeID])
);

CREATE TABLE [xCountries] (
    [CountryID] INTEGER PRIMARY KEY AUTOINCREMENT,
    [CountryName] TEXT,
    [CountryCode] TEXT
);

CREATE TABLE [xStates] (
    [StateID] INTEGER PRIMARY KEY AUTOINCREMENT,
    [StateName] TEXT
);

CREATE TABLE [xSuburbs] (
    [SuburbID] INTEGER PRIMARY KEY AUTOINCREMENT,
    [SuburbName] TEXT
);

CREATE TABLE [xPostcodes] (
    [PostcodeID] INTEGER PRIMARY KEY AUTOINCREMENT,
    [PostcodeNumber] TEXT
);

CREATE TABLE [xAddressTypes] (
    [AddressTypeID] INTEGER PRIMARY KEY AUTOINCREMENT,
    [AddressTypeName] TEXT,
    [AddressTypeShow] INTEGER
);

CREATE TABLE [xAddresses] (
    [AddressID] INTEGER PRIMARY KEY AUTOINCREMENT,
    [AddressTypeID] INTEGER,
    [CompanyID] INTEGER,
    [AddressLine1] TEXT,
    [AddressLine2] TEXT,
    [SuburbID] INTEGER,
    [StateID] INTEGER,
    [PostcodeID] INTEGER,
    [CountryID] INTEGER,
    FOREIGN KEY ([AddressTypeID]) REFERENCES [xAddressTypes] ([AddressTypeID]),
    FOREIGN KEY ([CompanyID]) REFERENCES [xCompanies] ([CompanyID]),
    FOREIGN KEY ([SuburbID]) REFERENCES [xSuburbs] ([SuburbID]),
    FOREIGN KEY ([StateID]) REFERENCES [xStates] ([StateID]),
    FOREIGN KEY ([PostcodeID]) REFERENCES [xPostcodes] ([PostcodeID]),
    FOREIGN KEY ([CountryID]) REFERENCES [xCountries] ([CountryID])
);

CREATE TABLE [xDepartment] (
    [DepartmentID] INTEGER PRIMARY KEY AUTOINCREMENT,
    [DepartmentName] TEXT,
    [DepartmentCode] TEXT
);

CREATE TABLE [xSalutation] (
    [SalutationID] INTEGER PRIMARY KEY AUTOINCREMENT,
    [SalutationName] TEXT
);

CREATE TABLE [xPrivileges] (
    [PrivilegeID] INTEGER PRIMARY KEY AUTOINCREMENT,
    [PrivilegeDescription] TEXT,
    [PrivilegeLevel] INTEGER
);

CREATE TABLE [xUsers] (
    [UserID] INTEGER PRIMARY KEY AUTOINCREMENT,
    [UserName] TEXT,
    [UserPassword] TEXT,
    [UserIsActive] INTEGER,
    [PrivilegeID] INTEGER,
    FOREIGN KEY ([PrivilegeID]) REFERENCES [xPrivileges] ([PrivilegeID])
);

CREATE TABLE [xErrorLogging] (
    [LogId] INTEGER PRIMARY KEY AUTOINCREMENT,
    [LogDate] DATETIME,
    [LogDescription] TEXT,
    [UserID] INTEGER,
    FOREIGN KEY ([UserID]) REFERENCES [xUsers] ([UserID])
);

CREATE TABLE [xStatus] (
    [StatusID] INTEGER PRIMARY KEY AUTOINCREMENT,
    [StatusName] TEXT
);

CREATE TABLE [xDefaults] (
    [DefaultID] INTEGER PRIMARY KEY AUTOINCREMENT,
    [DefaultKey] TEXT,
    [DefaultValue] TEXT
);

CREATE TABLE [xConfigurations] (
    [ConfigurationKey] TEXT,
    [ConfigurationPC] TEXT,
    [ConfigurationValue] TEXT,
    PRIMARY KEY ([ConfigurationKey], [ConfigurationPC])
);

CREATE TABLE [xLicenses] (
    [LicenseKey] TEXT PRIMARY KEY,
    [LicenseValue] TEXT,
    [LicenseDate] DATETIME
);

CREATE TABLE [xLicenseServer] (
    [LicenseServerKey] TEXT PRIMARY KEY,
    [LicenseServerValue] TEXT,
    [LicenseServerDate] DATETIME
);

CREATE TABLE [xContacts] (
    [ContactID] INTEGER PRIMARY KEY AUTOINCREMENT,
    [ContactCode] TEXT,
    [ContactPosition] TEXT,
    [ContactFirstName] TEXT,
    [ContactLastName] TEXT,
    [ContactInitials] TEXT,
    [ContactPhone1] TEXT,
    [ContactPhone2] TEXT,
    [ContactMobile] TEXT,
    [ContactFax] TEXT,
    [ContactEmail] TEXT,
    [ContactNote] TEXT,
    [ContactIsActive] INTEGER,
    [ContactIsEmployee] INTEGER,
    [SalutationID] INTEGER,
    [CompanyID] INTEGER,
    [DepartmentID] INTEGER,
    [ContactPicture] BLOB,
    FOREIGN KEY ([SalutationID]) REFERENCES [xSalutation] ([SalutationID]),
    FOREIGN KEY ([CompanyID]) REFERENCES [xCompanies] ([CompanyID]),
    FOREIGN KEY ([DepartmentID]) REFERENCES [xDepartment] ([DepartmentID])
);

CREATE TABLE [xAttachmentType] (
    [AttachmentTypeID] INTEGER PRIMARY KEY AUTOINCREMENT,
    [AttachmentTypeDescription] TEXT
);

CREATE TABLE [xAttachment] (
    [AttachmentID] INTEGER PRIMARY KEY AUTOINCREMENT,
    [AttachmentFileName] TEXT,
    [AttachmentTypeID] INTEGER,
    [ContactID] INTEGER,
    FOREIGN KEY ([AttachmentTypeID]) REFERENCES [xAttachmentType] ([AttachmentTypeID]),
    FOREIGN KEY ([ContactID]) REFERENCES [xContacts] ([ContactID])
);

CREATE TABLE [eaAssetCategory] (
    [AssetCategoryID] INTEGER PRIMARY KEY AUTOINCREMENT,
    [AssetCategoryDescription] TEXT,
    [AssetCategoryIsActive] INTEGER
);

CREATE TABLE [eaAssetType] (
    [AssetTypeID] INTEGER PRIMARY KEY AUTOINCREMENT,
    [AssetTypeName] TEXT,
    [AssetTypeDescription] TEXT,
    [AssetTypeModel] TEXT,
    [AssetTypeLength] INTEGER,
    [AssetTypeWidth] INTEGER,
    [AssetTypeHeight] INTEGER,
    [AssetTypeWeight] INTEGER,
    [AssetTypeCheckoutLength] INTEGER,
    [AssetManufacturerID] INTEGER,
    [AssetTypeIsActive] INTEGER,
    [AssetCategoryID] INTEGER,
    [CompanyID] INTEGER,
    FOREIGN KEY ([AssetCategoryID]) REFERENCES [eaAssetCategory] ([AssetCategoryID]),
    FOREIGN KEY ([CompanyID]) REFERENCES [xCompanies] ([CompanyID])
);

CREATE TABLE [eaCondition] (
    [ConditionID] INTEGER PRIMARY KEY AUTOINCREMENT,
    [ConditionDescription] TEXT,
    [ConditionIsActive] INTEGER
);

CREATE TABLE [eaMaintenanceOccurs] (
    [MaintenanceOccursID] INTEGER PRIMARY KEY AUTOINCREMENT,
    [MaintenanceOccursDescription] TEXT,
    [MaintenanceOccursNoOfDays] INTEGER,
    [MaintenanceOccursNoOfMonths] INTEGER,
    [MaintenanceOccursIsActive] INTEGER,
    [MaintenanceOccursDayOfTheWeek] INTEGER,
    [MaintenanceOccursNoOfWeeks] INTEGER,
    [MaintenanceOccursUseMonthMethod1] INTEGER,
    [MaintenanceOccursTabSelected] INTEGER
);

CREATE TABLE [eaMaintenance] (
    [MaintenanceID] INTEGER PRIMARY KEY AUTOINCREMENT,
    [MaintenanceInstructions] TEXT,
    [MaintenanceStartDate] DATETIME,
    [MaintenanceAssignedToID] INTEGER,
    [MaintenanceWarrantyEnds] DATETIME,
    [MaintenanceWarrantyBegins] DATETIME,
    [MaintenanceWarrantyProvider] TEXT,
    [MaintenanceIsActive] INTEGER,
    [MaintenanceOccursID] INTEGER,
    FOREIGN KEY ([MaintenanceOccursID]) REFERENCES [eaMaintenanceOccurs] ([MaintenanceOccursID])
);

CREATE TABLE [eaAsset] (
    [AssetID] INTEGER PRIMARY KEY AUTOINCREMENT,
    [AssetSerialNo] TEXT,
    [AssetAdditionalInfo] TEXT,
    [AssetUserDefined1] TEXT,
    [AssetUserDefined3] TEXT,
    [AssetUserDefined2] TEXT,
    [AssetUserDefined4] TEXT,
    [AssetUserDefined5] TEXT,
    [AssetUserDefined6] TEXT,
    [AssetUserDefined7] INTEGER,
    [AssetUserDefined8] INTEGER,
    [AssetUserDefined9] INTEGER,
    [AssetUserDefined10] INTEGER,
    [AssetUserDefined11] DATETIME,
    [AssetUserDefined12] DATETIME,
    [AssetUserDefined13] DATETIME,
    [AssetUserDefined14] DATETIME,
    [AssetUserDefined15] DATETIME,
    [AssetNo] TEXT,
    [AssetIsDisposed] INTEGER,
    [AssetIsMaintained] INTEGER,
    [AssetDueBackDate] DATETIME,
    [AssetIsCheckedOut] INTEGER,
    [AssetNextMaintenance] DATETIME,
    [LocationID] INTEGER,
    [DepartmentID] INTEGER,
    [ConditionID] INTEGER,
    [MaintenanceID] INTEGER,
    [AssetTypeID] INTEGER,
    [AssetPicture] BLOB,
    -- MaintenanceID has no foreign key: eaAssetDataAdapter lets a 0 through that matches no plan.
    FOREIGN KEY ([LocationID]) REFERENCES [eaLocation] ([LocationID]),
    FOREIGN KEY ([DepartmentID]) REFERENCES [xDepartment] ([DepartmentID]),
    FOREIGN KEY ([ConditionID]) REFERENCES [eaCondition] ([ConditionID]),
    FOREIGN KEY ([AssetTypeID]) REFERENCES [eaAssetType] ([AssetTypeID])
);

CREATE TABLE [eaAssetAttachment] (
    [AssetAttachmentID] INTEGER PRIMARY KEY AUTOINCREMENT,
    [AssetAttachmentFileName] TEXT,
    [AssetID] INTEGER,
    [AttachmentTypeID] INTEGER,
    FOREIGN KEY ([AssetID]) REFERENCES [eaAsset] ([AssetID]),
    FOREIGN KEY ([AttachmentTypeID]) REFERENCES [xAttachmentType] ([AttachmentTypeID])
);

CREATE TABLE [eaDepreciationClassMethod] (
    [DepreciationClassMethodID] INTEGER PRIMARY KEY AUTOINCREMENT,
    [DepreciationClassMethodDescription] TEXT
);

CREATE TABLE [eaDepreciationClass] (
    [DepreciationClassID] INTEGER PRIMARY KEY AUTOINCREMENT,
    [DepreciationClassName] TEXT,
    [DepreciationClassPercentage] INTEGER,
    [DepreciationClassYears] INTEGER,
    [DepreciationClassMonths] INTEGER,
    [DepreciationClassMethodID] INTEGER,
    FOREIGN KEY ([DepreciationClassMethodID]) REFERENCES [eaDepreciationClassMethod] ([DepreciationClassMethodID])
);

CREATE TABLE [eaDepreciation] (
    [DepreciationID] INTEGER PRIMARY KEY AUTOINCREMENT,
    [DepreciationPurchaseOrder] TEXT,
    [DepreciationBeginDate] DATETIME,
    [DepreciationPurchaseDate] DATETIME,
    [DepreciationLastDepreciationDate] DATETIME,
    [DepreciationPurchaseCost] NUMERIC,
    [DepreciationSalvageValue] NUMERIC,
    [DepreciationPeriod] INTEGER,
    [DepreciationCurrentValue] NUMERIC,
    [AssetID] INTEGER,
    [DepreciationClassID] INTEGER,
    FOREIGN KEY ([AssetID]) REFERENCES [eaAsset] ([AssetID]),
    FOREIGN KEY ([DepreciationClassID]) REFERENCES [eaDepreciationClass] ([DepreciationClassID])
);

CREATE TABLE [DiscrepancyStatus] (
    [DiscrepancyStatusID] INTEGER PRIMARY KEY AUTOINCREMENT,
    [DiscrepancyStatusDescription] TEXT
);

CREATE TABLE [eaDiscrepancy] (
    [DiscrepancyID] INTEGER PRIMARY KEY AUTOINCREMENT,
    [DiscrepancyAssetNo] TEXT,
    [LocationID] INTEGER,
    [DiscrepancyStatusID] INTEGER,
    FOREIGN KEY ([LocationID]) REFERENCES [eaLocation] ([LocationID]),
    FOREIGN KEY ([DiscrepancyStatusID]) REFERENCES [DiscrepancyStatus] ([DiscrepancyStatusID])
);

CREATE TABLE [eaMissingStock] (
    [MissingStockID] INTEGER PRIMARY KEY AUTOINCREMENT,
    [MissingStockLocationID] INTEGER,
    [AssetID] INTEGER,
    FOREIGN KEY ([AssetID]) REFERENCES [eaAsset] ([AssetID])
);

CREATE TABLE [eaReason] (
    [ReasonID] INTEGER PRIMARY KEY AUTOINCREMENT,
    [ReasonDescription] TEXT,
    [ReasonNo] INTEGER
);

CREATE TABLE [eaTransactionTypes] (
    [TransactionTypeID] INTEGER PRIMARY KEY AUTOINCREMENT,
    [TransactionTypeDescription] TEXT,
    [TransactionTypeNo] TEXT
);

CREATE TABLE [eaTransaction] (
    [TransactionID] INTEGER PRIMARY KEY AUTOINCREMENT,
    [TransactionDate] DATETIME,
    [TransactionLocationToID] INTEGER,
    [TransactionLocationFromID] INTEGER,
    [TransactionComments] TEXT,
    [TransactionPO] TEXT,
    [TransactionInvoice] TEXT,
    [TransactionAssignedTo] INTEGER,
    [TransactionCost] INTEGER,
    [TransactionAssignedType] TEXT,
    [TransactionIsCurrent] INTEGER,
    [AssetID] INTEGER,
    [UserID] INTEGER,
    [ReasonID] INTEGER,
    [TransactionTypeID] INTEGER,
    [ContactID] INTEGER,
    FOREIGN KEY ([AssetID]) REFERENCES [eaAsset] ([AssetID]),
    FOREIGN KEY ([UserID]) REFERENCES [xUsers] ([UserID]),
    FOREIGN KEY ([ReasonID]) REFERENCES [eaReason] ([ReasonID]),
    FOREIGN KEY ([TransactionTypeID]) REFERENCES [eaTransactionTypes] ([TransactionTypeID]),
    FOREIGN KEY ([ContactID]) REFERENCES [xContacts] ([ContactID])
);

CREATE TABLE [eaTransferTemp] (
    [eaTranferTempID] INTEGER PRIMARY KEY AUTOINCREMENT,
    [eaTranferTempType] INTEGER,
    [eaTranferTempAssetNo] TEXT,
    [eaTranferTempDate] DATETIME,
    [eaTranferTempContactID] INTEGER,
    [eaTranferTempDueDate] DATETIME
);

CREATE TABLE [eaMobileAudit] (
    [MobileAuditID] INTEGER PRIMARY KEY AUTOINCREMENT,
    [MobileAuditAssetNo] TEXT,
    [MobileAuditTypeID] INTEGER,
    [MobileAuditSiteCode] TEXT,
    [MobileAuditLocationCode] TEXT
);

CREATE TABLE [eaMobileCheckIn] (
    [MobileCheckInID] INTEGER PRIMARY KEY AUTOINCREMENT,
    [MobileCheckInAssetNo] TEXT,
    [MobileCheckInScannedDate] DATETIME
);

CREATE TABLE [eaMobileCheckOut] (
    [MobileCheckOutID] INTEGER PRIMARY KEY AUTOINCREMENT,
    [MobileCheckOutAssetNo] TEXT,
    [MobileCheckOutDueDate] DATETIME,
    [MobileCheckOutScannedDate] DATETIME,
    [ContactID] INTEGER,
    FOREIGN KEY ([ContactID]) REFERENCES [xContacts] ([ContactID])
);

CREATE TABLE [eaMobileDispose] (
    [MobileDisposeID] INTEGER PRIMARY KEY AUTOINCREMENT,
    [MobileDisposeAssetNo] TEXT,
    [ReasonID] INTEGER,
    FOREIGN KEY ([ReasonID]) REFERENCES [eaReason] ([ReasonID])
);

CREATE TABLE [eaMobileMaintenance] (
    [MobileMaintenanceID] INTEGER PRIMARY KEY AUTOINCREMENT,
    [MobileMaintenanceAssetNo] TEXT,
    [MobileMaintenanceNotes] TEXT,
    [MobileMaintenanceCompletionDate] DATETIME,
    [ConditionID] INTEGER,
    [ContactID] INTEGER,
    FOREIGN KEY ([ConditionID]) REFERENCES [eaCondition] ([ConditionID]),
    FOREIGN KEY ([ContactID]) REFERENCES [xContacts] ([ContactID])
);

CREATE TABLE [eaMobileMove] (
    [eaMobileMoveID] INTEGER PRIMARY KEY AUTOINCREMENT,
    [eaMobileMoveAssetNo] TEXT,
    [eaMobileMoveLocationCode] TEXT,
    [eaMobileMoveSiteCode] TEXT
);

CREATE TABLE [eaMobileNewAsset] (
    [MobileNewAssetID] INTEGER PRIMARY KEY AUTOINCREMENT,
    [NewAssetNo] TEXT,
    [NewAssetTypeCode] TEXT,
    [NewAssetSiteBarcode] TEXT,
    [NewAssetLocationCode] TEXT,
    [NewAssetDescription] TEXT,
    [NewAssetSerialNo] TEXT,
    [NewAssetDepartmentCode] TEXT
);

CREATE TABLE [eaMobileNewAssetType] (
    [MobileNewAssetTypeID] INTEGER PRIMARY KEY AUTOINCREMENT,
    [NewAssetTypeBarcode] TEXT,
    [NewAssetTypeDescription] TEXT,
    [NewCODuration] INTEGER,
    [AssetCategoryID] INTEGER,
    FOREIGN KEY ([AssetCategoryID]) REFERENCES [eaAssetCategory] ([AssetCategoryID])
);

CREATE TABLE [eaMobileNewLocations] (
    [MobileNewLocationID] INTEGER PRIMARY KEY AUTOINCREMENT,
    [MobileNewLocationCode] TEXT,
    [SiteID] INTEGER,
    FOREIGN KEY ([SiteID]) REFERENCES [eaSite] ([SiteID])
);
