' Typed list of ICustomerCouponWithAmountView rows. Fill takes the coupon id as a String, matching
' the view's CouponId rather than the Long that ICustomerCoupons.Fill takes.
Namespace CustomerInfo

    Public Interface ICustomerCouponWithAmountViewList
        Inherits CALNENIX.API.Core.IBusinessObjectCollection

        Default ReadOnly Property Item(ByVal nIndex As Integer) As ICustomerCouponWithAmountView

        Function CreateNew() As ICustomerCouponWithAmountView
        Overloads Function AddNew() As ICustomerCouponWithAmountView

        Overloads Function Add(ByVal Item As ICustomerCouponWithAmountView) As Integer

        Overloads Sub Remove(ByVal Item As ICustomerCouponWithAmountView)

        Overloads Sub Fill(ByVal CouponId As String)

    End Interface

End Namespace
