' Typed collection contract for ICertificationPrerequisite items, returned by
' ICertificationRequirement.Prerequisites.
Imports System
Imports CALNENIX.API.Core
Imports CALNENIX.API.OrganizationUnit
Imports CALNENIX.API.Security

Namespace CertificationInfo
Public Interface ICertificationPrerequisites
	Inherits IBusinessObjectCollection

	Default ReadOnly Property Item(ByVal nIndex As Integer) As ICertificationPrerequisite

	Function CreateNew() As ICertificationPrerequisite

	Function AddNew() As ICertificationPrerequisite

	Function Add(ByVal Item As ICertificationPrerequisite) As Integer

	Sub Remove(ByVal Item As ICertificationPrerequisite)

  ''' <summary>
  ''' Fill takes both RequirementId and PrerequisiteRequirementId, the two string properties of
  ''' ICertificationPrerequisite, alongside the organization keys and the string form of the
  ''' certification code.
  ''' </summary>
  Sub Fill(ByVal OrganizationId As String, ByVal OrganizationUnitId As String, ByVal CertificationCode As String, ByVal RequirementId As String, _
           ByVal PrerequisiteRequirementId As String)

End Interface
End Namespace
