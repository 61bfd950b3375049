' Declares the contract for a transcript program record and its typed collection. A program
' combines a date range, coded attributes held as ICode and String pairs, a related product and
' three customer references. It also exposes child collections for CE credit rules, exams,
' customer transcripts and upload rows. The upload members share a batch id and include
' order-based population, ASCII file upload, validation and transcript creation, each returning a
' Boolean. ITranscriptPrograms is filled from organization, organization unit and program id.
Imports CALNENIX.API.Core
Imports CALNENIX.API.CustomerInfo
Imports CALNENIX.API.ProductInfo

Namespace TranscriptInfo

    Public Interface ITranscriptProgram
        Inherits IBusinessObject

        Property OrganizationId() As String
        Property OrganizationUnitId() As String

        Property ProgramTitle() As String

        ''' <summary>
        ''' Each coded attribute appears twice, once as an ICode and once as a String, and both
        ''' forms have setters.
        ''' </summary>
        Property ActivityTypeCode() As ICode
        Property ActivityTypeCodeString() As String

        Property ContentTypeCode() As ICode
        Property ContentTypeCodeString() As String

        ''' <summary>
        ''' These dates are DateTime values, which cannot hold Nothing; assigning Nothing in Visual
        ''' Basic stores DateTime.MinValue instead.
        ''' </summary>
        Property StartDate() As DateTime
        Property EndDate() As DateTime
        Property ValidUntilDate() As DateTime

        Property PassingGradeCode() As ICode
        Property PassingGradeCodeString() As String

        Property RelatedProductTypeCode() As ICode
        Property RelatedProductTypeCodeString() As String

        Property ProductId() As Long
        Property Subsystem() As String
        Property ParentProduct() As String
        Property ProductCode() As String

        Property ApprovedProgramFlag() As Boolean
        Property RelatedProductDescription() As String

        ''' <summary>
        ''' Sponsor, joint sponsor and location each use a master customer id string, an integer sub
        ''' customer id and a name; SponsorInfo, JointSponsorInfo and LocationInfo return the
        ''' matching ICustomer objects.
        ''' </summary>
        Property SponsorMasterCustomer() As String
        Property SponsorSubCustomer() As Integer
        Property SponsorName() As String

        Property JointSponsorMasterCustomer() As String
        Property JointSponsorSubCustomer() As Integer
        Property JointSponsorName() As String

        Property LocationMasterCustomer() As String
        Property LocationSubCustomer() As Integer
        Property LocationName() As String

        Property SubIssueDate() As DateTime
        Property SubIssueSeq() As Long

        Property RecordCEOnPurchaseFlag() As Boolean

        ''' <summary>
        ''' The audit and concurrency fields are ReadOnly, so code holding only this interface
        ''' cannot set them.
        ''' </summary>
        ReadOnly Property AddedBy() As String
        ReadOnly Property AddedOn() As DateTime
        ReadOnly Property ChangedBy() As String
        ReadOnly Property ChangedOn() As DateTime
        ReadOnly Property ConcurrencyId() As Long

        ReadOnly Property CustomerTranscriptInfo() As ITranscriptCustomerTranscripts
        ''' <summary>
        ''' ITranscriptProgramCE.ProgramInfo and ITranscriptProgramExam.ProgramInfo return this
        ''' type, so navigation runs both ways between a program and these children.
        ''' </summary>
        ReadOnly Property ProgramCEInfo() As ITranscriptProgramCEs
        ReadOnly Property ProgramExamInfo() As ITranscriptProgramExams

        Property IncludeSubProductFlag() As Boolean

#Region " CSLA Objects "

        ReadOnly Property ProductInfo() As IProduct
        ReadOnly Property CourseInfo() As ITranscriptCourse
        ReadOnly Property SponsorInfo() As ICustomer
        ReadOnly Property JointSponsorInfo() As ICustomer
        ReadOnly Property LocationInfo() As ICustomer
        ReadOnly Property ExamInfo() As ITranscriptExam

#End Region

#Region "Properties used to prepare pipe delimited file for transcript upload"

        ''' <summary>
        ''' UploadBatchId is a String here, but ValidateUploadData, CreateTranscriptFromUploadData
        ''' and both UploadASCIIFile overloads take the batch id as an Integer, so callers convert
        ''' between the two.
        ''' </summary>
        Property UploadBatchId() As String
        ReadOnly Property NewCustomerTranscriptInfo() As ITranscriptCustomerTranscripts
        ReadOnly Property NewTranscriptUpload() As ITranscriptUploads
        ReadOnly Property CECreditTypeCodeList() As ICodeList

#End Region
        Property ProgramId() As String
        Property TestCode() As ICode
        Property TestCodeString() As String

        ReadOnly Property HasRequiredExams() As Boolean
        ReadOnly Property TranscriptUploads() As ITranscriptUploads

        ''' <summary>
        ''' PopulateFromOrders takes its date range as strings rather than as DateTime like
        ''' StartDate and EndDate; Credits is Decimal, so an amount such as 1.5 is held exactly.
        ''' </summary>
        Function PopulateFromOrders(ByVal StartDate As String, ByVal EndDate As String, ByVal CreditType As String, ByVal Credits As Decimal, ByVal TestVersion As String) As Boolean
        Function ValidateUploadData(ByVal pintUploadBatchId As Integer, ByVal pstrCECreditType As String, ByVal pdecCECredits As Decimal, ByVal pdtCECreditDate As Date) As Boolean
        Function CreateTranscriptFromUploadData(ByVal pintUploadBatchId As Integer, ByVal pstrCECreditType As String, ByVal pdecCECredits As Decimal, ByVal pdtCECreditDate As Date, ByVal IncludeRepeatTranscript As String) As Boolean
        Overloads Function UploadASCIIFile(ByVal pstrFileName As String, ByVal pintUploadBatchId As Integer, ByVal pstrCECreditType As String, ByVal pdecCECredits As Decimal, ByVal pdtCECreditDate As Date) As Boolean
        Function RefreshTranscriptUpload() As Boolean
        Function UploadOrders() As Boolean
        Function GetJobID() As Long
        ''' <summary>
        ''' This overload matches the earlier one plus a sub program string, and the two are told
        ''' apart only by that extra parameter.
        ''' </summary>
        Overloads Function UploadASCIIFile(ByVal pstrFileName As String, ByVal pintUploadBatchId As Integer, ByVal pstrCECreditType As String, ByVal pdecCECredits As Decimal, ByVal pdtCECreditDate As Date, ByVal pstrSubProgram As String) As Boolean
        Property CourseCode As String
        Property ExamCode As String
    End Interface

    ''' <summary>
    ''' Item is the default property, so a collection can be indexed directly as programs(0); the
    ''' Overloads members give typed versions of the base collection operations.
    ''' </summary>
    Public Interface ITranscriptPrograms
        Inherits IBusinessObjectCollection

        Default Overloads ReadOnly Property Item(ByVal nIndex As Integer) As ITranscriptProgram

        Overloads Function CreateNew() As ITranscriptProgram
        Overloads Function AddNew() As ITranscriptProgram
        Overloads Function Add(ByVal Item As ITranscriptProgram) As Integer
        Overloads Sub Remove(ByVal Item As ITranscriptProgram)

        ''' <summary>
        ''' Fill takes organization id, organization unit id and program id, the same three values
        ''' held as properties on each program.
        ''' </summary>
        Overloads Sub Fill(ByVal OrganizationId As String, ByVal OrganizationUnitId As String, ByVal ProgramId As String)
    End Interface

End Namespace
