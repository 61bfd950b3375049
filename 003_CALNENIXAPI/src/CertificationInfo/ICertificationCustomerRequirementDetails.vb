' Typed collection contract for ICertificationCustomerRequirementDetail items.
' ICertificationCustomerRequirement.Details returns this type, which ties each customer
' requirement to its detail rows.
Imports System
Imports CALNENIX.API.Core
Imports CALNENIX.API.CustomerInfo
Imports CALNENIX.API.OrganizationUnit
Imports CALNENIX.API.Security

Namespace CertificationInfo
Public Interface ICertificationCustomerRequirementDetails
  Inherits IBusinessObjectCollection

  Default ReadOnly Property Item(ByVal nIndex As Integer) As ICertificationCustomerRequirementDetail

  Function CreateNew() As ICertificationCustomerRequirementDetail

  Function AddNew() As ICertificationCustomerRequirementDetail

  Function Add(ByVal Item As ICertificationCustomerRequirementDetail) As Integer

  Sub Remove(ByVal Item As ICertificationCustomerRequirementDetail)

  ''' <summary>
  ''' Each parameter has a same-named property on ICertificationCustomerRequirementDetail.
  ''' CertificationCode and RequirementId are passed as plain strings, matching the
  ''' CertificationCodeString and RequirementIdString forms rather than the ICode ones.
  ''' </summary>
  Sub Fill(ByVal OrganizationId As String, ByVal OrganizationUnitId As String, ByVal CertificationCode As String, ByVal RequirementId As String,
           ByVal OptionNumber As Integer, ByVal MasterCustomerId As String, ByVal SubCustomerId As Integer, ByVal ApplicationDate As DateTime)

End Interface
End Namespace
