Imports CALNENIX.API.Core
Imports CALNENIX.API.ProductInfo

Namespace CertificationInfo
''' <summary>
''' 1. Brief: This class is used to hold information about CalnenixCertifications
''' 2. Properties
''' List of Properties and their job
'''     OrganizationId= Organization Id
'''     OrganizationUnitId= Organization Unit Id
'''     Description = Certification description
'''     CertificationTypeCode = Certification type code
'''     CertificationTypeCodeString = Certification type code description
'''     CustomerTypeCode = Customer type code
'''     CustomerTypeCodeString = Customer type code description
'''     EffectiveDate = Effective date
'''     MinimumGpa = Minimum GPA
'''     AddedBy = User id that added the object
'''     AddedOn = Added on date
'''     ChangedBy = User id that modified the object
'''     ChangedOn = Changed on date
'''     ConcurrencyId = Concurrency control id
'''     Requirements = Requirements.
'''     CompletionOptionMonths = Completion option months.
'''     CompletionOptionCode = Completion option code.
'''     CompletionOptionCodeString = Completion option code description.
'''     CategoryCode = Category code.
'''     CategoryCodeString = Category code description.
'''     ExpirationOptionCode = Expiration option code.
'''     ExpirationOptionCodeString = Expiration option code description.
'''     ExpirationOptionMonths = Expiration option months.
'''     ExpirationCutOffMonthDay = Expiration cutoff (MM-DD) eg 03-31.
'''     ExpirationOptionDate = Expiration option date.
'''     RecertificationProgram = Recertification program.
'''     RecertificationProgramString = Recertification program description.
'''     CreateRecertProgramFlag = Create recertification program flag.
'''     MarkCompletionManuallyFlag = Mark completion manually flag.
'''     ProductRequiredFlag = Product required flag.
'''     ApplicationProcessFlag = Application process required flag.
'''     RequiredParentProduct = Required parent product.
'''     RequiredProductCode = Required product code.
'''     GraceMonths = Grace period in months.
'''     EnrollmentExpirationDate = Enrollment expiration date.
'''     UpdateCredentialsFlag = Update credentials flag.
'''     ReplacesCredentials = Replaces credentials.
'''     ReplacesCredentialsString = Replaces credentials description.
'''     CertificationCode = Certification code.
'''     Credential = Credential public value.
'''     CredentialString = Credential public value description.
'''     ExpirationDateMask = Expiration date mask.
'''     ExpirationDateMaskString = Expiration date mask description
'''     AllowWebRegistrationFlag = Allow web registration flag.
'''     MembersOnlyFlag = Members only flag.
'''     WebStartDate = Web start date.
'''     WebEndDate = Web end date.
'''     SmallImageFile = Small image file.
'''     LargeImageFile = Large image file.
'''     WebText = Web text.
'''     IsLargeImageUpdateRequired= Indicator if the large image specified is to be updated
'''     IsSmallImageUpdateRequired= Indicator if the small image specified is to be updated
'''     IsLargeImageDeleteRequired= Indicator if the large image is to be deleted
'''     IsSmallImageDeleteRequired= Indicator if the small image is to be deleted
'''     SmallImageFullPath= Small image full path
'''     LargeImageFullPath= Large image full path
''' </summary>
''' <remarks></remarks>
Public Interface ICertification
    Inherits IBusinessObject

    Property OrganizationId As String
    Property OrganizationUnitId As String
    Property Description As String
    Property CertificationTypeCode As ICode
    Property CertificationTypeCodeString As String
    Property CustomerTypeCode As ICode
    Property CustomerTypeCodeString As String
    ''' <summary>
    ''' EffectiveDate and the other DateTime members cannot be null, so an unset date still holds a
    ''' value.
    ''' </summary>
    Property EffectiveDate As DateTime
    ''' <summary>
    ''' MinimumGpa is Decimal, so a value such as 2.75 keeps its exact digits.
    ''' </summary>
    Property MinimumGpa As Decimal
    ReadOnly Property AddedBy As String
    ReadOnly Property AddedOn As DateTime
    ReadOnly Property ChangedBy As String
    ReadOnly Property ChangedOn As DateTime
    ReadOnly Property ConcurrencyId As Int64
    ''' <summary>
    ''' Requirements is read-only. The collection is exposed, but the reference to it cannot be
    ''' replaced.
    ''' </summary>
    ReadOnly Property Requirements As ICertificationRequirements
    ''' <summary>
    ''' CompletionOptionMonths is an Int32 month count held apart from CompletionOptionCode. The
    ''' contract does not say which of the two governs.
    ''' </summary>
    Property CompletionOptionMonths As Int32
    Property CompletionOptionCode As ICode
    Property CompletionOptionCodeString As String
    Property CategoryCode As ICode
    Property CategoryCodeString As String
    ''' <summary>
    ''' Expiration can be given as a code, a month count, a cut-off month-day text or a date. All of
    ''' these are settable at the same time.
    ''' </summary>
    Property ExpirationOptionCode As ICode
    Property ExpirationOptionCodeString As String
    Property ExpirationOptionMonths As Int32
    ''' <summary>
    ''' ExpirationCutOffMonthDay is a String, so the type enforces neither the MM-DD form nor a real
    ''' calendar day.
    ''' </summary>
    Property ExpirationCutOffMonthDay As String
    Property ExpirationOptionDate As DateTime
    Property RecertificationProgram As ICode
    Property RecertificationProgramString As String
    Property CreateRecertProgramFlag As Boolean
    Property MarkCompletionManuallyFlag As Boolean
    Property ProductRequiredFlag As Boolean
    Property ApplicationProcessFlag As Boolean
    Property RequiredParentProduct As String
    Property RequiredProductCode As String
    ''' <summary>
    ''' GraceMonths is an Int32 month count, so the type does not rule out a negative value.
    ''' </summary>
    Property GraceMonths As Int32
    Property EnrollmentExpirationDate As DateTime
    Property UpdateCredentialsFlag As Boolean
    Property ReplacesCredentials As ICode
    Property ReplacesCredentialsString As String
    Property CertificationCode As String
    Property Credential As ICode
    Property CredentialString As String
    Property ExpirationDateMask As ICode
    Property ExpirationDateMaskString As String
    Property AllowWebRegistrationFlag As Boolean
    Property MembersOnlyFlag As Boolean
    Property WebStartDate As DateTime
    Property WebEndDate As DateTime
    Property SmallImageFile As String
    Property LargeImageFile As String
    Property WebText As String

    ''' <summary>
    ''' The update and delete flags are separate Booleans, so as far as the type goes both can be
    ''' True for the same image.
    ''' </summary>
    Property IsLargeImageUpdateRequired As Boolean
    Property IsSmallImageUpdateRequired As Boolean
    Property IsLargeImageDeleteRequired As Boolean
    Property IsSmallImageDeleteRequired As Boolean
    Property SmallImageFullPath As String
    Property LargeImageFullPath As String

    ''' <summary>
    ''' EffectiveBeginDate is a DateTime, but ExpirationDate is an optional String that defaults to
    ''' Nothing. The expiration is therefore passed as text and may be left out, and the result is a
    ''' Boolean.
    ''' </summary>
    Function CopyCertification(CertCode As String,
                                  CertDesc As String,
                                  EffectiveBeginDate As DateTime,
                                  Optional ByVal ExpirationDate As String = Nothing) As Boolean

    ''' <summary>
    ''' The result is only True or False, with no product details.
    ''' </summary>
    Function IsCertificationProductExist() As Boolean

End Interface
End Namespace
