Imports System
Imports CALNENIX.API.Core
Imports CALNENIX.API.CustomerInfo
Imports CALNENIX.API.Marketing
Imports CALNENIX.API.OrganizationUnit
Imports CALNENIX.API.Security
Imports CALNENIX.API.TranscriptInfo
Imports CALNENIX.API.ProductInfo

Namespace CertificationInfo

''' <summary>
''' One option of a certification requirement, numbered by OptionNumber. CertificationCode and
''' RequirementId are plain Strings here, unlike the ICode CertificationCode on
''' ICertificationRequirement.
''' </summary>
Public Interface ICertificationRequirementDetail
  Inherits IBusinessObject

#Region " Properties "

  'Get or Set the value of OrganizationId
  Property OrganizationId() As String


  'Get or Set the value of OrganizationUnitId
  Property OrganizationUnitId() As String


  ''' <summary>Gets or sets the value of OptionNumber.</summary>
  Property OptionNumber() As Integer

  'Get or Set the value of RequirementTypeCode
  Property RequirementTypeCode() As ICode
  ''' <summary>
  ''' String form of RequirementTypeCode.
  ''' </summary>
  Property RequirementTypeCodeString() As String

  'Get or Set the value of CourseTypeCode
  Property CourseTypeCode() As ICode
  ''' <summary>
  ''' String form of CourseTypeCode.
  ''' </summary>
  Property CourseTypeCodeString() As String


  'Get or Set the value of ProductId
  Property ProductId() As Long
  'Get or Set the value of ParentProduct
  Property ParentProduct() As String

  'Get or Set the value of ProductCode
  Property ProductCode() As String


  'Get or Set the value of Subsystem
  Property Subsystem() As String

  'Get or Set the value of CECreditTypeCode
  Property CECreditTypeCode() As ICode
  ''' <summary>
  ''' CECredits below is a Decimal, so fractional credits stay exact.
  ''' </summary>
  Property CECreditTypeCodeString() As String
  'Get or Set the value of CECredits
  Property CECredits() As Decimal

  'Get or Set the value of Description
  Property Description() As String

  'Get or Set the value of RequirementMetCode
  Property RequirementMetCode() As ICode
  ''' <summary>
  ''' String form of RequirementMetCode.
  ''' </summary>
  Property RequirementMetCodeString() As String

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
#End Region

#Region " Object Properties "

  ''' <summary>
  ''' Read-only collection of customer records against this option.
  ''' </summary>
  ReadOnly Property CustomerRequirementDetails() As ICertificationCustomerRequirementDetails

  Property PreviousCertification() As ICode
  ''' <summary>
  ''' String form of PreviousCertification.
  ''' </summary>
  Property PreviousCertificationString() As String

  'Get or Set the value of ProgramID
  Property ProgramID() As String

  'Get or Set the value of CourseCode
  Property CourseCode() As String

  'Get or Set the value of ExamCode
  Property ExamCode() As String


  'Get or Set the value of PassingGradeCode
  Property PassingGradeCode() As ICode
  ''' <summary>
  ''' String form of PassingGradeCode.
  ''' </summary>
  Property PassingGradeCodeString() As String

  'Get or Set the value of CertificationCode
  Property CertificationCode() As String

  'Get or Set the value of RequirementId
  Property RequirementId() As String

  ''' <summary>
  ''' These objects are read-only. The settable ExamCode, CourseCode and ProgramID are plain
  ''' Strings.
  ''' </summary>
  ReadOnly Property ExamInfo() As ITranscriptExam

  ReadOnly Property CourseInfo() As ITranscriptCourse

  ReadOnly Property ProgramInfo() As ITranscriptProgram

  ReadOnly Property ProductInfo() As IProduct

  ''' <summary>
  ''' Settable String.
  ''' </summary>
  Property Comments() As String

#End Region

End Interface

End Namespace
