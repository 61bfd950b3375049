' Typed collection of IReportingUserSetup items, reached from IReportingJobQueue.UserSetupList and
' IReportingPrinter.UserSetupList.
Imports CALNENIX.API.Core

Namespace ReportingInfo
Public Interface IReportingUserSetupList
    Inherits CALNENIX.API.Core.IBusinessObjectCollection

    Default Overloads ReadOnly Property Item(ByVal nIndex As Integer) As CALNENIX.API.ReportingInfo.IReportingUserSetup
    Function CreateNew() As CALNENIX.API.ReportingInfo.IReportingUserSetup
    Function AddNew() As CALNENIX.API.ReportingInfo.IReportingUserSetup
    Function Add(ByVal Item As CALNENIX.API.ReportingInfo.IReportingUserSetup) As Integer
    Sub Remove(ByVal Item As CALNENIX.API.ReportingInfo.IReportingUserSetup)
    ''' <summary>
    ''' Fill's four Strings follow the order Application, OrganizationId, OrganizationUnitId and
    ''' SetupCode, matching the item's properties of those names.
    ''' </summary>
    Sub Fill(ByVal Application As String, ByVal OrganizationId As String, ByVal OrganizationUnitId As String, ByVal SetupCode As String)

End Interface
End Namespace
