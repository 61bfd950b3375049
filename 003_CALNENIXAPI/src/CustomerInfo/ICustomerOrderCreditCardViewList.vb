' Declares the typed collection of order credit card views, with element-typed Item, creation, Add
' and Remove members.
Imports CALNENIX.API.Core

Namespace CustomerInfo

    Public Interface ICustomerOrderCreditCardViewList
        Inherits CALNENIX.API.Core.IBusinessObjectCollection
        Shadows ReadOnly Property Item(ByVal nIndex As Integer) As ICustomerOrderCreditCardView

        Function CreateNew() As ICustomerOrderCreditCardView
        Function AddNew() As ICustomerOrderCreditCardView
        Function Add(ByVal Item As ICustomerOrderCreditCardView) As Integer
        Shadows Sub Remove(ByVal Item As ICustomerOrderCreditCardView)

        ''' <summary>
        ''' Fill is keyed by organization, unit, customer and profile id, with no receipt type or
        ''' batch.
        ''' </summary>
        Sub Fill(ByVal OrganizationId As String, ByVal OrganizationUnitId As String, ByVal MasterCustomerId As String, ByVal SubCustomerId As Integer, ByVal CustomerCreditCardProfileId As Long)

    End Interface
End Namespace
