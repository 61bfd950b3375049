' Declares the typed collection of meeting order-line views. Fill takes an OrderNumber String and
' an OrderLineNumber Decimal, the types the view exposes. Since the line number is Decimal,
' fractional values pass through unchanged.
Imports CALNENIX.API.Core

Namespace WebInfo

    Public Interface IWebCustomerMeetingInfoViewList
        Inherits IBusinessObjectCollection
        Default Shadows ReadOnly Property Item(ByVal nIndex As Integer) As IWebCustomerMeetingInfoView
        Function CreateNew() As IWebCustomerMeetingInfoView
        Function AddNew() As IWebCustomerMeetingInfoView
        Function Add(ByVal Item As IWebCustomerMeetingInfoView) As Integer
        Sub Remove(ByVal Item As IWebCustomerMeetingInfoView)
        Sub Fill(ByVal OrderNumber As String, ByVal OrderLineNumber As Decimal)
    End Interface

End Namespace
