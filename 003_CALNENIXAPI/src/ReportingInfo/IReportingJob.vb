' Contract for one reporting job, covering its id, application, organization and unit, priority,
' desired and actual timing, status, printer and queue, along with read-only audit fields, child
' collections and permission checks.
Namespace ReportingInfo
Public Interface IReportingJob
    Inherits CALNENIX.API.Core.IBusinessObject


    Property ReportingJobId() As Long
    Property Application() As String
    Property OrganizationId() As String
    Property OrganizationUnitId() As String
    Property Description() As String
    Property JobPriority() As Integer
    ''' <summary>
    ''' ParentJobId is a Long like ReportingJobId, so one job's id fits another job's parent
    ''' reference.
    ''' </summary>
    Property ParentJobId() As Long
    Property DesiredStartTime() As Date
    Property StartTime() As Date
    Property EndTime() As Date
    Property SubmittedBy() As String
    Property StatusCode() As CALNENIX.API.Core.ICode
    Property StatusCodeString() As String
    Property OsProcessId() As Integer
    Property PrinterName() As String
    Property PurgeJobFlag() As Boolean
    ReadOnly Property AddedBy() As String
    ReadOnly Property AddedOn() As Date
    ReadOnly Property ChangedBy() As String
    ReadOnly Property ChangedOn() As Date
    ReadOnly Property ConcurrencyId() As Long
    ''' <summary>
    ''' Files, Parameters, SortedParameters and Statuses are read-only, so callers reach the child
    ''' collections through them but cannot replace them.
    ''' </summary>
    ReadOnly Property Files() As IReportingJobFiles
    ReadOnly Property Parameters() As IReportingJobParameters
    ''' <summary>
    ''' SortedParameters returns view items that add a DisplayOrder, which the plain
    ''' IReportingJobParameter items returned by Parameters do not have.
    ''' </summary>
    ReadOnly Property SortedParameters() As IReportingJobParameterViewList
    ReadOnly Property Statuses() As IReportingJobStatuses
    Property SetupCode() As String
    ReadOnly Property UserSetup() As IReportingUserSetup
    ReadOnly Property HasRunPermission() As Boolean
    ReadOnly Property HasViewPermission() As Boolean
    ReadOnly Property CanCancelJob() As Boolean
    Property JobQueue() As CALNENIX.API.Core.ICode
    Property JobQueueString() As String

End Interface
End Namespace
