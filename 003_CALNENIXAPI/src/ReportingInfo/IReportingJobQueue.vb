Imports CALNENIX.API.Core
Imports CALNENIX.API.PersonaDataInfo
Imports CALNENIX.API.PersonaSecurityInfo

Namespace ReportingInfo
''' <summary>
''' A named job queue. MaxJobsAllowed and JobsOnHoldFlag can be set, while ReportingJobs and
''' JobsInProcess are read-only collections.
''' </summary>
Public Interface IReportingJobQueue
    Inherits CALNENIX.API.Core.IBusinessObject

#Region " Properties "

    Property JobQueueName() As String
    Property ActiveFlag() As Boolean
    Property JobsOnHoldFlag() As Boolean
    Property IpAddress() As String
    Property MaxJobsAllowed() As Integer
    ReadOnly Property AddedBy() As String
    ReadOnly Property AddedOn() As Date
    ReadOnly Property ChangedBy() As String
    ReadOnly Property ChangedOn() As Date
    ReadOnly Property ConcurrencyId() As Long
    Property DefaultQueueFlag() As Boolean
    ReadOnly Property ReportingJobs() As IReportingJobs
    ReadOnly Property UserSetupList() As IReportingUserSetupList
    ReadOnly Property JobsInProcess() As IReportingJobs
#End Region


#Region " Methods "

    ''' <summary>
    ''' These are properties, even though they sit in the Methods region. JobQueue is a String here,
    ''' while jobs and setups hold their queue as an ICode.
    ''' </summary>
    Property JobQueue() As String
    ReadOnly Property JobQueues() As IReportingJobQueues
    ReadOnly Property JobQueueInfo() As IReportingJobQueues

    ''' <summary>
    ''' Increases or decreases the priority of a given job.
    ''' </summary>
    ''' <param name="JobID">The ID of the job that needs to have the priority changed</param>
    ''' <param name="IncreasePriority">Should the priority be increased (True) or decreased (false)</param>
    Function AdjustPriority(JobID As Long, IncreasePriority As Boolean) As Boolean

#End Region

End Interface
End Namespace
