' Declares one VAT rate row: a Long id, organization keys, ICode/String pairs for VAT category,
' country and company, an effective date span, and a Decimal VATPct.
Imports CALNENIX.API.Core
Namespace OrderInfo
    Public Interface IOrderVATTax
        Inherits IBusinessObject

        Property OrderVATTaxId() As Long
        Property OrganizationId() As String
        Property OrganizationUnitId() As String
        Property VATCategoryCode() As ICode
        Property VATCategoryCodeString() As String
        Property EffectiveBeginDate() As Date
        Property EffectiveEndDate() As Date
        Property VATPct() As Decimal
        ReadOnly Property AddedBy() As String
        ReadOnly Property AddedOn() As Date
        ReadOnly Property ChangedBy() As String
        ReadOnly Property ChangedOn() As Date
        ReadOnly Property ConcurrencyId() As Long
        Property CountryCode() As ICode
        Property CountryCodeString() As String
        Property CompanyNumber() As ICode
        Property CompanyNumberString() As String
        ''' <summary>
        ''' LiabilityAccount is settable, but LiabilityAccountDescription is read-only, as in
        ''' IOrderSalesTax.
        ''' </summary>
        Property LiabilityAccount() As String
        ReadOnly Property LiabilityAccountDescription() As String
        ''' <summary>
        ''' LatestOrderDate is read-only, so it can be read but not assigned through this interface.
        ''' </summary>
        ReadOnly Property LatestOrderDate() As Date

    End Interface
End Namespace
