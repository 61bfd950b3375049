' Typed collection contract for ICertificationRequirement items, each of which exposes its own
' customer requirement, prerequisite and detail collections.
Imports System
Imports CALNENIX.API.Core
Imports CALNENIX.API.OrganizationUnit
Imports CALNENIX.API.Security

Namespace CertificationInfo
Public Interface ICertificationRequirements
  Inherits IBusinessObjectCollection

  Default ReadOnly Property Item(ByVal nIndex As Integer) As ICertificationRequirement

  Function CreateNew() As ICertificationRequirement

  Function AddNew() As ICertificationRequirement

  Function Add(ByVal Item As ICertificationRequirement) As Integer

  Sub Remove(ByVal Item As ICertificationRequirement)

  ''' <summary>
  ''' Fill narrows by organization, unit, certification code and requirement id, all given as
  ''' strings.
  ''' </summary>
  Sub Fill(ByVal OrganizationId As String, ByVal OrganizationUnitId As String, ByVal CertificationCode As String, ByVal RequirementId As String)

End Interface
End Namespace
