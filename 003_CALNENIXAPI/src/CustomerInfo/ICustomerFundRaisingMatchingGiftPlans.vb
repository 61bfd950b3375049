' Typed collection of ICustomerFundRaisingMatchingGiftPlan. Item shadows the base indexer so that
' it returns the plan type, and CreateNew and AddNew return plans. Fill takes a single Long, the
' same type as the plan's CustomerFundRaisingMatchingGiftPlanId.
Namespace CustomerInfo

	Public Interface ICustomerFundRaisingMatchingGiftPlans
		Inherits CALNENIX.API.Core.IBusinessObjectCollection

#Region " Default Item "

		Default Shadows ReadOnly Property Item(ByVal nIndex As Integer) As ICustomerFundRaisingMatchingGiftPlan

#End Region

#Region " Methods "

		Overloads Function CreateNew() As ICustomerFundRaisingMatchingGiftPlan
		Overloads Function AddNew() As ICustomerFundRaisingMatchingGiftPlan
		Function Add(ByVal Item As ICustomerFundRaisingMatchingGiftPlan) As Integer
		Overloads Sub Remove(ByVal Item As ICustomerFundRaisingMatchingGiftPlan)

		Overloads Sub Fill(ByVal CustomerFundRaisingMatchingGiftPlanId As Long)

#End Region

	End Interface

End Namespace
