' Declares the typed collection of credit card detail views, with element-typed Item, creation,
' Add and Remove members.
Imports CALNENIX.API.Core

Namespace CustomerInfo

    Public Interface ICustomerOrderCreditCardDetailViewList
        Inherits CALNENIX.API.Core.IBusinessObjectCollection
        Shadows ReadOnly Property Item(ByVal nIndex As Integer) As ICustomerOrderCreditCardDetailView

        Function CreateNew() As ICustomerOrderCreditCardDetailView
        Function AddNew() As ICustomerOrderCreditCardDetailView
        Function Add(ByVal Item As ICustomerOrderCreditCardDetailView) As Integer
        Shadows Sub Remove(ByVal Item As ICustomerOrderCreditCardDetailView)

        ''' <summary>
        ''' Fill takes the five keys of the order card list's Fill plus a String ReceiptTypeCode,
        ''' and takes no batch key.
        ''' </summary>
        Sub Fill(ByVal OrganizationId As String, ByVal OrganizationUnitId As String, ByVal MasterCustomerId As String, ByVal SubCustomerId As Integer, ByVal CustomerCreditCardProfileId As Long, ByVal ReceiptTypeCode As String)

    End Interface

End Namespace
