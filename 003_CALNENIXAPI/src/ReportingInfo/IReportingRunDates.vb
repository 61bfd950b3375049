' Typed collection of IReportingRunDate items.
Imports CALNENIX.API.Core

Namespace ReportingInfo
Public Interface IReportingRunDates
    Inherits CALNENIX.API.Core.IBusinessObjectCollection

    Default Overloads ReadOnly Property Item(ByVal nIndex As Integer) As CALNENIX.API.ReportingInfo.IReportingRunDate
    Function CreateNew() As CALNENIX.API.ReportingInfo.IReportingRunDate
    Function AddNew() As CALNENIX.API.ReportingInfo.IReportingRunDate
    Function Add(ByVal Item As CALNENIX.API.ReportingInfo.IReportingRunDate) As Integer
    Sub Remove(ByVal Item As CALNENIX.API.ReportingInfo.IReportingRunDate)
    ''' <summary>
    ''' Fill takes Application, OrganizationId and OrganizationUnitId, the item's three String
    ''' properties in the same order, so the full triple from an existing item can be passed back
    ''' in.
    ''' </summary>
    Sub Fill(ByVal Application As String, ByVal OrganizationId As String, ByVal OrganizationUnitId As String)

End Interface
End Namespace
