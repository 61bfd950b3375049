' Contract that records a LastRunDate for an application within an organization and unit,
' alongside read-only audit fields and a ConcurrencyId.
Namespace ReportingInfo
Public Interface IReportingRunDate
    Inherits CALNENIX.API.Core.IBusinessObject

    Property Application() As String
    Property OrganizationId() As String
    Property OrganizationUnitId() As String
    Property LastRunDate() As Date
    ReadOnly Property AddedBy() As String
    ReadOnly Property AddedOn() As Date
    ReadOnly Property ChangedBy() As String
    ReadOnly Property ChangedOn() As Date
    ReadOnly Property ConcurrencyId() As Long

End Interface
End Namespace
