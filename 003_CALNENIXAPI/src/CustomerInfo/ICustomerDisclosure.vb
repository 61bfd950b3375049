' Links one customer to a related customer under a relationship code, within an organization and
' organization unit, over a BeginDate to EndDate span. The record also carries verification dates,
' the respondent user id and comments. Two read-only ICustomer properties expose the full customer
' records on each side of the link, and neither can be replaced through this interface.
Namespace CustomerInfo

Public Interface ICustomerDisclosure
  Inherits CALNENIX.API.Core.IBusinessObject

  Property CustomerDisclosureId() As Int64
  Property OrganizationId() As String
  Property OrganizationUnitId() As String
  Property MasterCustomerId() As String
  Property SubCustomerId() As Int32
  Property DisclosureRelationshipCode() As Core.ICode
  Property DisclosureRelationshipCodeString() As String
  Property RelatedMasterCustomerId() As String
  Property RelatedSubCustomerId() As Int32
  Property RelatedCustomerName() As String
  Property BeginDate() As Date
  Property EndDate() As Date
  Property DisclosureProductDescription() As String
  Property IncludeEndedDisclosureFlag() As Boolean
  Property OriginalDisclosureDate() As Date
  Property LastDisclosureVerificationDate() As Date
  Property RespondentUserId() As String
  Property Comments() As String
  ReadOnly Property AddedOn() As Date
  ReadOnly Property AddedBy() As String
  ReadOnly Property ChangedOn() As Date
  ReadOnly Property ChangedBy() As String
  ReadOnly Property ConcurrencyId() As Int64
  ReadOnly Property RelatedCustomerInfo() As ICustomer
  ReadOnly Property CustomerInfo() As ICustomer

End Interface

End Namespace
