' Typed collection of IOrderDetailCommission over IBusinessObjectCollection. Fill loads by
' OrderDetailCommissionId, which each commission detail also carries as its parent link.
Imports CALNENIX.API.Core

Namespace OrderInfo
    Public Interface IOrderDetailCommissions
        Inherits IBusinessObjectCollection


#Region "Properties"

        Default ReadOnly Property Item(ByVal nIndex As Integer) As IOrderDetailCommission

#End Region

#Region "Methods"

        Overloads Function CreateNew() As IOrderDetailCommission
        Overloads Function AddNew() As IOrderDetailCommission

        Overloads Function Add(ByVal Item As IOrderDetailCommission) As Integer

        Overloads Sub Remove(ByVal Item As IOrderDetailCommission)

        Overloads Sub Fill(ByVal OrderDetailCommissionId As Long)


#End Region

    End Interface
End Namespace
