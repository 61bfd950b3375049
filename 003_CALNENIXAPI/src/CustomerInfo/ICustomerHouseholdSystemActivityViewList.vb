' Typed collection of ICustomerHouseholdSystemActivityView rows. Item shadows the base indexer so
' that it returns the row type. Fill takes two Strings, the same types as the row's
' CustomerHouseholdId and CustomerActivityId.
Imports CALNENIX.API.Core

Namespace CustomerInfo

	Public Interface ICustomerHouseholdSystemActivityViewList
		Inherits IBusinessObjectCollection

#Region "Properties"

		Default Shadows ReadOnly Property Item(ByVal nIndex As Integer) As ICustomerHouseholdSystemActivityView

#End Region

#Region "Methods"

        Overloads Function CreateNew() As ICustomerHouseholdSystemActivityView
        Overloads Function AddNew() As ICustomerHouseholdSystemActivityView
        Function Add(ByVal Item As ICustomerHouseholdSystemActivityView) As Integer
		Overloads Sub Remove(ByVal Item As ICustomerHouseholdSystemActivityView)

		Overloads Sub Fill(ByVal CustomerHouseholdId As String, ByVal CustomerActivityId As String)

#End Region

	End Interface

End Namespace
