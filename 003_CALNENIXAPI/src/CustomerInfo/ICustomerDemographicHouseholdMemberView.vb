' Pairs a household member with a demographic entry in a getter-only row, and adds a collection
' type that holds these rows and loads them by CustomerDemographicId. No property of the row can
' be assigned through this interface.
Namespace CustomerInfo

Public Interface ICustomerDemographicHouseholdMemberView
  Inherits CALNENIX.API.Core.IBusinessObject

  ReadOnly Property CustomerHouseholdMemberId() As Int64
  ReadOnly Property CustomerHouseholdId() As String
  ReadOnly Property LastFirstName() As String
  ReadOnly Property MasterCustomerId() As String
  ReadOnly Property SubCustomerId() As Int32
  ReadOnly Property DemographicCode() As Core.ICode
  ReadOnly Property DemographicCodeString() As String
  ReadOnly Property DemographicSubcode() As Core.ICode
  ReadOnly Property DemographicSubcodeString() As String
  ReadOnly Property UserD1() As Date
  ReadOnly Property UserD2() As Date
  ''' <summary>
  ''' UserN1 is Decimal here but Int64 on ICustomerDemographic. Under Option Strict, moving a value
  ''' from this view into a demographic entry needs an explicit narrowing conversion.
  ''' </summary>
  ReadOnly Property UserN1() As Decimal
  ReadOnly Property Comments() As String
  ReadOnly Property CustomerDemographicId() As Int64

End Interface

Public Interface ICustomerDemographicHouseholdMemberViewList
  Inherits CALNENIX.API.Core.IBusinessObjectCollection

  Default ReadOnly Property Item(ByVal nIndex As Int32) As ICustomerDemographicHouseholdMemberView
  Function CreateNew() As ICustomerDemographicHouseholdMemberView
  Function AddNew() As ICustomerDemographicHouseholdMemberView
  Function Add(ByVal Item As ICustomerDemographicHouseholdMemberView) As Int32
  Sub Remove(ByVal Item As ICustomerDemographicHouseholdMemberView)
  Sub Fill(ByVal CustomerDemographicId As Int64)

End Interface

End Namespace
