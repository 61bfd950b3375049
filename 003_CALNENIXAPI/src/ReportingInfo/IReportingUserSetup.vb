' Contract for one saved run setup of an application within an organization and unit, with a
' description, help, a priority, a parent setup, flags, a queue, a printer and a parent
' application, plus read-only audit fields, jobs, files, parameters, schedules and application
' info.
Namespace ReportingInfo
Public Interface IReportingUserSetup
    Inherits CALNENIX.API.Core.IBusinessObject


    Property Application() As String
    Property OrganizationId() As String
    Property OrganizationUnitId() As String
    Property Description() As String
    Property HelpText() As String
    Property JobPriority() As Integer
    ''' <summary>
    ''' ParentSetupCode, JobQueue, PrinterName and ParentApplication each come as an ICode plus a
    ''' String twin, and nothing in the interface keeps a pair in step.
    ''' </summary>
    Property ParentSetupCode() As CALNENIX.API.Core.ICode
    Property ParentSetupCodeString() As String
    Property LinkActiveFlag() As Boolean
    Property AllowNextJobFlag() As Boolean
    Property PublicFlag() As Boolean
    Property PurgeJobFlag() As Boolean
    Property DefaultFlag() As Boolean
    ReadOnly Property AddedBy() As String
    ReadOnly Property AddedOn() As Date
    ReadOnly Property ChangedBy() As String
    ReadOnly Property ChangedOn() As Date
    ReadOnly Property ConcurrencyId() As Long
    ReadOnly Property Jobs() As IReportingJobs
    ReadOnly Property Files() As IReportingUserFiles
    ReadOnly Property Parameters() As IReportingUserParameters
    ReadOnly Property ScheduleSetupList() As IReportingScheduleSetupList
    ''' <summary>
    ''' SetupCode is a plain String here, matching the SetupCode String on IReportingJob,
    ''' IReportingUserFile and IReportingUserParameter.
    ''' </summary>
    Property SetupCode() As String
    ReadOnly Property ApplicationInfo() As IReportingApplication
    Property JobQueue() As CALNENIX.API.Core.ICode
    Property JobQueueString() As String
    Property PrinterName() As CALNENIX.API.Core.ICode
    Property PrinterNameString() As String
    Property ParentApplication() As CALNENIX.API.Core.ICode
    Property ParentApplicationString() As String

End Interface
End Namespace
