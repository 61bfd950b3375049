' Declares one row of an uploaded ASCII transcript file and the collection of these rows. A row
' carries the customer, credit amount and date, result and attendance, and the program and credit
' type it refers to. It also holds an error description. ProgramCEInfo links the row to an
' ITranscriptProgramCE credit rule, and the collection is filled by sequence number.
Imports CALNENIX.API.Core

Namespace TranscriptInfo

    Public Interface ITranscriptUploadASCII
        Inherits IBusinessObject

        Property ReportingJobId() As Long

        ''' <summary>
        ''' UploadBatchId is a String, like ITranscriptProgram.UploadBatchId.
        ''' </summary>
        Property UploadBatchId() As String

        Property MasterCustomerId() As String
        Property SubCustomerId() As Integer
        Property LastName() As String

        Property Option1() As String
        Property Option2() As String
        Property SubProgram() As String
        Property ParentProduct() As String

        Property CECredits() As Decimal
        Property CECreditDate() As DateTime
        Property Result() As String
        Property AttendanceFlag() As Boolean

        Property TestVersion() As String
        Property ErrorDescription() As String

        ReadOnly Property AddedBy() As String
        ReadOnly Property AddedOn() As DateTime
        ReadOnly Property ChangedBy() As String
        ReadOnly Property ChangedOn() As DateTime
        ReadOnly Property ConcurrencyId() As Long

        Property ProgramLinkedCode() As String
        Property ProgramId() As String
        Property GradeCode() As String
        Property CECreditTypeCode() As String
        ''' <summary>
        ''' SequenceNumber is a Long and is the only argument that ITranscriptUploadASCIIs.Fill
        ''' takes.
        ''' </summary>
        Property SequenceNumber() As Long

#Region " CSLA Objects "

        ReadOnly Property ProgramCEInfo() As ITranscriptProgramCE

        Property OrganizationId As String

        Property OrganizationUnitId As String

        Property AdHocActivityDescription As String

        ''' <summary>
        ''' Result is free text while PassFailCode and PassFailCodeString form an ICode pair; all
        ''' three are settable, and this interface does not tie them together.
        ''' </summary>
        Property PassFailCode As ICode

        Property PassFailCodeString As String
#End Region

    End Interface

    Public Interface ITranscriptUploadASCIIs
        Inherits IBusinessObjectCollection

        Default Overloads ReadOnly Property Item(ByVal nIndex As Integer) As ITranscriptUploadASCII

        Overloads Function CreateNew() As ITranscriptUploadASCII
        Overloads Function AddNew() As ITranscriptUploadASCII
        Overloads Function Add(ByVal Item As ITranscriptUploadASCII) As Integer
        Overloads Sub Remove(ByVal Item As ITranscriptUploadASCII)

        Overloads Sub Fill(ByVal SequenceNumber As Long)
    End Interface

End Namespace
