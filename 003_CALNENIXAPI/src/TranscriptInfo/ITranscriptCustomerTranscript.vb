' Declares a customer transcript entry and a typed collection of entries. An entry records one
' customer's completed activity: program, product, course or exam, sponsor and joint sponsor, CE
' credit type and amount, dates, order line and certification data. It also exposes read-only
' links to the customer, order detail, product, program, course, exam, sponsors and transcript
' control record. The collection's Fill takes only TranscriptCustomerTranscriptId, and both the
' entry and the collection offer a Boolean uniqueness check.
Imports CALNENIX.API.Core
Imports CALNENIX.API.ProductInfo
Imports CALNENIX.API.OrderInfo
Imports CALNENIX.API.CustomerInfo

Namespace TranscriptInfo
    Public Interface ITranscriptCustomerTranscript
        Inherits IBusinessObject
        ''' <summary>
        ''' The id has a setter, and it is the sole argument the collection's Fill takes.
        ''' </summary>
        Property TranscriptCustomerTranscriptId As Long
        Property OrganizationUnitId As String
        Property OrganizationId As String
        Property MasterCustomerId As String
        Property SubCustomerId As Integer
        Property ProgramTitle As String
        Property ProductId As Long
        Property CourseTypeCode As ICode
        Property CourseTypeCodeString As String
        Property UploadBatchId As String
        ''' <summary>
        ''' Sponsors, like customers, are split into a master id and an Integer sub id, with a
        ''' free-text name beside them.
        ''' </summary>
        Property SponsorMasterCustomer As String
        Property SponsorSubCustomer As Integer
        Property SponsorName As String
        Property JointSponsorMasterCustomer As String
        Property JointSponsorSubCustomer As Integer
        Property JointSponsorName As String
        Property LocationName As String
        Property CECreditTypeCode As ICode
        Property CECreditTypeCodeString As String
        ''' <summary>
        ''' CECredits is a Decimal, while CECreditTypeCode has an ICode form and a String form.
        ''' </summary>
        Property CECredits As Decimal

        Property RelatedProductDescription As String
        Property ActivityTypeCode As ICode
        Property ActivityTypeCodeString As String
        Property ContentTypeCode As ICode
        Property ContentTypeCodeString As String
        Property StartDate As Date
        Property EndDate As Date

        ''' <summary>
        ''' The order line is stored as a String order number plus a Long line number. The read-only
        ''' OrderNumberLineNumber further down exposes them as a single String.
        ''' </summary>
        Property OrderNumber As String
        Property OrderLineNumber As Long

        Property TranscriptVerifyFlag As Boolean
        Property CertificateDate As Date
        Property CertificationCode As ICode
        Property CertificationCodeString As String

        Property CertificatePrintedByUser As String
        Property Comments As String

        ReadOnly Property AddedBy As String
        ReadOnly Property AddedOn As Date
        ReadOnly Property ChangedBy As String
        ReadOnly Property ChangedOn As Date
        ReadOnly Property ConcurrencyId As Long
        Property CECreditDate As Date
        Property SubProgram As String
        Property TestVersion As String
        Property AttendanceFlag As Boolean
        ''' <summary>
        ''' The navigation properties from here on are read-only, so an entry's related objects
        ''' cannot be reassigned through them.
        ''' </summary>
        ReadOnly Property CustomerInfo As ICustomer
        ReadOnly Property OrderInfo As IOrderDetail
        ReadOnly Property ProductInfo As IProduct
        ReadOnly Property ProgramInfo As ITranscriptProgram
        ''' <summary>
        ''' ExamCode, CourseCode and ProgramID are plain Strings here, while ITranscriptExamCE and
        ''' ITranscriptCourseCE use ICode for exam and course.
        ''' </summary>
        Property ExamCode As String
        Property CourseCode As String
        Property ProgramID As String
        Property ExamFormId As String
        ReadOnly Property CourseInfo As ITranscriptCourse
        ReadOnly Property ExamInfo As ITranscriptExam
        ReadOnly Property SponsorInfo As ICustomer
        ReadOnly Property JointSponsorInfo As ICustomer
        ReadOnly Property CustomerLabelName As String
        Property AdHocActivityDescription As String
        Property RequirementId As String
        ReadOnly Property TranscriptCustomerControlInfo As ITranscriptCustomerControl
        ReadOnly Property OrderNumberLineNumber As String
        Property PassFailCode As ICode
        Property PassFailCodeString As String
        Property TranscriptStatusCode As ICode
        Property TranscriptStatusCodeString As String
        Property GradeCode As ICode
        Property GradeCodeString As String
        ''' <summary>
        ''' CertificationCodeList is a read-only ICodeList.
        ''' </summary>
        ReadOnly Property CertificationCodeList As ICodeList

        ''' <summary>
        ''' Returns nothing, so any result must be read back from the entry's properties.
        ''' </summary>
        Sub GetCECredits()
        ''' <summary>
        ''' The per-entry check. CheckforUniqueTranscripts on the collection is the collection-wide
        ''' counterpart.
        ''' </summary>
        Function IsTranscriptUnique() As Boolean
    End Interface

    Public Interface ITranscriptCustomerTranscripts
        Inherits IBusinessObjectCollection
        Default Overloads ReadOnly Property Item(ByVal nIndex As Integer) As ITranscriptCustomerTranscript

        Function CreateNew() As ITranscriptCustomerTranscript
        Function AddNew() As ITranscriptCustomerTranscript
        Overloads Function Add(ByVal Item As ITranscriptCustomerTranscript) As Integer
        Overloads Sub Remove(ByVal Item As ITranscriptCustomerTranscript)

        ''' <summary>
        ''' Takes a single id rather than customer or organization keys.
        ''' </summary>
        Overloads Sub Fill(ByVal TranscriptCustomerTranscriptId As Long)

        Function CheckforUniqueTranscripts() As Boolean


    End Interface

End Namespace
