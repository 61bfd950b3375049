' Typed collection contract for ICertification items, with the same indexer, create, add, remove
' and fill members as the other collections here.
Imports System
Imports CALNENIX.API.Core
Imports CALNENIX.API.OrganizationUnit
Imports CALNENIX.API.Security

Namespace CertificationInfo
Public Interface ICertifications
	Inherits IBusinessObjectCollection

	Default ReadOnly Property Item(ByVal nIndex As Integer) As ICertification

	Function CreateNew() As ICertification

  Function AddNew() As ICertification

  Function Add(ByVal Item As ICertification) As Integer

  Sub Remove(ByVal Item As ICertification)

  ''' <summary>
  ''' Unlike the requirement-level collections, Fill stops at CertificationCode and takes no
  ''' RequirementId.
  ''' </summary>
  Sub Fill(ByVal OrganizationId As String, ByVal OrganizationUnitId As String, ByVal CertificationCode As String)

End Interface
End Namespace
