' Describes a customer segment control record and the collection that holds it, both built on the
' shared business object contracts from the Core namespace. The record ties an organization, unit,
' user and customer to a segment rule and two qualifiers, and carries permission flags with a
' begin and end date. Its audit fields and QualifierDescription are read-only. Fill loads the
' collection by an Int64 key, which in Visual Basic is the same type as the Long
' CustomerSegmentControlId.
Imports CALNENIX.API.Core

Namespace CustomerInfo
   Public Interface ICustomerSegmentControl
      Inherits IBusinessObject

      Property CustomerSegmentControlId As Long
      Property OrganizationId As String
      Property OrganizationUnitId As String
      Property UserId As String
      Property MasterCustomerId As String
      Property SubCustomerId As Integer
      ''' <summary>
      ''' The rule is exposed twice, as an ICode object and as a plain string, so code that changes
      ''' one should keep the other in view.
      ''' </summary>
      Property SegmentRuleCode As ICode
      Property SegmentRuleCodeString As String
      Property SegmentQualifier1 As String
      Property SegmentQualifier2 As String
      Property SegmentControlFlag As Boolean
      Property WebSegmentControlFlag As Boolean
      ReadOnly Property AddedBy() As String
      ReadOnly Property AddedOn() As DateTime
      ReadOnly Property ChangedBy() As String
      ReadOnly Property ChangedOn() As DateTime
      ReadOnly Property ConcurrencyId() As Long


      Property ReadOnlyFlag As Boolean
      Property CanAddMemberFlag As Boolean
      Property CanRemoveMemberFlag As Boolean
      Property CanPlaceOrderFlag As Boolean
      Property CanEditSegmentOwnerFlag As Boolean
      ''' <summary>
      ''' BeginDate and EndDate are plain DateTime, not nullable, so an open date still needs some
      ''' DateTime value.
      ''' </summary>
      Property BeginDate As DateTime
      Property EndDate As DateTime
      Property CanAssignGroupManager As Boolean
      Property CanEditIndividualProfileFlag As Boolean

      ReadOnly Property QualifierDescription As String
   End Interface


   Public Interface ICustomerSegmentControls
      Inherits IBusinessObjectCollection

      Default ReadOnly Property Item(ByVal nIndex As Integer) As ICustomerSegmentControl
      Function CreateNew() As ICustomerSegmentControl
      Function AddNew() As ICustomerSegmentControl
      Function Add(ByVal Item As ICustomerSegmentControl) As Integer
      Sub Remove(ByVal Item As ICustomerSegmentControl)
      Sub Fill(CustomerSegmentControlId As Int64)


   End Interface
End Namespace
