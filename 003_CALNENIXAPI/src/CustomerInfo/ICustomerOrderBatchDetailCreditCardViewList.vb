' Declares the typed collection of batch detail credit card views, with element-typed Item,
' creation, Add and Remove members.
Imports CALNENIX.API.Core

Namespace CustomerInfo

    Public Interface ICustomerOrderBatchDetailCreditCardViewList
        Inherits CALNENIX.API.Core.IBusinessObjectCollection
        Shadows ReadOnly Property Item(ByVal nIndex As Integer) As ICustomerOrderBatchDetailCreditCardView

        Function CreateNew() As ICustomerOrderBatchDetailCreditCardView
        Function AddNew() As ICustomerOrderBatchDetailCreditCardView
        Function Add(ByVal Item As ICustomerOrderBatchDetailCreditCardView) As Integer
        Shadows Sub Remove(ByVal Item As ICustomerOrderBatchDetailCreditCardView)

        ''' <summary>
        ''' Fill takes the same first seven keys as the batch list's Fill, without CurrencyCode, and
        ''' passes ReceiptTypeCode as a String.
        ''' </summary>
        Sub Fill(ByVal OrganizationId As String, ByVal OrganizationUnitId As String, ByVal MasterCustomerId As String, ByVal SubCustomerId As Integer, ByVal Batch As String, ByVal CustomerCreditCardProfileId As Long, ByVal ReceiptTypeCode As String)

    End Interface
End Namespace
