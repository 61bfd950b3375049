' Declares one sales tax master: a Long id, organization keys, and ICode/String pairs for tax
' category, company and country, plus read-only AddedBy, AddedOn, ChangedBy, ChangedOn and
' ConcurrencyId.
Imports CALNENIX.API.Core
Namespace OrderInfo
    Public Interface IOrderSalesTaxMaster
        Inherits IBusinessObject

        Property OrderSalesTaxMasterId() As Long
        Property OrganizationId() As String
        Property OrganizationUnitId() As String
        Property TaxCategoryCode() As ICode
        Property TaxCategoryCodeString() As String
        ReadOnly Property AddedBy() As String
        ReadOnly Property AddedOn() As Date
        ReadOnly Property ChangedBy() As String
        ReadOnly Property ChangedOn() As Date
        ReadOnly Property ConcurrencyId() As Long
        Property CompanyNumber() As ICode
        Property CompanyNumberString() As String
        Property CountryCode() As ICode
        Property CountryCodeString() As String
        ''' <summary>
        ''' Read-only and typed IOrderSalesTaxes, so each master hands out a collection of
        ''' IOrderSalesTax rate rows that callers cannot swap out.
        ''' </summary>
        ReadOnly Property OrderSalesTaxes() As IOrderSalesTaxes

    End Interface
End Namespace
