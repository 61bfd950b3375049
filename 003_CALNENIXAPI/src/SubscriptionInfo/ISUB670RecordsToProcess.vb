' Declares queued SUB670 records and their list, which Fill loads by a single Decimal
' SUB670RecordsToProcessIdn. Each queued record carries ReportingJobId, MergeId, Subsystem, the
' order number and its Decimal line number, and the ship-to customer pair. Its audit members are
' AddedBy, AddedOn and ConcurrencyId, all read-only.
Imports CALNENIX.API.Core

Namespace SubscriptionInfo
    Public Interface ISUB670RecordsToProcessList
        Inherits IBusinessObjectCollection

        Default ReadOnly Property Item(ByVal nIndex As Integer) As ISUB670RecordsToProcess
        Function CreateNew() As ISUB670RecordsToProcess
        Function AddNew() As ISUB670RecordsToProcess
        Function Add(Item As ISUB670RecordsToProcess) As Integer
        Sub Remove(Item As ISUB670RecordsToProcess)
        Sub Fill(SUB670RecordsToProcessIdn As Decimal)

    End Interface


    Public Interface ISUB670RecordsToProcess
        Inherits IBusinessObject

        Property SUB670RecordsToProcessIdn() As Decimal
        Property ReportingJobId() As Long
        Property MergeId() As String
        Property Subsystem() As String
        Property OrderNumber() As String
        Property OrderLineNumber() As Decimal
        Property ShipMasterCustomerId() As String
        Property ShipSubCustomerId() As Integer
        ReadOnly Property AddedBy() As String
        ReadOnly Property AddedOn() As Date
        ReadOnly Property ConcurrencyId() As Long

    End Interface

End Namespace
