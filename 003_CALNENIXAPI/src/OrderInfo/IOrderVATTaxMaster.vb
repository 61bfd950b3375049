' Declares one VAT tax master: a Long id, organization keys, and ICode/String pairs for company,
' country and VAT category.
Imports CALNENIX.API.Core
Namespace OrderInfo
    Public Interface IOrderVATTaxMaster
        Inherits IBusinessObject

        Property OrderVATTaxMasterId() As Long
        Property OrganizationId() As String
        Property OrganizationUnitId() As String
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
        ''' OrderVATTaxes is read-only and typed IOrderVATTaxes, so each master exposes its
        ''' IOrderVATTax rate rows.
        ''' </summary>
        ReadOnly Property OrderVATTaxes() As IOrderVATTaxes
        Property VATCategoryCode() As ICode
        Property VATCategoryCodeString() As String

    End Interface
End Namespace
