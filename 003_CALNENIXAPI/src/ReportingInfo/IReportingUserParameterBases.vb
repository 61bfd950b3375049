' Typed collection of IReportingUserParameterBase items, reached from
' IReportingUserSetupBase.ParameterBases.
Imports CALNENIX.API.Core

Namespace ReportingInfo
Public Interface IReportingUserParameterBases
    Inherits CALNENIX.API.Core.IBusinessObjectCollection

    Default Overloads ReadOnly Property Item(ByVal nIndex As Integer) As CALNENIX.API.ReportingInfo.IReportingUserParameterBase
    Function CreateNew() As CALNENIX.API.ReportingInfo.IReportingUserParameterBase
    Function AddNew() As CALNENIX.API.ReportingInfo.IReportingUserParameterBase
    Function Add(ByVal Item As CALNENIX.API.ReportingInfo.IReportingUserParameterBase) As Integer
    Sub Remove(ByVal Item As CALNENIX.API.ReportingInfo.IReportingUserParameterBase)
    ''' <summary>
    ''' Fill takes Application, SetupCode and ParameterName, all as Strings, and because the item's
    ''' SetupCode is an ICode, its SetupCodeString is the form that fits here.
    ''' </summary>
    Sub Fill(ByVal Application As String, ByVal SetupCode As String, ByVal ParameterName As String)

End Interface
End Namespace
