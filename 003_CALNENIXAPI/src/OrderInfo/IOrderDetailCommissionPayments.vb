' Typed collection of IOrderDetailCommissionPayment over IBusinessObjectCollection. Fill loads by
' CommissionPaymentId, the same id a commission detail carries to point at its payment.
Imports CALNENIX.API.Core

Namespace OrderInfo
    Public Interface IOrderDetailCommissionPayments
    Inherits IBusinessObjectCollection

#Region "Properties"

        Default ReadOnly Property Item(ByVal nIndex As Integer) As IOrderDetailCommissionPayment

#End Region

#Region "Methods"

        Overloads Function CreateNew() As IOrderDetailCommissionPayment
        Overloads Function AddNew() As IOrderDetailCommissionPayment

        Overloads Function Add(ByVal Item As IOrderDetailCommissionPayment) As Integer

        Overloads Sub Remove(ByVal Item As IOrderDetailCommissionPayment)

        Overloads Sub Fill(ByVal CommissionPaymentId As Long)

#End Region

    End Interface

End Namespace
