Imports System
Imports CALNENIX.API.Core
Imports CALNENIX.API.OrganizationUnit
Imports CALNENIX.API.Security

Namespace CertificationInfo

''' <summary>
''' A prerequisite entry for a certification. Both month counts are Integers and can never be
''' Nothing, so an unset count still reads as a number.
''' </summary>
Public Interface ICertificationPrerequisite
	Inherits IBusinessObject

#Region " Properties "

	'Get or Set the value of OrganizationId
	Property OrganizationId() As String


	'Get or Set the value of OrganizationUnitId
	Property OrganizationUnitId() As String


	'Get or Set the value of CertificationCode
	Property CertificationCode() As ICode

  ''' <summary>
  ''' String form of CertificationCode. ICertificationPrerequisites.Fill takes the certification in
  ''' this String form.
  ''' </summary>
  Property CertificationCodeString() As String

	''' <summary>Gets or sets the value of MonthsBetweenLastPrerequisite.
	''' Number of months to go back from Application date to look for Prerequisite requirement</summary>
	Property MonthsBetweenLastPrerequisite() As Integer


	''' <summary>Gets or sets the value of MonthsFromLastPrerequisite.
	''' Number of months from Prerequisite requirement when it will be active</summary>
	Property MonthsFromLastPrerequisite() As Integer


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

  ''' <summary>Gets the value of PrerequisiteRequirementList.</summary>
  ReadOnly Property PrerequisiteRequirementList() As ICodeList

  ''' <summary>Gets or sets the value of PrerequisiteRequirementId.</summary>
  Property PrerequisiteRequirementId() As String

  ''' <summary>Gets or sets the value of RequirementId.</summary>
  Property RequirementId() As String

  ''' <summary>
  ''' Read-only link to the certification.
  ''' </summary>
  ReadOnly Property CertificationInfo() As ICertification

#End Region


End Interface

End Namespace
