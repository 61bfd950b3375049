' Typed collection of IReportingUserParameter items, reached from IReportingUserSetup.Parameters,
' that adds one helper taking a SQL string and returning a String.
Imports CALNENIX.API.Core

Namespace ReportingInfo
Public Interface IReportingUserParameters
    Inherits CALNENIX.API.Core.IBusinessObjectCollection

    Default Overloads ReadOnly Property Item(ByVal nIndex As Integer) As CALNENIX.API.ReportingInfo.IReportingUserParameter
    Function CreateNew() As CALNENIX.API.ReportingInfo.IReportingUserParameter
    Function AddNew() As CALNENIX.API.ReportingInfo.IReportingUserParameter
    Function Add(ByVal Item As CALNENIX.API.ReportingInfo.IReportingUserParameter) As Integer
    Sub Remove(ByVal Item As CALNENIX.API.ReportingInfo.IReportingUserParameter)
    ''' <summary>
    ''' Fill's five String arguments match the item's Application, OrganizationId,
    ''' OrganizationUnitId, SetupCode and ParameterName properties, in that order.
    ''' </summary>
    Sub Fill(ByVal Application As String, ByVal OrganizationId As String, ByVal OrganizationUnitId As String, ByVal SetupCode As String, ByVal ParameterName As String)

    ''' <summary>
    ''' The argument and the result are both Strings, so an item's read-only ListSQL fits as the
    ''' argument.
    ''' </summary>
    Function GetProcessedListSQL(SQLString As String) As String

End Interface
End Namespace
