' Declares the typed collection of membership views. Fill takes an OrderNumber String and a
' Decimal OrderLineNumber, the same signature as the meeting and subscription lists.
Imports CALNENIX.API.Core

Namespace WebInfo

    Public Interface IWebCustomerMembershipInfoViewList
        Inherits IBusinessObjectCollection
        Default Shadows ReadOnly Property Item(ByVal nIndex As Integer) As IWebCustomerMembershipInfoView
        Function CreateNew() As IWebCustomerMembershipInfoView
        Function AddNew() As IWebCustomerMembershipInfoView
        Function Add(ByVal Item As IWebCustomerMembershipInfoView) As Integer
        Sub Remove(ByVal Item As IWebCustomerMembershipInfoView)
        Sub Fill(ByVal OrderNumber As String, ByVal OrderLineNumber As Decimal)
    End Interface

End Namespace
