Option Explicit On
Option Strict On 

Imports CALNENIX.API.Core
Imports CALNENIX.API.FundRaisingInfo
Imports CALNENIX.API.MarketingInfo
Imports CALNENIX.API.NotificationServiceInfo

Namespace CustomerInfo

    'PTII-51 - Note that I now set this to BusinessObject even Thought it is a service view, so I can take advantage of all the events in Core
    Public Interface ICustomerActivityView
        Inherits Core.IBusinessObject

        '--->inherited from Activity File
        Property CustomerActivityId As Long
        ''' <summary>
        ''' The members that follow mostly mirror ICustomerActivity. The differences: LastFirstName
        ''' is settable here, FollowUpActivityViews returns a view list, and ParentActivityRecord
        ''' returns a full ICustomerActivity, not a view.
        ''' </summary>
        Property OrganizationId As String
        Property OrganizationUnitId As String
        Property MasterCustomerId As String
        Property SubCustomerId As Integer
        Property OrderNumber As String
        Property OrderLineNumber As Integer
        Property ActivityDate As DateTime
        Property ActivityText As String

        Property AddressLabel As String

        Property CallTypeCode As ICode
        Property CallTypeCodeString As String

        Property CallTopicCode As ICode
        Property CallTopicCodeString As String

        Property CallTopicSubcode As ICode
        Property CallTopicSubcodeString As String

        Property PersonContacted As String
        Property ResolvedFlag As Boolean

        Property ReferenceMasterCustomer As String
        Property ReferenceSubCustomer As Integer
        Property FollowupDate As DateTime
        Property FollowupActionDate As DateTime
        '--> use for follow-up to refer back to the original activity where 
        '-->on activity records (remember the concept is : if there is 
        '-->ParentActivity=0 then it's a parent activity, 
        '-->otherwise, for those records with ParentActivityId>0, 
        '-->they are called follow-up activity. In follow-up activies, 
        '-->this field will contains the original ActivityId
        Property ParentActivityId As Long


        Property Comments As String
        Property MarketCode As String
        Property ListCode As String
        Property ProspectId As String
        Property DetailDisplayFlag As Boolean

        ReadOnly Property AddedBy As String
        ReadOnly Property AddedOn As DateTime
        ReadOnly Property ChangedBy As String
        ReadOnly Property ChangedOn As DateTime
        ReadOnly Property ConcurrencyId As Long

        Property EmployerMasterCustomer As String
        Property EmployerSubCustomer As Integer

        Property BillMasterCustomerId As String
        Property BillSubCustomerId As Integer

        ReadOnly Property Text As ICustomerActivityText

        Property CustomerClassCode() As Core.ICode
        Property CustomerClassCodeString() As String
        Property CustomerStatusCode() As Core.ICode
        Property CustomerStatusCodeString() As String
        Property ParentProduct() As String
        Property ProductCode() As String
        Property RateStructure As ICode
        Property RateStructureString As String
        Property RateCode() As Core.ICode
        Property RateCodeString() As String
        Property BaseTotalAmount() As Decimal
        Property PrivateContactFlag() As Boolean
        Property OrderQuantity() As Long
        Property LetterId() As String
        ReadOnly Property Customer() As ICustomer

        Property KeyCode() As String

        Property ActivityCode() As ICode
        Property ActivityCodeString() As String
        Property ActivitySubcode() As ICode
        Property ActivitySubcodeString() As String

        '--> Committies
        Property CommitteeMemberId() As Long
        Property CommitteePositionCode() As ICode
        Property CommitteePositionCodeString() As String
        Property CommitteePositionSubCode() As ICode
        Property CommitteePositionSubCodeString() As String
        Property CommitteeTermBeginDate() As DateTime
        Property CommitteeTermEndDate() As DateTime

        Property RepresentingMasterCustomer As String
        Property RepresentingSubCustomer As Integer


        '--> This is the new Activity was develop which I designed to return a list of activities that
        '-->relate to the original activity. It is a follow up activity I called it.
        ReadOnly Property FollowUpActivityViews() As ICustomerActivityViewList

        '-->This is the date the activity was resolved.
        Property ResolvedDate() As DateTime


        'Support for contact trackings
        ReadOnly Property ReferenceCustomer As CustomerInfo.ICustomer
        ReadOnly Property Employer As CustomerInfo.ICustomer
        Property StaffUserId As Core.ICode
        Property StaffUserIdString As String
        Property Subsystem As ICode
        Property SubsystemString As String

        'support for followup process
        ReadOnly Property ParentActivityRecord As ICustomerActivity
        ReadOnly Property LetterInfo As ApplicationInfo.IApplicationStandardLetter
        ReadOnly Property CustomerActivityOutlookMsgInfo As CustomerInfo.ICustomerActivityOutlookMsg
        ReadOnly Property ActivityMessageId As Integer
        ReadOnly Property StaffUserInfo As PersonaSecurityInfo.IPersonaSecurityUser

        Property PlanId() As String

        'This was added for the Contact Tracking SubSystem
        Property AbstractSubmissionId() As Long
        Property AuthorRoleCode As Core.ICode
        Property AuthorRoleCodeString As String

        ReadOnly Property NTSSentMessageUniqueID() As String
        ReadOnly Property NotificationSentMessage() As INotificationserviceNotificationSentMessage

        ReadOnly Property MarketCodeInfo() As IMarketingMarketMaster
        ReadOnly Property ListCodeInfo() As IMarketingListMaster
        ReadOnly Property KeyCodeInfo() As IMarketingMailMaster

        Property OutlookActivityId() As String
        Property OutlookConversationId() As String

        Property FundRaisingProspectMovesPlanId() As Long 'incoreplus-6373
        Property FundRaisingProspectMovesPlanTaskName() As String 'incoreplus-6373
        Property Campaign() As Core.ICode
        Property CampaignString() As String
        Property Fund() As Core.ICode
        Property FundString() As String
        Property Appeal() As Core.ICode
        Property AppealString() As String
        Property FundRaisingAppealActivityId() As Long
        Property AppealActivityCode() As Core.ICode
        Property AppealActivityCodeString() As String
        ReadOnly Property AppealActivity() As IFundRaisingAppealActivity
        ReadOnly Property ProspectMovesPlanInfo() As IFundRaisingProspectMovesPlan

        'incoreplus-7564
        ReadOnly Property ReferenceProducts As CustomerInfo.ICustomerActivityProducts
        Property Resolution() As String

        Property OnBehalfMasterCustomer As String
        Property OnBehalfSubCustomer As Integer

        'added for Corona Project
        ReadOnly Property MoreSubjectsCount() As Integer
        ReadOnly Property AttachmentsCount() As Integer
        ReadOnly Property ReferenceProductsCount() As Integer

        'incoreplus-7519
        ReadOnly Property MoreSubjects As CustomerInfo.ICustomerActivitySubjects
        ReadOnly Property OnBehalfCustomer As CustomerInfo.ICustomer
        'incoreplus-7516
        ReadOnly Property ActivityDocs As CustomerInfo.ICustomerActivityDocuments
        ''' <summary>
        ''' Communications is declared only on the view, not on ICustomerActivity.
        ''' </summary>
        ReadOnly Property Communications As CustomerInfo.ICustomerCommunications 'PinnacleImprovements-175

        ''' <summary>
        ''' Settable here, while ICustomerActivity.LastFirstName is read-only.
        ''' </summary>
        Property LastFirstName() As String
        ''' <summary>
        ''' LabelName and SearchName have no counterpart on ICustomerActivity.
        ''' </summary>
        Property LabelName() As String 'PinnacleImprovements-220
        Property SearchName() As String 'PinnacleImprovements-220

        ''' <summary>
        ''' Read-only and separate from FollowUpActivityViews; nothing here ties it to that list's
        ''' size.
        ''' </summary>
        ReadOnly Property ChildCount() As Integer 'PinnacleImprovements-280
        ReadOnly Property EmailHeader As String 'PinnacleImprovements-303
        ReadOnly Property EmailFileName As String 'PinnacleImprovements-303

        ''' <summary>
        ''' These three flags are settable Booleans that ICustomerActivity does not declare.
        ''' </summary>
        Property ParentActivityFlag() As Boolean 'PinnacleImprovements-533
        Property ContactTrackingFlag() As Boolean 'PinnacleImprovements-533
        Property AnonymousFlag() As Boolean 'PinnacleImprovements-533

        'PinnacleImprovements-533
        ReadOnly Property ResolvedText() As String
        ''' <summary>
        ''' ICustomerActivity declares none of these read-only display strings, so code holding only
        ''' an activity cannot read them.
        ''' </summary>
        ReadOnly Property EmailToolTip() As String
        ReadOnly Property AttachmentToolTip() As String
        ReadOnly Property ResolveToolTip() As String
        ReadOnly Property TopicSubject() As String
        ReadOnly Property EmailImageIcon() As String
        ReadOnly Property ResolutionImageIcon() As String
        ReadOnly Property CommentImageIcon() As String
        ReadOnly Property AttachmentImageIcon() As String
        ReadOnly Property OverdueText() As String

        ''' <summary>
        ''' The view declares no methods. AddFollowupRecord, document handling and
        ''' UpdateCustomerActivityInformation are reached through the ICustomerActivity returned
        ''' here.
        ''' </summary>
        ReadOnly Property ActivityInfo() As ICustomerActivity 'PinnacleImprovements-1164

        'PTII-51
        Property MKT800EmailMessageCode As String


        'PTII-59
        '-->This method was add to get PersonContactedCustomer relationship from the activity file,
        ReadOnly Property PersonContactedCustomer() As ICustomer

    End Interface

End Namespace
