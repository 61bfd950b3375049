' Typed collection contract for ICertificationRequirementDetail items, returned by
' ICertificationRequirement.Details.
Imports System
Imports CALNENIX.API.Core
Imports CALNENIX.API.OrganizationUnit
Imports CALNENIX.API.Security

Namespace CertificationInfo
Public Interface ICertificationRequirementDetails
  Inherits IBusinessObjectCollection

  Default ReadOnly Property Item(ByVal nIndex As Integer) As ICertificationRequirementDetail

  Function CreateNew() As ICertificationRequirementDetail

  Function AddNew() As ICertificationRequirementDetail

  Function Add(ByVal Item As ICertificationRequirementDetail) As Integer

  Sub Remove(ByVal Item As ICertificationRequirementDetail)

  ''' <summary>
  ''' OptionNumber is the last key and matches each detail's Integer OptionNumber property. The
  ''' customer-side detail collection's Fill adds customer and application-date keys after it.
  ''' </summary>
  Sub Fill(ByVal OrganizationId As String, ByVal OrganizationUnitId As String, ByVal CertificationCode As String, ByVal RequirementId As String, ByVal OptionNumber As Integer)

End Interface
End Namespace
