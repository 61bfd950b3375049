' Typed collection of IReportingJobFile items, reached from IReportingJob.Files.
Imports CALNENIX.API.Core

Namespace ReportingInfo
Public Interface IReportingJobFiles
    Inherits CALNENIX.API.Core.IBusinessObjectCollection

    ''' <summary>
    ''' Default makes files(i) shorthand for files.Item(i).
    ''' </summary>
    Default Overloads ReadOnly Property Item(ByVal nIndex As Integer) As CALNENIX.API.ReportingInfo.IReportingJobFile
    Function CreateNew() As CALNENIX.API.ReportingInfo.IReportingJobFile
    Function AddNew() As CALNENIX.API.ReportingInfo.IReportingJobFile
    Function Add(ByVal Item As CALNENIX.API.ReportingInfo.IReportingJobFile) As Integer
    Sub Remove(ByVal Item As CALNENIX.API.ReportingInfo.IReportingJobFile)
    ''' <summary>
    ''' Fill takes FileSeq (an Integer) first and ReportingJobId (a Long) second, and positional
    ''' callers must keep that order.
    ''' </summary>
    Sub Fill(ByVal FileSeq As Integer, ByVal ReportingJobId As Long)

End Interface
End Namespace
