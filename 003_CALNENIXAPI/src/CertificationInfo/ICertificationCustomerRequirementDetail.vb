Imports System
Imports CALNENIX.API.Core
Imports CALNENIX.API.CustomerInfo
Imports CALNENIX.API.OrganizationUnit
Imports CALNENIX.API.ProductInfo
Imports CALNENIX.API.Security
Imports CALNENIX.API.TranscriptInfo
Imports CALNENIX.API.OrderInfo

Namespace CertificationInfo

''' <summary>
''' A customer's record against one option of a certification requirement, with OptionNumber telling
''' options apart. Its links to requirement, order, transcript, product and customer objects are
''' read-only.
''' </summary>
Public Interface ICertificationCustomerRequirementDetail
  Inherits IBusinessObject

#Region " Properties "

  'Get or Set the value of OrganizationId
  Property OrganizationId() As String


  'Get or Set the value of OrganizationUnitId
  Property OrganizationUnitId() As String


  'Get or Set the value of CertificationCode
  Property CertificationCode() As ICode

  ''' <summary>
  ''' String form of CertificationCode.
  ''' </summary>
  Property CertificationCodeString() As String


  'Get or Set the value of RequirementId
  Property RequirementId() As ICode

  Property RequirementIdString() As String


  ''' <summary>Gets or sets the value of OptionNumber.</summary>
  Property OptionNumber() As Integer


  'Get or Set the value of MasterCustomerId
  Property MasterCustomerId() As String


  'Get or Set the value of SubCustomerId
  Property SubCustomerId() As Integer

  ''' <summary>Gets or sets the value of RegistrationDate.</summary>
  Property RegistrationDate() As Date


  'Get or Set the value of RequirementTypeCode
  Property RequirementTypeCode() As ICode

  ''' <summary>
  ''' String form of RequirementTypeCode.
  ''' </summary>
  Property RequirementTypeCodeString() As String


  ''' <summary>Gets or sets the value of ProductId.</summary>
  Property ProductId() As Long


  'Get or Set the value of ParentProduct
  Property ParentProduct() As String


  'Get or Set the value of ProductCode
  Property ProductCode() As String


  'Get or Set the value of Subsystem
  Property Subsystem() As String

  'Get or Set the value of GradeCode
  Property GradeCode() As ICode
  ''' <summary>
  ''' String form of GradeCode.
  ''' </summary>
  Property GradeCodeString() As String

  'Get or Set the value of Description
  Property Description() As String

  'Get or Set the value of CECreditTypeCode
  Property CECreditTypeCode() As ICode

  ''' <summary>
  ''' CECredits, like CEEarned, is a Decimal, so fractional credits stay exact: 1.25 plus 0.5 gives
  ''' exactly 1.75.
  ''' </summary>
  Property CECreditTypeCodeString() As String

  'Get or Set the value of CECredits
  Property CECredits() As Decimal

  ''' <summary>
  ''' Date, so it can never be Nothing.
  ''' </summary>
  Property CECreditDate() As Date

  'Get or Set the value of OrderNumber
  Property OrderNumber() As String

  'Get or Set the value of OrderLineNumber
  Property OrderLineNumber() As Integer

  'Get or Set the value of OrderDate
  Property OrderDate() As Date

  'Get or Set the value of CompletedFlag
  Property CompletedFlag() As Boolean

  ''' <summary>
  ''' CompletedFlag and CompletedDate are separate properties, and nothing in this contract ties one
  ''' to the other.
  ''' </summary>
  Property CompletedDate() As Date

  ''' <summary>
  ''' Boolean, kept apart from CompletedFlag.
  ''' </summary>
  Property AcceptedFlag() As Boolean

  'Get or Set the value of TranscriptCustomerTranscriptId
  Property TranscriptCustomerTranscriptId() As Long

  ''' <summary>
  ''' A String, unlike the Long ids used for products and transcripts.
  ''' </summary>
  Property UploadBatchId() As String

  ''' <summary>Gets the ID of the user who created this record.</summary>
  ReadOnly Property AddedBy() As String

  ''' <summary>Gets the date/time that this record was created.</summary>
  ReadOnly Property AddedOn() As Date

  ''' <summary>Gets the ID of the user who last modified this record.</summary>
  ReadOnly Property ChangedBy() As String

  ''' <summary>Gets the date/time that this record was last modified.</summary>
  ReadOnly Property ChangedOn() As Date

  ''' <summary>Concurrency ID for business object.  Used to detect simultaneous updates.  Not part of Primary Key.</summary>
  ''' <remarks>Not part of Primary Key.</remarks>
  ReadOnly Property ConcurrencyId() As Long

  ''' <summary>Gets or sets the value of CEEarned.</summary>
  Property CEEarned() As Decimal

  ''' <summary>
  ''' Read-only code.
  ''' </summary>
  ReadOnly Property OptionType() As ICode

  ''' <summary>
  ''' Read-only link objects that cannot be set through this contract.
  ''' </summary>
  ReadOnly Property CRTRequirementDetailInfo() As ICertificationRequirementDetail

  ReadOnly Property OrderDetailInfo() As IOrderDetail

  ReadOnly Property TrnCusTranscriptInfo() As ITranscriptCustomerTranscript

  ReadOnly Property TRNProgramInfo() As ITranscriptProgram

  ''' <summary>
  ''' CourseCode, ExamCode and ProgramId are settable Strings, while CourseInfo, ExamInfo and
  ''' ProgramInfo are read-only.
  ''' </summary>
  Property CourseCode() As String
  Property ExamCode() As String
  ''' <summary>
  ''' Read-only String.
  ''' </summary>
  ReadOnly Property TranscriptProgramTitle() As String


  Property ProgramId() As String

  ReadOnly Property CourseInfo() As ITranscriptCourse
  ReadOnly Property ExamInfo() As ITranscriptExam
  ReadOnly Property ProgramInfo() As ITranscriptProgram
  ReadOnly Property ProductInfo() As IProduct
  ReadOnly Property CustomerInfo() As ICustomer
  ReadOnly Property CustomerLabelName() As String

#End Region

  ''' <summary>
  ''' Date. ICertificationCustomerRequirementDetails.Fill takes the same value as a DateTime, which
  ''' is the same type.
  ''' </summary>
  Property ApplicationDate() As Date

  Property CourseTypeCode() As ICode
  Property CourseTypeCodeString() As String

  ''' <summary>A subcode for the previous certification code.  Refer to subcodes for specific connotation.</summary>
  Property PreviousCertification() As ICode

  ''' <summary>A subcode for the previous certification code.  Refer to subcodes for specific connotation.</summary>
  Property PreviousCertificationString() As String

  ''' <summary>
  ''' Boolean flag, separate from TranscriptCustomerTranscriptId.
  ''' </summary>
  Property AddToTranscriptFlag() As Boolean

  ''' <summary>
  ''' Read-only String.
  ''' </summary>
  ReadOnly Property CertificationRequirementDetailDescription() As String

End Interface

End Namespace
