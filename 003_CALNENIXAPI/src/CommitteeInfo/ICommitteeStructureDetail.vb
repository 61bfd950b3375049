Imports System
Imports CALNENIX.API.Core
Imports CALNENIX.API.CustomerInfo
Imports CALNENIX.API.MasterInfo
Imports CALNENIX.API.OrganizationUnit
Imports CALNENIX.API.Security

Namespace CommitteeInfo
''' <summary>
''' One position line in a committee structure for a committee named by master customer and
''' sub-customer.
''' </summary>
Public Interface ICommitteeStructureDetail
  Inherits IBusinessObject

#Region " Properties "

  'Get or Set the value of CommitteeMasterCustomer
  Property CommitteeMasterCustomer() As String


  'Get or Set the value of CommitteeSubCustomer
  Property CommitteeSubCustomer() As Integer


  ''' <summary>
  ''' Date, so it can never be Nothing.
  ''' </summary>
  Property BeginDate() As Date

  Property PositionCode() As ICode
  Property PositionCodeString() As String

  'Get or Set the value of RepresentingMasterCustomer
  Property RepresentingMasterCustomer() As String


  'Get or Set the value of RepresentingSubCustomer
  Property RepresentingSubCustomer() As Integer


  ''' <summary>Gets or sets the value of NumberOfMembers.</summary>
  Property NumberOfMembers() As Long


  ''' <summary>
  ''' TermCode and its String form are both settable.
  ''' </summary>
  Property TermCode() As ICode
  Property TermCodeString() As String

  Property VotingStatusCode() As ICode
  Property VotingStatusCodeString() As String


  'Get or Set the value of SourceCommitteeMasterCustomer
  Property SourceCommitteeMasterCustomer() As String


  'Get or Set the value of SourceCommitteeSubCustomer
  Property SourceCommitteeSubCustomer() As Integer

  ''' <summary>Gets or sets the value of Comments.</summary>
  Property Comments() As String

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

#End Region

#Region " Object Properties "

  ReadOnly Property SourceCommitteeCustomer() As ICustomer

  ReadOnly Property CommitteeStructureMaster() As ICommitteeStructureMaster

  ReadOnly Property RepresentingCustomer() As ICustomer

  ReadOnly Property CommitteeCustomer() As ICustomer

  ''' <summary>
  ''' Read-only code list.
  ''' </summary>
  ReadOnly Property SourcePositionList() As ICodeList

#End Region

#Region " Derived Attributes"
  ''' <summary>
  ''' Integer, while NumberOfMembers is a Long. Comparing the two widens the Integer to Long, which
  ''' cannot overflow. Narrowing NumberOfMembers with CInt throws OverflowException for values above
  ''' 2,147,483,647.
  ''' </summary>
  ReadOnly Property CurrentCommitteeMemberCountForPosition() As Integer

  'Used while copying previous committee structures...
  Property SourcePositionCode() As ICode
  ''' <summary>
  ''' String form of SourcePositionCode.
  ''' </summary>
  Property SourcePositionCodeString() As String

  ''' <summary>A subcode for the position code.  Refer to subcodes for specific connotation.</summary>
  Property PositionSubCode() As ICode

  ''' <summary>A subcode for the position code.  Refer to subcodes for specific connotation.</summary>
  Property PositionSubCodeString() As String

  ''' <summary>A subcode for the source position code.  Refer to subcodes for specific connotation.</summary>
  Property SourcePositionSubCode() As ICode

  ''' <summary>A subcode for the source position code.  Refer to subcodes for specific connotation.</summary>
  Property SourcePositionSubCodeString() As String

  ''' <summary>
  ''' Settable Long. ICommitteeStructureDetails.Fill takes a value of this type.
  ''' </summary>
  Property CommitteeStructureDetailId() As Long

#End Region

End Interface
End Namespace
