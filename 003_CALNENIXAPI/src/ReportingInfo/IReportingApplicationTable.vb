' Contract for a table tied to an application, with a sequence number, the name of its
' reporting-job-id column, a subsystem given as both ICode and String, and read-only audit fields.
Namespace ReportingInfo
Public Interface IReportingApplicationTable
    Inherits CALNENIX.API.Core.IBusinessObject

    Property Application() As String
    Property TableName() As String
    Property SeqNumber() As Long
    ReadOnly Property AddedBy() As String
    ReadOnly Property AddedOn() As Date
    ReadOnly Property ChangedBy() As String
    ReadOnly Property ChangedOn() As Date
    ReadOnly Property ConcurrencyId() As Long
    Property ReportingJobIdColumnName() As String
    Property Subsystem() As CALNENIX.API.Core.ICode
    Property SubsystemString() As String

End Interface
End Namespace
