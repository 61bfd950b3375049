' Declares the link between a program and an exam, with its own passing grade, and the matching
' collection. Each link reaches both sides through ExamInfo and ProgramInfo.
Imports CALNENIX.API.Core

Namespace TranscriptInfo

    Public Interface ITranscriptProgramExam
        Inherits IBusinessObject

        Property OrganizationId() As String
        Property OrganizationUnitId() As String

        ''' <summary>
        ''' This grade is separate from ITranscriptProgram.PassingGradeCode, so a program-level
        ''' grade and an exam-level grade can both be set.
        ''' </summary>
        Property PassingGradeCode() As ICode
        Property PassingGradeCodeString() As String

        ReadOnly Property AddedBy() As String
        ReadOnly Property AddedOn() As DateTime
        ReadOnly Property ChangedBy() As String
        ReadOnly Property ChangedOn() As DateTime
        ReadOnly Property ConcurrencyId() As Long


        ReadOnly Property ExamInfo() As ITranscriptExam
        ReadOnly Property ProgramInfo() As ITranscriptProgram
        Property ProgramId As String
        Property ExamCode As String
    End Interface

    Public Interface ITranscriptProgramExams
        Inherits IBusinessObjectCollection

        Default Overloads ReadOnly Property Item(ByVal nIndex As Integer) As ITranscriptProgramExam
        Overloads Function CreateNew() As ITranscriptProgramExam
        Overloads Function AddNew() As ITranscriptProgramExam
        Overloads Function Add(ByVal Item As ITranscriptProgramExam) As Integer
        Overloads Sub Remove(ByVal Item As ITranscriptProgramExam)

        ''' <summary>
        ''' Fill takes organization, organization unit, program id and exam code, all as strings.
        ''' </summary>
        Overloads Sub Fill(ByVal OrganizationId As String, ByVal OrganizationUnitId As String, ByVal ProgramId As String, ByVal ExamCode As String)
    End Interface

End Namespace
