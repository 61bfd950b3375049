' Read-only view of a job parameter that carries the same job id, name, value and audit fields as
' IReportingJobParameter plus a DisplayOrder, and it has no setters at all.
Imports CALNENIX.API.PersonaDataInfo
Imports CALNENIX.API.Core
Imports CALNENIX.API.PersonaSecurityInfo
Imports CALNENIX.API.ReportingInfo
Imports Microsoft.VisualBasic

Namespace ReportingInfo

Public Interface IReportingJobParameterView
    Inherits CALNENIX.API.Core.IBusinessObject


    ReadOnly Property ReportingJobId() As Long
    ReadOnly Property ParameterName() As String
    ReadOnly Property ParameterValue() As String
    ReadOnly Property AddedBy() As String
    ReadOnly Property AddedOn() As Date
    ReadOnly Property DisplayOrder() As Integer

End Interface
End Namespace
