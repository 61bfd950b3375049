Imports System
Imports CALNENIX.API.Core
Imports CALNENIX.API.CustomerInfo
Imports CALNENIX.API.OrganizationUnit
Imports CALNENIX.API.Security

Namespace CertificationInfo

''' <summary>
''' A customer's record for one certification requirement. It is named by organization, unit,
''' certification code, requirement and customer.
''' </summary>
Public Interface ICertificationCustomerRequirement
  Inherits IBusinessObject

#Region " Properties "

  'Get or Set the value of OrganizationId
  Property OrganizationId() As String


  'Get or Set the value of OrganizationUnitId
  Property OrganizationUnitId() As String


  'Get or Set the value of CertificationCode
  Property CertificationCode() As ICode

  ''' <summary>
  ''' String form of CertificationCode.
  ''' </summary>
  Property CertificationCodeString() As String


  'Get or Set the value of RequirementId
  Property RequirementId() As ICode

  ''' <summary>
  ''' RequirementId is an ICode here, while ICertificationRequirement holds RequirementId as a
  ''' String.
  ''' </summary>
  Property RequirementIdString() As String


  'Get or Set the value of MasterCustomerId
  Property MasterCustomerId() As String


  'Get or Set the value of SubCustomerId
  Property SubCustomerId() As Integer

  ''' <summary>Gets or sets the value of RegistrationDate.</summary>
  Property RegistrationDate() As Date

  ''' <summary>Gets or sets the value of RequirementSatisfiedDate.</summary>
  Property RequirementSatisfiedDate() As Date


  'Get or Set the value of RequirementStatusCode
  Property RequirementStatusCode() As ICode

  Property RequirementStatusCodeString() As String


  ''' <summary>Gets the ID of the user who created this record.</summary>
  ReadOnly Property AddedBy() As String

  ''' <summary>Gets the date/time that this record was created.</summary>
  ReadOnly Property AddedOn() As Date

  ''' <summary>Gets the ID of the user who last modified this record.</summary>
  ReadOnly Property ChangedBy() As String

  ''' <summary>Gets the date/time that this record was last modified.</summary>
  ReadOnly Property ChangedOn() As Date

  ''' <summary>Concurrency ID for business object.  Used to detect simultaneous updates.  Not part of Primary Key.</summary>
  ''' <remarks>Not part of Primary Key.</remarks>
  ReadOnly Property ConcurrencyId() As Long

  ''' <summary>
  ''' Read-only detail collection.
  ''' </summary>
  ReadOnly Property Details() As ICertificationCustomerRequirementDetails

  ''' <summary>
  ''' The types are swapped against ICertificationRequirement, where SortOrder is a Long and
  ''' NthWithinOption an Integer. Copying SortOrder across with CInt throws OverflowException above
  ''' 2,147,483,647.
  ''' </summary>
  Property SortOrder() As Integer
  Property NthWithinOption() As Long

  ReadOnly Property RequirementDescription() As String



  ''' <summary>
  ''' Read-only link to the requirement definition.
  ''' </summary>
  ReadOnly Property CertificationRequirementInfo() As ICertificationRequirement


#End Region

  ''' <summary>Gets or sets the value of ApplicationDate.</summary>
  Property ApplicationDate() As Date


End Interface

End Namespace
