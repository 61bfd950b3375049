' Declares the typed collection of subscription views. Fill takes an OrderNumber String and a
' Decimal OrderLineNumber, matching the view's members.
Imports CALNENIX.API.Core

Namespace WebInfo

    Public Interface IWebCustomerSubscriptionInfoViewList
        Inherits IBusinessObjectCollection
        Default Shadows ReadOnly Property Item(ByVal nIndex As Integer) As IWebCustomerSubscriptionInfoView
        Function CreateNew() As IWebCustomerSubscriptionInfoView
        Function AddNew() As IWebCustomerSubscriptionInfoView
        Function Add(ByVal Item As IWebCustomerSubscriptionInfoView) As Integer
        Sub Remove(ByVal Item As IWebCustomerSubscriptionInfoView)
        Sub Fill(ByVal OrderNumber As String, ByVal OrderLineNumber As Decimal)
    End Interface

End Namespace
