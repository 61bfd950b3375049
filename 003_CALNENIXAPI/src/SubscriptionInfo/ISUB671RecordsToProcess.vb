' Declares queued SUB671 records and their list, loaded through Fill by a Decimal
' SUB671RecordsToProcessIdn. The queued record matches ISUB670RecordsToProcess except that it has
' no MergeId and declares its ship-to customer pair after the read-only audit members.
Imports CALNENIX.API.Core

Namespace SubscriptionInfo
    Public Interface ISUB671RecordsToProcessList
        Inherits IBusinessObjectCollection

        Default ReadOnly Property Item(ByVal nIndex As Integer) As ISUB671RecordsToProcess
        Function CreateNew() As ISUB671RecordsToProcess
        Function AddNew() As ISUB671RecordsToProcess
        Function Add(Item As ISUB671RecordsToProcess) As Integer
        Sub Remove(Item As ISUB671RecordsToProcess)
        Sub Fill(SUB671RecordsToProcessIdn As Decimal)

    End Interface
    Public Interface ISUB671RecordsToProcess
        Inherits IBusinessObject

        ''' <summary>
        ''' The id is a Decimal, unlike the Long ReportingJobId, so callers passing it to Fill must
        ''' supply a Decimal value.
        ''' </summary>
        Property SUB671RecordsToProcessIdn() As Decimal
        Property ReportingJobId() As Long
        Property Subsystem() As String
        Property OrderNumber() As String
        Property OrderLineNumber() As Decimal
        ReadOnly Property AddedBy() As String
        ReadOnly Property AddedOn() As Date
        ReadOnly Property ConcurrencyId() As Long
        Property ShipMasterCustomerId() As String
        Property ShipSubCustomerId() As Integer

    End Interface

End Namespace
