' Declares a transcript upload row and its collection. A row records batch and job ids, the
' customer, the order line and product, credits and dates, and test, exam and course details. Its
' status appears as a transcript status code pair, a status description and an UploadedFlag.
' ITranscriptProgram returns these collections through NewTranscriptUpload and TranscriptUploads.
Imports CALNENIX.API.Core

Namespace TranscriptInfo

    Public Interface ITranscriptUpload
        Inherits IBusinessObject

        ''' <summary>
        ''' SequenceNumber and JobId are both Long, the same type that ITranscriptProgram.GetJobID
        ''' returns.
        ''' </summary>
        Property SequenceNumber() As Long
        Property JobId() As Long

        Property UploadBatchId() As String
        Property OrganizationId() As String
        Property OrganizationUnitId() As String

        Property ProgramTitle() As String
        Property SubProgram() As String
        Property AdHocActivityDescription() As String
        Property CECredits() As Decimal
        Property CECreditDate() As DateTime

        Property MasterCustomerId() As String
        Property SubCustomerId() As Integer
        Property LastName() As String

        ''' <summary>
        ''' OrderLineNumber is an Integer here, while the meeting registration view holds its order
        ''' line number as a Decimal.
        ''' </summary>
        Property OrderNumber() As String
        Property OrderLineNumber() As Integer
        Property ProductId() As Long

        Property AttendanceFlag() As Boolean
        Property TestVersion() As String
        Property Comments() As String

        Property PassFailCode() As ICode
        Property PassFailCodeString() As String

        ''' <summary>
        ''' Status is kept as an ICode, its string form, a free-text description and the Boolean
        ''' UploadedFlag, with no link between them declared here.
        ''' </summary>
        Property TranscriptStatusCode() As ICode
        Property TranscriptStatusCodeString() As String
        Property UploadStatusDescription() As String

        Property UploadedFlag() As Boolean

        ReadOnly Property AddedBy() As String
        ReadOnly Property AddedOn() As DateTime
        ReadOnly Property ChangedBy() As String
        ReadOnly Property ChangedOn() As DateTime
        ReadOnly Property ConcurrencyId() As Long
        Property ExamFormId() As String
        ''' <summary>
        ''' Visual Basic names ignore case, so ProgramID is the same identifier a caller would write
        ''' as ProgramId.
        ''' </summary>
        Property ProgramID() As String
        Property CECreditTypeCode() As String
        Property ExamCode() As String
        Property CourseCode() As String

        Property StartDate() As DateTime
        Property EndDate() As DateTime
        Property LocationName() As String
        Property GradeCode As ICode
        Property GradeCodeString As String
    End Interface

    Public Interface ITranscriptUploads
        Inherits IBusinessObjectCollection

        Default Overloads ReadOnly Property Item(ByVal nIndex As Integer) As ITranscriptUpload

        Overloads Function CreateNew() As ITranscriptUpload
        Overloads Function AddNew() As ITranscriptUpload
        Overloads Function Add(ByVal Item As ITranscriptUpload) As Integer
        Overloads Sub Remove(ByVal Item As ITranscriptUpload)

        ''' <summary>
        ''' Fill takes a single Long sequence number.
        ''' </summary>
        Overloads Sub Fill(ByVal SequenceNumber As Long)
    End Interface

End Namespace
