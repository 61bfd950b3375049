' Declares the contract for one mailing record: its settings, a control order for each channel,
' processed counts, and links to the list, market, message and security records it uses. Records
' are loaded through IMarketingMailMasters.Fill by organization, organization unit and key code.
' Each coded setting appears twice, once as a CALNENIX.API.Core.ICode and once as a String. Audit
' fields, concurrency fields and child collections such as Details, Broadcasts and FaxComments are
' read-only. Option Strict Off allows late binding and implicit narrowing conversions in this
' file.
Option Strict Off
Option Explicit On

Namespace MarketingInfo
	''' <summary>
	''' Inheriting IBusinessObject adds every member of that base contract to this one, so an
	''' implementer must supply both sets.
	''' </summary>
	Public Interface IMarketingMailMaster
		Inherits CALNENIX.API.Core.IBusinessObject
		Property OrganizationId() As String
		Property OrganizationUnitId As String
		Property KeyCode() As String
		Property Description() As String
		Property ProcessDate() As Date
		Property MailDate() As Date
		''' <summary>
		''' Email, fax, merge and label control orders are declared here. PhoneControlOrder is
		''' further down, which makes five Integer control orders in all.
		''' </summary>
		Property EmailControlOrder() As Integer
		Property FaxControlOrder() As Integer
		Property MergeControlOrder() As Integer
		Property LabelControlOrder() As Integer
		Property TelemarketFlag() As Boolean
		''' <summary>
		''' The processed counts are Long rather than Integer, so a total above Integer.MaxValue
		''' (2,147,483,647) still fits.
		''' </summary>
		Property RecordsProcessed() As Long
		Property EmailProcessed() As Long
		Property FaxProcessed() As Long
		Property PhoneProcessed() As Long
		Property MergeProcessed() As Long
		Property LabelProcessed() As Long
		Property ExcludeDuplicateMarketFlag() As Boolean
		Property FollowListRulesFlag() As Boolean
		Property MergeFilePath() As String
		Property SendersEmailAddress() As String
		''' <summary>
		''' Each ICode property is paired with a String twin declared directly after it. The
		''' interface itself does not bind the two together.
		''' </summary>
		Property AppealActivityCode() As CALNENIX.API.Core.ICode
		Property AppealActivityCodeString() As String
		Property LabelFormatCode() As CALNENIX.API.Core.ICode
		Property LabelFormatCodeString() As String
        ''' <summary>
        ''' The audit fields and ConcurrencyId have no setters here, so callers cannot change them
        ''' through this contract.
        ''' </summary>
        ReadOnly Property AddedBy As String
        ReadOnly Property AddedOn() As Date
        ReadOnly Property ChangedBy As String
        ReadOnly Property ChangedOn() As Date
        ReadOnly Property ConcurrencyId() As Long
        ReadOnly Property Details() As IMarketingMailDetails
        Property PhoneControlOrder() As Integer
        ReadOnly Property Broadcasts() As IMarketingMailBroadcasts
        ReadOnly Property FaxComments() As IMarketingMailFaxComments
        Property LyrisTemplate() As CALNENIX.API.Core.ICode
		Property LyrisTemplateString() As String
        ''' <summary>
        ''' Both history members return the plural IMarketingMailMasters collection, so each one
        ''' yields a list of mail masters, not a single record.
        ''' </summary>
        ReadOnly Property MarketHistoryInfo() As IMarketingMailMasters
        ReadOnly Property ListHistoryInfo() As IMarketingMailMasters
        Property Subsystem() As CALNENIX.API.Core.ICode
		Property SubsystemString() As String
		Property CreateActivityFlag() As Boolean
		Property CreateAppealActivity() As Boolean
		Property SendMode() As CALNENIX.API.Core.ICode
		Property SendModeString() As String
		Property Department() As CALNENIX.API.Core.ICode
		Property DepartmentString() As String
		Property ListCode() As String
        Property MarketCode As String
        ''' <summary>
        ''' SecurityUserInfo returns a single user, while AssignedToInfo returns the plural
        ''' IPersonaSecurityUsers.
        ''' </summary>
        ReadOnly Property SecurityUserInfo() As CALNENIX.API.PersonaSecurityInfo.IPersonaSecurityUser
        ReadOnly Property ListInfo() As IMarketingListMaster

        ReadOnly Property MarketCodeInfo() As IMarketingMarketMasters
        Property AssignedTo() As String
        ReadOnly Property AssignedToInfo() As CALNENIX.API.PersonaSecurityInfo.IPersonaSecurityUsers
        Property Appeal() As CALNENIX.API.Core.ICode
        Property AppealString() As String
        Property Fund() As CALNENIX.API.Core.ICode
        Property FundString() As String
        Property Campaign() As CALNENIX.API.Core.ICode
        Property CampaignString() As String
        Property ListDestination() As CALNENIX.API.Core.ICode
        Property ListDestinationString() As String
        Property EmailMessageCode() As String
        ReadOnly Property EmailMessageInfo() As IMarketingEmailMessage
        Property AttachmentFilePath() As String
        ReadOnly Property AttachmentFileInfo() As CALNENIX.API.ApplicationInfo.IApplicationStandardLetter
        Property LyrisSegmentName() As String
        Property LyrisSegmentFlag() As Boolean
        Property ExcludeDoNotCallFlag() As Boolean
        Property CallTopicCode() As CALNENIX.API.Core.ICode
        Property CallTopicCodeString() As String
        Property CallTopicSubcode() As CALNENIX.API.Core.ICode
        Property CallTopicSubcodeString() As String
        ''' <summary>
        ''' The contract fixes only the signature: two Booleans and two Strings go in, and one
        ''' String comes back.
        ''' </summary>
        Function LoadList(IsProdMode As Boolean, IsRegenerateList As Boolean, Application As String, TRSSendMode As String) As String
        Function UploadBlastEmailStandardLetterTemplate() As Boolean
        Property DisplayName() As String
        Property StandardLetterId() As String
        Property EmailPriorityFlag() As Boolean
        Property FaxPriorityFlag() As Boolean
        Property MergePriorityFlag() As Boolean
        Property LabelPriorityFlag() As Boolean
        Property EmailMessageTemplate() As String
        ''' <summary>
        ''' StandardLetter is read-only, while StandardLetterId above is settable.
        ''' </summary>
        ReadOnly Property StandardLetter() As CALNENIX.API.ApplicationInfo.IApplicationStandardLetter
        ReadOnly Property MarketingCampaign() As String
    End Interface
End Namespace
