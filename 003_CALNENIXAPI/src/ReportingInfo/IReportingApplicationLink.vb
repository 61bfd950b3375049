' Contract for one link between a report id and an application, with an active flag and a report
' category code, plus read-only navigation to the matching reporting and security application
' objects.
Namespace ReportingInfo
Public Interface IReportingApplicationLink
    Inherits CALNENIX.API.Core.IBusinessObject

    Property ReportId() As String
    Property Application() As String
    Property ActiveFlag() As Boolean
    ReadOnly Property AddedBy() As String
    ReadOnly Property AddedOn() As Date
    ReadOnly Property ChangedBy() As String
    ReadOnly Property ChangedOn() As Date
    ''' <summary>
    ''' The audit fields and ConcurrencyId have no setters, so callers cannot change them through
    ''' this interface.
    ''' </summary>
    ReadOnly Property ConcurrencyId() As Long
    Property ReportCategoryCode() As CALNENIX.API.Core.ICode
    Property ReportCategoryCodeString() As String
    ReadOnly Property ReportingApplication() As CALNENIX.API.ReportingInfo.IReportingApplication
    Property ApplicationMilerel() As String
    ReadOnly Property PSMApplication() As CALNENIX.API.PersonaSecurityInfo.IPersonaSecurityApplication
    ReadOnly Property HasViewPermission() As Boolean

End Interface
End Namespace
