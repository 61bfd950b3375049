' Declares a view of the exams a program requires and a list that holds these rows. Each view
' member is ReadOnly, so rows can be read but not changed through this interface.
Imports CALNENIX.API.Core
Imports System

Namespace TranscriptInfo

    Public Interface ITranscriptProgramRequiredExamsView
        Inherits IBusinessObject

        ReadOnly Property OrganizationId() As String
        ReadOnly Property OrganizationUnitId() As String

        ReadOnly Property ProgramId() As ICode
        ReadOnly Property ProgramIdString() As String

        ReadOnly Property ExamCode() As ICode
        ReadOnly Property ExamCodeString() As String

        ReadOnly Property ExamTypeCode() As ICode
        ReadOnly Property ExamTypeCodeString() As String

        ReadOnly Property Description() As String

        ReadOnly Property ExamStatusCode() As ICode
        ReadOnly Property ExamStatusCodeString() As String

        ''' <summary>
        ''' ExpirationDate is a DateTime and cannot be Nothing, so every row yields some date value
        ''' even when no expiry applies.
        ''' </summary>
        ReadOnly Property ExpirationDate() As DateTime

        ReadOnly Property PassingGradeCode() As ICode
        ReadOnly Property PassingGradeCodeString() As String

        ReadOnly Property Source() As String

    End Interface

    ''' <summary>
    ''' This is the only collection in this namespace that declares no Fill overload; its typed
    ''' members are Item, CreateNew, AddNew, Add and Remove.
    ''' </summary>
    Public Interface ITranscriptProgramRequiredExamsViewList
        Inherits IBusinessObjectCollection

        Default Overloads ReadOnly Property Item(ByVal nIndex As Integer) As ITranscriptProgramRequiredExamsView
        Overloads Function CreateNew() As ITranscriptProgramRequiredExamsView
        Overloads Function AddNew() As ITranscriptProgramRequiredExamsView
        Overloads Function Add(ByVal Item As ITranscriptProgramRequiredExamsView) As Integer
        Overloads Sub Remove(ByVal Item As ITranscriptProgramRequiredExamsView)
    End Interface

End Namespace
