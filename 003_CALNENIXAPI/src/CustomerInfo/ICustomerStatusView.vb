' Exposes a read-only view that reports whether a customer, identified by MasterCustomerId and
' SubCustomerId, is active, together with a list that Fill loads by that same pair. Int32 in Fill
' is the same type as the Integer property.
Imports CALNENIX.API.Core

Namespace CustomerInfo
   Public Interface ICustomerStatusView
      Inherits IBusinessObject

      ReadOnly Property MasterCustomerId() As String
      ReadOnly Property SubCustomerId() As Integer
      ReadOnly Property ActiveFlag() As Boolean
   End Interface

   Public Interface ICustomerStatusViewList
      Inherits IBusinessObjectCollection
      Default ReadOnly Property Item(ByVal nIndex As Integer) As ICustomerStatusView

      Function CreateNew() As ICustomerStatusView
      Function AddNew() As ICustomerStatusView
      Function Add(ByVal Item As ICustomerStatusView) As Integer
      Sub Remove(ByVal Item As ICustomerStatusView)

      Sub Fill(ByVal MasterCustomerId As String, ByVal SubCustomerId As Int32)

   End Interface
End Namespace
