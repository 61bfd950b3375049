' Typed collection contract for ICertificationCustomerCommittee items, built on
' IBusinessObjectCollection.
Imports System
Imports CALNENIX.API.Core
Imports CALNENIX.API.CustomerInfo
Imports CALNENIX.API.OrganizationUnit
Imports CALNENIX.API.Security

Namespace CertificationInfo
Public Interface ICertificationCustomerCommittees
	Inherits IBusinessObjectCollection

	Default ReadOnly Property Item(ByVal nIndex As Integer) As ICertificationCustomerCommittee

	Function CreateNew() As ICertificationCustomerCommittee

	Function AddNew() As ICertificationCustomerCommittee

	Function Add(ByVal Item As ICertificationCustomerCommittee) As Integer

  Sub Remove(ByVal Item As ICertificationCustomerCommittee)

  ''' <summary>
  ''' Fill pairs the certification customer keys with a member customer pair of the same master/sub
  ''' split that ICommitteeMember uses. ApplicationDate is DateTime, which is the same type as Date
  ''' in VB.
  ''' </summary>
  Sub Fill(ByVal OrganizationId As String, ByVal OrganizationUnitId As String, ByVal CertificationCode As String, ByVal MasterCustomerId As String,
           ByVal SubCustomerId As Integer, ByVal ApplicationDate As DateTime, ByVal MemberMasterCustomer As String, ByVal MemberSubCustomer As Integer)

End Interface
End Namespace
