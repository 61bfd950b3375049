' Typed collection of IProductPaymentSchedule; Fill takes a product id and a due date, the same
' pair of values that each item exposes.
Imports CALNENIX.API.Core
Namespace ProductInfo
Public Interface IProductPaymentSchedules
    Inherits IBusinessObjectCollection
    Default ReadOnly Property Item(ByVal nIndex As Integer) As IProductPaymentSchedule
    Function CreateNew() As IProductPaymentSchedule
    Function AddNew() As IProductPaymentSchedule
    Function Add(ByVal Item As IProductPaymentSchedule) As Integer
    Sub Remove(ByVal Item As IProductPaymentSchedule)
    Sub Fill(ByVal ProductId As Long, ByVal DueDate As Date)
End Interface
End Namespace
