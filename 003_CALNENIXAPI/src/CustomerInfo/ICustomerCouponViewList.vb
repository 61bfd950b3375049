' Typed list of ICustomerCouponView rows. Unlike every other list in this namespace, it declares
' no Fill of its own.
Namespace CustomerInfo

    Public Interface ICustomerCouponViewList
        Inherits CALNENIX.API.Core.IBusinessObjectCollection


        Default ReadOnly Property Item(ByVal nIndex As Integer) As ICustomerCouponView

        Function CreateNew() As ICustomerCouponView
        Overloads Function AddNew() As ICustomerCouponView

        Overloads Function Add(ByVal Item As ICustomerCouponView) As Integer

        Overloads Sub Remove(ByVal Item As ICustomerCouponView)

    End Interface

End Namespace
