' Typed collection of IReportingUserFileBase items, reached from
' IReportingUserSetupBase.FileBases.
Imports CALNENIX.API.Core

Namespace ReportingInfo
Public Interface IReportingUserFileBases
    Inherits CALNENIX.API.Core.IBusinessObjectCollection

    Default Overloads ReadOnly Property Item(ByVal nIndex As Integer) As CALNENIX.API.ReportingInfo.IReportingUserFileBase
    Function CreateNew() As CALNENIX.API.ReportingInfo.IReportingUserFileBase
    Function AddNew() As CALNENIX.API.ReportingInfo.IReportingUserFileBase
    Function Add(ByVal Item As CALNENIX.API.ReportingInfo.IReportingUserFileBase) As Integer
    Sub Remove(ByVal Item As CALNENIX.API.ReportingInfo.IReportingUserFileBase)
    ''' <summary>
    ''' Fill takes SetupCode as a String even though the item exposes SetupCode as an ICode, so
    ''' SetupCodeString is the form that fits, next to Application and FileSeq.
    ''' </summary>
    Sub Fill(ByVal Application As String, ByVal SetupCode As String, ByVal FileSeq As Integer)

End Interface
End Namespace
