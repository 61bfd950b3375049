' Declares a read-only task summary row with event, sub-event and task ids, event and task names,
' a completed flag and the assigned customer key.
Imports CALNENIX.API.Core
Namespace FundRaisingInfo


    Public Interface IFundRaisingEventTasksView
        Inherits IBusinessObject

#Region " Properties "

        ReadOnly Property EventId() As Long

        ReadOnly Property SubEventId() As Long

        ReadOnly Property TaskId() As Long

        ReadOnly Property EventName() As String

        ReadOnly Property TaskName() As String

        ReadOnly Property CompletedFlag() As Boolean

        ReadOnly Property AssignedMasterCustomerId() As String

        ReadOnly Property AssignedSubCustomerId() As Integer

#End Region 'Properties

    End Interface

End Namespace
