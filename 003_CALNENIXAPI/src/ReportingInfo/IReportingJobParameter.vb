' Contract for one name and value parameter attached to a job by ReportingJobId, with read-only
' audit fields.
Namespace ReportingInfo
Public Interface IReportingJobParameter
    Inherits CALNENIX.API.Core.IBusinessObject


    Property ReportingJobId() As Long
    Property ParameterName() As String
    Property ParameterValue() As String
    ReadOnly Property AddedBy() As String
    ReadOnly Property AddedOn() As Date

End Interface
End Namespace
