' Contract for one recurring schedule of an application under a setup code, covering start and end
' dates, hourly, daily, weekly and monthly recurrence settings, run tracking, comments, and active
' and processing flags.
Imports CALNENIX.API.Core

Namespace ReportingInfo
Public Interface IReportingScheduleSetup
    Inherits CALNENIX.API.Core.IBusinessObject


    Property ReportingScheduleSetupId() As Long
    Property Application() As String
    Property OrganizationId() As String
    Property OrganizationUnitId() As String
    Property SubmitByUser() As String
    Property ScheduleStartDate() As Date
    Property ScheduleEndDate() As Date
    ''' <summary>
    ''' SubmitedJobCount, LastRunReportingJobId and LastRunDate have no setters while NextRunDate
    ''' does, so callers can set the next run but not the run history.
    ''' </summary>
    ReadOnly Property SubmitedJobCount() As Long
    ReadOnly Property LastRunReportingJobId() As Long
    ReadOnly Property LastRunDate() As Date
    Property NextRunDate() As Date
    Property HourlyEveryNth() As Integer
    Property DailyEveryNth() As Integer
    Property WeeklyEveryNth() As Integer
    ''' <summary>
    ''' Seven separate weekday Booleans allow any combination of days to be marked for a weekly
    ''' pattern.
    ''' </summary>
    Property WeeklyMondayFlag() As Boolean
    Property WeeklyTuesdayFlag() As Boolean
    Property WeeklyWednesdayFlag() As Boolean
    Property WeeklyThursdayFlag() As Boolean
    Property WeeklyFridayFlag() As Boolean
    Property WeeklySaturdayFlag() As Boolean
    Property WeeklySundayFlag() As Boolean
    Property MonthlyNthDayNum() As Integer
    Property MonthlyEveryNth() As Integer
    ''' <summary>
    ''' MonthlyNthCode and MonthlyNthDayCode follow the ICode-plus-String pairing, whereas
    ''' SchedulePatternCode, DailyRecurMethod and MonthlyRecurMethod are plain Strings.
    ''' </summary>
    Property MonthlyNthCode() As ICode
    Property MonthlyNthCodeString() As String
    Property MonthlyNthDayCode() As ICode
    Property MonthlyNthDayCodeString() As String
    Property MonthlyEveryNth2() As Integer
    Property Comments() As String
    ReadOnly Property AddedBy() As String
    ReadOnly Property AddedOn() As Date
    ReadOnly Property ChangedBy() As String
    ReadOnly Property ChangedOn() As Date
    ReadOnly Property ConcurrencyId() As Long
    Property ActiveFlag() As Boolean
    ReadOnly Property ProcessingFlag() As Boolean

    Property SetupCode() As String
    ''' <summary>
    ''' UserSetupList yields a single IReportingUserSetup, not a collection type.
    ''' </summary>
    ReadOnly Property UserSetupList() As IReportingUserSetup
    Property SchedulePatternCode() As String
    Property DailyRecurMethod() As String
    Property MonthlyRecurMethod() As String

End Interface
End Namespace
