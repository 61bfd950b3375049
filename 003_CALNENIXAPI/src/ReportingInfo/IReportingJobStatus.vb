' Contract for one status entry of a job that links a ReportingJobStatusId to a ReportingJobId,
' with a timestamp, a status code, a description, a log message and read-only audit fields.
Namespace ReportingInfo
Public Interface IReportingJobStatus
    Inherits CALNENIX.API.Core.IBusinessObject


    Property ReportingJobStatusId() As Long
    Property ReportingJobId() As Long
    Property StatusTimestamp() As Date
    Property StatusCode() As CALNENIX.API.Core.ICode
    Property StatusCodeString() As String
    Property Description() As String
    Property LogMessage() As String
    ReadOnly Property AddedBy() As String
    ReadOnly Property AddedOn() As Date

End Interface
End Namespace
