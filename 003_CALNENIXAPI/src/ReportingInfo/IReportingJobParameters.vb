' Typed collection of IReportingJobParameter items, the type returned by IReportingJob.Parameters.
Imports CALNENIX.API.Core

Namespace ReportingInfo
Public Interface IReportingJobParameters
    Inherits CALNENIX.API.Core.IBusinessObjectCollection

    Default Overloads ReadOnly Property Item(ByVal nIndex As Integer) As CALNENIX.API.ReportingInfo.IReportingJobParameter
    Function CreateNew() As CALNENIX.API.ReportingInfo.IReportingJobParameter
    Function AddNew() As CALNENIX.API.ReportingInfo.IReportingJobParameter
    Function Add(ByVal Item As CALNENIX.API.ReportingInfo.IReportingJobParameter) As Integer
    Sub Remove(ByVal Item As CALNENIX.API.ReportingInfo.IReportingJobParameter)
    ''' <summary>
    ''' Fill takes the job id as a Long and a parameter name as a String, which match the item's
    ''' ReportingJobId and ParameterName properties.
    ''' </summary>
    Sub Fill(ByVal ReportingJobId As Long, ByVal ParameterName As String)

End Interface
End Namespace
