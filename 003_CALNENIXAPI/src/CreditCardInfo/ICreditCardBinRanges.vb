' Holds ICreditCardBinRange items, read by index, with create, add and remove members. Fill takes
' an Int64 id of the same type as CreditCardBinRangeId on each item.
Namespace CreditCardInfo
Public Interface ICreditCardBinRanges
    Inherits CALNENIX.API.Core.IBusinessObjectCollection

    Default Overloads ReadOnly Property Item(ByVal nIndex As Integer) As ICreditCardBinRange
    Function CreateNew() As ICreditCardBinRange
    Function AddNew() As ICreditCardBinRange
    Function Add(ByVal Item As ICreditCardBinRange) As Integer
    Sub Remove(ByVal Item As ICreditCardBinRange)
    Sub Fill(ByVal CreditCardBinRangeId As Int64)
End Interface
 
End Namespace
