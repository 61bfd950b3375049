' Typed collection of IReportingJobQueue items, the type that the queue's own JobQueues and
' JobQueueInfo properties return, and its Fill takes a single queue name String.
Imports CALNENIX.API.Core

Namespace ReportingInfo
Public Interface IReportingJobQueues
    Inherits CALNENIX.API.Core.IBusinessObjectCollection

    Default Overloads ReadOnly Property Item(ByVal nIndex As Integer) As IReportingJobQueue
    Function CreateNew() As IReportingJobQueue
    Function AddNew() As IReportingJobQueue
    Function Add(ByVal Item As IReportingJobQueue) As Integer
    Sub Remove(ByVal Item As IReportingJobQueue)
    Sub Fill(ByVal JobQueue As String)

End Interface
End Namespace
