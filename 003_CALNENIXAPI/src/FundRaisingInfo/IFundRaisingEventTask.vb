' Declares one event task linked to a committee, an event detail and an event master. It holds
' sequence text, a description, assigned and prospect customer keys, type, status and priority
' code pairs, and several dates and flags. Read-only links reach customers, activities,
' procurements and event objects, and two methods manage the task's procurement links.
Imports CALNENIX.API.Core
Imports CALNENIX.API.CustomerInfo

Namespace FundRaisingInfo

    Public Interface IFundRaisingEventTask
        Inherits IBusinessObject

#Region " Properties "

        Property FundRaisingEventTaskId() As Long

        Property FundRaisingEventCommitteeId() As Long

        ''' <summary>
        ''' TaskSequenceNumber is a String, so text ordering applies: "10" sorts before "9" unless
        ''' the values are padded.
        ''' </summary>
        Property TaskSequenceNumber() As String

        Property TaskDescription() As String

        Property AssignedMasterCustomerId() As String

        Property AssignedSubCustomerId() As Integer

        Property TaskTypeCode() As ICode

        Property TaskTypeCodeString() As String

        Property TaskStatus() As ICode

        Property TaskStatusString() As String

        Property Subject() As String

        Property TaskPriority() As ICode

        Property TaskPriorityString() As String

        Property DateAssigned() As Date

        Property StartDate() As Date

        ''' <summary>
        ''' Date cannot hold Nothing, so assigning Nothing to StartDate or CompletedDate stores the
        ''' type's default value; each has a separate required-date Boolean flag beside it.
        ''' </summary>
        Property StartDateReqFlag() As Boolean

        Property CompletedDate() As Date

        Property CompletedDateReqFlag() As Boolean

        Property ProspectAssignedMasterCustomerId() As String

        Property ProspectAssignedSubCustomerId() As Integer

        ReadOnly Property AddedBy() As String

        ReadOnly Property AddedOn() As Date

        ReadOnly Property ChangedBy() As String

        ReadOnly Property ChangedOn() As Date

        ReadOnly Property ConcurrencyId() As Long

        ReadOnly Property ProspectName() As String

        ReadOnly Property ProspectCustomer() As ICustomer
        Property NeededDate() As Date
        ReadOnly Property AssignedCustomer() As ICustomer
        ReadOnly Property TaskActivities() As IFundRaisingEventTaskActivities
        Property CompletedFlag() As Boolean
        Property FundRaisingEventDetailId() As Long
        ReadOnly Property EventDetailInfo() As IFundRaisingEventDetail
        ReadOnly Property TaskProcurements() As IFundRaisingProcurements
        ''' <summary>
        ''' Assignment takes ProcurementIDs as one String, while DeleteProcurement takes a single
        ''' Long. Both also take a task id even though the task has its own FundRaisingEventTaskId.
        ''' </summary>
        Function AssignTaskToProcurement(ByVal ProcurementIDs As String, ByVal TaskID As Long) As Boolean
        Function DeleteProcurement(ByVal ProcurementID As Long, ByVal TaskId As Long) As Boolean
        Property FundRaisingEventMasterId() As Long
        ReadOnly Property FundRaisingFunctionInfo() As IFundRaisingEventMaster

#End Region 'Properties

    End Interface

End Namespace
