' Declares one reporting application: its name, type, program, help text, priority and submit
' settings, read-only audit fields, and read-only collections of files, parameters, run dates and
' user setups. It also exposes permission checks and links to persona-security application and
' online-report objects. The methods take Application and a setup code as arguments even though
' the object carries its own Application property.
Namespace ReportingInfo
''' <summary>
''' Interface for the Reporting Application Business Object.
''' </summary>
Public Interface IReportingApplication
    Inherits CALNENIX.API.Core.IBusinessObject

    Property Application() As String

    Property ApplicationTypeCode() As CALNENIX.API.Core.ICode

    Property ApplicationTypeCodeString() As String

    Property ProgramName() As String

    Property HelpText() As String

    Property JobPriority() As Integer

    Property AllowKillFlag() As Boolean

    Property SubmitTypeCode() As CALNENIX.API.Core.ICode

    Property SubmitTypeCodeString() As String

    ReadOnly Property AddedBy() As String

    ReadOnly Property AddedOn() As Date

    ReadOnly Property ChangedBy() As String

    ReadOnly Property ChangedOn() As Date

    ReadOnly Property ConcurrencyId() As Int64

    ReadOnly Property ApplicationFiles() As CALNENIX.API.ReportingInfo.IReportingApplicationFiles

    ReadOnly Property ApplicationParameters() As CALNENIX.API.ReportingInfo.IReportingApplicationParameters

    ReadOnly Property RunDates() As CALNENIX.API.ReportingInfo.IReportingRunDates

    ReadOnly Property UserSetupList() As CALNENIX.API.ReportingInfo.IReportingUserSetupList

    ''' <summary>
    ''' PublicUserSetupList has the same IReportingUserSetupList type as UserSetupList, while
    ''' UserSetups below offers setups as an ICodeList.
    ''' </summary>
    ReadOnly Property PublicUserSetupList() As CALNENIX.API.ReportingInfo.IReportingUserSetupList

    ReadOnly Property UserSetupBases() As CALNENIX.API.ReportingInfo.IReportingUserSetupBases

    Property AllowConcurrentRunsFlag() As Boolean

    ReadOnly Property UserSetups() As CALNENIX.API.Core.ICodeList

    ReadOnly Property HasViewPermission() As Boolean

    ReadOnly Property HasRunPermission() As Boolean

    ReadOnly Property PSMApplicationInfo() As PersonaSecurityInfo.IPersonaSecurityApplication

    ReadOnly Property OnlineReportInfo() As PersonaSecurityInfo.IPersonaSecurityOnlineReport

    ''' <summary>
    ''' CanReportParameterBeRefreshed is read-only, and RefreshReportParameters returns a String
    ''' rather than a Boolean.
    ''' </summary>
    ReadOnly Property CanReportParameterBeRefreshed() As Boolean

    Property IsOrgLevelReportFlag() As Boolean

    Function RefreshReportParameters() As String

    ''' <summary>
    ''' These two checks return Booleans, while DeleteUserSetUpRecords below returns a String, so
    ''' callers read its result differently.
    ''' </summary>
    Function IsTRSJobsExistsForUserSetup(ByVal Application As String, ByVal Setup_Code As String) As Boolean
    Function IsTRSProcessRunning(ByVal Application As String, ByVal Setup_Code As String) As Boolean

    Function DeleteUserSetUpRecords(ByVal Application As String, ByVal Setup_Code As String) As String

End Interface
End Namespace
