' Declares a transcript exam record and a typed collection of exams. An exam is identified by
' organization, organization unit and ExamCode, owns read-only ITranscriptExamDetails and
' ITranscriptExamCEs, and reaches programs, program exams, product education, certification
' requirements, order details, products and customer transcripts. Four Boolean functions cover
' linking products, unlinking products and refreshing product education data, in the same shape as
' ITranscriptCourse.
Imports CALNENIX.API.Core
Imports CALNENIX.API.ProductInfo
Imports CALNENIX.API.OrderInfo
Imports CALNENIX.API.CertificationInfo

Namespace TranscriptInfo
    Public Interface ITranscriptExam
        Inherits IBusinessObject
        Property OrganizationId As String
        Property OrganizationUnitId As String
        Property ExamTypeCode As ICode
        Property ExamTypeCodeString As String
        Property Description As String

        ReadOnly Property AddedBy As String
        ReadOnly Property AddedOn As Date
        ReadOnly Property ChangedBy As String
        ReadOnly Property ChangedOn As Date
        ReadOnly Property ConcurrencyId As Long
        ''' <summary>
        ''' Details holds the ITranscriptExamDetail rows, each carrying a TestCode beneath this
        ''' exam.
        ''' </summary>
        ReadOnly Property Details As ITranscriptExamDetails
        ReadOnly Property TranscriptProgramInfo As ITranscriptPrograms
        ''' <summary>
        ''' Unlike ITranscriptCourse, an exam also exposes program-exam links next to the program
        ''' links.
        ''' </summary>
        ReadOnly Property TranscriptProgramExamInfo As ITranscriptProgramExams
        Property ExamCode As String
        ReadOnly Property ProductEducationInfo As IProductEducationList
        ReadOnly Property CertificationRequirementDetailInfo As ICertificationRequirementDetails
        ReadOnly Property CertificationCustomerRequirementDetailInfo As ICertificationCustomerRequirementDetails
        ReadOnly Property OrderDetailInfo As IOrderDetails
        ReadOnly Property ProductInfo As IProducts
        ReadOnly Property TranscriptCustomerTranscriptInfo As ITranscriptCustomerTranscripts

        Property ExamStatusCode As ICode
        Property ExamStatusCodeString As String
        Property ExpirationDate As Date
        ReadOnly Property TranscriptExamCEs As ITranscriptExamCEs

        ''' <summary>
        ''' Each of the four functions reports its outcome as a Boolean.
        ''' </summary>
        Function AssociateProduct(ByVal ProductID As Long) As Boolean
        Function DisassociateProduct(ByVal ProductId As Long) As Boolean
        Function RefreshProductEducation() As Boolean
        Function RefreshProductEducationCECredits(
            ByVal ProductID As Long
        ) As Boolean

    End Interface

    Public Interface ITranscriptExams
        Inherits IBusinessObjectCollection
        Default Overloads ReadOnly Property Item(ByVal nIndex As Integer) As ITranscriptExam

        Function CreateNew() As ITranscriptExam
        Function AddNew() As ITranscriptExam
        Overloads Function Add(ByVal Item As ITranscriptExam) As Integer
        Overloads Sub Remove(ByVal Item As ITranscriptExam)

        ''' <summary>
        ''' ExamCode is taken as a plain string, matching the String ExamCode property on the exam.
        ''' </summary>
        Overloads Sub Fill(ByVal OrganizationId As String,
            ByVal OrganizationUnitId As String,
            ByVal ExamCode As String)
    End Interface

End Namespace
