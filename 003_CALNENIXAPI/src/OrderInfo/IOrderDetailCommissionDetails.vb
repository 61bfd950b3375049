' Typed collection of IOrderDetailCommissionDetail over IBusinessObjectCollection. Fill takes a
' single OrderDetailCommissionDetailId, the detail's own key, rather than its parent
' OrderDetailCommissionId.
Imports CALNENIX.API.Core

Namespace OrderInfo
   Public Interface IOrderDetailCommissionDetails
   Inherits IBusinessObjectCollection
 
#Region "Properties"

        Default ReadOnly Property Item(ByVal nIndex As Integer) As IOrderDetailCommissionDetail

#End Region

#Region "Methods"

        Overloads Function CreateNew() As IOrderDetailCommissionDetail
        Overloads Function AddNew() As IOrderDetailCommissionDetail

        Overloads Function Add(ByVal Item As IOrderDetailCommissionDetail) As Integer

        Overloads Sub Remove(ByVal Item As IOrderDetailCommissionDetail)

        Overloads Sub Fill(ByVal OrderDetailCommissionDetailId As Long)

#End Region

    End Interface

End Namespace
