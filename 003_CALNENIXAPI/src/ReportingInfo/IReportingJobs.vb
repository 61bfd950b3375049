' Typed collection of IReportingJob items that also declares job-level operations: creating a job,
' cancelling it, resubmitting it, releasing a hold, checking whether a run is already going, and
' checking whether a cancel has been requested.
Imports CALNENIX.API.Core

Namespace ReportingInfo
Public Interface IReportingJobs
    Inherits CALNENIX.API.Core.IBusinessObjectCollection

    Default Overloads ReadOnly Property Item(ByVal nIndex As Integer) As CALNENIX.API.ReportingInfo.IReportingJob
    Function CreateNew() As CALNENIX.API.ReportingInfo.IReportingJob
    Function AddNew() As CALNENIX.API.ReportingInfo.IReportingJob
    Function Add(ByVal Item As CALNENIX.API.ReportingInfo.IReportingJob) As Integer
    Sub Remove(ByVal Item As CALNENIX.API.ReportingInfo.IReportingJob)
    Sub Fill(ByVal ReportingJobId As Long)
    ''' <summary>
    ''' Only Application, SetupCode, JobStatus and SetupDesc are required, so CreateJob("A", "S",
    ''' "ST", "D") leaves JobPriority and ParentJobId at 0, the three String options empty and
    ''' UserSetup as Nothing; DesiredStartTime is a String here, although
    ''' IReportingJob.DesiredStartTime is a Date.
    ''' </summary>
    Function CreateJob(ByVal Application As String,
                       ByVal SetupCode As String,
                       ByVal JobStatus As String,
                       ByVal SetupDesc As String,
                       Optional ByVal JobPriority As Integer = 0,
                       Optional ByVal JobQueue As String = "",
                       Optional ByVal Printer As String = "",
                       Optional ByVal DesiredStartTime As String = "",
                       Optional ByVal ParentJobId As Long = 0,
                       Optional ByVal UserSetup As IReportingUserSetup = Nothing) As IReportingJob

    Function CancelJob(ByVal Application As String, ByVal lngJobId As Long) As Boolean
    ''' <summary>
    ''' ReSubmitJob returns a Long, the type of ReportingJobId, while CancelJob and ReleaseHold
    ''' return a Boolean.
    ''' </summary>
    Function ReSubmitJob(ByVal Application As String, ByVal JobId As Long) As Long
    Function ReleaseHold(ByVal Application As String, ByVal JobId As Long) As Boolean
    Function AlreadyRunning(ByVal Application As String, Optional ByVal DesiredStartTime As String = "") As Boolean
    Function IsJobCancelRequested(ByVal Application As String, ByVal lngJobId As Long) As Boolean

End Interface
End Namespace
