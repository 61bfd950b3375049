' Typed collection of ICustomerCoupon with indexed access, creation, add and remove, and a Fill
' keyed by the Long CouponId.
Namespace CustomerInfo

    Public Interface ICustomerCoupons
        Inherits CALNENIX.API.Core.IBusinessObjectCollection


        Default ReadOnly Property Item(ByVal nIndex As Integer) As ICustomerCoupon

        Function CreateNew() As ICustomerCoupon
        Overloads Function AddNew() As ICustomerCoupon

        Overloads Function Add(ByVal Item As ICustomerCoupon) As Integer

        Overloads Sub Remove(ByVal Item As ICustomerCoupon)

        Overloads Sub Fill(ByVal CouponId As Long)

    End Interface

End Namespace
