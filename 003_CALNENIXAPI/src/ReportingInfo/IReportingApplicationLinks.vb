' Typed collection of IReportingApplicationLink items.
Imports CALNENIX.API.Core

Namespace ReportingInfo
Public Interface IReportingApplicationLinks
    Inherits CALNENIX.API.Core.IBusinessObjectCollection

    Default Overloads ReadOnly Property Item(ByVal nIndex As Integer) As CALNENIX.API.ReportingInfo.IReportingApplicationLink
    Function CreateNew() As CALNENIX.API.ReportingInfo.IReportingApplicationLink
    Function AddNew() As CALNENIX.API.ReportingInfo.IReportingApplicationLink
    Function Add(ByVal Item As CALNENIX.API.ReportingInfo.IReportingApplicationLink) As Integer
    Sub Remove(ByVal Item As CALNENIX.API.ReportingInfo.IReportingApplicationLink)
    ''' <summary>
    ''' Fill's two String arguments line up with the item's writable ReportId and Application
    ''' properties, so a link's own values can be passed straight back in.
    ''' </summary>
    Sub Fill(ByVal ReportId As String, ByVal Application As String)

End Interface
End Namespace
