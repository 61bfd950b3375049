Imports System
Imports CALNENIX.API.Core
Imports CALNENIX.API.CustomerInfo
Imports CALNENIX.API.MasterInfo
Imports CALNENIX.API.OrganizationUnit
Imports CALNENIX.API.Security

Namespace CommitteeInfo

''' <summary>
''' View over a committee nomination. Unlike most views here, most of its members are settable;
''' FilterDate and the derived names are read-only. All its dates are Date values and can never be
''' Nothing.
''' </summary>
Public Interface ICommitteeNominationView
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


  ''' <summary>
  ''' Settable ICode. PositionCodeString below carries the same position as a plain String.
  ''' </summary>
  Property PositionCode() As ICode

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

  'Get or Set the value of PositionSubcode
  Property PositionSubCode() As ICode

  ''' <summary>
  ''' String form of PositionSubCode.
  ''' </summary>
  Property PositionSubCodeString() As String


  'Get or Set the value of NominationCode
  Property NominationCode() As ICode

  ''' <summary>
  ''' String form of NominationCode. NominationCodeDescription below is separate and read-only.
  ''' </summary>
  Property NominationCodeString() As String

  ''' <summary>Gets the value of FilterDate.</summary>
  ReadOnly Property FilterDate() As Date


  #End Region



#Region " Derived Attributes "

  'Get the value of CommitteeLastFirstName
  ReadOnly Property CommitteeLastFirstName() As String

  'Get the value of CommitteeLabelName
  ReadOnly Property CommitteeLabelName() As String

  'Get the value of MemberLastFirstName
  ReadOnly Property MemberLastFirstName() As String

  'Get the value of MemberLabelName
  ReadOnly Property MemberLabelName() As String


  'Get the value of SuggestedByLastFirstName
  ReadOnly Property SuggestedByLastFirstName() As String

  'Get the value of SuggestedByLabelName
  ReadOnly Property SuggestedByLabelName() As String


  'Get the value of NominatedByLastFirstName
  ReadOnly Property NominatedByLastFirstName() As String

  'Get the value of NominatedByLabelName
  ReadOnly Property NominatedByLabelName() As String


  'Get the value of RepresentingLastFirstName
  ReadOnly Property RepresentingLastFirstName() As String

  'Get the value of RepresentingLabelName
  ReadOnly Property RepresentingLabelName() As String


  'Get the value of NominationCodeDescription
  ReadOnly Property NominationCodeDescription() As String

  ''' <summary>
  ''' Read-only, and a plain String, unlike PositionCode.
  ''' </summary>
  ReadOnly Property PositionCodeDescription() As String

  'Get the value of Field1
  ReadOnly Property Field1() As String

  'Get the value of Field2
  ReadOnly Property Field2() As String

  'Get the value of Field3
  ReadOnly Property Field3() As String

  ''' <summary>
  ''' Read-only String, kept apart from MemberLastFirstName and MemberLabelName.
  ''' </summary>
  ReadOnly Property MemberSearchName() As String

  #End Region

End Interface

End Namespace
