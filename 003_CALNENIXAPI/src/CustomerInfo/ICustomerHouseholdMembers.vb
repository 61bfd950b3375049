' Typed collection of ICustomerHouseholdMember. Item shadows the base indexer so that it returns
' the member type. Fill takes a Long, the same type as the member's CustomerHouseholdMemberId.
Imports CALNENIX.API.Core

Namespace CustomerInfo

	Public Interface ICustomerHouseholdMembers
		Inherits IBusinessObjectCollection

#Region " Default Item "

		Default Shadows ReadOnly Property Item(ByVal nIndex As Integer) As ICustomerHouseholdMember

#End Region

#Region " Methods "

		Overloads Function CreateNew() As ICustomerHouseholdMember
        Function AddNew() As ICustomerHouseholdMember
        Function Add(ByVal Item As ICustomerHouseholdMember) As Integer
		Overloads Sub Remove(ByVal Item As ICustomerHouseholdMember)

		Overloads Sub Fill(ByVal CustomerHouseholdMemberId As Long)

#End Region

	End Interface

End Namespace
