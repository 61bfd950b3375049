' Declares one row of the permitted batch process view for a user, organization, unit and
' application. The permission and application type codes are writable strings. It has read-only
' links to reporting jobs, schedule setups, the online report and both application records.
Imports CALNENIX.API.Core
Namespace PersonaSecurityInfo
''' <summary>
''' Represents an object that can perform operations of a row in the STANDARD_USER_PERMITTED_BATCH_PROCESS_VL table.
''' </summary>
Public Interface IPersonaSecurityStandardUserPermittedBatchProcessView
    Inherits Core.IBusinessObject

    ReadOnly Property OrganizationId() As String
    ReadOnly Property OrganizationUnitId() As String
    ReadOnly Property UserId() As String
    ReadOnly Property Application() As String
    ''' <summary>
    ''' PermissionCode and ApplicationTypeCode are the only writable members of this view.
    ''' </summary>
    Property PermissionCode() As String
    Property ApplicationTypeCode() As String
    ReadOnly Property ReportingJobs() As CALNENIX.API.ReportingInfo.IReportingJobs
    ReadOnly Property PSMApplication() As IPersonaSecurityApplication
    ReadOnly Property OnlineReport() As IPersonaSecurityOnlineReport
    ReadOnly Property ReportingApplication() As CALNENIX.API.ReportingInfo.IReportingApplication
    ReadOnly Property ScheduleSetupList() As CALNENIX.API.ReportingInfo.IReportingScheduleSetupList
End Interface
End Namespace
