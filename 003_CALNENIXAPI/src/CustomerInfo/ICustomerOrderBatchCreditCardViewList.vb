' Declares the typed collection of batch credit card views, with element-typed Item, creation, Add
' and Remove members and a Fill that takes eight keys.
Imports CALNENIX.API.Core

Namespace CustomerInfo

    Public Interface ICustomerOrderBatchCreditCardViewList
        Inherits CALNENIX.API.Core.IBusinessObjectCollection

        Shadows ReadOnly Property Item( ByVal nIndex As Integer ) As ICustomerOrderBatchCreditCardView

        Function CreateNew() As ICustomerOrderBatchCreditCardView
        Function AddNew() As ICustomerOrderBatchCreditCardView
        Function Add( ByVal Item As ICustomerOrderBatchCreditCardView ) As Integer
        Shadows Sub Remove( ByVal Item As ICustomerOrderBatchCreditCardView )

        ''' <summary>
        ''' Fill takes ReceiptTypeCode as a String, which matches ReceiptTypeCodeString rather than
        ''' the ICode property. It also adds CurrencyCode, which the batch detail list's Fill does
        ''' not take.
        ''' </summary>
        Sub Fill(ByVal OrganizationId As String, ByVal OrganizationUnitId As String, ByVal MasterCustomerId As String, ByVal SubCustomerId As Integer, ByVal Batch As String, ByVal CustomerCreditCardProfileId As Long, ByVal ReceiptTypeCode As String, ByVal CurrencyCode As String)

    End Interface
End Namespace
