Imports System
Imports CALNENIX.API.Core
Imports CALNENIX.API.CustomerInfo
Imports CALNENIX.API.MasterInfo
Imports CALNENIX.API.OrganizationUnit
Imports CALNENIX.API.Security
Imports CALNENIX.Enumerations.CommitteeInfo

Namespace CommitteeInfo

''' <summary>
''' A nomination to a committee position. The committee, member, suggester, nominator and
''' represented party are each named by a master customer String plus a sub-customer Integer. The
''' term, suggested, nominated and appointed dates are Date values and can never be Nothing.
''' </summary>
Public Interface ICommitteeNomination
  Inherits IBusinessObject

  #Region " Properties "

  ''' <summary>Gets or sets the value of CommitteeNominationId.</summary>
  Property CommitteeNominationId() As Long

  'Get or Set the value of CommitteeMasterCustomer
  Property CommitteeMasterCustomer() As String


  'Get or Set the value of CommitteeSubCustomer
  Property CommitteeSubCustomer() As Integer


  'Get or Set the value of MemberMasterCustomer
  Property MemberMasterCustomer() As String


  'Get or Set the value of MemberSubCustomer
  Property MemberSubCustomer() As Integer


 'Get or Set the value of PositionCode
  Property PositionCode() As ICode

  ''' <summary>
  ''' String form of PositionCode, for callers holding the raw code value.
  ''' </summary>
  Property PositionCodeString() As String


  ''' <summary>Gets or sets the value of TermBeginDate.</summary>
  Property TermBeginDate() As Date

  ''' <summary>Gets or sets the value of TermEndDate.</summary>
  Property TermEndDate() As Date


  'Get or Set the value of SuggestedByMasterCustomer
  Property SuggestedByMasterCustomer() As String


  'Get or Set the value of SuggestedBySubCustomer
  Property SuggestedBySubCustomer() As Integer


  ''' <summary>Gets or sets the value of SuggestedDate.</summary>
  Property SuggestedDate() As Date


  'Get or Set the value of NominatedByMasterCustomer
  Property NominatedByMasterCustomer() As String


  'Get or Set the value of NominatedBySubCustomer
  Property NominatedBySubCustomer() As Integer


  'Get or Set the value of RepresentingMasterCustomer
  Property RepresentingMasterCustomer() As String


  'Get or Set the value of RepresentingSubCustomer
  Property RepresentingSubCustomer() As Integer

  ''' <summary>Gets or sets the value of NominatedDate.</summary>
  Property NominatedDate() As Date

  ''' <summary>Gets or sets the value of AppointedDate.</summary>
  Property AppointedDate() As Date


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

  ''' <summary>
  ''' These customer objects are read-only. Of the committee fields, only CommitteeMasterCustomer
  ''' and CommitteeSubCustomer can be set here.
  ''' </summary>
  ReadOnly Property CommitteeCustomer() As ICustomer

  ReadOnly Property MemberCustomer() As ICustomer

  ReadOnly Property SuggestedByCustomer() As ICustomer

  ReadOnly Property NominatedByCustomer() As ICustomer

  ReadOnly Property RepresentingCustomer() As ICustomer

  ''' <summary>
  ''' Read-only collections reached from the nomination.
  ''' </summary>
  ReadOnly Property CommitteeStructureMasters() As ICommitteeStructureMasters

  ReadOnly Property CommitteeMembers() As ICommitteeMembers


  'Get or Set the value of PositionSubcode
  Property PositionSubCode() As ICode

  Property PositionSubCodeString() As String

  #End Region

  #Region "Derived Attributes"
  '''<summary>Nominee customer label name</summary>
  '''<remarks>Filled by Get method</remarks>
  ReadOnly Property NomineeLabelName() As String

  ''' <summary>
  ''' Read-only and typed by the CommitteeNominationStatus enumeration. It has no setter, so status
  ''' cannot be assigned through this contract.
  ''' </summary>
  ReadOnly Property Status() As CommitteeNominationStatus

  'Get or Set the value of NominationCode
  Property NominationCode() As ICode

  ''' <summary>
  ''' String form of NominationCode.
  ''' </summary>
  Property NominationCodeString() As String

  #End Region

End Interface

End Namespace
