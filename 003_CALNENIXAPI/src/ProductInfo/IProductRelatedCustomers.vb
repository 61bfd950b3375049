' Declares the typed collection of IProductRelatedCustomer links. Fill's ProductId,
' MasterCustomerId, SubCustomerId and CusrelationCode parameters mirror the item's properties of
' the same names.
Imports CALNENIX.API.Core

Namespace ProductInfo

   Public Interface IProductRelatedCustomers
      Inherits IBusinessObjectCollection

      Default ReadOnly Property Item(ByVal nIndex As Integer) As IProductRelatedCustomer

      Function CreateNew() As IProductRelatedCustomer
      Function AddNew() As IProductRelatedCustomer
      Function Add(ByVal Item As IProductRelatedCustomer) As Integer
      Sub Remove(ByVal Item As IProductRelatedCustomer)
      Sub Fill(ByVal ProductId As Long, ByVal MasterCustomerId As String, ByVal SubCustomerId As Integer, ByVal CusrelationCode As String)

   End Interface

End Namespace
