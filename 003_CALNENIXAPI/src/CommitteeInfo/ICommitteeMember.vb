Imports System
Imports CALNENIX.API.Core
Imports CALNENIX.API.CustomerInfo
Imports CALNENIX.API.MasterInfo
Imports CALNENIX.API.OrganizationUnit
Imports CALNENIX.API.Security

Namespace CommitteeInfo

''' <summary>
''' One person's seat on a committee. The committee, the member and any represented party are each
''' named by a master customer String plus a sub-customer Integer, and both halves are needed to
''' name one customer.
''' </summary>
Public Interface ICommitteeMember
  Inherits IBusinessObject

  #Region " Properties "

  ''' <summary>Gets or sets the value of CommitteeMemberId.</summary>
  Property CommitteeMemberId() As Long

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
  ''' String form of PositionCode, for callers that hold the raw code value rather than an ICode.
  ''' </summary>
  Property PositionCodeString() As String


  ''' <summary>Gets or sets the value of BeginDate.</summary>
  Property BeginDate() As Date

  ''' <summary>Gets or sets the value of EndDate.</summary>
  Property EndDate() As Date


  'Get or Set the value of RepresentingMasterCustomer
  Property RepresentingMasterCustomer() As String


  'Get or Set the value of RepresentingSubCustomer
  Property RepresentingSubCustomer() As Integer


  'Get or Set the value of ParticipationStatusCode
  Property ParticipationStatusCode() As ICode

  Property ParticipationStatusCodeString() As String


  'Get or Set the value of VotingStatusCode
  Property VotingStatusCode() As ICode

  Property VotingStatusCodeString() As String


  'Get or Set the value of PositionSubcode
  Property PositionSubcode() As ICode

  Property PositionSubcodeString() As String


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
  ''' and CommitteeSubCustomer can be set through this contract.
  ''' </summary>
  ReadOnly Property CommitteeCustomer() As ICustomer

  ReadOnly Property MemberCustomer() As ICustomer

  ReadOnly Property RepresentedCustomer() As ICustomer

  ReadOnly Property StructureMasters() As ICommitteeStructureMasters

  'Get or Set the value of MemberAddressTypeCode
  Property MemberAddressTypeCode() As ICode

  ''' <summary>
  ''' MemberAddressTypeCode and MemberAddressId are settable, while the MemberAddress object is
  ''' read-only.
  ''' </summary>
  Property MemberAddressTypeCodeString() As String
  ''' <summary>Gets or sets the value of MemberAddressId.</summary>
  Property MemberAddressId() As Long


  #End Region

  #Region "Derived Attributes"
  '''<summary>Committee Member customer label name</summary>
  '''<remarks>Filled by Get method</remarks>
  ReadOnly Property CommitteeMemberLabelName() As String

  ReadOnly Property MemberAddress() As ICustomerAddress

  Property SelectMember() As Boolean   'Used on Form to track when Member is selected to be added to Committee
  ReadOnly Property CommitteeMemberLastFirstName() As String

  ReadOnly Property PositionCodeDescriptionDisplay() As String

  ReadOnly Property PositionCodeDisplayList() As ICodeList

  ReadOnly Property PrimaryPhone() As String

  ReadOnly Property PrimaryEmail() As String

  ''' <summary>
  ''' Integer, so it can never be Nothing and callers sorting by it need no null check.
  ''' </summary>
  ReadOnly Property PositionDisplayOrder() As Integer
  ''' <summary>
  ''' The employer is returned as a String and Integer pair, the same shape as the other customer
  ''' keys here.
  ''' </summary>
  ReadOnly Property EmployerMasterCustomerId() As String
  ReadOnly Property EmployerSubCustomerId() As Integer
  ''' <summary>
  ''' Takes no arguments, so whatever it compares can come only from this object's own state.
  ''' </summary>
  Function IsCommitteeMemberAlreadyExist() As Boolean

  #End Region

End Interface

End Namespace
