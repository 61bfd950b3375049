' Declares a per-transcript CE credit row in which every field but TranscriptStatusCode is
' read-only, plus a typed collection that adds no Fill.
Imports CALNENIX.API.Core

Namespace TranscriptInfo
    Public Interface ITranscriptCustomerCECreditsView
        Inherits IBusinessObject
        ReadOnly Property TranscriptCustomerTranscriptId As Long
        ReadOnly Property MasterCustomerId As String
        ReadOnly Property SubCustomerId As Integer
        ReadOnly Property ProgramTitle As String
        ReadOnly Property SubProgram As String
        ''' <summary>
        ''' CECreditYear is a String, while CECreditDate is a Date.
        ''' </summary>
        ReadOnly Property CECreditYear As String
        ReadOnly Property CECreditDate As Date
        ReadOnly Property CECreditType As ICode
        ReadOnly Property CECreditTypeString As String
        ReadOnly Property CECredits As Decimal
        ''' <summary>
        ''' The only settable member. It is a plain String, whereas ITranscriptCustomerTranscript
        ''' models status as an ICode pair.
        ''' </summary>
        Property TranscriptStatusCode As String

    End Interface

    Public Interface ITranscriptCustomerCECreditsViewList
        Inherits IBusinessObjectCollection
        Default Overloads ReadOnly Property Item(ByVal nIndex As Integer) As ITranscriptCustomerCECreditsView

        Function CreateNew() As ITranscriptCustomerCECreditsView
        Function AddNew() As ITranscriptCustomerCECreditsView
        Overloads Function Add(ByVal Item As ITranscriptCustomerCECreditsView) As Integer
        Overloads Sub Remove(ByVal Item As ITranscriptCustomerCECreditsView)


    End Interface

End Namespace
