' Declares a record that holds the CE credits one exam grants for one credit type, plus a typed
' collection. The collection's Fill takes the organization pair, the exam code and the credit type
' code.
Imports CALNENIX.API.Core

Namespace TranscriptInfo
    Public Interface ITranscriptExamCE
        Inherits IBusinessObject
        Property OrganizationId As String
        Property OrganizationUnitId As String
        ''' <summary>
        ''' ExamCode is an ICode here with a String partner, unlike the plain String ExamCode on
        ''' ITranscriptExam.
        ''' </summary>
        Property ExamCode As ICode
        Property ExamCodeString As String
        Property CECreditTypeCode As ICode
        Property CECreditTypeCodeString As String
        ''' <summary>
        ''' Decimal, so fractional credit amounts are kept exactly.
        ''' </summary>
        Property CECredits As Decimal
        ReadOnly Property AddedBy As String
        ReadOnly Property AddedOn As Date
        ReadOnly Property ChangedBy As String
        ReadOnly Property ChangedOn As Date
        ReadOnly Property ConcurrencyId As Long

    End Interface

    Public Interface ITranscriptExamCEs
        Inherits IBusinessObjectCollection
        Default Overloads ReadOnly Property Item(ByVal nIndex As Integer) As ITranscriptExamCE

        Function CreateNew() As ITranscriptExamCE
        Function AddNew() As ITranscriptExamCE
        Overloads Function Add(ByVal Item As ITranscriptExamCE) As Integer
        Overloads Sub Remove(ByVal Item As ITranscriptExamCE)

        Overloads Sub Fill(
            ByVal OrganizationId As String,
            ByVal OrganizationUnitId As String,
            ByVal ExamCode As String,
            ByVal CECreditTypeCode As String
        )

    End Interface

End Namespace
