' Declares the collection contract for household-member volunteer service view rows. It has a
' default Integer indexer, CreateNew, AddNew, Add, Remove and Fill.
Imports CALNENIX.API.Core

Namespace CustomerInfo
    Partial Public Interface ICustomerVolunteerServiceHistoryHouseholdMemberViewList
        Inherits IBusinessObjectCollection

#Region " Methods "
        Default ReadOnly Property Item(nIndex As Integer) As ICustomerVolunteerServiceHistoryHouseholdMemberView
        Function CreateNew() As ICustomerVolunteerServiceHistoryHouseholdMemberView
        Function AddNew() As ICustomerVolunteerServiceHistoryHouseholdMemberView
        Function Add(Item As ICustomerVolunteerServiceHistoryHouseholdMemberView) As Integer
        Sub Remove(Item As ICustomerVolunteerServiceHistoryHouseholdMemberView)

        ''' <summary>
        ''' Fill is keyed by a service history identifier, the same Long type as
        ''' CustomerVolunteerServiceHistoryId on each row, not by a household identifier.
        ''' </summary>
        Sub Fill(CustomerVolunteerServiceHistoryId As Long)
#End Region

    End Interface
End Namespace
