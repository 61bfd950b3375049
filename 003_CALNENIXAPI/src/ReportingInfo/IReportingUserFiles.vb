' Typed collection of IReportingUserFile items, reached from IReportingUserSetup.Files and
' IReportingPrinter.UserFiles.
Imports CALNENIX.API.Core

Namespace ReportingInfo
Public Interface IReportingUserFiles
    Inherits CALNENIX.API.Core.IBusinessObjectCollection

    Default Overloads ReadOnly Property Item(ByVal nIndex As Integer) As CALNENIX.API.ReportingInfo.IReportingUserFile
    Function CreateNew() As CALNENIX.API.ReportingInfo.IReportingUserFile
    Function AddNew() As CALNENIX.API.ReportingInfo.IReportingUserFile
    Function Add(ByVal Item As CALNENIX.API.ReportingInfo.IReportingUserFile) As Integer
    Sub Remove(ByVal Item As CALNENIX.API.ReportingInfo.IReportingUserFile)
    ''' <summary>
    ''' Fill's five arguments run Application, OrganizationId, OrganizationUnitId, SetupCode and
    ''' FileSeq, matching the item's properties of those names, with the first four as Strings and
    ''' FileSeq as an Integer.
    ''' </summary>
    Sub Fill(ByVal Application As String, ByVal OrganizationId As String, ByVal OrganizationUnitId As String, ByVal SetupCode As String, ByVal FileSeq As Integer)

End Interface
End Namespace
