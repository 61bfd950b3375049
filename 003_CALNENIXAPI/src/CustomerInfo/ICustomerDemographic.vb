' Holds one demographic entry for a customer. It is identified by an Int64 CustomerDemographicId
' and tied to a customer through the MasterCustomerId and SubCustomerId pair.
Namespace CustomerInfo

Public Interface ICustomerDemographic
  Inherits CALNENIX.API.Core.IBusinessObject

  Property CustomerDemographicId() As Int64
  Property MasterCustomerId() As String
  Property SubCustomerId() As Int32
  Property DemographicCode() As Core.ICode
  Property DemographicCodeString() As String
  Property DemographicSubcode() As Core.ICode
  Property DemographicSubcodeString() As String
  Property UserD1() As Date
  Property UserD2() As Date
  Property UserN1() As Int64
  Property Comments() As String
  ReadOnly Property AddedBy() As String
  ReadOnly Property AddedOn() As Date
  ReadOnly Property ChangedBy() As String
  ReadOnly Property ChangedOn() As Date
  ReadOnly Property ConcurrencyId() As Int64
  ''' <summary>
  ''' SelectConnectionForWalker is a settable Boolean kept apart from the data fields. This
  ''' interface does not define its effect.
  ''' </summary>
  Property SelectConnectionForWalker() As Boolean

End Interface

End Namespace
