' Declares an exam detail record that names a test within an exam for one organization and
' organization unit, plus a typed collection. The collection's Fill takes organization,
' organization unit, exam code and test code.
Imports CALNENIX.API.Core


Namespace TranscriptInfo
    Public Interface ITranscriptExamDetail
        Inherits IBusinessObject
        Property OrganizationId As String
        Property OrganizationUnitId As String
        Property Description As String

        ReadOnly Property AddedBy As String
        ReadOnly Property AddedOn As Date
        ReadOnly Property ChangedBy As String
        ReadOnly Property ChangedOn As Date
        ReadOnly Property ConcurrencyId As Long
        ''' <summary>
        ''' TestCode and ExamCode are both plain Strings. Together with the organization pair, they
        ''' are the values Fill receives.
        ''' </summary>
        Property TestCode As String
        Property ExamCode As String
        ''' <summary>
        ''' A read-only link to transcript programs.
        ''' </summary>
        ReadOnly Property TranscriptProgramInfo As ITranscriptPrograms

    End Interface

    Public Interface ITranscriptExamDetails
        Inherits IBusinessObjectCollection
        Default Overloads ReadOnly Property Item(ByVal nIndex As Integer) As ITranscriptExamDetail

        Function CreateNew() As ITranscriptExamDetail
        Function AddNew() As ITranscriptExamDetail
        Overloads Function Add(ByVal Item As ITranscriptExamDetail) As Integer
        Overloads Sub Remove(ByVal Item As ITranscriptExamDetail)

        Overloads Sub Fill(ByVal OrganizationId As String,
            ByVal OrganizationUnitId As String,
            ByVal ExamCode As String,
            ByVal TestCode As String)

    End Interface

End Namespace
