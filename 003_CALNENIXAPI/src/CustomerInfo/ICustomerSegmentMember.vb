' Defines a customer segment membership: a customer identified by MasterCustomerId and
' SubCustomerId, placed in a segment rule with two qualifiers and two link ids, and scoped to an
' organization and unit. The paired collection offers indexed access, creation, add and remove.
' Fill loads it by a key typed Int64, which in Visual Basic is the same type as the Long
' CustomerSegmentId property.
Imports CALNENIX.API.Core

Namespace CustomerInfo
   Public Interface ICustomerSegmentMember
      Inherits IBusinessObject

      Property CustomerSegmentId() As Long

      Property MasterCustomerId() As String
      Property SubCustomerId() As Integer
      Property SegmentRuleCode As ICode
      Property SegmentRuleCodeString As String
      Property SegmentQualifier1 As String
      Property SegmentQualifier2 As String

      ReadOnly Property AddedBy() As String
      ReadOnly Property AddedOn() As DateTime
      ReadOnly Property ChangedBy() As String
      ReadOnly Property ChangedOn() As DateTime
      ReadOnly Property ConcurrencyId() As Long
      Property OrganizationUnitId() As String
      Property OrganizationId() As String
      Property SegmentLinkId1() As String
      Property SegmentLinkId2() As String

   End Interface


   Public Interface ICustomerSegmentMembers
      Inherits IBusinessObjectCollection

      Default ReadOnly Property Item(ByVal nIndex As Integer) As ICustomerSegmentMember
      Function CreateNew() As ICustomerSegmentMember
      Function AddNew() As ICustomerSegmentMember
      Function Add(ByVal Item As ICustomerSegmentMember) As Integer
      Sub Remove(ByVal Item As ICustomerSegmentMember)
      Sub Fill(CustomerSegmentId As Int64)

   End Interface
End Namespace
