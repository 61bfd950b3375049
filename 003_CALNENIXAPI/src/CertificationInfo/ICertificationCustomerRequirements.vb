' Typed collection contract for ICertificationCustomerRequirement items, returned by
' ICertificationRequirement.CustomerRequirements.
Imports System
Imports CALNENIX.API.Core
Imports CALNENIX.API.CustomerInfo
Imports CALNENIX.API.OrganizationUnit
Imports CALNENIX.API.Security

Namespace CertificationInfo
Public Interface ICertificationCustomerRequirements
  Inherits IBusinessObjectCollection

  Default ReadOnly Property Item(ByVal nIndex As Integer) As ICertificationCustomerRequirement

  Function CreateNew() As ICertificationCustomerRequirement

  Function AddNew() As ICertificationCustomerRequirement

  Function Add(ByVal Item As ICertificationCustomerRequirement) As Integer

  Sub Remove(ByVal Item As ICertificationCustomerRequirement)

  ''' <summary>
  ''' This is the same key set as the customer detail collection's Fill without OptionNumber, and
  ''' every parameter has a same-named property on the item. Codes are passed as strings, and the
  ''' DateTime ApplicationDate equals the item's Date type.
  ''' </summary>
  Sub Fill(ByVal OrganizationId As String, ByVal OrganizationUnitId As String, ByVal CertificationCode As String, ByVal RequirementId As String,
           ByVal MasterCustomerId As String, ByVal SubCustomerId As Integer, ByVal ApplicationDate As DateTime)

End Interface
End Namespace
