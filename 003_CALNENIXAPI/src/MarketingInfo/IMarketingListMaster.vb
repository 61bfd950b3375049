' Declares a marketing list header and its typed collection filled by organization, unit and list
' code. The header holds cost and dates, load counters, per-channel usage limits, deletion
' markers, query settings, exclusion settings and opt-in codes. It exposes get-only child
' collections for details, serve histories, mail masters and related lists. It has four methods:
' loading, filtering related objects by an exclusion flag, purging, and an upload. Three of these
' return a value to the caller and the filter returns nothing.
Imports CALNENIX.API.Core
Imports CALNENIX.API.MetaDataInfo
Imports CALNENIX.API.PersonaSecurityInfo
Namespace MarketingInfo
Public Interface IMarketingListMaster
	Inherits CALNENIX.API.Core.IBusinessObject

	Property OrganizationId() As String
	Property OrganizationUnitId() As String
	Property CreationMethodCode() As ICode
	Property CreationMethodCodeString() As String
	Property ListSourceCode() As ICode
	Property ListSourceCodeString() As String
	Property DepartmentCode() As ICode
	Property DepartmentCodeString() As String
	Property CampaignCode() As ICode
	Property CampaignCodeString() As String
	Property Description() As String
	Property ListCost() As Decimal
	Property ListCreationDate() As DateTime
	Property ListExpirationDate() As DateTime
	Property ExcludeRemovalFlag() As Boolean
	''' <summary>
	''' Six settable Long counters record load results: uploaded, rejected, customers referenced,
	''' prospects referenced, new prospects added, and removals rejected.
	''' </summary>
	Property RecordsUploaded() As Long
	Property RecordsRejected() As Long
	Property CustomersReferenced() As Long
	Property ProspectsReferenced() As Long
	Property NewProspectsAdded() As Long
	Property RemovalsRejected() As Long
	''' <summary>
	''' Usage limits mirror the list entry interface. A UsageLimitCode pair comes first, then a
	''' Boolean flag and an Integer count for each of mail, phone, fax, e-mail and combined use.
	''' </summary>
	Property UsageLimitCode() As ICode
	Property UsageLimitCodeString() As String
	Property MailUseFlag() As Boolean
	Property MailUseNumber() As Integer
	Property PhoneUseFlag() As Boolean
	Property PhoneUseNumber() As Integer
	Property FaxUseFlag() As Boolean
	Property FaxUseNumber() As Integer
	Property EmailUseFlag() As Boolean
	Property EmailUseNumber() As Integer
	Property CombinedUseFlag() As Boolean
	Property CombinedUseNumber() As Integer
	Property Comments() As String
	Property UsageExhaustedFlag() As Boolean
	Property ListDeletedFlag() As Boolean
	Property ListDeletedDate() As DateTime
	Property ListDeletedOperator() As String
	Property ListFilePath() As String
	Property ListQueryName() As String
	Property SubmittedJobId() As Long
	ReadOnly Property AddedBy() As String
	ReadOnly Property AddedOn() As DateTime
	ReadOnly Property ChangedBy() As String
	ReadOnly Property ChangedOn() As DateTime
	ReadOnly Property ConcurrencyId() As Long
	''' <summary>
	''' Child collections are get-only, so callers reach rows through these properties and cannot
	''' replace the collections themselves.
	''' </summary>
	ReadOnly Property Details() As IMarketingListDetails
	ReadOnly Property ServeHistories() As IMarketingListServeHistories
	ReadOnly Property MailMasters() As IMarketingMailMasters
	ReadOnly Property RelatedLists() As IMarketingRelatedLists
	Property ListCode() As String
	Property ListCategory() As String
	ReadOnly Property ListCategoryInfo() As IMarketingListMapMasters
	Property SendToLyrisFlag() As Boolean
	Property RegenerationFrequencyCode() As ICode
	Property RegenerationFrequencyCodeString() As String
	Property LyrisTemplate() As ICode
	Property LyrisTemplateString() As String
	Property ListOwner() As String
	ReadOnly Property ListOwnerInfo() As IPersonaSecurityUser
	Property LoadXRecords() As String
	Property AbortYErrors() As String
	''' <summary>
	''' Query category code, field and name are typed as ICodeList rather than ICode, and unlike
	''' most coded settings here they have no String counterpart.
	''' </summary>
	Property QueryCategoryCode() As ICodeList
	Property QueryNoOFRecords() As Long
	Property QueryCategoryField() As ICodeList
	Property QueryCategoryName() As ICodeList
	''' <summary>
	''' Excluded and combined lists are two more get-only views typed as IMarketingRelatedLists, the
	''' same type as RelatedLists.
	''' </summary>
	ReadOnly Property ExcludedListsInfo() As IMarketingRelatedLists
	ReadOnly Property CombinedListsInfo() As IMarketingRelatedLists
	Property LyrisSegmentFlag() As Boolean
	Property LyrisSegmentName() As String
	Property QueryCustomerField() As String
	ReadOnly Property MetaQueryInfo() As IMetadataSavedQuerys
	Property ListQuerySql() As String
	Property PromotionalCommunicationListFlag() As Boolean
	Property CommunicationPurposeCode() As ICode
	Property CommunicationPurposeCodeString() As String
	Property OptInInterestAreaCode() As ICode
	Property OptInInterestAreaCodeString() As String
	Property OptInProcessingCode() As ICode
	Property OptInProcessingCodeString() As String
	Property MemberOnlyFlag() As Boolean
	Property ListSubjectCode() As ICode
	Property ListSubjectCodeString() As String
	Property ModifiedUsageLimit() As Boolean
	Property DataAnalyzerQueryCategory() As String
	Property BOQueryName() As String
	Property BOParentFolder() As String
	''' <summary>
	''' HouseholdsReferenced joins the earlier referenced counters as another settable Long.
	''' </summary>
	Property HouseholdsReferenced() As Long
	Property HouseholdInclusionRuleCode() As ICode
	Property HouseholdInclusionRuleCodeString() As String
	''' <summary>
	''' Exclusion settings are an order type, an order object, a product id and a time frame, plus
	''' the ExcludedCampaignFundAppeal string.
	''' </summary>
	Property ExclusionOrderTypeCode() As ICode
	Property ExclusionOrderTypeCodeString() As String
	Property ExclusionOrderObjectCode() As ICode
	Property ExclusionOrderObjectCodeString() As String
	Property ExcludedProductId() As Long
	Property ExclusionTimeFrameCode() As ICode
	Property ExclusionTimeFrameCodeString() As String
	Property ExcludedCampaignFundAppeal() As String
	''' <summary>
	''' ShowUsageExhaustedFlag and TRSJobId are get-only, while UsageExhaustedFlag and
	''' SubmittedJobId are settable.
	''' </summary>
	ReadOnly Property ShowUsageExhaustedFlag() As Boolean
	Property OptInInterestAreaSubcode() As ICode
	Property OptInInterestAreaSubcodeString() As String
	ReadOnly Property TRSJobId() As Long

	''' <summary>
	''' LoadList takes two Booleans and an application string and returns a String, while the upload
	''' method takes three strings and also returns a String. This interface does not fix the format
	''' of either result.
	''' </summary>
	Function LoadList(ByVal IsProdMode As Boolean, ByVal IsRegenerateList As Boolean, ByVal Application As String) As String
	Sub FilterRelatedObjectsonExclusionFlag(ByVal ExclusionFlag As Boolean)
	Function PurgeList(ByVal PurgeListCode As String) As Boolean
	Function LyrisListUpload(ByVal RUN_MODE As String, ByVal REGENERATE_FLAG As String, ByVal LYRIS_TEMPLATE As String) As String

End Interface

Public Interface IMarketingListMasters
	Inherits CALNENIX.API.Core.IBusinessObjectCollection

	Default ReadOnly Property Item(ByVal nIndex As Integer) As IMarketingListMaster
	Function CreateNew() As IMarketingListMaster
	Function AddNew() As IMarketingListMaster
	Function Add(ByVal Item As IMarketingListMaster) As Integer
	Sub Remove(ByVal Item As IMarketingListMaster)
	Sub Fill(ByVal OrganizationId As String, ByVal OrganizationUnitId As String, ByVal ListCode As String)
End Interface
End Namespace
