' Typed collection of IReportingApplicationParameter items.
Imports CALNENIX.API.Core

Namespace ReportingInfo
Public Interface IReportingApplicationParameters
    Inherits CALNENIX.API.Core.IBusinessObjectCollection

    ''' <summary>
    ''' Default makes params(i) shorthand for params.Item(i).
    ''' </summary>
    Default Overloads ReadOnly Property Item(ByVal nIndex As Integer) As CALNENIX.API.ReportingInfo.IReportingApplicationParameter
    Function CreateNew() As CALNENIX.API.ReportingInfo.IReportingApplicationParameter
    Function AddNew() As CALNENIX.API.ReportingInfo.IReportingApplicationParameter
    Function Add(ByVal Item As CALNENIX.API.ReportingInfo.IReportingApplicationParameter) As Integer
    Sub Remove(ByVal Item As CALNENIX.API.ReportingInfo.IReportingApplicationParameter)
    ''' <summary>
    ''' Fill's arguments match the item's Application and ParameterName String properties, the same
    ''' pair that IReportingUserParameter also carries.
    ''' </summary>
    Sub Fill(ByVal Application As String, ByVal ParameterName As String)

End Interface
End Namespace
