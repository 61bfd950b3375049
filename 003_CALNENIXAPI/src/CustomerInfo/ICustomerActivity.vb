' Defines the contract for one customer activity or contact-tracking record. Besides its own keys
' and text, it carries several customer references as settable master/sub id pairs, many lookup
' codes as Core.ICode/String pairs, and order, marketing, fund-raising and committee data.
' Read-only navigation properties return related customers, the parent record, follow-ups,
' subjects, products and documents. A few methods return follow-up records, documents, ids or
' Boolean results.
Option Explicit On
Option Strict On 

Imports CALNENIX.API.Core
Imports CALNENIX.API.FundRaisingInfo
Imports CALNENIX.API.MarketingInfo
Imports CALNENIX.API.NotificationServiceInfo
Imports CALNENIX.API.ProductInfo

Namespace CustomerInfo

    Public Interface ICustomerActivity
        Inherits Core.IBusinessObject

        ''' <summary>
        ''' CustomerActivityId is the Long that ICustomerActivityDocument, ICustomerActivityProduct,
        ''' ICustomerActivitySubject and ICustomerActivityText also declare under the same name.
        ''' </summary>
        Property CustomerActivityId As Long
        Property OrganizationId As String
        Property OrganizationUnitId As String
        ''' <summary>
        ''' Customer identity throughout is a String master id plus an Integer sub id; the
        ''' Reference, Employer, Bill, Representing and OnBehalf pairs below follow the same shape.
        ''' </summary>
        Property MasterCustomerId As String
        Property SubCustomerId As Integer
        Property OrderNumber As String
        Property OrderLineNumber As Integer
        Property ActivityDate As DateTime
        Property ActivityText As String
        Property AddressLabel As String

        ''' <summary>
        ''' Codes are declared in pairs: a Core.ICode property and a matching String property. Both
        ''' are settable, so a change may arrive through either one.
        ''' </summary>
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
        ''' <summary>
        ''' FollowupDate, FollowupActionDate and ResolvedDate are plain DateTime, a value type, so
        ''' an unset date cannot be Nothing; assigning Nothing in Visual Basic stores
        ''' DateTime.MinValue instead.
        ''' </summary>
        Property FollowupDate As DateTime
        Property FollowupActionDate As DateTime

        '--> use for follow-up to refer back to the original activity where 
        '-->on activity records (remember the concept is : if there is 
        '-->ParentActivity=0 then it's a parent activity, 
        '-->otherwise, for those records with ParentActivityId>0, 
        '-->they are called follow-up activity. In follow-up activies, 
        '-->this field will contains the original ActivityId
        Property ParentActivityId As Long

        ''' <summary>
        ''' EmailHeader and EmailFileName are read-only, so they can be read but not assigned
        ''' through this contract.
        ''' </summary>
        ReadOnly Property EmailHeader As String
        ReadOnly Property EmailFileName As String
        Property Comments As String
        Property MarketCode As String
        Property ListCode As String
        Property ProspectId As String
        Property DetailDisplayFlag As Boolean

        ''' <summary>
        ''' Audit fields and ConcurrencyId have no setter here; callers only read them.
        ''' </summary>
        ReadOnly Property AddedBy As String
        ReadOnly Property AddedOn As DateTime
        ReadOnly Property ChangedBy As String
        ReadOnly Property ChangedOn As DateTime
        ReadOnly Property ConcurrencyId As Long

        Property EmployerMasterCustomer As String
        Property EmployerSubCustomer As Integer
        Property BillMasterCustomerId As String
        Property BillSubCustomerId As Integer

        ''' <summary>
        ''' Text returns an ICustomerActivityText, which declares its own String ActivityText
        ''' alongside the ActivityText property above.
        ''' </summary>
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
        ''' <summary>
        ''' Customer, like ReferenceCustomer, Employer and OnBehalfCustomer, is read-only; only the
        ''' matching id pairs are writable through this contract.
        ''' </summary>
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
        ReadOnly Property FollowUpActivities() As ICustomerActivities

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
        ''' <summary>
        ''' LetterInfo and StaffUserInfo use types from ApplicationInfo and PersonaSecurityInfo,
        ''' named by qualification rather than by an Imports line.
        ''' </summary>
        ReadOnly Property LetterInfo As ApplicationInfo.IApplicationStandardLetter
        ReadOnly Property CustomerActivityOutlookMsgInfo As CustomerInfo.ICustomerActivityOutlookMsg
        ReadOnly Property ActivityMessageId As Integer
        ReadOnly Property StaffUserInfo As PersonaSecurityInfo.IPersonaSecurityUser

        Property PlanId() As String

        'This was added for the Contact Tracking SubSystem
        Property AbstractSubmissionId() As Long
        Property AuthorRoleCode As Core.ICode
        Property AuthorRoleCodeString As String
        ''' <summary>
        ''' StaffUserIdActiveList is settable, while ActivityCodeList and SubsystemList further down
        ''' are read-only.
        ''' </summary>
        Property StaffUserIdActiveList As Core.ICodeList

        ReadOnly Property NTSSentMessageUniqueID() As String
        ''' <summary>
        ''' NotificationSentMessage ties this contract to NotificationServiceInfo, and the market,
        ''' list and key code info properties below tie it to MarketingInfo.
        ''' </summary>
        ReadOnly Property NotificationSentMessage() As INotificationserviceNotificationSentMessage 'CodeReview-crossproject

        ReadOnly Property ActivityCodeList As Core.ICodeList
        ReadOnly Property SubsystemList As Core.ICodeList
        ReadOnly Property CallTopicSubCodeDescription As String
        ReadOnly Property MarketCodeInfo() As IMarketingMarketMaster
        ReadOnly Property ListCodeInfo() As IMarketingListMaster
        ReadOnly Property KeyCodeInfo() As IMarketingMailMaster

        Property OutlookActivityId() As String
        Property OutlookConversationId() As String

        ''' <summary>
        ''' FundRaisingProspectMovesPlanId and FundRaisingAppealActivityId are Long ids beside the
        ''' read-only ProspectMovesPlanInfo and AppealActivity objects from FundRaisingInfo.
        ''' </summary>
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
        ''' <summary>
        ''' MoreSubjectsCount, AttachmentsCount and ReferenceProductsCount are separate read-only
        ''' Integers next to the MoreSubjects, ActivityDocs and ReferenceProducts collections.
        ''' </summary>
        ReadOnly Property AttachmentsCount() As Integer
        ReadOnly Property ReferenceProductsCount() As Integer
        ReadOnly Property CustomerHeaderHelper() As Core.ICustomerHeaderHelper

        'incoreplus-7519
        ReadOnly Property MoreSubjects As CustomerInfo.ICustomerActivitySubjects
        ReadOnly Property OnBehalfCustomer As CustomerInfo.ICustomer
        'incoreplus-7516
        ReadOnly Property ActivityDocs As CustomerInfo.ICustomerActivityDocuments

        ''' <summary>
        ''' IsActivityDocumentDeleteRequired is a settable flag; DeleteServerSideActivityDocument
        ''' further down takes no arguments and returns a Boolean.
        ''' </summary>
        Property IsActivityDocumentDeleteRequired() As Boolean 'PinnacleImprovements-168

        'incoreplus-8190
        ReadOnly Property LastFirstName() As String
        'incoreplus-8209
        Property MKT800EmailMessageCode As String
        ReadOnly Property AppealActivityDescription As String

        'incoreplus-8208
        Property MKT800STDLetterFileName As String

        'incoreplus-8207
        Property ListSegment As String

        'PTII-59
        ReadOnly Property OrderNoLineNo As String

        ''' <summary>
        ''' AddFollowupRecord returns an ICustomerActivity, the same type as the record it is called
        ''' on, so the result offers every member of this contract.
        ''' </summary>
        Function AddFollowupRecord() As CustomerInfo.ICustomerActivity

        Function AssignBestStaffToHandleCall() As String

        ''' <summary>
        ''' CreateActivityDocument takes the path and the name as two separate Strings and returns
        ''' an ICustomerActivityDocument; DeleteActivityDocument takes that type's
        ''' CustomerActivityDocumentId and reports a Boolean.
        ''' </summary>
        Function CreateActivityDocument(ByVal DocumentPath As String, ByVal DocumentName As String) As ICustomerActivityDocument 'incoreplus-7516
        Function DeleteActivityDocument(ByVal CustomerActivityDocumentId As Long) As Boolean 'incoreplus-7516

        Function GetParentActivityId(ByVal plngValue As Long) As Long 'PinnacleImprovements-167 

        Function DeleteServerSideActivityDocument() As Boolean 'PinnacleImprovements-168

        Sub UpdateCustomerActivityInformation()

    End Interface

End Namespace
