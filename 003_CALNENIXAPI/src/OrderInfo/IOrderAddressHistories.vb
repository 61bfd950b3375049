' Declares the typed collection contract for order address history rows. Fill takes a single
' OrderAddressHistoryId, the Long key that IOrderAddressHistory also carries.
Imports CALNENIX.API.Core

Namespace OrderInfo
Public Interface IOrderAddressHistories
    Inherits IBusinessObjectCollection

    Default ReadOnly Property Item(ByVal nIndex As Integer) As IOrderAddressHistory
    Function CreateNew() As IOrderAddressHistory
    Function AddNew() As IOrderAddressHistory
    Function Add(ByVal Item As IOrderAddressHistory) As Integer
    Sub Remove(ByVal Item As IOrderAddressHistory)
    Overloads Sub Fill(ByVal OrderAddressHistoryId As Long)
End Interface
End Namespace
