' Education settings for one product. It holds activity, content, passing-grade, exam-type and
' transcript-link codes, each as ICode and String, plus sponsor, joint sponsor and proctor
' customers, program, exam and course codes, and exam id and password generation flags. Read-only
' members expose the related ICustomer, ITranscriptProgram, ITranscriptExam and ITranscriptCourse
' objects and validity checks. They also give the CE credit lines through EducationCEs.
Imports CALNENIX.API.Core
Imports CALNENIX.API.TranscriptInfo
Imports CALNENIX.API.CustomerInfo
Namespace ProductInfo
Public Interface IProductEducation
    Inherits IBusinessObject

    Property ProductId As Long
    Property OrganizationId As String
    Property OrganizationUnitId As String
    Property ActivityTypeCode As Core.ICode
    Property ActivityTypeCodeString As String
    Property ContentTypeCode As Core.ICode
    Property ContentTypeCodeString As String
    Property PassingGradeCode As Core.ICode
    Property PassingGradeCodeString As String
    Property ExamTypeCode As Core.ICode
    Property ExamTypeCodeString As String
    ''' <summary>
    ''' Each customer reference is a pair of a String master id and an Integer sub id; the read-only
    ''' SponsorCustomer, JointSponsorCustomer and ProctorCustomer members return ICustomer objects.
    ''' </summary>
    Property SponsorMasterCustomer As String
    Property SponsorSubCustomer As Integer
    Property JointSponsorMasterCustomer As String
    Property JointSponsorSubCustomer As Integer
    Property ValidUntilDate As Date
    Overloads Property GenerateExamIdFlag As Boolean
    Overloads Property GeneratePasswordFlag As Boolean
    Property ProctorMasterCustomer As String
    Property ProctorSubCustomer As Integer

    ReadOnly Property AddedBy As String
    ReadOnly Property AddedOn As Date
    ReadOnly Property ChangedBy As String
    ReadOnly Property ChangedOn As Date
    ReadOnly Property ConcurrencyId As Long
    ReadOnly Property EducationCEs As IProductEducationCEs

    ReadOnly Property Product As IProduct
    ''' <summary>
    ''' IsProgramIdValidated is writable while IsProgramIdValid is read-only, so these are two
    ''' distinct members.
    ''' </summary>
    Property IsProgramIdValidated As Boolean

    ReadOnly Property IsProgramIdValid As Boolean

    ReadOnly Property Exam As ITranscriptExam

    ReadOnly Property JointSponsorCustomer As ICustomer

    ReadOnly Property ProctorCustomer As ICustomer

    ReadOnly Property SponsorCustomer As ICustomer
    ReadOnly Property Program As ITranscriptProgram
    ReadOnly Property IsExamValid As Boolean
    ReadOnly Property IsCourseValid As Boolean
    ReadOnly Property Course As ITranscriptCourse

    Property ProgramId As String

    ''' <summary>
    ''' Transcript link method code
    ''' </summary>
    ''' <value></value>
    Property TranscriptLinkMethodCode As Core.ICode
    Property TranscriptLinkMethodCodeString As String
    ''' <summary>
    ''' Transcript Exam Code
    ''' </summary>
    ''' <value></value>
    Property ExamCode As String

    Property CourseCode As String
    ReadOnly Property ProductDescription As String
    ReadOnly Property MeetingProductLocationCity As String
End Interface
End Namespace
