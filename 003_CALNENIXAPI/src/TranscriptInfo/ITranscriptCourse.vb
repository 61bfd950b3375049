' Declares a transcript course record and a typed collection of courses. A course is identified by
' organization, organization unit and CourseCode, and its read-only properties reach programs,
' product education, certification requirements, order details, products, customer transcripts and
' the course's CE credit rows. Four Boolean functions cover linking products, unlinking products
' and refreshing product education data.
Imports CALNENIX.API.Core
Imports CALNENIX.API.ProductInfo
Imports CALNENIX.API.OrderInfo
Imports CALNENIX.API.CertificationInfo


Namespace TranscriptInfo
    Public Interface ITranscriptCourse
        Inherits IBusinessObject
        Property OrganizationId As String
        Property OrganizationUnitId As String
        Property Description As String
        Property CourseTypeCode As ICode
        Property CourseTypeCodeString As String

        ReadOnly Property AddedBy As String
        ReadOnly Property AddedOn As Date
        ReadOnly Property ChangedBy As String
        ReadOnly Property ChangedOn As Date
        ReadOnly Property ConcurrencyId As Long

        ''' <summary>
        ''' Every related collection below has no setter, so callers can read these links but cannot
        ''' replace them.
        ''' </summary>
        ReadOnly Property TranscriptProgramInfo As ITranscriptPrograms
        Property CertifiedFlag As Boolean
        Property ExpirationDate As Date
        Property StatusCode As ICode
        Property StatusCodeString As String
        ReadOnly Property ProductEducationInfo As IProductEducationList
        Property CourseCode As String
        ReadOnly Property CertificationRequirementDetailInfo As ICertificationRequirementDetails
        ReadOnly Property CertificationCustomerRequirementDetailInfo As ICertificationCustomerRequirementDetails
        ReadOnly Property OrderDetailInfo As IOrderDetails
        ReadOnly Property ProductInfo As IProducts
        ReadOnly Property TranscriptCustomerTranscriptInfo As ITranscriptCustomerTranscripts
        ''' <summary>
        ''' CE credit rows for this course, whose type is defined in ITranscriptCourseCE.
        ''' </summary>
        ReadOnly Property TranscriptCourseCEs As ITranscriptCourseCEs

        ''' <summary>
        ''' AssociateProduct and DisassociateProduct each take a ProductId and return a Boolean.
        ''' </summary>
        Function AssociateProduct(ByVal ProductId As Long) As Boolean
        Function DisassociateProduct(ByVal ProductId As Long) As Boolean
        Function RefreshProductEducation() As Boolean
        ''' <summary>
        ''' Takes one ProductID, while RefreshProductEducation takes none.
        ''' </summary>
        Function RefreshProductEducationCECredits(
            ByVal ProductID As Long
        ) As Boolean

    End Interface

    Public Interface ITranscriptCourses
        Inherits IBusinessObjectCollection
        Default Overloads ReadOnly Property Item(ByVal nIndex As Integer) As ITranscriptCourse

        Function CreateNew() As ITranscriptCourse
        Function AddNew() As ITranscriptCourse
        Overloads Function Add(ByVal Item As ITranscriptCourse) As Integer
        Overloads Sub Remove(ByVal Item As ITranscriptCourse)

        ''' <summary>
        ''' CourseCode is taken as a plain string, matching the String CourseCode property on the
        ''' course.
        ''' </summary>
        Overloads Sub Fill(ByVal OrganizationId As String,
            ByVal OrganizationUnitId As String,
            ByVal CourseCode As String)

    End Interface

End Namespace
