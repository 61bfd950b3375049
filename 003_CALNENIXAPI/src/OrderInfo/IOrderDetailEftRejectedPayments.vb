' Typed collection of IOrderDetailEftRejectedPayment over IBusinessObjectCollection. Fill loads by
' OrderDetailEftRejectedPymtId, the payment's own key.
Imports CALNENIX.API.Core

Namespace OrderInfo
    Public Interface IOrderDetailEftRejectedPayments
    Inherits IBusinessObjectCollection

#Region "Properties"

        Default ReadOnly Property Item(ByVal nIndex As Integer) As IOrderDetailEftRejectedPayment

#End Region

#Region "Methods"

        Overloads Function CreateNew() As IOrderDetailEftRejectedPayment
        Overloads Function AddNew() As IOrderDetailEftRejectedPayment

        Overloads Function Add(ByVal Item As IOrderDetailEftRejectedPayment) As Integer

        Overloads Sub Remove(ByVal Item As IOrderDetailEftRejectedPayment)

        Overloads Sub Fill(ByVal OrderDetailEftRejectedPymtId As Long)

#End Region

    End Interface

End Namespace
