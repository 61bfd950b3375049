' Typed collection of IReportingPrinter items.
Imports CALNENIX.API.Core

Namespace ReportingInfo
Public Interface IReportingPrinters
    Inherits CALNENIX.API.Core.IBusinessObjectCollection

    Default Overloads ReadOnly Property Item(ByVal nIndex As Integer) As CALNENIX.API.ReportingInfo.IReportingPrinter
    Function CreateNew() As CALNENIX.API.ReportingInfo.IReportingPrinter
    Function AddNew() As CALNENIX.API.ReportingInfo.IReportingPrinter
    Function Add(ByVal Item As CALNENIX.API.ReportingInfo.IReportingPrinter) As Integer
    Sub Remove(ByVal Item As CALNENIX.API.ReportingInfo.IReportingPrinter)
    ''' <summary>
    ''' Fill takes one PrinterName String that matches the item's property, and IReportingJob,
    ''' IReportingJobFile and IReportingUserFile each carry a PrinterName String of the same name.
    ''' </summary>
    Sub Fill(ByVal PrinterName As String)

End Interface
End Namespace
