' Central contract for a single award. It covers identity, category, nomination and web-display
' windows, decision dates, fee product, instructions and eligibility flags, plus read-only child
' collections for conditions, questions, documents, reviewers, recognitions, sponsors, nominees,
' review processes, scoring questions, files and links. Related people and products appear as
' read-only objects, while their ids are plain settable fields. The methods act on the award as a
' whole: recording a winner, creating a nomination, moving reviewers between review stages and
' counting nominees.
Imports CALNENIX.API.Core
Imports CALNENIX.API.PersonaSecurityInfo
Imports CALNENIX.API.CustomerInfo
Imports CALNENIX.API.ProductInfo
Namespace AwardInfo

#Region "IAwardProgram"

    Public Interface IAwardProgram
        Inherits IBusinessObject

        Property OrganizationId As String

        Property OrganizationUnitId As String

        Property AwardId As Int64

        Property AwardCode As String

        Property AwardName As String

        Property AwardDescription As String

        Property AwardCategoryCode As ICode

        Property AwardCategoryCodeString As String

        Property AwardYear As System.Int32

        Property ActiveFlag As Boolean

        ''' <summary>
        ''' The committee is keyed by a String id plus an Int32 sub id, the same pairing as
        ''' MasterCustomerId/SubCustomerId elsewhere in this namespace; OversightCommittee is the
        ''' read-only ICustomer.
        ''' </summary>
        Property OversightCommitteeId As String

        Property OversightCommitteeSubId As Int32

        Property StaffContactId As String

        Property NominationRequiredFlag As Boolean

        Property CanSelfNominateFlag As Boolean

        Property SponsoredAwardFlag As Boolean

        ''' <summary>
        ''' Non-nullable DateTime, so an unset date holds DateTime.MinValue rather than Nothing.
        ''' </summary>
        Property NominationBeginDate As DateTime

        Property NominationEndDate As DateTime

        Property WebEnabledFlag As Boolean

        Property WebDisplayBeginDate As DateTime

        Property WebDisplayEndDate As DateTime

        Property DecisionDate As DateTime

        ''' <summary>
        ''' Int32 cap, declared apart from the settable TotalNominees and NominationsReceived counts
        ''' and from GetNomineesCount.
        ''' </summary>
        Property MaximumNominees As System.Int32

        Property AwardComments As String

        ReadOnly Property AddedBy As String

        ReadOnly Property AddedOn As DateTime

        ReadOnly Property ChangedBy As String

        ReadOnly Property ChangedOn As DateTime

        ReadOnly Property ConcurrencyId As Int64

        ''' <summary>
        ''' The child collections from here to Nominees are ReadOnly, so callers change their
        ''' contents through each collection's own Add, Remove and Fill.
        ''' </summary>
        ReadOnly Property Conditions As IAwardProgramConditions

        ReadOnly Property Questions As IAwardProgramQuestions

        ReadOnly Property Documents As IAwardProgramDocuments

        ReadOnly Property Reviewers As IAwardProgramReviewers

        ReadOnly Property Recognitions As IAwardProgramRecognitions

        ReadOnly Property Sponsors As IAwardProgramSponsors

        ReadOnly Property NomineeNominationViewList As IAwardNomineeNominationViewList

        ReadOnly Property Nominees As IAwardNominees

        ''' <summary>
        ''' Settable, unlike Nominees, so this count is not tied to the collection's contents by
        ''' this contract.
        ''' </summary>
        Property NominationsReceived As Integer

        ReadOnly Property StaffContact As IPersonaSecurityUser

        ReadOnly Property OversightCommittee As ICustomer

        ''' <summary>
        ''' A settable ICustomers collection, paired with a customer key split into String and
        ''' Integer parts, held on the award object.
        ''' </summary>
        Property CustomersCollection As ICustomers

        Property NewCustomerMasterCustomerId As String

        Property NewCustomerSubCustomerId As Integer

        Property AwardProgramId As Int64

        Property AwardDate As DateTime

        Property AwardCategorySubCode As ICode

        Property AwardCategorySubCodeString As String

        Property AwardWinnerTypeCode As ICode

        Property AwardWinnerTypeCodeString As String

        Property NomineeMustBeMemberFlag As Boolean

        Property InterimDecisionDate As DateTime

        ''' <summary>
        ''' Holds only the stored procedure's name as a String.
        ''' </summary>
        Property NomineeValidationStoredProcedure As String

        Property PaymentRequiredFlag As Boolean

        ''' <summary>
        ''' Int64 product id, kept beside PaymentRequiredFlag and the read-only
        ''' NominationFeeProductInfo.
        ''' </summary>
        Property ProductId As Int64

        Property UsePointOfContactFlag As Boolean

        Property NominatorInstructions As String

        Property NominatorDraftInstructions As String

        Property ReviewerInstructions As String

        Property ConditionHeader As String

        ''' <summary>
        ''' Typed ICode, while the review process exposes the same notion as ReviewerTypeCode plus
        ''' ReviewerTypeCodeString.
        ''' </summary>
        Property ReviewerType As ICode

        Property TotalNominees As Integer

        ReadOnly Property AwardProgramMaster As IAwardProgramMaster

        ReadOnly Property NominationFeeProductInfo As IProduct

        ReadOnly Property ReviewProcessList As IAwardProgramAwardReviewProcessList

        Property NomineeCanBePreviousWinnerFlag As Boolean

        ReadOnly Property ReviewStageCodeListForIndividual As ICodeList

        ReadOnly Property NomineeRecognitions As IAwardNomineeRecognitions

        ReadOnly Property AwardScoringQuestions As IAwardProgramAwardScoringQuestions

        ReadOnly Property Files As IAwardProgramFiles

        ReadOnly Property Links As IAwardProgramLinks

        ''' <summary>
        ''' This overload also takes NomineeId; the next one omits it. RecognitionLevel is passed as
        ''' a String, not an ICode.
        ''' </summary>
        Overloads Sub AddAwardedToAndSave(ByVal NomineeCustomerId As String, ByVal NomineeSubCustomerId As Integer, RecognitionLevel As String, ByVal NomineeId As Int64)

        Overloads Sub AddAwardedToAndSave(ByVal NomineeCustomerId As String, ByVal NomineeSubCustomerId As Integer, RecognitionLevel As String)

        ''' <summary>
        ''' Nominee and nominator arrive as String/Int32 key pairs, and the result is a String
        ''' rather than an object.
        ''' </summary>
        Function CreateNewNomination(ByVal NomineeMasterCustomerId As String, ByVal NomineeSubCustomerId As Int32, ByVal NominatorMasterCustomerId As String, ByVal NominatorSubCustomerId As Int32) As String

        ''' <summary>
        ''' Stages are passed as Strings, matching the ReviewStageCodeString properties rather than
        ''' ICode.
        ''' </summary>
        Function CanCopyReviewers(ByVal ReviewStageFrom As String, ByVal ReviewStageTo As String) As Boolean

        ''' <summary>
        ''' The target stage is a String and the reviewer a customer key pair; the outcome comes
        ''' back as Boolean.
        ''' </summary>
        Function AddReviewerToProcessStage(ByVal TargetReviewStage As String, ByVal MasterCustomerId As String, ByVal SubCustomerId As Integer) As Boolean

        Function GetNomineesCount() As Integer

    End Interface

#End Region

End Namespace
