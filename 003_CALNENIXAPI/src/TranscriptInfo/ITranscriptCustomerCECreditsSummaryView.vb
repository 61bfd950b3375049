' Declares a read-only summary row per customer, credit type and credit year, plus a typed
' collection. The collection adds no Fill of its own.
Imports CALNENIX.API.Core

Namespace TranscriptInfo
    Public Interface ITranscriptCustomerCECreditsSummaryView
        Inherits IBusinessObject
        ReadOnly Property MasterCustomerId As String
        ReadOnly Property SubCustomerId As Integer
        ReadOnly Property CECreditType As ICode
        ReadOnly Property CECreditTypeString As String
        ReadOnly Property CECreditYear As String
        ''' <summary>
        ''' TotalCECredits is a String, while each detail row's CECredits is a Decimal, so callers
        ''' who want to do arithmetic must parse this value.
        ''' </summary>
        ReadOnly Property TotalCECredits As String
        ''' <summary>
        ''' The per-transcript rows behind this summary.
        ''' </summary>
        ReadOnly Property TranscriptCustomerCECredits As ITranscriptCustomerCECreditsViewList

    End Interface

    Public Interface ITranscriptCustomerCECreditsSummaryViewList
        Inherits IBusinessObjectCollection
        Default Overloads ReadOnly Property Item(ByVal nIndex As Integer) As ITranscriptCustomerCECreditsSummaryView

        Function CreateNew() As ITranscriptCustomerCECreditsSummaryView
        Function AddNew() As ITranscriptCustomerCECreditsSummaryView
        Overloads Function Add(ByVal Item As ITranscriptCustomerCECreditsSummaryView) As Integer
        Overloads Sub Remove(ByVal Item As ITranscriptCustomerCECreditsSummaryView)


    End Interface

End Namespace
