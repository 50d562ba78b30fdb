' Serves localized text entries as shared, read-only String properties, and each one fetches a
' single named entry from ResourceManager for resourceCulture at the moment it is read. Nothing is
' cached here: every read repeats the lookup, so the text follows whatever resourceCulture and the
' resource data hold at that time. Each getter passes its own property name as the lookup key. The
' keys join a prefix starting with vw, an optional column or parameter name, and a suffix of
' Description, Name or Parameter. The getters do not depend on each other, need no call order, and
' share only ResourceManager and resourceCulture.
Imports System.Globalization
Imports System.Resources

Partial Friend Class StringResources 
	
	''' <summary>
	''' Friend keeps these members inside the assembly, and Shared lets callers read
	''' StringResources.vwCommsContactsContactNoteDescription without an instance. Every getter in
	''' the class has the same one-line body: GetString looks the key up for resourceCulture, falls
	''' back through parent cultures to the neutral resources, and returns Nothing if no culture has
	''' an entry with that name. The getter returns that Nothing unchanged, so callers that call
	''' members on the result, such as Length, must expect a NullReferenceException when an entry is
	''' absent.
	''' </summary>
	Friend Shared ReadOnly Property vwCommsContactsContactNoteDescription() As String
		Get
			' Only the literal decides which entry is read; the property name plays no part in the
			' lookup. GetString matches names case-sensitively unless IgnoreCase has been turned
			' on, so changing one letter's case here, as in
			' "vwcommsContactsContactNoteDescription", finds nothing and yields Nothing rather
			' than an error. If no resources at all can be found for the neutral culture,
			' GetString throws MissingManifestResourceException instead.
			Return ResourceManager.GetString("vwCommsContactsContactNoteDescription", resourceCulture)
		End Get
	End Property
	
	''' <summary>
	''' The digit is part of the key, so Phone1 and Phone2 are two unrelated entries. Editing the
	''' text of "vwCommsContactsContactPhone1Description" leaves the Phone2 text as it was, and each
	''' needs its own entry in every culture that should translate it.
	''' </summary>
	Friend Shared ReadOnly Property vwCommsContactsContactPhone1Description() As String
		Get
			Return ResourceManager.GetString("vwCommsContactsContactPhone1Description", resourceCulture)
		End Get
	End Property
	
	Friend Shared ReadOnly Property vwCommsContactsContactPhone2Description() As String
		Get
			Return ResourceManager.GetString("vwCommsContactsContactPhone2Description", resourceCulture)
		End Get
	End Property
	
	Friend Shared ReadOnly Property vwCommsContactsContactPositionDescription() As String
		Get
			Return ResourceManager.GetString("vwCommsContactsContactPositionDescription", resourceCulture)
		End Get
	End Property
	
	''' <summary>
	''' The key is the prefix vwCommsContacts plus the column DepartmentID plus the suffix
	''' Description. The same column under the vwContacts prefix, read by
	''' vwContactsDepartmentIDDescription, is a separate entry, so the two can hold different
	''' wording.
	''' </summary>
	Friend Shared ReadOnly Property vwCommsContactsDepartmentIDDescription() As String
		Get
			Return ResourceManager.GetString("vwCommsContactsDepartmentIDDescription", resourceCulture)
		End Get
	End Property
	
	''' <summary>
	''' This key has no column between prefix and suffix: "vwCommsContacts" + "Description". Every
	''' prefix group in the class uses this bare form, and most also have a matching bare Name key.
	''' </summary>
	Friend Shared ReadOnly Property vwCommsContactsDescription() As String
		Get
			Return ResourceManager.GetString("vwCommsContactsDescription", resourceCulture)
		End Get
	End Property
	
	''' <summary>
	''' The bare Name key of the vwCommsContacts group, formed as prefix plus "Name" with no column
	''' in between.
	''' </summary>
	Friend Shared ReadOnly Property vwCommsContactsName() As String
		Get
			Return ResourceManager.GetString("vwCommsContactsName", resourceCulture)
		End Get
	End Property
	
	Friend Shared ReadOnly Property vwCommsContactsSalutationNameDescription() As String
		Get
			Return ResourceManager.GetString("vwCommsContactsSalutationNameDescription", resourceCulture)
		End Get
	End Property
	
	''' <summary>
	''' The vwCommsLocation group begins here. Its members follow the same sorted order as the rest
	''' of the class, where case is ignored, so "vwCommsLocationDescription" comes before
	''' "vwCommsLocationLocationNameDescription" because D sorts before L.
	''' </summary>
	Friend Shared ReadOnly Property vwCommsLocationDescription() As String
		Get
			Return ResourceManager.GetString("vwCommsLocationDescription", resourceCulture)
		End Get
	End Property
	
	Friend Shared ReadOnly Property vwCommsLocationLocationNameDescription() As String
		Get
			Return ResourceManager.GetString("vwCommsLocationLocationNameDescription", resourceCulture)
		End Get
	End Property
	
	Friend Shared ReadOnly Property vwCommsLocationName() As String
		Get
			Return ResourceManager.GetString("vwCommsLocationName", resourceCulture)
		End Get
	End Property
	
	''' <summary>
	''' SiteID and SiteName are separate keys in the vwCommsLocation group. The vwDiscrepancy and
	''' vwLocation groups each have a SiteIDDescription key of their own, and these are looked up
	''' independently of this one.
	''' </summary>
	Friend Shared ReadOnly Property vwCommsLocationSiteIDDescription() As String
		Get
			Return ResourceManager.GetString("vwCommsLocationSiteIDDescription", resourceCulture)
		End Get
	End Property
	
	Friend Shared ReadOnly Property vwCommsLocationSiteNameDescription() As String
		Get
			Return ResourceManager.GetString("vwCommsLocationSiteNameDescription", resourceCulture)
		End Get
	End Property
	
	''' <summary>
	''' The vwCompanies group opens with its Parameter keys because the sort ignores case:
	''' "blnIsActive" comes before "CompanyABN" since b sorts before c. A new property placed by
	''' that same rule keeps its neighbours predictable.
	''' </summary>
	Friend Shared ReadOnly Property vwCompaniesblnIsActiveParameter() As String
		Get
			Return ResourceManager.GetString("vwCompaniesblnIsActiveParameter", resourceCulture)
		End Get
	End Property
	
	''' <summary>
	''' A Parameter key carries the lowercase prefix exactly as written, here "bln", between the
	''' group prefix and the suffix. Dropping or recasing that prefix in the literal points the
	''' lookup at an entry that does not exist.
	''' </summary>
	Friend Shared ReadOnly Property vwCompaniesblnShowParameter() As String
		Get
			Return ResourceManager.GetString("vwCompaniesblnShowParameter", resourceCulture)
		End Get
	End Property
	
	Friend Shared ReadOnly Property vwCompaniesCompanyABNDescription() As String
		Get
			Return ResourceManager.GetString("vwCompaniesCompanyABNDescription", resourceCulture)
		End Get
	End Property
	
	Friend Shared ReadOnly Property vwCompaniesCompanyCodeDescription() As String
		Get
			Return ResourceManager.GetString("vwCompaniesCompanyCodeDescription", resourceCulture)
		End Get
	End Property
	
	Friend Shared ReadOnly Property vwCompaniesCompanyDateDescription() As String
		Get
			Return ResourceManager.GetString("vwCompaniesCompanyDateDescription", resourceCulture)
		End Get
	End Property
	
	''' <summary>
	''' The key is vwCompanies + CompanyID + Description. The same column text appears under
	''' vwMaintenanceCompany as "vwMaintenanceCompanyCompanyIDDescription", and because the prefixes
	''' differ those are two separate entries.
	''' </summary>
	Friend Shared ReadOnly Property vwCompaniesCompanyIDDescription() As String
		Get
			Return ResourceManager.GetString("vwCompaniesCompanyIDDescription", resourceCulture)
		End Get
	End Property
	
	Friend Shared ReadOnly Property vwCompaniesCompanyIsActiveDescription() As String
		Get
			Return ResourceManager.GetString("vwCompaniesCompanyIsActiveDescription", resourceCulture)
		End Get
	End Property
	
	Friend Shared ReadOnly Property vwCompaniesCompanyNameDescription() As String
		Get
			Return ResourceManager.GetString("vwCompaniesCompanyNameDescription", resourceCulture)
		End Get
	End Property
	
	Friend Shared ReadOnly Property vwCompaniesCompanyNoteDescription() As String
		Get
			Return ResourceManager.GetString("vwCompaniesCompanyNoteDescription", resourceCulture)
		End Get
	End Property
	
	''' <summary>
	''' The column part "CompanyTypeName" is also used under the vwCompanyTypes prefix, and each
	''' prefix reads its own entry. The parameter key vwCompaniesstrCompanyTypeParameter further
	''' down is another distinct entry again.
	''' </summary>
	Friend Shared ReadOnly Property vwCompaniesCompanyTypeNameDescription() As String
		Get
			Return ResourceManager.GetString("vwCompaniesCompanyTypeNameDescription", resourceCulture)
		End Get
	End Property
	
	Friend Shared ReadOnly Property vwCompaniesCompanyWebsiteDescription() As String
		Get
			Return ResourceManager.GetString("vwCompaniesCompanyWebsiteDescription", resourceCulture)
		End Get
	End Property
	
	''' <summary>
	''' This is the bare Description key for vwCompanies, sorted after the column keys because
	''' "Description" compares greater than every "Company..." column name at the third letter.
	''' </summary>
	Friend Shared ReadOnly Property vwCompaniesDescription() As String
		Get
			Return ResourceManager.GetString("vwCompaniesDescription", resourceCulture)
		End Get
	End Property
	
	Friend Shared ReadOnly Property vwCompaniesName() As String
		Get
			Return ResourceManager.GetString("vwCompaniesName", resourceCulture)
		End Get
	End Property
	
	''' <summary>
	''' The vwCompanies Parameter keys strCode, strCompanyType and strName sort after the Name key,
	''' because lowercase "s" compares greater than "N" once case is ignored.
	''' </summary>
	Friend Shared ReadOnly Property vwCompaniesstrCodeParameter() As String
		Get
			Return ResourceManager.GetString("vwCompaniesstrCodeParameter", resourceCulture)
		End Get
	End Property
	
	Friend Shared ReadOnly Property vwCompaniesstrCompanyTypeParameter() As String
		Get
			Return ResourceManager.GetString("vwCompaniesstrCompanyTypeParameter", resourceCulture)
		End Get
	End Property
	
	Friend Shared ReadOnly Property vwCompaniesstrNameParameter() As String
		Get
			Return ResourceManager.GetString("vwCompaniesstrNameParameter", resourceCulture)
		End Get
	End Property
	
	''' <summary>
	''' The vwCompanyInfoContacts group begins with its one lowercase "bln" parameter key. Its
	''' column keys such as ContactFirstNameDescription appear under several other prefixes as well
	''' (vwContacts, vwContactAssignedTo, vwCustomerContacts, vwEmployeeFilterByName), and every
	''' copy is an independent entry, so fixing a translation in one does not change the others.
	''' </summary>
	Friend Shared ReadOnly Property vwCompanyInfoContactsblnActiveParameter() As String
		Get
			Return ResourceManager.GetString("vwCompanyInfoContactsblnActiveParameter", resourceCulture)
		End Get
	End Property
	
	Friend Shared ReadOnly Property vwCompanyInfoContactsContactCodeDescription() As String
		Get
			Return ResourceManager.GetString("vwCompanyInfoContactsContactCodeDescription", resourceCulture)
		End Get
	End Property
	
	Friend Shared ReadOnly Property vwCompanyInfoContactsContactEmailDescription() As String
		Get
			Return ResourceManager.GetString("vwCompanyInfoContactsContactEmailDescription", resourceCulture)
		End Get
	End Property
	
	Friend Shared ReadOnly Property vwCompanyInfoContactsContactFaxDescription() As String
		Get
			Return ResourceManager.GetString("vwCompanyInfoContactsContactFaxDescription", resourceCulture)
		End Get
	End Property
	
	Friend Shared ReadOnly Property vwCompanyInfoContactsContactFirstNameDescription() As String
		Get
			Return ResourceManager.GetString("vwCompanyInfoContactsContactFirstNameDescription", resourceCulture)
		End Get
	End Property
	
	''' <summary>
	''' The ID column key for vwCompanyInfoContacts. Its text is read through this exact literal, so
	''' renaming the property alone keeps it working, while renaming the literal makes GetString
	''' return Nothing unless an entry with the new name exists.
	''' </summary>
	Friend Shared ReadOnly Property vwCompanyInfoContactsContactIDDescription() As String
		Get
			Return ResourceManager.GetString("vwCompanyInfoContactsContactIDDescription", resourceCulture)
		End Get
	End Property
	
	Friend Shared ReadOnly Property vwCompanyInfoContactsContactIsActiveDescription() As String
		Get
			Return ResourceManager.GetString("vwCompanyInfoContactsContactIsActiveDescription", resourceCulture)
		End Get
	End Property
	
	Friend Shared ReadOnly Property vwCompanyInfoContactsContactLastNameDescription() As String
		Get
			Return ResourceManager.GetString("vwCompanyInfoContactsContactLastNameDescription", resourceCulture)
		End Get
	End Property
	
	Friend Shared ReadOnly Property vwCompanyInfoContactsContactMobileDescription() As String
		Get
			Return ResourceManager.GetString("vwCompanyInfoContactsContactMobileDescription", resourceCulture)
		End Get
	End Property
	
	Friend Shared ReadOnly Property vwCompanyInfoContactsContactNoteDescription() As String
		Get
			Return ResourceManager.GetString("vwCompanyInfoContactsContactNoteDescription", resourceCulture)
		End Get
	End Property
	
	Friend Shared ReadOnly Property vwCompanyInfoContactsContactPhone1Description() As String
		Get
			Return ResourceManager.GetString("vwCompanyInfoContactsContactPhone1Description", resourceCulture)
		End Get
	End Property
	
	Friend Shared ReadOnly Property vwCompanyInfoContactsContactPhone2Description() As String
		Get
			Return ResourceManager.GetString("vwCompanyInfoContactsContactPhone2Description", resourceCulture)
		End Get
	End Property
	
	Friend Shared ReadOnly Property vwCompanyInfoContactsContactPositionDescription() As String
		Get
			Return ResourceManager.GetString("vwCompanyInfoContactsContactPositionDescription", resourceCulture)
		End Get
	End Property
	
	Friend Shared ReadOnly Property vwCompanyInfoContactsDescription() As String
		Get
			Return ResourceManager.GetString("vwCompanyInfoContactsDescription", resourceCulture)
		End Get
	End Property
	
	''' <summary>
	''' The "int" prefix is kept verbatim in this parameter key: vwCompanyInfoContacts +
	''' intCompanyID + Parameter. The same middle part appears under vwContactAssignedTo and
	''' vwContacts, each as its own entry.
	''' </summary>
	Friend Shared ReadOnly Property vwCompanyInfoContactsintCompanyIDParameter() As String
		Get
			Return ResourceManager.GetString("vwCompanyInfoContactsintCompanyIDParameter", resourceCulture)
		End Get
	End Property
	
	Friend Shared ReadOnly Property vwCompanyInfoContactsName() As String
		Get
			Return ResourceManager.GetString("vwCompanyInfoContactsName", resourceCulture)
		End Get
	End Property
	
	''' <summary>
	''' The last vwCompanyInfoContacts key. SalutationName sorts after the Name key because "Sa"
	''' compares greater than "Na".
	''' </summary>
	Friend Shared ReadOnly Property vwCompanyInfoContactsSalutationNameDescription() As String
		Get
			Return ResourceManager.GetString("vwCompanyInfoContactsSalutationNameDescription", resourceCulture)
		End Get
	End Property
	
	''' <summary>
	''' The vwCompanyTypes group has one column pair, CompanyTypeID and CompanyTypeName, plus the
	''' bare Description and Name keys and two Parameter keys. The "bln" key sorts first for the
	''' same case-insensitive reason as in vwCompanies.
	''' </summary>
	Friend Shared ReadOnly Property vwCompanyTypesblnShowParameter() As String
		Get
			Return ResourceManager.GetString("vwCompanyTypesblnShowParameter", resourceCulture)
		End Get
	End Property
	
	Friend Shared ReadOnly Property vwCompanyTypesCompanyTypeIDDescription() As String
		Get
			Return ResourceManager.GetString("vwCompanyTypesCompanyTypeIDDescription", resourceCulture)
		End Get
	End Property
	
	Friend Shared ReadOnly Property vwCompanyTypesCompanyTypeNameDescription() As String
		Get
			Return ResourceManager.GetString("vwCompanyTypesCompanyTypeNameDescription", resourceCulture)
		End Get
	End Property
	
	Friend Shared ReadOnly Property vwCompanyTypesDescription() As String
		Get
			Return ResourceManager.GetString("vwCompanyTypesDescription", resourceCulture)
		End Get
	End Property
	
	Friend Shared ReadOnly Property vwCompanyTypesName() As String
		Get
			Return ResourceManager.GetString("vwCompanyTypesName", resourceCulture)
		End Get
	End Property
	
	''' <summary>
	''' This parameter key shares its middle part "strCompanyType" with vwCompanies and
	''' vwCustomerContacts. Because the prefix is part of the name, the three lookups never collide.
	''' </summary>
	Friend Shared ReadOnly Property vwCompanyTypesstrCompanyTypeParameter() As String
		Get
			Return ResourceManager.GetString("vwCompanyTypesstrCompanyTypeParameter", resourceCulture)
		End Get
	End Property
	
	''' <summary>
	''' The vwCondition group spells its parameter prefix "bool" where other groups use "bln". Each
	''' key must be written as it is spelled in the resources; writing
	''' "vwConditionblnIsActiveParameter" here would look up a different name and get Nothing.
	''' </summary>
	Friend Shared ReadOnly Property vwConditionboolIsActiveParameter() As String
		Get
			Return ResourceManager.GetString("vwConditionboolIsActiveParameter", resourceCulture)
		End Get
	End Property
	
	''' <summary>
	''' "Description" appears twice in this key: the column is ConditionDescription and the suffix
	''' is Description again. Both words are required; "vwConditionConditionDescription" would name
	''' a different entry.
	''' </summary>
	Friend Shared ReadOnly Property vwConditionConditionDescriptionDescription() As String
		Get
			Return ResourceManager.GetString("vwConditionConditionDescriptionDescription", resourceCulture)
		End Get
	End Property
	
	Friend Shared ReadOnly Property vwConditionConditionIDDescription() As String
		Get
			Return ResourceManager.GetString("vwConditionConditionIDDescription", resourceCulture)
		End Get
	End Property
	
	Friend Shared ReadOnly Property vwConditionConditionIsActiveDescription() As String
		Get
			Return ResourceManager.GetString("vwConditionConditionIsActiveDescription", resourceCulture)
		End Get
	End Property
	
	''' <summary>
	''' The bare Description key of vwCondition sorts after ConditionIsActiveDescription because
	''' "Con" compares less than "Des".
	''' </summary>
	Friend Shared ReadOnly Property vwConditionDescription() As String
		Get
			Return ResourceManager.GetString("vwConditionDescription", resourceCulture)
		End Get
	End Property
	
	Friend Shared ReadOnly Property vwConditionName() As String
		Get
			Return ResourceManager.GetString("vwConditionName", resourceCulture)
		End Get
	End Property
	
	''' <summary>
	''' The only vwCondition parameter key besides the "bool" one, formed as vwCondition +
	''' strDescription + Parameter.
	''' </summary>
	Friend Shared ReadOnly Property vwConditionstrDescriptionParameter() As String
		Get
			Return ResourceManager.GetString("vwConditionstrDescriptionParameter", resourceCulture)
		End Get
	End Property
	
	''' <summary>
	''' The vwConfigurations group pairs each column with a parameter key: ConfigurationKey with
	''' strKey, ConfigurationPC with strPC, and ConfigurationValue with strValue. Each of the six is
	''' a separate entry.
	''' </summary>
	Friend Shared ReadOnly Property vwConfigurationsConfigurationKeyDescription() As String
		Get
			Return ResourceManager.GetString("vwConfigurationsConfigurationKeyDescription", resourceCulture)
		End Get
	End Property
	
	Friend Shared ReadOnly Property vwConfigurationsConfigurationPCDescription() As String
		Get
			Return ResourceManager.GetString("vwConfigurationsConfigurationPCDescription", resourceCulture)
		End Get
	End Property
	
	Friend Shared ReadOnly Property vwConfigurationsConfigurationValueDescription() As String
		Get
			Return ResourceManager.GetString("vwConfigurationsConfigurationValueDescription", resourceCulture)
		End Get
	End Property
	
	Friend Shared ReadOnly Property vwConfigurationsDescription() As String
		Get
			Return ResourceManager.GetString("vwConfigurationsDescription", resourceCulture)
		End Get
	End Property
	
	Friend Shared ReadOnly Property vwConfigurationsName() As String
		Get
			Return ResourceManager.GetString("vwConfigurationsName", resourceCulture)
		End Get
	End Property
	
	''' <summary>
	''' The parameter keys sort after the bare Name key because lowercase "s" compares greater than
	''' "N" when case is ignored.
	''' </summary>
	Friend Shared ReadOnly Property vwConfigurationsstrKeyParameter() As String
		Get
			Return ResourceManager.GetString("vwConfigurationsstrKeyParameter", resourceCulture)
		End Get
	End Property
	
	Friend Shared ReadOnly Property vwConfigurationsstrPCParameter() As String
		Get
			Return ResourceManager.GetString("vwConfigurationsstrPCParameter", resourceCulture)
		End Get
	End Property
	
	Friend Shared ReadOnly Property vwConfigurationsstrValueParameter() As String
		Get
			Return ResourceManager.GetString("vwConfigurationsstrValueParameter", resourceCulture)
		End Get
	End Property
	
	''' <summary>
	''' The vwContactAssignedTo group holds CompanyID, ContactFirstName, ContactID and
	''' ContactLastName column keys, the bare Description and Name keys, and one "int" parameter
	''' key.
	''' </summary>
	Friend Shared ReadOnly Property vwContactAssignedToCompanyIDDescription() As String
		Get
			Return ResourceManager.GetString("vwContactAssignedToCompanyIDDescription", resourceCulture)
		End Get
	End Property
	
	Friend Shared ReadOnly Property vwContactAssignedToContactFirstNameDescription() As String
		Get
			Return ResourceManager.GetString("vwContactAssignedToContactFirstNameDescription", resourceCulture)
		End Get
	End Property
	
	Friend Shared ReadOnly Property vwContactAssignedToContactIDDescription() As String
		Get
			Return ResourceManager.GetString("vwContactAssignedToContactIDDescription", resourceCulture)
		End Get
	End Property
	
	Friend Shared ReadOnly Property vwContactAssignedToContactLastNameDescription() As String
		Get
			Return ResourceManager.GetString("vwContactAssignedToContactLastNameDescription", resourceCulture)
		End Get
	End Property
	
	Friend Shared ReadOnly Property vwContactAssignedToDescription() As String
		Get
			Return ResourceManager.GetString("vwContactAssignedToDescription", resourceCulture)
		End Get
	End Property
	
	''' <summary>
	''' "intCompanyID" sorts between Description and Name since "i" falls between "D" and "N" when
	''' case is ignored.
	''' </summary>
	Friend Shared ReadOnly Property vwContactAssignedTointCompanyIDParameter() As String
		Get
			Return ResourceManager.GetString("vwContactAssignedTointCompanyIDParameter", resourceCulture)
		End Get
	End Property
	
	Friend Shared ReadOnly Property vwContactAssignedToName() As String
		Get
			Return ResourceManager.GetString("vwContactAssignedToName", resourceCulture)
		End Get
	End Property
	
	''' <summary>
	''' The vwContactAttachment group covers the AttachmentFileName, AttachmentID and
	''' AttachmentTypeID columns. Its keys are a prefix of the vwContactAttachmentType keys that
	''' follow, so a text search for "vwContactAttachment" matches both groups.
	''' </summary>
	Friend Shared ReadOnly Property vwContactAttachmentAttachmentFileNameDescription() As String
		Get
			Return ResourceManager.GetString("vwContactAttachmentAttachmentFileNameDescription", resourceCulture)
		End Get
	End Property
	
	Friend Shared ReadOnly Property vwContactAttachmentAttachmentIDDescription() As String
		Get
			Return ResourceManager.GetString("vwContactAttachmentAttachmentIDDescription", resourceCulture)
		End Get
	End Property
	
	Friend Shared ReadOnly Property vwContactAttachmentAttachmentTypeIDDescription() As String
		Get
			Return ResourceManager.GetString("vwContactAttachmentAttachmentTypeIDDescription", resourceCulture)
		End Get
	End Property
	
	Friend Shared ReadOnly Property vwContactAttachmentDescription() As String
		Get
			Return ResourceManager.GetString("vwContactAttachmentDescription", resourceCulture)
		End Get
	End Property
	
	''' <summary>
	''' The middle part of this parameter key repeats the group name: vwContactAttachment +
	''' intContactAttachmentID + Parameter.
	''' </summary>
	Friend Shared ReadOnly Property vwContactAttachmentintContactAttachmentIDParameter() As String
		Get
			Return ResourceManager.GetString("vwContactAttachmentintContactAttachmentIDParameter", resourceCulture)
		End Get
	End Property
	
	Friend Shared ReadOnly Property vwContactAttachmentName() As String
		Get
			Return ResourceManager.GetString("vwContactAttachmentName", resourceCulture)
		End Get
	End Property
	
	''' <summary>
	''' The vwContactAttachmentType group sorts right after vwContactAttachmentName because "Type"
	''' compares greater than "Name". This key has "Description" twice: the column
	''' AttachmentTypeDescription plus the Description suffix.
	''' </summary>
	Friend Shared ReadOnly Property vwContactAttachmentTypeAttachmentTypeDescriptionDescription() As String
		Get
			Return ResourceManager.GetString("vwContactAttachmentTypeAttachmentTypeDescriptionDescription", resourceCulture)
		End Get
	End Property
	
	''' <summary>
	''' The key vwContactAttachmentTypeAttachmentTypeIDDescription is separate from
	''' vwContactAttachmentAttachmentTypeIDDescription above, even though both end in
	''' AttachmentTypeIDDescription.
	''' </summary>
	Friend Shared ReadOnly Property vwContactAttachmentTypeAttachmentTypeIDDescription() As String
		Get
			Return ResourceManager.GetString("vwContactAttachmentTypeAttachmentTypeIDDescription", resourceCulture)
		End Get
	End Property
	
	Friend Shared ReadOnly Property vwContactAttachmentTypeDescription() As String
		Get
			Return ResourceManager.GetString("vwContactAttachmentTypeDescription", resourceCulture)
		End Get
	End Property
	
	Friend Shared ReadOnly Property vwContactAttachmentTypeName() As String
		Get
			Return ResourceManager.GetString("vwContactAttachmentTypeName", resourceCulture)
		End Get
	End Property
	
	''' <summary>
	''' This parameter key also carries the doubled wording, with "Description" inside the middle
	''' part "strAttachmentTypeDescription" before the Parameter suffix.
	''' </summary>
	Friend Shared ReadOnly Property vwContactAttachmentTypestrAttachmentTypeDescriptionParameter() As String
		Get
			Return ResourceManager.GetString("vwContactAttachmentTypestrAttachmentTypeDescriptionParameter", resourceCulture)
		End Get
	End Property
	
	''' <summary>
	''' The vwContactsCheckCode group sorts before the plain vwContacts column keys because
	''' "CheckCode" compares less than "CompanyID" at the third letter. Its ContactCode, ContactID
	''' and ContactIsActive keys do not share entries with the vwContacts keys of the same column
	''' names.
	''' </summary>
	Friend Shared ReadOnly Property vwContactsCheckCodeContactCodeDescription() As String
		Get
			Return ResourceManager.GetString("vwContactsCheckCodeContactCodeDescription", resourceCulture)
		End Get
	End Property
	
	Friend Shared ReadOnly Property vwContactsCheckCodeContactIDDescription() As String
		Get
			Return ResourceManager.GetString("vwContactsCheckCodeContactIDDescription", resourceCulture)
		End Get
	End Property
	
	Friend Shared ReadOnly Property vwContactsCheckCodeContactIsActiveDescription() As String
		Get
			Return ResourceManager.GetString("vwContactsCheckCodeContactIsActiveDescription", resourceCulture)
		End Get
	End Property
	
	Friend Shared ReadOnly Property vwContactsCheckCodeDescription() As String
		Get
			Return ResourceManager.GetString("vwContactsCheckCodeDescription", resourceCulture)
		End Get
	End Property
	
	Friend Shared ReadOnly Property vwContactsCheckCodeName() As String
		Get
			Return ResourceManager.GetString("vwContactsCheckCodeName", resourceCulture)
		End Get
	End Property
	
	''' <summary>
	''' The one vwContactsCheckCode parameter key. It has the same middle part "strCode" as
	''' vwContactsstrCodeParameter, but a longer prefix, so it is a distinct entry.
	''' </summary>
	Friend Shared ReadOnly Property vwContactsCheckCodestrCodeParameter() As String
		Get
			Return ResourceManager.GetString("vwContactsCheckCodestrCodeParameter", resourceCulture)
		End Get
	End Property
	
	''' <summary>
	''' The vwContacts group is the largest contact group here. ContactInitials appears under this
	''' prefix and none of the other contact prefixes in this class, and DepartmentID is shared only
	''' with vwCommsContacts.
	''' </summary>
	Friend Shared ReadOnly Property vwContactsCompanyIDDescription() As String
		Get
			Return ResourceManager.GetString("vwContactsCompanyIDDescription", resourceCulture)
		End Get
	End Property
	
	Friend Shared ReadOnly Property vwContactsContactCodeDescription() As String
		Get
			Return ResourceManager.GetString("vwContactsContactCodeDescription", resourceCulture)
		End Get
	End Property
	
	Friend Shared ReadOnly Property vwContactsContactEmailDescription() As String
		Get
			Return ResourceManager.GetString("vwContactsContactEmailDescription", resourceCulture)
		End Get
	End Property
	
	Friend Shared ReadOnly Property vwContactsContactFaxDescription() As String
		Get
			Return ResourceManager.GetString("vwContactsContactFaxDescription", resourceCulture)
		End Get
	End Property
	
	Friend Shared ReadOnly Property vwContactsContactFirstNameDescription() As String
		Get
			Return ResourceManager.GetString("vwContactsContactFirstNameDescription", resourceCulture)
		End Get
	End Property
	
	Friend Shared ReadOnly Property vwContactsContactIDDescription() As String
		Get
			Return ResourceManager.GetString("vwContactsContactIDDescription", resourceCulture)
		End Get
	End Property
	
	''' <summary>
	''' Initials sorts between ID and IsActive because "Ini" compares less than "IsA" at the second
	''' letter.
	''' </summary>
	Friend Shared ReadOnly Property vwContactsContactInitialsDescription() As String
		Get
			Return ResourceManager.GetString("vwContactsContactInitialsDescription", resourceCulture)
		End Get
	End Property
	
	Friend Shared ReadOnly Property vwContactsContactIsActiveDescription() As String
		Get
			Return ResourceManager.GetString("vwContactsContactIsActiveDescription", resourceCulture)
		End Get
	End Property
	
	Friend Shared ReadOnly Property vwContactsContactLastNameDescription() As String
		Get
			Return ResourceManager.GetString("vwContactsContactLastNameDescription", resourceCulture)
		End Get
	End Property
	
	Friend Shared ReadOnly Property vwContactsContactMobileDescription() As String
		Get
			Return ResourceManager.GetString("vwContactsContactMobileDescription", resourceCulture)
		End Get
	End Property
	
	Friend Shared ReadOnly Property vwContactsContactNoteDescription() As String
		Get
			Return ResourceManager.GetString("vwContactsContactNoteDescription", resourceCulture)
		End Get
	End Property
	
	''' <summary>
	''' As in the other contact groups, Phone1 and Phone2 are separate keys told apart only by the
	''' digit. A resource file that has one but not the other makes only the missing one return
	''' Nothing.
	''' </summary>
	Friend Shared ReadOnly Property vwContactsContactPhone1Description() As String
		Get
			Return ResourceManager.GetString("vwContactsContactPhone1Description", resourceCulture)
		End Get
	End Property
	
	Friend Shared ReadOnly Property vwContactsContactPhone2Description() As String
		Get
			Return ResourceManager.GetString("vwContactsContactPhone2Description", resourceCulture)
		End Get
	End Property
	
	Friend Shared ReadOnly Property vwContactsContactPositionDescription() As String
		Get
			Return ResourceManager.GetString("vwContactsContactPositionDescription", resourceCulture)
		End Get
	End Property
	
	Friend Shared ReadOnly Property vwContactsDepartmentIDDescription() As String
		Get
			Return ResourceManager.GetString("vwContactsDepartmentIDDescription", resourceCulture)
		End Get
	End Property
	
	Friend Shared ReadOnly Property vwContactsDescription() As String
		Get
			Return ResourceManager.GetString("vwContactsDescription", resourceCulture)
		End Get
	End Property
	
	''' <summary>
	''' The parameter key intCompanyID comes after the bare Description key and before Name,
	''' following the same case-insensitive order as the rest of the class.
	''' </summary>
	Friend Shared ReadOnly Property vwContactsintCompanyIDParameter() As String
		Get
			Return ResourceManager.GetString("vwContactsintCompanyIDParameter", resourceCulture)
		End Get
	End Property
	
	Friend Shared ReadOnly Property vwContactsName() As String
		Get
			Return ResourceManager.GetString("vwContactsName", resourceCulture)
		End Get
	End Property
	
	Friend Shared ReadOnly Property vwContactsSalutationNameDescription() As String
		Get
			Return ResourceManager.GetString("vwContactsSalutationNameDescription", resourceCulture)
		End Get
	End Property
	
	''' <summary>
	''' The vwContacts parameter keys strCode, strFirstName and strLastName close the group after
	''' SalutationNameDescription, because "st" compares greater than "Sa".
	''' </summary>
	Friend Shared ReadOnly Property vwContactsstrCodeParameter() As String
		Get
			Return ResourceManager.GetString("vwContactsstrCodeParameter", resourceCulture)
		End Get
	End Property
	
	Friend Shared ReadOnly Property vwContactsstrFirstNameParameter() As String
		Get
			Return ResourceManager.GetString("vwContactsstrFirstNameParameter", resourceCulture)
		End Get
	End Property
	
	Friend Shared ReadOnly Property vwContactsstrLastNameParameter() As String
		Get
			Return ResourceManager.GetString("vwContactsstrLastNameParameter", resourceCulture)
		End Get
	End Property
	
	''' <summary>
	''' The vwCountries group has CountryCode, CountryID and CountryName column keys, the bare
	''' Description and Name keys, and two parameter keys, strCode and strName.
	''' </summary>
	Friend Shared ReadOnly Property vwCountriesCountryCodeDescription() As String
		Get
			Return ResourceManager.GetString("vwCountriesCountryCodeDescription", resourceCulture)
		End Get
	End Property
	
	Friend Shared ReadOnly Property vwCountriesCountryIDDescription() As String
		Get
			Return ResourceManager.GetString("vwCountriesCountryIDDescription", resourceCulture)
		End Get
	End Property
	
	Friend Shared ReadOnly Property vwCountriesCountryNameDescription() As String
		Get
			Return ResourceManager.GetString("vwCountriesCountryNameDescription", resourceCulture)
		End Get
	End Property
	
	Friend Shared ReadOnly Property vwCountriesDescription() As String
		Get
			Return ResourceManager.GetString("vwCountriesDescription", resourceCulture)
		End Get
	End Property
	
	Friend Shared ReadOnly Property vwCountriesName() As String
		Get
			Return ResourceManager.GetString("vwCountriesName", resourceCulture)
		End Get
	End Property
	
	''' <summary>
	''' The key "vwCountriesstrCodeParameter" has the same middle part as
	''' vwCompaniesstrCodeParameter and others; only the prefix tells them apart, so copying a
	''' literal between groups without changing the prefix reads the wrong group's text.
	''' </summary>
	Friend Shared ReadOnly Property vwCountriesstrCodeParameter() As String
		Get
			Return ResourceManager.GetString("vwCountriesstrCodeParameter", resourceCulture)
		End Get
	End Property
	
	Friend Shared ReadOnly Property vwCountriesstrNameParameter() As String
		Get
			Return ResourceManager.GetString("vwCountriesstrNameParameter", resourceCulture)
		End Get
	End Property
	
	''' <summary>
	''' The vwCustomerContacts group has four column keys and four "str" parameter keys, and no
	''' "int" parameter key among its members in this class.
	''' </summary>
	Friend Shared ReadOnly Property vwCustomerContactsCompanyIDDescription() As String
		Get
			Return ResourceManager.GetString("vwCustomerContactsCompanyIDDescription", resourceCulture)
		End Get
	End Property
	
	Friend Shared ReadOnly Property vwCustomerContactsContactFirstNameDescription() As String
		Get
			Return ResourceManager.GetString("vwCustomerContactsContactFirstNameDescription", resourceCulture)
		End Get
	End Property
	
	Friend Shared ReadOnly Property vwCustomerContactsContactIDDescription() As String
		Get
			Return ResourceManager.GetString("vwCustomerContactsContactIDDescription", resourceCulture)
		End Get
	End Property
	
	Friend Shared ReadOnly Property vwCustomerContactsContactLastNameDescription() As String
		Get
			Return ResourceManager.GetString("vwCustomerContactsContactLastNameDescription", resourceCulture)
		End Get
	End Property
	
	Friend Shared ReadOnly Property vwCustomerContactsDescription() As String
		Get
			Return ResourceManager.GetString("vwCustomerContactsDescription", resourceCulture)
		End Get
	End Property
	
	Friend Shared ReadOnly Property vwCustomerContactsName() As String
		Get
			Return ResourceManager.GetString("vwCustomerContactsName", resourceCulture)
		End Get
	End Property
	
	''' <summary>
	''' strCompanyName sorts before strCompanyType since "N" comes before "T". Both are separate
	''' from the vwCompanies parameter keys with similar middle parts.
	''' </summary>
	Friend Shared ReadOnly Property vwCustomerContactsstrCompanyNameParameter() As String
		Get
			Return ResourceManager.GetString("vwCustomerContactsstrCompanyNameParameter", resourceCulture)
		End Get
	End Property
	
	Friend Shared ReadOnly Property vwCustomerContactsstrCompanyTypeParameter() As String
		Get
			Return ResourceManager.GetString("vwCustomerContactsstrCompanyTypeParameter", resourceCulture)
		End Get
	End Property
	
	Friend Shared ReadOnly Property vwCustomerContactsstrFirstNameParameter() As String
		Get
			Return ResourceManager.GetString("vwCustomerContactsstrFirstNameParameter", resourceCulture)
		End Get
	End Property
	
	Friend Shared ReadOnly Property vwCustomerContactsstrLastNameParameter() As String
		Get
			Return ResourceManager.GetString("vwCustomerContactsstrLastNameParameter", resourceCulture)
		End Get
	End Property
	
	''' <summary>
	''' The vwDefaults group has DefaultKey and DefaultValue column keys but only one parameter key,
	''' strKey, unlike vwConfigurations and vwLicenses, which each have a strValue parameter key as
	''' well.
	''' </summary>
	Friend Shared ReadOnly Property vwDefaultsDefaultKeyDescription() As String
		Get
			Return ResourceManager.GetString("vwDefaultsDefaultKeyDescription", resourceCulture)
		End Get
	End Property
	
	Friend Shared ReadOnly Property vwDefaultsDefaultValueDescription() As String
		Get
			Return ResourceManager.GetString("vwDefaultsDefaultValueDescription", resourceCulture)
		End Get
	End Property
	
	Friend Shared ReadOnly Property vwDefaultsDescription() As String
		Get
			Return ResourceManager.GetString("vwDefaultsDescription", resourceCulture)
		End Get
	End Property
	
	Friend Shared ReadOnly Property vwDefaultsName() As String
		Get
			Return ResourceManager.GetString("vwDefaultsName", resourceCulture)
		End Get
	End Property
	
	''' <summary>
	''' The only vwDefaults parameter key: vwDefaults + strKey + Parameter.
	''' </summary>
	Friend Shared ReadOnly Property vwDefaultsstrKeyParameter() As String
		Get
			Return ResourceManager.GetString("vwDefaultsstrKeyParameter", resourceCulture)
		End Get
	End Property
	
	''' <summary>
	''' The vwDepartment group holds DepartmentCode, DepartmentID and DepartmentName columns. The
	''' singular prefix vwDepartment differs from the DepartmentID column text used under vwContacts
	''' and vwCommsContacts.
	''' </summary>
	Friend Shared ReadOnly Property vwDepartmentDepartmentCodeDescription() As String
		Get
			Return ResourceManager.GetString("vwDepartmentDepartmentCodeDescription", resourceCulture)
		End Get
	End Property
	
	Friend Shared ReadOnly Property vwDepartmentDepartmentIDDescription() As String
		Get
			Return ResourceManager.GetString("vwDepartmentDepartmentIDDescription", resourceCulture)
		End Get
	End Property
	
	Friend Shared ReadOnly Property vwDepartmentDepartmentNameDescription() As String
		Get
			Return ResourceManager.GetString("vwDepartmentDepartmentNameDescription", resourceCulture)
		End Get
	End Property
	
	Friend Shared ReadOnly Property vwDepartmentDescription() As String
		Get
			Return ResourceManager.GetString("vwDepartmentDescription", resourceCulture)
		End Get
	End Property
	
	Friend Shared ReadOnly Property vwDepartmentName() As String
		Get
			Return ResourceManager.GetString("vwDepartmentName", resourceCulture)
		End Get
	End Property
	
	''' <summary>
	''' The single vwDepartment parameter key, which closes the group after the bare Name key.
	''' </summary>
	Friend Shared ReadOnly Property vwDepartmentstrCodeParameter() As String
		Get
			Return ResourceManager.GetString("vwDepartmentstrCodeParameter", resourceCulture)
		End Get
	End Property
	
	''' <summary>
	''' The bare Description key opens the vwDiscrepancy group because "De" sorts before "Di", which
	''' puts it ahead of every "Discrepancy..." column key.
	''' </summary>
	Friend Shared ReadOnly Property vwDiscrepancyDescription() As String
		Get
			Return ResourceManager.GetString("vwDiscrepancyDescription", resourceCulture)
		End Get
	End Property
	
	Friend Shared ReadOnly Property vwDiscrepancyDiscrepancyAssetNoDescription() As String
		Get
			Return ResourceManager.GetString("vwDiscrepancyDiscrepancyAssetNoDescription", resourceCulture)
		End Get
	End Property
	
	Friend Shared ReadOnly Property vwDiscrepancyDiscrepancyIDDescription() As String
		Get
			Return ResourceManager.GetString("vwDiscrepancyDiscrepancyIDDescription", resourceCulture)
		End Get
	End Property
	
	''' <summary>
	''' The column here is DiscrepancyStatusDescription, so the full key ends in
	''' "DescriptionDescription". Both words are needed for the lookup to match.
	''' </summary>
	Friend Shared ReadOnly Property vwDiscrepancyDiscrepancyStatusDescriptionDescription() As String
		Get
			Return ResourceManager.GetString("vwDiscrepancyDiscrepancyStatusDescriptionDescription", resourceCulture)
		End Get
	End Property
	
	Friend Shared ReadOnly Property vwDiscrepancyDiscrepancyStatusIDDescription() As String
		Get
			Return ResourceManager.GetString("vwDiscrepancyDiscrepancyStatusIDDescription", resourceCulture)
		End Get
	End Property
	
	''' <summary>
	''' The lowercase "int" key sorts before LocationID because "i" comes before "L" when case is
	''' ignored.
	''' </summary>
	Friend Shared ReadOnly Property vwDiscrepancyintLocationIDParameter() As String
		Get
			Return ResourceManager.GetString("vwDiscrepancyintLocationIDParameter", resourceCulture)
		End Get
	End Property
	
	Friend Shared ReadOnly Property vwDiscrepancyLocationIDDescription() As String
		Get
			Return ResourceManager.GetString("vwDiscrepancyLocationIDDescription", resourceCulture)
		End Get
	End Property
	
	Friend Shared ReadOnly Property vwDiscrepancyName() As String
		Get
			Return ResourceManager.GetString("vwDiscrepancyName", resourceCulture)
		End Get
	End Property
	
	Friend Shared ReadOnly Property vwDiscrepancySiteIDDescription() As String
		Get
			Return ResourceManager.GetString("vwDiscrepancySiteIDDescription", resourceCulture)
		End Get
	End Property
	
	''' <summary>
	''' Two parameter keys close the vwDiscrepancy group. strStatusDescription drops the
	''' "Discrepancy" word that the matching column key DiscrepancyStatusDescriptionDescription
	''' carries, so the two do not follow the same pattern.
	''' </summary>
	Friend Shared ReadOnly Property vwDiscrepancystrDiscrepancyAssetNoParameter() As String
		Get
			Return ResourceManager.GetString("vwDiscrepancystrDiscrepancyAssetNoParameter", resourceCulture)
		End Get
	End Property
	
	Friend Shared ReadOnly Property vwDiscrepancystrStatusDescriptionParameter() As String
		Get
			Return ResourceManager.GetString("vwDiscrepancystrStatusDescriptionParameter", resourceCulture)
		End Get
	End Property
	
	''' <summary>
	''' The vwEmployeeFilterByName group has the ContactFirstName, ContactID and ContactLastName
	''' column keys, each independent of the same columns under other prefixes.
	''' </summary>
	Friend Shared ReadOnly Property vwEmployeeFilterByNameContactFirstNameDescription() As String
		Get
			Return ResourceManager.GetString("vwEmployeeFilterByNameContactFirstNameDescription", resourceCulture)
		End Get
	End Property
	
	Friend Shared ReadOnly Property vwEmployeeFilterByNameContactIDDescription() As String
		Get
			Return ResourceManager.GetString("vwEmployeeFilterByNameContactIDDescription", resourceCulture)
		End Get
	End Property
	
	Friend Shared ReadOnly Property vwEmployeeFilterByNameContactLastNameDescription() As String
		Get
			Return ResourceManager.GetString("vwEmployeeFilterByNameContactLastNameDescription", resourceCulture)
		End Get
	End Property
	
	Friend Shared ReadOnly Property vwEmployeeFilterByNameDescription() As String
		Get
			Return ResourceManager.GetString("vwEmployeeFilterByNameDescription", resourceCulture)
		End Get
	End Property
	
	''' <summary>
	''' The word "Name" is doubled here: the group prefix already ends in "Name", and the bare Name
	''' suffix is appended to it, giving "vwEmployeeFilterByNameName". Removing one "Name" would
	''' look up the group prefix alone.
	''' </summary>
	Friend Shared ReadOnly Property vwEmployeeFilterByNameName() As String
		Get
			Return ResourceManager.GetString("vwEmployeeFilterByNameName", resourceCulture)
		End Get
	End Property
	
	''' <summary>
	''' The parameter keys strFirstName and strLastName come after the bare Name key, as in the
	''' other groups.
	''' </summary>
	Friend Shared ReadOnly Property vwEmployeeFilterByNamestrFirstNameParameter() As String
		Get
			Return ResourceManager.GetString("vwEmployeeFilterByNamestrFirstNameParameter", resourceCulture)
		End Get
	End Property
	
	Friend Shared ReadOnly Property vwEmployeeFilterByNamestrLastNameParameter() As String
		Get
			Return ResourceManager.GetString("vwEmployeeFilterByNamestrLastNameParameter", resourceCulture)
		End Get
	End Property
	
	''' <summary>
	''' The vwLicenses group pairs LicenseKey with strKey and LicenseValue with strValue, the same
	''' shape as the vwConfigurations group.
	''' </summary>
	Friend Shared ReadOnly Property vwLicensesDescription() As String
		Get
			Return ResourceManager.GetString("vwLicensesDescription", resourceCulture)
		End Get
	End Property
	
	Friend Shared ReadOnly Property vwLicensesLicenseKeyDescription() As String
		Get
			Return ResourceManager.GetString("vwLicensesLicenseKeyDescription", resourceCulture)
		End Get
	End Property
	
	Friend Shared ReadOnly Property vwLicensesLicenseValueDescription() As String
		Get
			Return ResourceManager.GetString("vwLicensesLicenseValueDescription", resourceCulture)
		End Get
	End Property
	
	Friend Shared ReadOnly Property vwLicensesName() As String
		Get
			Return ResourceManager.GetString("vwLicensesName", resourceCulture)
		End Get
	End Property
	
	Friend Shared ReadOnly Property vwLicensesstrKeyParameter() As String
		Get
			Return ResourceManager.GetString("vwLicensesstrKeyParameter", resourceCulture)
		End Get
	End Property
	
	''' <summary>
	''' The last vwLicenses key, vwLicenses + strValue + Parameter.
	''' </summary>
	Friend Shared ReadOnly Property vwLicensesstrValueParameter() As String
		Get
			Return ResourceManager.GetString("vwLicensesstrValueParameter", resourceCulture)
		End Get
	End Property
	
	''' <summary>
	''' The vwLocationAll group sorts ahead of the rest of the vwLocation keys because "All"
	''' compares less than "Description". It has one column key, LocationName, and one parameter
	''' key, strLocationName.
	''' </summary>
	Friend Shared ReadOnly Property vwLocationAllDescription() As String
		Get
			Return ResourceManager.GetString("vwLocationAllDescription", resourceCulture)
		End Get
	End Property
	
	Friend Shared ReadOnly Property vwLocationAllLocationNameDescription() As String
		Get
			Return ResourceManager.GetString("vwLocationAllLocationNameDescription", resourceCulture)
		End Get
	End Property
	
	Friend Shared ReadOnly Property vwLocationAllName() As String
		Get
			Return ResourceManager.GetString("vwLocationAllName", resourceCulture)
		End Get
	End Property
	
	''' <summary>
	''' This key matches vwLocationstrLocationNameParameter in every part except the "All" in the
	''' prefix, so the two lookups read separate entries.
	''' </summary>
	Friend Shared ReadOnly Property vwLocationAllstrLocationNameParameter() As String
		Get
			Return ResourceManager.GetString("vwLocationAllstrLocationNameParameter", resourceCulture)
		End Get
	End Property
	
	''' <summary>
	''' The remaining vwLocation keys start here. The case-insensitive sort places the "int"
	''' parameter key before the Location... column keys, and the vwLocationMobile keys fall in
	''' between vwLocationLocationNotesDescription and vwLocationName, because "Mobile" sorts after
	''' "LocationNotes" and before "Name".
	''' </summary>
	Friend Shared ReadOnly Property vwLocationDescription() As String
		Get
			Return ResourceManager.GetString("vwLocationDescription", resourceCulture)
		End Get
	End Property
	
	''' <summary>
	''' The only "int" parameter key of the vwLocation group: vwLocation + intSiteID + Parameter.
	''' </summary>
	Friend Shared ReadOnly Property vwLocationintSiteIDParameter() As String
		Get
			Return ResourceManager.GetString("vwLocationintSiteIDParameter", resourceCulture)
		End Get
	End Property
	
	''' <summary>
	''' "Description" appears twice because the column is LocationDescription; the literal must keep
	''' both.
	''' </summary>
	Friend Shared ReadOnly Property vwLocationLocationDescriptionDescription() As String
		Get
			Return ResourceManager.GetString("vwLocationLocationDescriptionDescription", resourceCulture)
		End Get
	End Property
	
	Friend Shared ReadOnly Property vwLocationLocationIDDescription() As String
		Get
			Return ResourceManager.GetString("vwLocationLocationIDDescription", resourceCulture)
		End Get
	End Property
	
	Friend Shared ReadOnly Property vwLocationLocationNameDescription() As String
		Get
			Return ResourceManager.GetString("vwLocationLocationNameDescription", resourceCulture)
		End Get
	End Property
	
	Friend Shared ReadOnly Property vwLocationLocationNotesDescription() As String
		Get
			Return ResourceManager.GetString("vwLocationLocationNotesDescription", resourceCulture)
		End Get
	End Property
	
	''' <summary>
	''' The bare Description key of the vwLocationMobile group, placed inside the vwLocation keys by
	''' the sort.
	''' </summary>
	Friend Shared ReadOnly Property vwLocationMobileDescription() As String
		Get
			Return ResourceManager.GetString("vwLocationMobileDescription", resourceCulture)
		End Get
	End Property
	
	''' <summary>
	''' "Mobile" appears twice: once in the prefix vwLocationMobile and once at the start of the
	''' column MobileNewLocationCode. Both are needed; "vwLocationMobileNewLocationCodeDescription"
	''' would name a different entry.
	''' </summary>
	Friend Shared ReadOnly Property vwLocationMobileMobileNewLocationCodeDescription() As String
		Get
			Return ResourceManager.GetString("vwLocationMobileMobileNewLocationCodeDescription", resourceCulture)
		End Get
	End Property
	
	Friend Shared ReadOnly Property vwLocationMobileMobileNewLocationIDDescription() As String
		Get
			Return ResourceManager.GetString("vwLocationMobileMobileNewLocationIDDescription", resourceCulture)
		End Get
	End Property
	
	Friend Shared ReadOnly Property vwLocationMobileName() As String
		Get
			Return ResourceManager.GetString("vwLocationMobileName", resourceCulture)
		End Get
	End Property
	
	''' <summary>
	''' SiteNameDescription under vwLocationMobile is separate from
	''' vwCommsLocationSiteNameDescription; the sort puts this key after vwLocationMobileName, and
	''' the vwLocation group then continues with vwLocationName.
	''' </summary>
	Friend Shared ReadOnly Property vwLocationMobileSiteNameDescription() As String
		Get
			Return ResourceManager.GetString("vwLocationMobileSiteNameDescription", resourceCulture)
		End Get
	End Property
	
	Friend Shared ReadOnly Property vwLocationName() As String
		Get
			Return ResourceManager.GetString("vwLocationName", resourceCulture)
		End Get
	End Property
	
	Friend Shared ReadOnly Property vwLocationSiteIDDescription() As String
		Get
			Return ResourceManager.GetString("vwLocationSiteIDDescription", resourceCulture)
		End Get
	End Property
	
	''' <summary>
	''' The only "str" parameter key for vwLocation. vwLocationAllstrLocationNameParameter has the
	''' same middle and suffix but is a separate entry.
	''' </summary>
	Friend Shared ReadOnly Property vwLocationstrLocationNameParameter() As String
		Get
			Return ResourceManager.GetString("vwLocationstrLocationNameParameter", resourceCulture)
		End Get
	End Property
	
	''' <summary>
	''' The vwMaintenanceCompany group has CompanyID and CompanyName column keys and the bare
	''' Description key. These column parts are the same as in the vwCompanies group, but the
	''' different prefix makes each one its own entry.
	''' </summary>
	Friend Shared ReadOnly Property vwMaintenanceCompanyCompanyIDDescription() As String
		Get
			Return ResourceManager.GetString("vwMaintenanceCompanyCompanyIDDescription", resourceCulture)
		End Get
	End Property
	
	Friend Shared ReadOnly Property vwMaintenanceCompanyCompanyNameDescription() As String
		Get
			Return ResourceManager.GetString("vwMaintenanceCompanyCompanyNameDescription", resourceCulture)
		End Get
	End Property
	
	''' <summary>
	''' The bare Description key sorts after the Company... column keys because "D" comes after "C".
	''' Like every getter here, it returns Nothing when no culture has an entry under this key.
	''' </summary>
	Friend Shared ReadOnly Property vwMaintenanceCompanyDescription() As String
		Get
			Return ResourceManager.GetString("vwMaintenanceCompanyDescription", resourceCulture)
		End Get
	End Property
End Class
