' Typed collection of ICustomerHouseholdMemberRelationshipView rows. Item shadows the base indexer
' so that it returns the row type. Fill takes a String CustomerRelationshipId, the same type as
' the row's property.
Imports CALNENIX.API.Core

Namespace CustomerInfo

	Public Interface ICustomerHouseholdMemberRelationshipViewList
		Inherits IBusinessObjectCollection

#Region " Items "

		Default Shadows ReadOnly Property Item(ByVal nIndex As Integer) As ICustomerHouseholdMemberRelationshipView

#End Region

#Region " Methods "

		Overloads Function CreateNew() As ICustomerHouseholdMemberRelationshipView
        Function AddNew() As ICustomerHouseholdMemberRelationshipView
        Function Add(ByVal Item As ICustomerHouseholdMemberRelationshipView) As Integer
		Overloads Sub Remove(ByVal Item As ICustomerHouseholdMemberRelationshipView)

		Overloads Sub Fill(ByVal CustomerRelationshipId As String)

#End Region

	End Interface

End Namespace
