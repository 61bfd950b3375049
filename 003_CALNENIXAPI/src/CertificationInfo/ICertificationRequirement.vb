Imports System
Imports CALNENIX.API.Core
Imports CALNENIX.API.OrganizationUnit
Imports CALNENIX.API.Security

Namespace CertificationInfo

''' <summary>
''' One requirement of a certification. Its options are held in Details, and customer records in
''' CustomerRequirements.
''' </summary>
Public Interface ICertificationRequirement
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

  ''' <summary>Gets or sets the value of NthWithinOption.</summary>
  Property NthWithinOption() As Integer

  'Get or Set the value of Description
  Property Description() As String

  ''' <summary>Gets or sets the value of SortOrder.</summary>
  Property SortOrder() As Long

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

  ''' <summary>Gets or sets the value of LongDescription.</summary>
  Property LongDescription() As String

#End Region

#Region " Object Properties "

  ''' <summary>
  ''' These collections are read-only.
  ''' </summary>
  ReadOnly Property CustomerRequirements() As ICertificationCustomerRequirements

  ReadOnly Property Prerequisites() As ICertificationPrerequisites

  ReadOnly Property Details() As ICertificationRequirementDetails

  ''' <summary>Gets or sets the value of ValidFromDate.</summary>
  Property ValidFromDate() As Date

  ''' <summary>Gets or sets the value of ValidToDate.</summary>
  Property ValidToDate() As Date

  ''' <summary>Gets or sets the value of RequirementId.</summary>
  Property RequirementId() As String

#End Region

  ''' <summary>
  ''' ChangeSortNumber defaults to -1 when omitted. It is an Integer, while SortOrder is a Long.
  ''' </summary>
  Sub MoveSortOrderUp(Optional ByVal ChangeSortNumber As Integer = -1)
  ''' <summary>
  ''' Has the same default of -1 as MoveSortOrderUp.
  ''' </summary>
  Sub MoveSortOrderDown(Optional ByVal ChangeSortNumber As Integer = -1)

End Interface

End Namespace
