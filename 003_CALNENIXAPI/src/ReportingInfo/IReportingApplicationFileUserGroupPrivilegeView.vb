' Read-only view row that pairs an organization, an organization unit and a GroupId with a program
' name, an Integer OperationPrivilege, and a submit type given both as an ICode and as a String.
Imports CALNENIX.API.PersonaDataInfo
Imports CALNENIX.API.Core
Imports CALNENIX.API.PersonaSecurityInfo
Imports CALNENIX.API.ReportingInfo
Namespace ReportingInfo

Public Interface IReportingApplicationFileUserGroupPrivilegeView
    Inherits CALNENIX.API.Core.IBusinessObject

    ReadOnly Property OrganizationId() As String
    ReadOnly Property OrganizationUnitId() As String
    ReadOnly Property OperationPrivilege() As Integer
    ReadOnly Property GroupId() As String
    ReadOnly Property ProgramName() As String
    ReadOnly Property SubmitTypeCode() As ICode
    ReadOnly Property SubmitTypeCodeString() As String

End Interface
End Namespace
