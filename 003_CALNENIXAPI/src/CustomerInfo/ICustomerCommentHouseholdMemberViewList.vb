' Typed list of ICustomerCommentHouseholdMemberView rows. Fill takes a Long CustomerCommentId, the
' same key ICustomerComments uses. The list still declares CreateNew, AddNew, Add and Remove even
' though its rows are read-only.
Namespace CustomerInfo
    Public Interface ICustomerCommentHouseholdMemberViewList
        Inherits CALNENIX.API.Core.IBusinessObjectCollection

        Default ReadOnly Property Item(ByVal nIndex As Integer) As ICustomerCommentHouseholdMemberView
        Function CreateNew() As ICustomerCommentHouseholdMemberView
        Overloads Function AddNew() As ICustomerCommentHouseholdMemberView
        Overloads Function Add(ByVal Item As ICustomerCommentHouseholdMemberView) As Integer
        Overloads Sub Remove(ByVal Item As ICustomerCommentHouseholdMemberView)
        Overloads Sub Fill(ByVal CustomerCommentId As Long)
    End Interface
End Namespace
