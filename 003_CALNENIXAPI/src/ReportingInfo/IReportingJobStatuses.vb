' Typed collection of IReportingJobStatus items, reached from IReportingJob.Statuses.
Imports CALNENIX.API.Core

Namespace ReportingInfo
Public Interface IReportingJobStatuses
    Inherits CALNENIX.API.Core.IBusinessObjectCollection

    Default Overloads ReadOnly Property Item(ByVal nIndex As Integer) As CALNENIX.API.ReportingInfo.IReportingJobStatus
    Function CreateNew() As CALNENIX.API.ReportingInfo.IReportingJobStatus
    Function AddNew() As CALNENIX.API.ReportingInfo.IReportingJobStatus
    Function Add(ByVal Item As CALNENIX.API.ReportingInfo.IReportingJobStatus) As Integer
    Sub Remove(ByVal Item As CALNENIX.API.ReportingInfo.IReportingJobStatus)
    ''' <summary>
    ''' Fill takes only a ReportingJobStatusId and no ReportingJobId, so its one argument names a
    ''' status entry rather than a job.
    ''' </summary>
    Sub Fill(ByVal ReportingJobStatusId As Long)

End Interface
End Namespace
