' Typed collection of IReportingUserSetupBase items.
Imports CALNENIX.API.Core

Namespace ReportingInfo
Public Interface IReportingUserSetupBases
    Inherits CALNENIX.API.Core.IBusinessObjectCollection

    Default Overloads ReadOnly Property Item(ByVal nIndex As Integer) As CALNENIX.API.ReportingInfo.IReportingUserSetupBase
    Function CreateNew() As CALNENIX.API.ReportingInfo.IReportingUserSetupBase
    Function AddNew() As CALNENIX.API.ReportingInfo.IReportingUserSetupBase
    Function Add(ByVal Item As CALNENIX.API.ReportingInfo.IReportingUserSetupBase) As Integer
    Sub Remove(ByVal Item As CALNENIX.API.ReportingInfo.IReportingUserSetupBase)
    ''' <summary>
    ''' Fill takes Application and SetupCode as Strings, and because the item's SetupCode is an
    ''' ICode, SetupCodeString is the value that fits the second argument.
    ''' </summary>
    Sub Fill(ByVal Application As String, ByVal SetupCode As String)

End Interface
End Namespace
