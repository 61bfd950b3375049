' Declares the collection contract for volunteer service histories. It has a default Integer
' indexer so callers can write list(i), CreateNew and AddNew, Add returning an Integer, Remove,
' and a Fill taking one Long identifier.
Imports CALNENIX.API.Core

Namespace CustomerInfo
    Partial Public Interface ICustomerVolunteerServiceHistories
        Inherits IBusinessObjectCollection

#Region " Methods "
        Default ReadOnly Property Item(nIndex As Integer) As ICustomerVolunteerServiceHistory
        Function CreateNew() As ICustomerVolunteerServiceHistory
        Function AddNew() As ICustomerVolunteerServiceHistory
        Function Add(Item As ICustomerVolunteerServiceHistory) As Integer
        Sub Remove(Item As ICustomerVolunteerServiceHistory)
        Sub Fill(CustomerVolunteerServiceHistoryId As Long)
#End Region

    End Interface
End Namespace
